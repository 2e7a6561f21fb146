Public Class SelectPrinter
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub SelectPrinter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            ' 13 is Enter and 27 is Escape. KeyData includes modifier keys, so Shift+Enter matches
            ' neither case. KeyPreview lets the form see these keys before the list box does.
            Case 13
                Button1_Click(sender, New System.EventArgs)
                e.Handled = True
            Case 27
                Button2_Click(sender, New System.EventArgs)
                e.Handled = True
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim PrintDialog1 As New PrintDialog 'Set Windows printer to default printer
        Dim PrintDocument1 As New Printing.PrintDocument
        Dim strOldPrinter As String
        Dim bRet As Boolean

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            strOldPrinter = PrintDialog1.PrinterSettings.PrinterName
            PrintDialog1.PrinterSettings.PrinterName = ListBox1.SelectedItem
            Application.DoEvents()

            ' With no receipt printer row selected, SelectedItem is Nothing and the first name comparison throws.
            ' The Catch shows the message and the form still closes.
            If PassBackFromFormByte = 0 Then bRet = SetDefaultSystemPrinter2(ListBox1.SelectedItem) Else bRet = True 'set printer
            ' False only shows a message; the selection is still saved below.
            If bRet = False Then MessageBox.Show("Printer selection not available.", "Printer Unavailable", MessageBoxButtons.OK)

            Application.DoEvents()

            ' 0 means the receipt printer; any other value saves the report printer.
            If PassBackFromFormByte = 0 Then
                pubReceiptPrinter = ListBox1.SelectedItem 'this form can be used for both Report Printer and Receipt Printer
                SetDefaultSystemPrinter(ListBox1.SelectedItem) 'NOTE: PassBackFromFormByte is the diff btwn both rpt/rcpt
            Else
                pubReportPrinter = ListBox1.SelectedItem
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            Me.Close()
        End Try
    End Sub

    Private Sub SelectPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pubOKtoWritetoDB = 1
        If PassBackFromFormByte = 0 Then
            Label1.Text = "Select Receipt Printer--Windows Default Printer:"
        Else
            Label1.Text = "Select Report Printer--Office Printer"
        End If

        Try
            ' Value 1 turns off the Windows setting that lets Windows manage the default printer
            ' itself, so the default chosen here stays put. A failed write is ignored and the form
            ' still loads.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows NT\CurrentVersion\Windows", "LegacyDefaultPrinterMode", 1, Microsoft.Win32.RegistryValueKind.DWord)
        Catch ex As Exception
        End Try
        Try
            Dim PrinterName As String
            For Each PrinterName In Printing.PrinterSettings.InstalledPrinters
                ListBox1.Items.Add(PrinterName)
            Next

            ' With no saved choice, the current Windows default is preselected.
            If (PassBackFromFormByte = 0 And pubReceiptPrinter = "") Then 'if Receipt Printer requested & no prior sel'n saved display Windows default
                Dim doc As New Printing.PrintDocument
                ListBox1.SelectedItem = doc.DefaultPageSettings.PrinterSettings.PrinterName
            ElseIf PassBackFromFormByte = 0 Then
                ListBox1.SelectedItem = pubReceiptPrinter
            ElseIf (PassBackFromFormByte = 1 And pubReportPrinter = "") Then
                Dim doc As New Printing.PrintDocument
                ListBox1.SelectedItem = doc.DefaultPageSettings.PrinterSettings.PrinterName
            ElseIf PassBackFromFormByte = 1 Then
                ListBox1.SelectedItem = pubReportPrinter
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub

    Private Function SetDefaultSystemPrinter2(ByVal strPrinterName As String) As Boolean

        Dim QueryString As String = "Select * from Win32_Printer"
        Using oSearch As New Management.ManagementObjectSearcher(QueryString)
        Dim oPrinter As Management.ManagementObject

        Using oResults As Management.ManagementObjectCollection = oSearch.Get()
        For Each oPrinter In oResults
            Dim oReturn As Object = Nothing

            ' Names match after trimming and ignoring case. The first match wins, and True only
            ' means a match was found and the method was invoked.
            If oPrinter("Name").ToString().Trim().ToUpper() = strPrinterName.Trim().ToUpper() Then
                oPrinter.InvokeMethod("SetDefaultPrinter", oReturn)
                Return True
            End If
        Next
        End Using
        End Using

        Return False

    End Function

    Public Function SetDefaultSystemPrinter(ByVal strPrinterName As String) As Boolean
        ' Returns true if successful, false if not.
        Dim oPrintDocument As New Printing.PrintDocument() ' An instance of an empty print document. Not actually used to print.
        Dim oWshNetwork As Object = Nothing ' An object which has to refer to WScript.Network. Because Of scope, it has to be dimmed here.
        Dim strOldDefault As String = ""

        Try
            ' A new PrintDocument reports the current Windows default printer, so this is the name
            ' restored on failure.
            strOldDefault = oPrintDocument.PrinterSettings.PrinterName ' Store existing default printer.

            ' This comparison is case-sensitive, unlike the WMI name match.
            If strOldDefault = strPrinterName Then Return True ' If the printer is already the default printer, there is nothing to do, so return True.

            oWshNetwork = CreateObject("WScript.Network") ' Use run-time late binding to dynamically create the WScript.Network object.
            oWshNetwork.SetDefaultPrinter(strPrinterName)

            oPrintDocument.PrinterSettings.PrinterName = strPrinterName ' This seems to be useful in ensuring that other printing classes know that there is a new default printer.

            Application.DoEvents()

            ' If the new name does not validate, the old default is put back before returning
            ' False.
            If oPrintDocument.PrinterSettings.IsValid() Then
                Return True ' All went ok.
            Else
                oWshNetwork.SetDefaultPrinter(strOldDefault) ' Problem. Reset the default printer to what it was before and return false.
                Return False
            End If

        Catch excep As Exception
            If oWshNetwork IsNot Nothing Then oWshNetwork.SetDefaultPrinter(strOldDefault)
            Return False
        Finally
            oWshNetwork = Nothing
            oPrintDocument = Nothing
        End Try

    End Function

End Class
