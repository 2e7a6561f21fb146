''' <summary>
''' Asks for a past transaction number and returns the text typed in PassBackFromFormString
''' ("" on cancel). PassBackFromFormByte picks the question: 95 a customer to find, 96 an e-mail
''' address, 97 a gift receipt's transaction number.
''' </summary>
Public Class TPast

    Private Sub TPast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PassBackFromFormString = ""
        Select Case PassBackFromFormByte
            Case 95
                Label1.Text = "Enter the Customer's Name or Code:"
            Case 96
                Me.Text = "E-mail Receipt"
                Label1.Text = "Enter the Customer's E-mail Address:"
            Case 97
                Me.Text = "Gift Receipt"
                Label1.Text = "Enter the Transaction Number of the Purchase:"
            Case Else
                Label1.Text = "Enter the Past Transaction Number:"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PassBackFromFormString = Trim(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormString = ""
        Me.Close()
    End Sub
End Class
