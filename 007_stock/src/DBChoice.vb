''' <summary>
''' Lets the user pick one of ten view filters and returns the choice through the shared values
''' PassBackFromFormByte and pubShowView, then closes itself. Button1 stores a code from 1 to 10 for
''' the checked radio button, plus a "Viewing:" caption that is empty for the first button. Button2
''' stores 0 and leaves the caption as it was. Enter and Escape run the same two handlers. On load,
''' an empty caption preselects the first button.
''' </summary>
Public Class DBChoice
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' If no button is checked, neither shared value changes, so any earlier code is passed
        ' back.
        If RadioButton1.Checked = True Then
            PassBackFromFormByte = 1
            ' An empty caption marks the unfiltered choice, and DBChoice_Load uses it to preselect
            ' this button.
            pubShowView = ""
        ElseIf RadioButton2.Checked = True Then
            PassBackFromFormByte = 2
            pubShowView = "Viewing: (> 0)"
        ElseIf RadioButton3.Checked = True Then
            PassBackFromFormByte = 3
            pubShowView = "Viewing: (<= 0)"
        ElseIf RadioButton4.Checked = True Then
            PassBackFromFormByte = 4
            pubShowView = "Viewing: (= 0)"
        ElseIf RadioButton5.Checked = True Then
            PassBackFromFormByte = 5
            pubShowView = "Viewing: (< 0)"
        ElseIf RadioButton6.Checked = True Then
            PassBackFromFormByte = 6
            pubShowView = "Viewing: (<>)"
        ElseIf RadioButton7.Checked = True Then
            PassBackFromFormByte = 7
            pubShowView = "Viewing: (>)"
        ElseIf RadioButton8.Checked = True Then
            PassBackFromFormByte = 8
            pubShowView = "Viewing: (<)"
        ElseIf RadioButton9.Checked = True Then
            PassBackFromFormByte = 9
            pubShowView = "Viewing: (=)"
        ElseIf RadioButton10.Checked = True Then
            PassBackFromFormByte = 10
            pubShowView = "Viewing: (=, <> 0)"
        End If

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Zero signals a cancel.
        PassBackFromFormByte = 0
        Me.Close()

    End Sub

    Private Sub DBChoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ' The key is marked handled before the click handler is reused.
                e.Handled = True
                Button1_Click(sender, New System.EventArgs())
            Case ChrW(Keys.Escape)
                e.Handled = True
                Button2_Click(sender, New System.EventArgs())
        End Select

    End Sub

    Private Sub DBChoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the caption is not empty, the radio selection is left as it already stands.
        If pubShowView = "" Then
            RadioButton1.Checked = True
        End If
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged

    End Sub

    Private Sub RadioButton10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton10.KeyPress

    End Sub
End Class
