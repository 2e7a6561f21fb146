''' <summary>
''' Confirms a recorded transaction in a window titled with TNumString, showing either the change
''' due or a sales-return caption depending on pubReturnFlag. Esc always closes it, while Enter
''' closes it only when pubWhichChar is 15. pubWhichChar is cleared to 0 on closing.
''' </summary>
Public Class Trecorded

    Private Sub Trecorded_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        pubWhichChar = 0
    End Sub

    Private Sub Trecorded_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub Trecorded_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(13), Chr(27)

                ' An Enter with pubWhichChar set is consumed here. A value of 15 closes the form,
                ' and any other nonzero value is only cleared without closing.
                If e.KeyChar = Chr(13) And pubWhichChar <> 0 Then
                    e.Handled = True
                    If pubWhichChar = 15 Then
                        pubWhichChar = 0
                        Button1_Click(sender, New System.EventArgs)
                    End If
                    pubWhichChar = 0

                    Exit Sub
                End If


                ' An Enter with pubWhichChar at 0 is swallowed and leaves the form open.
                If e.KeyChar = Chr(13) Then
                    e.Handled = True
                    Exit Sub
                End If

                '27
                e.Handled = True
                Button1_Click(sender, New System.EventArgs)
                Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub Trecorded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Transaction: " & TNumString
        Label1.Text = "Transaction Recorded"
        ' A nonzero pubReturnFlag replaces the formatted change amount with a Sales Return caption
        ' and blanks its label.
        If pubReturnFlag <> 0 Then
            Button2.Text = "Sales Return"
            Label2.Text = ""
        Else
            Button2.Text = Format(pubChange, pubDollarSign)
            Label2.Text = "Change Due:"
        End If

        Button2.Focus() 'so no Enter from entering transaction goes back to main screen
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
