''' <summary>
''' Scale (sys(132) on, COM port sys(133), wait for the weight sys(134) tenths of a second).
''' </summary>
Public Class zScales

    Private Sub zScales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 1 To 16
            ComboBox1.Items.Add("COM" & i.ToString)
        Next
        CheckBox1.Checked = (sys(132) <> 0)
        ' sys(133) is clamped to 1..16 before becoming the list index, so 0 selects COM1.
        ComboBox1.SelectedIndex = Math.Max(1, Math.Min(CInt(sys(133)), 16)) - 1
        NumericUpDown1.Value = sys(134)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sys(132) = CByte(IIf(CheckBox1.Checked, 1, 0))
        ' The index goes back as the port number: index 4 stores COM5's 5.
        sys(133) = CByte(ComboBox1.SelectedIndex + 1)
        ' The wait is stored in tenths of a second; 15 means 1.5 seconds.
        sys(134) = CByte(NumericUpDown1.Value)
        PutCRVariables(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
