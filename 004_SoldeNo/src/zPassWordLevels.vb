''' <summary>
''' Level a cashier needs for each register function (pubPassLevels, which pwtest checks).
''' </summary>
Public Class zPassWordLevels

    ''' <summary>"permission|function" of the register.</summary>
    Private ReadOnly Levels() As String = {
        "0|Open the cash drawer",
        "1|Product information",
        "4|Tender: cash",
        "5|Tender: debit",
        "6|Tender: credit cards",
        "7|Tender: On Account",
        "8|Account charge above the sale total",
        "9|Tender 9",
        "10|Tender 10",
        "11|Tender 11",
        "12|Tender 12",
        "14|Drawer totals",
        "15|Change drawer totals",
        "16|Add a product not found",
        "18|Price override ($ entry)",
        "19|Non-taxable and tax-exempt sale",
        "20|Transaction discount",
        "21|Sales return",
        "22|Void the last transaction",
        "23|Void a past transaction",
        "24|View or print a past receipt",
        "25|Reprint the last receipt",
        "26|Edit a receipt's text",
        "27|Close the register",
        "30|Exit the register",
        "31|Delete a line",
        "32|Delete the only line",
        "34|Go to the other store",
        "36|Paid out",
        "39|E-mail a receipt",
        "40|Print a quote"}

    ''' <summary>
    ''' Builds the grid from Levels. The number before each bar is used as an index into
    ''' pubPassLevels, so the row "14|Drawer totals" shows and edits pubPassLevels(14). The value
    ''' column is headed "Level" instead of "Value".
    ''' </summary>
    Private Sub zPassWordLevels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowSettings(DataGridView1, Levels, pubPassLevels, "Level")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SaveSettings checks every row before it writes any of them. One value that is not a
        ' whole number from 0 to 255 keeps the form open with that cell selected, and
        ' pubPassLevels stays as it was.
        If Not SaveSettings(DataGridView1, pubPassLevels) Then Exit Sub
        ' Runs only after the new levels are in pubPassLevels. Button2 closes without saving, so
        ' the array and the stored settings keep their old levels.
        PutCRVariables(3)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
