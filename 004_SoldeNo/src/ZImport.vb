Imports System.Data.SQLite
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Imports products (PassBackFromFormByte 0) or customers (1) from a comma separated file laid
''' out as Export Data writes export.csv: an optional heading line, then one record a line with
''' the export's fields in its order. A code already there is updated, a new one added; a file
''' with a record of another field count is refused whole.
''' </summary>
Public Class ZImport
    Dim tableName As String = "Products"
    ''' <summary>The export's fields as table columns; the first is the key, numbers from NumberFrom on.</summary>
    Dim columns() As String = {"ProductCode", "DescriptionOne", "VendorCode", "SKU", "OpenText1", "OpenText2", "InventoryQuantity", "StandardPrice", "CurrentCost", "DepartmentNumber", "OpenNumber1"}
    Dim numberFrom As Integer = 6
    ''' <summary>What a new product gets beside the file's fields, as zQuickProduct adds one.</summary>
    Dim newColumns As String = ",TypeCode,StandardSalesQty", newValues As String = ",0,1"

    Private Sub ZImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PassBackFromFormByte = 1 Then
            tableName = "Customers"
            columns = New String() {"CustomerCode", "LastName", "FirstName", "Company", "Address", "City", "State", "PostalCode", "Phone", "Email"}
            numberFrom = columns.Length
            newColumns = "" : newValues = ""
        End If
        Me.Text = "Import " & tableName
        Label1.Text = "Comma separated, one record a line (as Export Data writes it):" & vbLf & String.Join(",", columns)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Text files (*.csv;*.txt)|*.csv;*.txt|All files|*.*"
        If ofd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Label2.Text = ImportFile(ofd.FileName).ToString & " " & tableName & " imported."
    End Sub

    ''' <summary>
    ''' The file's records; Nothing, after naming the first record with too few or too many fields.
    ''' </summary>
    Friend Shared Function ReadRecords(ByVal fileName As String, ByVal fields As Integer) As List(Of String())
        Dim records As New List(Of String())
        Dim record() As String
        Try
            Using parser As New TextFieldParser(fileName)
                parser.SetDelimiters(",")
                While Not parser.EndOfData
                    record = parser.ReadFields()
                    If record.Length <> fields Then
                        MessageBox.Show(CStr(IIf(record.Length < fields, "Not enough", "Too many")) & " fields in record: " & (records.Count + 1).ToString & vbCr & String.Join(",", record), "ASCII Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return Nothing
                    End If
                    records.Add(record)
                End While
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "Record: " & (records.Count + 1).ToString, "ASCII Test")
            Return Nothing
        End Try
        Return records
    End Function

    ''' <summary>
    ''' Imports the file into the table; returns the number of records written (0 when refused).
    ''' </summary>
    Public Function ImportFile(ByVal fileName As String) As Integer
        Dim records As List(Of String()) = ReadRecords(fileName, columns.Length)
        If records Is Nothing Then Return 0
        If records.Count > 0 AndAlso records(0)(0) = columns(0) Then records.RemoveAt(0)
        Dim sets As String = String.Join(",", columns.Skip(1).Select(Function(c, i) c & "=@p" & (i + 1).ToString).ToArray())
        Dim names As String = String.Join(",", columns.Select(Function(c, i) "@p" & i.ToString).ToArray())
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                Using trans As SQLiteTransaction = con.BeginTransaction()
                    For Each record As String() In records
                        Dim cmd As New SQLiteCommand("UPDATE " & tableName & " SET " & sets & " WHERE " & columns(0) & "=@p0", con, trans)
                        For i As Integer = 0 To columns.Length - 1
                            If i >= numberFrom Then
                                cmd.Parameters.AddWithValue("@p" & i.ToString, NumberCheck(0, record(i)))
                            Else
                                cmd.Parameters.AddWithValue("@p" & i.ToString, Trim(record(i)))
                            End If
                        Next
                        If cmd.ExecuteNonQuery() = 0 Then
                            cmd.CommandText = "INSERT INTO " & tableName & " (" & String.Join(",", columns) & newColumns & ") VALUES (" & names & newValues & ")"
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    trans.Commit()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Return 0
        End Try
        Return records.Count
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
