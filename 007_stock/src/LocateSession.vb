''' <summary>
''' A prompt for a location. OK (or Enter) stores the trimmed TextBox1 text in
''' PassBackFromFormString, sets PassBackFromFormInteger to 0 and closes. Cancel (or Escape) sets
''' PassBackFromFormInteger to -12 and closes, so the caller tells the two apart by that integer. On
''' load, a note explains that an empty entry selects items with no location.
''' </summary>
Public Class LocateSession
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Focus()
        PassBackFromFormString = Trim(TextBox1.Text)
        PassBackFromFormInteger = 0


        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormInteger = -12
        Me.Close()

    End Sub

    Private Sub DeptSession_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                e.Handled = True
                Button1_Click(sender, New System.EventArgs)
            Case Chr(27)
                e.Handled = True
                Button2_Click(sender, New System.EventArgs)
        End Select
    End Sub

    Private Sub DeptSession_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "NOTE:  Select OK with no entry for 'Nonidentified Locations' --- items that have not been assigned a location."
    End Sub
End Class
