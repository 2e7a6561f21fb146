''' <summary>
''' PO print layout picker. In: the current layout (0 to 5) in PassBackFromFormByte. Out: the
''' layout chosen with OK, or 12 when the form is left without OK.
''' </summary>
Public Class Templates

    Private Function Layouts() As RadioButton()
        Return {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6}
    End Function

    Private Sub Templates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PassBackFromFormByte <= 5 Then Layouts(PassBackFromFormByte).Checked = True
        PassBackFromFormByte = 12
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For i = 0 To 5
            If Layouts(i).Checked Then PassBackFromFormByte = i
        Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
