''' <summary>
''' Asks what F5 clears and passes it back in PassBackFromFormByte: 1 the current line, 2 the
''' whole transaction, 0 nothing (the caller hands the value to DeleteCommon).
''' </summary>
Public Class ClearF5

    Private Sub ClearF5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PassBackFromFormByte = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PassBackFromFormByte = 1
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PassBackFromFormByte = 2
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormByte = 0
        Me.Close()
    End Sub
End Class
