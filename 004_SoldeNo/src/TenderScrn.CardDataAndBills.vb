' Records payment card results in the CardInfo table of a History SQLite database, and supports
' quick cash tendering on the tender screen. PutCardDataPG takes a 20-slot result array, labels
' its fields when sys(16) is 4, trims each slot to 49 characters and inserts them with the
' transaction number, held date, current time and amount. midReturn pulls out the text between two
' markers. The three toolbar handlers pass a denomination index to CustomBills, which loads that
' amount into the first tender box and, when sys(9) is 1, continues straight into Button1_Click.
Imports System.Data.SQLite
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects resulturlarray to have at least 20 elements; slots 0 to 19 go to CardData_1 to
    ''' CardData_20, except that slot 9 goes to CardData_9 and slot 8 to CardData_10.
    ''' </summary>
    Public Sub PutCardDataPG(ByVal resulturlarray() As String)

        ' Only when sys(16) is 4 are empty slots normalised and the known fields labelled; slots
        ' 17 to 19 are blanked, and slots 11 and 12 take the cashier ID and PC name instead of the
        ' incoming values.
        If sys(16) = 4 Then
            For i = 0 To 19
                If resulturlarray(i) = Nothing Then
                    resulturlarray(i) = ""
                End If
                resulturlarray(i) = NulltoEmpty(resulturlarray(i))
            Next
            ' The amount is copied before slot 4 gets its label, so @Amount later receives the
            ' bare value, e.g. "12.50" rather than "Approved Amount = 12.50".
            pubPassAmounttoCC = resulturlarray(4)
            resulturlarray(0) = "Result = " & resulturlarray(0)
            resulturlarray(1) = "ReferenceID = " & resulturlarray(1)
            resulturlarray(2) = "Auth Code = " & resulturlarray(2)
            resulturlarray(3) = "Reguested Amount = " & resulturlarray(3)
            resulturlarray(4) = "Approved Amount = " & resulturlarray(4)
            resulturlarray(5) = "Card Number = " & resulturlarray(5)
            resulturlarray(6) = "Card Type =  " & resulturlarray(6)
            resulturlarray(8) = "Result Code = " & resulturlarray(8)
            resulturlarray(16) = "Host Code = " & resulturlarray(16)
            resulturlarray(10) = "Host Response = " & resulturlarray(10)
            resulturlarray(11) = "Cashier ID = " & EmployID
            resulturlarray(12) = "Computer Name = " & pubPCName
            resulturlarray(13) = "AVS Response = " & resulturlarray(13)
            resulturlarray(14) = "CVV Respone = " & resulturlarray(14)
            resulturlarray(15) = "Message = " & resulturlarray(15)
            resulturlarray(17) = ""
            resulturlarray(18) = ""
            resulturlarray(19) = ""
        End If

        ' Runs in every mode; a labelled value such as "Message = " followed by a long host
        ' message keeps only its first 49 characters, so the stored text can lose its tail.
        For i = 0 To 19
            If Len(resulturlarray(i)) > 49 Then
                resulturlarray(i) = Strings.Left(resulturlarray(i), 49)
            End If
        Next

        Dim cmdq As SQLiteCommand
        Dim dbString, sql, SDate, STime As String

        sql = "INSERT INTO CardInfo (TransactionNumber,TransactionDate,TransactionTime,Amount,CardData_1,CardData_2,CardData_3,CardData_4,CardData_5," _
                & "CardData_6,CardData_7,CardData_8,CardData_9,CardData_10,CardData_11,CardData_12,CardData_13,CardData_14,CardData_15,CardData_16,CardData_17,CardData_18,CardData_19,CardData_20) " _
        & "VALUES (@TransactionNumber,@TransactionDate,@TransactionTime,@Amount,@CardData_1,@CardData_2,@CardData_3,@CardData_4,@CardData_5," _
                & "@CardData_6,@CardData_7,@CardData_8,@CardData_9,@CardData_10,@CardData_11,@CardData_12,@CardData_13,@CardData_14,@CardData_15,@CardData_16,@CardData_17,@CardData_18,@CardData_19,@CardData_20)"

        ' busy_timeout=1000 lets SQLite wait up to a second on a locked file; pubTrainMode sits
        ' before the file name, so its value picks which History file receives the row.
        dbString = pubConnectionWithFolder & pubTrainMode & "History.db3;busy_timeout=1000"

        Dim conInv As New SQLiteConnection(dbString)

        SDate = getLongDateSQLFormat(pubHoldDate)
        STime = Format(Now, "H:mm:ss")

        ' Opened outside the Try, so a failure to open reaches the caller instead of the message
        ' box.
        conInv.Open()

        Try
            ' Set up and execute the insert query
            cmdq = New SQLiteCommand(sql, conInv)
            cmdq.Parameters.AddWithValue("@TransactionNumber", TNumString)
            cmdq.Parameters.AddWithValue("@TransactionDate", SDate)
            cmdq.Parameters.AddWithValue("@TransactionTime", STime)
            ' When sys(16) is not 4, pubPassAmounttoCC is not set in this sub and keeps whatever
            ' value it already held.
            cmdq.Parameters.AddWithValue("@Amount", pubPassAmounttoCC)
            cmdq.Parameters.AddWithValue("@CardData_1", resulturlarray(0))
            cmdq.Parameters.AddWithValue("@CardData_2", resulturlarray(1))
            cmdq.Parameters.AddWithValue("@CardData_3", resulturlarray(2))
            cmdq.Parameters.AddWithValue("@CardData_4", resulturlarray(3))
            cmdq.Parameters.AddWithValue("@CardData_5", resulturlarray(4))
            cmdq.Parameters.AddWithValue("@CardData_6", resulturlarray(5))
            cmdq.Parameters.AddWithValue("@CardData_7", resulturlarray(6))
            cmdq.Parameters.AddWithValue("@CardData_8", resulturlarray(7))
            cmdq.Parameters.AddWithValue("@CardData_9", resulturlarray(9))
            cmdq.Parameters.AddWithValue("@CardData_10", resulturlarray(8))
            cmdq.Parameters.AddWithValue("@CardData_11", resulturlarray(10))
            cmdq.Parameters.AddWithValue("@CardData_12", resulturlarray(11))
            cmdq.Parameters.AddWithValue("@CardData_13", resulturlarray(12))
            cmdq.Parameters.AddWithValue("@CardData_14", resulturlarray(13))
            cmdq.Parameters.AddWithValue("@CardData_15", resulturlarray(14))
            cmdq.Parameters.AddWithValue("@CardData_16", resulturlarray(15))
            cmdq.Parameters.AddWithValue("@CardData_17", resulturlarray(16))
            cmdq.Parameters.AddWithValue("@CardData_18", resulturlarray(17))
            cmdq.Parameters.AddWithValue("@CardData_19", resulturlarray(18))
            cmdq.Parameters.AddWithValue("@CardData_20", resulturlarray(19))

            cmdq.ExecuteNonQuery()
            cmdq.Dispose()
        Catch ex As Exception
            ' On any insert error the user sees the message, the connection is closed and no row
            ' is written; the sub does not retry.
            MessageBox.Show(ex.Message & " (In sub PutCardDataMW)", "BriraRo Error Message")
            conInv.Close()
            Exit Sub
        End Try

        conInv.Close()

    End Sub

    ''' <summary>
    ''' Returns the text between the markers first and last, with both removed. With first
    ''' "&lt;a&gt;", last "&lt;/a&gt;" and total "x&lt;a&gt;5&lt;/a&gt;y", IndexOf gives 1 and 5,
    ''' Substring(1,4) is "&lt;a&gt;5", and removing "&lt;a&gt;" leaves "5". An empty last returns
    ''' everything from first onward with the marker kept; an empty first returns everything before
    ''' last.
    ''' </summary>
    Function midReturn(ByVal first As String, ByVal last As String, ByVal total As String) As String
        If last.Length < 1 Then
            Return total.Substring(total.IndexOf(first))
        End If

        If first.Length < 1 Then
            Return total.Substring(0, total.IndexOf(last))
        End If

        Dim midresult As String

        ' If either marker is missing, IndexOf gives -1 and Substring throws, so the result falls
        ' back to an empty string.
        Try
            midresult = total.Substring(total.IndexOf(first), total.IndexOf(last) - total.IndexOf(first)).Replace(first, "").Replace(last, "")
        Catch ex As Exception
            midresult = ""
        End Try
        Return midresult
    End Function


    ''' <summary>
    ''' which indexes pubDenominations, and the toolbar buttons pass 0, 1 and 2. While a partial
    ''' approval is active the screen only beeps and leaves the tender untouched.
    ''' </summary>
    Private Sub CustomBills(ByVal which As Byte)
        If PartialApprovalOn Then
            Beep()
            Exit Sub
        End If
        ' Clearing first makes the chosen bill replace any amounts already tendered rather than
        ' add to them.
        ZeroAllBoxes()
        wptend(0) = pubDenominations(which)
        recalcALLTender()
        clssWhichRow = 0
        ' Looks up the row-0 tender box by name inside GroupBox1 so that the formatted amount is
        ' shown in it.
        txttend = DirectCast(GetControlByName(GroupBox1, "txttend" & CStr(clssWhichRow)), TextBox)
        txttend.Text = Format(wptend(0), pubDollarSign)
        txttend0.Focus()
        ' DoEvents lets the form repaint the new amount before the caller continues.
        Application.DoEvents()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If ToolStripButton4.Enabled Then
            CustomBills(0)
            ' With sys(9) equal to 1, the tender is completed at once through Button1_Click;
            ' otherwise focus returns to the first tender box for more input.
            If sys(9) = 1 Then
                Button1_Click(sender, New EventArgs())
            Else
                txttend0.Focus()
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If ToolStripButton5.Enabled Then
            CustomBills(1)
            If sys(9) = 1 Then
                Button1_Click(sender, New EventArgs())
            Else
                txttend0.Focus()
            End If
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If ToolStripButton6.Enabled Then
            CustomBills(2)
            If sys(9) = 1 Then
                Button1_Click(sender, New EventArgs())
            Else
                txttend0.Focus()
            End If
        End If
    End Sub
End Class
