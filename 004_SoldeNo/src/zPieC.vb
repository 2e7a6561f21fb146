''' <summary>
''' Pie charts of one department's share (pubPassToFormInt, in percent) of the shift, month and
''' year sales and profit; PassBackFromFormInteger/String are its number and name.
''' </summary>
Public Class zPieC

    Private Sub zPieC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Department " & PassBackFromFormInteger.ToString & "  " & PassBackFromFormString
        Me.DoubleBuffered = True
    End Sub

    Private Sub zPieC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim titles() As String = {"Shift Sales", "Month Sales", "Year Sales", "Shift Profit", "Month Profit", "Year Profit"}
        Dim x, y As Integer
        Dim share As Single
        For i As Integer = 0 To 5
            x = 30 + (i Mod 3) * 190
            y = 45 + (i \ 3) * 175
            share = CSng(Math.Max(0, Math.Min(100, pubPassToFormInt(i))))
            e.Graphics.FillEllipse(Brushes.LightGray, x, y, 120, 120)
            e.Graphics.FillPie(Brushes.SteelBlue, x, y, 120, 120, -90, share * 3.6F)
            e.Graphics.DrawString(titles(i) & ":  " & Format(share, "0.0") & "%", Me.Font, Brushes.Black, x, y + 125)
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
