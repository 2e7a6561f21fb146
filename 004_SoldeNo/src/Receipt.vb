' Shows one stored receipt at a time in a text box, keyed by a receipt number that the calling
' form leaves in PassBackFromFormInteger, and lets the user step through numbers, print the text
' or email it. Each load, next and back step fetches text with GetReceiptFromDB and then runs
' tellthem, which fixes line endings and fills a placeholder when nothing is stored. Printing sets
' the system default printer first, then builds a VB6-style Printer that lays out an optional
' logo, the text and a trailing feed. Emailing takes an address from the TPast dialog and hands
' the address, text and line count to PutImage and sendEmail through shared public values.
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.PowerPacks

Public Class Receipt
    ''' <summary>
    ''' Number of the receipt on screen; set at load and moved by exactly one per next or back step,
    ''' with no range limit.
    ''' </summary>
    Dim NextOne As Integer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Receipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Page Up moves forward (number plus one) and Page Down moves back; suppressing the key stops
    ''' the text box from also scrolling.
    ''' </summary>
    Private Sub Receipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            Case Keys.F2
                e.SuppressKeyPress = True
                Button1_Click(sender, New System.EventArgs)

            Case Keys.PageUp
                e.SuppressKeyPress = True
                buttonNext_Click(sender, New System.EventArgs)

            Case Keys.PageDown
                e.SuppressKeyPress = True
                buttonBack_Click(sender, New System.EventArgs)

            Case Keys.F3
                e.SuppressKeyPress = True
                Button3_Click(sender, New System.EventArgs)
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim page As Integer
        Dim receiptImage As Bitmap
        Dim path As String
        Dim imageleft As Integer

        ' When pwtest(25, 0) returns 1 nothing is printed; Receipt_Load uses pwtest(25, 1) to
        ' disable this same button.
        If pwtest(25, 0) = 1 Then Exit Sub

        ' The Printer object is only created after this call, so it is built once the receipt
        ' printer has been made the default.
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        Application.DoEvents()

        Dim ReceiptPrinter As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        Try

            Try

                ReceiptPrinter.FontName = "Courier New"
                ' sys(116) picks the font: 0 gives 7.4 pt, 1 gives bold 8.1 pt, and 2 or 3 give
                ' bold at pubAlternateFontSize; any other value keeps the default size.
                If sys(116) = 0 Then ReceiptPrinter.FontSize = 7.4
                If sys(116) = 1 Then
                    ReceiptPrinter.FontBold = True
                    ReceiptPrinter.FontSize = 8.1
                End If
                If sys(116) = 2 Then
                    ReceiptPrinter.FontBold = True
                    ReceiptPrinter.FontSize = pubAlternateFontSize
                End If
                If sys(116) = 3 Then
                    ReceiptPrinter.FontBold = True
                    ReceiptPrinter.FontSize = pubAlternateFontSize
                End If

                Cursor.Current = Cursors.WaitCursor

                'get bitmap
                If bitCheck(128, 1) = True Then
                    path = LocalPath & "\poslogo.bmp"
                    receiptImage = New Bitmap(path)

                    ' ScaleMode 3 is pixels, so the offset is in pixels; for example sys(130) = 10
                    ' puts the logo 40 pixels from the left.
                    imageleft = 4 * sys(130)

                    ReceiptPrinter.ScaleMode = 3
                    ReceiptPrinter.PaintPicture(receiptImage, imageleft, 0)

                    ' sys(129) blank lines separate the logo from the text; 0 or less adds none.
                    For page = 1 To sys(129)
                        ReceiptPrinter.Print(" ")
                    Next page
                End If

                ReceiptPrinter.Print(TextBox1.Text)
                ' sys(105) sets the feed after the text: 4 gives three blank lines plus a line
                ' holding a dot, and 0 adds nothing.
                For page = 1 To sys(105) - 1
                    ReceiptPrinter.Print(" ")
                Next page
                If sys(105) > 0 Then ReceiptPrinter.Print(".")

                ' EndDoc sends the collected page to the printer.
                ReceiptPrinter.EndDoc()

                Application.DoEvents()

            Catch ex As Exception
                MessageBox.Show(ex.Message & ControlChars.NewLine & ControlChars.NewLine & "At:   REOne-48", "BriraRo Error Message")
            End Try

        Finally
            Cursor.Current = Cursors.Default
            ' Disposing the bitmap releases the logo file it was loaded from.
            If receiptImage IsNot Nothing Then receiptImage.Dispose()
        End Try

    End Sub

    Private Sub Receipt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case AscW(e.KeyChar)
            Case 13

            ' Escape closes the form, the same as the close button.
            Case 27
                e.Handled = True
                Button2_Click(sender, New System.EventArgs)
        End Select

    End Sub

    Private Sub Receipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim NumCharReturns As Integer
        ' The caller must set PassBackFromFormInteger before showing this form.
        NextOne = PassBackFromFormInteger
        Me.Text = " Viewing Receipt #" & NextOne.ToString
        TextBox1.Text = GetReceiptFromDB(NextOne, 0)
        tellthem()
        NumCharReturns = 0
        For Each c As Char In TextBox1.Text
            If c = Chr(13) Then NumCharReturns = NumCharReturns + 1
        Next
        ' The same result that blocks printing in Button1_Click also disables its button here, so
        ' the block shows before it is tried.
        If pwtest(26, 1) = 1 Then TextBox1.ReadOnly = True
        If pwtest(25, 1) = 1 Then Button1.Enabled = False
    End Sub

    Private Sub buttonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonNext.Click
        NextOne = NextOne + 1
        Me.Text = " Viewing Receipt #" & NextOne.ToString
        TextBox1.Text = GetReceiptFromDB(NextOne, 0)
        tellthem()

    End Sub

    Private Sub buttonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBack.Click
        NextOne = NextOne - 1
        Me.Text = " Viewing Receipt #" & NextOne.ToString
        TextBox1.Text = GetReceiptFromDB(NextOne, 0)
        tellthem()
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Putting the caret at the end keeps focus from selecting the whole receipt.
        TextBox1.SelectionStart = TextBox1.Text.Length
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub AllowEditingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tellthem()
        ' Stored receipts end their lines with CR alone, which Mono's text box runs together.
        TextBox1.Text = Replace(Replace(TextBox1.Text, vbCrLf, vbCr), vbCr, vbCrLf)
        ' An empty result, such as a number with no stored receipt, is replaced by a message
        ' naming the number.
        If TextBox1.Text = "" Then
            TextBox1.Text = vbCr & vbCr & vbLf & "  No Receipt for Transaction #" & NextOne.ToString
        End If
        ' TextBox2 mirrors the current number after every load or step.
        TextBox2.Text = NextOne.ToString
    End Sub


    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        If pwtest(39, 0) = 1 Then Exit Sub

        If IsConnectionAvailable() = False Then
            MessageBox.Show("Internet Connection is Not available.  Click OK to continue.", "Cannot Email Receipt", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        Dim LineCount As Integer = 0
        ' TPast is given 96 through PassBackFromFormByte and returns the typed address in
        ' PassBackFromFormString; an empty return beeps and stops.
        PassBackFromFormByte = 96
        TPast.ShowDialog()
        TPast.Dispose()
        If PassBackFromFormString <> "" Then
            Dim found As Integer = 0
            Dim last As Integer = 0
            last = InStr(PassBackFromFormString, ".")
            found = InStr(PassBackFromFormString, "@")
            Dim remaining As String = Strings.Right(PassBackFromFormString, Len(PassBackFromFormString) - found)
            last = InStr(remaining, ".")
            If last = Len(remaining) Then last = 0
            If found = 0 Or last = 0 Then
                MessageBox.Show("Invalid Email Address", "Bad Address", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            Beep()
            Exit Sub
        End If
        ' The address must be copied out first, because the next line reuses
        ' PassBackFromFormString to carry the receipt text. The open sale's customer keeps its own
        ' address, put back after.
        Dim saleAddress As String = pubEmailOutAddress
        pubEmailOutAddress = PassBackFromFormString
        ' The receipt text and its count of CR characters are left in the shared values before
        ' PutImage(1) and sendEmail(0) are called.
        PassBackFromFormString = TextBox1.Text
        For Each c As Char In PassBackFromFormString
            If c = vbCr Then LineCount = LineCount + 1
        Next
        '----vbCr = Return character  vbLf = line feed
        PassBackFromFormInteger = LineCount
        Application.DoEvents()
        PutImage(1)
        Application.DoEvents()
        sendEmail(0)
        pubEmailOutAddress = saleAddress
        Application.DoEvents()
        MessageBox.Show("Email Sent", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

End Class
