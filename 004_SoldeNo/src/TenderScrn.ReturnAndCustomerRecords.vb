' Records the current transaction for a customer account, for tax-exempt reporting and for later
' lookup, and builds report totals for returns and voids. It reads the transaction from shared
' arrays such as wpPrice, wpQuantity, wpDept and wpSTax, indexed 1 to LinesInTrans, and from pub*
' totals and flags. PutCustomerTender and PutTaxX run on the shared clssconn under
' clssTransaction, and on failure set clssRollitBack to 1 instead of rethrowing.
' PutProductsIfMissing also uses clssconn, while DelPastRecords and PutPastTransInfo open their
' own Receipts connections, with PutPastTransInfo calling DelPastRecords first.
' SalesTotalsCalcReturn fills wpSalesTotals in memory only.
Imports System.Data.SQLite


Partial Public Class TenderScrn
    Inherits Form

    '============Begin Section===========
    ' CCC Customer Code/CustomerID
    '=======================================================================================================
    Private Sub PutCustomerTender()

        ' A zero pubCustIDed means no customer is attached to the sale, so no account row is
        ' touched.
        If pubCustIDed = 0 Then
            Exit Sub
        End If

        Dim newMceAddNewLines As Integer
        Dim strQuery As String
        Dim strConnection As String
        Dim intFlag As Integer
        Dim lngRow As Integer
        Dim sCurDateTime As String = getLongDateSQLFormat(pubHoldDate)

        ' Used as the AppreciationVisits step: a sale adds one visit and a void removes one, while
        ' a return clears it to 0 and its queries leave visits alone.
        newMceAddNewLines = 1
        intFlag = 0
        Dim sngTempTotal As Decimal = 0
        ' The net amount posted to the account is subtotal less payment at register; for example
        ' 25.00 - 2.00 = 23.00, and with sys(87) = 1 and 1.50 tax it becomes 24.50.
        sngTempTotal = pubSubTotal - pubPaymentAtReg

        If sys(87) = 1 Then 'Customer Tax In Food
            sngTempTotal = sngTempTotal + pubTotalAllTax
        End If

        'tender special keys for all the transactions
        '82 ACCT
        '78 FS#
        '79 FS$
        '80 Reg Over
        '81 Reg Under
        '84 Donations
        '88 Rebates
        '100   0-Daily      1-Weekly        2-Monthly
        '101                3-Quarterly     4-Yearly
        '109   If(True) -> Add money to classCustomer field by code   
        '110   If(True) -> Add money to classCustomer field by code
        '111   If(True) -> Add money to classCustomer field by code
        '112   If(True) -> Add money to classCustomer field by code
        '113   If(True) -> Add money to classCustomer field by code
        '114   If(True) -> Add money to classCustomer field by code
        '459   If(True) -> Tender Can't be Returned
        '460   If(True) -> Tender Can't be Voided
        '461   If(True) -> Daily Report Must Show As Sale (All Tenders Must Show As Sales In Reports Flag)   

        If pubReturnFlag <> 0 Then
            newMceAddNewLines = 0
            ' A result of "Error" is taken to mean the customer row is absent, so intFlag stays 0
            ' and a new row is inserted with the totals already applied.
            If CheckIfCustomerExists(CustCode) = "Error" Then
                strQuery = "INSERT INTO Customers(CustomerCode,Company,MonthToDateSales,YearToDateSales,LifeSales,LifeReturns, YearReturns,DateLastTrans,LastTransNumber) VALUES (@CustomerCode,@Company,@MonthToDateSales,@YearToDateSales,@LifeSales,@LifeReturns,@YearReturns,@DateLastTrans,@LastTransNumber)"
            Else
                ' For a known customer a return raises both return totals by the net and lowers
                ' the three sales totals and AppreciationSales by the same value; visits are
                ' unchanged.
                strQuery = "UPDATE Customers SET LifeReturns=LifeReturns + @LifeReturns,YearReturns=YearReturns + @YearReturns, MonthToDateSales=MonthToDateSales - @MonthToDateSales, YearToDateSales=YearToDateSales - @YearToDateSales, LifeSales=LifeSales - @LifeSales, AppreciationSales=AppreciationSales - @AppreciationSales, DateLastTrans= @DateLastTrans, LastTransNumber= @LastTransNumber WHERE CustomerCode=@CustomerCode"
                intFlag = 1
            End If
        ElseIf pubVoidFlag <> 0 Then
            ' The void insert lists no date or last-transaction columns, unlike the return insert.
            If CheckIfCustomerExists(CustCode) = "Error" Then
                strQuery = "INSERT INTO Customers(CustomerCode,Company,MonthToDateSales,YearToDateSales,LifeSales,LifeReturns, YearReturns) VALUES (@CustomerCode,@Company,@MonthToDateSales,@YearToDateSales,@LifeSales,@LifeReturns,@YearReturns)"
            Else
                ' A void of a known customer subtracts the net from every sales total and takes
                ' one visit back off AppreciationVisits.
                strQuery = "UPDATE Customers SET MonthToDateSales=MonthToDateSales - @MonthToDateSales, YearToDateSales=YearToDateSales - @YearToDateSales, LifeSales=LifeSales - @LifeSales, AppreciationSales=AppreciationSales - @AppreciationSales,AppreciationVisits=AppreciationVisits - @AppreciationVisits, DateLastTrans= @DateLastTrans, LastTransNumber= @LastTransNumber WHERE CustomerCode=@CustomerCode"
                intFlag = 2
            End If
        Else
            ' A sale does no existence check; if the customer row is absent the UPDATE matches
            ' nothing and no account row is created.
            strQuery = "UPDATE Customers SET LifeReturns=LifeReturns + @LifeReturns,YearReturns=YearReturns + @YearReturns,MonthToDateSales=MonthToDateSales + @MonthToDateSales, YearToDateSales=YearToDateSales + @YearToDateSales, LifeSales=LifeSales + @LifeSales, AppreciationSales=AppreciationSales + @AppreciationSales,AppreciationVisits=AppreciationVisits + @AppreciationVisits, DateLastTrans= @DateLastTrans, LastTransNumber= @LastTransNumber WHERE CustomerCode=@CustomerCode"
            intFlag = 3
        End If

        Try
            ' clssCmd is a shared field, so it is rebuilt for each call and disposed on both the
            ' success and failure paths.
            clssCmd = New System.Data.SQLite.SQLiteCommand(strQuery, clssconn)

            clssCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
            clssCmd.Parameters.AddWithValue("@DateLastTrans", sCurDateTime)
            clssCmd.Parameters.AddWithValue("@LastTransNumber", pubTNumInteger)

            If intFlag = 0 Then 'If we are inserting a new row
                clssCmd.Parameters.AddWithValue("@Company", "Inserted To Return or Void")
                ' A new row starts from zero, so the sales totals store the negated net amount
                ' directly: a net of 43.20 is saved as -43.20. Returns keep the sign the update
                ' path adds, and a void stores no returns.
                clssCmd.Parameters.AddWithValue("@LifeReturns", If(pubReturnFlag <> 0, sngTempTotal, Decimal.Zero))
                clssCmd.Parameters.AddWithValue("@YearReturns", If(pubReturnFlag <> 0, sngTempTotal, Decimal.Zero))
                clssCmd.Parameters.AddWithValue("@MonthToDateSales", sngTempTotal * Decimal.MinusOne)
                clssCmd.Parameters.AddWithValue("@YearToDateSales", sngTempTotal * Decimal.MinusOne)
                clssCmd.Parameters.AddWithValue("@LifeSales", sngTempTotal * Decimal.MinusOne)

            ElseIf intFlag = 1 Then
                ' Every total gets the same net value; whether it is added or subtracted is fixed
                ' by the chosen UPDATE text, not by the parameter sign.
                clssCmd.Parameters.AddWithValue("@LifeReturns", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@YearReturns", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@MonthToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@YearToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@LifeSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@AppreciationSales", sngTempTotal)

            ElseIf intFlag = 2 Then
                clssCmd.Parameters.AddWithValue("@MonthToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@YearToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@LifeSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@AppreciationSales", sngTempTotal)
                ' Here newMceAddNewLines is 1, so a void lowers AppreciationVisits by exactly one.
                clssCmd.Parameters.AddWithValue("@AppreciationVisits", newMceAddNewLines)

            ElseIf intFlag = 3 Then
                ' On a sale the return totals grow by pubReturnTotal, not by the net, while the
                ' sales totals and visits use the net and a step of 1.
                clssCmd.Parameters.AddWithValue("@LifeReturns", pubReturnTotal)
                clssCmd.Parameters.AddWithValue("@YearReturns", pubReturnTotal)

                clssCmd.Parameters.AddWithValue("@MonthToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@YearToDateSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@LifeSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@AppreciationSales", sngTempTotal)
                clssCmd.Parameters.AddWithValue("@AppreciationVisits", newMceAddNewLines)

            End If

            ' Attaching clssTransaction ties this write to the same commit or rollback as the
            ' other writes on clssconn.
            clssCmd.Transaction = clssTransaction
            clssCmd.ExecuteNonQuery()
            clssCmd.Dispose()

        Catch ex As Exception
            ' The error is shown and clssRollitBack is set to 1, so the failure is signalled
            ' through that field and the sub returns normally.
            If clssCmd IsNot Nothing Then clssCmd.Dispose()
            MessageBox.Show(ex.Message + " -- In PutCustomerTender", "BriraRo Error Message")
            clssRollitBack = 1
        End Try

    End Sub

    Sub PutTaxX()
        Dim DQty As Decimal
        Dim strQuery As String
        Dim sCurDateTime As String = getLongDateSQLFormat(pubHoldDate)
        Dim compare As String
        Dim taxCode As String
        Dim rabbit As Decimal

        strQuery = "INSERT INTO TaxExempt (CustomerCode,LastName,FirstName,TaxXID,ProductCode,Description,Quantity,Amount,TransactionDate,TransactionNumber,TaxCode) VALUES (@CustomerCode,@LastName,@FirstName,@TaxXID,@ProductCode,@Description,@Quantity,@Amount,@TransactionDate,@TransactionNumber,@TaxCode)"

        ' One TaxExempt row is written per qualifying line; PutTaxX's rows use the same customer,
        ' date and TaxXID values.
        For lineIndex = 1 To LinesInTrans
            ' A line qualifies when its tax code is 8 or the whole transaction is marked exempt,
            ' but a line with tax code 0 is never recorded even when the exempt flag is set.
            If (wpSTax(lineIndex) = 8 Or pubTaxExemptFlag <> 0) And wpSTax(lineIndex) <> 0 Then 'code 8
                If pubVoidFlag <> 0 Then
                    DQty = wpQuantity(lineIndex) * Decimal.MinusOne
                    compare = "-(Voided)"
                ElseIf pubReturnFlag <> 0 Then
                    DQty = wpQuantity(lineIndex) * Decimal.MinusOne
                    compare = "-(Return)"
                Else
                    DQty = wpQuantity(lineIndex)
                    compare = ""
                End If

                ' With no exempt flag the code comes from the first tax slot, otherwise from the
                ' slot the flag selects; both get the "TE" prefix.
                If pubTaxExemptFlag = 0 Then
                    taxCode = "TE" & wptcode(1)
                Else
                    taxCode = "TE" & wptcode(pubTaxExemptFlag)
                End If

                ' The amount comes from the raw quantity and is rounded away from zero to
                ' pubdecimals places; for example 1.125 × 3 = 3.375 gives 3.38, and a return or
                ' void then stores -3.38.
                rabbit = wpPrice(lineIndex) * wpQuantity(lineIndex)
                rabbit = Math.Round(rabbit, pubdecimals, MidpointRounding.AwayFromZero)

                If (pubReturnFlag <> 0 Or pubVoidFlag <> 0) Then
                    rabbit = rabbit * Decimal.MinusOne
                End If

                ' A new command is built per line; the quantity sign and the "-(Voided)" or
                ' "-(Return)" suffix on TransactionNumber set return and void rows apart from
                ' sales.
                clssCmd = New System.Data.SQLite.SQLiteCommand(strQuery, clssconn)
                clssCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
                clssCmd.Parameters.AddWithValue("@LastName", cLastName)
                clssCmd.Parameters.AddWithValue("@FirstName", cFirstName)
                clssCmd.Parameters.AddWithValue("@TaxXID", pubTaxXNum)
                clssCmd.Parameters.AddWithValue("@ProductCode", wpProductNum(lineIndex))
                clssCmd.Parameters.AddWithValue("@Description", wpDes(lineIndex))
                clssCmd.Parameters.AddWithValue("@Quantity", DQty)
                clssCmd.Parameters.AddWithValue("@Amount", rabbit)
                clssCmd.Parameters.AddWithValue("@TransactionDate", sCurDateTime)
                clssCmd.Parameters.AddWithValue("@TransactionNumber", TNumString & compare)
                clssCmd.Parameters.AddWithValue("@TaxCode", taxCode)

                Try
                    clssCmd.Transaction = clssTransaction
                    clssCmd.ExecuteNonQuery()
                    clssCmd.Dispose()
                Catch ex As Exception
                    clssCmd.Dispose()
                    MessageBox.Show(ex.Message + " -- In PutTaxX", "BriraRo Error Message")
                    clssRollitBack = 1
                    ' The loop stops at the first failing insert; rows already run stay in
                    ' clssTransaction for the caller to commit or roll back.
                    Exit Sub
                End Try
            End If
        Next

    End Sub

    Sub DelPastRecords()
        Dim db As System.Data.SQLite.SQLiteCommand
        Dim strquery As String = "DELETE FROM SavedTransInfo WHERE TransNumber=@TransNumber"
        ' Receipts.db3 is opened in its own connection, with pubTrainMode placed before the file
        ' name and a one-second busy timeout, so this delete is outside clssTransaction.
        Dim strConnectionPlusFolder As String = pubConnectionWithFolder + pubTrainMode + "Receipts.db3;busy_timeout=1000"

        '*******************THIS BEGINS A DATABASE OPERATION******************
        Dim con As New System.Data.SQLite.SQLiteConnection(strConnectionPlusFolder)
        Try
            con.Open()

            db = New System.Data.SQLite.SQLiteCommand(strquery, con)
            ' The transaction number is passed as text here, while PutPastTransInfo inserts it as
            ' an integer.
            db.Parameters.AddWithValue("@TransNumber", CStr(pubTNumInteger))
            db.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Any error is swallowed; db is still Nothing when Open fails, which is why it is
            ' checked before Dispose.
            If db IsNot Nothing Then
                db.Dispose()
            End If
            con.Close()
        End Try
        '*****************THIS ENDS A DATABASE OPERATION****************
        '***Next Region PutPastTransInfo
    End Sub

    Sub PutPastTransInfo(ByVal subReference As String)

        ' An empty reference falls back to the current customer code.
        If subReference = "" Then
            subReference = CustCode
        End If

        ' Deleting first leaves one SavedTransInfo row per transaction number, so a save repeated
        ' for the same number replaces the earlier row.
        DelPastRecords()

        Dim cmd As System.Data.SQLite.SQLiteCommand
        Dim strQuery As String
        Dim sCurDateTime As String = getLongDateSQLFormat(pubHoldDate)
        Dim strConnection As String

        strQuery = "Insert Into SavedTransInfo (TransNumber,TransDate,PastTFileExtension,PastTransLocation,PastPCName,SyncFlag1,SyncFlag2,CustomerCode) VALUES (@TransNumber,@TransDate,@PastTFileExtension,@PastTransLocation,@PastPCName,@SyncFlag1,@SyncFlag2,@CustomerCode)"

        strConnection = pubConnectionWithFolder + pubTrainMode + "Receipts.db3;busy_timeout=1000"

        Dim con As New System.Data.SQLite.SQLiteConnection(strConnection)
        Try
            con.Open()
            cmd = New System.Data.SQLite.SQLiteCommand(strQuery, con)
            cmd.Parameters.AddWithValue("@TransNumber", pubTNumInteger)
            cmd.Parameters.AddWithValue("@TransDate", sCurDateTime)
            ' The stored extension is lowered by pubTellItJustChanged; for example an extension of
            ' 7 with the flag at 1 stores 6.
            cmd.Parameters.AddWithValue("@PastTFileExtension", pubBinaryFileExtension - pubTellItJustChanged)
            cmd.Parameters.AddWithValue("@PastTransLocation", PubBinaryLocation)
            cmd.Parameters.AddWithValue("@PastPCName", pubPCName)
            cmd.Parameters.AddWithValue("@SyncFlag1", 0)
            cmd.Parameters.AddWithValue("@SyncFlag2", 0)
            cmd.Parameters.AddWithValue("@CustomerCode", subReference)

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        Finally
            ' The change flag is cleared in Finally, so it is reset whether or not the insert
            ' succeeded.
            pubTellItJustChanged = 0
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            con.Close()
        End Try
    End Sub

    'END Section
    '===========SalesTotalsCalc Return===========
    '==============================================
    Private Sub SalesTotalsCalcReturn()

        Dim tRounding As Decimal
        Dim rab As Decimal
        Dim x As Integer

        Dim dept As Integer

        ' telltaxX and pubServiceSales are recomputed from scratch on each call, as are slots 0 to
        ' 400 of wpSalesTotals.
        telltaxX = 0

        For x = 0 To 400
            wpSalesTotals(x) = 0
        Next x

        pubServiceSales = 0

        ' Department slots hold three copies of each line total, at dept, dept + 100 and dept +
        ' 200, so departments must stay within 0 to 99 for the blocks not to overlap.
        For z = 1 To LinesInTrans

            '==========================================
            'if no dept, set to zero
            '==========================================

            If wpDept(z) < 1 Or wpDept(z) > 99 Then
                ' The out-of-range department is written back into wpDept, so later users of the
                ' array see 0; a line in department 150 is totalled in slots 0, 100 and 200.
                wpDept(z) = 0
            End If

            ' A line of 3.00 × 2 in department 7 gives 6.00, which is subtracted from slots 7, 107
            ' and 207.
            rab = wpPrice(z) * wpQuantity(z)
            rab = Math.Round(rab, pubdecimals, MidpointRounding.AwayFromZero)

            '==========================================
            'flags other than returns and voids 
            '==========================================
            '+ invoice
            '+100 return 
            '+200 void
            wpSalesTotals(wpDept(z)) = wpSalesTotals(wpDept(z)) - rab
            '+ invoice
            '+100 return
            '+200 void
            wpSalesTotals(wpDept(z) + 100) = wpSalesTotals(wpDept(z) + 100) - rab
            '+ invoice
            '+100 return
            '+200 void
            wpSalesTotals(wpDept(z) + 200) = wpSalesTotals(wpDept(z) + 200) - rab
            '+ invoice
            '+100 return 
            wpSalesTotals(305) = wpSalesTotals(305) - wpTransDiscount(z)
            ' Each discount goes into three summary blocks based at 300, 320 and 340, at offsets
            ' 5, 6 and 7 for transaction, quantity and promo discounts.
            wpSalesTotals(326) = wpSalesTotals(326) - wpTransDiscount(z)
            wpSalesTotals(346) = wpSalesTotals(346) - wpTransDiscount(z)
            '+ invoice
            '+100 return
            '+200 void
            wpSalesTotals(306) = wpSalesTotals(306) - wpQTYDiscount(z)
            wpSalesTotals(327) = wpSalesTotals(327) - wpQTYDiscount(z)
            wpSalesTotals(347) = wpSalesTotals(347) - wpQTYDiscount(z)
            '+ invoice
            '+100 return
            '+200 void
            wpSalesTotals(307) = wpSalesTotals(307) - wpPromoDiscount(z)
            wpSalesTotals(328) = wpSalesTotals(328) - wpPromoDiscount(z)
            wpSalesTotals(348) = wpSalesTotals(348) - wpPromoDiscount(z)

            ' Type 1 lines are summed positive into pubServiceSales and negated only when copied
            ' to the misc slots.
            If wpType(z) = 1 Then
                rab = wpPrice(z) * wpQuantity(z)
                rab = Math.Round(rab, pubdecimals, MidpointRounding.AwayFromZero)
                pubServiceSales = pubServiceSales + rab
            End If

            ' This is the same line test PutTaxX uses, so telltaxX is 1 exactly when at least one
            ' line qualifies for a TaxExempt row.
            If (wpSTax(z) = 8 Or pubTaxExemptFlag <> 0) And wpSTax(z) <> 0 Then
                telltaxX = 1
            End If

        Next z

        '++++Flags for Reports+++++
        '========Returns===========

        wpSalesTotals(313) = pubTotalTaxable1 * Decimal.MinusOne
        ' Each block uses fixed offsets from its base: +10 to +12 tax, +13 to +15 taxable, +16 to
        ' +18 exempt and +19 payment at register, all stored negated.
        wpSalesTotals(314) = pubTotalTaxable2 * Decimal.MinusOne
        wpSalesTotals(315) = pubTotalTaxable3 * Decimal.MinusOne
        wpSalesTotals(316) = pubTotalTaxexempt1 * Decimal.MinusOne
        wpSalesTotals(317) = pubTotalTaxexempt2 * Decimal.MinusOne
        wpSalesTotals(318) = pubTotalTaxexempt3 * Decimal.MinusOne

        ' Offset 8 of each block is set to 1 on every call, return or void.
        wpSalesTotals(308) = 1
        wpSalesTotals(310) = pubTotalTax1 * Decimal.MinusOne
        wpSalesTotals(311) = pubTotalTax2 * Decimal.MinusOne
        wpSalesTotals(312) = pubTotalTax3 * Decimal.MinusOne

        ' Goods exclude service sales and payment at register; for example subtotal 30, service 10
        ' and payment 5 store -15 here, -10 as misc and -5 as payment.
        wpSalesTotals(300) = ((pubSubTotal - pubServiceSales) - pubPaymentAtReg) * Decimal.MinusOne '{Total Goods}
        wpSalesTotals(301) = pubServiceSales * Decimal.MinusOne '{Total Misc} pubTTotalAllTax sys(37)

        wpSalesTotals(319) = pubPaymentAtReg * Decimal.MinusOne

        If pubReturnFlag <> 0 Then
            ' The return total is stored with the sign of subtotal less payment, unlike the
            ' negated slots around it; with the figures above it is 25.
            wpSalesTotals(302) = pubSubTotal - pubPaymentAtReg '{Return Totals donations are negative into a negative total}

            If pubSubTotal <> pubPaymentAtReg Then
                ' The return count flag is set only when something besides payment at register was
                ' returned.
                wpSalesTotals(303) = 1

            End If

        End If

        If pubVoidFlag <> 0 Then
            ' Offset 4 marks a void; a transaction with both flags set fills both the return and
            ' void slots.
            wpSalesTotals(304) = 1 '{Voids}
        End If

        '=====================================================================================================================================
        '=====LEVEL 2
        '========Returns===========

        wpSalesTotals(333) = pubTotalTaxable1 * Decimal.MinusOne
        ' The second block repeats the first at base 320 with the same offsets, so a change to one
        ' block needs the same change in the others.
        wpSalesTotals(334) = pubTotalTaxable2 * Decimal.MinusOne
        wpSalesTotals(335) = pubTotalTaxable3 * Decimal.MinusOne
        wpSalesTotals(336) = pubTotalTaxexempt1 * Decimal.MinusOne
        wpSalesTotals(337) = pubTotalTaxexempt2 * Decimal.MinusOne
        wpSalesTotals(338) = pubTotalTaxexempt3 * Decimal.MinusOne

        wpSalesTotals(329) = 1
        wpSalesTotals(330) = pubTotalTax1 * Decimal.MinusOne
        wpSalesTotals(331) = pubTotalTax2 * Decimal.MinusOne
        wpSalesTotals(332) = pubTotalTax3 * Decimal.MinusOne

        wpSalesTotals(321) = ((pubSubTotal - pubServiceSales) - pubPaymentAtReg) * Decimal.MinusOne '{Total Goods}
        wpSalesTotals(322) = pubServiceSales * Decimal.MinusOne '{Total Misc} pubTTotalAllTax sys(37)

        wpSalesTotals(339) = pubPaymentAtReg * Decimal.MinusOne

        If pubReturnFlag <> 0 Then
            wpSalesTotals(323) = pubSubTotal - pubPaymentAtReg '{Return Totals donations are negative into a negative total}

            If pubSubTotal <> pubPaymentAtReg Then
                wpSalesTotals(324) = 1

            End If

        End If

        If pubVoidFlag <> 0 Then
            wpSalesTotals(325) = 1 '{Voids}
        End If

        '=========================================
        '=====LEVEL 3========
        wpSalesTotals(353) = pubTotalTaxable1 * Decimal.MinusOne
        ' The third block repeats the layout at base 340.
        wpSalesTotals(354) = pubTotalTaxable2 * Decimal.MinusOne
        wpSalesTotals(355) = pubTotalTaxable3 * Decimal.MinusOne
        wpSalesTotals(356) = pubTotalTaxexempt1 * Decimal.MinusOne
        wpSalesTotals(357) = pubTotalTaxexempt2 * Decimal.MinusOne
        wpSalesTotals(358) = pubTotalTaxexempt3 * Decimal.MinusOne

        wpSalesTotals(349) = 1
        wpSalesTotals(350) = pubTotalTax1 * Decimal.MinusOne
        wpSalesTotals(351) = pubTotalTax2 * Decimal.MinusOne
        wpSalesTotals(352) = pubTotalTax3 * Decimal.MinusOne

        wpSalesTotals(341) = ((pubSubTotal - pubServiceSales) - pubPaymentAtReg) * Decimal.MinusOne '{Total Goods}
        wpSalesTotals(342) = pubServiceSales * Decimal.MinusOne '{Total Misc} pubTTotalAllTax sys(37)

        wpSalesTotals(359) = pubPaymentAtReg * Decimal.MinusOne

        If pubReturnFlag <> 0 Then
            wpSalesTotals(343) = pubSubTotal - pubPaymentAtReg '{Return Totals donations are negative into a negative total}

            If pubSubTotal <> pubPaymentAtReg Then
                wpSalesTotals(344) = 1

            End If

        End If

        If pubVoidFlag <> 0 Then
            wpSalesTotals(345) = 1 '{Voids}
        End If


    End Sub
    ''' <summary>
    ''' Writes a placeholder product row for each line of a return or void, using the line's own
    ''' price, tax, type and department.
    ''' </summary>
    Private Sub PutProductsIfMissing()
        Dim cmd As SQLiteCommand
        Dim strQuery As String

        strQuery = "INSERT INTO Products(ProductCode,DescriptionOne,DescriptionTwo,StandardPrice,TaxCode,TypeCode,DepartmentNumber,DepartmentName) VALUES(@ProductCode,@DescriptionOne,@DescriptionTwo,@StandardPrice,@TaxCode,@TypeCode,@DepartmentNumber,@DepartmentName)"

        For o = 1 To LinesInTrans
            ' A new command is built and disposed per line, so one failing insert does not stop
            ' the remaining lines.
            cmd = New SQLiteCommand(strQuery, clssconn)

            Try
                cmd.Parameters.AddWithValue("@ProductCode", wpProductNum(o))
                cmd.Parameters.AddWithValue("@DescriptionOne", wpDes(o))
                cmd.Parameters.AddWithValue("@DescriptionTwo", wpDes2(o))
                cmd.Parameters.AddWithValue("@StandardPrice", wpOriginalPrice(o))
                cmd.Parameters.AddWithValue("@TaxCode", wpSTax(o))
                cmd.Parameters.AddWithValue("@TypeCode", wpType(o))
                cmd.Parameters.AddWithValue("@DepartmentNumber", wpDept(o))
                ' Rows created here are marked with the fixed department name "Return/Void" rather
                ' than a looked-up name.
                cmd.Parameters.AddWithValue("@DepartmentName", "Return/Void")
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' Failures with Err.Number 5 are skipped silently; any other failure is shown and
                ' the loop goes on to the next line.
                If Err.Number <> 5 Then               'Err is built in error catching
                    MessageBox.Show(ex.Message & " -- In PutProductIfMissing, Error Number: " & Err.Number, "BriraRo Error Message")
                End If
            Finally
                cmd.Dispose()
            End Try
        Next

    End Sub

End Class
