' Stands in for BlueToothR1.exe, the Bluetooth receiver that writes a handheld's printa.txt (receipt) and printb.txt
' (item list) into c:\BriraRoV4\TrnsFiles, where the register's Timer3 looks for them, TenderScrn.PrintBT prints them
' and Timer3 deletes them. The register starts it from its own folder; it runs until it is ended.
' Under Mono that one name is two files: Timer3 looks for and deletes the file named "c:\BriraRoV4\TrnsFiles\printa.txt"
' in the folder, while PrintBT (MONO_IOMAP) reads c:/BriraRoV4/TrnsFiles/printa.txt, which the build links to TrnsFiles.
' So a handheld's file put in TrnsFiles is handed on under the first name too (moved in there: a copy would be mapped
' back onto the file itself), and taken out of TrnsFiles once the register has printed it and deleted that name.
Module Receiver
    ''' <summary>
    ''' Mono names every program's process after mono, so the register's look for this one by name never finds it and it
    ''' starts another each time: the one already running in the folder holds this lock, and a second one leaves.
    ''' </summary>
    Private running As FileStream

    Sub Main()
        running = New FileStream("BlueToothR1.lock", FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        Try
            running.Lock(0, 1)
        Catch ex As IOException
            Exit Sub
        End Try
        Dim handedOn As New List(Of String)
        Do
            For Each name As String In {"printa.txt", "printb.txt"}
                Dim received As String = "c:/BriraRoV4/TrnsFiles/" & name
                Dim polled As String = "c:\BriraRoV4\TrnsFiles\" & name
                If File.Exists(polled) Then Continue For
                If handedOn.Remove(name) Then
                    File.Delete(received)
                ElseIf File.Exists(received) Then
                    File.Copy(received, name & ".part", True)
                    File.Move(name & ".part", polled)
                    handedOn.Add(name)
                End If
            Next
            Threading.Thread.Sleep(500)
        Loop
    End Sub
End Module
