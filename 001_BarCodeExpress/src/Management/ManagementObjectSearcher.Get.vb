' Stands in for WMI (System.Management) "Select * from Win32_Printer", which Mono does not implement.
Imports System.Management
Namespace Management
''' <summary>
''' Dispose does nothing because the class holds nothing to release; it lets callers wrap a searcher
''' in a Using block.
''' </summary>
Friend Class ManagementObjectSearcher
    Implements IDisposable
    ''' <summary>
    ''' The query text is stored here, and nothing in the class reads it back.
    ''' </summary>
    Private _p1 As String
    Private _Get As ManagementObjectCollection

    Public Sub New(ByVal p1 As String)

        _p1 = p1
    End Sub

    ''' <summary>
    ''' The installed printers, one ManagementObject each; every query is answered as Win32_Printer.
    ''' </summary>
    Public Property [Get] As ManagementObjectCollection
        Get
            ' The printer list is built on the first read and then cached, so a printer installed
            ' later is not seen by the same searcher. Assigning Nothing through the setter makes
            ' the next read rebuild the list.
            If _Get Is Nothing Then
                _Get = New ManagementObjectCollection
                For Each printerName As String In Printing.PrinterSettings.InstalledPrinters
                    _Get.Add(New ManagementObject(printerName))
                Next
            End If
            Return _Get
        End Get
        Set(value As ManagementObjectCollection)
            _Get = value

        End Set
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Friend Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>
''' One Win32_Printer: its "Name", and SetDefaultPrinter through WScript.Network.
''' </summary>
Friend Class ManagementObject
    Private ReadOnly _Name As String

    Public Sub New(ByVal printerName As String)
        _Name = printerName
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            ' Only the exact key "Name" is answered; any other property read throws rather than
            ' returning Nothing.
            If propertyName <> "Name" Then Throw New ArgumentException("Not a Win32_Printer property: " & propertyName)
            Return _Name
        End Get
    End Property

    Public Function InvokeMethod(ByVal methodName As String, ByVal args As Object) As Object
        ' The args value is ignored and 0 is returned whenever the late-bound COM call does not
        ' throw; if that call throws, the exception reaches the caller.
        If methodName <> "SetDefaultPrinter" Then Throw New NotSupportedException(methodName)
        CreateObject("WScript.Network").SetDefaultPrinter(_Name)
        Return 0
    End Function
End Class
End Namespace
