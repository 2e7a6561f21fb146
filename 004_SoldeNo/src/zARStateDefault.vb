''' <summary>
''' Edits the default statement headings pubStatementDefaults(0..9) and saves them.
''' </summary>
Public Class zARStateDefault

    ''' <summary>
    ''' The array order pairs each box with an index: TextBox1 holds heading 0 and TextBox10 holds
    ''' heading 9. Load and Button1_Click both depend on this order.
    ''' </summary>
    Private Function Boxes() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

    Private Sub zARStateDefault_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 9
            Boxes()(i).Text = pubStatementDefaults(i)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To 9
            ' Edits reach pubStatementDefaults only through this copy. Button2 closes without it,
            ' so edits made before cancelling are discarded.
            pubStatementDefaults(i) = Boxes()(i).Text
        Next
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
