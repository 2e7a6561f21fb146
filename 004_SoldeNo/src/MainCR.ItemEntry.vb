' Handles the register form's item-entry box, its navigation and function keys, the color menu
' items, the cashier logon menu items, and the customer and transaction-option buttons. Entered
' text is routed by its first character. "=" sets the quantity of the highlighted line, "$" sets
' its price, and a code starting with "2" may be read as a random-weight code when sys(135) is
' nonzero. Anything else is looked up as a product number. Each new item is staged in the parallel
' wp arrays at index LinesInTrans + 1 and becomes a real line only when LinesInTrans is
' incremented at BypassCheck. GetProductsLong reports its outcome through clssPassByteBetweenSubs,
' and a pending clssCarryAlong product number is fed back through ReStart, so one entry can add
' several lines.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Threading
Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Processes one entry in TextBox1. Lines are numbered from 1, OnLine is the highlighted line,
    ''' and the slot after the last line serves as a scratch area until the item is committed.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        Dim clssProduct As String
        Dim clssAmount As Decimal
        Dim PassByteProdLookUp As Byte
        Dim numberoftimes As Integer = 0

        Timer1.Stop()
        Timer1.Enabled = False

        If pubExpired = 1 Then
            MsgCommon(6)
            TextBox1.Text = ""
            Exit Sub
        End If

' Re-entered whenever a carry-along item, an SKU match or a newly added item puts another product
' number into TextBox1; numberoftimes counts these passes for the current entry.
ReStart:

        PassByteProdLookUp = 0
        numberoftimes += 1

        ' Each carry-along pass can add a line, so items that carry each other would repeat
        ' forever; after 75 passes the whole transaction is deleted and cleared instead.
        If numberoftimes > 75 Then
            MessageBox.Show("You have carry along items that point to each other!  See Endless Carry Along Trap documentation in Manual.  Transaction will be terminated.", "Carry Along Endless Loop", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call DeleteTrans()
            Call ClearTransActionInfo(1)
            TextBox1.Text = ""
            Exit Sub
        End If

        ' Normalizing here lets the "=", "$" and "2" prefix tests and the product lookup all work
        ' on trimmed upper-case text.
        TextBox1.Text = UCase(Trim(TextBox1.Text))

        ' Checked before any write to slot LinesInTrans + 1; the text is left in the box so
        ' nothing is lost while the cashier tenders.
        If LinesInTrans >= 300 Then
            MessageBox.Show("Must tender transaction.  Maximum number of Line Items Exceeded.", "300 Line Items", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' An empty entry behaves like the F9 key, which also calls ToolStripButton14_Click.
        If TextBox1.Text = "" Then 'cr1
            ToolStripButton14_Click(sender, New System.EventArgs())
            Exit Sub
        End If

        ' A leading "=" changes the quantity of the highlighted line rather than adding a line;
        ' for example "=2.5" gives work1 "2.5" and a quantity of 2.5.
        If Strings.Left(TextBox1.Text, 1) = "=" Then     'Static Quantity Set Start
            If LinesInTrans <= 0 Then
                TextBox1.Text = ""
                Exit Sub
            End If
            Dim quant As Decimal

            ' A bare "=" asks for the quantity in a dialog and skips the text parsing, joining the
            ' shared checks at theqwerty.
            If Len(TextBox1.Text) < 2 Then  'Length Equal 1, that means nothing after =, qty will be asked
                quant = QuantityInputBox()
                GoTo theqwerty
            End If

            Dim work1 As String

            work1 = Strings.Right(TextBox1.Text, Len(TextBox1.Text) - 1)

            ' More than 14 characters after "=" are rejected silently, the same as non-numeric
            ' text.
            If Len(work1) > 14 Then
                TextBox1.Text = ""
                Exit Sub
            End If

            If Not IsNumeric(work1) Then
                TextBox1.Text = ""
                Exit Sub
            End If

            quant = CDec(work1)

theqwerty:

            ' Negative results are refused. Otherwise the quantity is rounded to 3 places away
            ' from zero (1.2345 becomes 1.235), and the line is repriced before the grid, totals
            ' and pole display are refreshed.
            quant = sizeCheck(quant)

            If quant < 0 Then
                MsgCommon(0)
                TextBox1.Text = ""
                Exit Sub
            End If
            wpQuantity(OnLine) = Math.Round(quant, 3, MidpointRounding.AwayFromZero)
            Call Determineprice(OnLine)
            Call UpdatePriceBoxOnly()
            Call QtyUpdateLine(wpQuantity(OnLine))
            Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
            Call upDateTotal(0)
            TextBox1.Text = ""
            Exit Sub
        End If                                             'Static Quantity Set End

        ' A leading "$" overrides the price of the highlighted line. When pwtest(18, 0) returns 1,
        ' the entry is dropped and no price changes.
        If Strings.Left(TextBox1.Text, 1) = "$" Then              'Static Price Set
            If pwtest(18, 0) = 1 Then
                TextBox1.Text = ""
                Exit Sub
            End If
            If Len(TextBox1.Text) < 2 Or LinesInTrans <= 0 Then
                TextBox1.Text = ""
                Exit Sub
            End If
            If pwtest(18, 0) = 1 Then
                TextBox1.Text = ""
                Exit Sub
            End If

            Dim clssAmount2 As Decimal
            Dim workprice1 As String
            workprice1 = Strings.Right(TextBox1.Text, Len(TextBox1.Text) - 1)

            clssAmount2 = NumberCheck(0, workprice1)

            ' The threshold admits anything that rounds to zero or more; with pubdecimals = 2, an
            ' input of -0.004 passes and becomes 0.00.
            If clssAmount2 > -0.005 Then

                clssAmount2 = sizeCheck(clssAmount2)
                wpPrice(OnLine) = Math.Round(clssAmount2, pubdecimals, MidpointRounding.AwayFromZero)
                ' The price code is set to 12 before Determineprice runs, so the recalculation
                ' sees the line as manually priced.
                wpPriceCode(OnLine) = 12
                Call Determineprice(OnLine)
                Call UpdatePriceBoxOnly()
                Call DollarUpdateLine(wpPrice(OnLine))
                Call upDateTotal(0)
                Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
            End If
            TextBox1.Text = ""
            Exit Sub
        End If

        ' Set to 1 only for six-character codes starting with "2"; it keeps those items out of
        ' quantity combining further down.
        Dim bypasscarryalong As Byte = 0

        ' When sys(135) is zero, random-weight parsing is skipped entirely and every code is
        ' looked up as typed.
        If sys(135) = 0 Then GoTo SkipRW

        Dim CurTextBox As String

        CurTextBox = TextBox1.Text

        ' A six-character "2" code only sets the bypass flag and then falls through to the normal
        ' lookup at SkipRW.
        If Strings.Left(CurTextBox, 1) = "2" And Len(CurTextBox) = 6 Then
            bypasscarryalong = 1
        ElseIf Strings.Left(CurTextBox, 1) = "2" And Len(CurTextBox) >= 11 Then
            ' sys(135) selects where the price digits sit. For layout 1 the code "212345012993"
            ' yields Mid(7, 5) = "01299", which becomes 12.99 after the division below.
            Select Case sys(135)
                Case 1
                    clssAmount = Mid(CurTextBox, 7, 5)
                Case 2
                    clssAmount = Mid(CurTextBox, 8, 4)
                Case 3
                    clssAmount = Mid(CurTextBox, 8, 5)
                Case 4
                    clssAmount = Mid(CurTextBox, 7, 6)

            End Select
            clssAmount = Math.Round(clssAmount, pubdecimals, MidpointRounding.AwayFromZero)

            ' A zero or negative embedded amount means the code cannot be priced, so the entry is
            ' abandoned with focus kept on the box.
            If clssAmount <= 0 Then
                MessageBox.Show("Error in Random Weight Calculation.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Text = ""
                TextBox1.Focus()
                Exit Sub
            End If

            ' The first six characters are the product number; unlike the normal path, any nonzero
            ' lookup result is treated as an error here.
            wpProductNum(LinesInTrans + 1) = Strings.Left(CurTextBox, 6)

            clssPassByteBetweenSubs = 0
            GetProductsLong()

            If clssPassByteBetweenSubs <> 0 Then
                MessageBox.Show("Error in Random Weight Calculation.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Text = ""
                TextBox1.Focus()
                Exit Sub
            End If

            wpPriceCode(LinesInTrans + 1) = 0
            ' The embedded digits carry two implied decimal places, so 1299 becomes 12.99.
            clssAmount = clssAmount / 100

            clssAmount = Math.Round(clssAmount, pubdecimals, MidpointRounding.AwayFromZero)
            ' A zero unit price would make the quantity division below fail, so such items are
            ' refused.
            If wpPrice(LinesInTrans + 1) = 0 Then
                MessageBox.Show("Error in Random Weight Calculation.", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Text = ""
                TextBox1.Focus()
                Exit Sub
            End If
            ' The quantity is the embedded amount divided by the unit price, rounded to 3 places;
            ' for example, 12.99 / 4.33 gives 3.000. The jump skips customer repricing and
            ' combining, so the embedded amount stays the line total.
            wpQuantity(LinesInTrans + 1) = clssAmount / wpPrice(LinesInTrans + 1)
            wpQuantity(LinesInTrans + 1) = Math.Round(wpQuantity(LinesInTrans + 1), 3, MidpointRounding.AwayFromZero)
            GoTo BypassCheck
        End If

' Normal lookup: up to 18 characters are stored as the product number, and GetProductsLong fills
' the rest of the staging slot.
SkipRW:

        wpProductNum(LinesInTrans + 1) = Strings.Left(Trim(TextBox1.Text), 18)

        clssPassByteBetweenSubs = 0
        GetProductsLong()

        ' A result of 2 abandons the entry silently; a result of 1 means the product was not
        ' found.
        If clssPassByteBetweenSubs = 2 Then
            TextBox1.Text = ""
            Exit Sub
        End If

        If clssPassByteBetweenSubs = 1 Then
            ' When sys(138) is nonzero, checkSKU gets a chance to resolve the code; if it clears
            ' the flag, the product number it leaves in the slot is processed from the start.
            If sys(138) <> 0 Then
                Call checkSKU()
                If clssPassByteBetweenSubs = 0 Then
                    TextBox1.Text = wpProductNum(LinesInTrans + 1)
                    GoTo ReStart
                End If
            End If

            ' The cashier may add the unknown item on the spot, unless pwtest(16, 0) returns 1.
            If MessageBox.Show("Item was not found in the Database, do you want to add it?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                TextBox1.Text = ""
                Exit Sub
            End If
            If pwtest(16, 0) = 1 Then
                TextBox1.Text = ""
                Exit Sub
            End If

            OnTheFly.ShowDialog()
            OnTheFly.Dispose()

            System.Windows.Forms.Application.DoEvents()
            ' An empty product number after the dialog means nothing was added; otherwise the new
            ' number goes back through the full lookup.
            If wpProductNum(LinesInTrans + 1) = "" Then
                TextBox1.Text = ""
                Exit Sub
            End If
            TextBox1.Text = wpProductNum(LinesInTrans + 1)

            GoTo ReStart
        End If

        ' The price is recalculated for an identified customer unless the customer's price code is
        ' "S".
        If pubCustIDed = 1 And pubCustPriceCode <> "S" Then
            Call Determineprice(LinesInTrans + 1)
            Call UpdatePriceBoxOnly()
        End If

        ' Combining applies only when sys(2) is 1, the item type is 0, there is no random-weight
        ' bypass and at least one line exists. It also requires that the lookup did not return 3
        ' and that pubholdCombineItems is off.
        If sys(2) = 1 And wpType(LinesInTrans + 1) = 0 And bypasscarryalong = 0 And LinesInTrans > 0 Then
            If clssPassByteBetweenSubs <> 3 And pubholdCombineItems = 0 Then
                Call combineQTY()
                ' An emptied staging slot after combineQTY means the quantity went onto an
                ' existing line, so no new line is added, though any carry-along item is still
                ' entered.
                If wpProductNum(LinesInTrans + 1) = Nothing Then
                    Call upDateTotal(0)
                    TextBox1.Text = ""
                    If clssCarryAlong <> Nothing Then
                        TextBox1.Text = clssCarryAlong
                        clssCarryAlong = ""
                        GoTo ReStart
                    Else
                        Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
                        Exit Sub
                    End If
                End If
            End If
        End If



        clssPassByteBetweenSubs = 0 'added to reset the special price warning -- should not be needed
' The staged item becomes a real line here and is highlighted; the random-weight path joins at
' this point.
BypassCheck:
        LinesInTrans = LinesInTrans + 1
        OnLine = LinesInTrans

        DisplayNewLine(wpProductNum(OnLine), wpDes(OnLine), wpQuantity(OnLine), wpPrice(OnLine))
        Call upDateTotal(1) 'cr1
        ' The carry-along field is cleared before restarting so the same item is not added twice;
        ' the restart may itself set a new one, forming a chain.
        If clssCarryAlong <> Nothing Then
            TextBox1.Text = clssCarryAlong
            clssCarryAlong = ""
            GoTo ReStart
        End If

        ' Reached only after the last item of a chain, so the pole display shows the final line
        ' added.
        Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
    End Sub

    ''' <summary>
    ''' Arrow and page keys move the highlight (OnLine) and scroll the grid; function keys forward
    ''' to toolbar handlers. SuppressKeyPress keeps the handled keys from reaching the text box.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.SuppressKeyPress = True
                If LinesInTrans = 0 Then Exit Sub
                If Control.ModifierKeys = Keys.Shift Then
                    If OnLine = 1 Then Exit Sub
                    Switchem(1)
                End If
                OnLine = OnLine - 1
                If OnLine < 1 Then OnLine = 1
                If OnLine = DataGridView1.FirstDisplayedScrollingRowIndex Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex - 1
                End If
                HighlightLine()

            Case Keys.Down
                e.SuppressKeyPress = True
                If LinesInTrans = 0 Then Exit Sub
                If Control.ModifierKeys = Keys.Shift Then
                    If OnLine = LinesInTrans Then Exit Sub
                    Switchem(0)
                End If
                If OnLine >= LinesInTrans Then Exit Sub
                OnLine = OnLine + 1
                If OnLine > LinesOnScreen And OnLine - DataGridView1.FirstDisplayedScrollingRowIndex >= LinesOnScreen Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = OnLine - LinesOnScreen
                End If
                HighlightLine()

            Case Keys.PageUp
                If LinesInTrans = 0 Then Exit Sub
                If LinesInTrans <= LinesOnScreen Then
                    OnLine = 1
                ElseIf OnLine > LinesOnScreen - 1 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = OnLine - LinesOnScreen
                    OnLine = DataGridView1.FirstDisplayedScrollingRowIndex + 1
                Else
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    OnLine = 1
                End If
                HighlightLine()

            Case Keys.PageDown
                If LinesInTrans = 0 Then Exit Sub
                If LinesInTrans <= LinesOnScreen Then
                    OnLine = LinesInTrans
                ElseIf OnLine < DataGridView1.FirstDisplayedScrollingRowIndex + LinesOnScreen Then
                    OnLine = DataGridView1.FirstDisplayedScrollingRowIndex + LinesOnScreen
                    If OnLine > LinesInTrans Then OnLine = LinesInTrans
                ElseIf DataGridView1.FirstDisplayedScrollingRowIndex + LinesOnScreen > LinesInTrans Then
                    OnLine = LinesInTrans
                ElseIf OnLine + LinesOnScreen > LinesInTrans Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = LinesInTrans - LinesOnScreen
                    OnLine = LinesInTrans
                Else
                    DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex + LinesOnScreen
                    OnLine = DataGridView1.FirstDisplayedScrollingRowIndex + LinesOnScreen
                End If
                HighlightLine()

            Case Keys.F3
                ToolStripButton13_Click(sender, New System.EventArgs())

            Case Keys.F4
                ToolStripButton3_Click(sender, New System.EventArgs())

            Case Keys.F5
                ' Shift+F5 and Ctrl+F5 both pass pwtest(31, 0), plus pwtest(32, 0) when there is
                ' one line. Shift then calls DeleteCommon(2), and Ctrl calls DeleteCommon(1), or
                ' ClearTransActionInfo(1) when the transaction is empty. Plain F5 goes to
                ' ToolStripButton4.
                If Control.ModifierKeys = Keys.Shift Or Control.ModifierKeys = Keys.Control Then
                    If pwtest(31, 0) = 1 Then Exit Sub
                    If LinesInTrans = 1 AndAlso pwtest(32, 0) = 1 Then Exit Sub
                    If Control.ModifierKeys = Keys.Shift Then
                        e.SuppressKeyPress = True
                        DeleteCommon(2)
                        Exit Sub
                    End If
                    If Control.ModifierKeys = Keys.Control Then
                        e.SuppressKeyPress = True
                        If LinesInTrans = 0 Then
                            ClearTransActionInfo(1)
                            Exit Sub
                        End If
                        DeleteCommon(1)
                        Exit Sub
                    End If
                Else
                    e.SuppressKeyPress = True
                    ToolStripButton4_Click(sender, New System.EventArgs())
                End If

            Case Keys.F6
                ToolStripButton5_Click(sender, New System.EventArgs())

            Case Keys.F7
                ToolStripButton6_Click(sender, New System.EventArgs())

            Case Keys.F8
                ToolStripButton7_Click(sender, New System.EventArgs())

            Case Keys.F9
                ToolStripButton14_Click(sender, New System.EventArgs())

            Case Keys.F11
                ToolStripButton2_Click(sender, New System.EventArgs())

            Case Keys.F12
                ToolStripLabel1_Click(sender, New System.EventArgs())
        End Select
    End Sub


    ''' <summary>
    ''' RGBToColor fills RGBAnswer with alpha, red, green and blue, which seed the dialog. Cancel
    ''' changes nothing; on OK the color is applied to the labels and grid text, stored back in
    ''' RalvatraColors(2) as a string, and PutCRVariables(0) is called.
    ''' </summary>
    Private Sub TransactionTextColorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransactionTextColorToolStripMenuItem.Click
        Dim temp1 As Integer
        temp1 = RGBToColor(RalvatraColors(2))
        ColorDialog1.Color = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Label5.ForeColor = ColorDialog1.Color
        Label6.ForeColor = ColorDialog1.Color
        Label7.ForeColor = ColorDialog1.Color
        Label8.ForeColor = ColorDialog1.Color
        DataGridView1.DefaultCellStyle.ForeColor = ColorDialog1.Color
        DataGridView1.RowsDefaultCellStyle.SelectionForeColor = ColorDialog1.Color
        DataGridView1.Invalidate()
        RalvatraColors(2) = ConvertToRGBString(ColorDialog1.Color.ToString)
        Call PutCRVariables(0)
    End Sub

    ''' <summary>
    ''' Only stores the chosen color in RalvatraColors(3); no control on the form is recolored here.
    ''' </summary>
    Private Sub CombinedQToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombinedQToolStripMenuItem.Click
        Dim temp1 As Integer
        temp1 = RGBToColor(RalvatraColors(3))
        ColorDialog1.Color = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        RalvatraColors(3) = ConvertToRGBString(ColorDialog1.Color.ToString)
        Call PutCRVariables(0)
    End Sub

    ''' <summary>
    ''' Same sequence as the text color item, for the grid header text color in RalvatraColors(4).
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim temp1 As Integer
        temp1 = RGBToColor(RalvatraColors(4))
        ColorDialog1.Color = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = ColorDialog1.Color
        DataGridView1.Invalidate()
        RalvatraColors(4) = ConvertToRGBString(ColorDialog1.Color.ToString)
        Call PutCRVariables(0)
    End Sub

    ''' <summary>
    ''' Same sequence, for the grid header background in RalvatraColors(5).
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim temp1 As Integer
        temp1 = RGBToColor(RalvatraColors(5))
        ColorDialog1.Color = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = ColorDialog1.Color
        DataGridView1.Invalidate()
        RalvatraColors(5) = ConvertToRGBString(ColorDialog1.Color.ToString)
        Call PutCRVariables(0)
    End Sub

    ''' <summary>
    ''' Closing is refused when pwtest(30, 0) returns 1.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        If pwtest(30, 0) = 1 Then Exit Sub
        Me.Close()
    End Sub


    ''' <summary>
    ''' The register is locked by showing Logon with PassBackFromFormInteger set to 4, after
    ''' PutStandby(0). A successful logon calls PutStandby(1) and PutStandby(2).
    ''' </summary>
    Private Sub LockRegisterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LockRegisterToolStripMenuItem.Click
        clssORcount = 0
