' Checks a web page for a newer release and offers to open the download page, runs a remote price
' step behind a dialog, and lets a checked menu item start a companion Bluetooth program and poll
' for print request files. The polling timer is stopped while a print runs and restarted only
' after that print and its request file deletion succeed, so a failed tick leaves polling stopped.
Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    Public Sub checkVersion()
        If IsConnectionAvailable() = False Then
            Exit Sub
        End If
        Dim myrequest As WebRequest
        Dim myStreamReader As StreamReader
        Dim myhtml As String, myint As Integer, intb As Integer
        Dim i As Integer, myversion As String
        ' Any failure here, such as no network or a page without the expected markers, is
        ' swallowed by the Catch and simply skips the prompt.
        Try
            myrequest = WebRequest.Create("http://www.pos-vendor.example/about.htm")
            Using response As WebResponse = myrequest.GetResponse()
                myStreamReader = New StreamReader(response.GetResponseStream)
                ' Only the first 20 lines are joined, with line breaks dropped, so both markers
                ' must appear within them.
                For i = 1 To 20
                    myhtml = myhtml + myStreamReader.ReadLine
                Next
                myStreamReader.Close()
            End Using
            i = InStr(myhtml, "reversion")
            ' The 4 characters after the 9-letter "reversion" marker are the remote version
            ' number, and the 7 characters starting 14 past the marker are the display version.
            myint = Mid(myhtml, i + 9, 4)
            myversion = Mid(myhtml, i + 14, 7)
            i = InStr(myhtml, "refarback")
            intb = Mid(myhtml, i + 9, 2)
            ' Prompts only when the remote number leads the local one by at least the "refarback"
            ' value; for example remote 4120, local 4115 and threshold 10 give 5 < 10, so no
            ' prompt.
            If (myint - pubVersionInteger) < intb Then
                Exit Sub
            End If
            myhtml = "Your BriraRo Version " & String.Join(Of Char)(".", pubVersionInteger.ToString) & " is out of date.  Our FREE Upgrade patches provide new features and fixes for any reported problems.  They only take a minute "
            myhtml = myhtml & "to download and install and will not affect your existing data." & vbCrLf & vbCrLf & "Do you want to go to the Download Page Now?"
            If MessageBox.Show(myhtml, "BriraRo's Current Version is " & myversion, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("After downloading, you will need to exit out of BriraRo before you can install the upgrade.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Process.Start("www.pos-vendor.example/patch.htm")
            End If
        Catch
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click
        ' Reset before the dialog because a value of 1 afterwards means the remote step is
        ' abandoned.
        PassBackFromFormByte = 0
        RemotePrice.ShowDialog()
        RemotePrice.Dispose()
        If PassBackFromFormByte = 1 Then Exit Sub
        pubremoting = 1
        RemoteIn(1)
        pubremoting = 0
    End Sub
    Private Sub ToolStripMenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem36.Click
        Dim appName As String, prgs As Process(), fullPath As String
        If ToolStripMenuItem36.Checked = True Then
            Try
                appName = "BlueToothR1"
                prgs = Process.GetProcessesByName(appName)
                ' Launch only when no process of that name is running, so toggling on twice does
                ' not start a second copy; the timer starts either way.
                If prgs.Count = 0 Then
                    fullPath = LocalPath & "\BlueToothR1.exe"
                    Process.Start(fullPath)
                End If
                Timer3.Enabled = True
                Timer3.Start()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "BriraRo Error Message")
            End Try
        Else
            Timer3.Stop()
            Timer3.Enabled = False
        End If
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim intWay As Byte = 2
        ' printa.txt takes precedence when both request files exist; with neither, the tick does
        ' nothing.
        If File.Exists("c:\BriraRoV4\TrnsFiles\printa.txt") = True Then
            intWay = 0
        ElseIf File.Exists("c:\BriraRoV4\TrnsFiles\printb.txt") = True Then
            intWay = 1
        Else
            Exit Sub
        End If
        Try
            If intWay < 2 Then
                ' Stopped first so no tick can fire during printing, including while DoEvents
                ' pumps messages.
                Timer3.Stop()
                Timer3.Enabled = False
                TenderScrn.PrintBT(intWay)
                ' The request file is deleted only after printing so it is not printed twice.
                If intWay = 0 Then
                    File.Delete("c:\BriraRoV4\TrnsFiles\printa.txt")
                Else
                    File.Delete("c:\BriraRoV4\TrnsFiles\printb.txt")
                End If
                Application.DoEvents()
                Timer3.Enabled = True
                Timer3.Start()
            End If
        Catch ex As Exception
            ToolStripMenuItem36.Checked = False
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub
    Public Sub CloseTenderScrn()
        Try
            ' Errors from disposing the tender screen are ignored.
            TenderScrn.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub MainCR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        leftclickbutton(sender, CType(e, MouseEventArgs))
    End Sub
End Class
