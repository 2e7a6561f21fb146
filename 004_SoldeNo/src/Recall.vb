Public Class Recall

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' 0 tells the caller nothing was chosen. This value is the only result handed back, so it
        ' is set before Close.
        PassBackFromFormByte = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works only because KeyPreview is set, so function keys reach the form before the focused
    ''' button. Handlers are called directly, which bypasses each button's Enabled state.
    ''' </summary>
    Private Sub Recall_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                e.SuppressKeyPress = True
                Button3_Click(sender, New System.EventArgs())
            Case Keys.F4
                e.SuppressKeyPress = True
                Button4_Click(sender, New System.EventArgs())
            Case Keys.F5
                e.SuppressKeyPress = True
                Button5_Click(sender, New System.EventArgs())
            Case Keys.F7
                e.SuppressKeyPress = True
                Button6_Click(sender, New System.EventArgs())
            Case Keys.F8
                e.SuppressKeyPress = True
                Button7_Click(sender, New System.EventArgs())
            Case Keys.F9
                e.SuppressKeyPress = True
                Button8_Click(sender, New System.EventArgs())
            Case Keys.F10
                e.SuppressKeyPress = True
                Button1_Click(sender, New System.EventArgs())
        End Select
    End Sub

    Private Sub Recall_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Dim exchar As Integer = AscW(e.KeyChar)
        Select Case exchar
            Case 27 '' esc key
                e.Handled = True
                ' Escape cancels the same way as the Cancel button and also returns 0.
                Button2_Click(sender, New System.EventArgs())
                Return
            Case 13
                Return
        End Select
    End Sub

    Private Sub Recall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A negative last transaction number disables both last-transaction options. The
        ' permission checks below run afterwards and only ever disable, so this block must stay
        ' first or it would re-enable them.
        If PubHoldLastTNumber < 0 Then
            Button5.Enabled = False
            Button6.Enabled = False
        Else
            Button5.Enabled = True
            Button6.Enabled = True
        End If
        '' pwdisable hides any option that the pass word determines cannot be entered
        '' pwlock prevents the operator from entering the menu option out of a list of alternatives
        '' Disable recall past receipt from checkout if reprint last receipt is disabled ie disabled = 1
        If pwtest(25, 1) = 1 Then Button3.Enabled = False
        '' if reprint receipt is disabled then disable reprint past receipt
        If pwtest(24, 1) = 1 Then Button4.Enabled = False
        '' if void this transaction is disabled then disable restore the last transaction
        If pwtest(22, 1) = 1 Then
            Button5.Enabled = False
            '' disable void last transaction as we cannot restore a voided transaction
            Button6.Enabled = False
        End If
        '' Disable void a past transaction when void last transaction is disabled
        If pwtest(23, 1) = 1 Then Button7.Enabled = False
        '' part return
        If pwtest(21, 1) = 1 Then Button8.Enabled = False
    End Sub

    ''' <summary>
    ''' The permission is tested again because an F-key shortcut reaches this handler even when Load
    ''' disabled the button.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If pwtest(25, 0) = 1 Then Return
        PassBackFromFormByte = 3 ''  print and exit
        Me.Close()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If pwtest(21, 0) = 1 Then Return
        PassBackFromFormByte = 9 ''  part return
        Me.Close()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If pwtest(23, 0) = 1 Then Return
        PassBackFromFormByte = 8 ''  past void
        Me.Close()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If PubHoldLastTNumber < 0 Then Return
        If pwtest(22, 0) = 1 Then Return
        PassBackFromFormByte = 7 ''  void last transaction
        Me.Close() '' here and only here because there is no code to save for process within CheckoutForm
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Restore shares permission 22 with Button6 because it voids the last transaction first.
        If PubHoldLastTNumber < 0 Then Return
        If pwtest(22, 0) = 1 Then Return
        PassBackFromFormByte = 5 ''  void and restore
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If pwtest(24, 0) = 1 Then Return
        PassBackFromFormByte = 4 ''  View Past Receipt
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PassBackFromFormByte = 10 ''  restore saved transaction
        Me.Close()
    End Sub
End Class
