' Posts a checkout to the CustomerAccounts table, runs card transactions through a late-bound
' payment COM component, and prints the card slip. PutAR writes item, tax, cash-difference and
' account-charge rows, and PutPayment writes the payment-type lines. Both use the same INSERT
' shape, customer fields, transaction number and date, and both enlist every insert in
' clssTransaction. On error they show a message and set clssRollitBack to 1 rather than throwing,
' and on a void each deletes the transaction's rows and stops. PayGuard copies the component's
' reply into shared card fields, and except for reversals PrintPayGuardSlip then reads them,
' writes a copy to a temp file and prints the slip.
Imports System.Data.SQLite
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one row per non-payment sale line, an optional tax row, an optional row for the gap
    ''' between the sale total and wptend(8), and a final account-charge row. AccountCode tags each
    ''' kind: 0 for items, 1 for tax, 2 for the gap and 4 for the charge.
    ''' </summary>
    Private Sub PutAR()
        Dim ARCmd As SQLiteCommand
        Dim astring As String
        Dim sourceAmount As Decimal
        Dim PayAmount As Decimal
        Dim RefDescription As String = ""
        Dim TransactionDateString As String
        Dim Line As Integer
        Dim bstring As String = ""
        ' Computed once so that every row of this transaction carries the same TransactionDate.
        TransactionDateString = getLongDateSQLFormat(pubHoldDate)
        Try
            ' A void writes nothing new and removes every row with this transaction number,
            ' including rows PutPayment wrote.
            If pubVoidFlag <> 0 Then
                'Delete from CustomerAccounts
                astring = "DELETE FROM CustomerAccounts WHERE TransactionNumber=@TransactionNumber"
                ARCmd = New SQLiteCommand(astring, clssconn)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
                Exit Sub
            End If
            ' One parameterized statement text is reused for every row below; each row gets its
            ' own command object.
            astring = "INSERT INTO CustomerAccounts(CustomerCode,LastName,FirstName," _
            & "TransactionNumber,TransactionDate,ProductCode,Reference,Quantity,ItemCharge," _
            & "ItemPayment,Charge,Payment,AccountCode) " _
            & "VALUES(@CustomerCode,@LastName,@FirstName,@TransactionNumber," _
            & "@TransactionDate,@ProductCode,@Reference,@Quantity,@ItemCharge,@ItemPayment," _
            & "@Charge,@Payment,@AccountCode)"

            'put all lines bought today
            For Line = 1 To LinesInTrans
                ' A sale's payment lines are posted by PutPayment; a return has no PutPayment.
                If wpType(Line) = 2 And pubReturnFlag = 0 Then Continue For
                ' Worked example: price 2.345 times quantity 3 gives 7.035, which rounds to 7.04
                ' with pubdecimals = 2 because midpoints round away from zero.
                sourceAmount = wpPrice(Line) * wpQuantity(Line)
                sourceAmount = System.Math.Round(sourceAmount, CInt(pubdecimals), MidpointRounding.AwayFromZero)
                ' On a return the amount is negated so the row credits the account, for example
                ' -7.04 instead of 7.04.
                If pubReturnFlag <> 0 Or pubVoidFlag <> 0 Then
                    sourceAmount = sourceAmount * -1
                    If pubReturnFlag <> 0 Then
                        bstring = "Return-" & bstring
                    Else
                        bstring = "Void-" & bstring

                    End If
                End If
                ' Item rows carry the amount only in ItemCharge; the other money columns are zero
                ' and AccountCode is 0.
                ARCmd = New SQLiteCommand(astring, clssconn)
                ARCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
                ARCmd.Parameters.AddWithValue("@LastName", cLastName)
                ARCmd.Parameters.AddWithValue("@FirstName", cFirstName)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.Parameters.AddWithValue("@TransactionDate", TransactionDateString)
                ARCmd.Parameters.AddWithValue("@ProductCode", wpProductNum(Line))
                ARCmd.Parameters.AddWithValue("@Reference", wpDes(Line))
                ARCmd.Parameters.AddWithValue("@Quantity", wpQuantity(Line))
                ARCmd.Parameters.AddWithValue("@ItemCharge", sourceAmount)
                ARCmd.Parameters.AddWithValue("@ItemPayment", 0)
                ARCmd.Parameters.AddWithValue("@Charge", 0)
                ARCmd.Parameters.AddWithValue("@Payment", 0)
                ARCmd.Parameters.AddWithValue("@AccountCode", 0)
                ' Enlisting in the shared clssTransaction makes these rows commit or roll back
                ' together with the rest of that transaction.
                ARCmd.Transaction = clssTransaction
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
            Next Line

            ' The tax row is written only when there is tax and sys(85) is not 2. It uses Quantity
            ' 1, AccountCode 1 and a negative amount on returns.
            If pubTotalAllTax <> 0 And sys(85) <> 2 Then
                sourceAmount = pubTotalAllTax
                If pubReturnFlag <> 0 Or pubVoidFlag <> 0 Then
                    sourceAmount = sourceAmount * -1
                End If
                ARCmd = New SQLiteCommand(astring, clssconn)
                ARCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
                ARCmd.Parameters.AddWithValue("@LastName", cLastName)
                ARCmd.Parameters.AddWithValue("@FirstName", cFirstName)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.Parameters.AddWithValue("@TransactionDate", TransactionDateString)
                ARCmd.Parameters.AddWithValue("@ProductCode", "")
                ARCmd.Parameters.AddWithValue("@Reference", "Sales Tax")
                ARCmd.Parameters.AddWithValue("@Quantity", 1)
                ARCmd.Parameters.AddWithValue("@ItemCharge", sourceAmount)
                ARCmd.Parameters.AddWithValue("@ItemPayment", 0)
                ARCmd.Parameters.AddWithValue("@Charge", 0)
                ARCmd.Parameters.AddWithValue("@Payment", 0)
                ARCmd.Parameters.AddWithValue("@AccountCode", 1)
                ARCmd.Transaction = clssTransaction
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
            End If

            'put Partial cash or cash change
            If pubSubTotal + pubTotalAllTax <> wptend(8) Then
                ' This runs only when the sale total differs from wptend(8). Example: subtotal 100
                ' plus tax 8 against wptend(8) = 60 gives a "Partial Payment" row with ItemPayment
                ' 48. With wptend(8) = 120 it gives a "Cash (Charged to Account)" row with
                ' ItemCharge 12.
                If pubSubTotal + pubTotalAllTax > wptend(8) Then
                    '  starting to pay
                    bstring = "Partial Payment @Checkout"
                    PayAmount = pubSubTotal + pubTotalAllTax - wptend(8)
                    sourceAmount = 0
                Else
                    '  Charging some to account
                    bstring = "Cash (Charged to Account)"
                    sourceAmount = wptend(8) - (pubSubTotal + pubTotalAllTax)
                    PayAmount = 0
                End If
                'all this because of returns to cash
                If pubReturnFlag <> 0 Or pubVoidFlag <> 0 Then
                    ' On a return both money columns are negated and the reference gets the
                    ' "Return-" prefix, so the 48 example becomes ItemPayment -48.
                    sourceAmount = sourceAmount * -1
                    PayAmount = PayAmount * -1
                    If pubReturnFlag <> 0 Then
                        bstring = "Return-" & bstring
                    Else
                        bstring = "Void-" & bstring
                    End If
                End If
                ' The gap row uses AccountCode 2 and puts its amount in ItemCharge or ItemPayment,
                ' never in Charge or Payment.
                ARCmd = New SQLiteCommand(astring, clssconn)
                ARCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
                ARCmd.Parameters.AddWithValue("@LastName", cLastName)
                ARCmd.Parameters.AddWithValue("@FirstName", cFirstName)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.Parameters.AddWithValue("@TransactionDate", TransactionDateString)
                ARCmd.Parameters.AddWithValue("@ProductCode", "")
                ARCmd.Parameters.AddWithValue("@Reference", bstring)
                ARCmd.Parameters.AddWithValue("@Quantity", 1)
                ARCmd.Parameters.AddWithValue("@ItemCharge", sourceAmount)
                ARCmd.Parameters.AddWithValue("@ItemPayment", PayAmount)
                ARCmd.Parameters.AddWithValue("@Charge", 0)
                ARCmd.Parameters.AddWithValue("@Payment", 0)
                ARCmd.Parameters.AddWithValue("@AccountCode", 2)
                ARCmd.Transaction = clssTransaction
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
            End If
            ' put one transaction to Tender the whole sale on Account
            sourceAmount = wptend(8)
            ' The final row is written for every non-void call and puts wptend(8) in the Charge
            ' column with AccountCode 4. Example: a return with wptend(8) = 60 posts Charge -60
            ' with the reference "Sales Return from Account".
            If pubReturnFlag <> 0 Then
                sourceAmount = sourceAmount * -1
                RefDescription = "Sales Return from Account"
            ElseIf pubVoidFlag <> 0 Then
                sourceAmount = sourceAmount * -1
                RefDescription = "Voided Charge"
            Else
                RefDescription = "Charged To Account"
            End If
            ARCmd = New SQLiteCommand(astring, clssconn)
            ARCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
            ARCmd.Parameters.AddWithValue("@LastName", cLastName)
            ARCmd.Parameters.AddWithValue("@FirstName", cFirstName)
            ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
            ARCmd.Parameters.AddWithValue("@TransactionDate", TransactionDateString)
            ARCmd.Parameters.AddWithValue("@ProductCode", "")
            ARCmd.Parameters.AddWithValue("@Reference", RefDescription)
            ARCmd.Parameters.AddWithValue("@Quantity", 1)
            ARCmd.Parameters.AddWithValue("@ItemCharge", 0)
            ARCmd.Parameters.AddWithValue("@ItemPayment", 0)
            ARCmd.Parameters.AddWithValue("@Charge", sourceAmount)
            ARCmd.Parameters.AddWithValue("@Payment", 0)
            ARCmd.Parameters.AddWithValue("@AccountCode", 4)
            ARCmd.Transaction = clssTransaction
            ARCmd.ExecuteNonQuery()
            ARCmd.Dispose()

        Catch ex As Exception
            ' Any failure shows the message, flags clssRollitBack = 1 and returns. Rows already
            ' inserted remain part of clssTransaction, and no exception reaches the caller.
            MessageBox.Show(ex.Message & " -- In PutAR, Error Number: " & Err.Number, "BriraRo Error Message")
            clssRollitBack = 1
            ARCmd.Dispose()
            Exit Sub
        Finally
        End Try
    End Sub

    'put payment lines of the transaction into CustomerAccounts table
    Private Sub PutPayment()
        ' Posts each line of type 2 as an AccountCode 3 row with its amount in both ItemPayment
        ' and Payment. The item columns stay zero.
        Dim ARCmd As SQLiteCommand
        Dim pstring As String
        Dim sourceAmount As Decimal
        Dim TransactionDateString As String
        Dim Line As Integer
        Dim bstring As String = ""

        pstring = "INSERT INTO CustomerAccounts(CustomerCode,LastName,FirstName," _
            & "TransactionNumber,TransactionDate,ProductCode,Reference,Quantity,ItemCharge," _
            & "ItemPayment,Charge,Payment,AccountCode) " _
            & "VALUES(@CustomerCode,@LastName,@FirstName,@TransactionNumber," _
            & "@TransactionDate,@ProductCode,@Reference,@Quantity,@ItemCharge,@ItemPayment," _
            & "@Charge,@Payment,@AccountCode)"
        ' The date comes from pubHoldDate, the same source PutAR uses, so payment rows and charge
        ' rows of one transaction share a date.
        TransactionDateString = getLongDateSQLFormat(pubHoldDate)


        Try
            ' The void path is the same delete PutAR runs; calling both on a void deletes the same
            ' rows twice, which changes nothing.
            If pubVoidFlag <> 0 Then
                'Delete from CustomerAccounts
                pstring = "DELETE FROM CustomerAccounts WHERE TransactionNumber=@TransactionNumber"
                ARCmd = New SQLiteCommand(pstring, clssconn)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
                Exit Sub
            End If

            For Line = 1 To LinesInTrans
                ' This mirrors PutAR's skip: on a sale, type 2 lines are posted only here and all
                ' other lines only there, so no line is posted twice.
                If wpType(Line) <> 2 Then Continue For
                'this is it. Lets make a pay transaction here
                sourceAmount = wpPrice(Line) * wpQuantity(Line)
                ' Same rounding rule as PutAR, so a 2.345 × 3 payment line also posts 7.04.
                sourceAmount = System.Math.Round(sourceAmount, CInt(pubdecimals), MidpointRounding.AwayFromZero)

                ' The reference is the line's own description, prefixed on returns, for example
                ' "Return-" followed by the description.
                bstring = wpDes(Line)
                If pubReturnFlag <> 0 Or pubVoidFlag <> 0 Then
                    sourceAmount = sourceAmount * -1
                    If pubReturnFlag <> 0 Then
                        bstring = "Return-" & bstring
                    Else
                        bstring = "Void-" & bstring
                    End If
                End If
                ARCmd = New SQLiteCommand(pstring, clssconn)
                ARCmd.Parameters.AddWithValue("@CustomerCode", CustCode)
                ARCmd.Parameters.AddWithValue("@LastName", cLastName)
                ARCmd.Parameters.AddWithValue("@FirstName", cFirstName)
                ARCmd.Parameters.AddWithValue("@TransactionNumber", pubTNumInteger)
                ARCmd.Parameters.AddWithValue("@TransactionDate", TransactionDateString)
                ARCmd.Parameters.AddWithValue("@ProductCode", wpProductNum(Line))
                ARCmd.Parameters.AddWithValue("@Reference", bstring)
                ARCmd.Parameters.AddWithValue("@Quantity", wpQuantity(Line))
                ARCmd.Parameters.AddWithValue("@ItemCharge", 0)
                ARCmd.Parameters.AddWithValue("@ItemPayment", sourceAmount)
                ARCmd.Parameters.AddWithValue("@Charge", 0)
                ' The same rounded amount goes into both ItemPayment and Payment.
                ARCmd.Parameters.AddWithValue("@Payment", sourceAmount)
                ARCmd.Parameters.AddWithValue("@AccountCode", 3)
                ARCmd.Transaction = clssTransaction
                ARCmd.ExecuteNonQuery()
                ARCmd.Dispose()
            Next Line


        Catch ex As Exception
            MessageBox.Show(ex.Message & " -- In PutPayment, Error Number: " & Err.Number, "BriraRo Error Message")
            ' Same error contract as PutAR: show the message, set clssRollitBack to 1 and return
            ' without rethrowing.
            clssRollitBack = 1
            ARCmd.Dispose()
            Exit Sub
        Finally
        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Clears the duplicate-transaction guard before handing off to the Button2_Click handler
        ' with fresh event args.
        clssSTOPduplicateTrns = 0
        Call Button2_Click(sender, New System.EventArgs)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' The dialog is shown modally, and the instance is disposed once it closes.
        RcptLines.ShowDialog()
        RcptLines.Dispose()

    End Sub

    Public Shared Function ResizeImage(ByVal InputImage As Image) As Image
        ' Stretches the image to exactly 180×50 pixels whatever its aspect ratio. It returns a new
        ' bitmap and does not touch the source; the caller disposes both.
        Return New Bitmap(InputImage, New Size(180, 50))
    End Function

    Sub PayGuard(ByVal TransType As Integer)
        ' TransType 0 is a sale of pubPassAmounttoCC; 1 (debit) and 2 (credit) reverse the charge
        ' pubholdLastRefNum on a purchase, or return pubPassAmounttoCC on a return. clsspassback
        ' gets 2 (approved), 4 (partly approved) or 0 (not processed), and the slip's fields are
        ' set from PayGuardian's answer.
        Dim PGTrans As Object
        Dim PGAnswer As Object
        Dim TransName As String = "SALE"
        Dim RefID As String = ""
        ' These are reset first, so a startup failure or a non-approved answer leaves clsspassback
        ' and DollarsApproved at 0.
        clsspassback = 0
        DollarsApproved = 0
        ' Mapping examples: TransType 0 gives SALE with an empty RefID. A nonzero TransType
        ' outside a return gives REVERSAL of pubholdLastRefNum. A nonzero TransType during a
        ' return gives RETURN.
        If TransType <> 0 And pubReturnFlag = 0 Then
            TransName = "REVERSAL"
            RefID = pubholdLastRefNum
        ElseIf TransType <> 0 Then
            TransName = "RETURN"
            ' Only debit returns send a reference, taken from pubHoldRefNums(2); credit returns
            ' send an empty RefID.
            If DebitTrans = 1 Then RefID = pubHoldRefNums(2)
        End If
        Try
            ' PGTrans and PGAnswer are late-bound objects, so a wrong member name shows up only at
            ' run time. Errors from reading the answer after this Try block are not caught here.
            PGTrans = CreateObject("PayGuardian.Transaction")
            ' DebitTrans picks DEBIT or CREDIT. The amount always comes from pubPassAmounttoCC,
            ' and TNumString goes along as the last argument.
            PGAnswer = PGTrans.ProcessTransaction(TransName, If(DebitTrans = 1, "DEBIT", "CREDIT"), CDec(pubPassAmounttoCC), RefID, TNumString)
        Catch ex As Exception
            MessageBox.Show("PayGuardian cannot be started: " & ex.Message, "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' The result code is compared case-insensitively; anything other than APPROVED shows the
        ' component's message and returns with clsspassback still 0.
        If UCase(PGAnswer.ResultCode) <> "APPROVED" Then
            MessageBox.Show("Processing Failed:  " & PGAnswer.Message, "Returning to Tender Window", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' These shared fields are what PrintPayGuardSlip prints. pubholdLastRefNum becomes the
        ' reference a later REVERSAL sends.
        DollarsApproved = PGAnswer.ApprovedAmount
        pubholdLastRefNum = PGAnswer.RefID
        pubStrRefID = PGAnswer.RefID
        pubStrAuthCode = PGAnswer.AuthCode
        pubStrCardNumber = PGAnswer.CardNumber
        pubStrCardType = PGAnswer.CardType
        pubPinVerified = PGAnswer.PinVerified
        pubEntryMethod = PGAnswer.EntryMethod
        pubChipCardAID = PGAnswer.ChipCardAID
        clssCardType = GetCardType(pubStrCardType)
        ' Only a SALE can be partly approved. Example: 50.00 requested and 30.00 approved gives
        ' clsspassback 4, while an equal amount or any return or reversal gives 2.
        If TransName = "SALE" And DollarsApproved < CDec(pubPassAmounttoCC) Then
            clsspassback = 4
        Else
            clsspassback = 2
        End If
        ' Reversals print no slip. TransType becomes the slip's SaleorReturn, so 0 prints "Sale"
        ' and any other value prints "Return/Credit".
        If TransName <> "REVERSAL" Then PrintPayGuardSlip(CByte(TransType))
    End Sub


    ''' <summary>
    ''' Builds the slip text from the shared card fields and always writes it to Tempslip.api under
    ''' POSPath. When sys(57) is nonzero it also prints the slip, with a signature block on credit
    ''' sales, and can print a second copy.
    ''' </summary>
    Sub PrintPayGuardSlip(ByVal SaleorReturn As Byte)

        ' The receipt printer becomes the system default before ThePrinter is created below.
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        System.Windows.Forms.Application.DoEvents()
        Dim intloop As Integer
        Dim filenum As Integer
        Dim filenum1 As Integer
        Dim DebitCredit As String
        Dim TransactionString As String
        Dim DashesPosition As Integer
        Dim i As Integer
        Dim signum As Integer
        Dim tempstring As String
        Dim CRLF As String
        Dim AdditTextstring As String
        Dim TransactionType As String
        Dim APPPATH As String
        Dim ThePrinter As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer()
        Dim invstring(3) As String
        Dim plinelen As Integer
        Dim signaturenum As Integer
        Dim signatureimage As Image = Nothing
        tempstring = ""
        On Error GoTo err1
        ' The 32-bit Program Files folder is used only to find the signature bitmap for this
        ' reference ID.
        APPPATH = System.Environment.GetEnvironmentVariable("ProgramFiles(x86)")
        TransactionString = Format(System.Convert.ToDecimal(pubPassAmounttoCC), pubDollarSign)
        If DebitTrans = 1 Then
            DebitCredit = "Debit"
        Else
            DebitCredit = "Credit"
        End If
        ' Empty header lines default to a single space, so the slip always starts with four header
        ' lines.
        For intloop = 0 To 3
            invstring(intloop) = " "
        Next
        ' The line width is 42 characters when sys(116) is 1 and 40 otherwise. Midway turns it
        ' into the left padding that centers each header line.
        If sys(116) = 1 Then
            plinelen = 42
        Else
            plinelen = 40
        End If
        If wpinvoice(0) <> "" Then
            DashesPosition = Midway(wpinvoice(0), plinelen)
            invstring(0) = Space(DashesPosition) & wpinvoice(0)
        End If
        If wpinvoice(1) <> "" Then
            DashesPosition = Midway(wpinvoice(1), plinelen)
            invstring(1) = Space(DashesPosition) & wpinvoice(1)
        End If
        If wpinvoice(2) <> "" Then
            DashesPosition = Midway(wpinvoice(2), plinelen)
            invstring(2) = Space(DashesPosition) & wpinvoice(2)
        End If
        If wpinvoice(3) <> "" Then
            DashesPosition = Midway(wpinvoice(3), plinelen)
            invstring(3) = Space(DashesPosition) & wpinvoice(3)
        End If

        ' Card numbers longer than 4 characters are masked to twelve asterisks plus the last four
        ' digits. This overwrites the shared pubStrCardNumber itself, not just the printed copy.
        If Len(pubStrCardNumber) > 4 Then
            pubStrCardNumber = "************" & Microsoft.VisualBasic.Right(pubStrCardNumber, 4)
        End If
        If SaleorReturn = 0 Then
            TransactionType = "Sale"
        Else
            TransactionType = "Return/Credit"
        End If

        CRLF = vbCrLf
        AdditTextstring = ""
        EmployeeName = Trim(EmployeeName)
        If EmployeeName <> "" And sys(102) = 1 Then AdditTextstring = "Cashier: " & EmployeeName & CRLF
        tempstring = ""

        ' The slip date comes from the system's current date through DateString, while the time
        ' comes from pubHoldTime.
        tempstring = invstring(0) & CRLF & invstring(1) & CRLF & invstring(2) & CRLF & invstring(3) & CRLF & " " & CRLF
        ' sales tickets
        tempstring = tempstring + "  DATE: " + DateString + CRLF + _
                  "  TIME: " & Microsoft.VisualBasic.Compatibility.VB6.Support.Format(pubHoldTime, "medium time") & CRLF & " " & CRLF
        tempstring = tempstring + "Transaction Type: " + TransactionType + CRLF + _
                                       "Tender Type: " + DebitCredit + CRLF + _
        "Result: APPROVED" & CRLF + _
        "Authorization Code: " + pubStrAuthCode + CRLF + _
        "Reference ID: " + pubStrRefID + CRLF + _
        "Receipt No. " + TNumString + CRLF + _
        "Account No.: " + pubStrCardNumber + CRLF + _
        "Card Issuer: " + pubStrCardType
        ' The PIN line appears only when the reply had one, and the entry method prints only
        ' together with a chip card AID.
        If pubPinVerified <> "" Then tempstring = tempstring + CRLF + "Pin Verified: " + pubPinVerified
        If pubChipCardAID <> "" Then
            tempstring = tempstring & CRLF & "Entry Method: " & pubEntryMethod & CRLF & _
            "Chip Card AID: " & pubChipCardAID
        End If

        tempstring = tempstring + CRLF + CRLF + _
        "    Amount:  " & TransactionString & CRLF

        tempstring = tempstring + " " + CRLF ' allow 2 lines below each slip for tear off
        ThePrinter.FontName = "Courier New"
        ' The font depends on sys(116): 7.4 pt plain for 0, 8.1 pt bold for 1, and bold
        ' pubAlternateFontSize for 2 or 3. Other values keep the printer's default size.
        If sys(116) = 0 Then
            ThePrinter.FontSize = 7.4
        ElseIf sys(116) = 1 Then
            ThePrinter.FontBold = True
            ThePrinter.FontSize = 8.1
        ElseIf sys(116) = 2 Then
            ThePrinter.FontBold = True
            ThePrinter.FontSize = pubAlternateFontSize
        ElseIf sys(116) = 3 Then
            ThePrinter.FontBold = True
            ThePrinter.FontSize = pubAlternateFontSize
        End If
        ' The file copy is written before the print check, so it exists even when printing is
        ' turned off.
        filenum = FreeFile()
        FileOpen(filenum, POSPath + "Tempslip.api", OpenMode.Output)
        PrintLine(filenum, " ")
        PrintLine(filenum, tempstring)

        ' Only credit sales, where SaleorReturn is 0 and DebitTrans is 0, get the signature line
        ' and the cardholder agreement.
        If SaleorReturn = 0 And DebitTrans = 0 Then
            PrintLine(filenum, "Signature:")
            PrintLine(filenum, " ")
            PrintLine(filenum, " ")
            PrintLine(filenum, " ")
            PrintLine(filenum, "X_________________________________________")
            PrintLine(filenum, " ")
            PrintLine(filenum, "BUYER AGREES TO PAY TOTAL AMOUNT ABOVE")
            PrintLine(filenum, "ACCORDING TO CARDHOLDER'S AGREEMENT")
            PrintLine(filenum, "WITH ISSUER")
        End If
        PrintLine(filenum, " ")
        FileClose(filenum)

        System.Windows.Forms.Application.DoEvents()
        ' When sys(57) is 0 the routine stops after the file copy and nothing is printed.
        If sys(57) = 0 Then Exit Sub
