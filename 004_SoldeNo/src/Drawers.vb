' Edits the per-tender drawer totals for the current station and saves them, prints them, or both.
' On load the shared wptend array is copied into the form's own clssHoldTend array, and every text
' box edits that working copy. Only the Save or Save-and-print buttons copy it back to wptend and
' call PutDrawersNet(1). The clear button zeroes all thirteen slots and marks the paid-out total
' for clearing, which is applied only when one of those buttons is pressed. Closing any other way
' compares the two arrays and asks before edits are discarded.
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility

Public Class Drawers
    ''' <summary>
    ''' Working copy of the thirteen tender totals, indexes 0 to 12, each TextBoxN editing slot N-1.
    ''' It stays apart from wptend so that leaving without saving leaves the shared values
    ''' untouched.
    ''' </summary>
    Dim clssHoldTend(12) As Decimal
    ''' <summary>
    ''' Set to 1 by the save paths just before Me.Close(), so FormClosing skips the lost-changes
    ''' prompt.
    ''' </summary>
    Dim ClosingFromOK As Byte = 0
    ''' <summary>
    ''' Sticky flag: set by CheckforChange and reset only in Drawers_Load.
    ''' </summary>
    Dim changed As Byte = 0
    'added so drawers equal including paid outs
    Dim NeedtoClearPaidOUt As Byte = 0

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close without printing. The working copy is pushed into wptend first, so that
    ''' shared array holds the edited values when PutDrawersNet(1) is called.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim a As Byte
        For a = 0 To 12
            wptend(a) = clssHoldTend(a)
        Next
        PutDrawersNet(1)
        'added so drawers equal including paid outs
        If NeedtoClearPaidOUt <> 0 Then
            ' Runs only after the clear button was used. The in-memory paid-out figure is zeroed
            ' as well, so later readers of pubDayMonthYearPOut(0) agree with the cleared drawers.
            SoldeNo.PaidOut.PutPaidOut(1)
            pubDayMonthYearPOut(0) = 0
        End If
        ClosingFromOK = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the Escape key and Button2. Save paths bypass it. Otherwise a
    ''' prompt appears only if any working value differs from wptend, and answering No cancels the
    ''' close and returns focus to the first box.
    ''' </summary>
    Private Sub Drawers_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ClosingFromOK = 1 Then Exit Sub
        CheckforChange()
        If changed = 0 Then Exit Sub
        If MessageBox.Show("Changes will be lost, do you want to cancel anyway?", "BriraRo Plus", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

        Else
            e.Cancel = True
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up and Down arrows move focus backward and forward like Shift+Tab and Tab. F2 prints the
    ''' values now in wptend, which are the loaded or last-saved totals, not unsaved edits. F5 runs
    ''' the clear button only while it is enabled, so read-only mode also blocks the shortcut.
    ''' </summary>
    Private Sub Drawers_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                e.SuppressKeyPress = True
                SendKeys.Send("+{Tab}")
            Case Keys.Down
                e.SuppressKeyPress = True
                SendKeys.Send("{Tab}")
            Case Keys.F2
                e.SuppressKeyPress = True
                PrintDrawer()
            Case Keys.F5
                e.SuppressKeyPress = True
                If Button4.Enabled Then Button4_Click(sender, New System.EventArgs())
        End Select
    End Sub

    ''' <summary>
    ''' Enter acts as save: the Tab moves focus so the current box's LostFocus handler parses its
    ''' text into clssHoldTend. DoEvents lets that happen before Button1_Click copies the array,
    ''' otherwise the last typed value would be missed.
    ''' </summary>
    Private Sub Drawers_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Return)
                e.Handled = True
                SendKeys.Send("{Tab}")
                Application.DoEvents()
                Button1_Click(sender, New System.EventArgs())
            Case ChrW(Keys.Escape)
                e.Handled = True
                Button2_Click(sender, New System.EventArgs())
        End Select
    End Sub

    ''' <summary>
    ''' Load order matters: GetDrawersNet runs before wptend is copied into the working array, and
    ''' GetPaidOutTotal runs before pubDayMonthYearPOut(0) is read for the paid-out label.
    ''' NeedtoClearPaidOUt, ClosingFromOK and changed are reset here so a reopened form starts
    ''' clean.
    ''' </summary>
    Private Sub Drawers_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim a As Byte
        NeedtoClearPaidOUt = 0
        GetDrawersNet(pubPCName)
        For a = 0 To 12
            clssHoldTend(a) = wptend(a)
        Next

        GetPaidOutTotal()
        'added so drawers equal including paid outs
        If pubDayMonthYearPOut(0) = 0 Then
            Label14.Visible = False
        Else
            GroupBox1.Height = 416
            Label14.Visible = True
            Label14.Text = "Cash Paid Out:  " & Format(pubDayMonthYearPOut(0), pubDollarSign)
        End If

        WriteToAllBoxes()
        ' Captions come from wpwptend by the same index as the boxes, except the eighth and ninth
        ' labels, which get fixed text.
        Label1.Text = wpwptend(0)
        Label2.Text = wpwptend(1)
        Label3.Text = wpwptend(2)
        Label4.Text = wpwptend(3)
        Label5.Text = wpwptend(4)
        Label6.Text = wpwptend(5)
        Label7.Text = wpwptend(6)
        Label8.Text = "OTHER CARD"
        Label9.Text = "ON ACCOUNT"
        Label10.Text = wpwptend(9)
        Label11.Text = wpwptend(10)
        Label12.Text = wpwptend(11)
        Label13.Text = wpwptend(12)
        ' When pwtest(15, 1) returns 1, all thirteen boxes become read-only and the clear button
        ' is disabled, so the form can only be viewed, printed or closed.
        If pwtest(15, 1) = 1 Then
            TextBox1.ReadOnly = True
            TextBox2.ReadOnly = True
            TextBox3.ReadOnly = True
            TextBox4.ReadOnly = True
            TextBox5.ReadOnly = True
            TextBox6.ReadOnly = True
            TextBox7.ReadOnly = True
            TextBox8.ReadOnly = True
            TextBox9.ReadOnly = True
            TextBox10.ReadOnly = True
            TextBox11.ReadOnly = True
            TextBox12.ReadOnly = True
            TextBox13.ReadOnly = True
            Button4.Enabled = False
        End If
        ' Each setting equal to 1 disables one tender's label and box. sys(25) to sys(28) are the
        ' same flags that PrintDrawer reads as sys(16 + x) for x = 9 to 12 to skip those lines.
        If sys(81) = 1 Then
            Label9.Enabled = False
            TextBox9.Enabled = False
        End If
        If sys(25) = 1 Then
            Label10.Enabled = False
            TextBox10.Enabled = False
        End If
        If sys(26) = 1 Then
            Label11.Enabled = False
            TextBox11.Enabled = False
        End If
        If sys(27) = 1 Then
            Label12.Enabled = False
            TextBox12.Enabled = False
        End If
        If sys(28) = 1 Then
            Label13.Enabled = False
            TextBox13.Enabled = False
        End If

        ClosingFromOK = 0
        changed = 0
        Me.Text = "Drawer Totals for " & pubPCName
    End Sub

    ''' <summary>
    ''' Redisplays every working value with pubDollarSign. Used at load and after clearing, so the
    ''' boxes always match clssHoldTend.
    ''' </summary>
    Private Sub WriteToAllBoxes()
        TextBox1.Text = Format(clssHoldTend(0), pubDollarSign)
        TextBox2.Text = Format(clssHoldTend(1), pubDollarSign)
        TextBox3.Text = Format(clssHoldTend(2), pubDollarSign)
        TextBox4.Text = Format(clssHoldTend(3), pubDollarSign)
        TextBox5.Text = Format(clssHoldTend(4), pubDollarSign)
        TextBox6.Text = Format(clssHoldTend(5), pubDollarSign)
        TextBox7.Text = Format(clssHoldTend(6), pubDollarSign)
        TextBox8.Text = Format(clssHoldTend(7), pubDollarSign)
        TextBox9.Text = Format(clssHoldTend(8), pubDollarSign)
        TextBox10.Text = Format(clssHoldTend(9), pubDollarSign)
        TextBox11.Text = Format(clssHoldTend(10), pubDollarSign)
        TextBox12.Text = Format(clssHoldTend(11), pubDollarSign)
        TextBox13.Text = Format(clssHoldTend(12), pubDollarSign)
    End Sub

    ''' <summary>
    ''' Stops at the first slot that differs between wptend and the working copy. It only ever sets
    ''' changed to 1, never back to 0. Example: the stored cash is 100 and the box now holds 120, so
    ''' changed becomes 1 and the close prompt appears.
    ''' </summary>
    Private Sub CheckforChange()
        Dim a As Byte
        For a = 0 To 12
            If wptend(a) <> clssHoldTend(a) Then
                changed = 1
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Blanks a zero amount on entry so the user types over an empty box. Any other text is kept
    ''' for editing. The same pattern is repeated for every box.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        TextBox1.BackColor = Color.Yellow
        If TextBox1.Text = "$0.00" Or TextBox1.Text = "0.00" Then
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Parses the box text with NumberCheck(1, ...) into slot 0 and writes it back formatted, so
    ''' the box always shows what will be saved. Each other LostFocus handler does the same for its
    ''' own slot.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.BackColor = Color.White
        clssHoldTend(0) = NumberCheck(1, TextBox1.Text)
        TextBox1.Text = Format(clssHoldTend(0), pubDollarSign)
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox9_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox9.GotFocus
        TextBox9.BackColor = Color.Yellow
        If TextBox9.Text = "$0.00" Or TextBox9.Text = "0.00" Then
            TextBox9.Text = ""
        End If
    End Sub

    Private Sub TextBox9_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox9.LostFocus
        TextBox9.BackColor = Color.White
        clssHoldTend(8) = NumberCheck(1, TextBox9.Text)
        TextBox9.Text = Format(clssHoldTend(8), pubDollarSign)
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox2.GotFocus
        TextBox2.BackColor = Color.Yellow
        If TextBox2.Text = "$0.00" Or TextBox2.Text = "0.00" Then
            TextBox2.Text = ""
        End If
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.BackColor = Color.White
        clssHoldTend(1) = NumberCheck(1, TextBox2.Text)
        TextBox2.Text = Format(clssHoldTend(1), pubDollarSign)
    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox3.GotFocus
        TextBox3.BackColor = Color.Yellow
        If TextBox3.Text = "$0.00" Or TextBox3.Text = "0.00" Then
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub TextBox3_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox3.LostFocus
        TextBox3.BackColor = Color.White
        clssHoldTend(2) = NumberCheck(1, TextBox3.Text)
        TextBox3.Text = Format(clssHoldTend(2), pubDollarSign)
    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox4.GotFocus
        TextBox4.BackColor = Color.Yellow
        If TextBox4.Text = "$0.00" Or TextBox4.Text = "0.00" Then
            TextBox4.Text = ""
        End If
    End Sub

    Private Sub TextBox4_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox4.LostFocus
        TextBox4.BackColor = Color.White
        clssHoldTend(3) = NumberCheck(1, TextBox4.Text)
        TextBox4.Text = Format(clssHoldTend(3), pubDollarSign)
    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox5.GotFocus
        TextBox5.BackColor = Color.Yellow
        If TextBox5.Text = "$0.00" Or TextBox5.Text = "0.00" Then
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.BackColor = Color.White
        clssHoldTend(4) = NumberCheck(1, TextBox5.Text)
        TextBox5.Text = Format(clssHoldTend(4), pubDollarSign)
    End Sub

    Private Sub TextBox6_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox6.GotFocus
        TextBox6.BackColor = Color.Yellow
        If TextBox6.Text = "$0.00" Or TextBox6.Text = "0.00" Then
            TextBox6.Text = ""
        End If
    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox6.LostFocus
        TextBox6.BackColor = Color.White
        clssHoldTend(5) = NumberCheck(1, TextBox6.Text)
        TextBox6.Text = Format(clssHoldTend(5), pubDollarSign)
    End Sub

    Private Sub TextBox7_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox7.GotFocus
        TextBox7.BackColor = Color.Yellow
        If TextBox7.Text = "$0.00" Or TextBox7.Text = "0.00" Then
            TextBox7.Text = ""
        End If
    End Sub

    Private Sub TextBox7_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox7.LostFocus
        TextBox7.BackColor = Color.White
        clssHoldTend(6) = NumberCheck(1, TextBox7.Text)
        TextBox7.Text = Format(clssHoldTend(6), pubDollarSign)
    End Sub

    Private Sub TextBox8_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox8.GotFocus
        TextBox8.BackColor = Color.Yellow
        If TextBox8.Text = "$0.00" Or TextBox8.Text = "0.00" Then
            TextBox8.Text = ""
        End If
    End Sub

    Private Sub TextBox8_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox8.LostFocus
        TextBox8.BackColor = Color.White
        clssHoldTend(7) = NumberCheck(1, TextBox8.Text)
        TextBox8.Text = Format(clssHoldTend(7), pubDollarSign)
    End Sub

    Private Sub TextBox10_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox10.GotFocus
        TextBox10.BackColor = Color.Yellow
        If TextBox10.Text = "$0.00" Or TextBox10.Text = "0.00" Then
            TextBox10.Text = ""
        End If
    End Sub

    Private Sub TextBox11_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox11.GotFocus
        TextBox11.BackColor = Color.Yellow
        If TextBox11.Text = "$0.00" Or TextBox11.Text = "0.00" Then
            TextBox11.Text = ""
        End If
    End Sub

    Private Sub TextBox12_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox12.GotFocus
        TextBox12.BackColor = Color.Yellow
        If TextBox12.Text = "$0.00" Or TextBox12.Text = "0.00" Then
            TextBox12.Text = ""
        End If
    End Sub

    Private Sub TextBox13_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox13.GotFocus
        TextBox13.BackColor = Color.Yellow
        If TextBox13.Text = "$0.00" Or TextBox13.Text = "0.00" Then
            TextBox13.Text = ""
        End If
    End Sub

    Private Sub TextBox10_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox10.LostFocus
        TextBox10.BackColor = Color.White
        clssHoldTend(9) = NumberCheck(1, TextBox10.Text)
        TextBox10.Text = Format(clssHoldTend(9), pubDollarSign)
    End Sub

    Private Sub TextBox13_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox13.LostFocus
        TextBox13.BackColor = Color.White
        clssHoldTend(12) = NumberCheck(1, TextBox13.Text)
        TextBox13.Text = Format(clssHoldTend(12), pubDollarSign)
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox12.LostFocus
        TextBox12.BackColor = Color.White
        clssHoldTend(11) = NumberCheck(1, TextBox12.Text)
        TextBox12.Text = Format(clssHoldTend(11), pubDollarSign)
    End Sub

    Private Sub TextBox11_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox11.LostFocus
        TextBox11.BackColor = Color.White
        clssHoldTend(10) = NumberCheck(1, TextBox11.Text)
        TextBox11.Text = Format(clssHoldTend(10), pubDollarSign)
    End Sub

    ''' <summary>
    ''' Zeroes every working slot and redisplays the boxes. Nothing is stored until a save button is
    ''' pressed, and the relabelled Undo/Exit button still goes through the FormClosing check. The
    ''' paid-out label is hidden now, but the stored paid-out total is cleared only on save.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim a As Byte
        For a = 0 To 12
            clssHoldTend(a) = 0
        Next
        WriteToAllBoxes()
        Button1.Text = "Save"
        Button2.Text = "Undo/Exit"
        'added so drawers equal including paid outs
        Label14.Visible = False
        NeedtoClearPaidOUt = 1
    End Sub

    ''' <summary>
    ''' Same save sequence as Button1, then prints. The copy into wptend must come first because
    ''' PrintDrawer prints from wptend, not from the working copy. If paid-outs were cleared, the
    ''' printout shows a paid-out amount of zero.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim a As Byte
        For a = 0 To 12
            wptend(a) = clssHoldTend(a)
        Next
        PutDrawersNet(1)
        'added so drawers equal including paid outs
        If NeedtoClearPaidOUt <> 0 Then
            SoldeNo.PaidOut.PutPaidOut(1)
            pubDayMonthYearPOut(0) = 0
        End If
        PrintDrawer()
        ClosingFromOK = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Makes the receipt printer the system default and yields with DoEvents, so the Printer object
    ''' created next goes to that device.
    ''' </summary>
    Private Sub PrintDrawer()
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        Application.DoEvents()

        Dim prtDrawer As New PowerPacks.Printing.Compatibility.VB6.Printer
        Dim x As Integer
        Try

            prtDrawer.FontName = "Courier New"
            ' sys(116) picks the font style. Values 2 and 3 both use bold with
            ' pubAlternateFontSize. Any other value keeps Courier New at the printer's default
            ' size and weight.
            If sys(116) = 0 Then
                prtDrawer.FontSize = 7.4
            ElseIf sys(116) = 1 Then
                prtDrawer.FontBold = True
                prtDrawer.FontSize = 8.1
            ElseIf sys(116) = 2 Then
                prtDrawer.FontBold = True
                prtDrawer.FontSize = pubAlternateFontSize
            ElseIf sys(116) = 3 Then
                prtDrawer.FontBold = True
                prtDrawer.FontSize = pubAlternateFontSize
            End If

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            prtDrawer.Print("DRAWER TOTALS:")
            prtDrawer.Print(" ")
            prtDrawer.Print("DATE: " & VB6.Format(Today, "medium date"))
            prtDrawer.Print("TIME: " & VB6.Format(Now, "long time"))
            prtDrawer.Print(" ")
            If pubTrainMode = "T" Then
                prtDrawer.Print(TAB(10), "** Training Mode **")
                prtDrawer.Print(TAB(10), "** Training Mode **")
                prtDrawer.Print(" ")
            End If
            ' Slots 0 to 8 are always printed. Slot 7 gets a fixed caption and the others use
            ' their wpwptend names.
            For x = 0 To 8
                If x = 7 Then
                    prtDrawer.Print("Other Cards = " & Format(wptend(x), pubDollarSign))
                Else
                    prtDrawer.Print(wpwptend(x) & " = " & Format(wptend(x), pubDollarSign))
                End If
            Next
            ' The optional tenders print only when their flag is 0. Example: with x = 10 the check
            ' reads sys(26), the same flag that disabled TextBox11 at load.
            For x = 9 To 12
                If sys(16 + x) = 0 Then
                    prtDrawer.Print(wpwptend(x) & " = " & Format(wptend(x), pubDollarSign))
                End If
            Next
            prtDrawer.Print("(Cash Paid Out = " & Format(pubDayMonthYearPOut(0), pubDollarSign) & ")")
            ' Feed lines: sys(105) = 3 prints two blank lines and then a dot, 1 prints only the
            ' dot, and 0 prints neither, because the loop runs to -1.
            For x = 1 To sys(105) - 1
                prtDrawer.Print(" ")
            Next
            If sys(105) > 0 Then prtDrawer.Print(".")
            prtDrawer.EndDoc()
            Application.DoEvents()

        Catch ex As Exception
            ' Any printing error is shown to the user with a fixed location tag instead of being
            ' raised. The Finally block resets the wait cursor in both cases.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-63", "BriraRo Error Message")
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try


    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub Label6_Click(sender As System.Object, e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Drawers_MdiChildActivate(sender As Object, e As System.EventArgs) Handles Me.MdiChildActivate

    End Sub
End Class
