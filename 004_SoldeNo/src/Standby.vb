''' <summary>
''' Shows an explanation of standby mode in Label1 on load and calls PutStandby(0) at that point.
''' Closing it through Button1 calls PutStandby(1) and then PutStandby(2) before the form closes.
''' Pressing Escape runs that same Button1 path. The Enter key falls into an empty case and does
''' nothing.
''' </summary>
Public Class Standby

    Private Sub Standby_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
            Case Chr(Keys.Escape)
                e.Handled = True
                Button1_Click(sender, New System.EventArgs())
        End Select
    End Sub

    Private Sub Standby_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dispMsg As String

        dispMsg = "   STANDBY MODE allows the other Computer/Register on the Network to Edit and Save Data in the Database Table Grids." & vbCrLf & vbCrLf
        dispMsg += "  When not in StandBy Mode, " & _
                   "the Database Table Grids are READ ONLY.  Alternatively, Exiting this program or 'Locking Register' will allow full READ/WRITE Grid access on the other system."
        Label1.Text = dispMsg
        PutStandby(0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PutStandby(1)
        PutStandby(2)
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
