Imports System.Data.SQLite
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports products (PassBackFromFormByte 0) or customers (1) from a comma separated file whose
''' first line names the columns; rows with a code already there are replaced.
''' </summary>
Public Class ZImport
    Dim tableName As String = "Products"
    Dim keyName As String = "ProductCode"

    Private Sub ZImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PassBackFromFormByte = 1 Then
            tableName = "Customers"
            keyName = "CustomerCode"
        End If
        Me.Text = "Import " & tableName
        Label1.Text = "The first line of the file names the " & tableName & " columns, e.g." & vbLf & _
                      keyName & CStr(IIf(tableName = "Products", ",DescriptionOne,StandardPrice,InventoryQuantity", ",LastName,FirstName,Phone"))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Text files (*.csv;*.txt)|*.csv;*.txt|All files|*.*"
        If ofd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Label2.Text = ImportFile(ofd.FileName).ToString & " " & tableName & " imported."
    End Sub

    ''' <summary>
    ''' Imports the file into the table; returns the number of rows written.
    ''' </summary>
    Public Function ImportFile(ByVal fileName As String) As Integer
        Dim count As Integer = 0
        Dim known As New List(Of String)
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                Using rd As SQLiteDataReader = New SQLiteCommand("PRAGMA table_info(" & tableName & ")", con).ExecuteReader()
                    While rd.Read()
                        known.Add(rd("name").ToString.ToLower)
                    End While
                End Using
                Using parser As New TextFieldParser(fileName)
                    parser.SetDelimiters(",")
                    Dim heads() As String = parser.ReadFields()
                    Dim cols As New List(Of Integer)
                    For i As Integer = 0 To heads.Length - 1
                        If known.Contains(Trim(heads(i)).ToLower) Then cols.Add(i)
                    Next
                    Dim sql As String = "INSERT OR REPLACE INTO " & tableName & " (" & String.Join(",", cols.Select(Function(i) Trim(heads(i))).ToArray()) & _
                                        ") VALUES (" & String.Join(",", cols.Select(Function(i) "@p" & i.ToString).ToArray()) & ")"
                    Using trans As SQLiteTransaction = con.BeginTransaction()
                        While Not parser.EndOfData
                            Dim fields() As String = parser.ReadFields()
                            Dim cmd As New SQLiteCommand(sql, con, trans)
                            For Each i As Integer In cols
                                cmd.Parameters.AddWithValue("@p" & i.ToString, CStr(IIf(i < fields.Length, fields(i), "")))
                            Next
                            count += cmd.ExecuteNonQuery()
                        End While
                        trans.Commit()
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        Return count
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
