''' <summary>
''' Edits the description, quantity and price of the current line (OnLine). A changed price is
''' marked as special (wpPriceCode 12) so the caller does not reprice it.
''' </summary>
Public Class ProductScrn

    Private Sub ProductScrn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = wpProductNum(OnLine)
        TextBox1.Text = wpDes(OnLine)
        TextBox2.Text = Format(wpQuantity(OnLine), qFormat)
        TextBox3.Text = Format(wpPrice(OnLine), pubDollarSign)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim qty As Decimal = NumberCheck(0, TextBox2.Text)
        Dim price As Decimal = NumberCheck(0, TextBox3.Text)
        If qty = 0 Or price < 0 Then
            Beep()
            Exit Sub
        End If
        wpDes(OnLine) = TextBox1.Text
        wpQuantity(OnLine) = sizeCheck(qty)
        price = Math.Round(sizeCheck(price), pubdecimals, MidpointRounding.AwayFromZero)
        If price <> wpPrice(OnLine) Then
            wpPrice(OnLine) = price
            wpPriceCode(OnLine) = 12
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
