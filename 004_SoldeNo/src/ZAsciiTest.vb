''' <summary>
''' Test ASCII File: checks that every record (line) of a comma separated import file holds the
''' number of fields the import needs, naming the first record that does not.
''' </summary>
Public Class ZAsciiTest

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "All Files (*.*)|*.*|Text files (*.txt)|*.txt|Comma separated (*.csv)|*.csv"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then TextBox1.Text = ofd.FileName
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fields As Integer = CInt(Val(TextBox2.Text))
        ListBox1.Items.Clear()
        If Trim(TextBox1.Text) = "" Or fields < 1 Then Beep() : Exit Sub
        Dim records As List(Of String()) = ZImport.ReadRecords(Trim(TextBox1.Text), fields)
        If records Is Nothing Then
            ListBox1.Items.Add("Test failed; see the record named.")
        Else
            ListBox1.Items.Add("All record lengths tested correct.")
            ListBox1.Items.Add("Records Tested: " & records.Count.ToString)
            ListBox1.Items.Add("Fields per record: " & fields.ToString)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
