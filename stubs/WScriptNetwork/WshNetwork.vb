' Stands in for the Windows Script Host COM object "WScript.Network" (only SetDefaultPrinter is called).
' Mono's CreateObject finds this class by its ProgId in the program's folder.
<System.Runtime.InteropServices.ProgId("WScript.Network")>
Public Class WshNetwork
    ''' <summary>
    ''' Makes the named CUPS queue the default printer (lpoptions -d) and reloads the printer list, so
    ''' the next PrintDocument of this program starts on it. An unknown name raises an error.
    ''' </summary>
    Public Sub SetDefaultPrinter(ByVal printerName As String)
        Dim psi As New ProcessStartInfo("lpoptions", "-d """ & printerName & """")
        psi.UseShellExecute = False : psi.RedirectStandardOutput = True : psi.RedirectStandardError = True
        Dim p As Process = Process.Start(psi)
        Dim msg As String = p.StandardError.ReadToEnd()
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New ArgumentException("The printer name is invalid: " & printerName & " " & msg.Trim())
        Dim count As Integer = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count
    End Sub
End Class
