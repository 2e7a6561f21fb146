''' <summary>
''' Splits a price that includes tax into the price before tax and the tax.
''' </summary>
Public Class zTaxCalc

    Private Sub zTaxCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with the first tax rate, which the user can change before calculating.
        TextBox2.Text = CStr(pubTax1Rate)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim price As Decimal = NumberCheck(0, TextBox1.Text)
        Dim rate As Decimal = NumberCheck(0, TextBox2.Text)
        ' The net price is the price divided by 1 plus the rate as a fraction, rounded to
        ' pubdecimals with halves away from zero. With 10.80 at 8%, the net is 10.80 / 1.08 =
        ' 10.00.
        Dim net As Decimal = Math.Round(price / (1 + rate / 100), pubdecimals, MidpointRounding.AwayFromZero)
        ' The tax is the price minus the rounded net price (0.80 in the example above), so the two
        ' always add up exactly to the price entered.
        Label3.Text = "Price before Tax:  " & Format(net, pubDollarSign) & vbLf & "Tax:  " & Format(price - net, pubDollarSign)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
