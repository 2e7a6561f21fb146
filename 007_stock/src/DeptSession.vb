''' <summary>
''' Results go back through module fields: PassBackFromFormInteger holds the department number
''' entered (NumberCheckInteger gives -999 for text that is not a number; the caller starts only
''' 0..99), and -12 means cancelled.
''' </summary>
Public Class DeptSession
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PassBackFromFormInteger = NumberCheckInteger(Trim(TextBox1.Text))
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormInteger = -12
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Enter and Escape reach this handler from any control.
    ''' </summary>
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
End Class
