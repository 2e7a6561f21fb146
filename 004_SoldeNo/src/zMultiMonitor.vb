''' <summary>
''' A settings dialog for the second monitor display, letting the user choose between a fixed set of
''' eight default captions and eight custom ones, and edit an image path. Load fills the eight
''' caption boxes from the stored mode in sys(33). Each radio button's CheckedChanged handler swaps
''' the caption boxes between default and custom text and enables or disables them. OK writes the
''' mode, the trimmed image path and, in custom mode, the custom words back to the shared variables,
''' then calls PutCRVariables(2) and PutCRVariables(12). Enter acts as OK and Escape as Cancel.
''' </summary>
Public Class zMultiMonitor
    ''' <summary>
    ''' Holds TextBox14 to TextBox21 in order, so index n is the box for pubMonitorWords(n).
    ''' </summary>
    Private textboxlist(7) As TextBox 'max is 8
    ''' <summary>
    ''' Saves sys(33) while it is briefly forced to 1 in RadioButton12_CheckedChanged.
    ''' </summary>
    Private holdsys33 As Byte
    ''' <summary>
    ''' Counts how often custom mode has been checked, so GetAllAlphaVariables(1) runs only the
    ''' first time.
    ''' </summary>
    Private secondtime As Byte

    Private Sub zMultiMonitor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(13)    'Enter key
                ' Marking the key handled stops it from being processed any further once it has
                ' been turned into a button click.
                e.Handled = True
                Button1_Click(sender, New System.EventArgs)
            Case Chr(27)    'Escape key
                e.Handled = True
                Button2_Click(sender, New System.EventArgs)
        End Select
    End Sub

    Private Sub zMultiMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = PubLocalMMImage
        textboxlist(0) = TextBox14
        textboxlist(1) = TextBox15
        textboxlist(2) = TextBox16
        textboxlist(3) = TextBox17
        textboxlist(4) = TextBox18
        textboxlist(5) = TextBox19
        textboxlist(6) = TextBox20
        textboxlist(7) = TextBox21


        If sys(33) = 0 Then
            RadioButton11.Checked = True
            Call PlaceDefaultWords()
        ElseIf sys(33) = 1 Then
            RadioButton12.Checked = True
            Call CustomText()
        End If

        ' Any value other than 0 enables the boxes.
        DisableCustomText(sys(33))

        If sys(33) = 0 Then
            RadioButton11.Checked = True
        Else
            RadioButton12.Checked = True
        End If
    End Sub

    Private Sub CustomText()
        TextBox14.Text = pubMonitorWords(0)
        TextBox15.Text = pubMonitorWords(1)
        TextBox16.Text = pubMonitorWords(2)
        TextBox17.Text = pubMonitorWords(3)
        TextBox18.Text = pubMonitorWords(4)
        TextBox19.Text = pubMonitorWords(5)
        TextBox20.Text = pubMonitorWords(6)
        TextBox21.Text = pubMonitorWords(7)
    End Sub

    Private Sub PlaceDefaultWords()
        TextBox14.Text = "Description"
        TextBox15.Text = "Qty"
        TextBox16.Text = "Price"
        TextBox17.Text = "SubTotal:"
        TextBox18.Text = "Tax:"
        TextBox19.Text = "Total:"
        TextBox20.Text = "Tendered: "
        TextBox21.Text = "Change:"
    End Sub

    Private Sub AssignCustomWords()
        pubMonitorWords(0) = Trim(TextBox14.Text)
        pubMonitorWords(1) = Trim(TextBox15.Text)
        pubMonitorWords(2) = Trim(TextBox16.Text)
        pubMonitorWords(3) = Trim(TextBox17.Text)
        pubMonitorWords(4) = Trim(TextBox18.Text)
        pubMonitorWords(5) = Trim(TextBox19.Text)
        pubMonitorWords(6) = Trim(TextBox20.Text)
        pubMonitorWords(7) = Trim(TextBox21.Text)
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked Then
            ' Saves the custom words still shown in the boxes before the defaults overwrite them,
            ' so switching back to custom shows them again.
            Call AssignCustomWords()
            Call PlaceDefaultWords()
            DisableCustomText(0)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton11.Checked Then
            sys(33) = 0
        ElseIf RadioButton12.Checked Then
            sys(33) = 1
        End If

        PubLocalMMImage = Trim(TextBox1.Text)
        ' In default mode the boxes hold the defaults, so pubMonitorWords is left as it is.
        If sys(33) = 1 Then
            AssignCustomWords()
        End If

        Call PutCRVariables(2)
        Call PutCRVariables(12)

        MessageBox.Show("Changes to Second Monitor Display settings requires an exit and re-entry of BriraRo Plus to display any changes.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub DisableCustomText(ByVal which As Byte)
        Dim HoldCounter As Integer
        ' The counter runs over the box numbers, and subtracting 14 gives the array index, so 14
        ' maps to textboxlist(0) and 21 maps to textboxlist(7).
        For HoldCounter = 14 To 21
            If which = 0 Then
                textboxlist(HoldCounter - 14).Enabled = False
            Else
                textboxlist(HoldCounter - 14).Enabled = True
            End If
        Next
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked Then
            If secondtime = 0 Then
                holdsys33 = sys(33)
                ' GetAllAlphaVariables(1) runs while sys(33) reads 1. The old value is put back
                ' afterwards, so the saved mode changes only when OK is pressed.
                sys(33) = 1
                Call GetAllAlphaVariables(1)
                sys(33) = holdsys33
                secondtime += 1
            ElseIf secondtime = 1 Then
                secondtime = 2
            End If

            CustomText()
            DisableCustomText(1)
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
