Imports System.Data.SQLite
''' <summary>
''' Company header lines 1 to 10 (pubStatementDefaults 0 to 9) printed at the top of a PO. They
''' are kept in the Company table of PO.db3, one row, like the vendor lines in Vendors.
''' </summary>
Public Class CompanyInfo

    Private Function Boxes() As TextBox()
        Return {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

    Private Sub CompanyInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetCompanyDefaults()
        For i = 0 To 9
            Boxes(i).Text = pubStatementDefaults(i)
        Next
        ' Filling the boxes enables Save, so it is turned off until the user edits.
        Button1.Enabled = False
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, TextBox8.TextChanged, TextBox9.TextChanged, TextBox10.TextChanged
        Button1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i = 0 To 9
            pubStatementDefaults(i) = Boxes(i).Text
        Next
        PutCompany()
        Button1.Enabled = False
        MessageBox.Show("Company Info Saved.", "Save")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub PutCompany()
        Dim selectSQL As String = "Insert or Replace Into Company (CompanyID, Line1, Line2, Line3, Line4, Line5, Line6, Line7, Line8, Line9, Line10) VALUES (1, @Line1, @Line2, @Line3, @Line4, @Line5, @Line6, @Line7, @Line8, @Line9, @Line10)"
        Dim cn As SQLiteConnection = New SQLiteConnection(pubConnection & "PO.db3")
        Dim cm As SQLiteCommand = New SQLiteCommand(selectSQL, cn)
        cn.Open()
        Try
            For i = 0 To 9
                cm.Parameters.AddWithValue("@Line" & (i + 1), pubStatementDefaults(i))
            Next
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PO Error")
        Finally
            cm.Dispose()
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills pubStatementDefaults from the saved lines; with none saved they are all "".
    ''' </summary>
    Public Sub GetCompanyDefaults()
        Dim cn As SQLiteConnection = New SQLiteConnection(pubConnection & "PO.db3")
        Dim cm As SQLiteCommand = New SQLiteCommand("SELECT * FROM Company WHERE CompanyID = 1", cn)
        Try
            cn.Open()
            Dim reader As SQLiteDataReader = cm.ExecuteReader()
            Dim found As Boolean = reader.Read()
            For i = 0 To 9
                pubStatementDefaults(i) = If(found, NulltoEmpty(reader("Line" & (i + 1))), "")
            Next
            reader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PO Error")
        Finally
            cm.Dispose()
            cn.Close()
        End Try
    End Sub
End Class
