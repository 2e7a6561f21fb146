''' <summary>
''' Edits the system options, the sys() settings the register reads that no other setup form
''' edits, and the second backup folder, and saves them through PutCRVariables(2) and (0).
''' </summary>
Public Class zSystemSetup

    ''' <summary>"number|what it does", in the order shown.</summary>
    Private ReadOnly Options() As String = {
        "2|1 = the same item scanned again adds to its line's quantity",
        "3|1 = show the item count on the register screen",
        "5|1 = leave the currency sign off the totals",
        "6|Quantity-break prices: 0 take the transaction discount, 1 only kept under it",
        "7|Promotional prices: 0 take the transaction discount, 1 only kept under it",
        "8|0 = special prices take the transaction discount",
        "9|1 = a preset bill button finishes the sale at once",
        "11|Quantity decimals shown: 0 to 3",
        "12|1 = cashiers log on; password levels are checked",
        "13|1 = cashiers log on (the Identify Cashier item is hidden)",
        "14|1 = the cashier logs on again after each sale",
        "19|F9 lookup searches: 0 description, 1 code, 2 SKU, 3 department",
        "21|1 = returns and voids do not reduce cashier sales",
        "22|Customer before tender: 0 no, 1 asked, 2 required",
        "25|1 = tender 9 is not used",
        "26|1 = tender 10 is not used",
        "27|1 = tender 11 is not used",
        "28|1 = tender 12 is not used",
        "29|1 = ask before the register closes",
        "32|1 = no second-monitor screen",
        "30|Log-off countdown after a sale (ticks, 0 = none)",
        "54|1 = sales do not change stock on hand",
        "80|1 = a second store can be run",
        "81|1 = the On Account tender is not used",
        "82|1 = an account charge may exceed the sale total",
        "85|2 = prices include tax",
        "86|1 = with prices including tax, no tax lines on the receipt",
        "87|1 = customer totals include tax",
        "88|1 = cashier sales include tax",
        "89|1 = warn when an item's stock is zero or less",
        "90|0 = grid exports include the column headings",
        "91|Product history: 0 all sales, 1 none, 2 only unidentified customers",
        "92|1 = a customer's price level replaces the regular price",
        "93|0 = customer price levels take the transaction discount",
        "106|1 = also back up to the second backup folder",
        "131|1 = F12 finishes the sale (Enter only beeps)",
        "136|Report viewer: 0 regitpad, 1 Notepad, 2 associated program, 3 WordPad",
        "138|1 = codes not found are looked up by SKU",
        "140|3 = money has three decimals",
        "150|1 = second backups named by day of month (else day of year)"}

    Private Sub zSystemSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the Options list, with each value read from sys().
        ShowSettings(DataGridView1, Options)
        TextBox1.Text = pubBackup2
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Checks the grid first. An invalid value keeps the form open, and neither sys() nor
        ' pubBackup2 changes.
        If Not SaveSettings(DataGridView1) Then Exit Sub
        ' The folder text is kept trimmed.
        pubBackup2 = Trim(TextBox1.Text)
        ' sys() and pubBackup2 are both set before PutCRVariables(2) and then PutCRVariables(0)
        ' run.
        PutCRVariables(2)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' The settings grid of the setup forms: one row per sys() setting (number, what it does, value).
''' </summary>
Module SetupSettings

    Public Sub ShowSettings(ByVal grid As DataGridView, ByVal settings() As String)
        ' Shortcut for the setup forms: values come from sys() and the value column is headed
        ' "Value".
        ShowSettings(grid, settings, sys, "Value")
    End Sub

    ''' <summary>The rows of settings, their values taken from values (sys() or pubPassLevels()).</summary>
    Public Sub ShowSettings(ByVal grid As DataGridView, ByVal settings() As String, ByVal values() As Byte, ByVal valueName As String)
        ' Three columns: number, description and value. Only the value column can be edited,
        ' because the first two are made ReadOnly.
        grid.Columns.Add("Setting", "No.")
        grid.Columns.Add("Description", "Setting")
        grid.Columns.Add("Value", valueName)
        grid.Columns(0).ReadOnly = True
        grid.Columns(1).ReadOnly = True
        ' Relative widths: the number and value columns are narrow next to the description, which
        ' keeps the default weight.
        grid.Columns(0).FillWeight = 12
        grid.Columns(2).FillWeight = 15
        For Each s As String In settings
            ' The text before the bar is parsed as an integer and used as the index into values.
            ' "14|Drawer totals" reads values(14), so every number must lie within the array's
            ' bounds.
            Dim n As Integer = CInt(s.Split("|"c)(0))
            ' The description is the text after the bar. The byte is shown as text, so the user
            ' edits it as a string.
            grid.Rows.Add(n, s.Split("|"c)(1), CStr(values(n)))
        Next
    End Sub

    ''' <summary>
    ''' Puts the grid's values into sys() (or values()); a value that is not a whole number from 0 to 255 is
    ''' selected with a beep and nothing is kept (False).
    ''' </summary>
    Public Function SaveSettings(ByVal grid As DataGridView) As Boolean
        ' Shortcut that saves into sys().
        Return SaveSettings(grid, sys)
    End Function

    Public Function SaveSettings(ByVal grid As DataGridView, ByVal values() As Byte) As Boolean
        ' Commits a cell still being edited, so its new text is checked and saved.
        grid.EndEdit()
        For Each row As DataGridViewRow In grid.Rows
            ' & "" turns an empty cell's Nothing into "" before Trim.
            Dim v As String = Trim(row.Cells(2).Value & "")
            ' A value must be numeric, from 0 to 255 and whole: "" fails IsNumeric, "300" fails
            ' the range and "12.5" fails the Int check.
            If Not IsNumeric(v) OrElse Val(v) < 0 Or Val(v) > 255 Or Val(v) <> Int(Val(v)) Then
                ' Selects the bad cell and returns before the write loop, so a save changes either
                ' all values or none.
                grid.CurrentCell = row.Cells(2)
                Beep()
                Return False
            End If
        Next
        For Each row As DataGridViewRow In grid.Rows
            ' Safe to convert because every row passed the check. The row's number column gives
            ' the index to write.
            values(CInt(row.Cells(0).Value)) = CByte(Val(row.Cells(2).Value & ""))
        Next
        Return True
    End Function
End Module
