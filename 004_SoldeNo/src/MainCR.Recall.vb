' Handles the register form's recall menu and a set of smaller menu, button, timer and serial-port
' handlers. The recall handler gets a choice code from the Recall dialog through
' PassBackFromFormByte. A first Select prompts the user, discards the current sale and loads a
' stored transaction with GetReceiptFromDB. A second Select checks that transaction through
' TfileBinary and PubBinaryLocation, then voids it, returns it or resumes it. RestorePast rebuilds
' the grids from the 1-based wp line arrays and DetermineAllPrices rewrites those rows in place,
' so both rely on grid row i-1 holding line i. Dialogs pass results back through shared
' PassBackFromForm fields, which several callers reset before showing a dialog.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        'recall a trans
        Dim RecallOptions As Byte
        Dim tHoldString As String = ""
        Dim MsgString As String
        Dim SetUpInt As Byte = 1
        ' Reset before the dialog, so closing Recall without setting a choice leaves 0, which
        ' matches no case in either Select and ends the handler.
        PassBackFromFormByte = 0
        Recall.ShowDialog()
        Recall.Dispose()
        RecallOptions = PassBackFromFormByte

        Dim srcTNum As Integer
        ' Captured before any branch can change pubTNumInteger, so option 8 can put the current
        ' number back after processing a past transaction.
        Dim origTnum As Integer = pubTNumInteger
        Dim NewTnum, CustResult, RefSlot As Integer
        Dim rtnString As String
        Dim y As Integer

        ' The first Select prompts the user and loads the source transaction; the second Select,
        ' further down, acts on what was loaded. Option 4 has no case in the second Select, so it
        ' ends after the Receipt dialog.
        Select Case RecallOptions
            Case 3      'Print last receipt.
                Dim LongReceiptTrans = 0 '"Long Receipt on Screen"
                RePrint(LongReceiptTrans)
                Exit Sub
            Case 4      'print a past receipt
                TPast.ShowDialog()
                TPast.Dispose()
                ' Non-numeric text from TPast ends the handler before CInt, which would throw on
                ' it.
                If IsNumeric(PassBackFromFormString) = False Then Exit Sub
                PassBackFromFormInteger = CInt(PassBackFromFormString)
                Receipt.ShowDialog()
                Receipt.Dispose()
            ' Options 5 and 7 ask about voiding the last transaction, 8 and 9 let the user pick a
            ' past one, and only 9 sets pubReturnFlag later, so 9 is the return path.
            Case 5, 7, 8, 9
                If LinesInTrans > 0 Then
                    If MessageBox.Show("Current Transaction will be Lost.  Proceed Anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else
                    ' The void question is asked only when no lines are on screen; with lines
                    ' present, the data-loss question stands in for it.
                    If RecallOptions = 5 Or RecallOptions = 7 Then
                        If MessageBox.Show("Are you sure you want to void the Last Transaction?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' The current sale is discarded and the form state cleared before the source
                ' transaction is loaded, because loading fills the same shared line data.
                DeleteTrans()
                Call ClearTransActionInfo(0)
                Timer1.Stop()
                Timer1.Enabled = False

                If RecallOptions = 8 Or RecallOptions = 9 Then
                    TPast.ShowDialog()
                    TPast.Dispose()
                    If IsNumeric(PassBackFromFormString) = False Then Exit Sub
                    ' For options 8 and 9 the source number comes from the TPast choice; for 5 and
                    ' 7 it is the current pubTNumInteger.
                    srcTNum = CInt(PassBackFromFormString)
                Else
                    srcTNum = pubTNumInteger
                End If

                pubInternationalTnum = srcTNum
                SetUpInt = 1

                ' SetUpInt 1 on this call and 0 on the TfileBinary calls below is the order every
                ' loading path in this file uses. The string "Error" returned here is tested below
                ' as the sign that no stored data exists.
                tHoldString = GetReceiptFromDB(srcTNum, SetUpInt)

            Case 10
                If LinesInTrans > 0 Then
                    If MessageBox.Show("Current Transaction will be Lost.  Proceed Anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
        End Select

        Select Case RecallOptions
            Case 5, 7, 8
                ' PubBinaryLocation is read here as it stands after GetReceiptFromDB(…, 1) and
                ' before TfileBinary. A value of -2 blocks a second void and -1 blocks voiding a
                ' return.
                If PubBinaryLocation = -2 Then
                    MessageBox.Show("Transaction has been previously voided.", "Already Voided", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If PubBinaryLocation = -1 Then
                    MessageBox.Show("Cannot void a sales return transaction. (To Reverse it, process it as a regular sales transaction.)", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                MsgString = "Past transaction information is not available. Reverse the sale by entering the items into a Sales Return Transaction."
                If tHoldString = "Error" Then
                    MessageBox.Show(MsgString, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' After the load succeeds, TfileBinary(0) is run. A negative PubBinaryLocation
                ' afterwards is treated as having no past data and shows the same message as the
                ' "Error" case.
                SetUpInt = 0
                TfileBinary(SetUpInt)
                If PubBinaryLocation < 0 Then
                    MessageBox.Show(MsgString, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The void flag stays 1 for the totals, tender and card steps. No Exit Sub lies
                ' between here and its reset to 0 below, so once it is set it is always cleared.
                pubVoidFlag = 1
                If pubCustIDed = 1 Then CustResult = CstmrMngr.GetCustomer()
                upDateTotal(0)
                ' The sale's change (its tenders over its total) never stayed in the drawer, so the void
                ' takes back only the rest.
                TenderScrn.recalcALLTender()
                pubHoldDate = Today
                pubHoldTime = Now

                ' ControlReturning runs under the voided transaction's own number. For option 8
                ' that is the past number, so pubTNumInteger and TNumString are swapped in here
                ' and then restored to origTnum straight after.
                If RecallOptions = 8 Then
                    pubTNumInteger = srcTNum
                    TNumString = pubTNumInteger.ToString
                End If
                TenderScrn.ControlReturning()
                If RecallOptions = 8 Then
                    pubTNumInteger = origTnum
                    TNumString = pubTNumInteger.ToString
                End If

                'reverse the card charges of the voided transaction
                If sys(16) <> 0 And (RecallOptions = 5 Or RecallOptions = 7) Then
                    ' Slots 2 through 12 are each reversed on their own when their position entry
                    ' is non-zero. Slot 13 is handled after the loop, and slots below 2 are not
                    ' read.
                    For RefSlot = 2 To 12
                        If pubHoldRefPosition(RefSlot) <> 0 Then
                            DebitTrans = 0
                            pubholdLastRefNum = pubHoldRefNums(RefSlot)
                            If sys(16) = 3 Then
                                TenderScrn.PaylinkAssure(2)
                            ElseIf sys(16) = 1 Then
                                TenderScrn.ExpressLink(1)
                            ElseIf sys(16) = 2 Then
                                ' Cleared before MWVoid so any non-zero value afterwards is read
                                ' as the void having failed for this reference, going by the
                                ' messages below.
                                PassBackFromFormByte = 0
                                MWwebbrozer.MWVoid(pubholdLastRefNum)
                                If PassBackFromFormByte <> 0 Then
                                    Beep()
                                    MessageBox.Show("Charge Card was NOT Voided for Reference ID: " & pubholdLastRefNum & ". Use the Virtual Terminal to reverse the charges.", "Card was NOT Voided", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Else
                                    MessageBox.Show("Successfully Voided Charge Card for Reference ID: " & pubholdLastRefNum & ".", "Card Void Approved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        End If
                    Next RefSlot

                    If sys(16) = 1 And pubHoldRefPosition(13) <> 0 Then
                        TenderScrn.ExpressLink(4)
                    End If
                    ' When sys(16) is 3, slot 13's stored reference value is passed as the amount
                    ' and DebitTrans is set to 1 just for this call. DebitTrans is then reset to
                    ' 0, the value the slot loop also uses.
                    If sys(16) = 3 And pubHoldRefPosition(13) <> 0 Then
                        pubPassAmounttoCC = pubHoldRefNums(13)
                        DebitTrans = 1
                        TenderScrn.PaylinkAssure(1)
                        DebitTrans = 0
                    End If
                End If

                ' Option 5 reloads the voided lines onto the screen through RestorePast. Options 7
                ' and 8 only report the void and clear the transaction again.
                If RecallOptions = 5 Then
                    Call RestorePast()
                Else
                    MessageBox.Show("Transaction #" & srcTNum.ToString & " Voided.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DeleteTrans()
                    Call ClearTransActionInfo(1)
                End If

                If sys(16) <> 0 And RecallOptions = 8 Then
                    MsgString = "Voiding a past transaction that involved a Charge Card also requires that you process "
                    MsgString &= "a separate Return (Void if in current/today's batch) if you need to also reverse the card's charges."
                    MessageBox.Show(MsgString, "Voiding Past Transaction", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                pubVoidFlag = 0

            Case 9
                ' In the return path the checks run in the opposite order to the void path: the
                ' sales-return check comes first, then the already-voided check. Both are read
                ' before TfileBinary, as in the void path.
                If PubBinaryLocation = -1 Then
                    MessageBox.Show("Cannot return a sales return transaction. (To Reverse it, process it as a regular sales transaction.)", "Transaction Was A Sales Return Transaction.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If PubBinaryLocation = -2 Then
                    MessageBox.Show("Transaction was Previously Voided.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                MsgString = "Past transaction information is not available. Enter the items being returned into a Sales Return Transaction."
                If tHoldString = "Error" Then
                    MessageBox.Show(MsgString, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                SetUpInt = 0
                TfileBinary(SetUpInt)
                If PubBinaryLocation < 0 Then
                    MessageBox.Show(MsgString, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                pubReturnFlag = 1
                ' pubMMTempOff 1 together with ClearMMScreen makes RestorePast skip filling
                ' MM.dgv1 for a returned transaction.
                pubMMTempOff = 1
                ClearMMScreen()
                Call RestorePast()

            Case 10
                'Recall a held trans
                SavedTrans.ShowDialog()    '(shows a list of trans to choose from)
                SavedTrans.Dispose()   'PassBackFromFormInteger is the Trans number.
                ' 0 is read as no held transaction having been chosen in SavedTrans.
                If PassBackFromFormInteger = 0 Then Exit Sub

                ' The current sale is discarded only after a held transaction has been chosen, so
                ' cancelling SavedTrans leaves the current sale untouched.
                DeleteTrans()
                ClearTransActionInfo(0)
                NewTnum = PassBackFromFormInteger
                SetUpInt = 1
                tHoldString = GetReceiptFromDB(NewTnum, SetUpInt)

                SetUpInt = 0

                TfileBinary(SetUpInt)
                If PubBinaryLocation < 0 Then Exit Sub

                If pubCustIDed = 1 Then
                    'is the customer still in the Database?  Check just in case.
                    rtnString = TenderScrn.CheckIfCustomerExists(CustCode)
                    ' A non-empty result from CheckIfCustomerExists is treated as the customer
                    ' being gone. The recall is then abandoned and the loaded data cleared.
                    If rtnString <> "" Then
                        MessageBox.Show("Customer: " & CustCode & "   Is no longer a customer in the Database.  You can recall this transaction if you replace the Customer.", "Unable to Continue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call ClearTransActionInfo(1)
                        Exit Sub
                    End If
                End If

                ' Every held line must still exist as a product. The first missing one stops the
                ' recall, and CheckifExistsProduct signals it by setting PassBackFromFormByte to
                ' 1.
                For y = 1 To LinesInTrans
                    'verify that all items still exist.
                    PassBackFromFormByte = 0
                    CheckifExistsProduct(wpProductNum(y), 0)

                    If PassBackFromFormByte = 1 Then
                        MessageBox.Show("Item: " & wpProductNum(y) & "  -  " & wpDes(y) & ":  Is no longer an Item in the Product Database Table.  You can recall this transaction if you replace the item.", "Unable to Continue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call ClearTransActionInfo(1)
                        Exit Sub
                    End If
                Next

                'deleat it from the database
                TenderScrn.DeleteReceipts(NewTnum, 1)

                Call RestorePast()
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the screen from the loaded line arrays, updates customer, totals and info boxes,
    ''' and clears TextBox1. It assumes DataGridView1 was emptied beforehand, since it only adds
    ''' rows.
    ''' </summary>
    Private Sub RestorePast()

        Dim GotCust As Integer
        Dim ExtendedPrice As Decimal
        Dim p As Integer

        For p = 1 To LinesInTrans

            ExtendedPrice = wpQuantity(p) * wpPrice(p)
            ' Away-from-zero rounding turns a midpoint up in size. For example, quantity 3 at
            ' price 0.335 gives 1.005, which becomes 1.01 with pubdecimals 2, where banker's
            ' rounding would give 1.00.
            ExtendedPrice = Math.Round(ExtendedPrice, pubdecimals, MidpointRounding.AwayFromZero)
            DataGridView1.Rows.Add(p.ToString, wpProductNum(p), wpDes(p), Format(wpQuantity(p), qFormat), Format(wpPrice(p), pubDollarSign), Format(ExtendedPrice, pubDollarSign))
        Next p

        ' OnLine is left on the last line, so HighlightLine below marks the final item.
        OnLine = LinesInTrans

        If LinesInTrans >= LinesOnScreen Then
            ' Scrolls so the last lines fill the view. For example, 15 lines with LinesOnScreen 10
            ' sets the first displayed row index to 15 - 9 = 6.
            DataGridView1.FirstDisplayedScrollingRowIndex = LinesInTrans - (LinesOnScreen - 1)
        Else
            If OnLine - DataGridView1.FirstDisplayedScrollingRowIndex + 1 >= LinesOnScreen Then
                DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex + 1
            End If
        End If


        'multiple screen information
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then

            For p = 1 To LinesInTrans

                ExtendedPrice = wpQuantity(p) * wpPrice(p)
                ExtendedPrice = Math.Round(ExtendedPrice, pubdecimals, MidpointRounding.AwayFromZero)
                MM.dgv1.Rows.Add(wpDes(p), Format(wpQuantity(p), qFormat), Format(ExtendedPrice, pubDollarSign))
            Next p

            OnLine = LinesInTrans

            If LinesInTrans >= LinesOnScreenMM Then
                MM.dgv1.FirstDisplayedScrollingRowIndex = LinesInTrans - (LinesOnScreenMM - 1)
                ' MM.dgv1 is scrolled one row further than the main grid formula gives.
                MM.dgv1.FirstDisplayedScrollingRowIndex = MM.dgv1.FirstDisplayedScrollingRowIndex + 1
            Else
                If OnLine - MM.dgv1.FirstDisplayedScrollingRowIndex + 1 >= LinesOnScreenMM Then
                    MM.dgv1.FirstDisplayedScrollingRowIndex = MM.dgv1.FirstDisplayedScrollingRowIndex + 1
                End If
            End If

        End If

        HighlightLine()

        If pubCustIDed = 1 Then GotCust = CstmrMngr.GetCustomer()
        upDateTotal(0)
        UpdateTransInfoBoxes()
        TextBox1.Text = ""

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Shows Button4 with a label for the current line's price code, or hides it for code 0. Any
    ''' code other than 0, 1, 2, 3 or 12 leaves the previous text but still shows and places the
    ''' button.
    ''' </summary>
    Private Sub UpdatePriceBoxOnly()

        Select Case wpPriceCode(OnLine)
            Case 0
                Button4.Visible = False
                Exit Sub
            Case 1
                Button4.Text = "Sale Price"
            Case 2
                Button4.Text = "Quantity Price"
            Case 3
                Button4.Text = "Customer Price"
            Case 12
                Button4.Text = "Manual Price"
        End Select

        Button4.Left = Me.Panel1.Left + 5
        ' Button4 stacks under Button1 when any of Buttons 1 to 3 is visible, otherwise under
        ' Panel1.
        If Button1.Visible = True Or Button2.Visible = True Or Button3.Visible = True Then
            Button4.Top = Button1.Bottom + 5
        Else
            Button4.Top = Panel1.Bottom + 5
        End If
        Button4.Visible = True

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' For each line, Determineprice recomputes the price, and then the quantity, price and rounded
    ''' extended-price cells of grid row line-1 are rewritten. This needs a grid row for every line
    ''' already in place.
    ''' </summary>
    Private Sub DetermineAllPrices()
        'this procedure gets called from ApplyCustomerPrice.  
        '(ApplyCustomerPrice re-applys the customers prices to all items based on the pricebook.)

        Dim ForThisItem As Integer
        Dim ValueHold2 As Decimal

        For ForThisItem = 1 To LinesInTrans
            Determineprice(ForThisItem)

            ValueHold2 = wpQuantity(ForThisItem) * wpPrice(ForThisItem)
            ValueHold2 = Math.Round(ValueHold2, pubdecimals, MidpointRounding.AwayFromZero)

            DataGridView1.Rows(ForThisItem - 1).Cells(3).Value = Format(wpQuantity(ForThisItem), qFormat)
            DataGridView1.Rows(ForThisItem - 1).Cells(4).Value = Format(wpPrice(ForThisItem), pubDollarSign)
            DataGridView1.Rows(ForThisItem - 1).Cells(5).Value = Format(ValueHold2, pubDollarSign)

            'multiple screen information
            If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
                ' MM.dgv1 uses columns 1 and 2 for quantity and extended price, matching the
                ' three-column rows RestorePast adds there.
                MM.dgv1.Rows(ForThisItem - 1).Cells(1).Value = Format(wpQuantity(ForThisItem), qFormat)
                MM.dgv1.Rows(ForThisItem - 1).Cells(2).Value = Format(ValueHold2, pubDollarSign)
            End If

        Next ForThisItem

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Focus()
    End Sub
    Private Sub DrawerTotalsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawerTotalsToolStripMenuItem.Click

        ' Drawer totals open only when pwtest(14) returns 0. The same pattern is used for the
        ' drawer (pwtest(0)) and close register (pwtest(27)), while product information exits when
        ' pwtest(1) returns 1.
        If pwtest(14) = 0 Then
            Drawers.ShowDialog()
            Drawers.Dispose()
        End If

    End Sub
    Private Sub ProductInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductInformationToolStripMenuItem.Click

        If pwtest(1) = 1 Then Exit Sub
        InfoProduct.ShowDialog()
        InfoProduct.Dispose()

    End Sub

    Private Sub OpenCashDrawerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenCashDrawerToolStripMenuItem.Click

        If pwtest(0) = 0 Then
            OpenDrawer()
        End If

    End Sub
    Private Sub UpdatevarsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatevarsToolStripMenuItem.Click

        HelpMe(0)

    End Sub

    ''' <summary>
    ''' Counts the override down by one per tick from the value set from sys(30). At zero or below,
    ''' it clears pubManagerOverRide, stops the timer, hides Button5 and resets its colour for the
    ''' next override. Below 5 the label turns red.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'this is for the Class ManageR OVERIDE

        clssORcount = clssORcount - 1
        If clssORcount <= 0 Then
            pubManagerOverRide = 0
            Timer2.Enabled = False
            Button5.Visible = False
            Button5.BackColor = Color.LightGreen
        Else
            Button5.Text = "Manager O/R: " & clssORcount.ToString
            If clssORcount < 5 Then Button5.BackColor = Color.Red
        End If

    End Sub

    Private Sub ManagerOverRideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManagerOverRideToolStripMenuItem.Click
        'For Managers/Supervisors to Log on and Over-ride then just click on this
        Dim PreOverEmployName, preOverEMP, PreOverEMPid As String
        Dim PrevOverEmpLvl As Integer

        PreOverEmployName = EmployeeName
        preOverEMP = EmployeePassWord
        PrevOverEmpLvl = EmployeeLevel
        PreOverEMPid = EmployID

        ' An override already in force is cut short: the counter set to 0 makes the next Timer2
        ' tick end it.
        If pubManagerOverRide <> 0 Then clssORcount = 0 : Exit Sub

        PassBackFromFormInteger = 2
        PassBackFromFormByte = 0
        Logon.ShowDialog()
        Logon.Dispose()

        ' Logon replaces the employee fields. Only the level is kept here; the cashier's own
        ' values are restored at the end. A cancelled or failed log-on gives no override.
        If PassBackFromFormByte = 0 Then pubManagerOverRide = EmployeeLevel
        ' The override level must be at least the logged-on employee's level. A lower level shows
        ' a message and no countdown starts, though pubManagerOverRide keeps the level it was
        ' given.
        If pubManagerOverRide < PrevOverEmpLvl Then
            MessageBox.Show("Manager Level was less than logged on Employee.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If PassBackFromFormByte = 0 Then
                ' The countdown length comes from sys(30). Button5's text is cleared here and
                ' filled in by the first tick.
                clssORcount = sys(30)

                Button5.Text = ""
                Button5.Visible = True
                Timer2.Enabled = True
                Timer2.Start()
            End If
        End If

        EmployeeName = PreOverEmployName
        EmployeePassWord = preOverEMP
        EmployeeLevel = PrevOverEmpLvl
        EmployID = PreOverEMPid

    End Sub

    Private Sub CloseRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseRegisterToolStripMenuItem.Click

        If pwtest(27) = 0 Then
            ' The receipt printer is made the system default, and pending messages are processed
            ' before the close-register dialog opens.
            SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
            System.Windows.Forms.Application.DoEvents()
            CloseReg.ShowDialog()
            CloseReg.Dispose()
        End If

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'This Procedure will be used to print past Gift Receipts.

        PassBackFromFormString = ""
        ' 97 is set before TPast, and set again after it because the dialog may change the value.
        PassBackFromFormByte = 97

        TPast.ShowDialog()
        TPast.Dispose()
        PassBackFromFormByte = 97

        If IsNumeric(PassBackFromFormString) = False Then Exit Sub
        Dim myDate As Date
        Dim RcptTrans As Integer
        RcptTrans = CInt(PassBackFromFormString)

        Dim tHoldString As String
        tHoldString = GetReceiptFromDB(RcptTrans, 2)
        ' The value returned with mode 2 is parsed as a purchase date. Anything shorter than 8
        ' characters is treated as the transaction not being found.
        If Len(tHoldString) < 8 Then
            MessageBox.Show("Cannot find that transaction number.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        myDate = CDate(tHoldString)
        ' The medium date format is applied through the VB6 compatibility Support.Format.
        PubGiftRcpt = "Purchase Date: " & Support.Format(myDate, "medium date") & vbLf & "Purchase ID:  " & RcptTrans.ToString

        If pubTrainMode = "T" Then
            PubGiftRcpt = "** Training Mode **" & vbLf & PubGiftRcpt
        End If

        ' The transaction number goes to RePrint(1) through PassBackFromFormString2, with
        ' PubGiftRcpt holding the header lines.
        PassBackFromFormString2 = RcptTrans.ToString
        RePrint(1)

    End Sub
    ''' <summary>
    ''' Opens a serial port by selector: 0 uses serialPort on the COM number in sys(46) at 9600
    ''' baud, 8 data bits, no parity; 1 uses serialPortScale on sys(133) at 9600 baud, 7 data bits,
    ''' even parity. Other values do nothing.
    ''' </summary>
    Public Sub OpenSerialPort(ByVal whichport As Byte)

        Try
            Select Case whichport
                Case 0  'Customer Display
                    ' The port is closed before being configured, because SerialPort does not
                    ' allow PortName to change while it is open.
                    If serialPort.IsOpen = True Then
                        serialPort.Close()
                    End If
                    With serialPort
                        .PortName = "COM" & sys(46).ToString
                        .BaudRate = 9600
                        .Parity = Parity.None
                        .DataBits = 8
                        .StopBits = StopBits.One
                    End With
                    serialPort.Open()
                Case 1  'Scales
                    If serialPortScale.IsOpen = True Then
                        serialPortScale.Close()
                    End If
                    With serialPortScale
                        .PortName = "COM" & sys(133).ToString
                        .BaudRate = 9600
                        .Parity = Parity.Even
                        .DataBits = 7
                        .StopBits = StopBits.One
                    End With
                    serialPortScale.Open()

                Case Else
                    Exit Sub
            End Select


        Catch ex As Exception
            ' Any failure turns off the matching setting, sys(47) for selector 0 or sys(132) for
            ' selector 1, as the messages that follow describe.
            MessageBox.Show(ex.ToString, "COM Port Error", MessageBoxButtons.OK)
            If whichport = 0 Then
                sys(47) = 0
                MessageBox.Show("Customer Dislay Option has been turned Off.", "COM Port Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf whichport = 1 Then
                sys(132) = 0
                MessageBox.Show("Scales have been turned Off.", "COM Port Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub
End Class
