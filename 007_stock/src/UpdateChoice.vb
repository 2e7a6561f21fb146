''' <summary>
''' Write-back mode for "Update DB Table", returned in PassBackFromFormByte: 1 update every item whose
''' count differs from the books, 2 add or update only items counted above zero, 0 cancelled.
''' </summary>
Public Class UpdateChoice
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PassBackFromFormByte = If(RadioButton1.Checked, 1, 2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PassBackFromFormByte = 0
        Me.Close()
    End Sub
End Class
