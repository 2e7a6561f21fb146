Imports System.Data.SQLite

''' <summary>
''' Puts a product (PassBackFromFormString/String2/String3 = code, description, image) on a touch
''' button: the nth of the 26 buttons of a level in Touch.
''' </summary>
Public Class zTranstoTouch

    ''' <summary>
    ''' ComboBox1 lists the levels A to Z (Chr(65 + i) for i = 0 to 25) and ComboBox2 the positions
    ''' 1 to 26, and both start on their first entry.
    ''' </summary>
    Private Sub zTranstoTouch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = PassBackFromFormString & vbLf & PassBackFromFormString2
        For i As Integer = 0 To 25
            ComboBox1.Items.Add(Chr(65 + i))
            ComboBox2.Items.Add((i + 1).ToString)
        Next
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' busy_timeout=1000 makes SQLite wait up to a second for a locked Touch.db3 before the
            ' command fails into the Catch.
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Touch.db3;busy_timeout=1000")
                con.Open()
                ' The subquery sorts the chosen level's rows by Key and skips @p4 of them, so
                ' position 3 updates the third-lowest Key on that level.
                Dim cmd As New SQLiteCommand("UPDATE Touch SET ProductCode=@p0, Text=@p1, Image=@p2 WHERE Key = (SELECT Key FROM Touch WHERE Level=@p3 ORDER BY Key LIMIT 1 OFFSET @p4)", con)
                cmd.Parameters.AddWithValue("@p0", PassBackFromFormString)
                cmd.Parameters.AddWithValue("@p1", PassBackFromFormString2)
                cmd.Parameters.AddWithValue("@p2", PassBackFromFormString3)
                cmd.Parameters.AddWithValue("@p3", ComboBox1.Text)
                ' SelectedIndex is zero-based, so position 1 gives OFFSET 0.
                cmd.Parameters.AddWithValue("@p4", ComboBox2.SelectedIndex)
                ' With fewer rows on the level than the offset, the subquery gives NULL, Key =
                ' NULL matches no row, and the form stays open.
                If cmd.ExecuteNonQuery() = 0 Then
                    MessageBox.Show("That touch button does not exist.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   TranstoTouch ", "BriraRo Error Message")
            Exit Sub
        End Try
        ' The form closes only after a row was updated.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
