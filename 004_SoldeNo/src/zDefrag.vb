Imports System.Data.SQLite
Imports System.IO

''' <summary>
''' Compacts (VACUUM) every database of the current store that exists.
''' </summary>
Public Class zDefrag

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dbFile As String
        ' The button is disabled while the run lasts so that a click handled during DoEvents
        ' cannot start a second pass. It is re-enabled at the end.
        Button1.Enabled = False
        For Each name As String In New String() {"RPOS", "Inventory", "History", "Receipts", "Touch", "System", "PO"}
            dbFile = POSPath & pubTrainMode & name & ".db3"
            ' Missing files are skipped without a list entry, so only databases that exist are
            ' reported.
            If Not File.Exists(dbFile) Then Continue For
            Try
                Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & name & ".db3;busy_timeout=1000")
                    con.Open()
                    ' VACUUM rebuilds the file to reclaim free pages. An error on one database is
                    ' caught and listed, and the loop moves on to the next name.
                    Dim cmd As New SQLiteCommand("VACUUM", con)
                    cmd.ExecuteNonQuery()
                End Using
                ListBox1.Items.Add(name & ".db3  done")
            Catch ex As Exception
                ListBox1.Items.Add(name & ".db3  " & ex.Message)
            End Try
            ' The loop runs on the UI thread, so DoEvents lets the list repaint after each file.
            Application.DoEvents()
        Next
        ListBox1.Items.Add("Finished.")
        Button1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
