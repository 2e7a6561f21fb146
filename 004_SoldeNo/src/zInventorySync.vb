' Imports stock quantity adjustments from a comma-delimited text file into the Products table of
' an SQLite inventory database. The Begin Update handler first runs doAsciitest, which checks that
' each line holds exactly two fields. It calls doimport only if PassBackFromFormInteger stays 0.
' doimport reads each code and quantity pair, skips codes the product lookup reports missing, and
' passes the rest to PutNewQtyProducts through the class fields clssProductHere, clssQtyAdjustment
' and clssTypeUpdate, reading clssUpdateFailed back after each call. Every outcome is appended to
' EZInvLog.txt and counted on the form's labels.
Imports System.IO
Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Public Class zInventorySync

    ''' <summary>
    ''' Path of the import file, set by GetFileName and set again from TextBox1 in Button1_Click;
    ''' both doAsciitest and doimport open it by this name.
    ''' </summary>
    Dim FileName As String
    ''' <summary>
    ''' Update mode chosen from the radio buttons in doimport: 0 replaces the stock quantity, 1 adds
    ''' to it, 2 subtracts from it; PutNewQtyProducts picks its SQL from this value.
    ''' </summary>
    Dim clssTypeUpdate As Byte = 0
    Dim clssQtyAdjustment As Decimal
    Dim clssProductHere As String
    ''' <summary>
    ''' Set by PutNewQtyProducts when its command throws, so doimport logs that record as failed
    ''' instead of counting it as updated.
    ''' </summary>
    Dim clssUpdateFailed As Boolean = False

    Private Sub zInventorySync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Lets the user pick the import file and shows the path in TextBox1; on Cancel both FileName
    ''' and the text box keep their earlier values.
    ''' </summary>
    Private Sub GetFileName()

        On Error GoTo PROC_ERR

        ' FileClose with no argument closes every file opened through FileOpen, so no earlier
        ' handle stays open on the file about to be chosen.
        FileClose()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Identifying EZ Inventory File"
        OpenFileDialog1.Filter = "All Files (*.*)|*.*|Text files (*.txt)|*.txt|ASCII files (*.asc)|*.asc|Comma separated (*.csv)|*.csv"

        Dim FN As String

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FN = OpenFileDialog1.FileName

        Else
            Exit Sub

        End If

        FileName = Trim(FN)

        TextBox1.Text = FN

PROC_EXIT:
        Exit Sub