' Reprints jump back here and resend the same tempstring and signature block.
NewAttempt:
        ThePrinter.Print("")
        ThePrinter.Print(tempstring)
        If SaleorReturn = 0 And DebitTrans = 0 Then
            ThePrinter.Print("Signature:")
            ' The stored signature prints only when sys(59) is 0 and a BMP named after pubStrRefID
            ' exists. It goes on a new page, resized to 180×50, at x = 30 in pixel units
            ' (ScaleMode 3).
            If sys(59) = 0 Then
                If System.IO.File.Exists(APPPATH & "\BridgePay\PayGuardian\Config\receipts\signature\" & pubStrRefID & ".BMP") = True Then
                    ThePrinter.NewPage()
                    Dim filepath As String = APPPATH & "\BridgePay\PayGuardian\Config\receipts\signature\" & pubStrRefID & ".BMP"
                    Dim loadedimage As Image = New Bitmap(filepath)
                    signatureimage = ResizeImage(loadedimage)
                    loadedimage.Dispose()
                    signaturenum = 10
                    ThePrinter.ScaleMode = 3
                    ThePrinter.PaintPicture(signatureimage, 30, 0)
                End If
            End If
            For i = 1 To 3
                ThePrinter.Print("")
            Next
            ThePrinter.Print("X_________________________________________")
            ThePrinter.Print("")
            ThePrinter.Print("BUYER AGREES TO PAY TOTAL AMOUNT ABOVE")
            ThePrinter.Print("ACCORDING TO CARDHOLDER'S AGREEMENT")
            ThePrinter.Print("WITH ISSUER")
            ThePrinter.Print(" ")
        End If
        ThePrinter.Print(" ")
        ' Feed lines: sys(105) = 3 prints two blank lines and then ".", while sys(105) = 0 or less
        ' prints neither.
        For i = 1 To sys(105) - 1
            ThePrinter.Print(" ")
        Next
        If sys(105) > 0 Then
            ThePrinter.Print(".") ' a little more whitespace after slip is the last printed line on slip
        End If
        ' EndDoc sends the slip to the printer. The signature image is disposed after each copy
        ' and reloaded from file if the slip is reprinted.
        ThePrinter.EndDoc()
        If signatureimage IsNot Nothing Then
            signatureimage.Dispose()
            signatureimage = Nothing
        End If
        System.Windows.Forms.Application.DoEvents()
        ' signum limits this to one extra copy per call, and only when sys(57) is above 1. If
        ' sys(58) is 1 the cashier is asked first; otherwise the copy prints automatically.
        If sys(57) > 1 And signum = 0 Then
            signum = 1
            If sys(58) = 1 Then
                If MessageBox.Show("Print Another Charge Slip?", "Mutiple Charge Slips", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    GoTo NewAttempt
                End If
            Else
                GoTo NewAttempt
            End If
        End If
        Exit Sub
err1:
        ' Error 62 resumes at the next statement. Any other error closes both file numbers and
        ' ends the routine without a message.
        If Err.Number = 62 Then
            Resume Next
        End If
        On Error Resume Next
        FileClose(filenum)
        FileClose(filenum1)
    End Sub

End Class
