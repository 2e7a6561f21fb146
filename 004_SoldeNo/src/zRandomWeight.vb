''' <summary>
''' Where the price sits in random weight bar codes (starting with 2): sys(135), 0 = not used.
''' </summary>
Public Class zRandomWeight

    Private Sub zRandomWeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RadioButton2 to RadioButton5 stand for sys(135) values 1 to 4. Any other stored value, 0
        ' included, checks RadioButton1.
        Select Case sys(135)
            Case 1 : RadioButton2.Checked = True
            Case 2 : RadioButton3.Checked = True
            Case 3 : RadioButton4.Checked = True
            Case 4 : RadioButton5.Checked = True
            Case Else : RadioButton1.Checked = True
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each If runs in turn, so sys(135) takes the number of the checked button; if several
        ' were checked, the last one would win.
        If RadioButton1.Checked Then sys(135) = 0
        If RadioButton2.Checked Then sys(135) = 1
        If RadioButton3.Checked Then sys(135) = 2
        If RadioButton4.Checked Then sys(135) = 3
        If RadioButton5.Checked Then sys(135) = 4
        ' Writes the settings only after sys(135) is set.
        PutCRVariables(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
