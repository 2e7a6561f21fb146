' Records a return or void in the database and drives the tender screen's thirteen amount boxes.
' ControlReturning first sums the payment lines, then runs a chain of write routines inside one
' SQLite transaction, checking clssRollitBack after each so the first failure rolls everything
' back. The remaining routines lay out the label and box pairs in two columns and fill a chosen
' row with the amount still owed. They keep the boxes' text in step with the wptend array.
Imports System.Data.SQLite

Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    Sub ControlReturning()
        Dim L As Byte = 0
        Dim TenderRetLoc As Decimal = 0
        ' File40 runs before the payment lines are summed, and only when pubReturnFlag is set.
        If pubReturnFlag <> 0 Then File40()

        pubPaymentAtReg = 0
        For L = 1 To LinesInTrans
            If wpType(L) = 2 Then
                pubPaymentInTrans = 1
                TenderRetLoc = wpPrice(L) * wpQuantity(L)
                ' Each line is rounded before it is added, so the total is a sum of rounded lines.
                ' For example, price 1.005 and quantity 1 with pubdecimals 2 gives 1.01, because
                ' AwayFromZero rounds the midpoint up.
                TenderRetLoc = Math.Round(TenderRetLoc, pubdecimals, MidpointRounding.AwayFromZero)
                pubPaymentAtReg += TenderRetLoc
            End If
        Next '(now I have DrawersNetTender)
        SalesTotalsCalcReturn()
        clssconn.Open() 'BEGIN TRANSACTION
        ' From here, a nonzero clssRollitBack after any step jumps to the rollback label, and
        ' every later write is skipped.
        clssTransaction = clssconn.BeginTransaction(IsolationLevel.ReadCommitted)
        clssRollitBack = 0

        GetAndPutSalesTotals()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        PutDrawersNetTender()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        PutCustomerTender()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        If wptend(8) > 0 Then PutAR()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        PutProductsIfMissing()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        GetandPutProducts()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        PutEmployee()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError
        If telltaxX = 1 Then PutTaxX()
        If clssRollitBack <> 0 Then GoTo cancelThisBecauseAnError

        ' PutTransLog and PutProductHistory run after the commit and close, outside the
        ' transaction. Product history is written only if clssRollitBack is still zero afterwards.
        clssTransaction.Commit()
        clssconn.Close()
        PutTransLog()
        If clssRollitBack = 0 Then PutProductHistory()

        ' PubBinaryLocation is set to -1 for a return or -2 for a void before PutPastTransInfo
        ' runs.
        If pubReturnFlag = 1 Then
            PubBinaryLocation = -1
        ElseIf pubVoidFlag = 1 Then
            PubBinaryLocation = -2
        End If

        PutPastTransInfo("")
        PassBackFromFormByte = 0
        ' The card-return prompt appears only when all three conditions hold.
        If sys(16) = 1 And TellMeitsaCCReturn = 1 And pubReturnFlag <> 0 Then
            If MsgBox("Do you want to also process a Return to the Credit/Debit Card?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Process a Card Return?") = MsgBoxResult.Yes Then ExpressLink(2)
        End If
        Exit Sub

