Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Customer pole display on serialPort (opened by OpenSerialPort(0) when sys(47) is on):
    ''' 2 total, 3 change, 7 "Register Open", 8 clear.
    ''' </summary>
    Public Sub PoleDisplayExternal(ByVal mode As Byte, ByVal amount As Decimal)
        Select Case mode
            Case 2 : PoleWrite("TOTAL", Format(amount, pubDollarSign))
            Case 3 : PoleWrite("CHANGE", Format(amount, pubDollarSign))
            Case 7 : PoleWrite("REGISTER OPEN", "")
            Case 8 : PoleWrite("", "")
        End Select
    End Sub

    ''' <summary>
    ''' The item just entered or changed: its description over its price.
    ''' </summary>
    Public Sub PoleDisplay(ByVal description As String, ByVal price As Decimal, ByVal mode As Byte)
        PoleWrite(description, Format(price, pubDollarSign))
    End Sub

    ''' <summary>
    ''' Clears the two 20-character lines (form feed) and writes the first left aligned, the
    ''' second right aligned.
    ''' </summary>
    Private Sub PoleWrite(ByVal line1 As String, ByVal line2 As String)
        If sys(47) = 0 OrElse Not serialPort.IsOpen Then Exit Sub
        Try
            serialPort.Write(Chr(12) & Strings.Left(line1 & "", 20).PadRight(20) & Strings.Left(line2 & "", 20).PadLeft(20))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F12, the back office: after the password level check (2, the register's own slot for it)
    ''' ZMain opens; a saved Touch table there (PassBackFromOffice = 1) reloads the touch buttons.
    ''' </summary>
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        If pwtest(2, 0) = 1 Then TextBox1.Focus() : Exit Sub
        PassBackFromOffice = 0
        Try
            ZMain.ShowDialog()
        Catch ex As ObjectDisposedException
            ' Under Mono an office that closes itself in Load (agreement refused) ends ShowDialog so.
        End Try
        ZMain.Dispose()
        If PassBackFromOffice = 1 Then
            PassBackFromOffice = 0
            AddButtons()
        End If
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' 1 voids the current line, 2 aborts the whole sale; 0 (nothing chosen) does nothing.
    ''' </summary>
    Public Sub DeleteCommon(ByVal which As Byte)
        If which = 1 And LinesInTrans > 0 Then
            DeleteLine()
        ElseIf which = 2 Then
            DeleteTrans()
            ClearTransActionInfo(1)
        End If
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' 0 shows the last sale's receipt (it can be printed from there), 1 prints the gift receipt
    ''' PubGiftRcpt describes, 3 prints the last sale's stored receipt as it was.
    ''' </summary>
    Public Sub RePrint(ByVal which As Integer)
        ' After a start no sale has been rung up yet: the last one this register recorded is meant.
        Dim lastTNum As Integer = pubTNumInteger
        If lastTNum = 0 Then lastTNum = GetLastTransNumber()
        Select Case which
            Case 0
                PassBackFromFormInteger = lastTNum
                Receipt.ShowDialog()
                Receipt.Dispose()
            Case 1
                Dim gift As String = ""
                For i As Integer = 0 To 3
                    If wpinvoice(i) <> "" Then gift &= Space(Math.Max(1, 19 - Len(wpinvoice(i)) \ 2)) & wpinvoice(i) & vbCr
                Next
                PrintOnReceiptPrinter(gift & " " & vbCr & "*** GIFT RECEIPT ***" & vbCr & " " & vbCr & PubGiftRcpt)
            Case 3
                Dim past As String = GetReceiptFromDB(lastTNum, 0)
                If past = "" Then
                    MessageBox.Show("No Receipt for Transaction #" & lastTNum.ToString, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    PrintOnReceiptPrinter(past)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The current sale's lines without prices, for picking the goods.
    ''' </summary>
    Public Sub PrintPickList()
        Dim list As String = "PICK LIST" & vbCr & "DATE: " & VB6.Format(Now, "medium date") & "  " & VB6.Format(Now, "medium time") & vbCr & " " & vbCr
        For i As Integer = 1 To LinesInTrans
            list &= Format(wpQuantity(i), qFormat).PadLeft(8) & "  " & wpProductNum(i) & vbCr & "          " & wpDes(i) & vbCr
        Next
        PrintOnReceiptPrinter(list)
    End Sub

    ''' <summary>
    ''' Prints text on the receipt printer in the receipt font of sys(116), with the sys(105) feed
    ''' lines after it.
    ''' </summary>
    Private Sub PrintOnReceiptPrinter(ByVal text As String)
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        Application.DoEvents()
        Try
            Dim p1 As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
            p1.FontName = "Courier New"
            If sys(116) = 0 Then
                p1.FontSize = 7.4
            Else
                p1.FontBold = True
                p1.FontSize = If(sys(116) = 1, 8.1!, pubAlternateFontSize)
            End If
            p1.Print(text)
            For i As Integer = 1 To sys(105) - 1
                p1.Print(" ")
            Next
            If sys(105) > 0 Then p1.Print(".")
            p1.EndDoc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub

End Class
