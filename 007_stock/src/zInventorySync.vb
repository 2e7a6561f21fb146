' Applies a two-field inventory count file to the SQLite stock database through a form. The file
' path comes from a browse dialog or is typed into TextBox1. The Button1 handler first runs
' doAsciitest, which checks that every line has exactly two comma-separated fields and sets
' PassBackFromFormInteger to 1 on failure. Only if the flag stays 0 does it call getInvFile, which
' adds each found product's quantity to Stock.StockPerInventory, logs skipped or failed items to
' EZInventoryLog.txt and leaves a summary in PassBackFromFormString. Flags such as
' clssUpdateFailed and the PassBack values carry results between the methods.
Imports System.Data.SQLite

Public Class zInventorySync

    ''' <summary>
    ''' Path of the count file; set by the browse dialog or from TextBox1, and read by both the test
    ''' and the update passes.
    ''' </summary>
    Dim myFileName As String
    Dim clssTypeUpdate As Byte = 0
    Dim clssQtyAdjustment As Decimal
    Dim clssProductHere As String
    ''' <summary>
    ''' Reset by getInvFile before each update and set to True only in the catch of
    ''' PutNewQtyProducts.
    ''' </summary>
    Dim clssUpdateFailed As Boolean = False

    Private Sub zInventorySync_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves myFileName and TextBox1 as they were.
    ''' </summary>
    Private Sub GetFileName()
        ' FileClose with no arguments closes every file opened with FileOpen, so no handle from an
        ' earlier run stays open.
        FileClose()
        OpenFileDialog1.InitialDirectory = "c:\BriraRoV4\TrnsFiles"
        OpenFileDialog1.Filter = "All Files (*.*)|*.*|Text files (*.txt)|*.txt|ASCII files (*.asc)|*.asc|Comma separated (*.csv)|*.csv|Inventory (*.inv)|*.inv"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myFileName = OpenFileDialog1.FileName
        Else
            Exit Sub
        End If
        myFileName = Trim(myFileName)
        TextBox1.Text = myFileName
    End Sub

    Private Sub getInvFile()
        Dim invstr As String
        ' The file is read twice on fnum1: once to count lines so the arrays can be sized, then to
        ' parse the fields.
        Dim fnum1 As Integer = FreeFile()
        Dim fnum2 As Integer

        Dim TempQty As Decimal = 0D
        Dim IFitems() As Decimal
        Dim IFnames() As String
        Dim irndx As Integer = 0
        Dim irecCnter As Integer = 0
        Dim inum1 As Integer = 0

        Dim iCntUpdated As Integer = 0
        Dim iCntNotFound As Integer = 0

        Dim irteNum As Integer = 0
        Dim iTestProduct As String
        Dim iTotalAdjustments As Decimal = 0D

        ' Cleared on entry, although no path in this method sets it.
        PassBackFromFormInteger = 0

        Try
            FileOpen(fnum1, myFileName, OpenMode.Input)
            iTestProduct = ""
            irecCnter = 0
            Do While Not EOF(fnum1)
                ' This pass only counts physical lines; the text read is discarded.
                iTestProduct = LineInput(fnum1)
                irecCnter = irecCnter + 1
            Loop
        Catch ex As Exception
            MessageBox.Show("Unable to read EZ Inventory File:" & vbCrLf & ex.Message, "File Read Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call FileClose(fnum1)
            Exit Sub
        Finally
            Call FileClose(fnum1)
        End Try
        ' Records are stored at indexes 1 to irndx, so slot 0 is never filled and the update loop
        ' runs 1 To irndx.
        irndx = irecCnter                          ' last array element
        ReDim IFnames(0 To irecCnter + 2)          ' two more slots for sorting
        ReDim IFitems(0 To irecCnter + 2)          ' two more slots for sorting
        Try
            irecCnter = 0

            FileOpen(fnum1, myFileName, OpenMode.Input)

            iTestProduct = ""
            Do While Not EOF(fnum1)
                ' Input reads one comma-delimited field at a time, so "ABC123, 5" gives the
                ' trimmed code "ABC123" and then the Decimal 5 on the next call.
                Input(fnum1, iTestProduct)
                iTestProduct = Trim(iTestProduct)
                Input(fnum1, TempQty)
                irecCnter = irecCnter + 1
                IFnames(irecCnter) = iTestProduct
                IFitems(irecCnter) = TempQty
            Loop
        Catch ex As Exception
            MessageBox.Show("Unable to read EZ Inventory File:" & vbCrLf & ex.Message, "File Read Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call FileClose(fnum1)
            Exit Sub
        Finally
            Call FileClose(fnum1)
        End Try


        Call FixLabels(0)

        fnum2 = FreeFile()
        ' Append mode keeps the entries of earlier runs, and the blank lines and asterisk rule
        ' below separate each run's block.
        FileOpen(fnum2, LocalPath & "\POSData\EZInventoryLog.txt", OpenMode.Append)
        Try
        For iBlank As Integer = 1 To 3
            PrintLine(fnum2, "")
        Next
        PrintLine(fnum2, "")
        PrintLine(fnum2, "")
        PrintLine(fnum2, "*************************************")
        Dim X As String = Date.Now.ToString("dd/MMM/yyyy  HH:mm")
        PrintLine(fnum2, "DATE/TIME: " & X)
        PrintLine(fnum2, "EZ Inventory Filename: " & myFileName)
        PrintLine(fnum2, "")

        For irteNum = 1 To irndx
            PassBackFromFormByte = 0
            ' The product lookup reports through PassBackFromFormByte, which is cleared first; a
            ' value of 1 means the code is not in the session, so the item is only logged.
            CheckifExistsProduct(IFnames(irteNum))
            If PassBackFromFormByte = 1 Then
                iCntNotFound = iCntNotFound + 1
                PrintLine(fnum2, IFnames(irteNum) & " - is not a item in this inventory session -- ignored inventory quantity: " & Str(IFitems(irteNum)))
            Else
                'write the InventoryStockPerInventory Record to DB3
                clssUpdateFailed = False
                ' A failed update is logged but counted neither as updated nor as not found, so
                ' the two totals can add up to less than irndx.
                PutNewQtyProducts(IFnames(irteNum), IFitems(irteNum))

                If clssUpdateFailed Then
                    PrintLine(fnum2, IFnames(irteNum) & " - update failed -- inventory quantity not applied: " & Str(IFitems(irteNum)))
                Else
                    iCntUpdated = iCntUpdated + 1
                    iTotalAdjustments = iTotalAdjustments + IFitems(irteNum)
                End If

                Label6.Text = Str(iCntUpdated)
                Label7.Text = Str(iCntNotFound)

                ' Lets the counter labels repaint during a long run.
                Application.DoEvents()
            End If

        Next
        PrintLine(fnum2, "")
        PrintLine(fnum2, "Number Records in EZ Inventory File: " & irndx)
        PrintLine(fnum2, "Number not Found in this Inventory Session: " & iCntNotFound)
        PrintLine(fnum2, "Number of Updates Made: " & iCntUpdated)
        FileClose(fnum2)

        FileClose(fnum2)
        Finally
            FileClose(fnum2)
        End Try
        ' The message uses the line count irndx, while the log reports the same figures in the
        ' same order.
        invstr = "Completed" & vbLf & vbLf & "Records In EZ Inventory File: " & irndx & vbLf & "Number of Updates Made: " & iCntUpdated & vbLf
        invstr = invstr & "Number Not Found in this Inventory Session: " & iCntNotFound
        If iCntNotFound > 0 Then
            invstr = invstr & vbLf & vbLf & "See EZInventoryLog.txt in the \POSData folder for a list of Items not found in this session." & vbLf
        End If
        PassBackFromFormString = invstr

        ' Closing the form hands control back with the summary left in PassBackFromFormString for
        ' the opener.
        Call Close()

    End Sub

    ''' <summary>
    ''' Adds QtyAdjustment to the current StockPerInventory instead of replacing it, so applying the
    ''' same file twice doubles the change. A product code matching no row changes nothing and
    ''' raises no error.
    ''' </summary>
    Private Sub PutNewQtyProducts(ByVal thisPC As String, ByVal QtyAdjustment As Decimal)
        Dim Sql As String
        Dim sqlConnection1 As SQLiteConnection
        Dim cmd1      As SQLiteCommand
        ' Appends the database file name to pubConnection to form the connection string for each
        ' call.
        Dim mydb As String = pubConnection & "Inventory.db3"

        Sql = ""

        sqlConnection1 = New SQLiteConnection(mydb)

        ' Named parameters carry both the quantity and the product code, so codes containing
        ' quotes pass through unchanged.
        Sql = "UPDATE Stock SET StockPerInventory = StockPerInventory + @QtyAdjustment WHERE ProductCode= @ProductCode"

        sqlConnection1.Open() 
        Try
            cmd1 = New SQLiteCommand(Sql, sqlConnection1)
            cmd1.Parameters.AddWithValue("@QtyAdjustment", QtyAdjustment)
            cmd1.Parameters.AddWithValue("@ProductCode", thisPC)
            cmd1.ExecuteNonQuery()
            cmd1.Dispose()
        Catch ex As Exception
            ' Errors are shown and flagged so the caller does not count the item as updated.
            clssUpdateFailed = True
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-39", "Error")
        Finally
            ' The connection is opened and closed once for each item updated.
            sqlConnection1.Close()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        GetFileName()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' The file read is the one named in TextBox1, whether browsed for or typed.
        If Trim(TextBox1.Text) = "" Then
            MessageBox.Show("Please Identify EZ Inventory File Location", "File Not Identified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        myFileName = Trim(TextBox1.Text)

        ' doAsciitest sets the flag to 1 on any failure, and the update runs only while it is
        ' still 0.
        PassBackFromFormInteger = 0
        Call doAsciitest()
        If PassBackFromFormInteger <> 0 Then Exit Sub
        Call getInvFile()
        Exit Sub

    End Sub
    '
    ' do an ASCII File Test.  Will read the file checking to make sure that
    ' it agrees with my flds per record.  If not exit
    '
    Public Sub doAsciitest()
        ' row counts lines tested, col records how far the field loop got before an Input error,
        ' and num_cols is the expected field count.
        Dim row As Integer
        Dim msg As String
        Dim good_file As Boolean = True
        Dim catch_errors As Integer
        Dim col As Integer
        Dim test_file As Integer
        Dim bad_file As Integer
        Dim trml As Short
        Dim b_file As String
        Dim tstFname As String = ""


        Dim next_line As String = ""

        catch_errors = 0
        msg = "ASCII Test"

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Any other error shows a message, closes all open files and sets PassBackFromFormInteger
        ' to 1.
        On Error GoTo BadRecordCount

        ' Switches the labels to test mode, where Label6 shows the line being tested.
        Call FixLabels(1)

        Dim num_cols As Integer = 2                     ' EZ File should only have two fields

        ' GET THE TEMPORARY FILE NAME
        trml = Len(myFileName)
        ' The temp file is a new uniquely named file in the system temp folder.
        b_file = IO.Path.GetTempFileName()

        ' TryAgain loops once per line, and the error handlers jump back to it after a line
        ' passes.
        test_file = FreeFile()
        FileOpen(test_file, myFileName, OpenMode.Input)
TryAgain:
        ' Reaching the end means every line passed. FileClose() closes all files, the temp file is
        ' deleted, and PassBackFromFormInteger keeps the 0 the caller set.
        If EOF(test_file) Then
            System.Windows.Forms.MessageBox.Show("All record lengths tested correct." & Chr(13) & "Records Tested: " & Str(row) & Chr(13) & "Fields per record: " & Str(num_cols) & vbLf & vbLf & "Press OK to begin update.", "ASCII File Test", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
            On Error GoTo errex
            FileClose()
            Cursor.Current = Cursors.Default
            Kill(b_file)     ' remove the temp file, it should be closed at this point
            Call FixLabels(0)
            Return
        End If

        row = row + 1
        Label6.Text = Str(row)
        Application.DoEvents()

        ' READ THE NEXT LINE OF DATA.
        next_line = LineInput(test_file)
        catch_errors = catch_errors + 1

        ' PRINT THE GOOD RECORDS THEY SHOULD BE GOOD
        bad_file = FreeFile()
        ' Output mode truncates the temp file, so it holds only the current line before it is
        ' reopened for Input.
        FileOpen(bad_file, b_file, OpenMode.Output)
        PrintLine(bad_file, next_line)
        FileClose(bad_file)
        ' From here an Input error means the temp line ran out of fields; error 62 is Input past
        ' end of file (Mono's run-time raises it as 5).
        On Error GoTo ReadTooMuch
        bad_file = FreeFile()
        FileOpen(bad_file, b_file, OpenMode.Input)

        ' For "ABC123,5" both reads succeed and col ends at 3. For "ABC123" the second read fails
        ' with col still 2.
        For col = 1 To num_cols                         ' get the first two fields.
            Input(bad_file, tstFname)
        Next

        ' A third field means the line is too long, so the test fails without jumping to the
        ' handler.
        Input(bad_file, tstFname)                ' this statement should cause an error.
        MessageBox.Show("To many fields in record: " & Str(row) & Chr(13) & next_line, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)

        FileClose(bad_file)
        FileClose(test_file)

        Cursor.Current = Cursors.Default
        PassBackFromFormInteger = 1

        Exit Sub
' An end-of-file error with col above num_cols means exactly two fields were read, and the test
' resumes at TryAgain for the next line. If the failure came inside the field loop, the record is
' short.
ReadTooMuch:

        If good_file = False Then Resume errex
        If Err.Number = 62 Or Err.Number = 5 Then
            FileClose(bad_file)
            If col > num_cols Then
            Else
                MessageBox.Show("Not enough fields in record: " & Str(row) & Chr(13) & next_line, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                FileClose()
                Cursor.Current = Cursors.Default
                PassBackFromFormInteger = 1
                Exit Sub
            End If
            Resume TryAgain
        End If

' Any other error raised under ReadTooMuch falls through to here and is reported as a short
' record.
MissingFieldValu:
        MessageBox.Show("Not enough fields in record: " & Str(row) & Chr(13) & next_line, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FileClose()
        Cursor.Current = Cursors.Default
        PassBackFromFormInteger = 1
        Exit Sub

' Errors raised before ReadTooMuch took over, such as a missing file at the first FileOpen, land
' here; execution then falls into errex to close all files.
BadRecordCount:
        PassBackFromFormInteger = 1
        MessageBox.Show("ASCII File Test failed: " & Err.Description, msg, MessageBoxButtons.OK, MessageBoxIcon.Error)
errex:
        FileClose()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' A value of 0 sets the update layout with both counters shown and zeroed. Any other value
    ''' sets the test layout, which hides Label5 and Label7 and shows only the record counter.
    ''' </summary>
    Private Sub FixLabels(ByVal which As Byte)

        If which = 0 Then
            Label4.Text = "Records Updated:"
            Label5.Text = "Records Not Found"
            Label5.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label6.Text = "0"
            Label7.Text = "0"
        Else
            Label4.Text = "Testing Record:"
            Label5.Visible = False
            Label6.Text = "0"
            Label7.Visible = False
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
