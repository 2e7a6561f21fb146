Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic

Partial Public Class DBMain
    Inherits System.Windows.Forms.Form

    '                              ' 0 = No changes made
    '                                '1 = Changes made
    '                                '2 = changes made and data saved (updated)

    Sub Partner()
        Dim nFileNum As Integer = FreeFile()
        Dim strCurrentRecord As String
        Dim dt As Date
        Dim dn As String
        Dim du As Decimal
        Dim cnt As Integer
        Dim fname As String = ""
        Dim cntwork, TotalRecords As Integer
        Dim arSKU() As Decimal
        Dim arProd() As String
        Dim cntPD, arSize As Integer
        Dim bCorrect As Boolean
        Dim indRow, CountAdd, CountUpdates, CountNotFound As Integer
        Dim totalProdOrdered As Decimal = 0

        ' Only state 1 (unsaved changes) asks. Answering Yes cancels the import so the user can
        ' save first.
        If clssChangeWasMade = 1 Then
            bCorrect = MessageBox.Show("You must save changes you have made prior to adding new items or they will be lost. Do you want to cancel and Save your changes?", _
              "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If bCorrect Then Exit Sub
        End If

        'get the file to import
        OpenFileDialog1.InitialDirectory = "c:\BriraRoV4\TrnsFiles"
        OpenFileDialog1.Filter = "PO Partner Files (*.rpo)|*.rpo"
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            fname = OpenFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' doAsciitest only ever sets this to 1, to reject the file. Without this reset, an earlier
        ' rejection would block every later import.
        PassBackFromFormInteger = 0
        doAsciitest(fname)
        If PassBackFromFormInteger = 1 Then Exit Sub
        Try
            '*******************************************
            FileOpen(nFileNum, fname, OpenMode.Input)
            strCurrentRecord = ""
            cnt = 0
            While Not EOF(nFileNum) '
                ' This pass counts physical lines, while the next pass reads two fields at a time.
                ' The counts agree because doAsciitest has already required two fields per line.
                strCurrentRecord = LineInput(nFileNum)
                cnt = cnt + 1
            End While
        Catch
            FileClose(nFileNum)
            Exit Sub
        Finally
            FileClose(nFileNum)
        End Try
        'Via test found out the cnt total--may be off by one posibly the last record ignored in below variable assignments
        TotalRecords = cnt
        ' Entries are filled from index 1, and index 0 is unused. For example, 10 lines give
        ' indices 0 to 12.
        ReDim arProd(cnt + 2)
        ReDim arSKU(cnt + 2)
        Try
            cntwork = 0
            FileOpen(nFileNum, fname, OpenMode.Input)
            strCurrentRecord = ""
            While Not EOF(nFileNum) '
                ' Each record is read as a comma-delimited product code followed by a quantity.
                Input(nFileNum, strCurrentRecord)
                strCurrentRecord = Trim(strCurrentRecord)
                Input(nFileNum, du)
                cntwork = cntwork + 1
                arProd(cntwork) = strCurrentRecord
                arSKU(cntwork) = du
            End While

        Catch
            FileClose(nFileNum)
            Exit Sub
        Finally
            FileClose(nFileNum)
        End Try
        '********************************************
        'open a log file for append to save operations information
        cntPD = FreeFile()
        FileOpen(cntPD, LocalPath & "\POSData\POPartnerLog.txt", OpenMode.Append)

        ' Together with the next two lines, this leaves five blank lines between runs in the
        ' appended log.
        For arSize = 1 To 3
            PrintLine(cntPD, "")
        Next arSize
        PrintLine(cntPD, "")
        PrintLine(cntPD, "")
        PrintLine(cntPD, "*************************************")
        dt = Date.Now
        dn = dt.ToString("dd/MMM/yyyy  HH:mm")
        PrintLine(cntPD, "DATE/TIME: " & dn)
        PrintLine(cntPD, "PO Partner Filename: " & fname)
        PrintLine(cntPD, "")

        For indRow = 1 To TotalRecords
            ' This is preset to 1, so only an explicit 0 from the check counts as not found.
            PassBackFromFormByte = 1 'true
            CheckifExistsProduct(arProd(indRow))
            If PassBackFromFormByte = 0 Then
                CountNotFound = CountNotFound + 1
                'not a record in the ralvatra Express product database so ignore
                PrintLine(cntPD, arProd(indRow) & " - is not a record in the Ralvatra Express Product database table--ignored inventory quantity: " & Str(arSKU(indRow)))
            Else
                ' pubPC must be set before the PO item check and before either write, since
                ' PutNewQtyProducts and putNewPO read it rather than taking it as an argument.
                pubPC = arProd(indRow)
                'PassBackFromFormByte used as t/f
                CheckifExistsPOItem(arProd(indRow), pubPONumber) 'CheckifExistsPOItem returns t/f via PassBackFromFormByte
                ' A code repeated in the file is inserted the first time and added to on later
                ' occurrences. This is why the log reports "Existing (or Duplicate)" together.
                If PassBackFromFormByte = 1 Then
                    PutNewQtyProducts(arSKU(indRow))
                    CountUpdates = CountUpdates + 1
                    totalProdOrdered = totalProdOrdered + CDec(arSKU(indRow))
                Else
                    putNewPO(arSKU(indRow))
                    CountAdd = CountAdd + 1
                    totalProdOrdered = totalProdOrdered + CDec(arSKU(indRow))
                End If
            End If
        Next indRow
        Reset()
        PrintLine(cntPD, "")
        PrintLine(cntPD, "Number Records in PO Partner File: " & TotalRecords)
        PrintLine(cntPD, "Number Updates to Existing (or Duplicate) PO Items: " & CountUpdates)
        PrintLine(cntPD, "Number New Records Added to PO: " & CountAdd)
        PrintLine(cntPD, "Number not Found in Ralvatra Express Database: " & CountNotFound)
        ' This total includes quantities from both updates and additions. Skipped codes add
        ' nothing.
        PrintLine(cntPD, "Total Quantity of Items Added to PO: " & totalProdOrdered)
        FileClose(cntPD)

        FileClose(cntPD)
        'display the results in a messagebox
        fname = "Completed" & vbLf & vbLf & "Records In PO Partner File: " & TotalRecords & vbLf & "Number of Existing (or Duplicate) Items Updated: " & CountUpdates & vbLf
        fname = fname & "Number of New Records Added to PO: " & CountAdd & vbLf &
        "Number Not Found in Ralvatra DB: " & CountNotFound & vbLf &
        "Total Quantity of Items Added to PO: " & totalProdOrdered
        fname = fname & vbLf & vbLf & "See POPartnerLog.txt in the \POSData folder for details." & vbLf
        'display msgbox
        MessageBox.Show(fname, "Updated Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' The insert takes every field except the quantity from the pub globals, so all of them must
    ''' be set before the call. An exception is shown here, and the caller still counts the line
    ''' as added.
    ''' </summary>
    Public Sub putNewPO(ByVal OrderQty As Decimal)
        'relies on key fields for this po  ponumber ProductCode and VendorCode to be set upon entry
        Dim NewconPO As String
        Dim cmd As SQLiteCommand
        Dim cn As SQLiteConnection
        ' The file name is appended directly, so pubConnection must end where the database file
        ' name belongs.
        NewconPO = pubConnection & "PO.db3"
        cn = New SQLiteConnection(NewconPO)
        Dim Insert As String = "INSERT INTO PO " & _
                   "(PONumber,ProductCode,Description,VendorCode,SalesUnit,SKU, QuantityOrdered,CostPerItem) " & _
                   "Values (@PONumber,@ProductCode,@Description,@VendorCode,@SalesUnit,@SKU,@QuantityOrdered,@CostPerItem)"
        cn.Open()
        Try
            cmd = New SQLiteCommand(Insert, cn)
            cmd.Parameters.AddWithValue("@PONumber", pubPONumber)
            cmd.Parameters.AddWithValue("@ProductCode", pubPC)
            cmd.Parameters.AddWithValue("@Description", pubDes)
            cmd.Parameters.AddWithValue("@VendorCode", pubVC)
            cmd.Parameters.AddWithValue("@SalesUnit", pubSU)
            cmd.Parameters.AddWithValue("@SKU", pubSKU)
            cmd.Parameters.AddWithValue("@QuantityOrdered", OrderQty)
            cmd.Parameters.AddWithValue("@CostPerItem", pubCost)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbLf & " (Save PO Line)", "Error")
        Finally
            cmd.Dispose()
            cn.Close()

        End Try

    End Sub


    Private Sub PutNewQtyProducts(ByVal QtyAdjustment As Decimal)   'added 9/17/09 was necessary
        ' this sub assumes all the key values are set to global values--pubProductNumber
        Dim NewconInvos As String
        Dim cmd As SQLiteCommand
        Dim cn As SQLiteConnection
        Dim sql As String = ""
        NewconInvos = pubConnection & "PO.db3"
        cn = New SQLiteConnection(NewconInvos)

        ' Only this PO's row with this code gets the adjustment added. For example, stored 5
        ' plus 3 gives 8.
        sql = "UPDATE PO SET QuantityOrdered = QuantityOrdered + @QtyAdjustment" & _
            " WHERE ProductCode= @ProductCode AND PONumber = @PONumber"
        cn.Open()
        Try
            cmd = New SQLiteCommand(sql, cn)
            cmd.Parameters.AddWithValue("@QtyAdjustment", QtyAdjustment)
            cmd.Parameters.AddWithValue("@ProductCode", pubPC)
            cmd.Parameters.AddWithValue("@PONumber", pubPONumber)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-39", "PO Error")
        Finally
            cn.Close()
        End Try
    End Sub

    Sub doAsciitest(ByVal fileName As String)
        'Tests to see if the file is an ascii file
        'Input: fileName as string  (full path)
        'Output:  SaveFile <filename>2 'as ascii test file
        'Must have 2 fields per record
        Dim strCurrentRecord As String = ""
        Dim i As Integer = 0
        Dim msg As String = "ASCII Test"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'using stateMent open input as 1 may through exception if not  ascii so set next line
        On Error GoTo OpenFastError

        Dim nFileNum, nFileNumO, nch As Integer
        Dim strField As String = ""
        Dim nCharCount As Integer = 0
        Dim nFieldCount As Integer = 2
        Dim NewFileName As String
        Dim LenName As Short
        Dim endChar As Short
        LenName = Len(fileName)
        endChar = (LenName - 1)
        ' The scratch file name swaps the last character of the path for "2", e.g. "order.rpo"
        ' becomes "order.rp2".
        NewFileName = VB.Left(fileName, endChar) & "2"
        'based on Error number suggested in help for input statement ERR= 62
        'use input statement opens a text file--stops if end of file encountered before end of input list
        'use the On Error statement with error code to get the record number -- if error occures there is a trailing
        'comma at the end of the line that is to be ignored


        nFileNum = FreeFile()
        FileOpen(nFileNum, fileName, OpenMode.Input)
        Dim nCount As Integer = 0

NextRecord:
        ' Reaching end of file here means every record had exactly two fields. Only this success
        ' path deletes the scratch file.
        If EOF(nFileNum) Then
            MessageBox.Show("All record lengths tested correct." & Chr(13) & "Records Tested: " & Str(nCount) & Chr(13) & "Fields per record: " & Str(nFieldCount) & vbLf & vbLf & "Press OK to begin update.", "ASCII File Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
            On Error GoTo OpenFastError
            FileClose()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Kill(NewFileName)
            Exit Sub
        End If
        nCount = nCount + 1
        ' Line gets the line of text and fileIn
        ' reads it into the String string
        Application.DoEvents()
        strCurrentRecord = LineInput(nFileNum)
        i = i + 1
        'test for commas and fields per record
        nFileNumO = FreeFile()
        ' Each record is written alone to the scratch file so Input can count its fields without
        ' reading into the next line. Output mode overwrites the previous record.
        FileOpen(nFileNumO, NewFileName, OpenMode.Output)
        PrintLine(nFileNumO, strCurrentRecord)
        FileClose((nFileNumO))

        On Error GoTo ErrHandle    'Enable error-handling routine.
        nFileNumO = FreeFile()
        FileOpen(nFileNumO, NewFileName, OpenMode.Input)
        For nch = 1 To 2
            Input(nFileNumO, strField)
        Next
        ' A third Input that succeeds means the record has more than two fields. The normal path
        ' for a good record is the jump to ErrHandle.
        Input(nFileNumO, strField) 'cycle through all the fields so as to check fields in record
        MessageBox.Show("To many fields in record: " & Str(i) & Chr(13) & strCurrentRecord, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FileClose(nFileNumO)
        FileClose(nFileNum)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' A value of 1 tells Partner to stop before anything is imported.
        PassBackFromFormInteger = 1
        Exit Sub
ErrHandle:
        If nCharCount <> 0 Then Resume OpenFastError
        'test first for two many fields and show the record number--that is the error number not found in count test
        'to get the error number need to set on error goto--save record number--if the count does not get above
        'then show message about record and fewer fields.
        ' Mono's VB runtime raises 5, not 62, for input past end of file.
        If Err.Number = 62 Or Err.Number = 5 Then
            FileClose(nFileNumO)
            If nch <= nFieldCount Then
                MessageBox.Show("Not enough fields in record: " & Str(i) & Chr(13) & strCurrentRecord, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                FileClose()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                PassBackFromFormInteger = 1
                Exit Sub
            Else
                Resume NextRecord ' error due to comma at end of line  --resume with next line
            End If
        Else
            'probably ascii file or one with other error conditions
            MessageBox.Show("Not enough fields in record: " & Str(i) & Chr(13) & strCurrentRecord, msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
            FileClose()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            PassBackFromFormInteger = 1
            Exit Sub
        End If
OpenFastError:
        FileClose()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        ' The cap is checked before the increase. An even size steps 2 at a time up to 24, but an
        ' odd size such as 23 can reach 25.
        If pubGridFont >= 24 Then
            Beep()
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Rows are set to resize with their displayed cells so taller text is not clipped.
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        pubGridFont = pubGridFont + 2
        dgv.Font = New Font("Arial", pubGridFont, System.Drawing.FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        ' The floor is checked before the decrease, so an even size stops at 6.
        If pubGridFont <= 6 Then
            Beep()
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        pubGridFont = pubGridFont - 2
        dgv.Font = New Font("Arial", pubGridFont, System.Drawing.FontStyle.Regular)
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.RowTemplate.Height = dgv.Font.Height + 9 : For Each row As DataGridViewRow In dgv.Rows : row.Height = dgv.RowTemplate.Height : Next ' Mono sizes rows short of the font and then draws no text
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid's default data error dialog from appearing.
    ''' </summary>
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgv.DataError
        ' Mono parses the edited text before CellValidating runs, so a non-number typed in a numeric
        ' column comes here instead: it gets CellValidating's numeric check (an emptied cell becomes 0 silently).
        If ColumnDataType(e.ColumnIndex) <> 0 AndAlso Not IsNumeric(dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue) Then
            If CStr(dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue) = "" Then dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0" : dgv.CancelEdit() : Exit Sub
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            dgv.Rows(e.RowIndex).ErrorText = "Must be a numeric data type."
            MessageBox.Show("Please Enter a numeric value.", "Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv.CancelEdit()
        End If
    End Sub


    Private Sub dgv_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseWheel
        ' Any pending cell edit is committed before the wheel scrolls the grid.
        dgv.EndEdit()
    End Sub

End Class
