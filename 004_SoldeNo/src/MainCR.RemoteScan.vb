' Handles a point-of-sale form's menu and button actions: saving and recalling common transaction
' files, importing remotely scanned item files, printing quotes and pick lists, touch-screen
' settings, one-step quantity changes and a startup database check. The central routine, RemoteIn,
' feeds each entry of a scan file into TextBox1. It then runs the entry through the same lookup,
' pricing and line-adding steps used for keyed entry. All routines share the transaction arrays
' (wpProductNum, wpQuantity, wpPrice and related), LinesInTrans and the selected line OnLine.
' Helper calls report back through shared fields such as PassBackFromFormString,
' PassBackFromFormByte, PubBinaryLocation and clssPassByteBetweenSubs, so each is set or reset
' just before the call that reads or writes it.
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ServiceModel
Imports System.Data.SQLite
Imports System.Management


Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current sale as a common transaction (.trn) file by handing the chosen path to
    ''' TfileBinary(11) through PassBackFromFormString; after a successful write the current sale is
    ''' deleted and cleared.
    ''' </summary>
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click

        'common trans
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim kop As Byte = 0
        If LinesInTrans < 1 Then
            Beep()
            MessageBox.Show("Transaction is Empty.", "Transaction NOT Exported", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Every line is scanned, and a single serial-numbered line is enough to refuse the save.
        For xx As Integer = 1 To LinesInTrans
            If wpSerialNum(xx) <> "" Then kop = 1
        Next
        If kop = 1 Then
            MessageBox.Show("Common Transactions cannot contain Serial Number Items.", "Transaction NOT Saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        SaveFileDialog1.InitialDirectory = LocalPath & "\TrnsFiles"
        SaveFileDialog1.Filter = "Transaction Files (*.trn)|*.trn"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            PassBackFromFormString = SaveFileDialog1.FileName
            TfileBinary(11)
            ' A negative PubBinaryLocation signals that TfileBinary did not complete, so the sale
            ' is left as it is.
            If PubBinaryLocation < 0 Then
                Exit Sub
            End If

            DeleteTrans()
            ClearTransActionInfo(1)
            MessageBox.Show("Common Transactin Saved.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PassBackFromFormString = ""
        End If
    End Sub

    ''' <summary>
    ''' Recalls a common transaction file. The current sale is discarded and TfileBinary(12) reloads
    ''' the lines into the transaction arrays. The customer and every item are then checked against
    ''' the database before RestorePast rebuilds the screen.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        'common trans
        If LinesInTrans > 0 Then
            Dim MsRlt As MsgBoxResult
            MsRlt = MessageBox.Show("Current Transaction will be Lost.  Proceed Anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsRlt = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        OpenFileDialog1.InitialDirectory = LocalPath & "\TrnsFiles"
        OpenFileDialog1.Filter = "Transaction Files (*.trn)|*.trn"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PassBackFromFormString = OpenFileDialog1.FileName
            DeleteTrans() ' must delete before clearing.
            ClearTransActionInfo(0)
            Timer1.Stop()
            Timer1.Enabled = False

            TfileBinary(12)
            If PubBinaryLocation < 0 Then
                Exit Sub
            End If
            ' A non-empty reply from CheckIfCustomerExists means the customer is gone; the whole
            ' recalled sale is cleared rather than kept without its customer.
            If pubCustIDed = 1 Then
                Dim MsItm As String = TenderScrn.CheckIfCustomerExists(CustCode)
                If MsItm <> "" Then
                    MessageBox.Show("Customer: " & CustCode & "   Is no longer a customer in the Database.  You can recall this transaction if you replace the Customer.", "Unable to Continue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ClearTransActionInfo(1)
                    Exit Sub
                End If
            End If
            ' PassBackFromFormByte is zeroed before each check because CheckifExistsProduct sets
            ' it to 1 for a missing item; the first missing item aborts and clears the recall.
            For NU As Integer = 1 To LinesInTrans
                PassBackFromFormByte = 0
                CheckifExistsProduct(wpProductNum(NU), 0)
                If PassBackFromFormByte = 1 Then
                    MessageBox.Show("Item: " & wpProductNum(NU) & "  -  " & wpDes(NU) & ":  Is no longer an Item in the Product Database Table.  You can recall this transaction if you replace the item.", "Unable to Continue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ClearTransActionInfo(1)
                    Exit Sub
                End If
            Next
            RestorePast()

        End If
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

    End Sub
    ''' <summary>
    ''' Imports a remote scan file into the current sale. wr = 0 picks .rmt files, which hold one
    ''' entry per line. Any other value picks .rpr files, whose records hold three comma-separated
    ''' fields (code, quantity, price) that are expanded into three entries. Each entry is then
    ''' processed like register input: plain text is an item code, a leading "=" sets the selected
    ''' line's quantity and a leading "$" sets its price.
    ''' </summary>
    Public Sub RemoteIn(ByVal wr As Byte)
        'common trans
        If LinesInTrans > 0 Then
            Dim MsRlt As MsgBoxResult
            MsRlt = MessageBox.Show("Current Transaction will be Lost.  Proceed Anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsRlt = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Dim errLn As Integer = 0
        Dim totNotDis As Byte = 0
        ' When pubExpired is 1 nothing is imported; MsgCommon(6) shows the notice instead.
        If pubExpired = 1 Then
            MsgCommon(6)
            TextBox1.Text = ""
            Exit Sub
        End If
        Dim befdot As String
        If wr = 0 Then
            befdot = "(*.rmt)|*.rmt"
        Else
            befdot = "(*.rpr)|*.rpr"
        End If
        OpenFileDialog1.InitialDirectory = "c:\BriraRoV4\TrnsFiles"
        OpenFileDialog1.Filter = "Transaction Files " & befdot
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim teGPath As String = OpenFileDialog1.FileName
            DeleteTrans() ' must delete before clearing.
            ClearTransActionInfo(0)
            Timer1.Stop()
            Timer1.Enabled = False
            Dim remoteBuffer As String = teGPath
            Dim filehandle As Integer = FreeFile()
            Dim DataIn As String
            Dim qty1 As Decimal
            Dim totalLines As Integer = 0
            Dim qtyLines As Integer = 0
            Try
                ' This first pass only counts lines so the entry array can be sized before the
                ' real read.
                FileOpen(filehandle, remoteBuffer, OpenMode.Input)
                DataIn = ""
                totalLines = 0
                Do While EOF(filehandle) = False
                    DataIn = LineInput(filehandle)
                    DataIn = Trim(DataIn)
                    totalLines = totalLines + 1
                Loop
            Catch
                FileClose(filehandle)
                Exit Sub
            Finally
                FileClose(filehandle)
            End Try
            ' Room is made for three entries per counted line plus spare slots; for example 10
            ' lines give an upper bound of 36, enough for the .rpr layout whose tenth record fills
            ' slots 28 to 30.
            Dim OutFile(((totalLines + 2) * 3)) As String
            If wr = 0 Then
                Try
                    ' Element 0 stays unused; entries start at index 1 to match qtyLines, which is
                    ' incremented before each entry is taken.
                    totalLines = 0
                    FileOpen(filehandle, remoteBuffer, OpenMode.Input)
                    DataIn = ""
                    Do While EOF(filehandle) = False
                        DataIn = LineInput(filehandle)
                        DataIn = Trim(DataIn)
                        totalLines = totalLines + 1
                        OutFile(totalLines) = DataIn
                    Loop
                Catch
                    FileClose(filehandle)
                    Exit Sub
                Finally
                    FileClose(filehandle)
                End Try
            Else
                Dim hldstuff As String
                Dim temphld As String
                Try
                    ' Each record puts the code in slot n, "=" plus the quantity in n+1 and "$"
                    ' plus the price in n+2. The price slot is filled only when pubremoteSys147 is
                    ' 0; an unfilled slot stays Nothing, which compares equal to "" and is skipped
                    ' later.
                    totalLines = 1
                    FileOpen(filehandle, remoteBuffer, OpenMode.Input)
                    DataIn = ""
                    Do While EOF(filehandle) = False
                        Input(filehandle, OutFile(totalLines))
                        Input(filehandle, temphld)
                        Input(filehandle, hldstuff)
                        OutFile(totalLines + 1) = "=" & temphld
                        If pubremoteSys147 = 0 Then OutFile(totalLines + 2) = "$" & hldstuff

                        ' A RALVATRA record does not advance the index, so the next record overwrites
                        ' its three slots. A RALVATRA in the last record is dropped by stepping
                        ' totalLines back one, onto the previous record's last slot.
                        If UCase(OutFile(totalLines)) = "RALVATRA" Then
                        Else
                            totalLines = totalLines + 3
                        End If
                    Loop
                    If UCase(OutFile(totalLines)) = "RALVATRA" Then totalLines = totalLines - 1
                Catch
                    FileClose(filehandle)
                    Exit Sub
                Finally
                    FileClose(filehandle)
                End Try
            End If

            ' clssRemotePath keeps the imported file's path so clearRemote can delete it later,
            ' and clssIsRemote marks the sale as coming from a remote scan.
            clssRemotePath = teGPath
            clssIsRemote = 1

010:        Do Until 1 = 0
                ' Each pass handles one file entry or one pending carry-along item; totNotDis
                ' carries a small state between passes that decides whether a carry-along code is
                ' fed in before the next file entry is read.
                If totNotDis = 0 Then
                    clssLetCarryAlongThru = 0
                ElseIf totNotDis = 1 And clssCarryAlong <> "" Then
                    totNotDis = 10
                    TextBox1.Text = clssCarryAlong
                    clssCarryAlong = ""
                    clssLetCarryAlongThru = 1
                    GoTo 020
                ElseIf totNotDis = 2 Then
                    totNotDis = 1
                ElseIf totNotDis = 3 Then
                    totNotDis = 0
                ElseIf totNotDis = 10 Then
                    totNotDis = 0
                    TextBox1.Text = "=" & wpQuantity(OnLine - 1).ToString
                    GoTo 020
                End If
                qtyLines = qtyLines + 1
                If qtyLines <= totalLines Then
                    ' Blank slots, including unfilled .rpr price slots, are skipped without
                    ' processing.
                    If OutFile(qtyLines) = "" Then GoTo 010
                    TextBox1.Text = OutFile(qtyLines)
                    errLn = 0
020:                Do
                        totNotDis = 0
                        ' totNotDis restarts at 0 on every pass and becomes 1 only when
                        ' pubremoting is 1 and pubremoteSys147 is 0.
                        If pubremoting = 1 And pubremoteSys147 = 0 Then totNotDis = 1
                        ' errLn counts passes through 020 since the last entry was read from the
                        ' file. The 76th step for one entry aborts the load and clears the
                        ' sale.
                        errLn = errLn + 1
                        If errLn > 75 Then
                            MessageBox.Show("You have carry along items that point to each other!  See Endless Carry Along Trap documentation in Manual.  Transaction will be terminated.", "Carry Along Endless Loop", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            DeleteTrans()
                            ClearTransActionInfo(1)
                            TextBox1.Text = ""
                            Exit Sub
                        End If
                        TextBox1.Text = UCase(Trim(TextBox1.Text))
                        ' Past 300 lines the import stops where it is, and the lines already added
                        ' stay in the sale.
                        If LinesInTrans >= 300 Then
                            MessageBox.Show("Must tender transaction.  Maximum number of Line Items Exceeded.", "300 Line Items", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        ' if first char = "=" 
                        If Microsoft.VisualBasic.Left(TextBox1.Text, 1) = "=" Then
                            'stuff is changing quantity. So update the "selected line" quantity
                            If LinesInTrans <= 0 Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            Dim gggg As String
                            ' A bare "=" asks the operator for the quantity. Otherwise the text
                            ' after "=" must be numeric and at most 14 characters. A longer value
                            ' ends the whole import, not just this entry.
                            If Len(TextBox1.Text) < 2 Then
                                qty1 = QuantityInputBox()
                            Else
                                gggg = Microsoft.VisualBasic.Right(TextBox1.Text, Len(TextBox1.Text) - 1)
                                If Len(gggg) > 14 Then
                                    TextBox1.Text = ""
                                    Exit Sub
                                End If
                                If Not IsNumeric(gggg) Then
                                    TextBox1.Text = ""
                                    GoTo 010
                                End If
                                qty1 = CDec(gggg)
                            End If
                            ' An entry whose checked value is below zero is dropped, which is how
                            ' the "=-1" marker written after a merged item is passed over when
                            ' sizeCheck leaves it negative.
                            qty1 = sizeCheck(qty1)
                            If qty1 < 0 Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            ' Example: "=2.5" sets the selected line to 2.5 units, rounded to
                            ' three decimals, and the line is then repriced and redisplayed.
                            wpQuantity(OnLine) = Math.Round(qty1, 3, MidpointRounding.AwayFromZero)
                            Determineprice(OnLine)
                            UpdatePriceBoxOnly()
                            QtyUpdateLine(wpQuantity(OnLine))
                            PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
                            upDateTotal(0)
                            TextBox1.Text = ""
                            GoTo 010
                        End If

                        'if the first char = $
                        If Microsoft.VisualBasic.Left(TextBox1.Text, 1) = "$" Then

                            If Len(TextBox1.Text) < 2 Or LinesInTrans <= 0 Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            Dim dirty As String
                            dirty = Microsoft.VisualBasic.Right(TextBox1.Text, Len(TextBox1.Text) - 1)
                            ' The text after "$" is passed through NumberCheck, and a result of 0
                            ' prompts the operator with PriceInputBox(8).
                            Dim price1 As Decimal = CDec(NumberCheck(0, dirty))
                            If price1 = 0 Then
                                price1 = PriceInputBox(8)
                            End If
                            ' Values above -0.005 are accepted and rounded to pubdecimals, and
                            ' price code 12 is stored on the line before Determineprice runs.
                            If price1 > -.005 Then
                                price1 = sizeCheck(price1)
                                wpPrice(OnLine) = Math.Round(price1, pubdecimals, MidpointRounding.AwayFromZero)
                                wpPriceCode(OnLine) = 12
                                Determineprice(OnLine)
                                UpdatePriceBoxOnly()
                                DollarUpdateLine(wpPrice(OnLine))
                                upDateTotal(0)
                                PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
                            End If
                            TextBox1.Text = ""
                            GoTo 010
                        End If

                        'if random weight item
                        If sys(135) <> 0 Then
                            ' With sys(135) set, codes starting with "2" are treated as
                            ' embedded-value barcodes. A 6-character code only sets totNotDis to 1
                            ' and is then looked up normally. A code of 11 or more characters
                            ' carries a value field whose position depends on sys(135).
                            Dim wp As String
                            wp = TextBox1.Text
                            If Microsoft.VisualBasic.Left(wp, 1) = "2" And Len(wp) = 6 Then
                                totNotDis = 1
                            ElseIf Microsoft.VisualBasic.Left(wp, 1) = "2" And Len(wp) >= 11 Then
                                Dim tempweight As Decimal
                                ' Layouts: 1 takes 5 digits from position 7, 2 takes 4 from
                                ' position 8, 3 takes 5 from position 8 and 4 takes 6 from
                                ' position 7. Any other sys(135) leaves tempweight at 0, which is
                                ' reported as an error.
                                If sys(135) = 1 Then
                                    tempweight = Microsoft.VisualBasic.Mid(wp, 7, 5)
                                ElseIf sys(135) = 2 Then
                                    tempweight = Microsoft.VisualBasic.Mid(wp, 8, 4)
                                ElseIf sys(135) = 3 Then
                                    tempweight = Microsoft.VisualBasic.Mid(wp, 8, 5)
                                ElseIf sys(135) = 4 Then
                                    tempweight = Microsoft.VisualBasic.Mid(wp, 7, 6)
                                End If
                                tempweight = Math.Round(tempweight, pubdecimals, MidpointRounding.AwayFromZero)
                                If tempweight <= 0 Then
                                    MessageBox.Show("Error in Random Weight Calculation.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    TextBox1.Text = ""
                                    TextBox1.Focus()
                                    GoTo 010
                                End If
                                ' The item number is the first six characters of the barcode.
                                wpProductNum(LinesInTrans + 1) = Microsoft.VisualBasic.Left(wp, 6)
                                clssPassByteBetweenSubs = 0
                                GetProductsLong()
                                ' A zero unit price is rejected here too, because the quantity
                                ' below divides by it.
                                If clssPassByteBetweenSubs <> 0 OrElse wpPrice(LinesInTrans + 1) = 0 Then
                                    MessageBox.Show("Error in Random Weight Calculation.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    TextBox1.Text = ""
                                    TextBox1.Focus()
                                    GoTo 010
                                End If
                                wpPriceCode(LinesInTrans + 1) = 0
                                ' The field is read as hundredths and divided by the unit price to
                                ' give a quantity. For example, field "01234" is 12.34, and at a
                                ' price of 4.00 the quantity is 3.085.
                                tempweight = tempweight / 100
                                tempweight = Math.Round(tempweight, pubdecimals, MidpointRounding.AwayFromZero)
                                wpQuantity(LinesInTrans + 1) = tempweight / wpPrice(LinesInTrans + 1)
                                wpQuantity(LinesInTrans + 1) = Math.Round(wpQuantity(LinesInTrans + 1), 3, MidpointRounding.AwayFromZero)
                                ' Skips the normal lookup and the quantity merge, since the line
                                ' is already fully built.
                                GoTo 030
                            End If
                        End If

                        ' Ordinary codes are cut to 18 characters and looked up. GetProductsLong
                        ' reports through clssPassByteBetweenSubs: 2 drops the entry, 1 means not
                        ' found, and 3 keeps the line out of the quantity merge below.
                        wpProductNum(LinesInTrans + 1) = Microsoft.VisualBasic.Left(Trim(TextBox1.Text), 18)
                        clssPassByteBetweenSubs = 0
                        GetProductsLong()
                        If clssPassByteBetweenSubs = 2 Then
                            TextBox1.Text = ""
                            GoTo 010
                        End If
                        If clssPassByteBetweenSubs = 1 Then

                            ' With sys(138) set, checkSKU gets a chance to resolve the code first;
                            ' if it clears the flag, the resolved number goes through the loop
                            ' again.
                            If sys(138) <> 0 Then
                                checkSKU()
                                If clssPassByteBetweenSubs = 0 Then
                                    TextBox1.Text = wpProductNum(LinesInTrans + 1)
                                    GoTo 020
                                End If
                            End If
                            Dim result As DialogResult
                            result = MessageBox.Show(wpProductNum(LinesInTrans + 1) & vbCr + vbCr + "Item was not found in the Database, do you want to add it?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If result = Windows.Forms.DialogResult.No Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            ' A 1 from pwtest(16, 0) blocks adding the item, so the entry is
                            ' dropped.
                            If pwtest(16, 0) = 1 Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            OnTheFly.ShowDialog()
                            OnTheFly.Dispose()
                            System.Windows.Forms.Application.DoEvents()

                            ' An empty product number after OnTheFly closes means nothing was
                            ' added; otherwise the new number is processed again from the top of
                            ' the loop.
                            If wpProductNum(LinesInTrans + 1) = "" Then
                                TextBox1.Text = ""
                                GoTo 010
                            End If
                            TextBox1.Text = wpProductNum(LinesInTrans + 1)
                            GoTo 020
                        End If

                        ' Customer pricing is applied when a customer is identified and their
                        ' price code is anything other than "S".
                        If pubCustIDed = 1 And pubCustPriceCode <> "S" Then
                            Determineprice(LinesInTrans + 1)
                            UpdatePriceBoxOnly()
                        End If

                        'do quantity
                        If sys(2) = 1 And wpType(LinesInTrans + 1) = 0 And totNotDis = 0 And LinesInTrans > 0 And clssPassByteBetweenSubs <> 3 Then
                            'quantity changes -  in one line
                            PassBackFromFormString = OutFile(qtyLines + 1)
                            ' combineQTY receives the next file entry, normally this item's "="
                            ' quantity, through PassBackFromFormString. When it merges the item
                            ' into an existing line it empties wpProductNum for the pending slot.
                            ' That next entry is then overwritten with "=-1" so its quantity is
                            ' not applied to the selected line.
                            combineQTY()
                            If wpProductNum(LinesInTrans + 1) = "" Then
                                OutFile(qtyLines + 1) = "=-1"
                                upDateTotal(0)
                                TextBox1.Text = ""
                                ' A merged item can still bring a carry-along. While remoting, it
                                ' is deferred through totNotDis (3 when pubremoteSys147 is 0,
                                ' otherwise 2); without remoting it is processed at once.
                                If clssCarryAlong <> "" Then
                                    If pubremoting = 1 Then
                                        If pubremoteSys147 = 0 Then
                                            totNotDis = 3
                                            GoTo 010
                                        End If
                                        totNotDis = 2
                                        GoTo 010
                                    End If
                                    TextBox1.Text = clssCarryAlong
                                    clssCarryAlong = ""
                                    GoTo 020
                                End If
                                PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
                                GoTo 010
                            End If
                        End If
                        ' Reset so a leftover result of 3 does not reach the next lookup.
                        clssPassByteBetweenSubs = 0

030:                    LinesInTrans = LinesInTrans + 1
                        ' After LinesInTrans is incremented, the pending slot is a real line and
                        ' becomes the selected one; new lines call upDateTotal(1), whereas edits
                        ' of an existing line call upDateTotal(0).
                        OnLine = LinesInTrans
                        DisplayNewLine(wpProductNum(OnLine), wpDes(OnLine), wpQuantity(OnLine), wpPrice(OnLine))
                        upDateTotal(1)

                        ' With no carry-along the entry is finished. Otherwise the carry-along
                        ' code either waits for a later pass through totNotDis when remoting, or
                        ' is processed on the next pass of this loop.
                        If clssCarryAlong = "" Then
                            Exit Do
                        Else
                            If pubremoting = 1 Then
                                If pubremoteSys147 = 0 Then
                                    totNotDis = 3
                                    GoTo 010
                                Else
                                    totNotDis = 2
                                    GoTo 010
                                End If
                            End If
                            TextBox1.Text = clssCarryAlong
                            clssCarryAlong = ""
                        End If
                    Loop
                Else
                    ' All entries are used up. Without remoting, fewer counted items in the sale
                    ' than entries read is reported, and the sale itself is kept.
                    If pubItemCount < totalLines And pubremoting = 0 Then
                        Dim mess1 As String
                        mess1 = "There are less items in the transactions that were remotely scanned!" & vbCr + vbCr + "Remotely Scanned Item Count: " + totalLines.ToString() & vbCr + "In Transaction Item Count: " & pubItemCount.ToString()
                        MessageBox.Show(mess1, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Exit Do
                End If

                ' Shows the selected line on the pole display after each processed entry.
                PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Starts BlueToothR1.exe from LocalPath unless a process with that name is already running;
    ''' any failure to start is shown as a message.
    ''' </summary>
    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        Try
            Dim myProcessAppName As String = "BlueToothR1"
            Dim myProcessArray As Process() = Process.GetProcessesByName(myProcessAppName)
            If myProcessArray.Count > 0 Then
                MessageBox.Show("BlueTooth Is Already Running", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            System.Diagnostics.Process.Start(LocalPath & "\BlueToothR1.exe")
        Catch myException As Exception
            MessageBox.Show(myException.Message, "BriraRo Error Message")
        End Try
    End Sub

    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        RemoteIn(0)
    End Sub
    ''' <summary>
    ''' Deletes the remote scan file recorded by RemoteIn; any failure, such as a missing file or an
    ''' unset path, is ignored.
    ''' </summary>
    Public Sub clearRemote()
        Try
            File.Delete(clssRemotePath)
        Catch myException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the current sale as a quote, then offers to save it through the ToolStripMenuItem21
    ''' handler.
    ''' </summary>
    Private Sub ToolStripMenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem32.Click
        ' A 1 from pwtest(40, 0) blocks the action.
        If pwtest(40, 0) = 1 Then
            Exit Sub
        End If
        If LinesInTrans <= 0 Then
            MessageBox.Show("Transaction is Empty", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' pubTellitIsAQuote is raised only for the duration of print40, so later printing is not
        ' marked as a quote.
        pubTellitIsAQuote = 1
        Call TenderScrn.print40()
        pubTellitIsAQuote = 0
        Dim result As DialogResult
        result = MessageBox.Show("Do you want to SAVE this Quote?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            Call ToolStripMenuItem21_Click(sender, New System.EventArgs)
        End If
    End Sub
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click
        If LinesInTrans <= 0 Then
            MessageBox.Show("Transaction is Empty", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        PrintPickList()
    End Sub

    ''' <summary>
    ''' Opens the touch preferences dialog and rebuilds the screen for the chosen sys(40) layout; a
    ''' nonzero PassBackFromFormByte means there is no change to apply.
    ''' </summary>
    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        Dim oldvalue As Byte = sys(40)
        PassBackFromFormByte = 0
        TouchPrefs.ShowDialog()
        TouchPrefs.Dispose()
        If PassBackFromFormByte <> 0 Then
            PassBackFromFormByte = 0
            Exit Sub
        End If
        ' A choice of 3 is not kept. Coming from layout 2 it becomes 1 with AdjustToScreenSize;
        ' otherwise the old value is restored and the buttons are rebuilt.
        If sys(40) = 3 Then
            If oldvalue = 2 Then
                sys(40) = 1
                AdjustToScreenSize()
            Else
                sys(40) = oldvalue
                AddButtons()
            End If
            Exit Sub
        End If
        ' Otherwise the rebuild follows the old layout: from 2 the buttons are rebuilt, and from
        ' any other value the screen is resized.
        If oldvalue = 2 Then
            AddButtons()
        Else
            AdjustToScreenSize()
        End If
    End Sub
    ''' <summary>
    ''' Adds plusorminus to the selected line's quantity and reprices and redisplays the line. A
    ''' result of zero or less is refused, so 1 minus 1 is rejected while 0.5 plus 1 gives 1.5.
    ''' </summary>
    Private Sub PlusOrMinusOne(ByVal plusorminus As Integer)
        If LinesInTrans = 0 Then
            Beep()
            TextBox1.Focus()
            Exit Sub
        End If
        If (plusorminus + wpQuantity(OnLine)) <= 0 Then
            MessageBox.Show("Quantity would equal zero.  You need to DELETE this line instead!", "Zero Quantity", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox1.Focus()
            Exit Sub
        End If
        wpQuantity(OnLine) = wpQuantity(OnLine) + plusorminus
        Determineprice(OnLine)
        UpdatePriceBoxOnly()
        QtyUpdateLine(wpQuantity(OnLine))
        PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
        upDateTotal(0)
        TextBox1.Focus()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        PlusOrMinusOne(1)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        PlusOrMinusOne(-1)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Steps the touch level up, wrapping from sys(144) back to 0; with sys(144) = 2 the levels
        ' run 0, 1, 2, 0.
        If clssTouchLevel = sys(144) Then
            clssTouchLevel = 0
        Else
            clssTouchLevel = clssTouchLevel + 1
        End If
        OpenTouch()
        AddButtons()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Steps the touch level down, wrapping from 0 to sys(144), then reloads the touch data and
        ' buttons.
        If clssTouchLevel = 0 Then
            clssTouchLevel = sys(144)
        Else
            clssTouchLevel = clssTouchLevel - 1
        End If
        OpenTouch()
        AddButtons()
    End Sub

    ''' <summary>
    ''' Checks that the five database files exist under POSPath with the pubTrainMode prefix. Each
    ''' missing file is reported and Close is requested, and the loop still goes on to report any
    ''' others.
    ''' </summary>
    Public Sub checkIfAllDBsExist()
        Dim BaseNames() As String = {"RPOS.db3", "Receipts.db3", "History.db3", "Inventory.db3", "Touch.db3"}
        Dim x As Integer
        For x = 0 To 4
            If File.Exists(POSPath + pubTrainMode + BaseNames(x)) = False Then
                MessageBox.Show("Missing Database: " + POSPath + pubTrainMode + BaseNames(x), BaseNames(x), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Close()
            End If
        Next
    End Sub

End Class
