''' <summary>
''' "Advanced": the data layout, pubOptions(0) (0 = POSData\, 1 = Store2\B), and the steps to skip,
''' pubOptions(1) to (13) (nonzero skips the step in Form1.startit). Closing without OK changes nothing.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton2.Checked = (pubOptions(0) = 1)
        RadioButton1.Checked = Not RadioButton2.Checked
        For i As Integer = 1 To 13
            CType(Controls.Find("CheckBox" & i, True)(0), CheckBox).Checked = (pubOptions(i) <> 0)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubOptions(0) = If(RadioButton2.Checked, 1, 0)
        For i As Integer = 1 To 13
            pubOptions(i) = If(CType(Controls.Find("CheckBox" & i, True)(0), CheckBox).Checked, 1, 0)
        Next
        Me.Close()
    End Sub
End Class