Restart:
        PassBackFromFormByte = 0
        PassBackFromFormInteger = 4
        PutStandby(0)
        Logon.ShowDialog()
        Logon.Dispose()
        If PassBackFromFormByte = 1 Then
            ' While pwtest(30, 1) is 1 a failed logon returns to the logon dialog, so the
            ' register stays locked; otherwise the byte is set to 12 and the form closes.
            If pwtest(30, 1) = 1 Then GoTo Restart
            PassBackFromFormByte = 12
            Me.Close()
        Else
            PutStandby(1)
            PutStandby(2)
        End If
        ' The title is rebuilt on every path, so it shows whichever cashier ID is current after
        ' the dialog.
        Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID
    End Sub

    Private Sub IdentifyCashierToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IdentifyCashierToolStripMenuItem.Click
        clssORcount = 0
        PassBackFromFormInteger = 0
        PassBackFromFormByte = 0
        Logon.ShowDialog()
        Logon.Dispose()
        ' A failed identification clears the cashier, leaving EmployID empty in the title.
        If PassBackFromFormByte = 1 Then
            ClearEmployeeInfo()
            MessageBox.Show("Cashier is NOT Identified.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID
        Exit Sub
    End Sub
    Private Sub ClearEmployeeInfo()
        EmployID = ""
        EmployeeName = ""
        EmployeeLevel = 0
        pubManagerOverRide = 0
        Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID
    End Sub
    ''' <summary>
    ''' The current cashier is saved before Logon is shown. On failure, ClearEmployeeInfo runs and
    ''' the saved ID, name and level are restored, so the previous cashier remains, but with
    ''' pubManagerOverRide reset to 0.
    ''' </summary>
    Private Sub SwitchCashiersToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchCashiersToolStripMenuItem.Click
        Dim idTemp As String = ""
        Dim levelTemp As Integer = 0
        Dim nameTemp As String = ""
        clssORcount = 0
        idTemp = EmployID
        levelTemp = EmployeeLevel
        nameTemp = EmployeeName

        PassBackFromFormInteger = 1
        PassBackFromFormByte = 0
        Logon.ShowDialog()
        Logon.Dispose()
        If PassBackFromFormByte = 1 Then
            ClearEmployeeInfo()
            MessageBox.Show("Cashier was NOT Switched.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EmployeeLevel = levelTemp
            EmployeeName = nameTemp
            EmployID = idTemp
        End If
        Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID
        Exit Sub
    End Sub

    Private Sub ShowCurrentCashierToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowCurrentCashierToolStripMenuItem.Click
        Dim message As String
        message = "Cashier's Receipt Name:  " & EmployeeName & vbLf & "Cashier's ID:  " & EmployID & vbLf & "Authorization Level:  " & CStr(EmployeeLevel)
        MessageBox.Show(message, "Current Cashier", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Shows CstmrMngr if a customer is already identified, or CustSelect if not. All lines are
    ''' then repriced, since customer identity affects Determineprice at entry time.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If pubCustIDed = 1 Then
            CstmrMngr.ShowDialog()
            CstmrMngr.Dispose()
        Else
            CustSelect.ShowDialog()
            CustSelect.Dispose()
        End If
        If LinesInTrans > 0 Then
            Call DetermineAllPrices()
            Call upDateTotal(0)
        End If

        If OnLine > 0 Then
            Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
        End If
        Call UpdateTransInfoBoxes()

    End Sub

    Private Sub ToolStrip1_ItemClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' The discount is compared before and after TransO so lines are repriced only when it changed.
    ''' The return flag then sets the menu check and pubMMTempOff, and clears the MM screen for
    ''' returns.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim clsstemp As Decimal
        clsstemp = pubTransDiscount
        TransO.ShowDialog()
        TransO.Dispose()
        If pubTransDiscount <> clsstemp Then
            Call DetermineAllPrices()
        End If
        Call upDateTotal(0)
        Call UpdateTransInfoBoxes()
        If OnLine > 0 Then
            Call PoleDisplay(wpDes(OnLine), wpPrice(OnLine), 0)
        End If
        If pubReturnFlag = 1 Then
            SalesReturnTransactionToolStripMenuItem.Checked = True
            pubMMTempOff = 1
            ClearMMScreen()
        Else
            SalesReturnTransactionToolStripMenuItem.Checked = False
            pubMMTempOff = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the tax summary: no-tax and tax-exempt codes, then "MT" followed by the manual tax
    ''' numbers set. For example, pubNoTaxFlag 1 with wptcode(1) = "A" and manual taxes 1 and 3
    ''' gives "NTA  MT13".
    ''' </summary>
    Private Sub UpdateTransInfoBoxes()
        Dim taxline As String = ""
        If pubNoTaxFlag <> 0 And wptcode(pubNoTaxFlag) <> Nothing Then taxline = "NT" & wptcode(pubNoTaxFlag) & "  "
        If pubTaxExemptFlag <> 0 And wptcode(pubTaxExemptFlag) <> Nothing Then taxline = taxline & "TE" & wptcode(pubTaxExemptFlag) & "  "
        If pubManualTax1 <> 0 Or pubManualTax2 <> 0 Or pubManualTax3 <> 0 Then
            taxline = taxline & "MT"
            If pubManualTax1 <> 0 Then
                taxline = taxline & "1"
            End If
            If pubManualTax2 <> 0 Then
                taxline = taxline & "2"
            End If
            If pubManualTax3 <> 0 Then
                taxline = taxline & "3"
            End If
        End If

        ' All indicator buttons are hidden first, then the active ones are placed left to right
        ' from Panel1.Left + 5, each 5 pixels after the previous one.
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        Button6.Visible = False
        Dim pasy As Integer = Panel1.Left + 5
        If pubTransDiscount > 0 Then
            Button1.Left = pasy
            ' The "%" format multiplies by 100, so a discount of 0.125 shows as "12.5%".
            Button1.Text = "Discount: " & Format(pubTransDiscount, "##.##%")
            Button1.Visible = True
            pasy = Button1.Right + 5
        End If

        If pubCustIDed = 1 Then
            Button2.Left = pasy
            Button2.Text = "Customer: " & CustCode
            Button2.Visible = True
            pasy = Button2.Right + 5
        End If

        If taxline <> "" Then
            Button3.Left = pasy
            Button3.Text = "Sales Tax: " & taxline
            Button3.Visible = True
            pasy = Button2.Right + 5
        End If

        Call UpdatePriceBoxOnly()
        ' Button6 only appears and never moves; it is shown when the transaction is a sales
        ' return.
        If pubReturnFlag = 1 Then
            Button6.Visible = True
        End If
    End Sub


End Class
