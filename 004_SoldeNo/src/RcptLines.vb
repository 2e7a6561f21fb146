''' <summary>
''' Edits the four extra lines (pubRcptLines) printed at the bottom of the receipt.
''' </summary>
Public Class RcptLines

    ''' <summary>
    ''' Each box starts from the current pubRcptLines entry, so reopening the form shows the last
    ''' accepted text.
    ''' </summary>
    Private Sub RcptLines_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = pubRcptLines(0)
        TextBox2.Text = pubRcptLines(1)
        TextBox3.Text = pubRcptLines(2)
        TextBox4.Text = pubRcptLines(3)
    End Sub

    ''' <summary>
    ''' Text is copied back only here; Button2 closes without touching pubRcptLines, and nothing is
    ''' written to storage.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pubRcptLines(0) = TextBox1.Text
        pubRcptLines(1) = TextBox2.Text
        pubRcptLines(2) = TextBox3.Text
        pubRcptLines(3) = TextBox4.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
