' Stands in for the store's SMTP server on 127.0.0.1 (plain SMTP, no TLS): takes each mail and keeps it.
' Run alone it listens on 127.0.0.1:2525 (sys(39) = 3) and writes each mail as a .eml file in the current folder.
Public Module SmtpStandIn
    ''' <summary>Each mail taken: envelope sender, recipients and the message text (headers and body).</summary>
    Public ReadOnly Mails As New List(Of String())
    Private listener As TcpListener
    Private saveFolder As String

    Sub Main()
        Start(2525, Directory.GetCurrentDirectory())
        Console.WriteLine("SMTP stand-in on 127.0.0.1:2525 ; Enter ends it.")
        Console.ReadLine()
        [Stop]()
    End Sub

    ''' <summary>Starts taking mail on 127.0.0.1:port; folder (may be Nothing) gets each mail as a .eml file.</summary>
    Public Sub Start(port As Integer, folder As String)
        saveFolder = folder
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start(listener)
    End Sub

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Stop() : listener = Nothing
    End Sub

    Private Sub Serve(state As Object)
        Dim own = DirectCast(state, TcpListener)
        Do
            Dim client As TcpClient
            Try
                client = own.AcceptTcpClient()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Converse(client)
            Catch ex As IOException
            End Try
            client.Close()
        Loop
    End Sub

    ''' <summary>One SMTP session (RFC 5321 HELO/EHLO, MAIL, RCPT, DATA, RSET, NOOP, QUIT).</summary>
    Private Sub Converse(client As TcpClient)
        Dim stream = client.GetStream()
        Dim reader As New StreamReader(stream, Text.Encoding.ASCII)
        Dim writer As New StreamWriter(stream, Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        Dim from As String = "", rcpts As New List(Of String)
        writer.WriteLine("220 127.0.0.1 SMTP stand-in ready")
        Do
            Dim line As String = reader.ReadLine()
            If line Is Nothing Then Exit Do
            Dim verb As String = If(line.Length >= 4, line.Substring(0, 4).ToUpperInvariant(), line.ToUpperInvariant())
            Select Case verb
                Case "EHLO" : writer.WriteLine("250-127.0.0.1") : writer.WriteLine("250 8BITMIME")
                Case "HELO" : writer.WriteLine("250 127.0.0.1")
                Case "MAIL" : from = line.Substring(line.IndexOf(":"c) + 1).Trim() : rcpts.Clear() : writer.WriteLine("250 OK")
                Case "RCPT" : rcpts.Add(line.Substring(line.IndexOf(":"c) + 1).Trim()) : writer.WriteLine("250 OK")
                Case "DATA"
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim text As New Text.StringBuilder
                    Do
                        Dim dataLine As String = reader.ReadLine()
                        If dataLine Is Nothing OrElse dataLine = "." Then Exit Do
                        text.AppendLine(If(dataLine.StartsWith(".."), dataLine.Substring(1), dataLine))
                    Loop
                    SyncLock Mails
                        Mails.Add({from, String.Join(",", rcpts), text.ToString()})
                        If saveFolder IsNot Nothing Then File.WriteAllText(Path.Combine(saveFolder, "mail" & Mails.Count & "-" & Now.Ticks & ".eml"), text.ToString())
                    End SyncLock
                    writer.WriteLine("250 OK queued")
                Case "RSET" : from = "" : rcpts.Clear() : writer.WriteLine("250 OK")
                Case "NOOP" : writer.WriteLine("250 OK")
                Case "QUIT" : writer.WriteLine("221 Bye") : Exit Do
                Case Else : writer.WriteLine("502 Command not implemented")
            End Select
        Loop
    End Sub
End Module
