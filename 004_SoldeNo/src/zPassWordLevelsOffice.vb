''' <summary>
''' Level a cashier needs for each office function (pubPassLevels(80 to 105), which pwtest checks).
''' </summary>
Public Class zPassWordLevelsOffice

    Private Sub zPassWordLevelsOffice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Columns.Add("Function", "Function")
        DataGridView1.Columns.Add("Level", "Level")
        DataGridView1.Columns(0).ReadOnly = True
        For i As Integer = 80 To 105
            DataGridView1.Rows.Add(i, pubPassLevels(i))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim v As Integer
        DataGridView1.EndEdit()
        For Each row As DataGridViewRow In DataGridView1.Rows
            v = CInt(Val(row.Cells(1).Value))
            If v < 0 Or v > 255 Then
                DataGridView1.CurrentCell = row.Cells(1)
                Beep()
                Exit Sub
            End If
        Next
        For Each row As DataGridViewRow In DataGridView1.Rows
            pubPassLevels(CInt(row.Cells(0).Value)) = CByte(Val(row.Cells(1).Value))
        Next
        PutCRVariables(3)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