' The error path sets PassBackFromFormByte to 1 instead of 0 and logs with code 2 after the
' rollback.
cancelThisBecauseAnError:
        clssTransaction.Rollback() 'ROLLBACK TRANSACTION
        PassBackFromFormByte = 1
        clssconn.Close()
        MessageBox.Show("The previous error has prevented this return from being properly recorded.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        PutTransLogNotUseorError(2)
    End Sub

    Private Sub WriteAllTendTxtBoxes()
        GroupBox1.Height = 279
        GroupBox1.Width = 479
        GroupBox1.Left = 22
        GroupBox1.Top = 82
        Dim iv As Integer = 0
        ' Rows 0–6 form the left column and rows 7–12 the right one, each spaced 34 pixels apart
        ' from a top of 20. For example, row 9 gets Top 20+2*34=88.
        Do While iv <= 6
            lbltend = GetControlByName(GroupBox1, "lbltend" & CStr(iv))
            lbltend.Top = 20 + iv * 34
            lbltend.Left = 10
            iv = iv + 1
        Loop
        iv = 7
        Do While iv <= 12
            lbltend = GetControlByName(GroupBox1, "lbltend" & CStr(iv))
            lbltend.Top = 20 + (iv - 7) * 34
            lbltend.Left = 220
            iv = iv + 1
        Loop

        iv = 0
        Do While iv <= 6
            txttend = GetControlByName(GroupBox1, "txttend" & CStr(iv))
            txttend.Top = 20 + iv * 34
            ' Every box in a column is offset by the width of that column's first label.
            txttend.Left = 10 + lbltend0.Width + 2
            txttend.Text = Format(CDec(wptend(iv)), pubDollarSign)
            iv = iv + 1
        Loop
        iv = 7
        Do While iv <= 12
            txttend = GetControlByName(GroupBox1, "txttend" & CStr(iv))
            txttend.Top = 20 + (iv - 7) * 34
            txttend.Left = 220 + lbltend7.Width + 2
            txttend.Text = Format(CDec(wptend(iv)), pubDollarSign)
            iv = iv + 1
        Loop

        ' lbltend and txttend still hold row 12's controls from the last loops, so Label4 and
        ' Label11 line up under the right column.
        Label4.Left = txttend.Right - (Label4.Width - 1)
        Label4.Top = lbltend.Bottom + 8
        Label11.Left = txttend.Right - (Label11.Width - 1)
        Label11.Top = Label4.Bottom + 4

        lbltend9.Text = wpwptend(9)
        lbltend10.Text = wpwptend(10)
        lbltend11.Text = wpwptend(11)
        lbltend12.Text = wpwptend(12)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The selected row is set so that the total tendered equals subtotal plus tax. With a
        ' total of 50 and 20 in the other rows, the row becomes 30. If the other rows already
        ' exceed the total, it beeps and nothing changes.
        If (pubTendered - wptend(clssWhichRow)) > (pubSubTotal + pubTotalAllTax) Then
            Beep()
            Exit Sub
        End If
        wptend(clssWhichRow) = pubSubTotal + pubTotalAllTax - (pubTendered - wptend(clssWhichRow))
        txttend = GetControlByName(GroupBox1, "txttend" & CStr(clssWhichRow))
        txttend.Text = Format(CDec(wptend(clssWhichRow)), pubDollarSign)
        recalcONEtender(clssWhichRow)
    End Sub

    Private Sub ToolStripButtonF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonF3.Click
        ' This shortcut is refused while a partial approval is active.
        If PartialApprovalOn <> 0 Then Beep() : Exit Sub
        ZeroAllBoxes()
        wptend(0) = pubSubTotal + pubTotalAllTax
        recalcALLTender()
        clssWhichRow = 0
        txttend = GetControlByName(GroupBox1, "txttend" & CStr(clssWhichRow))
        txttend.Text = Format(CDec(wptend(0)), pubDollarSign)
        txttend0.Focus()
        ' DoEvents lets the focus and text show before Button1_Click may complete the tender
        ' automatically when sys(9) is 1.
        Application.DoEvents()
        If sys(9) = 1 Then
            Button1_Click(sender, New System.EventArgs) 'THEN CAUSE IT
            Exit Sub
        End If
        txttend0.Focus()
    End Sub

    Private Sub ToolStripButtonF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonF4.Click
        ' This works the same as the F3 handler, but puts the whole amount in row 1.
        If PartialApprovalOn <> 0 Then Beep() : Exit Sub
        ZeroAllBoxes()
        wptend(1) = pubSubTotal + pubTotalAllTax
        recalcALLTender()
        clssWhichRow = 1
        txttend = GetControlByName(GroupBox1, "txttend" & CStr(clssWhichRow))
        txttend.Text = Format(CDec(wptend(1)), pubDollarSign)
        txttend1.Focus()
        Application.DoEvents()
        If sys(9) = 1 Then
            Button1_Click(sender, New System.EventArgs) 'THEN CAUSE IT
            Exit Sub
        End If
        txttend1.Focus()
    End Sub

    Private Sub ZeroAllBoxes()
        ' After ClearTenderTotals, all 13 boxes are rewritten from wptend, so the screen matches
        ' the array.
        ClearTenderTotals()
        For iv As Integer = 0 To 12
            txttend = GetControlByName(GroupBox1, "txttend" & CStr(iv))
            txttend.Text = Format(wptend(iv), pubDollarSign)
        Next
    End Sub
End Class
