' Finishes a sale or return from the tender screen. Button1_Click checks the tendered amounts and
' sends each eligible card tender to the processing path that sys(16) selects. It then opens the
' drawer, prints, records the transaction, and can show totals on a second screen and email the
' receipt. Card results come back through shared fields such as clsspassback, DollarsApproved,
' pubholdLastRefNum and PassBackFromFormByte, and an approved tender box is locked read-only and
' green so a repeated click skips it. ControlRecording writes a purchase inside one database
' transaction and rolls back on the first failing step, reporting that through
' PassBackFromFormByte.
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

#Region "Credit Cards"
    ''' <summary>
    ''' Runs the whole finish step for one click. Every early exit goes through L3, which clears the
    ''' double-entry flags and restarts Timer3, while the normal exit closes the form. Tender
    ''' amounts are addressed by slot index in wptend. Slot 2 is the only one flagged as debit, and
    ''' slots 8 to 12 are sent to card processing only when sys(41 + slot) is 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Button1.Click

        ' del marks whether the current tender slot is to be sent to card processing; it is reset
        ' for every slot.
        Dim del As Byte = 0
        Dim spc As String
        ' spc holds a line break used to space out the card result messages.
        spc = vbCrLf
        Dim ret As Integer
        ' retII becomes 1 once a card is approved or refunded in this click and later decides
        ' whether a slip reminder appears; ret flags a return that must be finished on the virtual
        ' terminal.
        Dim retII As Integer = 0
        Dim Lcnt As Integer
        Dim Usrans As String

        'Check that Government, AR charges do not exceed Subtotal and Total Tax
        On Error GoTo L3
        ' Any runtime error from here on jumps to L3. The validation branches also jump there but
        ' raise no error, so only the cleanup runs. Example: subtotal 100 and tax 8 give a total
        ' of 108, so an account charge of 120 in wptend(8) is refused when sys(82) is 0.
        If wptend(8) <> 0 And pubCustIDed = 0 Then
            MessageBox.Show("Customer must be identified to charge to account.", "Customer Not Identified", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            GoTo L3
        ElseIf wptend(8) > (pubSubTotal + pubTotalAllTax) And sys(82) = 0 Then
            MessageBox.Show("System Options do not allow a customer account charge to exceed the Sale's Total.", "BriraRo Plus", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            GoTo L3
        ElseIf pwtest(8, 1) = 1 And wptend(8) > (pubSubTotal + pubTotalAllTax) Then
            MessageBox.Show("Password Level does not allow a customer account charge to exceed the Sale's Total.", "BriraRo Plus", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            GoTo L3
        ElseIf pubReturnFlag = 1 And pubTendered <> pubSubTotal + pubTotalAllTax Then
            MessageBox.Show("The amount returned must equal the Return Total.", "BriraRo Plus", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            GoTo L3
        ElseIf pubTendered < pubSubTotal + pubTotalAllTax Then
            MessageBox.Show("Amount Tendered is Less than Purchase Price!", "BriraRo Plus", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            txttend0.Focus()
            GoTo L3
        ElseIf wptend(8) > (pubSubTotal + pubTotalAllTax) And pubTendered > wptend(8) Then
            ' Example: total 108, account charge 120 and tendered 130 means another 10 came from a
            ' different tender while the account already covers more than the sale, which is
            ' refused.
            MessageBox.Show("A Split Tender is not allowed when giving cash back from a Customer's Account.", "BriraRo Plus", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
            txttend0.Focus()
            GoTo L3
        ElseIf clssNoDoubleEntry = 1 Then
            ' The double-entry check comes last, so a second click during a running one still
            ' shows any validation message before returning. This exit bypasses L3, so the running
            ' click's flags stay set.
            Exit Sub
        End If

        ' Both flags are raised only after validation passes; L3 lowers them again on any early
        ' exit.
        clssNoDoubleEntry = 1
        clssSTOPduplicateTrns = 1

        ' Timer3 is paused during card processing and recording when its menu item is checked, and
        ' restarted on the normal path and at L3 alike.
        If MainCR.ToolStripMenuItem36.Checked = True Then
            MainCR.Timer3.Stop()
            MainCR.Timer3.Enabled = False
        End If

        Cursor.Current = Cursors.WaitCursor

        showtotals(1)

        ' DoEvents lets the form repaint before the card calls, which can take a while.
        Application.DoEvents()

        pubHoldDate = Today
        pubHoldTime = Now
        TellMeitsaCCReturn = 0

        ' For a return, TellMeitsaCCReturn becomes 1 if any card tender is present. Slots 2 to 6
        ' count when positive; slots 7 to 12 count when nonzero and enabled by sys(41 + slot),
        ' e.g. sys(48) for slot 7.
        If pubReturnFlag <> 0 Then
            For Lcnt = 2 To 6
                If wptend(Lcnt) > 0 Then
                    TellMeitsaCCReturn = 1
                End If
            Next
            For Lcnt = 7 To 12
                If wptend(Lcnt) <> 0 And sys(41 + Lcnt) = 1 Then
                    TellMeitsaCCReturn = 1
                End If
            Next
        End If

        ' All card processing is skipped when sys(16) is 0 or the turn-off menu item is checked;
        ' the tenders are then recorded as entered.
        If sys(16) <> 0 And TurnOffCardProcessingToolStripMenuItem.Checked = False Then

            ' This path runs only for purchases; a return with sys(16) = 1 sends nothing to card
            ' processing here.
            If sys(16) = 1 And pubReturnFlag = 0 Then

                For Lcnt = 2 To 12

                    del = 0
                    clsspassback = 0
                    If wptend(Lcnt) > 0 Then
                        Select Case Lcnt
                            Case 2, 3, 4, 5, 6
                                del = 1
                                If Lcnt = 2 Then
                                    DebitTrans = 1
                                Else
                                    DebitTrans = 0
                                End If
                            Case 7, 8, 9, 10, 11, 12
                                DebitTrans = 0
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                        End Select

                        ' An approved slot is made read-only further down. A repeat click after a
                        ' partial approval or a later abort therefore skips cards already charged.
                        txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))

                        If del <> 0 And txttend.ReadOnly = False Then
                            clssCardType = 0
                            pubPassAmounttoCC = CStr(wptend(Lcnt))
                            ' ExpressLink(0) gets the amount through pubPassAmounttoCC; the
                            ' outcome is read afterwards from clsspassback, which was reset to 0
                            ' for this slot.
                            ExpressLink(0)
                        Else
                            del = 0
                        End If

                    End If

                    ' Slots that are empty, are not card tenders or are already approved jump to
                    ' L1, the bottom of the loop.
                    If del = 0 Then
                        GoTo L1
                    End If

                    Application.DoEvents()

                    ' A clsspassback of 0 aborts the whole click, 2 is a full approval and 4 a
                    ' partial one. Any other value leaves the slot untouched and the loop
                    ' continues.
                    Select Case clsspassback
                        Case 0
                            GoTo L3
                        Case 2
                            wpcomment(Lcnt) = "   (ID=" & pubholdLastRefNum & ")"
                            If Lcnt = 2 Then
                                ' For the debit slot the reference pair goes to position 13: the
                                ' amount as text from Str, which puts a leading space before
                                ' positive values, and the transaction number as an integer.
                                pubHoldRefNums(13) = Str(wptend(Lcnt))
                                pubHoldRefPosition(13) = CInt(TNumString)
                            Else
                                pubHoldRefNums(Lcnt) = pubholdLastRefNum
                                pubHoldRefPosition(Lcnt) = Lcnt
                            End If

                            PartialApprovalOn = 1
                            txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                            txttend.ReadOnly = True
                            txttend.ForeColor = Color.Green
                            ' The card totals get the full amount asked, since the approval
                            ' covered all of it.
                            GetCardTotals(clssCardType, Lcnt, wptend(Lcnt))
                            If sys(107) = 0 Then
                                ' The reminder appears after each approved slot unless sys(107) is
                                ' nonzero; which button is pressed is not read.
                                MessageBox.Show("Remove the Charge Slip, then Press OK.", "Remind Customer to Sign Charge Slip", MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information)
                            End If
                        Case 4
                            PartialApprovalOn = 1
                            DebitTrans = 0


                            ' Example: 50 asked and 30 approved shows a remaining balance of 20.
                            Dim spc1 As String = "This card received a PARTIAL APPROVAL.  You can VOID (Reverse) the charge to this card "
                            spc1 &= "or continue by using a split tender with another card, cash, etc. for the remaining balance."
                            spc1 &= vbCrLf & vbCrLf & "PRESS OK to use a split tender, the customer will need to provide "
                            spc1 &= "an additional method of payment for the remaining balance of:  " & Format(DollarsAsked - DollarsApproved, pubDollarSign)
                            spc1 &= vbCrLf & vbCrLf & "PRESS CANCEL to use an entire new method of payment or to cancel the entire transaction."
                            Dim retval As DialogResult = MessageBox.Show(spc1, "Split Tender or Cancel Partial Approval?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                            ' OK keeps the approved part. The box is set to the approved amount,
                            ' locked and counted, and the click then stops at L3 so the cashier
                            ' can enter another tender for the rest.
                            If retval = Windows.Forms.DialogResult.OK Then
                                clsspassback = 4
                                wpcomment(Lcnt) = "   (ID=" & pubholdLastRefNum & ")"
                                If Lcnt = 2 Then
                                    pubHoldRefNums(13) = Str(DollarsApproved)
                                    pubHoldRefPosition(13) = CInt(TNumString)
                                Else
                                    pubHoldRefNums(Lcnt) = pubholdLastRefNum
                                    pubHoldRefPosition(Lcnt) = Lcnt
                                End If

                                PartialApprovalOn = 1
                                txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                                txttend.Focus()
                                txttend.Text = Str(DollarsApproved)
                                txttend.Focus()
                                txttend.ReadOnly = True
                                txttend.ForeColor = Color.Green
                                GetCardTotals(clssCardType, Lcnt, DollarsApproved)

                            Else
                                ' Cancel reverses the approved charge with ExpressLink(3) and the
                                ' approved amount for the debit slot, or ExpressLink(1) otherwise.
                                ' It then clears the reference and sets the box to 0.00 so a new
                                ' tender can be entered.
                                If Lcnt = 2 Then
                                    pubPassAmounttoCC = CStr(DollarsApproved)
                                    ExpressLink(3)
                                Else
                                    ExpressLink(1)
                                End If
                                pubholdLastRefNum = ""
                                txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                                txttend.Focus()
                                txttend.Text = "0.00"
                                txttend.Focus()
                            End If

                            ' Both answers end the click at L3; the sale is finished only by a
                            ' fresh click once the balance is covered.
                            GoTo L3
                    End Select
L1:
                Next
            End If

            '****************************************************************************************************************
            '                                                           MONERIS
            '***************************************************************************************************************
            If sys(16) = 2 Then
                retII = 0
                ret = 0

                ' Slot 2 is not among this branch's cases, so the debit slot is never sent here.
                For Lcnt = 2 To 12

                    del = 0
                    clsspassback = 0

                    If wptend(Lcnt) > 0 Then
                        Select Case Lcnt
                            Case 3, 4, 5, 6
                                del = 1
                            Case 7
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                            Case 8
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                            Case 9
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                            Case 10
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                            Case 11
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                            Case 12
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                        End Select
                    End If

                    txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))

                    If del = 1 And txttend.ReadOnly = False Then
                        del = 1
                    Else
                        del = 0
                    End If

                    ' Purchases go through the MWwebbrozer dialog, which reports in
                    ' pubStrPassResult; clearing it first keeps an old result from reading as
                    ' approved.
                    If del <> 0 And pubReturnFlag = 0 Then

                        pubStrPassResult = ""

                        pubPassAmounttoCC = CStr(wptend(Lcnt))
                        MWwebbrozer.ShowDialog()

                        Application.DoEvents()

                        ' Any result but "approved", compared case-insensitively, ends the click
                        ' at L3; slots approved earlier in this loop stay locked.
                        If LCase(pubStrPassResult) <> "approved" Then
                            MessageBox.Show("Result = " & pubStrPassResult, "Card Processing Result", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            PassBackFromFormByte = 0
                            GoTo L3
                        Else
                            wpcomment(Lcnt) = "   RefID=" & pubholdLastRefNum
                            pubHoldRefNums(Lcnt) = pubholdLastRefNum
                            pubHoldRefPosition(Lcnt) = Lcnt

                            txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                            txttend.ReadOnly = True
                            txttend.ForeColor = Color.Green

                            PartialApprovalOn = 1

                            If sys(56) > 0 Then
                                Usrans = "Result = " & pubStrPassResult & spc & spc & "Press OK to print Charge Slip."
                            Else
                                Usrans = "Result = " & pubStrPassResult & spc & spc & "Press OK to Continue."
                            End If

                            MessageBox.Show(Usrans, "Card Processing Result", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

                            PrintPayGuardSlip(0)

                            retII = 1

                        End If

                    ElseIf del <> 0 And pubReturnFlag <> 0 Then

                        Dim HoldRefID As String = ""

                        ' For a return the cashier types the reference ID of the original
                        ' purchase. A blank entry skips the refund and sets ret, so the virtual
                        ' terminal notice appears after the loop.
                        Dim UsrInput As String = InputBox("" & vbCrLf & vbCrLf & vbCrLf & _
                                "Enter the Reference ID from the " & wpwptend(Lcnt) & " Original Purchase: ", _
                        wpwptend(Lcnt) & "  " & Format(wptend(Lcnt), pubDollarSign) & " Return")

                        If UsrInput = "" Then
                            ret = 1
                        Else
                            PassBackFromFormByte = 0
                            pubPassAmounttoCC = CStr(wptend(Lcnt))
                            HoldRefID = UCase(Trim(UsrInput))
                            ' MWRefund signals failure by setting PassBackFromFormByte, cleared
                            ' just before, to 1, which also sets ret. The text in
                            ' PassBackFromFormString is shown whether or not the refund went
                            ' through.
                            MWwebbrozer.MWRefund(HoldRefID)
                            If PassBackFromFormByte = 1 Then
                                ret = 1
                            Else
                                wpcomment(Lcnt) = "   (REFID=" & pubholdLastRefNum & ")"
                                PrintPayGuardSlip(1)
                                pubholdLastRefNum = ""
                                retII = 1
                            End If
                            MessageBox.Show("" & vbCrLf & PassBackFromFormString & "", "Results of Return", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        End If

                    End If

                Next

                '*****************IF this was a Debit/Credit RETURN
                If ret = 1 Then
                    ret = 0

                    ' The return is still recorded after this notice; only the card refund is left
                    ' to be done separately.
                    MessageBox.Show("Return will be recorded.  If you need to process a credit card RETURN or VOID for this transaction, use the Virtural Terminal.", "Virtual Terminal", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

                End If

                ' The signature reminder shows once after the loop, and only when some card went
                ' through, sys(126) is nonzero and sys(107) is 0.
                If retII = 1 And sys(126) <> 0 Then
                    If sys(107) = 0 Then
                        MessageBox.Show("Remove the Charge Slip, then Press OK.", "Remind Customer to Sign Charge Slip", MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information)
                    End If
                End If

            End If  '(Moneris)

            ' sys(16) values 3 and 4 share this loop and differ only in calling PaylinkAssure or
            ' PayGuard; here slots 2 to 7 are always card tenders.
            If sys(16) = 3 Or sys(16) = 4 Then
                retII = 0
                For Lcnt = 2 To 12

                    del = 0
                    clsspassback = 0

                    If wptend(Lcnt) > 0 Then
                        Select Case Lcnt
                            Case 2, 3, 4, 5, 6, 7
                                del = 1    'credit or debit
                                If Lcnt = 2 Then
                                    DebitTrans = 1
                                Else
                                    DebitTrans = 0
                                End If
                            Case 8, 9, 10, 11, 12
                                del = 0
                                DebitTrans = 0
                                If sys(41 + Lcnt) = 1 Then
                                    del = 1
                                End If
                        End Select
                    End If

                    txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))

                    If del = 1 And txttend.ReadOnly = False Then
                        del = 1
                    Else
                        del = 0
                    End If

                    If del = 1 Then
                        If pubReturnFlag = 0 Then  'Its a Purchase
                            clsspassback = 0
                            pubPassAmounttoCC = CStr(wptend(Lcnt))
                            clssCardType = 0
                            If sys(16) = 3 Then
                                PaylinkAssure(0)
                            Else
                                PayGuard(0)
                            End If

                            ' Any result other than a full (2) or partial (4) approval clears the
                            ' reference and ends the click.
                            If clsspassback <> 2 And clsspassback <> 4 Then 'not a partial approval
                                pubholdLastRefNum = ""
                                GoTo L3
                            ElseIf clsspassback = 4 Then 'a partial approval
                                Dim spc1 As String = "This card received a PARTIAL APPROVAL.  You can VOID (Reverse) the charge to this card "
                                spc1 &= "or continue by using a split tender with another card, cash, etc. for the remaining balance."
                                spc1 &= vbCrLf & vbCrLf & "PRESS OK to use a split tender, the customer will need to provide "
                                ' Here the balance is taken from the slot amount, e.g. 80 entered
                                ' and 50 approved shows 30.
                                spc1 &= "an additional method of payment for the remaining balance of:  " & Format(wptend(Lcnt) - DollarsApproved, pubDollarSign)
                                spc1 &= vbCrLf & vbCrLf & "PRESS CANCEL to use an entire new method of payment or to cancel the entire transaction."

                                Dim retval As DialogResult = MessageBox.Show(spc1, "Split Tender or Cancel Partial Approval?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                                If retval = Windows.Forms.DialogResult.OK Then
                                    PartialApprovalOn = 1
                                    wpcomment(Lcnt) = "  ID=" & pubholdLastRefNum
                                    ' The debit slot also keeps the approved amount as text in
                                    ' position 13, next to its reference in position 2.
                                    If Lcnt = 2 Then
                                        pubHoldRefNums(13) = CStr(DollarsApproved)
                                    End If
                                    pubHoldRefNums(Lcnt) = pubholdLastRefNum
                                    pubHoldRefPosition(Lcnt) = Lcnt
                                    txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                                    txttend.Focus()
                                    txttend.Text = Str(DollarsApproved)
                                    txttend.Focus()
                                    txttend.ReadOnly = True
                                    txttend.ForeColor = Color.Green
                                    GetCardTotals(clssCardType, Lcnt, DollarsApproved)

                                Else

                                    ' The reversal is for the amount approved, not the amount asked.
                                    pubPassAmounttoCC = CStr(DollarsApproved)
                                    ' DebitTrans, set for this slot above, picks the reversal
                                    ' mode: 1 for the debit slot, 2 for the others.
                                    If DebitTrans = 1 Then
                                        If sys(16) = 3 Then
                                            PaylinkAssure(1)
                                        Else
                                            PayGuard(1)
                                        End If
                                    Else
                                        If sys(16) = 3 Then
                                            PaylinkAssure(2)
                                        Else
                                            PayGuard(2)
                                        End If
                                    End If

                                    pubholdLastRefNum = ""
                                    txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                                    txttend.Focus()
                                    txttend.Text = "0.00"
                                    txttend.Focus()
                                End If

                                ' Either answer ends the click here, so the partial path never
                                ' reaches the GetCardTotals call below.
                                GoTo L3

                            ElseIf clsspassback = 2 Then
                                wpcomment(Lcnt) = "  ID=" & pubholdLastRefNum
                                If Lcnt = 2 Then
                                    pubHoldRefNums(13) = CStr(wptend(Lcnt))
                                End If
                                pubHoldRefNums(Lcnt) = pubholdLastRefNum
                                pubHoldRefPosition(Lcnt) = Lcnt

                                txttend = GetControlByName(Me.GroupBox1, "txttend" & CStr(Lcnt))
                                txttend.ReadOnly = True
                                txttend.ForeColor = Color.Green
                                PartialApprovalOn = 1
                                retII = 1
                            End If
                            ' Reached only after a full approval. The totals use DollarsApproved
                            ' as the processing call left it, not the amount typed.
                            GetCardTotals(clssCardType, Lcnt, DollarsApproved)

                        Else
                            'It is a Return
                            If Lcnt = 2 Then
                                ' A debit return first looks up a reference ID. If it is empty,
                                ' the cashier can stop, or carry on and record the return without
                                ' the card refund.
                                DebitTrans = 1
                                pubHoldRefNums(2) = PaylinkGetRefID()
                                If pubHoldRefNums(2) = "" Then
                                    Dim rtnS As String = "A return was not processed on this Debit Card "
                                    rtnS &= "and will need to be processed separately." & vbCrLf & vbCrLf
                                    rtnS &= "Do you want to continue to record this return transaction?"
                                    If MessageBox.Show(rtnS, "Record Return Transaction?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then

                                        GoTo L3
                                    End If
                                End If
                            End If

                            ' clsspassback is cleared before the mode 1 call, so a 0 afterwards
                            ' means no return went through on the card.
                            clsspassback = 0
                            pubPassAmounttoCC = CStr(wptend(Lcnt))

                            If sys(16) = 3 Then
                                PaylinkAssure(1)
                            Else
                                PayGuard(1)
                            End If

                            If clsspassback = 0 Then
                                Dim rtnS As String = "A return was not processed on this Charge Card "
                                rtnS &= "and will need to be processed separately." & vbCrLf & vbCrLf
                                rtnS &= "Do you want to continue to record this return transaction?"
                                If MessageBox.Show(rtnS, "Record Return Transaction?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then

                                    GoTo L3
                                End If

                            End If

                        End If

                    End If

                Next

                ' After the loop, sys(16) = 3 shows the signature reminder like the other paths,
                ' while 4 pauses before the receipt when sys(58) is 1.
                If sys(16) = 3 Then
                    If retII = 1 And sys(126) <> 0 Then
                        If sys(107) = 0 Then
                            MessageBox.Show("Remove the Charge Slip, then Press OK.", "Remind Customer to Sign Charge Slip", MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information)
                        End If
                    End If
                ElseIf sys(16) = 4 Then
                    If retII = 1 And sys(58) = 1 Then
                        MessageBox.Show("Press OK to Print Receipt", "Pause Between Slip and Receipt", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    End If
                End If

            End If

        End If

        Cursor.Current = Cursors.WaitCursor

        ' The drawer opens and print40 runs before the transaction is written, so neither depends
        ' on the recording result.
        OpenDrawer()

        print40()


        '**********************************FILE The TRANS, record any CC't
        If (sys(16) = 1 Or sys(16) = 4) And pubReturnFlag = 0 And TurnOffCardProcessingToolStripMenuItem.Checked = False Then
            ' For sys(16) 1 or 4 purchases, card slots 3 to 7 are replaced by the class card total
            ' fields before setWPs runs; other paths keep the amounts as entered.
            wptend(3) = clssVisaTotal
            wptend(4) = clssMCTotal
            wptend(5) = clssAmexTotal
            wptend(6) = clssDISCTotal
            wptend(7) = clssOtherCCTotal
            setWPs()
        End If

        ' Voids and returns both go through ControlReturning; only a plain purchase uses
        ' ControlRecording below.
        If pubReturnFlag = 0 And pubVoidFlag = 0 Then
            ControlRecording()
        Else
            ControlReturning()
        End If

        ' With more than one screen and the customer display not turned off, MM shows the amount
        ' tendered and the change.
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then

            MM.Label1.Text = pubMonitorWords(6) & "  " & Format(pubTendered, pubDollarSign)
            MM.Label2.Text = pubMonitorWords(7) & "  " & Format(pubChange, pubDollarSign)
            MM.Label1.Visible = True
            MM.Label2.Visible = True

        End If

        ' A receipt is emailed only for an identified customer with an address. Without a
        ' connection the notice shows unless sys(36) is set, and the sale completes anyway.
        If pubCustIDed = 1 And pubEmailOutAddress <> "" Then
            If IsConnectionAvailable() = False Then
                If sys(36) = 0 Then
                    MessageBox.Show("Internet Connection is Not available.  Click OK to continue.", "Cannot Email Receipt", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            Else
                PutImage(0)
                Application.DoEvents()
                sendEmail(0)
                Application.DoEvents()
            End If
        End If

        If MainCR.ToolStripMenuItem36.Checked = True Then
            MainCR.Timer3.Enabled = True
            MainCR.Timer3.Start()
        End If

        ' PassBackFromFormByte is 1 after a failed recording, which keeps the recorded-transaction
        ' dialog from showing.
        If PassBackFromFormByte = 0 Then
            Trecorded.ShowDialog()
            Trecorded.Dispose()
        End If

        Cursor.Current = Cursors.Default
        ' classFormNormalExit is set before Me.Close so the close is marked as a finished tender.
        classFormNormalExit = 1

        Me.Close()
        Exit Sub

L3:
        ' Err.Number is 0 when a validation branch jumped here, so the error box appears only for
        ' runtime errors.
        If Err.Number <> 0 Then MessageBox.Show(Err.Description & " (In sub Button1_Click)", "BriraRo Error Message")
        Cursor.Current = Cursors.Default
        ' Lowering both flags lets the cashier correct the tenders and click again; slots already
        ' approved stay read-only and are skipped.
        clssNoDoubleEntry = 0
        txttend0.Focus()
        clssSTOPduplicateTrns = 0
        If MainCR.ToolStripMenuItem36.Checked = True Then
            MainCR.Timer3.Enabled = True
            MainCR.Timer3.Start()
        End If

    End Sub
#End Region

#Region "Control Record Transaction"
    ''' <summary>
    ''' Writes a completed purchase. Payment lines are totalled first, then every table write shares
    ''' one ReadCommitted transaction. It is committed only if no step set clssRollitBack and
    ''' TfileBinary left PassBackFromFormByte at 0.
    ''' </summary>
    Private Sub ControlRecording()

        Dim InTransPaymentTotal As Decimal = 0

        File40()

        ' pubPaymentAtReg is rebuilt from zero on each call by summing the type 2 lines.
        pubPaymentAtReg = 0

        Dim nowlines As Integer

        For nowlines = 1 To LinesInTrans
            If wpType(nowlines) = 2 Then
                pubPaymentInTrans = 1
                InTransPaymentTotal = wpPrice(nowlines) * wpQuantity(nowlines)
                ' Each line is rounded on its own, away from zero, before it is added; e.g. price
                ' 10.125 at quantity 1 with pubdecimals 2 adds 10.13.
                InTransPaymentTotal = Math.Round(InTransPaymentTotal, pubdecimals, MidpointRounding.AwayFromZero)
                pubPaymentAtReg = pubPaymentAtReg + InTransPaymentTotal
            End If
        Next

        ' SalesTotalsCalc runs once the payment total is known and before the connection opens.
        SalesTotalsCalc()

        clssconn.Open()
        clssTransaction = clssconn.BeginTransaction(IsolationLevel.ReadCommitted)
        ' clssRollitBack is reset so only a failure during this call can force the rollback; each
        ' write below is followed by a check that jumps to L1.
        clssRollitBack = 0

        GetAndPutSalesTotals()

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        PutDrawersNetTender()

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        PutCustomerTender()

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        ' The account write happens only for a positive customer account tender, and the payment
        ' write only when pubPaymentInTrans is 1.
        If wptend(8) > 0 Then

            PutAR()

            If clssRollitBack <> 0 Then
                GoTo L1
            End If

        End If
        If pubPaymentInTrans = 1 Then

            PutPayment()

            If clssRollitBack <> 0 Then
                GoTo L1
            End If

        End If

        GetandPutProducts()

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        PutEmployee()

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        ' The tax write runs only when telltaxX is 1; the check after it sits outside the If, so
        ' it runs even when the write is skipped.
        If telltaxX = 1 Then
            PutTaxX()
        End If

        If clssRollitBack <> 0 Then
            GoTo L1
        End If

        pubInternationalTnum = pubTNumInteger

        ' PassBackFromFormByte is cleared so a nonzero value after TfileBinary(1) can only come
        ' from that call; nonzero rolls back everything written above.
        PassBackFromFormByte = 0
        TfileBinary(1)

        If PassBackFromFormByte <> 0 Then
            GoTo L1
        End If

        clssTransaction.Commit()
        clssconn.Close()

        ' These calls come after the commit, so their outcome cannot undo the committed writes;
        ' PutProductHistory is skipped if clssRollitBack became nonzero after the commit.
        PutTransLog()
        If clssRollitBack = 0 Then
            PutProductHistory()
        End If

        PutPastTransInfo("")

        ' 0 tells Button1_Click that the write succeeded, so it shows the recorded dialog.
        PassBackFromFormByte = 0
        Exit Sub

L1:
        ' Rolling back undoes every write made in this call. PassBackFromFormByte 1 then keeps the
        ' recorded dialog from showing, and PutTransLogNotUseorError(2) logs the transaction.
        clssTransaction.Rollback()
        PassBackFromFormByte = 1
        clssconn.Close()

        MessageBox.Show("An error has prevented this transaction from being properly recorded.", "BriraRo Error Message", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)

        PutTransLogNotUseorError(2)

    End Sub
#End Region


End Class
