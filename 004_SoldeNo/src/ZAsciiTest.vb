''' <summary>
''' Keyboard and scanner test: every character typed or scanned is listed with its ASCII code.
''' </summary>
Public Class ZAsciiTest

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim c As Char = e.KeyChar
        ListBox1.Items.Add(CStr(IIf(AscW(c) < 32, "^" & Chr(AscW(c) + 64), c)) & "    " & AscW(c).ToString)
        ListBox1.TopIndex = ListBox1.Items.Count - 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListBox1.Items.Clear()
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
