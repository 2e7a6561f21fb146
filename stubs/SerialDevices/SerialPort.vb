' Stands in for System.IO.Ports.SerialPort where Mono cannot open the port: a pseudo-terminal (the socat devices of
' SerialDevices.exe) has no modem lines, and Mono's Open fails setting DTR ("Inappropriate ioctl for device").
' Compiled into 004, where the register's serialPort and serialPortScale are made; a real port opens as before.
Imports System.IO

Public Class SerialPort
    Inherits System.IO.Ports.SerialPort

    Private device As FileStream
    Private ReadOnly received As New System.Text.StringBuilder

    Public Shadows ReadOnly Property IsOpen As Boolean
        Get
            Return MyBase.IsOpen OrElse device IsNot Nothing
        End Get
    End Property

    ''' <summary>Opens the port; a pseudo-terminal named PortName (in the current folder) opens as a file.</summary>
    Public Shadows Sub Open()
        Try
            MyBase.Open()
        Catch ex As IOException When File.Exists(PortName)
            device = New FileStream(PortName, FileMode.Open, FileAccess.ReadWrite)
            Dim reading As New Threading.Thread(AddressOf Receive)
            reading.IsBackground = True
            reading.Start(device)
        End Try
    End Sub

    Private Sub Receive(ByVal from As Object)
        Dim buffer(255) As Byte
        Try
            Dim n As Integer = DirectCast(from, FileStream).Read(buffer, 0, buffer.Length)
            Do While n > 0
                SyncLock received
                    received.Append(System.Text.Encoding.ASCII.GetString(buffer, 0, n))
                End SyncLock
                n = DirectCast(from, FileStream).Read(buffer, 0, buffer.Length)
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Public Shadows Sub Write(ByVal text As String)
        If device Is Nothing Then
            MyBase.Write(text)
            Return
        End If
        Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(text)
        device.Write(bytes, 0, bytes.Length)
        device.Flush()
    End Sub

    Public Shadows Function ReadExisting() As String
        If device Is Nothing Then Return MyBase.ReadExisting()
        SyncLock received
            ReadExisting = received.ToString
            received.Clear()
        End SyncLock
    End Function

    Public Shadows Sub Close()
        If device Is Nothing Then
            MyBase.Close()
            Return
        End If
        device.Close()
        device = Nothing
    End Sub
End Class
