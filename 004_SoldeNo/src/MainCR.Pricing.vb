Imports System.Math
Imports System.Data.SQLite
Imports System.Management

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    Public Sub GetPrices(ByVal WhichLine As Integer)

        Dim connection As SQLiteConnection
        Dim command As SQLiteCommand
        Dim sql As String

        Dim aCost As Decimal

        Dim myReader As SQLiteDataReader = Nothing
        Dim tempPrice As Decimal
        Dim tempPerCent As Decimal
        Dim tempvar As Integer

        sql = "SELECT * FROM Products WHERE ProductCode = @ProductCode"
        connection = New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
        command = New SQLiteCommand(sql, connection)
        Try
            connection.Open()
            command.Parameters.AddWithValue("@ProductCode", wpProductNum(WhichLine))
            ' Only the first row is read; if the product code is missing, reading a field throws
            ' and the catch zeroes the prices.
            myReader = command.ExecuteReader(CommandBehavior.SingleRow)

            myReader.Read()
            clssSPriceOR = NulltoInteger(myReader("PromotionalOnOff"))
            ' The promotional price is read only when the promotion flag is on.
            If clssSPriceOR = 0 Then clssSPrice = 0 Else clssSPrice = NullToDecimal(myReader("PromotionalPrice"))
            QtyPrice(0) = NullToDecimal(myReader("APrice"))
            QtyPrice(1) = NullToDecimal(myReader("BPrice"))
            QtyPrice(2) = NullToDecimal(myReader("CPrice"))
            QtyPrice(3) = NullToDecimal(myReader("DPrice"))
            QtyQty(0) = NullToDecimal(myReader("QtyABreak"))
            QtyQty(1) = NullToDecimal(myReader("QtyBBreak"))
            QtyQty(2) = NullToDecimal(myReader("QtyCBreak"))
            QtyQty(3) = NullToDecimal(myReader("QtyDBreak"))
            clssCustomerPrice(0) = NullToDecimal(myReader("CustomerAPrice"))
            clssCustomerPrice(1) = NullToDecimal(myReader("CustomerBPrice"))
            clssCustomerPrice(2) = NullToDecimal(myReader("CustomerCPrice"))
            clssCustomerPrice(3) = NullToDecimal(myReader("CustomerDPrice"))
            aCost = NullToDecimal(myReader("CurrentCost"))
            myReader.Close()
            connection.Close()
            'Any Customer Percents, get calculations now...
            For tempvar = 0 To 3
                ' A negative stored customer price is a percentage rather than a price; positive
                ' values pass through as fixed prices.
                If clssCustomerPrice(tempvar) < 0 Then
                    tempPerCent = clssCustomerPrice(tempvar) * -1
                    If tempPerCent > 1 Then
                        'Begin old calculation for standard cost plus, this actually calculate gross profit.
                        tempPrice = tempPerCent - Fix(tempPerCent)
                        tempPrice = (1 + tempPrice) * aCost
                        tempPrice = Round(tempPrice, pubdecimals, MidpointRounding.AwayFromZero)
                    ElseIf tempPerCent = 1 Then
                        ' Exactly -1 sells the item at current cost.
                        tempPrice = aCost
                    Else
                        ' A size below 1 is a discount off the original price, e.g. -0.2 on 10.00
                        ' gives 10.00 * 0.8 = 8.00.
                        tempPrice = wpOriginalPrice(WhichLine) * (1 - tempPerCent)
                        tempPrice = Round(tempPrice, pubdecimals, MidpointRounding.AwayFromZero)
                    End If
                    clssCustomerPrice(tempvar) = tempPrice
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message & " At:   REOne-29 ", "BriraRo Error Message")
            ' Zeroed quantity prices are skipped by the quantity-break test, and a zero promo
            ' price is never taken as the promo.
            For tempvar = 0 To 3
                QtyPrice(tempvar) = 0
                clssCustomerPrice(tempvar) = 0
            Next
            clssSPriceOR = 0
            clssSPrice = 0
            If myReader IsNot Nothing Then myReader.Close()
            connection.Close()
        End Try
    End Sub

    Public Sub Determineprice(ByVal LineNumber As Integer)  'Lowest price is the price this item will sold for...
        'PromoOffer = 1   Qty Discount = 2   Customer Priced = 3   Special Price = 12

        Dim tprice As Decimal
        Dim tcode As Byte
        Dim xprice As Decimal
        Dim xtotalDfromPercent As Decimal
        Dim xsubPrice As Decimal
        Dim xsubTotal As Decimal    'This variable is the line total before transaction discount is applied.
        Dim Ktr As Byte

        ' Code 12 keeps the price already on the line and skips promo, quantity and customer
        ' pricing.
        If wpPriceCode(LineNumber) = 12 Then
            tprice = wpPrice(LineNumber)
            tcode = 12
        Else
            tprice = wpOriginalPrice(LineNumber)
        End If

        wpTransDiscount(LineNumber) = 0
        wpQTYDiscount(LineNumber) = 0
        wpPromoDiscount(LineNumber) = 0

        If wpPriceCode(LineNumber) <> 12 Then
            Call GetPrices(LineNumber)

            ' Only a flag of exactly 1 with a promo price below the original counts as a
            ' promotion.
            If clssSPriceOR = 1 And clssSPrice < wpOriginalPrice(LineNumber) Then
                tprice = clssSPrice
                tcode = 1
            Else
                tprice = wpOriginalPrice(LineNumber)
                tcode = 0
            End If

            For Ktr = 0 To 3    'Check Quantity breaks here.
                ' Every break is checked and the lowest qualifying price wins; a zero price or a
                ' break quantity of zero or less is ignored.
                If QtyPrice(Ktr) <> 0 And QtyQty(Ktr) > 0 And wpQuantity(LineNumber) >= QtyQty(Ktr) And QtyPrice(Ktr) < tprice Then
                    tprice = QtyPrice(Ktr)
                    tcode = 2
                End If
            Next

            If pubCustIDed = 1 Then     'Check Customer code pricing level.
                Select Case pubCustPriceCode
                    Case Is = ""
                    Case Is = "S"
                    Case Is = "A"   'Code for Customer pricing level 1.
                        ' When sys(92) = 1 a positive customer-level price replaces the price
                        ' found so far even if it is higher than the promo or quantity price.
                        If clssCustomerPrice(0) > 0 And sys(92) = 1 Then   'Complusory Customer Price
                            tprice = clssCustomerPrice(0)
                            tcode = 3
                        ElseIf clssCustomerPrice(0) > 0 And clssCustomerPrice(0) < tprice Then
                            tprice = clssCustomerPrice(0)
                            tcode = 3
                        End If
                    Case Is = "B"   'Code for Customer pricing level 2.
                        If clssCustomerPrice(1) > 0 And sys(92) = 1 Then    'Complusory Customer Price
                            tprice = clssCustomerPrice(1)
                            tcode = 3
                        ElseIf clssCustomerPrice(1) > 0 And clssCustomerPrice(1) < tprice Then
                            tprice = clssCustomerPrice(1)
                            tcode = 3
                        End If
                    Case Is = "C"   'Code for Customer pricing level 3.
                        If clssCustomerPrice(2) > 0 And sys(92) = 1 Then   'Complusory Customer Price
                            tprice = clssCustomerPrice(2)
                            tcode = 3
                        ElseIf clssCustomerPrice(2) > 0 And clssCustomerPrice(2) < tprice Then
                            tprice = clssCustomerPrice(2)
                            tcode = 3
                        End If
                    Case Is = "D"   'Code for Customer pricing level 4.
                        If clssCustomerPrice(3) > 0 And sys(92) = 1 Then    'Complusory Customer Price
                            tprice = clssCustomerPrice(3)
                            tcode = 3
                        ElseIf clssCustomerPrice(3) > 0 And clssCustomerPrice(3) < tprice Then
                            tprice = clssCustomerPrice(3)
                            tcode = 3
                        End If
                End Select
            End If

        End If

        Select Case tcode 'Figure out the total discount against the regular price. Use discount against regular price if lowest price is not special price.
            Case Is = 1    ' promotinal price discount
                ' Discounts are measured against the original price for the whole quantity, e.g.
                ' (10.00 - 8.00) * 3 = 6.00; customer-level prices (code 3) record neither
                ' discount.
                wpPromoDiscount(LineNumber) = (wpOriginalPrice(LineNumber) - tprice) * (wpQuantity(LineNumber))
                wpPromoDiscount(LineNumber) = Round(wpPromoDiscount(LineNumber), pubdecimals, MidpointRounding.AwayFromZero)
            Case Is = 2    ' Quantity discount price
                wpQTYDiscount(LineNumber) = (wpOriginalPrice(LineNumber) - tprice) * (wpQuantity(LineNumber))
                wpQTYDiscount(LineNumber) = Round(wpQTYDiscount(LineNumber), pubdecimals, MidpointRounding.AwayFromZero)
        End Select

        ' Type 2 lines keep their price and get no transaction discount.
        If pubTransDiscount > 0 And wpType(LineNumber) <> 2 Then   ' Transactional discount...type 2 line is not affected by this discount...
            ' The price before the transaction discount is kept so the per-line discount below is
            ' the drop it causes.
            xprice = tprice
            ' pubTransDiscount is a fraction, so 0.10 makes the multiplier 0.90.
            xsubPrice = 1 - pubTransDiscount
            xtotalDfromPercent = (xsubPrice) * tprice
            xsubTotal = xsubPrice * wpOriginalPrice(LineNumber)
            Select Case tcode
                Case Is = 1
                    ' With sys(7) = 1 the promo price is only capped at the discounted regular
                    ' price, e.g. original 10.00, promo 8.00, 10% off gives cap 9.00, so 8.00
                    ' stays and no transaction discount is recorded; otherwise 8.00 * 0.9 = 7.20.
                    If sys(7) = 1 Then  'Are promo-priced items affected by total transaction discount ?
                        If tprice > xsubTotal Then  'Yes...if the new lowest price is greater subtotal price then put it back to the subtotal price.
                            tprice = xsubTotal
                        End If
                    Else
                        tprice = xtotalDfromPercent
                    End If
                Case Is = 2    'Is code Qty discounts affected by the total transaction discount...If bigger then use the subtotal price
                    If sys(6) = 1 Then
                        If tprice > xsubTotal Then  'Yes...if the new lowest price is greater subtotal price then put it back to the subtotal price.
                            tprice = xsubTotal
                        End If
                    Else
                        tprice = xtotalDfromPercent
                    End If
                Case Is = 3
                    ' Customer-level prices take the discount only when sys(93) = 0.
                    If sys(93) = 0 Then
                        tprice = xtotalDfromPercent
                    End If
                ' Special prices take the discount only when sys(8) = 0, and it is applied to the
                ' stored special price.
                Case Is = 12   ' Are special-priced items affected by total transaction discount ?
                    If sys(8) = 0 Then
                        tprice = (xsubPrice) * wpPrice(LineNumber)
                    End If
                ' Lines at regular price (code 0) always take the full transaction discount.
                Case Else
                    tprice = xtotalDfromPercent
            End Select

            wpTransDiscount(LineNumber) = (xprice - tprice) * wpQuantity(LineNumber)
            wpTransDiscount(LineNumber) = Round(wpTransDiscount(LineNumber), pubdecimals, MidpointRounding.AwayFromZero)
        End If

        ' The code is stored before rounding, and the rounded price is what the grid and totals
        ' use.
        wpPrice(LineNumber) = tprice
        wpPriceCode(LineNumber) = tcode

        wpPrice(LineNumber) = Round(wpPrice(LineNumber), pubdecimals, MidpointRounding.AwayFromZero)

    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        LookupPass = Trim(TextBox1.Text)
        If LookupPass <> "" Then
            Looking = sys(19) + 4
            LookUp.ShowDialog()
            LookUp.Dispose()
        Else
            ProductLookup.ShowDialog()
            ProductLookup.Dispose()
        End If
        If pubPassLookups <> "" Then
            ' The chosen code replaces the box and is entered as if typed and Enter pressed.
            TextBox1.Text = pubPassLookups
            TextBox1_Click(sender, New System.EventArgs())
            pubPassLookups = ""
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If LinesInTrans = 0 Then MessageBox.Show("There are No Items in this Transaction.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        Dim myOrigPrice As Decimal
        myOrigPrice = wpPrice(OnLine)
        ProductScrn.ShowDialog()
        ProductScrn.Dispose()
        ' The product screen can change the line, so the lowest price is worked out again unless
        ' it is special priced.
        If wpPriceCode(OnLine) <> 12 Then 'If not special priced, recalculate lowest price
            Determineprice(OnLine)
        End If
        DisplayExistingLine(OnLine)
        UpdatePriceBoxOnly()
        upDateTotal(0)
        PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
    End Sub

    Private Sub DisplayExistingLine(ByVal LineNumber As Integer)

        Dim LineTotal As Decimal
        LineTotal = 0

        LineTotal = wpQuantity(LineNumber) * wpPrice(LineNumber)
        LineTotal = Round(LineTotal, pubdecimals, MidpointRounding.AwayFromZero)

        ' Grid rows start at 0 while sale lines start at 1.
        DataGridView1.Rows(LineNumber - 1).Cells(1).Value = wpProductNum(LineNumber)
        DataGridView1.Rows(LineNumber - 1).Cells(2).Value = wpDes(LineNumber)
        DataGridView1.Rows(LineNumber - 1).Cells(3).Value = Format(wpQuantity(LineNumber), qFormat)
        DataGridView1.Rows(LineNumber - 1).Cells(4).Value = Format(wpPrice(LineNumber), pubDollarSign)
        DataGridView1.Rows(LineNumber - 1).Cells(5).Value = Format(LineTotal, pubDollarSign)

        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then 'Do both the CR and MM
            ' The second-screen grid has no product-number column, so its columns sit one lower.
            MM.dgv1.Rows(LineNumber - 1).Cells(0).Value = wpDes(LineNumber)
            MM.dgv1.Rows(LineNumber - 1).Cells(1).Value = Format(wpQuantity(LineNumber), qFormat)
            MM.dgv1.Rows(LineNumber - 1).Cells(2).Value = Format(LineTotal, pubDollarSign)
        End If

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        SigFiles.ShowDialog()
        SigFiles.Dispose()
    End Sub

    Private Sub RePrintLastReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLastReceiptToolStripMenuItem.Click
        ' pwtest returns 0 when access is allowed, which is why the past-receipt handler leaves on
        ' 1.
        If pwtest(25, 0) = 0 Then 'Access allowed.
            RePrint(0)
        End If
    End Sub

    Private Sub PrintPastReceiptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPastReceiptToolStripMenuItem.Click
        If pwtest(24, 0) = 1 Then Exit Sub
        TPast.ShowDialog()
        TPast.Dispose()
        If IsNumeric(PassBackFromFormString) = False Then Exit Sub
        PassBackFromFormInteger = CInt(PassBackFromFormString)
        Receipt.ShowDialog()
        Receipt.Dispose()
    End Sub

    Private Sub ScrollType1(ByVal someString As String) ' scrolling message type 1 meaning AAAaaa becomes  aaaA etc...

        'The ‘myStrings’ array stores each possible scrolling location of the supplied string,
        'which is later processed to display the string in a scrolling manner.

        Dim i As Integer
        Dim subString As String

        ' myStrings needs pubScrollingText.Length + 1 entries; at i = Length, Substring returns an
        ' empty string, so the last frame is blank.
        For i = 0 To pubScrollingText.Length   'Scroll left to right.
            subString = ""
            subString = someString.Substring(i)
            myStrings(i) = subString
        Next

    End Sub

    Private Sub ScrollType2(ByVal someString As String)  'Scroll in ( <--   view ) mode...

        '“wrap-around” method, meaning the characters that are lost off the left 
        'side should “wrap-around” to the right side. To achieve this, one simple idea is to 
        'append a space as well as the characters lost off the left characters to the right side.

        Dim i As Integer            'This code is based on an algorithm (pseudo-code) shown below:
        Dim subString As String     'Find Maximum scroll = string length (MS=SL)
        '                                   For I=0 to MS
        '                                       Take substring from I to end of string + a space + substring from index 0 to I
        'This should give all possible formats we need. (index starts at 0)

        For i = 0 To pubScrollingText.Length   'Scroll right to left.
            subString = ""
            ' For "ABC" this gives "ABC ", "BC A", "C AB" and " ABC", so the text wraps with a
            ' single space gap.
            subString = someString.Substring(i) & " " & someString.Substring(0, i)
            myStrings(i) = subString
        Next

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        position = position + 1
        Dim nextString As String
        nextString = myStrings(position)
        Label9.Text = nextString
        ' After the last frame, position goes to -1 so the next tick shows frame 0; for a length
        ' of 3, frames 0 to 3 repeat.
        If position = pubScrollingText.Length Then
            position = -1
        End If
    End Sub

    Private Sub EditToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem1.Click

    End Sub

    Private Sub SelectPrinterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectPrinterToolStripMenuItem.Click
        PassBackFromFormByte = 0
        SelectPrinter.ShowDialog()
        SelectPrinter.Dispose()
        Exit Sub
    End Sub

    Private Sub CustomerDisplayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerDisplayToolStripMenuItem.Click
        Dim OriginalSetting As Byte
        OriginalSetting = sys(40)
        PassBackFromFormByte = 0
        CustDisplayPrefs.ShowDialog()
        CustDisplayPrefs.Dispose()
        ' A nonzero value from the preferences form means nothing is applied; it is reset to 0 for
        ' the next use.
        If PassBackFromFormByte <> 0 Then PassBackFromFormByte = 0 : Exit Sub
        ' Setting 3 becomes 1 when the display started as 0, otherwise it goes back to the
        ' original setting.
        If sys(40) = 3 Then
            If OriginalSetting = 0 Then
                sys(40) = 1
                AdjustToScreenSize()
            Else
                sys(40) = OriginalSetting
                AddButtons()
            End If
        Else
            If OriginalSetting <> 0 Then
                AdjustToScreenSize()
            Else
                If OriginalSetting = 0 And sys(40) = 0 Then
                Else
                    AddButtons()
                End If
            End If
        End If
        ' Scrolling runs only with display setting 0, scroll option 0, text longer than one
        ' character and an empty sale; the frames are built before the timer starts.
        If sys(40) = 0 And sys(41) = 0 And pubScrollingText.Length > 1 And LinesInTrans = 0 Then
            ScrollType2(pubScrollingText)
            Timer1.Interval = pubScrollSpeed
            Timer1.Enabled = True
            Timer1.Start()
        Else
            If sys(40) = 0 And sys(41) = 1 And LinesInTrans = 0 Then
                Timer1.Stop()
                Timer1.Enabled = False
                Label9.Text = pubScrollingText
            Else
                Timer1.Stop()
                Timer1.Enabled = False
            End If
        End If

    End Sub

    Private Sub PreferencesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem1.Click

    End Sub

    Private Sub ResetDefaultColorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDefaultColorsToolStripMenuItem.Click

        Call DefaultColors()
        SetAllColors()
        PutCRVariables(0)

    End Sub

    Private Sub InputBoxAndHighlightBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputBoxAndHighlightBarToolStripMenuItem.Click
        Dim temp As Integer
        temp = RGBToColor(RalvatraColors(1))
        ' RGBAnswer entries go to Color.FromArgb in the order alpha, red, green, blue.
        ColorDialog1.Color = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.BackColor = ColorDialog1.Color
            Panel3.BackColor = ColorDialog1.Color
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = ColorDialog1.Color
            DataGridView1.Invalidate()
            RalvatraColors(1) = ConvertToRGBString(ColorDialog1.Color.ToString)
            PutCRVariables(0)
        End If
    End Sub

End Class
