''' <summary>
''' Level a cashier needs for each office function (pubPassLevels, which pwtest checks).
''' </summary>
Public Class zPassWordLevelsOffice

    ''' <summary>"permission|function" of the office.</summary>
    Private ReadOnly Levels() As String = {
        "76|Products table",
        "77|Customers table",
        "78|Employees table",
        "79|Sales totals table",
        "80|Product history table",
        "81|Tax exempt table",
        "82|Password levels",
        "83|Sales tax setup",
        "84|Clear past receipts",
        "85|Clear the transaction log",
        "86|Clear product history",
        "87|Clear life sales",
        "88|Close a month",
        "89|Close the year",
        "90|System, receipt and device setup",
        "91|Sales reports",
        "92|Add new products",
        "93|Quick inventory adjustments",
        "94|Import data",
        "95|Export data",
        "96|Charge card setup",
        "97|Transaction log table",
        "98|Execute an update query",
        "99|Charge card data table",
        "100|Clear charge card data",
        "101|Customer accounts table",
        "102|Account maintenance",
        "103|Paid out table",
        "104|Defrag the databases",
        "105|Quick price and cost adjustments"}

    ''' <summary>
    ''' Same grid as the register form, but the office numbers run from 76 to 105. The register list
    ''' uses 0 to 40, so the two forms edit separate entries of the one pubPassLevels array.
    ''' </summary>
    Private Sub zPassWordLevelsOffice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowSettings(DataGridView1, Levels, pubPassLevels, "Level")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' All rows are checked before any are written. A value outside whole numbers 0 to 255
        ' selects its cell, beeps and keeps the form open, so no level changes.
        If Not SaveSettings(DataGridView1, pubPassLevels) Then Exit Sub
        ' Reached only when the save succeeded. Cancelling through Button2 skips both the write
        ' and PutCRVariables(3).
        PutCRVariables(3)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
