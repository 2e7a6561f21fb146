' Runs the tender (payment) screen for a sale or a return. Load sets up the card-mode labels, the
' cash denomination buttons, a transaction number and the rows disabled by permissions, then lays
' out the totals. The key handlers map function keys to toolbar actions and letter keys to tender
' rows, which are tracked in clssWhichRow. Each tender box finds its row index from its own name,
' and leaving a box stores the amount in wptend and recalculates tendered, change and due. Cancel
' (Button2) voids held card references, takes a new transaction number and closes. showtotals uses
' field c to carry the vertical position from its opening layout to the later tendered/change
' layout.
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running vertical pixel position for showtotals. Mode 0 leaves it just below the Total Due
    ''' line so mode 1 can draw Tendered and Change beneath it. Mode 1 restores it, so repeated
    ''' calls redraw in the same place.
    ''' </summary>
    Dim c As Integer

    ''' <summary>
    ''' Up/Down become Shift+Tab/Tab, so the arrows walk through the tender boxes. Function keys
    ''' call the toolbar click handlers directly. SuppressKeyPress keeps the key from also reaching
    ''' the focused text box.
    ''' </summary>
    Private Sub TenderScrn_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.SuppressKeyPress = True
                SendKeys.Send("+{Tab}")
            Case Keys.Down
                e.SuppressKeyPress = True
                SendKeys.Send("{Tab}")
            Case Keys.F2
                e.SuppressKeyPress = True
                ToolStripButton2_Click(sender, New System.EventArgs())
            Case Keys.F3
                e.SuppressKeyPress = True
                ToolStripButtonF3_Click(sender, New System.EventArgs())
            Case Keys.F4
                e.SuppressKeyPress = True
                ToolStripButtonF4_Click(sender, New System.EventArgs())
            Case Keys.F6
                e.SuppressKeyPress = True
                ToolStripButton3_Click(sender, New System.EventArgs())
            Case Keys.F7
                e.SuppressKeyPress = True
                ToolStripButton4_Click(sender, New System.EventArgs())
            Case Keys.F8
                e.SuppressKeyPress = True
                ToolStripButton5_Click(sender, New System.EventArgs())
            Case Keys.F9
                e.SuppressKeyPress = True
                ToolStripButton6_Click(sender, New System.EventArgs())
            Case Keys.F12
                ' F12 only finishes through Button1 when sys(131) is 1. In that mode a plain Enter
                ' just beeps (see KeyPress), so F12 becomes the finishing key.
                If sys(131) = 1 Then
                    e.SuppressKeyPress = True
                    Button1.Focus()
                    Button1_Click(sender, New System.EventArgs())
                End If
        End Select

        If clssCCardScreens = 0 Then
            If e.KeyCode = Keys.C Then
                txttend0.Focus()
                clssWhichRow = 0
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.H Then
                clssWhichRow = 1
                txttend1.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.D Then
                clssWhichRow = 2
                txttend2.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.V Then
                clssWhichRow = 3
                txttend3.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.M Then
                clssWhichRow = 4
                txttend4.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.A Then
                clssWhichRow = 5
                txttend5.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.I Then
                clssWhichRow = 6
                txttend6.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.O Then
                clssWhichRow = 7
                txttend7.Focus()
                e.SuppressKeyPress = True
            End If
        End If
        ' In card mode only R reaches row 3, which Load relabels "C&redit Card:". Rows 4 to 7 have
        ' no letter here.
        If clssCCardScreens <> 0 Then
            If e.KeyCode = Keys.C Then
                txttend0.Focus()
                clssWhichRow = 0
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.H Then
                clssWhichRow = 1
                txttend1.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.D Then
                clssWhichRow = 2
                txttend2.Focus()
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.R Then
                clssWhichRow = 3
                txttend3.Focus()
                e.SuppressKeyPress = True
            End If
        End If
        ' B is swallowed in every case. Only when the modifier state is exactly Alt does it toggle
        ' card processing through the menu handler.
        If e.KeyCode = Keys.B Then
            If Control.ModifierKeys = Keys.Alt Then
                e.SuppressKeyPress = True
                TurnOffCardProcessingToolStripMenuItem_Click(sender, New System.EventArgs())
            End If
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Enter with pubWhichChar set replays a pending action. A value of 14 finishes through
    ''' Button1, and any other nonzero value sends the key string from getFunctionKey. pubWhichChar
    ''' is then cleared so the next Enter behaves normally. A plain Enter finishes the sale unless
    ''' sys(131) is 1, and Esc runs the cancel path.
    ''' </summary>
    Private Sub TenderScrn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim keyAscii As Integer = AscW(e.KeyChar)
        If keyAscii = 13 And pubWhichChar <> 0 Then

            If pubWhichChar = 14 Then
                Button1.Focus()
                Button1_Click(sender, New System.EventArgs())
            Else
                SendKeys.Send(getFunctionKey())
            End If
            e.Handled = True
            pubWhichChar = 0

        ElseIf keyAscii = 13 Then
            If sys(131) = 1 Then
                e.Handled = True
                Beep()
            Else
                Button1.Focus()
                Button1_Click(sender, New System.EventArgs())
                e.Handled = True
            End If
        ElseIf keyAscii = 27 Then ' this is esc key
            Button2_Click(sender, New System.EventArgs())
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Step order matters here. The transaction number is fetched before the title uses it. Totals
    ''' are cleared and recalculated before the boxes are written, so every box starts at zero.
    ''' Permission checks then disable rows. Any exception shows a message and closes the form.
    ''' </summary>
    Private Sub TenderScrn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' DebitTrans is reset for each opening. Button2 only sets it to 1 around the debit void.
        pubOKtoWritetoDB = 1
        DebitTrans = 0

        ' Clears the four added receipt lines. Button2 checks the same four slots to warn that
        ' they were cancelled.
        For inx = 0 To 3
            pubRcptLines(inx) = ""
        Next
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The card component is created by late-bound CreateObject only when sys(16) is 1. A
            ' missing component raises an exception that lands in the Catch below.
            If sys(16) = 1 Then
                XLink = CreateObject("eXpressLink.XCeXpressLink")
            End If
            ' Card screens switch on for sys(16) 1 or 4, and only when pubReturnFlag is 0.
            If sys(16) = 1 Or sys(16) = 4 Then
                If pubReturnFlag = 0 Then
                    clssCCardScreens = 1
                End If
            End If
            ' In card mode rows 3 to 7 become credit-card rows, and the per-card totals start from
            ' zero.
            If clssCCardScreens = 1 Then
                lbltend3.Text = "C&redit Card:"
                lbltend4.Text = "Credit Card:"
                lbltend5.Text = "Credit Card:"
                lbltend6.Text = "Credit Card:"
                lbltend7.Text = "Credit Card:"
                'Read Program Defined Payment Names from System File
                setWPs()
                clssVisaTotal = 0
                clssMCTotal = 0
                clssAmexTotal = 0
                clssOtherCCTotal = 0
                clssDISCTotal = 0
            End If
            ' When sys(5) is 0, pubCurrency is put in front of the denomination format. For
            ' example, if pubCurrency were "$", a denomination of 20 would show as "$20".
            ' Otherwise the button shows just "20".
            Dim scopy As String
            If sys(5) = 0 Then
                scopy = pubCurrency
            Else
                scopy = ""
            End If
            ToolStripButton4.Text = Format(pubDenominations(0), scopy & "####0")
            ToolStripButton5.Text = Format(pubDenominations(1), scopy & "####0")
            ToolStripButton6.Text = Format(pubDenominations(2), scopy & "####0")
            ' A denomination that is zero or less leaves its button's Enabled state unchanged.
            If pubDenominations(0) > 0 Then
                ToolStripButton4.Enabled = True
            End If
            If pubDenominations(1) > 0 Then
                ToolStripButton5.Enabled = True
            End If
            If pubDenominations(2) > 0 Then
                ToolStripButton6.Enabled = True
            End If
            ' Argument 0 is used when opening; Button2 passes 1 when cancelling. A result of -1
            ' means no number is available.
            pubTNumInteger = GetNextTransNumberNet(0)
            ' Close does not end this method, so setup is left here when no number is available.
            If pubTNumInteger = -1 Then
                Me.Close()
                Exit Sub
            End If
            PubHoldLastTNumber = pubTNumInteger
            Dim transname As String

            ' The title is prefixed with "Return " only when pubReturnFlag is exactly 1.
            transname = "Transaction #" & TNumString
            If pubReturnFlag <> 1 Then
                Me.Text = transname
            Else
                Me.Text = "Return " & transname
            End If


            ' There are 14 reference slots: 0 to 12 follow the tender rows, and 13 holds the
            ' check/debit reference voided in Button2.
            For thisLine = 0 To 13
                pubHoldRefNums(thisLine) = ""
                pubHoldRefPosition(thisLine) = 0
            Next

            ' Clearing then recalculating sets pubTendered to 0 and shows the full total as Due
            ' before the boxes are filled.
            ClearTenderTotals()
            recalcALLTender()

            WriteAllTendTxtBoxes()
            ' "%C" queues Alt+C, which is handled after Load returns. KeyDown ignores the Alt
            ' modifier for C, so this puts focus on the cash box (row 0).
            SendKeys.Send("%C")
            ' Mode 0 lays out subtotal, taxes and total, and sends the total to MainCR and its
            ' pole display.
            showtotals(0) ' this is the opening of the screen

            ' Row 8 is disabled by pubPaymentInTrans = 1, by a nonzero sys(81), or by pwtest(7,1)
            ' below.
            If pubPaymentInTrans = 1 Then
                lbltend8.Enabled = False
                txttend8.Enabled = False
            End If

            If sys(81) <> 0 Then
                lbltend8.Enabled = False
                txttend8.Enabled = False
            End If


            ' When pwtest(n,1) returns 1, rows are disabled: 4 disables row 1 and the F4 button, 5
            ' row 2, 6 rows 3 to 7, 7 row 8, and 9 to 12 rows 9 to 12. Rows 9 to 12 can also be
            ' disabled by sys(25) to sys(28). Focus on a disabled box does nothing, so its letter
            ' shortcut has no effect.
            If pwtest(4, 1) = 1 Then
                lbltend1.Enabled = False
                txttend1.Enabled = False
                ToolStripButtonF4.Enabled = False
            End If

            If pwtest(5, 1) = 1 Then
                lbltend2.Enabled = False
                txttend2.Enabled = False
            End If
            ' The card-processing menu item is disabled when sys(16) is 0.
            If sys(16) = 0 Then
                TurnOffCardProcessingToolStripMenuItem.Enabled = False
            End If

            If pwtest(6, 1) = 1 Then
                lbltend3.Enabled = False
                lbltend4.Enabled = False
                lbltend5.Enabled = False
                lbltend6.Enabled = False
                lbltend7.Enabled = False
                txttend3.Enabled = False
                txttend4.Enabled = False
                txttend5.Enabled = False
                txttend6.Enabled = False
                txttend7.Enabled = False
            End If

            If pwtest(7, 1) = 1 Then
                lbltend8.Enabled = False
                txttend8.Enabled = False
            End If

            If pwtest(9, 1) = 1 Or sys(25) = 1 Then
                lbltend9.Enabled = False
                txttend9.Enabled = False
            End If

            If pwtest(10, 1) = 1 Or sys(26) = 1 Then
                lbltend10.Enabled = False
                txttend10.Enabled = False
            End If

            If pwtest(11, 1) = 1 Or sys(27) = 1 Then
                lbltend11.Enabled = False
                txttend11.Enabled = False
            End If

            If pwtest(12, 1) = 1 Or sys(28) = 1 Then
                lbltend12.Enabled = False
                txttend12.Enabled = False
            End If
            ' Saves the form's height and top position as they are after Load.
            clssHoldHeight = Me.Height
            clssHoldTop = Me.Top
            If sys(131) = 1 Then
                Button1.Image = My.Resources.KEYF12blue
            End If
            GetAllAlphaVariables(3)
        Catch ex As Exception
            Dim errormsg As String
            errormsg = ex.Message
            ' Err.Number reflects the caught exception. 429 is the Visual Basic error CreateObject
            ' raises when it cannot create the component, so that case gets the card-software
            ' message.
            If Err.Number = 429 Then
                errormsg = " Cannot Find XCharge credit card software.  Turn Off Credit Card Function in Office if not using."
            End If
            MessageBox.Show(errormsg, "BriraRo Error Message")
            Me.Close()
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The row index comes from the last two characters of the box name. For example, "txttend12"
    ''' gives "12", which is 12. "txttend7" gives "d7", which starts with "d" and is cut to "7".
    ''' sender.name is late-bound.
    ''' </summary>
    Private Sub txttend_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttend0.LostFocus, txttend1.LostFocus, txttend9.LostFocus, txttend8.LostFocus, txttend7.LostFocus, txttend6.LostFocus, txttend5.LostFocus, txttend4.LostFocus, txttend3.LostFocus, txttend2.LostFocus, txttend10.LostFocus, txttend12.LostFocus, txttend11.LostFocus
        Dim tmp As String = Convert.ToString(sender.name)
        Dim wc As Byte
        Dim tipes As String = Strings.Right(tmp, 2)
        If Strings.Left(tipes, 1) = "d" Then
            tipes = Strings.Right(tipes, 1)
        End If
        ' txttend is shared form state. It must point at this box before recalcONEtender, which
        ' reads txttend.Text.
        txttend = sender
        txttend.BackColor = Color.White
        wc = Convert.ToByte(tipes)
        recalcONEtender(wc)
        ' The stored, clamped amount replaces whatever was typed, formatted with pubDollarSign.
        txttend.Text = Format(wptend(wc), pubDollarSign)
    End Sub

    Private Sub txttend_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttend0.GotFocus, txttend1.GotFocus, txttend9.GotFocus, txttend8.GotFocus, txttend7.GotFocus, txttend6.GotFocus, txttend5.GotFocus, txttend4.GotFocus, txttend3.GotFocus, txttend2.GotFocus, txttend10.GotFocus, txttend12.GotFocus, txttend11.GotFocus
        ' A nonzero stopFocus makes exactly one GotFocus do nothing and then resets it. Color,
        ' clssWhichRow and text stay untouched for that event.
        If stopFocus <> 0 Then
            stopFocus = 0
            Exit Sub
        End If
        Dim tmp As String = Convert.ToString(sender.name)
        Dim tipes As String = Strings.Right(tmp, 2)
        If Strings.Left(tipes, 1) = "d" Then
            tipes = Strings.Right(tipes, 1)
        End If
        Dim wc As Byte = Convert.ToByte(tipes)

        txttend = sender
        txttend.BackColor = Color.Yellow
        ' Clicking or tabbing into a box updates clssWhichRow just as the letter shortcuts do.
        clssWhichRow = wc

        ' A zero amount is blanked so typing replaces it. This covers a dot or a comma separator,
        ' two or three decimals, with or without pubCurrency. Any nonzero amount is left for
        ' editing.
        If txttend.Text = pubCurrency & "0.00" Or txttend.Text = "0.00" _
            Or txttend.Text = "0,00" Or txttend.Text = pubCurrency & "0,00" _
            Or txttend.Text = pubCurrency & "0.000" Or txttend.Text = "0.000" _
            Or txttend.Text = "0,000" Or txttend.Text = pubCurrency & "0,000" Then

            txttend.Text = ""

        End If

    End Sub


    ''' <summary>
    ''' Reads the shared txttend box, passes the value through NumberCheck and sizeCheck, and turns
    ''' a negative result into 0. It then recomputes every total.
    ''' </summary>
    Private Sub recalcONEtender(ByVal Index As Integer)
        wptend(Index) = NumberCheck(0, txttend.Text)
        wptend(Index) = sizeCheck(wptend(Index))
        If wptend(Index) < 0 Then
            wptend(Index) = 0
        End If
        recalcALLTender()
    End Sub

    ''' <summary>
    ''' Sums the 13 rows (0 to 12) into pubTendered, then compares that with pubSubTotal +
    ''' pubTotalAllTax. For example, with a total of 10.00 and 12.50 tendered, tmp is -2.50, so
    ''' pubChange is 2.50 and the label shows Change. With 8.00 tendered the label shows Due 2.00
    ''' and pubChange stays 0. Returns blank the label and keep pubChange at 0.
    ''' </summary>
    Public Sub recalcALLTender()
        Dim tmp As Decimal
        tmp = 0
        For tper = 0 To 12
            tmp = tmp + wptend(tper)
        Next
        pubTendered = tmp
        If pubReturnFlag = 1 Then
            Label4.Text = "Returning:  " & Format(tmp, pubDollarSign)
        Else
            Label4.Text = "Tendered:  " & Format(tmp, pubDollarSign)
        End If
        tmp = (pubSubTotal + pubTotalAllTax) - tmp
        pubChange = 0
        If pubReturnFlag = 1 Then
            Label11.Text = ""
        ElseIf tmp < 0 Then
            pubChange = tmp * -1
            Label11.Text = "Change:  " & Format(pubChange, pubDollarSign)
        Else
            Label11.Text = "Due:  " & Format(tmp, pubDollarSign)
        End If
    End Sub

    ''' <summary>
    ''' If clssSTOPduplicateTrns is already nonzero, this only counts calls and never closes.
    ''' Starting from 1, the fourth call pushes it to 5 and shows the exit message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim tmp As String = ""
        ' if for any reason this form looped then get out
        If clssSTOPduplicateTrns <> 0 Then
            clssSTOPduplicateTrns = clssSTOPduplicateTrns + 1
            If clssSTOPduplicateTrns > 4 Then
                MessageBox.Show("Please us FILE, EXIT to Cancel.", "Cancelling", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
        Else
            ' Rows 2 to 12 with a nonzero pubHoldRefPosition hold card charges. Each one's
            ' reference is copied to pubholdLastRefNum, then voided by the processor that sys(16)
            ' selects. With PaylinkAssure, success is clsspassback = 2.
            For Trrow = 2 To 12
                'use 0 & 1 for Checks
                If pubHoldRefPosition(Trrow) <> 0 Then
                    DebitTrans = 0
                    pubholdLastRefNum = pubHoldRefNums(Trrow)
                    If sys(16) = 3 Then  'Paylink Processing
                        PaylinkAssure(2)
                        If clsspassback = 2 Then
                            MessageBox.Show("Charge Card was Voided/Reversed.", "Reversed Charges", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            Beep()
                            MessageBox.Show("Charge Card was NOT Voided -- Use the Virtual Terminal to reverse the charges.", "Card was NOT Voided", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    ElseIf sys(16) = 1 Then ' X charge
                        ExpressLink(1)
                    ElseIf sys(16) = 2 Then ' MiddleWare Webbrozer
                        ' PassBackFromFormByte is cleared before MWVoid. Any value it holds
                        ' afterwards is reported as a failed void.
                        PassBackFromFormByte = Nothing
                        MWwebbrozer.MWVoid(pubholdLastRefNum)

                        If PassBackFromFormByte = Nothing Then
                            MessageBox.Show("Charge Card was Voided/Reversed.", "Reversed Charges", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            Beep()
                            MessageBox.Show("Charge Card was NOT Voided -- Use the Virtual Terminal to reverse the charges.", "Card was NOT Voided", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If

                End If
            Next
            'void check payments
            If sys(16) = 1 And pubHoldRefPosition(13) <> 0 Then
                ExpressLink(4)
            End If

            If sys(16) = 3 And pubHoldRefPosition(13) <> 0 Then

                'XDebit Trans
                pubPassAmounttoCC = pubHoldRefNums(13)
                DebitTrans = 1
                PaylinkAssure(1)
                DebitTrans = 0

            End If
            'Void Debit payment here.


            'change the transaction number.
            pubTNumInteger = GetNextTransNumberNet(1)
            ' Setting this after the voids means it replaces any value MWVoid left behind.
            PassBackFromFormByte = 1 ' like return/refund form, this form returns passBackfrmFornByte = 1 if OK to exit
            ' Rows 2 to 12 are found by building the name "txttend" & row inside GroupBox1, and
            ' each is made editable again.
            For Trrow = 2 To 12
                txttend = GetControlByName(GroupBox1, "txttend" & Trrow)
                txttend.ReadOnly = False
            Next
            PartialApprovalOn = 0

            ' The warning appears at most once, and only if any of the four receipt lines is
            ' non-empty.
            For i = 0 To 3
                If pubRcptLines(i) <> "" Then
                    MessageBox.Show("Added receipt lines have also been cancelled.", "Receipt Lines Cleared", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit For
                End If
            Next
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Zeros the amounts and comments for the 13 rows, clears all 14 reference slots, and returns
    ''' the current row to 0.
    ''' </summary>
    Private Sub ClearTenderTotals()

        For ilp = 0 To 12
            wptend(ilp) = 0
            wpcomment(ilp) = ""
        Next
        For ilp = 0 To 13
            pubHoldRefNums(ilp) = ""
            pubHoldRefPosition(ilp) = 0
        Next
        clssWhichRow = 0
    End Sub

    ''' <summary>
    ''' tmp2 is the left edge of the amount column, so each amount ends 30 pixels from the form's
    ''' right edge. tmp3 puts the caption just left of it. Each text line adds 23 to c, and each
    ''' separator line is drawn 2 pixels above c and adds 5.
    ''' </summary>
    Private Sub showtotals(ByVal FirstOrLast As Byte)
        Dim tmp1 As Integer
        Dim tmp2 As Integer
        Dim tmp3 As Integer
        Dim changeDue As Decimal
        Dim labelMode As Byte
        tmp2 = Me.Width - (lblTotalsSub.Width + 30)
        tmp3 = tmp2 - lblSubTotal.Width

        Select Case FirstOrLast
            ' Worked example with one tax on, where B is lblLine1's bottom. The subtotal goes at
            ' B+5, tax 1 at B+28, the separator at B+49, Total Due at B+56, and c ends at B+79.
            ' With no taxes, Total Due sits at B+5.
            Case Is = 0
                c = 0
                lblLine1.Top = GroupBox1.Top + 20
                lblLine1.Left = Me.Width - (lblLine1.Width + 30)
                c = lblLine1.Bottom + 5
                If (pubTax1OnOff + pubTax2OnOff + pubTax3OnOff) > 0 Then
                    lblTotalsSub.Visible = True
                    lblSubTotal.Visible = True
                    lblTotalsSub.Top = c
                    lblTotalsSub.Left = tmp2
                    lblSubTotal.Top = c
                    lblSubTotal.Left = tmp3
                    lblTotalsSub.Text = Format(pubSubTotal, pubDollarSign)
                    c = c + 23
                End If
                If pubTax1OnOff = 1 Then
                    lblTax1.Visible = True
                    lblTaxAmount1.Visible = True
                    lblTaxAmount1.Top = c
                    lblTaxAmount1.Left = tmp2
                    lblTax1.Top = c
                    lblTax1.Left = tmp3
                    lblTax1.Text = pubTax1Long
                    lblTaxAmount1.Text = Format(pubTotalTax1, pubDollarSign)
                    c = c + 23
                End If
                If pubTax2OnOff = 1 Then
                    lblTax2.Visible = True
                    lblTaxAmount2.Visible = True
                    lblTaxAmount2.Top = c
                    lblTaxAmount2.Left = tmp2
                    lblTax2.Top = c
                    lblTax2.Left = tmp3
                    lblTax2.Text = pubTax2Long
                    lblTaxAmount2.Text = Format(pubTotalTax2, pubDollarSign)
                    c = c + 23
                End If
                If pubTax3OnOff = 1 Then
                    lblTax3.Visible = True
                    lblTaxAmount3.Visible = True
                    lblTaxAmount3.Top = c
                    lblTaxAmount3.Left = tmp2
                    lblTax3.Top = c
                    lblTax3.Left = tmp3
                    lblTax3.Text = pubTax3Long
                    lblTaxAmount3.Text = Format(pubTotalTax3, pubDollarSign)
                    c = c + 23
                End If
                If (pubTax1OnOff + pubTax2OnOff + pubTax3OnOff) > 0 Then
                    lblLine2.Visible = True
                    lblLine2.Top = c - 2
                    lblLine2.Left = Me.Width - (lblLine1.Width + 30)
                    c = c + 5
                End If
                ' This caption changes with the return flag, but the amount below is pubSubTotal +
                ' pubTotalAllTax in both cases.
                If pubReturnFlag = 1 Then
                    lblTotalDue.Text = "Return Total:"
                Else
                    lblTotalDue.Text = "Total Due:"
                End If

                lblAmountDue.Visible = True
                lblTotalDue.Visible = True
                lblAmountDue.Top = c
                lblAmountDue.Left = tmp2
                lblTotalDue.Top = c
                lblTotalDue.Left = tmp3
                lblAmountDue.Text = Format((pubSubTotal + pubTotalAllTax), pubDollarSign)
                MainCR.Label9.Text = ""
                MainCR.Label12.Text = ""
                labelMode = 0
                expandLabel10(labelMode)
                MainCR.Label10.Text = "Total:  " & Format((pubSubTotal + pubTotalAllTax), pubDollarSign)
                MainCR.PoleDisplayExternal(2, pubSubTotal + pubTotalAllTax)
                ' For returns c is advanced past Total Due before leaving, so a later mode-1 call
                ' draws Tendered below it.
                If pubReturnFlag = 1 Then
                    c = c + 23
                    Exit Sub
                End If

                c = c + 23
            Case Is = 1
                'when clicking on cash denominations this routine is called
                tmp1 = c
                lblAmountTend.Visible = True
                lblTendered.Visible = True
                lblAmountTend.Top = c
                lblAmountTend.Left = tmp2
                lblTendered.Top = c
                lblTendered.Left = tmp3
                lblAmountTend.Text = Format(pubTendered, pubDollarSign)
                c = c + 23
                lblLine3.Visible = True
                lblLine3.Top = c - 2
                lblLine3.Left = Me.Width - (lblLine1.Width + 30)
                c = c + 5
                lblAmountChange.Visible = True
                lblChange.Visible = True
                lblAmountChange.Top = c
                lblAmountChange.Left = tmp2
                lblChange.Top = c
                lblChange.Left = tmp3
                ' changeDue is tendered minus the total. The form label shows 0 when it is not
                ' positive, for example 10.00 tendered on a 12.00 total.
                changeDue = pubTendered - (pubSubTotal + pubTotalAllTax)
                If changeDue > 0 Then
                    lblAmountChange.Text = Format(changeDue, pubDollarSign)
                Else
                    lblAmountChange.Text = Format(0, pubDollarSign)
                End If
                c = tmp1
                ' For returns, MainCR's labels are blanked and pole display code 8 is sent. Sales
                ' send code 3 with changeDue.
                If pubReturnFlag = 1 Then
                    MainCR.Label10.Text = ""
                    MainCR.Label12.Text = ""
                    MainCR.PoleDisplayExternal(8, 0)
                Else
                    labelMode = 0
                    expandLabel10(labelMode)
                    MainCR.Label10.Text = "Change:  " & Format(changeDue, pubDollarSign)
                    MainCR.Label12.Text = ""
                    MainCR.PoleDisplayExternal(3, changeDue)
                End If
        End Select
    End Sub

End Class
