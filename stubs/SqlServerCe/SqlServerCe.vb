' Stand-in for SQL Server Compact 4.0 (System.Data.SqlServerCe): each .sdf file is opened as a SQLite database and the SQL runs there.
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.Text.RegularExpressions

Namespace System.Data.SqlServerCe

    ''' <summary>The .sdf file named by "Data Source" must exist; the password part is not used.</summary>
    Public Class SqlCeConnection
        Friend ReadOnly Lite As SQLiteConnection

        Public Sub New(ByVal connectionString As String)
            Dim parts As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Lite = New SQLiteConnection("Data Source=" & CStr(parts("Data Source")) & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Lite.Open()
        End Sub

        Public Sub Close()
            Lite.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Private Lite As New SQLiteCommand

        Public Sub New()
        End Sub

        ''' <summary>A column "bigint IDENTITY (1,1)" becomes INTEGER, which as SQLite's primary key numbers the rows itself.</summary>
        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            commandText = Regex.Replace(commandText, "\w+(\s+NOT\s+NULL)?\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER$1", RegexOptions.IgnoreCase)
            Lite = New SQLiteCommand(commandText, connection.Lite)
        End Sub

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Lite.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Lite.ExecuteNonQuery()
        End Function

        Public Sub Dispose()
            Lite.Dispose()
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly Lite As SQLiteDataReader

        Friend Sub New(ByVal reader As SQLiteDataReader)
            Lite = reader
        End Sub

        Public Function Read() As Boolean
            Return Lite.Read()
        End Function

        ''' <summary>The column's value; DBNull for NULL.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Lite(name)
            End Get
        End Property

        Public Sub Close()
            Lite.Close()
        End Sub

        Public Sub Dispose()
            Lite.Dispose()
        End Sub
    End Class
End Namespace
