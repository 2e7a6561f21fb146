Public Class TransO
    Dim ClosingFromOK As Byte = 0 'if 1 then clicked Tax Exempt or Non-Taxable (if pwtest ok)
    Dim clickedReturn As Byte = 0 '1 if Checkbox clicked on. Used with ClosingFromOK to see if closing uneccessarily


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close path, including Exit, Esc and the closes after a sub-dialog, so the
    ''' checkbox state always becomes the sale's return flag.
    ''' </summary>
    Private Sub TransO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If CheckBox1.Checked = True Then
            pubReturnFlag = 1
        Else
            pubReturnFlag = 0
        End If

    End Sub

    Private Sub TransO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F-keys call the click handlers directly; F4, F7 and F8 check the buttons' Enabled
            ' state here, and each handler repeats its own pwtest check.
            Case Keys.F3
                e.SuppressKeyPress = True
                Button3_Click(sender, New System.EventArgs)
            Case Keys.F4
                e.SuppressKeyPress = True
                If Button4.Enabled Then Button4_Click(sender, New System.EventArgs)
            Case Keys.F7
                e.SuppressKeyPress = True
                If Button5.Enabled Then Button5_Click(sender, New System.EventArgs)
            Case Keys.F8
                e.SuppressKeyPress = True
                If Button6.Enabled Then Button6_Click(sender, New System.EventArgs)
            Case Keys.F9
                e.SuppressKeyPress = True
                Button7_Click(sender, New System.EventArgs)
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub TransO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(27) 'ESC Key
                e.Handled = True
                Button2_Click(sender, New System.EventArgs)
            Case Else
                ' return from here
                Exit Sub
        End Select

    End Sub


    ''' <summary>
    ''' The rules below only disable controls and never re-enable them, so a button stays off if any
    ''' one rule rules it out.
    ''' </summary>
    Private Sub TransO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts from the sale's current return flag, so reopening shows what the last close
        ' saved.
        If pubReturnFlag = 1 Then
            CheckBox1.CheckState = CheckState.Checked
        Else
            CheckBox1.CheckState = CheckState.Unchecked
        End If

        'now disable taxable functions if no tax rates set
        If pubTax1Rate + pubTax2Rate + pubTax3Rate = 0 Then
            Button4.Enabled = False
            Button5.Enabled = False
        End If

        ' Manual override depends on the tax on/off switches, not the rates, so it can stay
        ' available when all rates are zero.
        If pubTax1OnOff = 0 And pubTax2OnOff = 0 And pubTax3OnOff = 0 Then
            Button6.Enabled = False
        End If

        If pwtest(19, 1) = 1 Then
            'disable tax exempt functions if not at level
            Button4.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
        End If

        If pwtest(21, 1) = 1 Then
            Button3.Enabled = False
            CheckBox1.Enabled = False
        End If

        ' The return checkbox is locked by this test as well as by the one above.
        If pwtest(20, 1) = 1 Then
            Button7.Enabled = False
            CheckBox1.Enabled = False
        End If

        'WHOLESALE starts here
        If sys(85) = 2 Then
            ' In wholesale mode Tax Exempt and Manual Override are always off, and Non-Taxable is
            ' allowed only while the sale has no lines.
            Button5.Enabled = False
            Button6.Enabled = False
            If LinesInTrans <> 0 Then 'cannot change tax setting mid transaction
                Button4.Enabled = False
            End If
        End If
        'WHOLESALE ends here

        ClosingFromOK = 0
        clickedReturn = 0
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If pwtest(19, 0) = 1 Then
            Exit Sub
            'secured
        End If
        ClosingFromOK = 1
        ' Disposing after ShowDialog makes the next use of the default instance a fresh form.
        ' Close then returns straight to the sale.
        Taxmanl.ShowDialog()
        Taxmanl.Dispose()
        Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If pwtest(20, 0) = 1 Then
            Exit Sub
            'secured - return from here
        End If
        ClosingFromOK = 1
        TransDiscount.ShowDialog()
        TransDiscount.Dispose()
        Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If pwtest(19, 0) = 1 Then
            Exit Sub
            'secured
        End If
        ClosingFromOK = 1 'Tax Exempt clicked
        Close()
        TaxX.ShowDialog()
        TaxX.Dispose()
        Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If pwtest(19, 0) = 1 Then
            Exit Sub
            'secured
        End If
        ClosingFromOK = 1 ' Non-Taxable clicked
        System.Windows.Forms.Application.DoEvents()  'clears keyboard buffer (when coming back from Business screen memory, it will get the Esc key, so this clears it as the TaxNOn screen is loading)
        TaxNon.ShowDialog()

        TaxNon.Dispose()
        Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If pwtest(21, 0) = 1 Then
            Exit Sub
            'lacks authority
        End If
        ' Setting Checked in code does not raise Click, so clickedReturn is set here as well as in
        ' CheckBox1_Click.
        If CheckBox1.Checked = True Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If

        clickedReturn = 1
    End Sub

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        clickedReturn = 1
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
