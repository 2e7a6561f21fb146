''' <summary>
''' Builds pubSQLMade, a ProductHistory query filtered by product, cashier and dates; "" on cancel.
''' </summary>
Public Class zFilter

    Private Sub zFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pubSQLMade = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim where As String = ""
        ' Each filled field appends " AND ...". Single quotes are doubled so that a value such as
        ' O'Neil stays inside the SQL literal.
        If Trim(TextBox1.Text) <> "" Then where &= " AND ProductCode = '" & Trim(TextBox1.Text).Replace("'", "''") & "'"
        If Trim(TextBox2.Text) <> "" Then where &= " AND CashierID = '" & Trim(TextBox2.Text).Replace("'", "''") & "'"
        ' Only pickers whose check box is ticked add a date bound. The yyyy-MM-dd text orders the
        ' same way as the dates it represents when compared as strings.
        If DateTimePicker1.Checked Then where &= " AND TransactionDate >= '" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & "'"
        If DateTimePicker2.Checked Then where &= " AND TransactionDate <= '" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & "'"
        pubSQLMade = "SELECT * FROM ProductHistory"
        ' Mid(where, 5) drops the leading four-character " AND". For example, " AND CashierID =
        ' '7'" becomes " CashierID = '7'" after WHERE.
        If where <> "" Then pubSQLMade &= " WHERE" & Mid(where, 5)
        pubSQLMade &= " ORDER BY TransactionDate, TransactionNumber"
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pubSQLMade = ""
        Me.Close()
    End Sub
End Class
