''' <summary>
''' Asks for a date (PassBackFromFormByte 0, the prompt in PassBackFromFormString) or a date
''' range (2). The dates come back as yyyy-MM-dd in PassBackFromFormString and
''' PassBackFromFormString2; "" on cancel.
''' </summary>
Public Class zCommission
    Dim mode As Byte

    Private Sub zCommission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mode = PassBackFromFormByte
        If mode = 2 Then
            Label1.Text = "Dates to include:"
        Else
            Label1.Text = PassBackFromFormString
            Label2.Text = "New:"
            Label3.Visible = False
            DateTimePicker2.Visible = False
        End If
        PassBackFromFormString = ""
        PassBackFromFormString2 = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PassBackFromFormString = Format(DateTimePicker1.Value, "yyyy-MM-dd")
        If mode = 2 Then PassBackFromFormString2 = Format(DateTimePicker2.Value, "yyyy-MM-dd")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
