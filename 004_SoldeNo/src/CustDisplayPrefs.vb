''' <summary>
''' Register screen preferences: the message and total area on (sys(40) 0) or off, whether the
''' message scrolls (sys(41)), the message and its speed. Turning the area off comes back as 3,
''' which the register lays out as 1. PassBackFromFormByte comes back 0 when they were applied, 1
''' on cancel.
''' </summary>
Public Class CustDisplayPrefs

    Private Sub CustDisplayPrefs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PassBackFromFormByte = 1
        RadioButton1.Checked = (sys(40) = 0)
        RadioButton2.Checked = (sys(40) <> 0)
        CheckBox1.Checked = (sys(41) = 1)
        TextBox1.Text = pubScrollingText
        NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, pubScrollSpeed))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim turnedOff As Boolean = RadioButton2.Checked And sys(40) = 0
        If RadioButton1.Checked Then sys(40) = 0
        If RadioButton2.Checked And sys(40) = 0 Then sys(40) = 1
        sys(41) = CByte(IIf(CheckBox1.Checked, 1, 0))
        pubScrollingText = TextBox1.Text
        pubScrollSpeed = CInt(NumericUpDown1.Value)
        PutCRVariables(2)
        PutCRVariables(0)
        If turnedOff Then sys(40) = 3
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
