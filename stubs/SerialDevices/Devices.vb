' Stands in for the register's serial devices: the customer pole display and the scale, each on a socat pseudo-terminal.
' SerialDevices.exe <folder> <display COM number> <scale COM number>
'   makes <folder>/COM<n> for each (the register opens "COM" & sys(46) / sys(133) in the folder it runs in);
'   the display end appends what it is sent to <folder>/pole.log, a new line at each form feed (clear);
'   the scale end answers "W" + CR with the weight in <folder>/scale.txt: STX, 7 characters of weight, "LBGR",
'   status "00" (or "20" when nothing readable is on the scale), CR.
' It runs until its standard input closes (or Ctrl+C). socat runs "SerialDevices.exe --pole/--scale <file>" per
' connection, talking over standard input and output.
Module Devices
    Private ReadOnly links As New List(Of Diagnostics.Process)

    Sub Main(ByVal args() As String)
        If args.Length = 2 AndAlso args(0) = "--pole" Then
            Pole(args(1))
        ElseIf args.Length = 2 AndAlso args(0) = "--scale" Then
            Scale(args(1))
        ElseIf args.Length = 3 Then
            Dim folder As String = Path.GetFullPath(args(0))
            Serve(Path.Combine(folder, "COM" & args(1)), "--pole " & Quote(Path.Combine(folder, "pole.log")))
            Serve(Path.Combine(folder, "COM" & args(2)), "--scale " & Quote(Path.Combine(folder, "scale.txt")))
            Console.In.ReadToEnd()
            SyncLock links
                For Each p In links
                    If Not p.HasExited Then p.Kill()
                Next
                links.Clear()
            End SyncLock
        Else
            Console.Error.WriteLine("SerialDevices.exe <folder> <display COM number> <scale COM number>")
            Environment.Exit(2)
        End If
    End Sub

    ''' <summary>Keeps a pseudo-terminal at link (made again after each program closes its port).</summary>
    Private Sub Serve(ByVal link As String, ByVal device As String)
        Dim self As String = Reflection.Assembly.GetExecutingAssembly().Location
        Dim t As New Threading.Thread(
            Sub()
                Do
                    Dim p As New Diagnostics.Process
                    p.StartInfo = New Diagnostics.ProcessStartInfo("socat", "pty,raw,echo=0,wait-slave,link=" & Quote(link) & " EXEC:" & Quote("mono " & self & " " & device)) With {.UseShellExecute = False}
                    SyncLock links
                        p.Start()
                        links.Add(p)
                    End SyncLock
                    p.WaitForExit()
                    SyncLock links
                        If Not links.Remove(p) Then Exit Do
                    End SyncLock
                Loop
            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Function Quote(ByVal s As String) As String
        Return """" & s & """"
    End Function

    Private Sub Pole(ByVal logFile As String)
        Dim input As Stream = Console.OpenStandardInput()
        Dim b As Integer = input.ReadByte()
        Do While b >= 0
            File.AppendAllText(logFile, If(b = 12, vbLf, ChrW(b).ToString))
            b = input.ReadByte()
        Loop
    End Sub

    Private Sub Scale(ByVal weightFile As String)
        Dim input As Stream = Console.OpenStandardInput()
        Dim output As Stream = Console.OpenStandardOutput()
        Dim asked As String = ""
        Dim b As Integer = input.ReadByte()
        Do While b >= 0
            If b = 13 Then
                If asked = "W" Then
                    Dim weight As Decimal
                    Dim text As String = If(File.Exists(weightFile), File.ReadAllText(weightFile).Trim, "")
                    Dim ok As Boolean = Decimal.TryParse(text, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, weight) AndAlso weight > 0
                    Dim answer As String = ChrW(2) & If(ok, weight.ToString("0.000", Globalization.CultureInfo.InvariantCulture), "0.000").PadLeft(7) & "LBGR" & If(ok, "00", "20") & vbCr
                    Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(answer)
                    output.Write(bytes, 0, bytes.Length)
                    output.Flush()
                End If
                asked = ""
            Else
                asked &= ChrW(b)
            End If
            b = input.ReadByte()
        Loop
    End Sub
End Module
