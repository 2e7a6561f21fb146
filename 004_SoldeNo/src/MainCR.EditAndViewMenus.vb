Imports System.Data.SQLite

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Edit menu's Ctrl+F5: voids the current line, as the key does in the entry box.
    ''' </summary>
    Private Sub DeleteCurrentRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCurrentRowToolStripMenuItem.Click
        If pwtest(31, 0) = 1 Then Exit Sub
        If LinesInTrans = 1 AndAlso pwtest(32, 0) = 1 Then Exit Sub
        If LinesInTrans = 0 Then
            ClearTransActionInfo(1)
            Exit Sub
        End If
        DeleteCommon(1)
    End Sub

    ''' <summary>
    ''' The Edit menu's Shift+F5: aborts the whole sale, as the key does in the entry box.
    ''' </summary>
    Private Sub DeleteAbortCurrentTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAbortCurrentTransactionToolStripMenuItem.Click
        If pwtest(31, 0) = 1 Then Exit Sub
        If LinesInTrans = 1 AndAlso pwtest(32, 0) = 1 Then Exit Sub
        DeleteCommon(2)
    End Sub

    ''' <summary>
    ''' The sales return is set in the transaction options (F4), which also check this item.
    ''' </summary>
    Private Sub SalesReturnTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReturnTransactionToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Number of the last transaction recorded by the registers sharing RPOS.db3.
    ''' </summary>
    Private Sub TransactionNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionNumberToolStripMenuItem.Click
        Dim last As Integer = 0
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "RPOS.db3;busy_timeout=1000")
                con.Open()
                Using cmd As New SQLiteCommand("SELECT IntegerVar FROM Variables WHERE Vsys = @p0", con)
                    cmd.Parameters.AddWithValue("@p0", 231)
                    last = NulltoInteger(cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Exit Sub
        End Try
        MessageBox.Show("Last Transaction Number:  " & last.ToString, "Transaction Number", MessageBoxButtons.OK, MessageBoxIcon.Information)
        TextBox1.Focus()
    End Sub

    Private Sub FreeCardProcessingSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreeCardProcessingSoftwareToolStripMenuItem.Click, VirtualTerminalToolStripMenuItem.Click
        CCProcessors.ShowDialog()
        CCProcessors.Dispose()
    End Sub

End Class
