''' <summary>
''' Edits the receipt heading lines wpinvoice(0..5) (store name and address) and saves them.
''' </summary>
Public Class zReceiptSetup

    Private Function Boxes() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6}
    End Function

    Private Sub zReceiptSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 5
            Boxes()(i).Text = wpinvoice(i)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To 5
            wpinvoice(i) = Boxes()(i).Text
        Next
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
