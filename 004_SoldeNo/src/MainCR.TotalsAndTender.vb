' Keeps the sale lines, totals and tender flow in step on this form. Each sale line lives at the
' same 1-based index across the parallel wp arrays, and DataGridView1 row index-1 mirrors it.
' Switchem swaps two adjacent indexes and repaints both rows. upDateTotal rebuilds or extends the
' subtotal, taxable, exempt and tax totals held in shared pub variables, then writes them to the
' labels. The toolbar handlers gate clearing and tendering behind pwtest checks and customer
' identification, show a modal form, and act on the value it leaves in PassBackFromFormByte, which
' each handler zeroes before showing its form.
Imports System.Data.SqlClient

Imports System.Drawing.Printing

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A full recalculation in upDateTotal resets this to 0, and upDateTotal sets it to 1 whenever
    ''' a positive taxable total at or below its minimum is cleared.
    ''' </summary>
    Private a As Integer

    ''' <summary>
    ''' Swaps the sale line at OnLine with its neighbour across every parallel wp array, then
    ''' repaints both grid rows. The neighbour is the next line when whichway is 0 and the previous
    ''' line otherwise. The neighbour index must be a valid line, from 1 to LinesInTrans. OnLine
    ''' itself is not changed here.
    ''' </summary>
    Private Sub Switchem(ByVal whichway As Byte)
        Dim TransDept As Byte
        Dim TransDes As String
        Dim transDes2 As String
        Dim transPriceQty As Decimal
        Dim transPrice As Decimal
        Dim TransTaxEx As Byte
        Dim TransProdNum As String
        Dim TransOPrice As Decimal
        Dim TransQtyDisc As Decimal
        Dim TransPromoDisc As Decimal
        Dim TransGiftDiscount As Decimal
        Dim TransPNumSerial As String
        Dim TransPriceCode As Byte
        Dim TransType As Byte
        Dim TransUnit As String
        Dim Howmuch As Decimal

        Dim lineA As Integer
        Dim lineB As Integer
        If whichway = 0 Then
            lineA = OnLine
            lineB = OnLine + 1
        Else
            lineA = OnLine
            lineB = OnLine - 1
        End If

        ' Every field of lineA is saved to locals first, so lineA can be overwritten from lineB
        ' and the saved values then written into lineB. A new per-line array must be added to all
        ' three blocks, or lines will swap only in part.
        TransProdNum = wpProductNum(lineA)
        TransDes = wpDes(lineA)
        transPrice = wpPrice(lineA)
        transPriceQty = wpQuantity(lineA)
        TransTaxEx = wpSTax(lineA)
        TransUnit = wpunit(lineA)
        TransPriceCode = wpPriceCode(lineA)
        TransType = wpType(lineA)
        transDes2 = wpDes2(lineA)
        TransDept = wpDept(lineA)
        TransOPrice = wpOriginalPrice(lineA)
        TransQtyDisc = wpQTYDiscount(lineA)
        TransPromoDisc = wpPromoDiscount(lineA)
        TransGiftDiscount = wpTransDiscount(lineA)
        TransPNumSerial = wpSerialNum(lineA)

        wpProductNum(lineA) = wpProductNum(lineB)
        wpDes(lineA) = wpDes(lineB)
        wpPrice(lineA) = wpPrice(lineB)
        wpQuantity(lineA) = wpQuantity(lineB)
        wpSTax(lineA) = wpSTax(lineB)
        wpunit(lineA) = wpunit(lineB)
        wpPriceCode(lineA) = wpPriceCode(lineB)
        wpType(lineA) = wpType(lineB)
        wpDes2(lineA) = wpDes2(lineB)
        wpDept(lineA) = wpDept(lineB)
        wpOriginalPrice(lineA) = wpOriginalPrice(lineB)
        wpQTYDiscount(lineA) = wpQTYDiscount(lineB)
        wpPromoDiscount(lineA) = wpPromoDiscount(lineB)
        wpTransDiscount(lineA) = wpTransDiscount(lineB)
        wpSerialNum(lineA) = wpSerialNum(lineB)

        wpProductNum(lineB) = TransProdNum
        wpDes(lineB) = TransDes
        wpPrice(lineB) = transPrice
        wpQuantity(lineB) = transPriceQty
        wpSTax(lineB) = TransTaxEx
        wpunit(lineB) = TransUnit
        wpPriceCode(lineB) = TransPriceCode
        wpType(lineB) = TransType
        wpDes2(lineB) = transDes2
        wpDept(lineB) = TransDept
        wpOriginalPrice(lineB) = TransOPrice
        wpQTYDiscount(lineB) = TransQtyDisc
        wpPromoDiscount(lineB) = TransPromoDisc
        wpTransDiscount(lineB) = TransGiftDiscount
        wpSerialNum(lineB) = TransPNumSerial


        Howmuch = 0

        ' The line amount is recomputed with the same away-from-zero rounding upDateTotal uses.
        ' For example, 3 at 1.335 with pubdecimals 2 gives 4.005, shown as 4.01. Grid rows are
        ' 0-based, hence lineA - 1, while the wp arrays start at 1.
        Howmuch = wpQuantity(lineA) * wpPrice(lineA)
        Howmuch = Math.Round(Howmuch, pubdecimals, MidpointRounding.AwayFromZero)
        DataGridView1.Rows(lineA - 1).Cells(1).Value = wpProductNum(lineA)
        DataGridView1.Rows(lineA - 1).Cells(2).Value = wpDes(lineA)
        DataGridView1.Rows(lineA - 1).Cells(3).Value = Format(wpQuantity(lineA), qFormat)
        DataGridView1.Rows(lineA - 1).Cells(4).Value = Format(wpPrice(lineA), pubDollarSign)
        DataGridView1.Rows(lineA - 1).Cells(5).Value = Format(Howmuch, pubDollarSign)

        ' The second grid gets only description, quantity and amount, under the same three
        ' conditions that guard its labels in upDateTotal. Its row indexes match those of
        ' DataGridView1.
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows(lineA - 1).Cells(0).Value = wpDes(lineA)
            MM.dgv1.Rows(lineA - 1).Cells(1).Value = Format(wpQuantity(lineA), qFormat)
            MM.dgv1.Rows(lineA - 1).Cells(2).Value = Format(Howmuch, pubDollarSign)
        End If

        ' Howmuch is reused, so lineB's amount is computed only after lineA's rows have been
        ' written.
        Howmuch = wpQuantity(lineB) * wpPrice(lineB)
        Howmuch = Math.Round(Howmuch, pubdecimals, MidpointRounding.AwayFromZero)
        DataGridView1.Rows(lineB - 1).Cells(1).Value = wpProductNum(lineB)
        DataGridView1.Rows(lineB - 1).Cells(2).Value = wpDes(lineB)
        DataGridView1.Rows(lineB - 1).Cells(3).Value = Format(wpQuantity(lineB), qFormat)
        DataGridView1.Rows(lineB - 1).Cells(4).Value = Format(wpPrice(lineB), pubDollarSign)
        DataGridView1.Rows(lineB - 1).Cells(5).Value = Format(Howmuch, pubDollarSign)
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows(lineB - 1).Cells(0).Value = wpDes(lineB)
            MM.dgv1.Rows(lineB - 1).Cells(1).Value = Format(wpQuantity(lineB), qFormat)
            MM.dgv1.Rows(lineB - 1).Cells(2).Value = Format(Howmuch, pubDollarSign)
        End If
        ' OnLine is unchanged, so the highlight stays on the same row position while the item
        ' shown there changes.
        Call HighlightLine()
    End Sub


    ''' <summary>
    ''' Recalculates the transaction totals held in the pub variables. With AllorOne 0, or when the
    ''' sale has one line, every total is zeroed and all lines are summed again. Any other value
    ''' adds only the last line to the running totals, which is right only if that line was just
    ''' appended and the totals already cover the earlier lines. Values of 98 or more compute
    ''' everything but leave the labels untouched.
    ''' </summary>
    Public Sub upDateTotal(ByVal AllorOne As Byte)
        Dim lng2 As Long
        Dim LoopFrom As Integer
        Dim Grabbie As Decimal
        Dim i As Integer
        Dim AddThis As Decimal
        Dim RoundUp As Decimal
        Dim SubThis As Decimal

        AddThis = 0

        If AllorOne = 0 Or LinesInTrans = 1 Then
            pubSubTotal = 0
            pubTotalAllTax = 0
            pubReturnTotal = 0
            LoopFrom = 1
            pubTotalTax1 = 0
            pubTotalTax2 = 0
            pubTotalTax3 = 0
            pubTotalTaxable1 = 0
            pubTotalTaxable2 = 0
            pubTotalTaxable3 = 0
            pubTotalTaxexempt1 = 0
            pubTotalTaxexempt2 = 0
            pubTotalTaxexempt3 = 0

            ' a is reset only on a full pass, so an incremental call keeps a 1 set by an earlier
            ' minimum-tax check.
            a = 0

        Else
            LoopFrom = LinesInTrans
        End If

        For i = LoopFrom To LinesInTrans

            If sys(85) = 2 Then
                pubSubTotal = pubSubTotal + pubTotalAllTax
            End If


            ' Each line is rounded before it is added, so the subtotal is a sum of rounded line
            ' amounts rather than a rounded sum.
            AddThis = Math.Round(wpQuantity(i) * wpPrice(i), pubdecimals, MidpointRounding.AwayFromZero)

            pubSubTotal = pubSubTotal + AddThis


            ' Negative amounts count toward pubReturnTotal unless the line's type is 2, the type
            ' the tender handler treats as a payment on account.
            If AddThis < 0 Then
                If wpType(i) = 2 Then

                Else
                    pubReturnTotal = pubReturnTotal + AddThis
                End If
            End If


            ' wpSTax chooses which taxable buckets receive the amount: 1 to 3 name one bucket, 4
            ' to 7 name pairs or all three. Code 8 adds to the exempt bucket of each rate above
            ' zero, but only while no exemption flag is set and sys(85) is not 2. Any other code
            ' adds to no bucket, though the amount still counts in the subtotal.
            Select Case (wpSTax(i))
                Case 1
                    pubTotalTaxable1 = pubTotalTaxable1 + AddThis
                Case 2
                    pubTotalTaxable2 = pubTotalTaxable2 + AddThis
                Case 3
                    pubTotalTaxable3 = pubTotalTaxable3 + AddThis
                Case 4
                    pubTotalTaxable1 = pubTotalTaxable1 + AddThis
                    pubTotalTaxable2 = pubTotalTaxable2 + AddThis
                Case 5
                    pubTotalTaxable1 = pubTotalTaxable1 + AddThis
                    pubTotalTaxable3 = pubTotalTaxable3 + AddThis
                Case 6
                    pubTotalTaxable2 = pubTotalTaxable2 + AddThis
                    pubTotalTaxable3 = pubTotalTaxable3 + AddThis
                Case 7
                    pubTotalTaxable1 = pubTotalTaxable1 + AddThis
                    pubTotalTaxable2 = pubTotalTaxable2 + AddThis
                    pubTotalTaxable3 = pubTotalTaxable3 + AddThis
                Case 8
                    If pubTaxExemptFlag = 0 Then
                        If sys(85) <> 2 Then
                            If pubTax1Rate > 0 Then
                                pubTotalTaxexempt1 = pubTotalTaxexempt1 + AddThis
                                If pubTax2Rate > 0 Then pubTotalTaxexempt2 = pubTotalTaxexempt2 + AddThis
                                If pubTax3Rate > 0 Then pubTotalTaxexempt3 = pubTotalTaxexempt3 + AddThis
                            End If
                        End If
                    End If

            End Select
        Next i

        If sys(85) <> 2 Then
            ' pubNoTaxFlag zeroes taxable buckets using the same layout as wpSTax: 1 clears all
            ' three, 2 to 4 clear a single bucket, and 5 to 7 clear a pair.
            If pubNoTaxFlag <> 0 Then
                Select Case pubNoTaxFlag
                    Case 1
                        pubTotalTaxable1 = 0
                        pubTotalTaxable2 = 0
                        pubTotalTaxable3 = 0
                    Case 2
                        pubTotalTaxable1 = 0
                    Case 3
                        pubTotalTaxable2 = 0
                    Case 4
                        pubTotalTaxable3 = 0
                    Case 5
                        pubTotalTaxable1 = 0
                        pubTotalTaxable2 = 0
                    Case 6
                        pubTotalTaxable1 = 0
                        pubTotalTaxable3 = 0
                    Case 7
                        pubTotalTaxable2 = 0
                        pubTotalTaxable3 = 0
                End Select
            End If
            ' pubTaxExemptFlag uses the same layout but moves each chosen taxable total into its
            ' exempt total instead of discarding it. The exempt totals are replaced rather than
            ' added to. The loop adds no code 8 amounts while this flag is set.
            If pubTaxExemptFlag <> 0 Then

                Select Case pubTaxExemptFlag
                    Case 1
                        pubTotalTaxexempt1 = pubTotalTaxable1
                        pubTotalTaxexempt2 = pubTotalTaxable2
                        pubTotalTaxexempt3 = pubTotalTaxable3
                        pubTotalTaxable1 = 0
                        pubTotalTaxable2 = 0
                        pubTotalTaxable3 = 0
                    Case 2
                        pubTotalTaxexempt1 = pubTotalTaxable1
                        pubTotalTaxable1 = 0
                    Case 3
                        pubTotalTaxexempt2 = pubTotalTaxable2
                        pubTotalTaxable2 = 0
                    Case 4
                        pubTotalTaxexempt3 = pubTotalTaxable3
                        pubTotalTaxable3 = 0
                    Case 5
                        pubTotalTaxexempt1 = pubTotalTaxable1
                        pubTotalTaxexempt2 = pubTotalTaxable2
                        pubTotalTaxable1 = 0
                        pubTotalTaxable2 = 0
                    Case 6
                        pubTotalTaxexempt1 = pubTotalTaxable1
                        pubTotalTaxexempt3 = pubTotalTaxable3
                        pubTotalTaxable1 = 0
                        pubTotalTaxable3 = 0
                    Case 7
                        pubTotalTaxexempt2 = pubTotalTaxable2
                        pubTotalTaxexempt3 = pubTotalTaxable3
                        pubTotalTaxable2 = 0
                        pubTotalTaxable3 = 0
                    Case 8

                End Select
            End If

            If pubTax1Rate > 0 Then


                ' Fix truncates toward zero, so a negative taxable total needs negative offsets to
                ' round symmetrically. At 7 percent, -10.37 gives -72.59; adding -0.5 gives
                ' -73.09, which truncates to -73, or -0.73.
                If pubTotalTaxable1 < 0 Then
                    RoundUp = -0.99D
                    SubThis = -0.5D
                Else
                    RoundUp = 0.99D
                    SubThis = 0.5D
                End If

                ' The rate is a percentage, so taxable * rate is in cents. For 10.37 at 7 that is
                ' 72.59. Case 1 adds 0.99 and truncates to 73, giving 0.73. Case 2 truncates to
                ' 72, giving 0.72. Case 0 adds 0.5 first, so a fraction of .5 or more moves up:
                ' 72.59 becomes 0.73, but 72.49 stays 0.72.
                Select Case pubTax1Round
                    Case 1
                        pubTotalTax1 = pubTotalTaxable1 * pubTax1Rate
                        pubTotalTax1 = pubTotalTax1 + RoundUp
                        ' lng2 holds whole cents, so dividing by 100 gives the tax in currency
                        ' units. A pubTax1Round other than 0, 1 or 2 leaves pubTotalTax1 at its
                        ' earlier value.
                        lng2 = CInt(Fix(pubTotalTax1))
                        pubTotalTax1 = CDec(lng2) / 100


                    Case 2
                        pubTotalTax1 = pubTotalTaxable1 * pubTax1Rate
                        lng2 = CInt(Fix(pubTotalTax1))
                        pubTotalTax1 = CDec(lng2) / 100
                    Case 0
                        pubTotalTax1 = pubTotalTaxable1 * pubTax1Rate
                        pubTotalTax1 = pubTotalTax1 + SubThis
                        lng2 = CInt(Fix(pubTotalTax1))
                        pubTotalTax1 = CDec(lng2) / 100
                End Select
            End If

            If pubTax2Rate > 0 Then
                ' With pubTax2Apply 1, tax 2 is also charged on tax 1. A taxable2 of 10.00 with a
                ' tax 1 of 0.70 becomes 10.70, or 0.75 at 7 percent with rounding 0 (74.90 plus
                ' 0.5 truncates to 75). A manual tax 1 replaces the computed one first. A zero
                ' taxable2 stays zero, so tax 1 alone does not create tax 2.
                If pubTax2Apply = 1 Then
                    If pubManualTax1 <> 0 Then pubTotalTax1 = pubManualTax1
                    If pubTotalTaxable2 <> 0 Then pubTotalTaxable2 = pubTotalTaxable2 + pubTotalTax1
                End If
                If pubTotalTaxable2 < 0 Then
                    RoundUp = -0.99D
                    SubThis = -0.5D
                Else
                    RoundUp = 0.99D
                    SubThis = 0.5D
                End If
                Select Case pubTax2Round
                    Case 1
                        pubTotalTax2 = pubTotalTaxable2 * pubTax2Rate
                        pubTotalTax2 = pubTotalTax2 + RoundUp
                        lng2 = CInt(Fix(pubTotalTax2))
                        pubTotalTax2 = CDec(lng2) / 100

                    Case 2
                        pubTotalTax2 = pubTotalTaxable2 * pubTax2Rate
                        lng2 = CInt(Fix(pubTotalTax2))
                        pubTotalTax2 = CDec(lng2) / 100
                    Case 0
                        pubTotalTax2 = pubTotalTaxable2 * pubTax2Rate
                        pubTotalTax2 = pubTotalTax2 + SubThis
                        lng2 = CInt(Fix(pubTotalTax2))
                        pubTotalTax2 = CDec(lng2) / 100
                End Select
            End If

            If pubTax3Rate > 0 Then
                ' Mode 1 adds tax 1 to taxable3 only when taxable3 is non-zero. Mode 2 adds both
                ' tax 1 and tax 2 unconditionally, so taxable3 can become non-zero from the other
                ' taxes alone.
                If pubTax3Apply = 1 Then
                    If pubManualTax1 <> 0 Then pubTotalTax1 = pubManualTax1
                    If pubTotalTaxable3 <> 0 Then pubTotalTaxable3 = pubTotalTaxable3 + pubTotalTax1
                End If
                If pubTax3Apply = 2 Then
                    If pubManualTax1 <> 0 Then pubTotalTax1 = pubManualTax1
                    If pubManualTax2 <> 0 Then pubTotalTax2 = pubManualTax2
                    pubTotalTaxable3 = pubTotalTaxable3 + pubTotalTax1 + pubTotalTax2
                End If
                If pubTotalTaxable3 < 0 Then
                    RoundUp = -0.99D
                    SubThis = -0.5D
                Else
                    RoundUp = 0.99D
                    SubThis = 0.5D
                End If
                Select Case pubTax3Round
                    Case 1
                        pubTotalTax3 = pubTotalTaxable3 * pubTax3Rate
                        pubTotalTax3 = pubTotalTax3 + RoundUp
                        lng2 = CInt(Fix(pubTotalTax3))
                        pubTotalTax3 = CDec(lng2) / 100

                    Case 2
                        pubTotalTax3 = pubTotalTaxable3 * pubTax3Rate
                        lng2 = CInt(Fix(pubTotalTax3))
                        pubTotalTax3 = CDec(lng2) / 100
                    Case 0
                        pubTotalTax3 = pubTotalTaxable3 * pubTax3Rate
                        pubTotalTax3 = pubTotalTax3 + SubThis
                        lng2 = CInt(Fix(pubTotalTax3))
                        pubTotalTax3 = CDec(lng2) / 100
                End Select
            End If

            ' A positive taxable total at or below its minimum is cleared together with its tax,
            ' after that tax was computed. A negative total, as on a return, is never cleared.
            ' Because this runs after compounding, taxable2 and taxable3 are compared with any
            ' added tax included.
            If pubTotalTaxable1 > 0 And pubTotalTaxable1 <= pubMinimumTax1 Then
                a = 1
                pubTotalTaxable1 = 0
                pubTotalTax1 = 0
            End If
            If pubTotalTaxable2 > 0 And pubTotalTaxable2 <= pubMinimumTax2 Then
                a = 1
                pubTotalTaxable2 = 0
                pubTotalTax2 = 0
            End If
            If pubTotalTaxable3 > 0 And pubTotalTaxable3 <= pubMinimumTax3 Then
                a = 1
                pubTotalTaxable3 = 0
                pubTotalTax3 = 0
            End If
        End If

        ' In sys(85) mode 2, tax 1 is taken out of bucket 1 rather than added to it. For example,
        ' 10.70 at 7 percent gives 10.70 / 107 * 7 = 0.70. Only tax 1 is computed here, and only
        ' for a positive bucket.
        If sys(85) = 2 Then
            If pubTax1Rate > 0 And pubTotalTaxable1 > 0 Then
                pubTotalTax1 = (pubTotalTaxable1 / (100 + pubTax1Rate)) * pubTax1Rate
                pubTotalTax1 = Math.Round(pubTotalTax1, pubdecimals, MidpointRounding.AwayFromZero)
            End If
        End If

        ' Manual tax amounts override the computed ones in every mode, just before the taxes are
        ' summed.
        If pubManualTax1 <> 0 Then pubTotalTax1 = pubManualTax1
        If pubManualTax2 <> 0 Then pubTotalTax2 = pubManualTax2
        If pubManualTax3 <> 0 Then pubTotalTax3 = pubManualTax3

        pubTotalAllTax = pubTotalTax1 + pubTotalTax2 + pubTotalTax3

        ' This leaves the subtotal net of the extracted tax.
        If sys(85) = 2 Then
            pubSubTotal = pubSubTotal - pubTotalAllTax
        End If

        ' The item count is always summed over every line, even on an incremental call. It adds
        ' quantities, not lines, so negative quantities reduce it.
        Grabbie = 0
        For i = 1 To LinesInTrans

            Grabbie = Grabbie + wpQuantity(i)

        Next i
        pubItemCount = Grabbie




        If AllorOne < 98 Then

            Label5.Text = "SubTotal:  " + Format(pubSubTotal, pubDollarSign)
            Label6.Text = "Tax:    " + Format(pubTotalAllTax, pubDollarSign)
            Label7.Text = "Total:  " + Format(pubSubTotal + pubTotalAllTax, pubDollarSign)
            Label8.Text = "Item Count: " + Format(Grabbie, qFormat)
            ' Label8 is made visible when sys(3) is 1; this method never hides it.
            If sys(3) = 1 Then Label8.Visible = True
            ' The second display takes its captions from pubMonitorWords entries 3 to 5 rather
            ' than fixed text.
            If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
                MM.Label5.Text = pubMonitorWords(3) + "  " + Format(pubSubTotal, pubDollarSign)
                MM.Label6.Text = pubMonitorWords(4) + "  " + Format(pubTotalAllTax, pubDollarSign)
                MM.Label7.Text = pubMonitorWords(5) + "  " + Format(pubSubTotal + pubTotalAllTax, pubDollarSign)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replays text held in clssCarryAlong as if it had been typed into TextBox1 and submitted. The
    ''' shared field is emptied before TextBox1_Click runs, so the text is handled only once even if
    ''' this method is reached again during that handler.
    ''' </summary>
    Private Sub CheckForCarryAlong()
        If clssCarryAlong <> "" Then
            Dim sender As New Object
            TextBox1.Text = clssCarryAlong
            clssCarryAlong = ""
            TextBox1_Click(sender, New System.EventArgs)
            sender = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Checks pwtest 31 every time, and pwtest 32 only when the sale has exactly one line. A result
    ''' of 1 from either check ends the handler with nothing done.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If pwtest(31, 0) = 1 Then Exit Sub

        If LinesInTrans = 1 AndAlso pwtest(32, 0) = 1 Then Exit Sub

        ' Zeroed before the dialog so that a value left by an earlier form is not read as this
        ' dialog's answer.
        PassBackFromFormByte = 0

        ClearF5.ShowDialog()
        ClearF5.Dispose()


        ' With no lines and a dialog result of 1, only the transaction info is cleared. Every
        ' other outcome, including 0 when the dialog sets nothing, is passed to DeleteCommon.
        If LinesInTrans = 0 And PassBackFromFormByte = 1 Then
            ClearTransActionInfo(1)

        Else

            Call DeleteCommon(PassBackFromFormByte)

        End If

    End Sub

    ''' <summary>
    ''' Runs the tender: it checks the sale has lines, enforces customer identification, shows the
    ''' tender form, acts on its result, and may require a fresh logon. It handles
    ''' ToolStripButton12.Click.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click

        Dim hdr As String
        hdr = "Customer Not Identified"

        If LinesInTrans = 0 Then

            MessageBox.Show("There Are No Items in the Transaction.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else

            Dim i As Integer
            ' Recomputed from scratch; it becomes 1 when any line has type 2.
            pubPaymentInTrans = 0
            For i = 1 To LinesInTrans
                If wpType(i) = 2 Then pubPaymentInTrans = 1
            Next i


            ' Each identification rule shows a message, calls ToolStripButton13_Click, then
            ' rechecks pubCustIDed. The required rules abort the tender if the customer is still
            ' not identified, while the optional sys(22) 1 prompt continues either way. Once one
            ' rule identifies the customer, the later ones pass silently.
            If (pubTaxExemptFlag <> 0 Or pubTotalTaxexempt1 <> 0 Or pubTotalTaxexempt2 <> 0 Or pubTotalTaxexempt3 <> 0) And pubCustIDed = 0 Then
                MessageBox.Show("A Tax Exempt customer requires identification.", "Tax Exempt Customer", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ToolStripButton13_Click(sender, New EventArgs)
                If pubCustIDed = 0 Then Exit Sub
            End If

            If sys(22) = 2 And pubCustIDed = 0 Then
                MessageBox.Show("System Options require customer identification.", hdr, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ToolStripButton13_Click(sender, New EventArgs)
                If pubCustIDed = 0 Then
                    Exit Sub
                End If
            End If

            If sys(22) = 1 And pubCustIDed = 0 Then
                If MessageBox.Show("Customer has not been identified, do you want to identify a customer?", hdr, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ToolStripButton13_Click(sender, New EventArgs)
                End If
            End If

            If pubPaymentInTrans <> 0 And pubCustIDed = 0 Then
                MessageBox.Show("Payment on Account requires customer identification.", hdr, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ToolStripButton13_Click(sender, New EventArgs)
                If pubCustIDed = 0 Then Exit Sub
            End If


            ' With sys(16) non-zero, the last reference and transaction number are dropped before
            ' tendering; -1 is the same marker set after a logoff below.
            If sys(16) <> 0 Then
                pubholdLastRefNum = ""
                PubHoldLastTNumber = -1
            End If


            CloseTenderScrn()

            PassBackFromFormByte = 0

            TenderScrn.ShowDialog()
            TenderScrn.Dispose()


            ' For result 0, clearRemote runs first when clssIsRemote is non-zero, then the
            ' transaction is deleted and its info reset.
            If PassBackFromFormByte = 0 Then 'selected fbs
                If clssIsRemote <> 0 Then
                    clearRemote()

                End If
                DeleteTrans()
                ClearTransActionInfo(1)

            ElseIf PassBackFromFormByte = 1 Then 'selected logoff

                ' Result 1 keeps the sale lines but blanks the status labels and sends code 8 to
                ' the pole display.
                PubHoldLastTNumber = -1
                Label9.Text = ""
                expandLabel10(1)
                Label10.Text = ""
                Label12.Text = ""
                PoleDisplayExternal(8, 0)

            End If

            ' With sys(14) 1, a logon is required after the tender unless the user chose logoff.
            ' If the logon form returns 1 and pwtest(30, 1) also returns 1, the form is shown
            ' again. If the logon form returns 1 and pwtest(30, 1) does not, 12 is left in
            ' PassBackFromFormByte and this form closes.
            If sys(14) = 1 And PassBackFromFormByte <> 1 Then

logya:
                PassBackFromFormByte = 0
                Logon.ShowDialog()
                Logon.Dispose()
                If PassBackFromFormByte = 1 Then
                    If pwtest(30, 1) = 1 Then GoTo logya
                    PassBackFromFormByte = 12
                    Me.Close()
                End If
            End If

            ' The title is rebuilt with EmployID after any logon above.
            Text = "BriraRo Plus (Register 1)" + pubMoreTitle + "  " + EmployID

        End If


    End Sub

End Class
