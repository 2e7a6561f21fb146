''' <summary>
''' Discount on the whole transaction, typed in percent and kept in pubTransDiscount as a
''' fraction (10 gives 0.10).
''' </summary>
Public Class TransDiscount

    Private Sub TransDiscount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = CStr(pubTransDiscount * 100)
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim percent As Decimal = NumberCheck(0, TextBox1.Text)
        If percent < 0 Or percent > 100 Then
            Beep()
            Exit Sub
        End If
        pubTransDiscount = percent / 100
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
