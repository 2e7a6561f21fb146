' Builds and maintains the lines of the current sale in DataGridView1, using a set of parallel wp
' arrays indexed by line number from 1. GetProductsLong looks up the product code waiting in slot
' LinesInTrans + 1 and fills that slot, asking for serial number, scale weight, quantity or price
' where needed. It reports its outcome through clssPassByteBetweenSubs. DisplayNewLine, the
' UpdateLine routines, DeleteLine and combineQTY then show, change, remove or merge lines, keeping
' OnLine (1-based) and the selected grid row (OnLine - 1) together. When more than one screen is
' listed and sys(32) and pubMMTempOff are both 0, each grid change is also made on MM.dgv1.
Imports System.Data.SQLite

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    Private Sub DisplayNewLine(ByVal PCode As String, ByVal Des As String, ByVal Qty As Decimal, ByVal SPrice As Decimal)


        Dim linePrice As Decimal
        Dim linePrice2 As String

        linePrice = Qty * SPrice
        ' Rounds half away from zero to pubDecimals places, so with 2 decimals a quantity of 3 at
        ' 1.335 gives 4.005, which becomes 4.01.
        linePrice = decimal.Round(Lineprice, pubDecimals, MidpointRounding.AwayFromZero)
        linePrice2 = Format(linePrice, pubDollarSign)

        ' Column order is line number, code, description, quantity, unit price and extended price;
        ' QtyUpdateLine, DollarUpdateLine and combineQTY write cells 3 to 5 by these positions.
        ' LinesInTrans must already count this line.
        DataGridView1.Rows.Add(linesintrans.ToString, PCode, Des, Format(Qty, qFormat), Format(SPrice, pubDollarSign), linePrice2)

        ' Validate to see if the screen need to scroll to display this line
        If LinesInTrans >= LinesOnScreen Then
            ' With 12 lines and 10 rows on screen the first visible row index becomes 12 - 9 = 3.
            DataGridView1.FirstDisplayedScrollingRowIndex = LinesInTrans - (LinesOnScreen - 1)
        Else
            ' While the sale fits on screen, scroll down one row only when OnLine has reached the
            ' bottom visible row.
            If OnLine - DataGridView1.FirstDisplayedScrollingRowIndex + 1 >= LinesOnScreen Then
                DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex + 1
            End If
        End If
        ' MM.dgv1 has only description, quantity and extended price, so its column indexes differ
        ' from DataGridView1.
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows.Add(Des, Format(Qty, qFormat), Format(linePrice, pubDollarSign))
            MM.dgv1.ClearSelection()
            If LinesInTrans >= LinesOnScreenMM Then
                MM.dgv1.FirstDisplayedScrollingRowIndex = LinesInTrans - (LinesOnScreenMM - 1)
                MM.dgv1.FirstDisplayedScrollingRowIndex = MM.dgv1.FirstDisplayedScrollingRowIndex + 1
            Else
                If OnLine - MM.dgv1.FirstDisplayedScrollingRowIndex + 1 >= LinesOnScreenMM Then
                    MM.dgv1.FirstDisplayedScrollingRowIndex = MM.dgv1.FirstDisplayedScrollingRowIndex + 1
                End If
            End If
        End If
        ' Selects the current line and refreshes the price box, then clears the entry box for the
        ' next item.
        HighlightLine()
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Selects the grid row for OnLine with the colour from RalvatraColors(1), then refreshes the
    ''' price box. OnLine must be between 1 and the row count, or Rows(OnLine - 1) throws.
    ''' </summary>
    Private Sub HighlightLine()
        Dim Answer As Integer

        DataGridView1.RowsDefaultCellStyle.SelectionForeColor = DataGridView1.DefaultCellStyle.ForeColor
        ' The colour is read from RGBAnswer after RGBToColor runs; the returned Answer is not
        ' used.
        Answer = RGBToColor(RalvatraColors(1))
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        DataGridView1.ClearSelection()
        DataGridView1.Rows(OnLine - 1).Selected = True

        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.RowsDefaultCellStyle.SelectionForeColor = MM.dgv1.DefaultCellStyle.ForeColor
            MM.dgv1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            MM.dgv1.ClearSelection()
            MM.dgv1.Rows(OnLine - 1).Selected = True
        End If

        UpdatePriceBoxOnly()
    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        Dim x As Integer

        ' GetFirstRow gives -1 when no row is selected, and OnLine is then left unchanged.
        x = DataGridView1.Rows.GetFirstRow(DataGridViewElementStates.Selected)

        If x > -1 Then
            ' Grid rows start at 0 but OnLine and the wp arrays start at 1.
            OnLine = x + 1
            UpdatePriceBoxOnly()
        End If


        ' Focus goes back to the entry box so scanning can continue after a click.
        TextBox1.Focus()
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        TextBox1.Focus()
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        ' Total
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        ' cash tendered
    End Sub

    Public Sub GetProductsLong()
        Dim connInv As SQLiteConnection
        Dim readerInv As SQLiteDataReader
        Dim SQLstring As String
        Dim commandInv As SQLiteCommand
        Dim QtyOnHand As Decimal
        Dim SerialItemCode As Byte
        Dim x As Byte
        Dim invpath As String
        Dim NextEntered As String   ' Next Entered Field
        Dim NextItem As Integer
        Dim PromoStatus As Integer


        'Reads the database using a SQLCommand.

        ' === 1. Design your ConnectionString to the database ===
        ' *** This is for a SQLite Database Version ***
        invpath = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        ' Build SQL string
        SQLstring = "SELECT * FROM Products WHERE ProductCode = @ProductCode"

        ' === 3. Open database connection ===
        connInv = New SQLiteConnection(invpath)
        ' In training mode pubTrainMode is put in front of the file name, so training sales read a
        ' separately named inventory file.
        commandInv = New SQLiteCommand(SQLstring, connInv)
        connInv.Open()

        ' === 4. Fill the parameter in SQL string ===
        commandInv.Parameters.AddWithValue("@ProductCode", wpProductNum(LinesInTrans + 1))

        ' === 5. Run the SQLcommand & check the read ===
        Try
            ' A failed query closes the connection here and rethrows to the caller, because the
            ' Finally below is not yet in effect.
            readerInv = commandInv.ExecuteReader()
        Catch
            connInv.Close()
            Throw
        End Try
        ' Code 1 tells the caller that the product was not found.
        If readerInv.HasRows = False Then
            clssPassByteBetweenSubs = 1
            readerInv.Close()
            connInv.Close()
            Exit Sub
        End If

        ' === 6. Read the data return ===
        NextItem = LinesInTrans + 1
        PromoStatus = 0
        NextEntered = ""
        x = 0
        Try
            ' Only the first matching row is read.
            readerInv.Read()
            wpDes(NextItem) = NulltoEmpty(readerInv("DescriptionOne"))
            wpDes2(NextItem) = NulltoEmpty(readerInv("DescriptionTwo"))
            wpPrice(NextItem) = NullToDecimal(readerInv("StandardPrice"))
            wpQuantity(NextItem) = NullToDecimal(readerInv("StandardSalesQty"))
            wpType(NextItem) = NullTobyte(readerInv("TypeCode"))
            wpSTax(NextItem) = NullTobyte(readerInv("TaxCode"))
            wpDept(NextItem) = NullTobyte(readerInv("DepartmentNumber"))
            clssCarryAlong = NulltoEmpty(readerInv("CarryAlongItem"))
            wpunit(NextItem) = NulltoEmpty(readerInv("SalesUnit"))
            QtyOnHand = NullToDecimal(readerInv("InventoryQuantity"))
            SerialItemCode = NullTobyte(readerInv("SerialNumberItem"))
            NextEntered = NulltoEmpty(readerInv("CommissionCode"))
            ' Any CommissionCode other than "0", "1" or "2", including an empty one, becomes 0.
            If NextEntered = "0" Then
                wpCommissionCode(NextItem) = 0
            ElseIf NextEntered = "1" Then
                wpCommissionCode(NextItem) = 1
            ElseIf NextEntered = "2" Then
                wpCommissionCode(NextItem) = 2
            Else
                wpCommissionCode(NextItem) = 0
            End If
            ' A type code above 1 never carries commission.
            If wpType(NextItem) > 1 Then
                wpCommissionCode(NextItem) = 0
            End If
            ' When remoting is on and pubremoteSys147 is 0, the local price is zeroed and the
            ' whole section after the reader closes is skipped.
            If pubremoteSys147 = 0 And pubremoting = 1 Then
                wpPrice(NextItem) = 0
            End If

            ' With sys(89) = 1, a type 0 item with no stock needs a Yes from the user; No is the
            ' default button. Exit Sub still runs the Finally block, so the reader and connection
            ' are closed.
            If sys(89) = 1 And wpType(NextItem) = 0 And QtyOnHand <= 0 Then
                If MessageBox.Show(wpProductNum(LinesInTrans + 1) & vbCr & wpDes(LinesInTrans + 1) & vbCr & vbCr & "Inventory shows no quantity available.  Do you want to include this item in the transaction?", "Zero Inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    clssPassByteBetweenSubs = 2
                    Exit Sub
                End If
            End If
            ' Prices round to pubDecimals places and quantities to three, the same precision the
            ' display routines use.
            wpPrice(NextItem) = Decimal.Round(wpPrice(NextItem), pubDecimals, MidpointRounding.AwayFromZero)
            wpQuantity(NextItem) = Decimal.Round(wpQuantity(NextItem), 3, MidpointRounding.AwayFromZero)
            ' Type 2 items are always untaxed; they also get a price prompt flag further down.
            If wpType(NextItem) = 2 Then
                wpSTax(NextItem) = 0
            End If
            ' Holds the price before any break or discount pricing is applied.
            wpOriginalPrice(NextItem) = wpPrice(NextItem)  ' hold original standard price of item
            wpPriceCode(NextItem) = 0
            'Purpose of CarryAlong  When we query the inventory file and find a CarryAlongItem value, we will call This function with
            'the value of2).CarryAlongItem.  If the program finds a value, it will set the Clssletcarryalongthru flag to 1, add that item
            ' to the transaction and call this sub (sbrGetProductsLong) with the Carry Along Item.  This will add the item to the transaction.
            'On looking in the inventory file to verify the carry value, the program will find another carry along item which the program will not call
            ' this function with more than 2 calls

            ' Find Any BreakPrices
            ' status value= 0 price controlled by TransDiscount %; 1 price controlled by BreakPrices
            PromoStatus = NulltoInteger(readerInv("PromotionalOnOff"))
            ' Any nonzero quantity break turns on break pricing, even if PromotionalOnOff is 0.
            QtyQty(0) = NullToDecimal(readerInv("QtyABreak"))
            QtyQty(1) = NullToDecimal(readerInv("QtyBBreak"))
            QtyQty(2) = NullToDecimal(readerInv("QtyCBreak"))
            QtyQty(3) = NullToDecimal(readerInv("QtyDBreak"))
            For x = 0 To 3
                If QtyQty(x) <> 0 Then
                    PromoStatus = 1
                End If
            Next x


            ' Get the serial number for this item
            ' click cancel to exit Sn entry
            Do
                ' x is the retry flag: 1 repeats the prompt. When no serial is needed the For loop
                ' above leaves x at 4, so the loop runs once and ends.
                If SerialItemCode = 1 Then
                    NextEntered = ""
                    x = 0
                    pubholdCombineItems = 1
                    NextEntered = InputBox(wpProductNum(NextItem) & vbLf & wpDes(NextItem) & vbLf & vbLf & "Enter the Item's Serial Number: ", " Serial Number")
                    'DialogResult is OK even on the cancel
                    If Trim(NextEntered) = "" Then
                        ' A blank entry followed by No ends the loop with no serial stored.
                        If MessageBox.Show(wpProductNum(NextItem) & vbLf & wpDes(NextItem) & vbLf & vbLf & "A Serial Number is Required for this item!  Do you want to record the Serial Number?", "Serial Number Item", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            x = 1
                        End If
                    Else
                        ' The serial is stored only after the user confirms it; No asks again.
                        If MessageBox.Show(wpProductNum(NextItem) & vbLf & wpDes(NextItem) & vbLf & vbLf & "Please verify the serial number.  Is it correct?" & vbLf & vbLf & NextEntered, "Please Verify Correct Serial Number", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                            x = 1
                        Else
                            wpSerialNum(NextItem) = NextEntered
                        End If
                    End If
                End If
            Loop While x = 1

            ' Serial items that were never confirmed are still sold but marked with this text.
            If SerialItemCode = 1 And wpSerialNum(NextItem) = "" Then
                wpSerialNum(NextItem) = "Unrecorded SN Item"
            End If

        Catch ex As Exception
            ' Error number 5 is reported with code 1, the same as a product that was not found;
            ' any other error shows a message and returns code 2.
            If Err.Number = 5 Then
                clssPassByteBetweenSubs = 1
                Exit Sub
            End If
            MessageBox.Show(ex.Message & " At:   REOne-28 ", "BriraRo Error Message")
            clssPassByteBetweenSubs = 2
            Exit Sub
        Finally
            readerInv.Close()
            connInv.Close()
        End Try

        ' *******************************************
        ' Training mode - notify employee of training mode
        If pubTrainMode = "T" Then
            ' The prefix marks the description on the grid and everywhere the description is used
            ' later in the sale.
            wpDes(NextItem) = "Training-" & wpDes(NextItem)
        End If

        ' The system will try to fill remote information fromthe server a second time if it initially got back a zero price
        If pubremoteSys147 = 0 And pubremoting = 1 Then

            ' Carry on as normal
        Else
            ' A stored sales quantity of -1 means weigh after an OK/Cancel prompt, and -2 means
            ' read the scale at once; both need sys(132) <> 0 and type 0. Cancel or a scale reply
            ' of "NO" returns code 2.
            If wpQuantity(NextItem) = -1 And sys(132) <> 0 And wpType(NextItem) = 0 Then
                If MessageBox.Show("  Place item on scale then press OK.  ", "Weight Item", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                    NextEntered = ScaleGetQty()
                    If NextEntered = "NO" Then
                        MessageBox.Show("Scale Error", "Scale Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        clssPassByteBetweenSubs = 2
                        Exit Sub
                    Else
                        wpQuantity(NextItem) = CDec(NextEntered)
                    End If
                Else
                    clssPassByteBetweenSubs = 2
                    Exit Sub
                End If
            ElseIf wpQuantity(NextItem) = -2 And sys(132) <> 0 And wpType(NextItem) = 0 Then
                ' Get the quantity from the scale for the second lookup of x zero quantity (not for a two line weight ticket line)
                NextEntered = ScaleGetQty()
                If NextEntered = "NO" Then
                    MessageBox.Show("Scale Error", "Scale Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    clssPassByteBetweenSubs = 2
                    Exit Sub
                Else
                    wpQuantity(NextItem) = CDec(NextEntered)
                End If
            End If
            ' Run this first because its quantity specific
            If wpQuantity(NextItem) <= 0 Then
                ' Any quantity that is still zero or negative, including a -1 or -2 when the scale
                ' is off, is asked of the user.
                wpQuantity(NextItem) = QuantityInputBox()
                wpQuantity(NextItem) = Decimal.Round(wpQuantity(NextItem), 3, MidpointRounding.AwayFromZero)
            End If

            ' Break or discount pricing runs after the final quantity is known, because it depends
            ' on quantity.
            If PromoStatus = 1 Or pubTransDiscount > 0 Then Determineprice(NextItem) : UpdatePriceBoxOnly()


            ' Run last so that the selling price is given to them
            If wpPrice(NextItem) = 0 Then
                ' x is reused here as the argument to PriceInputBox: 1 for type 2 items, otherwise
                ' 0. A return of -1 means the user cancelled.
                x = 0
                If wpType(NextItem) = 2 Then x = 1
                wpPrice(NextItem) = PriceInputBox(x)
                If wpPrice(NextItem) = -1 Then
                    clssPassByteBetweenSubs = 2
                    Exit Sub
                End If
                ' Price code 12 marks a price typed in by hand, and code 3 tells the caller about
                ' the manual price.
                wpPriceCode(NextItem) = 12
                clssPassByteBetweenSubs = 3   'creates a special flag to  return on 1st 2 checks
            End If

            ' With sys(85) = 2, only tax codes 0 and 1 are accepted; any other code is reported
            ' and then set to 0.
            If sys(85) = 2 And (wpSTax(NextItem) < 0 Or wpSTax(NextItem) > 1) Then
                TaxOutOfRange(NextItem)
                wpSTax(NextItem) = 0
            End If

            ' Adds tax in selling price where no price was entered in inventry file
            If pubNoTaxFlag <> 0 And sys(85) = 2 Then
                ' Called only after the price is final, so a price typed in by hand also gets the
                ' tax treatment.
                NewInclusiveTaxPrice(NextItem)
            End If
        End If
    End Sub
    Private Sub ActionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActionsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Updates the current line's quantity, unit price and extended price on screen. It does not
    ''' store Qty in wpQuantity, so the caller must keep the array in step.
    ''' </summary>
    Private Sub QtyUpdateLine(ByVal Qty As Decimal)

        Dim linePrice As Decimal
        Dim linePrice2 As String

        linePrice = Qty * wpPrice(OnLine)
        linePrice = decimal.Round(Lineprice, pubDecimals, MidpointRounding.AwayFromZero)
        linePrice2 = Format(linePrice, pubDollarSign)
        ' Cells 3, 4 and 5 are the quantity, unit price and extended price columns set up by
        ' DisplayNewLine.
        DataGridView1.Rows(OnLine - 1).Cells(3).Value = Format(Qty, qFormat)
        DataGridView1.Rows(OnLine - 1).Cells(4).Value = Format(wpPrice(OnLine), pubDollarSign)
        DataGridView1.Rows(OnLine - 1).Cells(5).Value = linePrice2
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows(OnLine - 1).Cells(1).Value = Format(Qty, qFormat)
            MM.dgv1.Rows(OnLine - 1).Cells(2).Value = linePrice2
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected row and expects it to be row OnLine - 1, because removingitem shifts
    ''' the arrays starting at OnLine. The grid row must go first so that the renumbering loop sees
    ''' the rows that moved up.
    ''' </summary>
    Private Sub DeleteLine()
        Dim NextLine As Integer

        NextLine = DataGridView1.Rows.GetFirstRow(DataGridViewElementStates.Selected)

        If NextLine > -1 Then
            DataGridView1.Rows.RemoveAt(NextLine)
            If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
                MM.dgv1.Rows.RemoveAt(NextLine)
            End If
        End If
        ' removingitem still needs the old LinesInTrans, so the count is lowered only afterwards.
        removingitem()


        LinesInTrans = LinesInTrans - 1
        ' Deleting the last line moves OnLine up one; with 5 lines and OnLine 5, both become 4.
        If OnLine > LinesInTrans Then OnLine = LinesInTrans

        If LinesInTrans = 0 Then
            ' When no lines are left the whole transaction is cleared and nothing is highlighted,
            ' since row OnLine - 1 would not exist.
            ClearTransActionInfo(1)
        Else
            HighlightLine()
            upDateTotal(0)
        End If
    End Sub

    ''' <summary>
    ''' Shows a new unit price for the current line using its stored quantity. wpPrice is not
    ''' changed here.
    ''' </summary>
    Private Sub DollarUpdateLine(ByVal Sprice As Decimal)
        Dim linePrice As Decimal
        Dim linePrice2 As String

        linePrice = wpQuantity(OnLine) * Sprice
        linePrice = decimal.Round(Lineprice, pubDecimals, MidpointRounding.AwayFromZero)
        linePrice2 = Format(linePrice, pubDollarSign)


        DataGridView1.Rows(OnLine - 1).Cells(4).Value = Format(Sprice, pubDollarSign)
        DataGridView1.Rows(OnLine - 1).Cells(5).Value = linePrice2
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows(OnLine - 1).Cells(2).Value = linePrice2
        End If

    End Sub

    ''' <summary>
    ''' Gives the rounded extended price for the current line at a possible unit price, without
    ''' touching the grid; it uses the same rounding as the display routines.
    ''' </summary>
    Public Function Extended(ByVal Sprice As Decimal) As Decimal
        Dim linePrice As Decimal

        linePrice = wpQuantity(OnLine) * Sprice
        linePrice = decimal.Round(Lineprice, pubDecimals, MidpointRounding.AwayFromZero)

        Return linePrice
    End Function

    ''' <summary>
    ''' Only the grids and counters are reset. The wp arrays keep their values until later lines
    ''' overwrite them.
    ''' </summary>
    Private Sub DeleteTrans()
        DataGridView1.Rows.Clear()
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            MM.dgv1.Rows.Clear()
        End If
        OnLine = 0
        LinesInTrans = 0
    End Sub

    Private Sub ToolsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Shifts every array entry above OnLine down one slot and renumbers the line numbers on
    ''' screen. With 5 lines and OnLine 2, slots 3, 4 and 5 move to 2, 3 and 4, and the rows at
    ''' index 1 to 3 get the numbers 2 to 4.
    ''' </summary>
    Private Sub removingitem()
        Dim i As Integer

        For i = OnLine To LinesInTrans - 1
            wpProductNum(i) = wpProductNum(i + 1)
            wpDes(i) = wpDes(i + 1)
            wpPrice(i) = wpPrice(i + 1)
            wpQuantity(i) = wpQuantity(i + 1)
            wpType(i) = wpType(i + 1)
            DataGridView1.Rows(i - 1).Cells(0).Value = i.ToString
            wpSTax(i) = wpSTax(i + 1)
            wpunit(i) = wpunit(i + 1)
            wpPriceCode(i) = wpPriceCode(i + 1)
            wpDes2(i) = wpDes2(i + 1)
            wpOriginalPrice(i) = wpOriginalPrice(i + 1)
            wpTransDiscount(i) = wpTransDiscount(i + 1)
            wpQTYDiscount(i) = wpQTYDiscount(i + 1)
            wpPromoDiscount(i) = wpPromoDiscount(i + 1)
            wpDept(i) = wpDept(i + 1)
            wpSerialNum(i) = wpSerialNum(i + 1)
        Next i

        ' r4: changed of items so that all the discounts are updated
        wpTransDiscount(LinesInTrans) = 0
        wpQTYDiscount(LinesInTrans) = 0
        wpPromoDiscount(LinesInTrans) = 0
        wpSerialNum(LinesInTrans) = ""

    End Sub


    ''' <summary>
    ''' Merges a repeat scan into the first existing line whose product code matches the trimmed
    ''' entry text. The quantity waiting in slot LinesInTrans + 1 is added to that line, and then
    ''' its price is worked out again.
    ''' </summary>
    Public Sub combineQTY()
        Dim tempString As String
        Dim i As Integer
        Dim RGBColorCreated As Integer
        Dim result As Decimal

        tempString = ""

        For i = 1 To LinesInTrans
            If wpProductNum(i) = Trim(TextBox1.Text) Then
                If pubremoting = 1 And clssLetCarryAlongThru <> 1 Then
                    ' When remoting, except for carry-along items, the quantity is
                    ' PassBackFromFormString without its first character.
                    tempString = Strings.Right(PassBackFromFormString, Len(PassBackFromFormString) - 1)
                    wpQuantity(LinesInTrans + 1) = CDec(tempString)
                End If
                wpQuantity(i) = wpQuantity(i) + wpQuantity(LinesInTrans + 1)
                wpQuantity(i) = Decimal.Round(wpQuantity(i), 3, MidpointRounding.AwayFromZero)
                ' Repricing after the quantity change lets quantity breaks apply to the combined
                ' total.
                Determineprice(i)
                result = wpQuantity(i) * wpPrice(i)
                result = decimal.Round(result, pubDecimals, MidpointRounding.AwayFromZero)
                DataGridView1.Rows(i - 1).Cells(3).Value = Format(wpQuantity(i), qFormat)
                DataGridView1.Rows(i - 1).Cells(4).Value = Format(wpPrice(i), pubDollarSign)
                DataGridView1.Rows(i - 1).Cells(5).Value = Format(result, pubDollarSign)

                OnLine = i

                ' Scrolls only when the line is off screen: up to make it the top row, or down to
                ' make it the bottom row. With 10 rows on screen, first index 5 and OnLine 17, 17
                ' > 14, so the first index becomes 7.
                If OnLine - 1 <= DataGridView1.FirstDisplayedScrollingRowIndex Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = OnLine - 1
                Else
                    If OnLine > LinesOnScreen + DataGridView1.FirstDisplayedScrollingRowIndex - 1 Then
                        DataGridView1.FirstDisplayedScrollingRowIndex = OnLine - LinesOnScreen
                    End If
                End If
                ' Merged lines are highlighted with RalvatraColors(3) rather than the normal
                ' highlight colour used in HighlightLine.
                RGBColorCreated = RGBToColor(RalvatraColors(3))
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
                DataGridView1.RowsDefaultCellStyle.SelectionForeColor = DataGridView1.DefaultCellStyle.ForeColor
                DataGridView1.ClearSelection()
                DataGridView1.Rows(OnLine - 1).Selected = True

                ' Clearing the pending code marks slot LinesInTrans + 1 as used, so it is not
                ' later added as a new line.
                wpProductNum(LinesInTrans + 1) = ""

                Exit For
            End If
        Next

        ' The second loop finds the same line for MM.dgv1 and writes the extended price from
        ' result, which the first loop computed.
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            For i = 1 To LinesInTrans
                If wpProductNum(i) = Trim(TextBox1.Text) Then
                    MM.dgv1.Rows(i - 1).Cells(1).Value = Format(wpQuantity(i), qFormat)
                    MM.dgv1.Rows(i - 1).Cells(2).Value = Format(result, pubDollarSign)
                    OnLine = i

                    If OnLine - 1 <= MM.dgv1.FirstDisplayedScrollingRowIndex Then
                        MM.dgv1.FirstDisplayedScrollingRowIndex = OnLine - 1
                    Else
                        If OnLine > LinesOnScreenMM + MM.dgv1.FirstDisplayedScrollingRowIndex - 1 Then
                            MM.dgv1.FirstDisplayedScrollingRowIndex = OnLine - LinesOnScreenMM
                        End If
                    End If
                    RGBColorCreated = RGBToColor(RalvatraColors(3))
                    MM.dgv1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
                    MM.dgv1.RowsDefaultCellStyle.SelectionForeColor = MM.dgv1.DefaultCellStyle.ForeColor
                    MM.dgv1.ClearSelection()
                    MM.dgv1.Rows(OnLine - 1).Selected = True
                    wpProductNum(LinesInTrans + 1) = ""

                    Exit For
                End If
            Next
        End If
        ' The price box is refreshed even when no matching line was found.
        UpdatePriceBoxOnly()
    End Sub

End Class
