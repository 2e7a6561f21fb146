Imports System.IO

''' <summary>
''' Close register: shows this computer's drawer totals (the daily sales report, DMSR) and
''' prints it on the default printer. CurrentDMSR writes the report to POSPath eDMSR.txt.
''' </summary>
Public Class CloseReg

    ''' <summary>
    ''' Writes the drawer totals of this computer and the cash paid out to POSPath eDMSR.txt.
    ''' </summary>
    Public Shared Sub CurrentDMSR()
        Dim total As Decimal = 0
        Dim name As String
        GetDrawersNet(pubPCName)
        GetPaidOutTotal()
        Using w As New StreamWriter(POSPath & "eDMSR.txt")
            w.WriteLine("Daily Sales Report   " & pubPCName)
            w.WriteLine(Format(Now, "yyyy-MM-dd  HH:mm"))
            w.WriteLine()
            For a As Integer = 0 To 12
                name = wpwptend(a)
                If a = 7 Then name = "OTHER CARD"
                If a = 8 Then name = "ON ACCOUNT"
                w.WriteLine(Microsoft.VisualBasic.Left(name & Space(20), 20) & Format(wptend(a), pubDollarSign).PadLeft(14))
                total += wptend(a)
            Next
            w.WriteLine()
            w.WriteLine(Microsoft.VisualBasic.Left("TOTAL" & Space(20), 20) & Format(total, pubDollarSign).PadLeft(14))
            w.WriteLine(Microsoft.VisualBasic.Left("Cash Paid Out" & Space(20), 20) & Format(pubDayMonthYearPOut(0), pubDollarSign).PadLeft(14))
        End Using
    End Sub

    Private Sub CloseReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CurrentDMSR()
            TextBox1.Text = File.ReadAllText(POSPath & "eDMSR.txt")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf PrintReport
        Try
            pd.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Error.")
        End Try
    End Sub

    Private Sub PrintReport(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.DrawString(TextBox1.Text, TextBox1.Font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
