' Lets the user mark each of three taxes as nontaxable with three check boxes, stored in the
' shared code pubNoTaxFlag (0 to 7). On load the form decodes that code into check states, then
' forces and locks the box of any tax that is off or has a zero rate and no manual amount. On OK
' it encodes the boxes back into pubNoTaxFlag and clears the shared exempt flag and manual tax
' values that the new choice overrides. F1/1, F2/2 and F3/3 toggle the boxes, Enter runs OK,
' Escape cancels, and closing any other way after a change asks for confirmation.
Option Strict Off
Option Explicit On
Friend Class TaxNon
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to 1 by any check box change; nonzero makes FormClosing ask before discarding.
    ''' </summary>
    Dim changed As Byte = 0
    ''' <summary>
    ''' Set to 1 only by the OK handler so its own Close call skips the confirmation in FormClosing.
    ''' </summary>
    Dim ClosingFromOK As Byte = 0
    Dim needsupdate As Byte

    Private Sub TaxNon_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub TaxNon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' OK has already stored the result, and an untouched form has nothing to lose, so both
        ' close silently.
        If ClosingFromOK = 1 Then Exit Sub
        If changed = 0 Then Exit Sub
        ' Yes lets the close go ahead; No falls through and cancels it, keeping the form open.
        If MessageBox.Show("Changes will be lost, do you want to cancel anyway?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        e.Cancel = True
    End Sub

    Private Sub TaxNon_KeyDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        ' Each function key or top-row digit toggles its box; a disabled box only beeps, because
        ' its tax does not apply and Load already forced it checked. Toggling fires
        ' CheckedChanged, so keyboard edits also mark the form changed.
        If KeyCode = System.Windows.Forms.Keys.F1 OrElse KeyCode = System.Windows.Forms.Keys.D1 Then
            e.SuppressKeyPress = True
            If Check1.Enabled = False Then
                Beep()
            ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            End If
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 OrElse KeyCode = System.Windows.Forms.Keys.D2 Then
            If Check2.Enabled = False Then
                Beep()
            ElseIf Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
                Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                Check2.CheckState = System.Windows.Forms.CheckState.Checked
            End If
        ElseIf KeyCode = System.Windows.Forms.Keys.F3 OrElse KeyCode = System.Windows.Forms.Keys.D3 Then
            If Check3.Enabled = False Then
                Beep()
            ElseIf Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
                Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                Check3.CheckState = System.Windows.Forms.CheckState.Checked
            End If
        End If
    End Sub

    Private Sub TaxNon_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case _
                e.KeyChar
            ' Enter acts as OK and Escape as Cancel by calling the button handlers directly.
            Case ChrW(13)
                e.Handled = True ' This cancels the feep.
                Call Button1_Click(Sender, New System.EventArgs())
            Case ChrW(27)
                e.Handled = True ' This cancels the feep.
                Call Button2_Click(Sender, New System.EventArgs())
        End Select
    End Sub

    Private Sub TaxNon_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim FormLeft As Integer
        Dim FormTop As Integer
        Dim screenwidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Dim screenheight As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        ' Centres the form on the primary screen: with width 1920 and form width 400, FormLeft is
        ' 1520 and the left edge is 760.
        FormLeft = screenwidth - Me.Width
        FormTop = screenheight - Me.Height
        Me.Location = New System.Drawing.Point(CInt(FormLeft / 2), CInt(FormTop / 2))

        ' Codes: 1 all three nontaxable, 2 to 4 only Tax1, Tax2 or Tax3, 5 to 7 the pairs 1+2, 1+3
        ' and 2+3; 0 and any other value leave all boxes clear. Button1_Click uses the same table
        ' in reverse.
        Select Case pubNoTaxFlag
            Case 1
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 2
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 3
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 4
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 5
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case 6
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
                Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case 7
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check2.CheckState = System.Windows.Forms.CheckState.Checked
                Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Case Else
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Select

        ' Runs after the decode so it overrides it: a tax that is switched off or has a zero rate,
        ' with no manual amount, is shown as nontaxable and cannot be changed.
        If (pubTax1OnOff = 0 Or pubTax1Rate = 0) And pubManualTax1 = 0 Then
            Check1.CheckState = System.Windows.Forms.CheckState.Checked
            Check1.Enabled = False
        End If
        If (pubTax2OnOff = 0 Or pubTax2Rate = 0) And pubManualTax2 = 0 Then
            Check2.CheckState = System.Windows.Forms.CheckState.Checked
            Check2.Enabled = False
        End If
        If (pubTax3OnOff = 0 Or pubTax3Rate = 0) And pubManualTax3 = 0 Then
            Check3.CheckState = System.Windows.Forms.CheckState.Checked
            Check3.Enabled = False
        End If
        ' Setting CheckState above fires CheckedChanged, so changed must be reset here or every
        ' close would prompt.
        ClosingFromOK = 0
        changed = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The seven tests plus the all-clear case cover every checked/unchecked combination; a box
        ' left Indeterminate would match none and pubNoTaxFlag would keep its old value.
        If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked And Check2.CheckState = System.Windows.Forms.CheckState.Unchecked And Check3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            pubNoTaxFlag = 0  'Taxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Checked And Check2.CheckState = System.Windows.Forms.CheckState.Checked And Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            pubNoTaxFlag = 1  'All Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Checked And Check2.CheckState = System.Windows.Forms.CheckState.Unchecked And Check3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            pubNoTaxFlag = 2  'Tax1 Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Unchecked And Check2.CheckState = System.Windows.Forms.CheckState.Checked And Check3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            pubNoTaxFlag = 3   'Tax2 Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Unchecked And Check2.CheckState = System.Windows.Forms.CheckState.Unchecked And Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            pubNoTaxFlag = 4   'Tax3 Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Checked And Check2.CheckState = System.Windows.Forms.CheckState.Checked And Check3.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            pubNoTaxFlag = 5   'Tax1 and Tax2 Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Checked And Check2.CheckState = System.Windows.Forms.CheckState.Unchecked And Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            pubNoTaxFlag = 6   'Tax1 and Tax3 Nontaxable
        ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Unchecked And Check2.CheckState = System.Windows.Forms.CheckState.Checked And Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            pubNoTaxFlag = 7   'Tax2 and Tax3 Nontaxable
        End If
        ' For each tax now marked nontaxable, its manual tax value is cleared, and
        ' pubTaxExemptFlag is reset to 0 when its value is one of the codes that, in this same
        ' scheme, includes that tax.
        Select Case pubNoTaxFlag
            Case 0
                'Nop
            Case 1
                ' With all three taxes nontaxable, any exemption and every manual amount are
                ' dropped.
                pubTaxExemptFlag = 0
                pubManualTax1 = 0
                pubManualTax2 = 0
                pubManualTax3 = 0
            Case 2
                ' 1, 2, 5 and 6 are the codes that include Tax1.
                If pubTaxExemptFlag = 1 Or pubTaxExemptFlag = 2 Or pubTaxExemptFlag = 5 Or pubTaxExemptFlag = 6 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax1 = 0
            Case 3
                ' 1, 3, 5 and 7 are the codes that include Tax2.
                If pubTaxExemptFlag = 1 Or pubTaxExemptFlag = 3 Or pubTaxExemptFlag = 5 Or pubTaxExemptFlag = 7 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax2 = 0
            Case 4
                ' 1, 4, 6 and 7 are the codes that include Tax3.
                If pubTaxExemptFlag = 1 Or pubTaxExemptFlag = 4 Or pubTaxExemptFlag = 6 Or pubTaxExemptFlag = 7 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax3 = 0
            Case 5
                ' Every nonzero code except 4 includes Tax1 or Tax2, so only a Tax3-only exemption
                ' survives; for example, exempt flag 4 with no-tax flag 5 stays 4.
                If pubTaxExemptFlag <> 4 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax1 = 0
                pubManualTax2 = 0
            Case 6
                ' Only code 3 (Tax2 alone) avoids both Tax1 and Tax3.
                If pubTaxExemptFlag <> 3 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax1 = 0
                pubManualTax3 = 0
            Case 7
                ' Only code 2 (Tax1 alone) avoids both Tax2 and Tax3.
                If pubTaxExemptFlag <> 2 Then
                    pubTaxExemptFlag = 0
                End If
                pubManualTax2 = 0
                pubManualTax3 = 0
        End Select
        needsupdate = 1
        ' Must be set before Close, since Close raises FormClosing synchronously and would
        ' otherwise prompt.
        ClosingFromOK = 1
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel stores nothing; FormClosing still asks first if any box was changed.
        Me.Close()
    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        ' Also fires for changes made by Load and by the keyboard toggles.
        changed = 1
    End Sub

    Private Sub Check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.CheckedChanged
        changed = 1
    End Sub

    Private Sub Check3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check3.CheckedChanged
        changed = 1
    End Sub

End Class
