''' <summary>
''' Card processing choice sys(16) (0 none, 1 X-Charge, 2 Merchant Warehouse, 3 Paylink,
''' 4 PayGuardian) and the Merchant Warehouse credentials.
''' </summary>
Public Class zCCardChoice

    Private Function Choices() As RadioButton()
        Return New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5}
    End Function

    Private Sub zCCardChoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Choices()(Math.Min(CInt(sys(16)), 4)).Checked = True
        TextBox1.Text = pubMWCertName
        TextBox2.Text = pubMWSiteID
        TextBox3.Text = pubMWKey
        TextBox4.Text = pubMWStoreName
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To 4
            If Choices()(i).Checked Then sys(16) = CByte(i)
        Next
        pubMWCertName = Trim(TextBox1.Text)
        pubMWSiteID = Trim(TextBox2.Text)
        pubMWKey = Trim(TextBox3.Text)
        pubMWStoreName = Trim(TextBox4.Text)
        PutCRVariables(2)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
