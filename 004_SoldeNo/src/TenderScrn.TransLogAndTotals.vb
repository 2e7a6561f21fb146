' Posts a finished transaction, held in the form's per-line arrays, to the databases.
' SalesTotalsCalc folds the lines and the tax and subtotal figures into the wpSalesTotals slots.
' GetAndPutSalesTotals then adds each nonzero slot to the SalesTotals record of the same number.
' PutTransLog writes the summary row inside a new transaction on clssHistoryConn, and
' PutProductHistory adds one row per line and commits or rolls back that transaction, so
' PutTransLog must run first. GetAndPutSalesTotals, PutTransLog and PutEmployee flag failures in
' clssRollitBack, and PutTransLog and PutProductHistory record returns and voids with negated
' amounts.
Imports System
Imports System.Math
Imports System.IO
Imports System.Convert
Imports System.Array
Imports Microsoft.VisualBasic
Imports System.Data.SQLite
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    Private Sub SalesTotalsCalc()
        Dim wpTotal As Decimal
        Dim PT1 As Integer, ix As Integer
        ' telltaxX stays 0 unless some line meets the tax test at the end of the loop.
        telltaxX = 0
        ' Clears every slot so that nothing from an earlier transaction is carried into this
        ' posting.
        For PT1 = 0 To 400
            wpSalesTotals(PT1) = 0
        Next
        For ix = 1 To LinesInTrans
            ' Out-of-range departments are rewritten in wpDept itself, so the line then counts
            ' under department 0, and PutProductHistory later stores department 0 for it.
            If wpDept(ix) < 1 Or wpDept(ix) > 99 Then wpDept(ix) = 0
            wpTotal = wpPrice(ix) * wpQuantity(ix)
            ' Each line is rounded before it is summed. With pubdecimals 2, a price of 0.125 at
            ' quantity 1 gives 0.13 with AwayFromZero, where banker's rounding would give 0.12.
            wpTotal = Math.Round(wpTotal, pubdecimals, MidpointRounding.AwayFromZero)
            ' The same line total goes into three bands. A department 5 line of 3.00 adds 3.00 to
            ' slots 5, 105 and 205, and a clamped line goes to slots 0, 100 and 200.
            wpSalesTotals(wpDept(ix)) = wpSalesTotals(wpDept(ix)) + wpTotal
            wpSalesTotals(wpDept(ix) + 100) = wpSalesTotals(wpDept(ix) + 100) + wpTotal
            wpSalesTotals(wpDept(ix) + 200) = wpSalesTotals(wpDept(ix) + 200) + wpTotal
            ' Discount amounts are summed unrounded and without regard to department, into
            ' matching slots in each of the three total blocks.
            wpSalesTotals(305) = wpSalesTotals(305) + wpTransDiscount(ix)
            wpSalesTotals(326) = wpSalesTotals(326) + wpTransDiscount(ix)
            wpSalesTotals(346) = wpSalesTotals(346) + wpTransDiscount(ix)
            'quantity
            wpSalesTotals(306) = wpSalesTotals(306) + wpQTYDiscount(ix)
            wpSalesTotals(327) = wpSalesTotals(327) + wpQTYDiscount(ix)
            wpSalesTotals(347) = wpSalesTotals(347) + wpQTYDiscount(ix)
            'promo
            wpSalesTotals(307) = wpSalesTotals(307) + wpPromoDiscount(ix)
            wpSalesTotals(328) = wpSalesTotals(328) + wpPromoDiscount(ix)
            wpSalesTotals(348) = wpSalesTotals(348) + wpPromoDiscount(ix)
            'CAPTURE SERVICE SALES
            If wpType(ix) = 1 Then
                'SERVICE SALES ARE NOT DISCOUNTED.
                wpTotal = wpPrice(ix) * wpQuantity(ix)
                ' The service amount uses the gross price times quantity, so any discounts on the
                ' line do not reduce pubServiceSales.
                wpTotal = Math.Round(wpTotal, pubdecimals, MidpointRounding.AwayFromZero)
                pubServiceSales = pubServiceSales + wpTotal
            End If
            ' The flag is raised by a line with tax code 8, or by any line with a nonzero tax code
            ' while pubTaxExemptFlag is set. A line with tax code 0 never raises it.
            If (wpSTax(ix) = 8 Or pubTaxExemptFlag <> 0) And wpSTax(ix) <> 0 Then
                telltaxX = 1
            End If
        Next

        'TOTAL LINE FOR PROGRAMMER
        'CAPTURE TAX TOTALS TAXABLE
        wpSalesTotals(313) = pubTotalTaxable1
        wpSalesTotals(314) = pubTotalTaxable2
        wpSalesTotals(315) = pubTotalTaxable3
        wpSalesTotals(316) = pubTotalTaxexempt1
        wpSalesTotals(317) = pubTotalTaxexempt2
        wpSalesTotals(318) = pubTotalTaxexempt3
        ' This is a constant 1, not a sum. GetAndPutSalesTotals adds each slot to the stored
        ' total, so record 308 rises by one for each posted transaction, and the same holds for
        ' 329 and 349.
        wpSalesTotals(308) = 1
        wpSalesTotals(310) = pubTotalTax1
        wpSalesTotals(311) = pubTotalTax2
        wpSalesTotals(312) = pubTotalTax3
        ' Product sales exclude service sales and payments at the register. For example, a
        ' subtotal of 50, services of 12 and a payment of 10 leave 28.
        wpSalesTotals(300) = pubSubTotal - pubServiceSales - pubPaymentAtReg
        wpSalesTotals(301) = pubServiceSales
        wpSalesTotals(319) = pubPaymentAtReg
        'END OF TOTAL LINE PROGRAMMER

        'FIND SALES POINT
        'CANADA 2
        wpSalesTotals(333) = pubTotalTaxable1
        ' This block repeats the first one at shifted slots: slots 300 to 308 move up by 21 and
        ' slots 310 to 319 move up by 20. For example, 305 becomes 326 and 313 becomes 333.
        wpSalesTotals(334) = pubTotalTaxable2
        wpSalesTotals(335) = pubTotalTaxable3
        wpSalesTotals(336) = pubTotalTaxexempt1
        wpSalesTotals(337) = pubTotalTaxexempt2
        wpSalesTotals(338) = pubTotalTaxexempt3
        wpSalesTotals(329) = 1
        wpSalesTotals(330) = pubTotalTax1
        wpSalesTotals(331) = pubTotalTax2
        wpSalesTotals(332) = pubTotalTax3
        wpSalesTotals(321) = pubSubTotal - pubServiceSales - pubPaymentAtReg
        wpSalesTotals(322) = pubServiceSales
        wpSalesTotals(339) = pubPaymentAtReg

        'ASP
        wpSalesTotals(353) = pubTotalTaxable1
        ' This third block is the second block shifted up by exactly 20, so 326 becomes 346 and
        ' 329 becomes 349.
        wpSalesTotals(354) = pubTotalTaxable2
        wpSalesTotals(355) = pubTotalTaxable3
        wpSalesTotals(356) = pubTotalTaxexempt1
        wpSalesTotals(357) = pubTotalTaxexempt2
        wpSalesTotals(358) = pubTotalTaxexempt3
        wpSalesTotals(349) = 1
        wpSalesTotals(350) = pubTotalTax1
        wpSalesTotals(351) = pubTotalTax2
        wpSalesTotals(352) = pubTotalTax3
        wpSalesTotals(341) = pubSubTotal - pubServiceSales - pubPaymentAtReg
        wpSalesTotals(342) = pubServiceSales
        wpSalesTotals(359) = pubPaymentAtReg


    End Sub

    ''' <summary>
    ''' Adds the slots from SalesTotalsCalc into the SalesTotals table, one UPDATE per nonzero slot
    ''' from 0 to 360, all inside clssTransaction on clssconn.
    ''' </summary>
    Private Sub GetAndPutSalesTotals()
        Dim clssSQL As String

        Dim vbCurrentTotals As String
        vbCurrentTotals = getLongDateSQLFormat(pubHoldDate)

        Dim b As Integer
        For b = 0 To 360
            ' Zero slots are skipped, so an untouched department sends no statement.
            If wpSalesTotals(b) = 0 Then
            Else
                clssSQL = "UPDATE SalesTotals SET CurrentTotals = CurrentTotals + @CurrentTotals WHERE Record = @Record"
                Try
                    clssCmd = New SQLiteCommand(clssSQL, clssconn)
                    clssCmd.Parameters.AddWithValue("@CurrentTotals", wpSalesTotals(b))
                    ' The slot index, written as a string, is the key of the SalesTotals record.
                    ' Slot b updates only the record whose Record value is b.
                    clssCmd.Parameters.AddWithValue("@Record", CStr(b))
                    ' The command joins whatever transaction clssTransaction holds at call time.
                    ' PutTransLog reassigns that field, so the order of calls decides which
                    ' transaction these updates belong to.
                    clssCmd.Transaction = clssTransaction
                    clssCmd.ExecuteNonQuery()
                    clssCmd.Dispose()

                Catch ex As Exception
                    If clssCmd IsNot Nothing Then clssCmd.Dispose()
                    MessageBox.Show(ex.Message & " -- In GetAndPutSalesTotals", "BriraRo Error Message")
                    ' On the first failure the loop stops and later slots are not sent. No
                    ' rollback happens here; the routine only raises clssRollitBack.
                    clssRollitBack = 1
                    Exit For
                End Try
            End If
        Next
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Writes a TransactionLog row with no amounts, for a transaction number that was not used or
    ''' failed to record. It uses a connection of its own and no shared transaction, so the row does
    ''' not depend on any rollback of the main posting.
    ''' </summary>
    Private Sub PutTransLogNotUseorError(ByVal TypePut As Byte)

        Dim cnn1 As SQLiteConnection
        Dim strConnString1 As String
        Dim cmd1 As SQLiteCommand
        Dim clssSQLString As String
        Dim vbTranNumber As String
        Dim vbTranDate As String, vbtrantime As String
        vbTranNumber = ""
        clssSQLString = "INSERT INTO TransactionLog (TransactionNumber, TransactionDate,TransactionTime,CashierID,SequenceNumber,ComputerName) VALUES (@TransactionNumber, @TransactionDate, @TransactionTime, @CashierID, @SequenceNumber, @ComputerName)"
        vbTranDate = getLongDateSQLFormat(Today)
        vbtrantime = Format(Now, "HH:mm")
        ' TypePut 1 marks the number as not used and 2 marks a record error. Any other value
        ' leaves the transaction number empty.
        If TypePut = 1 Then
            vbTranNumber = TNumString & "-(Not Used)"
        ElseIf TypePut = 2 Then
            vbTranNumber = TNumString & "-(DB Record Error)"
        End If

        ' The history file name is prefixed with pubTrainMode, so training and live postings go to
        ' different files when that prefix differs.
        strConnString1 = pubConnectionWithFolder & pubTrainMode & "History.db3;busy_timeout=1000"
        cnn1 = New SQLiteConnection(strConnString1)
        cmd1 = New SQLiteCommand
        cnn1.Open()
        cmd1 = New SQLiteCommand(clssSQLString, cnn1)
        Try
            cmd1.Parameters.AddWithValue("@TransactionNumber", vbTranNumber)
            cmd1.Parameters.AddWithValue("@TransactionDate", vbTranDate)
            cmd1.Parameters.AddWithValue("@TransactionTime", vbtrantime)
            cmd1.Parameters.AddWithValue("@CashierID", EmployID)
            cmd1.Parameters.AddWithValue("@SequenceNumber", pubDMSRsequence)
            cmd1.Parameters.AddWithValue("@ComputerName", pubPCName)
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message & " -- In PutTransLogNotUsedorError", "BriraRo Error Message")
        Finally
            cmd1.Dispose()
            cnn1.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Writes the one summary row for the transaction and leaves clssTransaction open on
    ''' clssHistoryConn for PutProductHistory to finish.
    ''' </summary>
    Public Sub PutTransLog()
        'THIS ROUTINE PASSES TRANSACTION INFORMATION TO THE HISTORY DATABASE

        Dim cnn1 As SQLiteConnection
        Dim strConnString1 As String
        Dim cmd1 As SQLiteCommand
        Dim clssSQLString As String
        Dim dspLoop As Byte
        Dim vbwptend As String
        Dim vbNumTenders As Byte


        vbwptend = ""
        vbNumTenders = 0
        ' Scans tender slots 0 to 12. With only slot 3 nonzero, the tender type becomes
        ' wpwptend(3); with slots 0 and 3 nonzero it becomes "Split"; with none it stays empty.
        For dspLoop = 0 To 12
            If wptend(dspLoop) <> 0 Then
                vbwptend = wpwptend(dspLoop)
                vbNumTenders = vbNumTenders + 1
            End If
        Next
        If vbNumTenders > 1 Then vbwptend = "Split"

        Dim vbTranNumber As String
        Dim vbSubTotal, vbProductSales, vbTotalTaxOnTransaction As Decimal
        Dim vbTotalTax1OnTransaction, vbTotalTax2OnTransaction As Decimal
        Dim vbTotalTax3OnTransaction, vbTotalPayment As Decimal
        Dim vbService As Decimal
        ' A normal sale keeps its figures as they are. A return or void negates every amount and
        ' tags the transaction number, and a return is tagged as a return even if the void flag is
        ' also set.
        If pubReturnFlag = 0 And pubVoidFlag = 0 Then
            vbTranNumber = TNumString
            vbSubTotal = pubSubTotal - pubPaymentAtReg
            vbProductSales = pubSubTotal - pubServiceSales - pubPaymentAtReg
            vbTotalTaxOnTransaction = pubTotalAllTax
            vbService = pubServiceSales
            vbTotalTax1OnTransaction = pubTotalTax1
            vbTotalTax2OnTransaction = pubTotalTax2
            vbTotalTax3OnTransaction = pubTotalTax3
            vbTotalPayment = pubPaymentAtReg
        Else
            If pubReturnFlag <> 0 Then
                vbTranNumber = TNumString & "-(Return)"
            Else
                vbTranNumber = TNumString & "-(Void)"
            End If
            ' For example, a return with subtotal 10, payment at register 2 and tax 0.8 logs a
            ' SalesTotal of -8, tax of -0.8 and PaidToAccount of -2.
            vbSubTotal = (pubSubTotal - pubPaymentAtReg) * -1
            vbProductSales = (pubSubTotal - pubServiceSales - pubPaymentAtReg) * -1
            vbTotalTaxOnTransaction = pubTotalAllTax * -1
            vbService = pubServiceSales * -1
            vbTotalTax1OnTransaction = pubTotalTax1 * -1
            vbTotalTax2OnTransaction = pubTotalTax2 * -1
            vbTotalTax3OnTransaction = pubTotalTax3 * -1
            vbTotalPayment = pubPaymentAtReg * -1
        End If


        clssSQLString = "INSERT INTO TransactionLog (TransactionNumber, TransactionDate,TransactionTime,TransactionTotal,SalesTotal,ProductSales,ServiceSales,TotalTaxCollected,Tax1Collected,Tax2Collected,Tax3Collected,TenderType,CustomerCode,CashierID,SequenceNumber,ComputerName,PaidToAccount) VALUES (@TransactionNumber, @TransactionDate,@TransactionTime,@TransactionTotal,@SalesTotal,@ProductSales,@ServiceSales,@TotalTaxCollected,@Tax1Collected,@Tax2Collected,@Tax3Collected,@TenderType,@CustomerCode,@CashierID,@SequenceNumber,@ComputerName,@PaidToAccount)"

        Dim vbTranDate As String, vbtrantime As String
        ' Uses the held date and time rather than the clock, so this row and the product rows
        ' share one timestamp.
        vbTranDate = getLongDateSQLFormat(pubHoldDate)
        vbtrantime = Format(pubHoldTime, "HH:mm")
        strConnString1 = pubConnectionWithFolder & pubTrainMode & "History.db3;busy_timeout=1000"
        cnn1 = New SQLiteConnection(strConnString1)
        cmd1 = New SQLiteCommand
        clssHistoryConn.Open()
        ' The transaction is left open on success. PutProductHistory commits or rolls it back and
        ' then closes the connection.
        clssTransaction = clssHistoryConn.BeginTransaction(IsolationLevel.ReadCommitted)
        cmd1 = New SQLiteCommand(clssSQLString, clssHistoryConn)

        Try
            cmd1.Parameters.AddWithValue("@TransactionNumber", vbTranNumber)
            cmd1.Parameters.AddWithValue("@TransactionDate", vbTranDate)
            cmd1.Parameters.AddWithValue("@TransactionTime", vbtrantime)
            ' Adding the payment back makes the total equal the subtotal plus tax. With subtotal
            ' 10, payment 2 and tax 0.8, the total is 8 + 0.8 + 2 = 10.8.
            cmd1.Parameters.AddWithValue("@TransactionTotal", vbSubTotal + vbTotalTaxOnTransaction + vbTotalPayment)
            cmd1.Parameters.AddWithValue("@SalesTotal", vbSubTotal)

            cmd1.Parameters.AddWithValue("@ProductSales", vbProductSales)
            cmd1.Parameters.AddWithValue("@ServiceSales", vbService)
            cmd1.Parameters.AddWithValue("@TotalTaxCollected", vbTotalTaxOnTransaction)
            cmd1.Parameters.AddWithValue("@Tax1Collected", vbTotalTax1OnTransaction)
            cmd1.Parameters.AddWithValue("@Tax2Collected", vbTotalTax2OnTransaction)
            cmd1.Parameters.AddWithValue("@Tax3Collected", vbTotalTax3OnTransaction)
            cmd1.Parameters.AddWithValue("@TenderType", vbwptend)
            cmd1.Parameters.AddWithValue("@CustomerCode", CustCode)
            cmd1.Parameters.AddWithValue("@CashierID", EmployID)
            cmd1.Parameters.AddWithValue("@SequenceNumber", pubDMSRsequence)
            cmd1.Parameters.AddWithValue("@ComputerName", pubPCName)
            cmd1.Parameters.AddWithValue("@PaidToAccount", vbTotalPayment)
            cmd1.ExecuteNonQuery()
            cmd1.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message & " -- In PutTransLog", "BriraRo Error Message")
            cmd1.Dispose()
            ' On failure the summary row is rolled back, the history connection is closed and
            ' clssRollitBack is raised.
            clssRollitBack = 1
            clssTransaction.Rollback()
            clssTransaction.Dispose()
            clssHistoryConn.Close()
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Adds one ProductHistory row per line to the transaction PutTransLog opened, then commits it.
    ''' Every exit path ends that transaction and closes clssHistoryConn.
    ''' </summary>
    Private Sub PutProductHistory()
        'THIS ROUTINE PASSES THE product sold INFORMATION TO THE product history TABLE
        If sys(91) = 1 Or (sys(91) = 2 And pubCustIDed <> 0) Then
            ' When sys(91) is 1, or is 2 with pubCustIDed set, no product rows are written, and
            ' only the summary row from PutTransLog is committed.
            clssTransaction.Commit() ' And then permanently saves the transaction
            clssTransaction.Dispose()
            clssHistoryConn.Close()
            Exit Sub
        End If

        Dim cmd1 As SQLiteCommand
        Dim dspQty, dspTotal As Decimal
        Dim dspTrans As String
        Dim vbprodhist As String = "INSERT INTO ProductHistory (ProductCode,DescriptionOne,TransactionNumber,Quantity,SalesValue,TransactionDate,TransactionTime,DepartmentNumber,TypeCode,CashierID,CustomerCode,ComputerName,SequenceNumber,SyncFlag,SerialNumber) VALUES (@ProductCode,@DescriptionOne,@TransactionNumber,@Quantity,@SalesValue,@TransactionDate,@TransactionTime,@DepartmentNumber,@TypeCode,@CashierID,@CustomerCode,@ComputerName,@SequenceNumber,@SyncFlag,@SerialNumber)"
        Dim dspTransDate As String = getLongDateSQLFormat(pubHoldDate)
        Dim dspTransTime As String = Format(pubHoldTime, "HH:mm")
        For dspLoop As Integer = 1 To LinesInTrans
            If pubReturnFlag = 0 And pubVoidFlag = 0 Then
                dspTrans = TNumString
                dspQty = wpQuantity(dspLoop)
            Else
                If pubReturnFlag <> 0 Then
                    dspTrans = TNumString & "-(Return)"
                Else
                    dspTrans = TNumString & "-(Void)"
                End If
                dspQty = wpQuantity(dspLoop) * -1
            End If
            ' Truncation rewrites wpDes itself, so any later use of the description sees at most
            ' 25 characters.
            If Len(wpDes(dspLoop)) > 25 Then
                wpDes(dspLoop) = Strings.Left(wpDes(dspLoop), 25)
            End If
            dspTotal = wpPrice(dspLoop) * wpQuantity(dspLoop)
            dspTotal = Math.Round(dspTotal, pubdecimals, MidpointRounding.AwayFromZero)

            ' The value is rounded before its sign is flipped, so a return mirrors the sale value
            ' exactly. For example, 0.125 becomes 0.13 and then -0.13.
            If pubReturnFlag <> 0 Or pubVoidFlag <> 0 Then dspTotal = dspTotal * -1
            cmd1 = New SQLiteCommand(vbprodhist, clssHistoryConn)
            cmd1.Parameters.AddWithValue("@ProductCode", wpProductNum(dspLoop))
            cmd1.Parameters.AddWithValue("@DescriptionOne", wpDes(dspLoop))
            cmd1.Parameters.AddWithValue("@TransactionNumber", dspTrans)
            cmd1.Parameters.AddWithValue("@Quantity", dspQty)
            cmd1.Parameters.AddWithValue("@SalesValue", dspTotal)
            cmd1.Parameters.AddWithValue("@TransactionDate", dspTransDate)
            cmd1.Parameters.AddWithValue("@TransactionTime", dspTransTime)
            cmd1.Parameters.AddWithValue("@DepartmentNumber", wpDept(dspLoop))
            cmd1.Parameters.AddWithValue("@TypeCode", wpType(dspLoop))
            cmd1.Parameters.AddWithValue("@CashierID", EmployID)
            cmd1.Parameters.AddWithValue("@CustomerCode", CustCode)
            cmd1.Parameters.AddWithValue("@ComputerName", pubPCName)
            cmd1.Parameters.AddWithValue("@SequenceNumber", pubDMSRsequence)
            ' The SyncFlag column receives the line's commission code.
            cmd1.Parameters.AddWithValue("@SyncFlag", wpCommissionCode(dspLoop))
            cmd1.Parameters.AddWithValue("@SerialNumber", wpSerialNum(dspLoop))
            Try
                cmd1.ExecuteNonQuery() ' saves the current product lines that need to be saved to the product history file
                cmd1.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & vbNewLine & "At:   REOne-61", "BriraRo Error Message")
                cmd1.Dispose()
                ' One failing line rolls back the whole transaction, including the TransactionLog
                ' row, so nothing from this posting is kept in the history file.
                clssTransaction.Rollback()
                clssTransaction.Dispose()
                clssHistoryConn.Close()
                Exit Sub
            End Try
        Next dspLoop

        ' Reached only after every line inserted, so the summary row and all product rows are
        ' saved together.
        clssTransaction.Commit() ' And then permanently saves the transaction
        clssTransaction.Dispose()
        clssHistoryConn.Close()
    End Sub


    ''' <summary>
    ''' Adds the payment amount to the cashier's day, month, year and life sales for a sale. For a
    ''' return or void it subtracts the amount from the record of the cashier who made the original
    ''' sale.
    ''' </summary>
    Private Sub PutEmployee()

        Dim dspPayment As Decimal, clssSQL As String

        ' Nothing is posted for a sale with no cashier ID, for a return or void with no returning
        ' cashier ID, or for a return or void when sys(21) is 1.
        If EmployID = "" And pubReturnFlag = 0 And pubVoidFlag = 0 Then Exit Sub
        If PubEmployIDReturning = "" And (pubReturnFlag <> 0 Or pubVoidFlag <> 0) Then Exit Sub
        If sys(21) = 1 And (pubReturnFlag <> 0 Or pubVoidFlag <> 0) Then Exit Sub
        ' Payments at the register are excluded, and tax is included only when sys(88) is 1. For
        ' example, subtotal 50, payment 10 and tax 4 give 40, or 44 with tax included.
        dspPayment = pubSubTotal - pubPaymentAtReg
        If sys(88) = 1 Then dspPayment = dspPayment + pubTotalAllTax
        Dim vbcmptercode As String
        If pubReturnFlag = 0 And pubVoidFlag = 0 Then
            vbcmptercode = EmployID
            clssSQL = "UPDATE Employee SET DaySales = DaySales + @Payment , MonthSales=MonthSales + @Payment, YearSales=YearSales + @Payment, LifeSales=LifeSales + @Payment WHERE CashierID = @CashierID"
        Else
            vbcmptercode = PubEmployIDReturning
            clssSQL = "UPDATE Employee SET DaySales = DaySales - @Payment , MonthSales=MonthSales - @Payment, YearSales=YearSales - @Payment, LifeSales=LifeSales - @Payment WHERE CashierID = @CashierID"
        End If
        Try
            clssCmd = New SQLiteCommand(clssSQL, clssconn)
            clssCmd.Parameters.AddWithValue("@Payment", dspPayment)
            clssCmd.Parameters.AddWithValue("@CashierID", vbcmptercode)
            ' The update runs in the shared clssTransaction on clssconn, so it is kept or undone
            ' together with the other postings in that transaction.
            clssCmd.Transaction = clssTransaction
            clssCmd.ExecuteNonQuery()
            clssCmd.Dispose()

        Catch ex As Exception
            If clssCmd IsNot Nothing Then clssCmd.Dispose()

            ' An error with Err.Number 5 ends the routine with no message and leaves
            ' clssRollitBack unchanged.
            If Err.Number = 5 Then Exit Sub
            MessageBox.Show(ex.Message & " -- In PutEmployee", "BriraRo Error Message")
            clssRollitBack = 1
        End Try

    End Sub
End Class
