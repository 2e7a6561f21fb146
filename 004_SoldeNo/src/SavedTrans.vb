Imports System.Data.SQLite

''' <summary>
''' Lists the saved (held) transactions, stored under negative numbers in SavedTransInfo, and
''' returns the one chosen in PassBackFromFormInteger (0 = none).
''' </summary>
Public Class SavedTrans

    Private Sub SavedTrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset before loading, so any close other than through Button1 passes back 0.
        PassBackFromFormInteger = 0
        Dim dt As New DataTable
        Try
            ' busy_timeout=1000 waits up to one second for another connection's lock before the
            ' fill fails.
            Dim da As New SQLiteDataAdapter("SELECT TransNumber, TransDate, CustomerCode AS Reference, PastPCName AS Computer FROM SavedTransInfo WHERE TransNumber < 0 ORDER BY TransDate DESC", pubConnectionWithFolder & pubTrainMode & "Receipts.db3;busy_timeout=1000")
            da.Fill(dt)
        Catch ex As Exception
            ' After an error the grid is still bound to the empty table, so no rows are offered.
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Beep()
            Exit Sub
        End If
        ' Cell 0 is TransNumber because of the query's column order, so the value returned is
        ' negative.
        PassBackFromFormInteger = CInt(DataGridView1.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header chooses nothing.
        If e.RowIndex >= 0 Then Button1_Click(sender, New System.EventArgs())
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormInteger = 0
        Me.Close()
    End Sub
End Class
