' A paid-out entry form records cash taken from the drawer. The amount and explanation are checked
' and cached as each text box loses focus, and the record button reads the cached values. That
' button adds the amount to the SalesTotals rows, inserts a PaidOut history row, and subtracts the
' amount from the drawer's net. It then fills a voucher template. PutPaidOutDB must run before
' VoucherFile, because it sets the time and row ID that the voucher prints.
Imports System.Windows.Forms
Imports System.Data.SQLite
Imports System.IO
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility
Public Class PaidOut

    ''' <summary>
    ''' Cached signed amount, set only by TextBox1's LostFocus. While it is zero, the record button
    ''' does nothing.
    ''' </summary>
    Dim POutAmount As Decimal = 0.00
    ''' <summary>
    ''' Cached explanation, at most 50 characters, set by TextBox2's LostFocus.
    ''' </summary>
    Dim POutExplan As String = ""
    ''' <summary>
    ''' Row ID of the PaidOut row just inserted, printed on the voucher. It stays empty if the
    ''' insert fails.
    ''' </summary>
    Dim clssLastID As String = ""
    ''' <summary>
    ''' Up and Down move focus backward and forward by sending Shift+Tab and Tab. F4 opens the
    ''' drawer and F2 records the entry, so keys work the same as the buttons.
    ''' </summary>
    Private Sub PaidOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.SuppressKeyPress = True
                SendKeys.Send("+{Tab}")
            Case Keys.Down
                e.SuppressKeyPress = True
                SendKeys.Send("{Tab}")
            Case Keys.F4
                e.SuppressKeyPress = True
                Call Button3_Click(sender, New System.EventArgs())
            Case Keys.F2
                e.SuppressKeyPress = True
                Call Button1_Click(sender, New System.EventArgs())
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on like Tab, so a cashier can go through the fields without the mouse.
    ''' </summary>
    Private Sub PaidOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case AscW(e.KeyChar)
            Case 13
                e.Handled = True
                SendKeys.Send("{Tab}")
            Case 27 ' escape = cancel/exit
                e.Handled = True
                Call Button2_Click(sender, New System.EventArgs())
        End Select
    End Sub

    Private Sub PaidOut_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Format(0, pubDollarSign)
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The amount is parsed and checked, written back in currency format, and cached in POutAmount.
    ''' The minus sign is read from the raw text before NumberCheck and sizeCheck run. For "-5", the
    ''' flag is set and the result is multiplied by -1.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Dim qty As Decimal = 0.00
        Dim ValueWasNegative As Byte = 0 ' 0 positive +, 1 negative -
        If Strings.Left(TextBox1.Text, 1) = "-" Then ValueWasNegative = 1
        TextBox1.BackColor = Color.White
        qty = NumberCheck(0, TextBox1.Text)
        qty = sizeCheck(qty)

        ' If they typed a negative value, force it negative so that going to the next step doesn't make them type a 2nd negative sign
        If ValueWasNegative = 1 Then
            qty = qty * -1
        End If

        TextBox1.Text = Format(qty, pubDollarSign)
        POutAmount = qty
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.BackColor = Color.Yellow
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        TextBox2.BackColor = Color.Yellow
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.BackColor = Color.White
        ' The text is cut to 50 characters first and then trimmed, so the stored text can be
        ' shorter than 50. Typing 60 characters keeps the first 50.
        POutExplan = Strings.Left(TextBox2.Text, 50)
        POutExplan = Trim(POutExplan)
        TextBox2.Text = POutExplan
    End Sub


   
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' A zero amount records nothing and shows no message.
        ' Moving focus first fires the focused text box's LostFocus, so both fields hold the
        ' latest text. Disabling the button blocks a second click from recording twice.
        Button1.Focus()
        If POutAmount = 0.00 Then
            Exit Sub
        End If
        Button1.Enabled = False
        Call PutPaidOut(0)
        Call PutPaidOutDB()
        GetDrawersNet(pubPCName)
        ' The drawer totals are loaded, reduced by the amount, and saved back in that order.
        ' Without GetDrawersNet first, stale values in wptend would be written.
        wptend(0) -= POutAmount
        PutDrawersNet(4)
        ' These shared values feed VoucherFile. The explanation becomes the XXXXX line and the
        ' amount the AAAAA line.
        PassBackFromFormDecimal = POutAmount
        PassBackFromFormString = POutExplan
        Call VoucherFile()
        MessageBox.Show("Paid Out Recorded.", "Recorded", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With whichone 0, the loop runs for i = 320, 340 and 360 and adds the amount to each of those
    ''' three SalesTotals records. With 1, only record 320 is reset to zero. Any other value opens
    ''' and closes the connection and changes nothing. Each update runs alone, so on an error the
    ''' rows already updated stay updated, and the remaining ones are skipped.
    ''' </summary>
    Sub PutPaidOut(whichone As Byte)

        Dim cnSales As SQLiteConnection
        ' pubTrainMode is put before the file name, so training mode can point at a different
        ' database. The busy_timeout of 1000 ms lets a locked database be retried briefly instead
        ' of failing at once.
        Dim strConnSalesTotals As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        cnSales = New SQLiteConnection(strConnSalesTotals)
        cnSales.Open()
        Dim SQLstring As String

        If whichone = 0 Then
            For i% = 320 To 360 Step 20
                SQLstring = "UPDATE SalesTotals SET CurrentTotals = CurrentTotals + @Amount WHERE Record = @Record"
                Try
                    Dim myCom1 As New SQLiteCommand(SQLstring, cnSales)
                    myCom1.Parameters.AddWithValue("@Amount", POutAmount)
                    myCom1.Parameters.AddWithValue("@Record", CStr(i%))
                    myCom1.ExecuteNonQuery() : myCom1.Dispose()
                Catch ex As Exception
                    MessageBox.Show(ex.Message & " -- In PutPaidOut", "BriraRo Error Message")
                    cnSales.Close()
                    Exit Sub
                End Try
            Next i%
        ElseIf whichone = 1 Then
            SQLstring = "UPDATE SalesTotals SET CurrentTotals = 0 WHERE Record = 320"
            Try
                Dim myCom1 As New SQLiteCommand(SQLstring, cnSales)
                myCom1.ExecuteNonQuery() : myCom1.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message & " -- In PutPaidOut", "BriraRo Error Message")
                cnSales.Close()
                Exit Sub
            End Try
        End If
        cnSales.Close()
    End Sub

    ''' <summary>
    ''' Inserts one PaidOut history row with today's date, the time as HH:mm, the amount, the
    ''' explanation, Sync set to 1, and the cashier ID with " (1)" appended. It then reads
    ''' last_insert_rowid on the same connection, which gives the ID of this insert. Any error is
    ''' shown in a message, and Finally closes the connection either way.
    ''' </summary>
    Private Sub PutPaidOutDB()

        Dim cmd As SQLiteCommand
        Dim cnhist As SQLiteConnection
        Dim strCashierID As String = EmployID & " (1)"
        Dim SQLinsert As String = "Insert Into PaidOut (TransactionDate,TransactionTime,Amount,Explanation,Sync,CashierID) VALUES (@TransactionDate,@TransactionTime,@Amount,@Explanation,@Sync,@CashierID)"
        Dim strToday As String = getLongDateSQLFormat(Today)
        Dim Timenow As String = Format(Now, "HH:mm")
        ' The same HH:mm time is saved for the voucher's TTTTT line, so the receipt matches the
        ' stored row.
        PassBackFromFormString2 = Timenow
        Dim strConnHistory As String = pubConnectionWithFolder & pubTrainMode & "History.db3;busy_timeout=1000"
        cnhist = New SQLiteConnection(strConnHistory)
        Try
            cnhist.Open()
            cmd = New SQLiteCommand(SQLinsert, cnhist)
            cmd.Parameters.AddWithValue("@TransactionDate", strToday)
            cmd.Parameters.AddWithValue("@TransactionTime", Timenow)
            cmd.Parameters.AddWithValue("@Amount", POutAmount)
            cmd.Parameters.AddWithValue("@Explanation", POutExplan)
            cmd.Parameters.AddWithValue("@Sync", 1)
            cmd.Parameters.AddWithValue("@CashierID", strCashierID)
            cmd.ExecuteNonQuery() : cmd.Dispose()
            cmd = New SQLiteCommand("Select last_insert_rowid();", cnhist) : clssLastID = Convert.ToString(cmd.ExecuteScalar()) : cmd.ExecuteNonQuery() : cmd.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & vbNewLine & "At:   REOne-49", "BriraRo Error Message")
        Finally
            cnhist.Close()
        End Try

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Call OpenDrawer()
    End Sub

    ''' <summary>
    ''' Copies the template paidout.txt to cpo.api line by line. Marker lines are matched after
    ''' trimming and upper-casing. DDDDD becomes the long date, TTTTT the time, AAAAA the amount,
    ''' KKKKK the row ID, and XXXXX the explanation, while other lines pass through unchanged. If
    ''' the template is absent, no output is written.
    ''' </summary>
    Private Sub VoucherFile()
        Dim filename As String = "paidout.txt"
        Dim ofilename As String = "cpo.api"
        Dim rLine As String

        If File.Exists(POSPath & filename) Then
            Dim file As New System.IO.StreamReader(POSPath & filename)
            ' The writer replaces any earlier cpo.api, so each voucher file holds only the latest
            ' entry.
            Dim ofile As New System.IO.StreamWriter(POSPath & ofilename)
            rLine = file.ReadLine
            While rLine IsNot Nothing
                Dim ucfirst As String = UCase(Trim(rLine))
                If ucfirst = "DDDDD" Then
                    rLine = "   " & VB6.Format(Today, "long date")
                ElseIf ucfirst = "TTTTT" Then
                    rLine = "   " & PassBackFromFormString2
                ElseIf ucfirst = "AAAAA" Then
                    rLine = "   " & Format(PassBackFromFormDecimal, pubDollarSign)
                ElseIf ucfirst = "KKKKK" Then
                    rLine = "   " & clssLastID
                ElseIf ucfirst = "XXXXX" Then
                    ' Long explanations are split at 40 characters. A 50-character text writes 40
                    ' characters on one line and the remaining 10 on the next. Since explanations
                    ' are capped at 50, at most two lines result.
                    If Len(PassBackFromFormString) > 40 Then
                        ofile.WriteLine(Strings.Left(PassBackFromFormString, 40))
                        rLine = Strings.Right(PassBackFromFormString, Len(PassBackFromFormString) - 40)
                    Else
                        rLine = PassBackFromFormString
                    End If
                End If
                ofile.WriteLine(rLine)
                rLine = file.ReadLine
            End While
            ofile.WriteLine(" ")
            file.Close()
            ofile.Close()
        End If
    End Sub

End Class
