''' <summary>
''' E-mail settings: server, port and SSL (sys(39)), authentication (sys(34)), user, password,
''' sender, report address and subject, the own receipt message (sys(35) on) and no offline
''' message (sys(36)).
''' </summary>
Public Class zEmail

    Private Sub zEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The item index is the value kept in sys(39). Indexes 0–3 are plain ports and 4–7 are the
        ' same ports with SSL, so "465 SSL" is stored as 5.
        ComboBox1.Items.AddRange(New Object() {"25", "465", "587", "2525", "25 SSL", "465 SSL", "587 SSL", "2525 SSL"})
        ' Stored values above 7 are capped at 7, which is "2525 SSL".
        ComboBox1.SelectedIndex = Math.Min(CInt(sys(39)), 7)
        CheckBox1.Checked = (sys(34) = 1)
        TextBox1.Text = pubSMTP
        TextBox2.Text = pubAuthenticationName
        TextBox3.Text = pubAuthenticationPassword
        TextBox4.Text = pubFromEmailAddress
        TextBox5.Text = pubToEmailAddress
        TextBox6.Text = pubEmailSubject
        CheckBox2.Checked = (sys(35) = 1)
        TextBox7.Text = pubMessageOut
        ' Any nonzero sys(36) shows as checked, while sys(34) and sys(35) must be exactly 1.
        ' Saving writes back only 1 or 0.
        CheckBox3.Checked = (sys(36) <> 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sys(39) = CByte(ComboBox1.SelectedIndex)
        sys(34) = CByte(IIf(CheckBox1.Checked, 1, 0))
        pubSMTP = Trim(TextBox1.Text)
        pubAuthenticationName = Trim(TextBox2.Text)
        ' The password, subject and message are stored untrimmed, unlike the server, user and
        ' addresses.
        pubAuthenticationPassword = TextBox3.Text
        pubFromEmailAddress = Trim(TextBox4.Text)
        pubToEmailAddress = Trim(TextBox5.Text)
        pubEmailSubject = TextBox6.Text
        sys(35) = CByte(IIf(CheckBox2.Checked, 1, 0))
        pubMessageOut = TextBox7.Text
        sys(36) = CByte(IIf(CheckBox3.Checked, 1, 0))
        PutCRVariables(2)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
