''' <summary>
''' A modal settings dialog that lets the user mark which of up to three taxes are exempt, using
''' three check boxes that load from and save back to the shared pubTaxExemptFlag code. Load turns
''' that code into box states, then unchecks and disables any box whose tax is switched off or has a
''' zero rate. Clicks, F1 to F3 and the digit keys 1 to 3 toggle the boxes and set the changed flag.
''' Enter runs OK, which recomputes the code and clears the matching no-tax flag and manual tax
''' amounts. Escape or any other close asks for confirmation before discarding changes.
''' </summary>
Friend Class TaxX
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Set to 1 by any box toggle or toggle key, and reset to 0 at the end of Load; FormClosing
    ''' asks for confirmation only while it is 1.
    ''' </summary>
    Private changed As Byte = 0
    ''' <summary>
    ''' Set to 1 by OK just before it calls Close, so FormClosing lets the saved result through
    ''' without prompting.
    ''' </summary>
    Private ClosingFromOK As Byte = 0


    '********************************************************
    'User attempting to close form, bring back if necessary
    '********************************************************

    Private Sub TaxX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Don't do anything if exiting came from ok button
        If ClosingFromOK = 1 Then
            Exit Sub
        End If

        'If not changed do nothing 
        If changed = 0 Then
            ' Unchanged boxes mean there is nothing to lose, so the close goes ahead silently.
            Exit Sub
        End If

        'Confirm want to abandon changes
        If MessageBox.Show("Changes will be lost, do you want to cancel anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Answering Yes leaves e.Cancel False, so the form closes and the shared flags keep
            ' their previous values.
            Exit Sub
        End If

        ' Answering No keeps the dialog open with the user's edits intact.
        e.Cancel = True
    End Sub

    '***************************************************
    'Keypress event processing 
    '***************************************************

    Private Sub TaxX_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)

        ' Comparing the character code with the Keys enum works because Keys.Return and
        ' Keys.Escape equal 13 and 27, the carriage return and escape character codes.
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                e.Handled = True
                ' Enter behaves exactly like clicking OK, including saving and closing.
                Button1_Click(Sender, New System.EventArgs())
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                ' Escape goes through Cancel, so an edited dialog still asks for confirmation.
                Button2_Click(Sender, New System.EventArgs())
        End Select
    End Sub

    '****************************************************
    'Form load
    '****************************************************

    Private Sub TaxX_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Centers the form on the primary screen using integer division; for example a 1920 wide
        ' screen and a 400 wide form give a left edge of 760.
        Dim ScreenWidth As Integer
        Dim ScreenHeight As Integer
        Dim FormWidth As Integer
        Dim FormHeight As Integer

        'Get screen dimensions
        ScreenWidth = Screen.PrimaryScreen.Bounds.Width ' width of the Screen
        ScreenHeight = Screen.PrimaryScreen.Bounds.Height ' height of the Screen

        'Get forms size
        FormWidth = Me.Width
        FormHeight = Me.Height

        'Center form
        Me.Location = New Point((ScreenWidth - FormWidth) \ 2, (ScreenHeight - FormHeight) \ 2)

        'Set check boxes depending on taxexempt flag
        Select Case pubTaxExemptFlag
            ' Code meanings: 1 all three taxes, 2 to 4 only tax 1, 2 or 3, 5 taxes 1 and 2, 6
            ' taxes 1 and 3, 7 taxes 2 and 3; 0 or any other value leaves every box clear.
            Case 1
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 2
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 3
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 4
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 5
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 6
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 7
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case Else
                Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Select

        'Check company file and disable if tax is disabled or the rate is zero
        If pubTax1OnOff = 0 Or pubTax1Rate = 0 Then
            ' Runs after the mapping above, so a disabled tax is cleared even if the stored code
            ' included it; with code 1 and tax 3 switched off, only boxes 1 and 2 stay checked,
            ' and pressing OK saves code 5.
            Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.Check1.Enabled = False
        End If

        If pubTax2OnOff = 0 Or pubTax2Rate = 0 Then
            Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.Check2.Enabled = False
        End If

        If pubTax3OnOff = 0 Or pubTax3Rate = 0 Then
            Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.Check3.Enabled = False
        End If

        ' Setting CheckState above raises CheckedChanged, which sets changed; resetting it here
        ' keeps the loaded state from counting as a user edit.
        changed = 0
        ClosingFromOK = 0

    End Sub

    '****************************************************
    'Keyin hotkeys
    '****************************************************

    Private Sub TaxX_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Integer = e.KeyCode
        Select Case KeyCode
            ' Both the function key and the matching top-row digit toggle a box; a disabled box
            ' only beeps.
            Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.D1  'If the Key pressed was F1
                e.SuppressKeyPress = True

                If Me.Check1.Enabled = False Then ' If check 1 is disabled
                    Beep()
                Else ' check 1 is enabled
                    If Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked Then ' if check 1 is checked
                        Me.check1.CheckState = System.Windows.Forms.CheckState.Unchecked 'set it unchecked
                    Else ' otherwise check 1 was unckecked
                        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked ' set it checked
                    End If
                End If

            Case System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.D2 'If the Key pressed was F2

                If Me.Check2.Enabled = False Then ' If check 2 is disabled
                    Beep()
                Else ' check 2 is enabled
                    If Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked Then ' if check 2 is checked
                        Me.check2.CheckState = System.Windows.Forms.CheckState.Unchecked ' set it unchecked
                    Else ' otherwise check 2 was unchecked
                        Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked ' set it checked
                    End If
                End If

            Case System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.D3 'If the Key pressed was F3

                If Me.Check3.Enabled = False Then ' If check 3 is disabled
                    Beep()
                Else ' check 3 is enabled
                    If Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked Then ' if check 3 is checked
                        Me.check3.CheckState = System.Windows.Forms.CheckState.Unchecked ' set it unchecked
                    Else ' otherwise check 3 was unchecked
                        Me.Check3.CheckState = System.Windows.Forms.CheckState.Checked ' set it checked
                    End If
                End If
            ' Any other key leaves before changed is set, so only the three toggle key pairs mark
            ' the form as edited.
            Case Else
                Exit Sub
        End Select
        ' Reached by any of the toggle keys, even when the box was disabled and only beeped.
        changed = 1
    End Sub

    '****************************************************
    'Ok button set tax exempt flag
    '****************************************************

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Work out the tax exempt flagt
        If Me.Check1.CheckState = CheckState.Unchecked And Me.Check2.CheckState = CheckState.Unchecked And Me.Check3.CheckState = CheckState.Unchecked Then
            ' The eight branches cover every checked or unchecked combination, in the same
            ' numbering Load uses. If a box is Indeterminate, no branch matches and the previous
            ' code is kept.
            pubTaxExemptFlag = 0
        ElseIf Me.Check1.CheckState = CheckState.Checked And Me.Check2.CheckState = CheckState.Checked And Me.Check3.CheckState = CheckState.Checked Then
            pubTaxExemptFlag = 1
        ElseIf Me.Check1.CheckState = CheckState.Checked And Me.Check2.CheckState = CheckState.Unchecked And Me.Check3.CheckState = CheckState.Unchecked Then
            pubTaxExemptFlag = 2
        ElseIf Me.Check1.CheckState = CheckState.Unchecked And Me.Check2.CheckState = CheckState.Checked And Me.Check3.CheckState = CheckState.Unchecked Then
            pubTaxExemptFlag = 3
        ElseIf Me.Check1.CheckState = CheckState.Unchecked And Me.Check2.CheckState = CheckState.Unchecked And Me.Check3.CheckState = CheckState.Checked Then
            pubTaxExemptFlag = 4
        ElseIf Me.Check1.CheckState = CheckState.Checked And Me.Check2.CheckState = CheckState.Checked And Me.Check3.CheckState = CheckState.Unchecked Then
            pubTaxExemptFlag = 5
        ElseIf Me.Check1.CheckState = CheckState.Checked And Me.Check2.CheckState = CheckState.Unchecked And Me.Check3.CheckState = CheckState.Checked Then
            pubTaxExemptFlag = 6
        ElseIf Me.Check1.CheckState = CheckState.Unchecked And Me.Check2.CheckState = CheckState.Checked And Me.Check3.CheckState = CheckState.Checked Then
            pubTaxExemptFlag = 7
        End If

        'Remove no tax flag if specific taxes are selected
        Select Case pubTaxExemptFlag
            ' Code 0 exempts nothing, so the no-tax flag and manual amounts are left alone.
            Case 0
            ' Exempting all three taxes overrides any no-tax setting and zeroes every manual tax
            ' amount.
            Case 1 ' ALL taxes are ZERO
                pubNoTaxFlag = 0
                pubManualTax1 = 0.0#
                pubManualTax2 = 0.0#
                pubManualTax3 = 0.0#
            Case 2
                ' The values cleared here are the codes that, in this form's numbering, include
                ' tax 1. A no-tax setting that overlaps the new exemption is dropped, and the
                ' manual amount for the exempted tax is zeroed.
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 2 Or pubNoTaxFlag = 5 Or pubNoTaxFlag = 6 Then
                    pubNoTaxFlag = 0
                End If
                pubManualTax1 = 0.0#
            Case 3
                ' Same rule for tax 2: codes 1, 3, 5 and 7 all include tax 2.
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 3 Or pubNoTaxFlag = 5 Or pubNoTaxFlag = 7 Then
                    pubNoTaxFlag = 0
                End If
                pubManualTax2 = 0.0#
            Case 4
                ' Same rule for tax 3: codes 1, 4, 6 and 7 all include tax 3.
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 4 Or pubNoTaxFlag = 6 Or pubNoTaxFlag = 7 Then
                    pubNoTaxFlag = 0
                End If
                pubManualTax3 = 0.0#
            Case 5
                ' Only code 4, tax 3 alone, avoids both taxes 1 and 2, so it is the only no-tax
                ' value kept; for example a no-tax flag of 6 shares tax 1 and is cleared.
                If pubNoTaxFlag <> 4 Then pubNoTaxFlag = 0
                pubManualTax1 = 0.0#
                pubManualTax2 = 0.0#
            Case 6
                ' Code 3, tax 2 alone, is the only no-tax value that avoids both taxes 1 and 3.
                If pubNoTaxFlag <> 3 Then pubNoTaxFlag = 0
                pubManualTax1 = 0.0#
                pubManualTax3 = 0.0#
            Case 7
                ' Code 2, tax 1 alone, is the only no-tax value that avoids both taxes 2 and 3.
                If pubNoTaxFlag <> 2 Then pubNoTaxFlag = 0
                pubManualTax2 = 0.0#
                pubManualTax3 = 0.0#
        End Select

        ' Must be set before Close, because Close raises FormClosing straight away and would
        ' otherwise prompt about unsaved changes after they have just been saved.
        ClosingFromOK = 1
        Me.Close()


    End Sub

    '****************************************************
    'Cancel just closes the form
    '****************************************************

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Close raises FormClosing, which asks for confirmation only when the boxes were changed;
        ' the shared flags are not touched here.
        Me.Close()

    End Sub

    '****************************************************
    'Change any check flips changed flag
    '****************************************************


    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        ' CheckedChanged fires for clicks, toggle keys and code alike, which is why Load resets
        ' the flag after setting the boxes.
        changed = 1
    End Sub

    Private Sub Check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.CheckedChanged
        changed = 1

    End Sub

    Private Sub Check3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check3.CheckedChanged
        changed = 1

    End Sub
End Class
