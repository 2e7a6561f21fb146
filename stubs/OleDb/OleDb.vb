' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb), which Mono lacks: reads Access .mdb tables through Debian's mdbtools.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization

Namespace OleDb

    ''' <summary>
    ''' The Access file named by "Data Source=" in the connection string. The provider and the database
    ''' password parts are ignored: mdbtools reads the file directly.
    ''' </summary>
    Public Class OleDbConnection
        Public Property ConnectionString As String

        ''' <summary>The file's path, with the code's backslashes as this system's separator for the mdbtools programs.</summary>
        Friend ReadOnly Property DataSource As String
            Get
                Dim source = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
                Return source.Replace("\"c, Path.DirectorySeparatorChar)
            End Get
        End Property

        ''' <summary>
        ''' Only checks that the file exists and keeps no connection open, unlike
        ''' OleDbConnection.Open, which connects through the provider named in the connection
        ''' string.
        ''' </summary>
        Public Sub Open()
            If Not File.Exists(DataSource) Then Throw New FileNotFoundException("Could not find file '" & DataSource & "'.")
        End Sub

        ''' <summary>
        ''' An empty body: nothing is held to release, whereas OleDbConnection.Close ends the open
        ''' connection.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    ''' <summary>Runs "SELECT * FROM table" on the connection's file.</summary>
    Public Class OleDbCommand
        Private ReadOnly text As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(commandText As String, connection As OleDbConnection)
            text = commandText
            Me.connection = connection
        End Sub

        ''' <summary>
        ''' Any command text other than SELECT * FROM one table throws here, unlike OleDbCommand,
        ''' which passes any SQL to the provider; every row is also read into memory before the
        ''' reader is returned.
        ''' </summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim query = Regex.Match(text, "^\s*SELECT\s+\*\s+FROM\s+\[?([^\]]+?)\]?\s*;?\s*$", RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New NotSupportedException("Only SELECT * FROM <table> is read: " & text)
            Dim table = query.Groups(1).Value
            Dim file = connection.DataSource

            ' Column types come from the table's schema; NULL columns are left out of mdb-json's rows.
            Dim types As New Dictionary(Of String, String)
            For Each line In Run("mdb-schema", "-T", table, file).Split(ControlChars.Lf)
                Dim column = Regex.Match(line, "^\s*\[(.+)\]\s+([A-Za-z /]+?)\s*(\(\d+\))?,?\s*$")
                If column.Success Then types(column.Groups(1).Value) = column.Groups(2).Value
            Next
            If types.Count = 0 Then Throw New InvalidOperationException("The table '" & table & "' is not in " & file & ".")

            Dim json As New JavaScriptSerializer()
            Dim rows As New List(Of Dictionary(Of String, Object))
            For Each line In Run("mdb-json", "-T", "%Y-%m-%d %H:%M:%S", file, table).Split(ControlChars.Lf)
                If line.Trim() <> "" Then rows.Add(json.Deserialize(Of Dictionary(Of String, Object))(line))
            Next
            Return New OleDbDataReader(types, rows)
        End Function

        Private Shared Function Run(program As String, ParamArray arguments() As String) As String
            Dim start As New ProcessStartInfo(program, String.Join(" ", arguments.Select(Function(a) """" & a.Replace("""", "\""") & """")))
            start.UseShellExecute = False
            start.RedirectStandardOutput = True
            start.RedirectStandardError = True
            start.StandardOutputEncoding = Global.System.Text.Encoding.UTF8
            Using tool = Process.Start(start)
                Dim output = tool.StandardOutput.ReadToEnd()
                Dim errors = tool.StandardError.ReadToEnd()
                tool.WaitForExit()
                If tool.ExitCode <> 0 Then Throw New InvalidOperationException(program & ": " & errors.Trim())
                Return output
            End Using
        End Function
    End Class

    ''' <summary>Forward-only rows; Item(name) gives the value as Jet types it, DBNull for NULL.</summary>
    Public Class OleDbDataReader
        Private ReadOnly types As Dictionary(Of String, String)
        Private ReadOnly rows As List(Of Dictionary(Of String, Object))
        Private index As Integer = -1

        Friend Sub New(types As Dictionary(Of String, String), rows As List(Of Dictionary(Of String, Object)))
            Me.types = types
            Me.rows = rows
        End Sub

        Public Function Read() As Boolean
            index += 1
            Return index < rows.Count
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                If Not types.ContainsKey(name) Then Throw New IndexOutOfRangeException(name)
                Dim value As Object = Nothing
                If Not rows(index).TryGetValue(name, value) OrElse value Is Nothing Then Return DBNull.Value
                Select Case types(name)
                    Case "Byte" : Return Convert.ToByte(value)
                    Case "Integer" : Return Convert.ToInt16(value)
                    Case "Long Integer" : Return Convert.ToInt32(value)
                    Case "Single" : Return Convert.ToSingle(value)
                    Case "Double" : Return Convert.ToDouble(value)
                    Case "Currency", "Numeric" : Return Convert.ToDecimal(value)
                    Case "Boolean" : Return Convert.ToBoolean(value)
                    Case "DateTime" : Return DateTime.ParseExact(CStr(value), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                    Case Else : Return value
                End Select
            End Get
        End Property

        ''' <summary>
        ''' An empty body, unlike OleDbDataReader.Close, which closes the reader.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class
End Namespace
