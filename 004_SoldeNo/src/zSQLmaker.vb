Imports System.Data.SQLite

''' <summary>
''' Writes a report query (PassBackFromFormByte 0) or update query (1) for the database named in
''' PassBackFromFormString, and can save it in QueryDB. Run leaves it in pubSQLMade; Cancel
''' leaves pubSQLMade "" and PassBackFromFormByte 12.
''' </summary>
Public Class zSQLmaker
    ''' <summary>
    ''' The mode is read once at load, because PassBackFromFormByte is overwritten when the form
    ''' closes.
    ''' </summary>
    Dim selectOrUpdate As Byte

    Private Sub zSQLmaker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        selectOrUpdate = PassBackFromFormByte
        Label1.Text = "Database: " & PassBackFromFormString & CStr(IIf(selectOrUpdate = 1, "   (update query)", ""))
        ' Starts empty, so FormClosing can tell whether Run was used.
        pubSQLMade = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Then Beep() : Exit Sub
        pubSQLMade = Trim(TextBox1.Text)
        ' Run hands back the mode the form opened with, 0 or 1, together with the query in
        ' pubSQLMade.
        PassBackFromFormByte = selectOrUpdate
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Saving needs both the query text and a name for it.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then Beep() : Exit Sub
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                Dim cmd As New SQLiteCommand("INSERT INTO QueryDB (SelectOrUpdate, QueryName, Query) VALUES (@p0, @p1, @p2)", con)
                ' The mode is stored with the query, so a saved query keeps whether it was a
                ' report or an update query.
                cmd.Parameters.AddWithValue("@p0", selectOrUpdate)
                cmd.Parameters.AddWithValue("@p1", Trim(TextBox2.Text))
                cmd.Parameters.AddWithValue("@p2", Trim(TextBox1.Text))
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Saving never closes the form. After an error the query stays in the box, where it
            ' can be run or saved again.
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pubSQLMade = ""
        ' Cancel clears the query and reports 12.
        PassBackFromFormByte = 12
        Me.Close()
    End Sub

    Private Sub zSQLmaker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with no query, for example through the window's close box, also reports 12.
        ' After Run, pubSQLMade holds text, so the mode set there is kept.
        If pubSQLMade = "" Then PassBackFromFormByte = 12
    End Sub
End Class
