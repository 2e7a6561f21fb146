''' <summary>
''' Terms, conditions and end user licence agreement, shown once before the office is first
''' used. Agreeing sets sys(78) to 1 and saves it; otherwise sys(78) stays 0 and the caller closes.
''' </summary>
Public Class Agree

    Private Sub Agree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "BriraRo Plus" & vbCrLf & vbCrLf & _
            "Before this copy of the software is used, the Terms and Conditions and the End User License Agreement " & _
            "supplied with it must be read and accepted." & vbCrLf & vbCrLf & _
            "Click 'I Agree' to accept them, or 'I Do Not Agree' to close the program."
        TextBox1.Select(0, 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sys(78) = 1
        PutCRVariables(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
