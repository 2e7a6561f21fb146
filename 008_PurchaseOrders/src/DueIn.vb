' Lists each distinct non-empty vendor code from the Products table in the inventory database, and
' lets the user set the DueIn column to zero for the selected vendor or for all products. Label1
' is bound to the same table as the list, so its text shows the selected vendor code. Button1
' copies that text into clssVendorCode before calling UpdateDueIn, which reads the field.
Imports System.Data.SQLite

Public Class DueIn
    Dim clssConnectString As String
    Dim clssVendorCode As String

    Private Sub DueIn_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim clssAppName As String = ""
        Dim strPOItem As String = ""
        Dim DSvendors As New DataSet
        Dim strSQL As String = ""

        Me.Text = "Manange Due-In"
        ' UpdateDueIn builds the same concatenated path, so the vendor list and the update use the
        ' same database file.
        clssConnectString = Module1.pubConnection & Module1.pubTrainMode & "Inventory.db3"
        strSQL = "SELECT DISTINCT VendorCode From Products WHERE VendorCode <> '' ORDER BY VendorCode"

        Try
            Dim adapterVendors As New Data.SQLite.SQLiteDataAdapter(strSQL, clssConnectString)
            adapterVendors.Fill(DSvendors, "Vendor")

            Dim tblOrderItems As DataTable = DSvendors.Tables("Vendor")

            ListBox1.DataSource = tblOrderItems
            ListBox1.DisplayMember = "VendorCode"

            ' Both bindings share the form's binding context for this table, so selecting a row in
            ' ListBox1 changes Label1's text to that row's VendorCode.
            Label1.DataBindings.Add("text", tblOrderItems, "VendorCode")

        Catch excError As Exception
            'Handle the error.
            MessageBox.Show(excError.Message, "PO Error")
        End Try
    End Sub
    ''' <summary>
    ''' When WhatOne is 0, only rows matching clssVendorCode are updated, and any other value
    ''' updates every row. Exceptions reach the caller after the Finally block closes the
    ''' connection.
    ''' </summary>
    Private Sub UpdateDueIn(ByVal WhatOne As Byte)
        Dim strSql As String = ""
        Dim strDB As String
        Dim lngRecords As Decimal = 0
        Dim SQLiteConnection1 As SQLiteConnection
        Dim SQLiteCommand1 As SQLiteCommand


        If WhatOne = 0 Then
            strSql = "UPDATE Products SET DueIn = 0 WHERE VendorCode = @VendorCode"
        Else
            strSql = "UPDATE Products SET DueIn = 0"
        End If

        Cursor.Current = Cursors.WaitCursor
        strDB = Module1.pubConnection & Module1.pubTrainMode & "Inventory.db3"

        SQLiteConnection1 = New SQLiteConnection(strDB)
        SQLiteCommand1 = Nothing
        Try
            SQLiteConnection1.Open()
            SQLiteCommand1 = New SQLiteCommand(strSql, SQLiteConnection1)
            If WhatOne = 0 Then
                SQLiteCommand1.Parameters.AddWithValue("@VendorCode", Me.clssVendorCode)
            End If
            SQLiteCommand1.ExecuteNonQuery()
        Finally
            If SQLiteCommand1 IsNot Nothing Then SQLiteCommand1.Dispose()
            SQLiteConnection1.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If Me.RadioButton1.Checked = True Then
                ' This must be set before UpdateDueIn(0), because the parameter value comes from
                ' this field.
                Me.clssVendorCode = Me.Label1.Text
                UpdateDueIn(0)
            ElseIf Me.RadioButton2.Checked = True Then
                UpdateDueIn(1)
            Else
                MessageBox.Show("Please Select an Option.", "Option Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch excError As Exception
            'Handle the error.
            MessageBox.Show(excError.Message, "Due-In Error")
            Exit Sub
        End Try

        ' This is reached only when the update finished without an exception.
        MessageBox.Show("Due-In Quantities zeroed.", "Due-In", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
