''' <summary>
''' Sales tax setup, for taxes 1 to 3: the name on the receipt, the rate in percent, in use, the
''' rounding of the tax, the taxable total at or below which no tax is charged, and for taxes 2
''' and 3 whether the taxes before them are taxed too.
''' </summary>
Public Class SalesTax

    Private Sub SalesTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each c As ComboBox In New ComboBox() {ComboBox1, ComboBox2, ComboBox3}
            c.Items.AddRange(New Object() {"Normal", "Always Up", "Always Down"})
        Next
        ComboBox4.Items.AddRange(New Object() {"The Sale", "The Sale + Tax 1"})
        ComboBox5.Items.AddRange(New Object() {"The Sale", "The Sale + Tax 1", "The Sale + Taxes 1 and 2"})
        TextBox1.Text = pubTax1Long
        TextBox2.Text = pubTax2Long
        TextBox3.Text = pubTax3Long
        TextBox4.Text = CStr(pubTax1Rate)
        TextBox5.Text = CStr(pubTax2Rate)
        TextBox6.Text = CStr(pubTax3Rate)
        CheckBox1.Checked = (pubTax1OnOff = 1)
        CheckBox2.Checked = (pubTax2OnOff = 1)
        CheckBox3.Checked = (pubTax3OnOff = 1)
        ComboBox1.SelectedIndex = Math.Min(CInt(pubTax1Round), 2)
        ComboBox2.SelectedIndex = Math.Min(CInt(pubTax2Round), 2)
        ComboBox3.SelectedIndex = Math.Min(CInt(pubTax3Round), 2)
        TextBox7.Text = CStr(pubMinimumTax1)
        TextBox8.Text = CStr(pubMinimumTax2)
        TextBox9.Text = CStr(pubMinimumTax3)
        ComboBox4.SelectedIndex = Math.Min(CInt(pubTax2Apply), 1)
        ComboBox5.SelectedIndex = Math.Min(CInt(pubTax3Apply), 2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A rate or minimum that is not a number, or is below zero, is refused and left to mend.
        For Each box As TextBox In New TextBox() {TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9}
            If Not IsNumeric(Trim(box.Text)) OrElse NumberCheck(0, box.Text) < 0 Then
                box.Focus()
                box.SelectAll()
                Beep()
                Exit Sub
            End If
        Next
        pubTax1Long = TextBox1.Text
        pubTax2Long = TextBox2.Text
        pubTax3Long = TextBox3.Text
        pubTax1Rate = NumberCheck(0, TextBox4.Text)
        pubTax2Rate = NumberCheck(0, TextBox5.Text)
        pubTax3Rate = NumberCheck(0, TextBox6.Text)
        pubTax1OnOff = CInt(IIf(CheckBox1.Checked, 1, 0))
        pubTax2OnOff = CInt(IIf(CheckBox2.Checked, 1, 0))
        pubTax3OnOff = CInt(IIf(CheckBox3.Checked, 1, 0))
        pubTax1Round = CByte(ComboBox1.SelectedIndex)
        pubTax2Round = CByte(ComboBox2.SelectedIndex)
        pubTax3Round = CByte(ComboBox3.SelectedIndex)
        pubMinimumTax1 = NumberCheck(0, TextBox7.Text)
        pubMinimumTax2 = NumberCheck(0, TextBox8.Text)
        pubMinimumTax3 = NumberCheck(0, TextBox9.Text)
        pubTax2Apply = CByte(ComboBox4.SelectedIndex)
        pubTax3Apply = CByte(ComboBox5.SelectedIndex)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
