Imports System.Management
Namespace Management
Friend Class ManagementObjectSearcher
    Private _p1 As String
    Private _Get As ManagementObjectCollection

    Public Sub New(ByVal p1 As String)

        _p1 = p1
    End Sub

    ''' <summary>
    ''' Nothing here runs the query; this stays Nothing until a caller assigns results.
    ''' </summary>
    Public Property [Get] As ManagementObjectCollection
        Get
            Return _Get
        End Get
        Set(value As ManagementObjectCollection)
            _Get = value

        End Set
    End Property

End Class
End Namespace
