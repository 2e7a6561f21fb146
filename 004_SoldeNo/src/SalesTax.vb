''' <summary>
''' Sales tax setup: name on the receipt, rate in percent and in use, for taxes 1 to 3.
''' </summary>
Public Class SalesTax

    Private Sub SalesTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = pubTax1Long
        TextBox2.Text = pubTax2Long
        TextBox3.Text = pubTax3Long
        TextBox4.Text = CStr(pubTax1Rate)
        TextBox5.Text = CStr(pubTax2Rate)
        TextBox6.Text = CStr(pubTax3Rate)
        CheckBox1.Checked = (pubTax1OnOff = 1)
        CheckBox2.Checked = (pubTax2OnOff = 1)
        CheckBox3.Checked = (pubTax3OnOff = 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubTax1Long = TextBox1.Text
        pubTax2Long = TextBox2.Text
        pubTax3Long = TextBox3.Text
        pubTax1Rate = NumberCheck(0, TextBox4.Text)
        pubTax2Rate = NumberCheck(0, TextBox5.Text)
        pubTax3Rate = NumberCheck(0, TextBox6.Text)
        pubTax1OnOff = CInt(IIf(CheckBox1.Checked, 1, 0))
        pubTax2OnOff = CInt(IIf(CheckBox2.Checked, 1, 0))
        pubTax3OnOff = CInt(IIf(CheckBox3.Checked, 1, 0))
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