PROC_ERR:
        MsgBox(Err.Description, , "BriraRo Error Message")
        Resume PROC_EXIT

    End Sub

    ''' <summary>
    ''' Applies each record of the import file to the database and writes a log; it relies on
    ''' doAsciitest having confirmed two fields per line, since otherwise Input raises an error
    ''' mid-file and the handler below closes both files.
    ''' </summary>
    Private Sub doimport()

        Dim ProductCode As String = ""
        Dim NumberFields As Integer, LogFile As Integer

        Dim FieldDesc As String, ErrMsg As String, FileLine As String

        Dim NumberNotInterface As Integer, NumberRecords As Integer, NumberInterfaced As Integer

        Dim YNPrompt As String = ""
        ErrMsg = ""
        FileLine = ""
        FieldDesc = ""

        NumberNotInterface = 0
        NumberRecords = 0
        NumberInterfaced = 0

        NumberFields = 0
        LogFile = 0

        On Error GoTo PROC_ERR

        NumberRecords = 0

        Cursor.Current = Cursors.WaitCursor

        NumberFields = FreeFile()
        FileOpen(NumberFields, FileName, OpenMode.Input)

        ' The radio buttons are read after the input file is opened, so the no-selection branch
        ' must close it before leaving.
        If RadioButton1.Checked Then
            clssTypeUpdate = 0
            FieldDesc = "replaced with "
        ElseIf RadioButton2.Checked Then
            clssTypeUpdate = 1
            FieldDesc = "increased by "
        ElseIf RadioButton3.Checked Then
            clssTypeUpdate = 2
            FieldDesc = "decreased by "
        Else
            FileClose(NumberFields)
            Cursor.Current = Cursors.Default
            MessageBox.Show("Please select a type of update (i.e. Replace, Add, or Subtract).", "Type Update Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        LogFile = FreeFile()
        ' Append mode keeps earlier runs in the log; the three blank lines below separate this
        ' run's block from the previous one.
        FileOpen(LogFile, LocalPath & "\POSData\EZInvLog.txt", OpenMode.Append)

        Dim I As Integer

        For I = 1 To 3
            PrintLine(LogFile, "")
        Next

        PrintLine(LogFile, "DATE: " & VB6.Format(Today, "medium date") & "   TIME: " & VB6.Format(Now, "long time"))
        PrintLine(LogFile, "EZ Inventory Filename: " & FileName)
        PrintLine(LogFile, "")

        ' Each pass reads two comma-delimited fields with Input: the product code, then the
        ' quantity text, which NumberCheck turns into clssQtyAdjustment. For example the line
        ' A100,5 under the Add option logs "A100 - inventory quantity increased by  5", with the
        ' extra space coming from Str.
        Do Until EOF(NumberFields)
            Input(NumberFields, YNPrompt)

            ProductCode = Trim(YNPrompt)

            Input(NumberFields, FileLine)


            clssQtyAdjustment = NumberCheck(0, FileLine)

            ' Reset before the lookup so a 1 afterward can only come from this call to
            ' CheckifExistsProduct, which the code treats as the product not being found.
            PassBackFromFormByte = 0

            CheckifExistsProduct(ProductCode, 0)
            If PassBackFromFormByte = 1 Then
                NumberNotInterface += 1
                Label7.Text = NumberNotInterface.ToString()
                PrintLine(LogFile, "" & ProductCode & " - is not a record in the BriraRo Product database table--ignored inventory quantity: " & Str(clssQtyAdjustment))
            Else
                clssProductHere = ProductCode
                PutNewQtyProducts()
                If clssUpdateFailed Then
                    PrintLine(LogFile, "" & ProductCode & " - update failed--inventory quantity not changed: " & Str(clssQtyAdjustment))
                Else
                    NumberInterfaced += 1
                    Label6.Text = NumberInterfaced.ToString()
                    PrintLine(LogFile, "" & ProductCode & " - inventory quantity " & FieldDesc & Str(clssQtyAdjustment))
                End If
            End If

            NumberRecords += 1

            ' Lets the form repaint the running counts in Label6 and Label7 while a long file is
            ' processed.
            Application.DoEvents()

        Loop

        PrintLine(LogFile, "")
        ' Records whose update failed are counted here but in neither total below, so this count
        ' equals updates plus not-found plus failed updates.
        PrintLine(LogFile, "Number Records in EZ Inventory File: " & NumberRecords)
        PrintLine(LogFile, "Number Updates Made: " & NumberInterfaced)
        PrintLine(LogFile, "Number not Found in BriraRo Database: " & NumberNotInterface)

        Cursor.Current = Cursors.Default

        FileClose(NumberFields)
        FileClose(LogFile)

        YNPrompt = "Completed" & vbLf & vbLf & "Records In EZ File: " & NumberRecords & vbLf & "Number Updated: " & NumberInterfaced & vbLf & _
                                                   "Number Not Found in Ralvatra DB: " & NumberNotInterface

        YNPrompt = YNPrompt & vbLf & vbLf & "See EZInvLog.txt for details on updates."

        MessageBox.Show(YNPrompt, "Updated Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)


PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' Reached on any run-time error, including a malformed line, an unreadable file or a
        ' database connection that fails to open.
        ErrMsg = ErrorToString() & vbCr & "Error - " & Str(Err.Number) & vbCr & vbCr
        ErrMsg = ErrMsg & " Use the Test ASCII File utility to help identify affending record(s)."
        MessageBox.Show(ErrMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' Switching to Resume Next means an error from the cleanup calls below, such as closing a
        ' file that never opened, is ignored rather than re-entering this handler.
        On Error Resume Next
        Cursor.Current = Cursors.Default
        FileClose(NumberFields)
        FileClose(LogFile)

        GoTo PROC_EXIT

    End Sub

    ''' <summary>
    ''' Runs one UPDATE for clssProductHere with clssQtyAdjustment, opening and closing its own
    ''' connection on every call. With stock 10 and a quantity of 3, mode 0 leaves 3, mode 1 leaves
    ''' 13 and mode 2 leaves 7.
    ''' </summary>
    Private Sub PutNewQtyProducts()

        ' busy_timeout lets SQLite wait up to 1000 milliseconds for a lock held by another
        ' connection before the statement fails.
        Dim TrainingConn As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        Dim strSQL As String = "", comSent As SQLiteCommand, dbcon2 As SQLiteConnection
        dbcon2 = New SQLiteConnection(TrainingConn)

        Select Case clssTypeUpdate

            Case 0

                strSQL = "UPDATE Products SET InventoryQuantity = @Qty WHERE ProductCode= @Code"

            Case 1

                strSQL = "UPDATE Products SET InventoryQuantity = InventoryQuantity + @Qty WHERE ProductCode= @Code"

            Case 2

                strSQL = "UPDATE Products SET InventoryQuantity = InventoryQuantity - @Qty WHERE ProductCode= @Code"

        End Select

        clssUpdateFailed = False
        ' Open sits outside the Try, so a failure to open is not reported through clssUpdateFailed
        ' but raised to the caller's On Error handler.
        dbcon2.Open()
        Try
            comSent = New SQLiteCommand(strSQL, dbcon2)
            ' The quantity is bound as an invariant-culture string, so a value such as 2.5 is
            ' written as 2.5 whatever the regional decimal separator.
            comSent.Parameters.AddWithValue("@Qty", clssQtyAdjustment.ToString(System.Globalization.CultureInfo.InvariantCulture))
            comSent.Parameters.AddWithValue("@Code", clssProductHere)
            comSent.ExecuteNonQuery()
            comSent.Dispose()

        Catch reopen As Exception

            clssUpdateFailed = True
            MessageBox.Show(reopen.Message & vbNewLine & vbNewLine & "At:   REOne-39", "BriraRo Error Message")
        Finally

            dbcon2.Close()
        End Try

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button Browse
        GetFileName()

    End Sub

    ''' <summary>
    ''' Runs the file check and then the update, keeping all three buttons disabled for the whole
    ''' run so neither step can be started twice or the form closed midway.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Button Begin Update

        If Trim(TextBox1.Text) = "" Then
            MessageBox.Show("Please Identify EZ Inventory File Location", "File Not Identified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        FileName = Trim(TextBox1.Text)

        If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False Then
            MessageBox.Show("Please select a type of update (i.e. Replace, Add, or Subtract).", "Type Update Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False

        Button1.Text = "Testing!"

        ' doAsciitest sets this to 1 when a record has the wrong field count or the test fails,
        ' which stops the update before any stock is changed.
        PassBackFromFormInteger = 0

        doAsciitest()

        ' Only Button1 has been relabelled so far, so restoring its caption and re-enabling the
        ' buttons returns the form to its starting state.
        If PassBackFromFormInteger <> 0 Then
            Button1.Text = "Begin Update"
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            Exit Sub
        End If

        Button1.Text = "Updating!"
        Button2.Text = "Wait!"
        Button3.Text = "Wait!"

        doimport()

        Button1.Text = "Begin Update"
        Button2.Text = "Browse"
        Button3.Text = "Exit"

        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Button Exit
        Close()

    End Sub

    ''' <summary>
    ''' Checks that every line of the import file holds exactly two comma-delimited fields by
    ''' copying each line alone into a temp file and reading it back with Input. The first bad line
    ''' stops the test with a message and PassBackFromFormInteger set to 1. Reaching end of file
    ''' deletes the temp file and restores the update labels.
    ''' </summary>
    Public Sub doAsciitest()

        Dim FileDesc As String
        Dim TempFileNameX As String, FileNumIn As Integer

        Dim LineX As Integer, RecordNumber As Integer, TempFileNumX As Integer, ErrFlag As Integer, NumberFields As Integer

        Dim YNPrompt As String = ""
        Dim TestLine As String = ""

        ErrFlag = 0
        FileDesc = "ASCII Test"

        Cursor.Current = Cursors.WaitCursor

        On Error GoTo PROC_ERR

        FixLabels(1)

        ' Expected field count per record; PROC_ERR1 compares the loop counter iX against it.
        NumberFields = 2

        ' Create temp file - record one line - will test that each field is in file, using min fields # - see above

        Dim PLen As Short
        PLen = Len(FileName)
        ' The temp file is a new uniquely named file in the system temp folder; it is deleted
        ' once every record passes.
        TempFileNameX = Path.GetTempFileName()

        ' Open real ascii Import File - read one line - test if enough fields for each record - or
        ' too many fields in each record - count the record tested.

        FileNumIn = FreeFile()
        FileOpen(FileNumIn, FileName, OpenMode.Input)

NextRecord:
        If EOF(FileNumIn) Then
            MessageBox.Show("All record lengths tested correct." & vbCr & "Records Tested: " & Str(RecordNumber) & vbCr & "Fields per record: " & Str(NumberFields) & vbLf & vbLf & "Press OK to begin update.", "ASCII File Test", MessageBoxButtons.OK, MessageBoxIcon.Information)

            On Error GoTo PROC_ERR
            FileClose()
            Cursor.Current = Cursors.Default
            Kill(TempFileNameX)
            FixLabels(0)
            Exit Sub
        End If

        RecordNumber += 1
        Label6.Text = Str(RecordNumber)
        Application.DoEvents()
        TestLine = LineInput(FileNumIn)
        LineX += 1
        TempFileNumX = FreeFile()
        ' Output mode truncates the temp file, so it only ever holds the current line.
        FileOpen(TempFileNumX, TempFileNameX, OpenMode.Output)
        PrintLine(TempFileNumX, TestLine)
        FileClose(TempFileNumX)

        ' next open temp file created - input in temp the number of fields needed - then input one more
        ' if it works error - too many fields -  if it bombs with error 62 - not enough fields...all other errors are just other window
        ' errors.

        On Error GoTo PROC_ERR1

        TempFileNumX = FreeFile()
        FileOpen(TempFileNumX, TempFileNameX, OpenMode.Input)
        Dim iX As Short

        ' For the line A100,5 both reads succeed and iX ends at 3; the extra read below then hits
        ' end of file, PROC_ERR1 sees 3 > 2 and resumes at NextRecord. For A100 alone the second
        ' read fails with iX at 2, which is reported as too few fields.
        For iX = 1 To 2
            Input(TempFileNumX, YNPrompt)

        Next

        ' Succeeding here means a third field exists, so the record has too many fields.
        Input(TempFileNumX, YNPrompt)

        MessageBox.Show("To many fields in record: " & Str(RecordNumber) & vbCr & TestLine, FileDesc, MessageBoxButtons.OK, MessageBoxIcon.Information)

        FileClose(TempFileNumX)
        FileClose(FileNumIn)
        Cursor.Current = Cursors.Default
        PassBackFromFormInteger = 1
        Exit Sub

' Error 62 means a read went past the end of the one-line temp file (Mono's run-time raises it as 5).
PROC_ERR1:
        If ErrFlag Then
            Resume PROC_ERR
        End If
        ' Any other error number falls through to the too-few-fields message below.
        If Err.Number = 62 Or Err.Number = 5 Then
            FileClose(TempFileNumX)
            If iX <= NumberFields Then
                MessageBox.Show("Not enough fields in record: " & Str(RecordNumber) & vbCr & TestLine, FileDesc, MessageBoxButtons.OK, MessageBoxIcon.Information)

                FileClose()
                Cursor.Current = Cursors.Default
                PassBackFromFormInteger = 1

                Exit Sub
            End If
            ' Resume clears the error state and returns to test the next record.
            Resume NextRecord
        End If

        MessageBox.Show("Not enough fields in record: " & Str(RecordNumber) & vbCr & TestLine, FileDesc, MessageBoxButtons.OK, MessageBoxIcon.Information)

        FileClose()
        Cursor.Current = Cursors.Default
        PassBackFromFormInteger = 1
        Exit Sub

' Handles errors outside the per-record read, such as failing to open the import file, and marks
' the test as failed.
PROC_ERR:
        MsgBox(Err.Description, , "BriraRo Error Message")
        FileClose()
        Cursor.Current = Cursors.Default
        PassBackFromFormInteger = 1

    End Sub

    ''' <summary>
    ''' A value of 0 switches the labels to the two update counters, both reset to 0; any other
    ''' value shows only the Testing Record counter in Label6.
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


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
