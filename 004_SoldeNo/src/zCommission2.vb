Imports System.Data.SQLite

''' <summary>
''' Employee commissions from Inventory Employee, with print.
''' </summary>
Public Class zCommission2

    Private Sub zCommission2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Try
            ' The query returns eleven columns ordered by CashierID. The database is Inventory.db3
            ' under the folder prefix plus pubTrainMode, and busy_timeout=1000 makes SQLite wait
            ' up to one second on a lock before failing.
            Dim da As New SQLiteDataAdapter("SELECT CashierID, LastName, FirstName, PayPeriodCommissionProducts, PayPeriodCommissionServices, DayCommissionProducts, DayCommissionServices, " & _
                "MonthCommissionProducts, MonthCommissionServices, YearCommissionProducts, YearCommissionServices FROM Employee ORDER BY CashierID", pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
        ' After a query error the message has already been shown, and the grid still binds to the
        ' empty DataTable.
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The report printer is made the system default before the grid is printed.
        SelectPrinter.SetDefaultSystemPrinter(pubReportPrinter)
        zPrintDGV.Print_DataGridView(DataGridView1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
