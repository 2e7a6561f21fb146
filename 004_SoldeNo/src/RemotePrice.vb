' Shows a centred dialog for choosing one of two values of pubremoteSys147, which Load first sets
' from sys(147). OK, via Button1 or Enter, writes 0 or 1 from the radio buttons. Cancel, via
' Button2 or Escape, sets PassBackFromFormByte to 1 so the caller can tell the choice was dropped.
' Because Load has already copied sys(147) into pubremoteSys147, a cancelled dialog leaves it
' equal to sys(147).
Partial Friend Class RemotePrice
    Inherits System.Windows.Forms.Form
    Private changed As Byte = 0
    Private ClosingFromOK As Byte = 0

    Private Sub TaxX_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing goes ahead without a prompt when ClosingFromOK is 1 or changed is 0; otherwise
        ' answering No cancels the close.
        If ClosingFromOK = 1 Then Exit Sub
        If changed = 0 Then
            Exit Sub
        End If
        If (MessageBox.Show("Changes will be lost, do you want to cancel anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes) Then Exit Sub
        e.Cancel = True
    End Sub

    Private Sub TaxX_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                e.Handled = True
                Button1_Click(Sender, New System.EventArgs)
            Case Chr(27)
                e.Handled = True
                Button2_Click(Sender, New System.EventArgs)

            Case Else
        End Select
    End Sub

    Private Sub TaxX_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim nDisplayW As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim nDisplayH As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim nX As Integer = nDisplayW - Me.Width
        Dim nY As Integer = nDisplayH - Me.Height

        With Me

            ' Integer division centres the form on the primary screen; a 1920-pixel screen and a
            ' 400-pixel form give x = 760.
            .Location = New System.Drawing.Point(nX \ 2, nY \ 2)
            'Set radiobuttons based on current config setting.
            pubremoteSys147 = sys(147)
            ' A value other than 0 or 1 leaves the radio buttons as the designer set them.
            Select Case pubremoteSys147
                Case 0
                    RadioButton1.Checked = True
                    RadioButton2.Checked = False
                Case 1
                    RadioButton1.Checked = False
                    RadioButton2.Checked = True
            End Select

        End With

    End Sub


    Private Sub TaxX_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F1, Keys.D1
                ' SuppressKeyPress keeps the digit from reaching a focused control; D1 and D2 are
                ' the main-row digit keys, not the numeric keypad.
                e.SuppressKeyPress = True
                RadioButton1.Checked = True
                RadioButton2.Checked = False
            Case Keys.F2, Keys.D2
                e.SuppressKeyPress = True
                RadioButton1.Checked = False
                RadioButton2.Checked = True
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked = True Then
            pubremoteSys147 = 0
        Else
            pubremoteSys147 = 1
        End If
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormByte = 1
        Me.Close()
    End Sub

End Class
