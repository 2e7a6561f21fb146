''' <summary>
''' Customer pole display (sys(47) on, COM port sys(46)).
''' </summary>
Public Class zPoleDisplay

    Private Sub zPoleDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 1 To 16
            ComboBox1.Items.Add("COM" & i.ToString)
        Next
        CheckBox1.Checked = (sys(47) <> 0)
        ' sys(46) is clamped to 1..16 and then turned into a list index. A stored 0 selects COM1
        ' and 20 selects COM16.
        ComboBox1.SelectedIndex = Math.Max(1, Math.Min(CInt(sys(46)), 16)) - 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sys(47) = CByte(IIf(CheckBox1.Checked, 1, 0))
        ' Turns the list index back into the port number: "COM3" at index 2 stores 3.
        sys(46) = CByte(ComboBox1.SelectedIndex + 1)
        PutCRVariables(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
