' A dialog for entering three manual tax amounts. It keeps the edits in local copies until OK,
' then writes them to the shared pubManualTax values and adjusts pubNoTaxFlag and
' pubTaxExemptFlag. Each text box's Leave handler turns its text into a non-negative, formatted
' amount. Button1 sets ClosingFromOK before closing so that FormClosing skips its confirmation.
' Every other way of closing (Escape, Button2, the window's close box) asks before discarding the
' edits.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Friend Class Taxmanl
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Only Button1_Click sets this to 1. FormClosing reads it to decide whether to prompt.
	''' </summary>
	Dim ClosingFromOK As Byte = 0
	
	''' <summary>
	''' Working copies of the three amounts. They reach the shared pubManualTax values only in
	''' Button1_Click.
	''' </summary>
	Dim temptax1, temptax2, temptax3 As Decimal
	''' <summary>
	''' These are read once, when the form instance is constructed. A change to the pub switches
	''' afterwards is not seen by this instance.
	''' </summary>
	Dim tax3onoff As Integer = pubTax3OnOff, tax2onoff As Integer = pubTax2OnOff, tax1onoff As Integer = pubTax1OnOff
	Dim needsupdate As Short 

   
    Private Sub Taxmanl_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

    End Sub

	
	''' <summary>
	''' When the user answers No, setting Cancel keeps the form open. The value 1 converts to True
	''' because Option Strict is Off.
	''' </summary>
	Private Sub Taxmanl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ClosingFromOK = 1 Then
            Exit Sub
        Else
            If MessageBox.Show("Changes will be lost, do you want to cancel anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Exit Sub
            Else
                e.Cancel = 1
                Exit Sub
            End If
        End If

	End Sub
	
	''' <summary>
	''' Up and Down move focus backward and forward by sending Shift+Tab and Tab. SuppressKeyPress
	''' keeps the arrow key from reaching the focused control. Right has no action.
	''' </summary>
	Private Sub Taxmanl_KeyDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Up
                e.SuppressKeyPress = True
                SendKeys.Send("+{Tab}")
            Case System.Windows.Forms.Keys.Down
                e.SuppressKeyPress = True
                SendKeys.Send("{Tab}")
            Case System.Windows.Forms.Keys.Right
	
        End Select
	
	End Sub


    Private Sub Taxmanl_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Moving focus to Button1 first makes the active text box's Leave handler run, so its
            ' last edit lands in temptax before Button1_Click copies it.
            Case Chr(Keys.Enter)
                e.Handled = True
                Button1.Focus()
                Button1_Click(Sender, New System.EventArgs())
            Case Chr(Keys.Escape)
                e.Handled = True
                Button2_Click(Sender, New System.EventArgs())
        End Select
    End Sub


	
	
	Private Sub Taxmanl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim screenx As Integer
		Dim screeny As Integer
        screenx = Screen.PrimaryScreen.Bounds.Width
        screeny = Screen.PrimaryScreen.Bounds.Height
		Dim slackx As Integer
		Dim slacky As Integer
		
		slackx = screenx - Me.Width
		slacky = screeny - Me.Height
        ' Centres the form using integer division. For example, a 1920-pixel-wide screen and a
        ' 400-pixel form give slackx 1520 and x 760.
        Me.Location = New Point(slackx \ 2, slacky \ 2)


        ClosingFromOK = 0

        ' A tax whose switch is 0 has its label and box disabled, but its stored amount is still
        ' loaded and written back on OK.
        If tax1onoff = 0 Then
            Label1.Enabled = 0
            Text1.Enabled = 0
        End If
        If tax2onoff = 0 Then
            Label2.Enabled = 0
            Text2.Enabled = 0
        End If
        If tax3onoff = 0 Then
            Label3.Enabled = 0
            Text3.Enabled = 0
        End If


        ' Seeding from the shared values means an untouched field is written back unchanged.
        temptax1 = pubManualTax1
        temptax2 = pubManualTax2
        temptax3 = pubManualTax3

        Text1.Text = VB6.Format(temptax1, "########0.00")
        Text2.Text = VB6.Format(temptax2, "########0.00")
        Text3.Text = VB6.Format(temptax3, "########0.00")

        Text1.Focus()
	End Sub

    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
        Text1.BackColor = Color.Yellow
    End Sub

    Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
        Text1.BackColor = Color.White
        ' Formats the raw text, converts it through NumberCheck and sizeCheck, clamps a negative
        ' to 0, then reformats it. For example, typing 5 shows 5.00.
        Text1.Text = VB6.Format(Text1.Text, "########0.00")
        temptax1 = NumberCheck(0, Text1.Text)
        temptax1 = sizeCheck(temptax1)
        If temptax1 < 0 Then temptax1 = 0

        Text1.Text = VB6.Format(temptax1, "########0.00")
    End Sub

    Private Sub Text2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Enter
        Text2.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Same normalisation as Text1_Leave, applied to the second amount.
    ''' </summary>
    Private Sub Text2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Leave
        Text2.BackColor = Color.White
        Text2.Text = VB6.Format(Text2.Text, "########0.00")
        temptax2 = NumberCheck(0, Text2.Text)
        temptax2 = sizeCheck(temptax2)
        If temptax2 < 0 Then temptax2 = 0
        Text2.Text = VB6.Format(temptax2, "########0.00")
    End Sub

    Private Sub text3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Enter
        Text3.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Same normalisation as Text1_Leave, applied to the third amount.
    ''' </summary>
    Private Sub text3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.Leave
        Text3.BackColor = Color.White
        Text3.Text = VB6.Format(Text3.Text, "########0.00")
        temptax3 = NumberCheck(0, Text3.Text)
        temptax3 = sizeCheck(temptax3)
        If temptax3 < 0 Then temptax3 = 0
        Text3.Text = VB6.Format(temptax3, "########0.00")
	
	End Sub


    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubManualTax1 = temptax1
        pubManualTax2 = temptax2
        pubManualTax3 = temptax3

        ' Each non-zero amount remaps both flags through its own table, and the tables run in
        ' order: tax1, then tax2, then tax3. Flags not listed in a table stay as they are.
        If pubManualTax1 <> 0 Then
            If pubNoTaxFlag = 1 Then
                pubNoTaxFlag = 7
            ElseIf pubNoTaxFlag = 2 Then
                pubNoTaxFlag = 0
            ElseIf pubNoTaxFlag = 5 Then
                pubNoTaxFlag = 3
            ElseIf pubNoTaxFlag = 6 Then
                pubNoTaxFlag = 4
            End If
            If pubTaxExemptFlag = 1 Then
                pubTaxExemptFlag = 7
            ElseIf pubTaxExemptFlag = 2 Then
                pubTaxExemptFlag = 0
            ElseIf pubTaxExemptFlag = 5 Then
                pubTaxExemptFlag = 3
            ElseIf pubTaxExemptFlag = 6 Then
                pubTaxExemptFlag = 4
            End If
        End If
        ' Because this runs after the tax1 table, the results chain. For example, flag 1 with all
        ' three amounts non-zero goes 1 to 7 (tax1), then 7 to 4 here, then 4 to 0 in the tax3
        ' table.
        If pubManualTax2 <> 0 Then
            If pubNoTaxFlag = 1 Then
                pubNoTaxFlag = 6
            ElseIf pubNoTaxFlag = 3 Then
                pubNoTaxFlag = 0
            ElseIf pubNoTaxFlag = 5 Then
                pubNoTaxFlag = 2
            ElseIf pubNoTaxFlag = 7 Then
                pubNoTaxFlag = 4
            End If
            If pubTaxExemptFlag = 1 Then
                pubTaxExemptFlag = 6
            ElseIf pubTaxExemptFlag = 3 Then
                pubTaxExemptFlag = 0
            ElseIf pubTaxExemptFlag = 5 Then
                pubTaxExemptFlag = 2
            ElseIf pubTaxExemptFlag = 7 Then
                pubTaxExemptFlag = 4
            End If
        End If
        If pubManualTax3 <> 0 Then
            If pubNoTaxFlag = 1 Then
                pubNoTaxFlag = 5
            ElseIf pubNoTaxFlag = 4 Then
                pubNoTaxFlag = 0
            ElseIf pubNoTaxFlag = 6 Then
                pubNoTaxFlag = 2
            ElseIf pubNoTaxFlag = 7 Then
                pubNoTaxFlag = 3
            End If

            If pubTaxExemptFlag = 1 Then
                pubTaxExemptFlag = 5
            ElseIf pubTaxExemptFlag = 4 Then
                pubTaxExemptFlag = 0
            ElseIf pubTaxExemptFlag = 6 Then
                pubTaxExemptFlag = 2
            ElseIf pubTaxExemptFlag = 7 Then
                pubTaxExemptFlag = 3
            End If
        End If
        ' Lets FormClosing return without asking for confirmation.
        ClosingFromOK = 1
        needsupdate = 1
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Close passes through the FormClosing prompt. If the user keeps the form open, focus
        ' returns to Text1.
        Me.Close()
        Text1.Focus()
    End Sub
End Class
