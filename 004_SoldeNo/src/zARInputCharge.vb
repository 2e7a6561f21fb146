''' <summary>
''' Records a charge or a payment made outside the register against one customer's account. On load,
''' the form takes the customer code and the mode from the shared pass-back values. Button1 checks
''' the amount and writes entries through zARMaintenance.PutChargeorPayment, then ends the dialog.
''' </summary>
Public Class zARInputCharge
    Dim thiscustcode As String
    Dim ChargeorPay As Byte

    Private Sub zARInputCharge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        thiscustcode = PassBackFromFormString
        ChargeorPay = PassBackFromFormByte
        ' Clearing the shared pass-back values after copying them keeps a later form from reading
        ' stale ones.
        PassBackFromFormByte = 0
        PassBackFromFormString = ""
        Me.Text = thiscustcode
        If ChargeorPay = 0 Then
            Label3.Text = "Non-Register Charge to: "
            TextBox1.Text = ""
        Else
            Label3.Text = "Non-Register Payment to: "
            TextBox1.Text = "Payment to Account"
        End If
        Label3.Text = Label3.Text & thiscustcode
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim itemprice As Decimal
        'do the necessary validation of input field and write charge onto the file
        If Len(TextBox1.Text) > 25 Then TextBox1.Text = Microsoft.VisualBasic.Left((TextBox1.Text), 25)
        itemprice = NumberCheck(0, TextBox2.Text)
        ' The parsed amount is written back in the pubDollarSign format. DoEvents repaints the
        ' field before the entries are written.
        TextBox2.Text = Format(itemprice, pubDollarSign)
        Application.DoEvents()
        ' A zero amount beeps and leaves the dialog open, with nothing written.
        If itemprice = 0 Then
            Beep()
            Exit Sub
        End If
        ' A charge writes two entries: the typed description as type 0, and "Charged to Account"
        ' as type 4. A payment writes one entry, as type 3.
        If ChargeorPay = 0 Then
            My.Forms.zARMaintenance.PutChargeorPayment(thiscustcode, TextBox1.Text, itemprice, 0)
            My.Forms.zARMaintenance.PutChargeorPayment(thiscustcode, "Charged to Account", itemprice, 4)
        Else
            My.Forms.zARMaintenance.PutChargeorPayment(thiscustcode, TextBox1.Text, itemprice, 3)
        End If
        ' Mono's Close does nothing while another modal form is the active one; DialogResult ends
        ' the dialog in any case.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing without setting DialogResult writes nothing.
        Me.Close()
    End Sub
End Class
