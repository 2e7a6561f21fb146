Imports System.IO
Imports System.Data.SQLite

''' <summary>
''' Close register: shows this computer's drawer totals and the day's sales (the daily sales
''' report, DMSR), keeps it as a closing report in POSPath dmsr.txt, clears the day (Z) and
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
            w.WriteLine()
            w.WriteLine(Microsoft.VisualBasic.Left("Sales" & Space(20), 20) & Format(DayTotal("300, 301"), pubDollarSign).PadLeft(14))
            w.WriteLine(Microsoft.VisualBasic.Left("Tax" & Space(20), 20) & Format(DayTotal("310, 311, 312"), pubDollarSign).PadLeft(14))
        End Using
    End Sub

    ''' <summary>The day's SalesTotals of the records listed (300 goods, 301 other sales, 310-312 taxes).</summary>
    Private Shared Function DayTotal(ByVal records As String) As Decimal
        Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
            con.Open()
            Using cmd As New SQLiteCommand("SELECT TOTAL(CurrentTotals) FROM SalesTotals WHERE Record IN (" & records & ")", con)
                Return CDec(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The closing (Z): the report is added to the past closing reports, then this drawer, the
    ''' day's sales totals (records 0-99 and 300-320) and the products' and cashiers' day sales
    ''' start again from zero under the next sequence.
    ''' </summary>
    Private Sub CloseReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CurrentDMSR()
            TextBox1.Text = File.ReadAllText(POSPath & "eDMSR.txt")
            File.AppendAllText(POSPath & "dmsr.txt", "Closing #" & pubDMSRsequence & vbCrLf & TextBox1.Text & vbCrLf)
            Array.Clear(wptend, 0, 13)
            PutDrawersNet(1)
            Using con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
                con.Open()
                For Each clear As String In {"UPDATE SalesTotals SET CurrentTotals = 0 WHERE Record BETWEEN 0 AND 99 OR Record BETWEEN 300 AND 320", "UPDATE Products SET DayQty = 0, DaySales = 0", "UPDATE Employee SET DaySales = 0"}
                    Using cmd As New SQLiteCommand(clear, con)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            pubDMSRsequence += 1
            PutCRVariables(0)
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
