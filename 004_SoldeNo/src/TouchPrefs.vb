''' <summary>
''' Touch button preferences: buttons on or off (sys(40) 2), text size (sys(142)), text position
''' (sys(143)), last level (sys(144)) and back to level A after each product (sys(145)). Turning
''' the buttons off comes back as 3, which the register lays out as 1.
''' PassBackFromFormByte comes back 0 when they were applied, 1 on cancel.
''' </summary>
Public Class TouchPrefs

    Private Sub TouchPrefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PassBackFromFormByte = 1
        CheckBox1.Checked = (sys(40) = 2)
        ComboBox1.Items.AddRange(New Object() {"10 pt", "8 pt", "6 pt"})
        ComboBox2.Items.AddRange(New Object() {"Bottom", "Center", "Top"})
        For i As Integer = 0 To 25
            ComboBox3.Items.Add(Chr(65 + i))
        Next
        ComboBox1.SelectedIndex = Math.Min(CInt(sys(142)), 2)
        ComboBox2.SelectedIndex = Math.Min(CInt(sys(143)), 2)
        ComboBox3.SelectedIndex = Math.Min(CInt(sys(144)), 25)
        CheckBox2.Checked = (sys(145) = 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim turnedOff As Boolean = Not CheckBox1.Checked And sys(40) = 2
        If CheckBox1.Checked Then
            sys(40) = 2
        ElseIf sys(40) = 2 Then
            sys(40) = 1
        End If
        sys(142) = CByte(ComboBox1.SelectedIndex)
        sys(143) = CByte(ComboBox2.SelectedIndex)
        sys(144) = CByte(ComboBox3.SelectedIndex)
        sys(145) = CByte(IIf(CheckBox2.Checked, 1, 0))
        PutCRVariables(2)
        If turnedOff Then sys(40) = 3
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
