Imports System.Data.SQLite

''' <summary>
''' Picks a saved query from QueryDB into pubSQLMade; PassBackFromFormByte 1 = none chosen.
''' </summary>
Public Class zSQLLookup
    ''' <summary>
    ''' Holds the query rows in the same order as the list items, so a list index picks the matching
    ''' row.
    ''' </summary>
    Dim queries As New DataTable

    Private Sub zSQLLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set to 1 first, so closing the form any way except through Button1 reports that no query
        ' was chosen.
        PassBackFromFormByte = 1
        Try
            ' Ordered by name, so the list and the table share one order.
            Dim da As New SQLiteDataAdapter("SELECT QueryName, Query FROM QueryDB ORDER BY QueryName", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.Fill(queries)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        For Each row As DataRow In queries.Rows
            ListBox1.Items.Add(NulltoEmpty(row(0)))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Beeps when nothing is selected; pubSQLMade and the result flag stay unchanged.
        If ListBox1.SelectedIndex < 0 Then Beep() : Exit Sub
        pubSQLMade = NulltoEmpty(queries.Rows(ListBox1.SelectedIndex)(1))
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' A double-click acts like OK. With nothing selected it just beeps.
        Button1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
