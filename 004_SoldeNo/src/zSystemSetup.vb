''' <summary>
''' Edits the system settings sys(1) to sys(200) and saves them.
''' </summary>
Public Class zSystemSetup

    Private Sub zSystemSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Columns.Add("Setting", "Setting")
        DataGridView1.Columns.Add("Value", "Value")
        DataGridView1.Columns(0).ReadOnly = True
        For i As Integer = 1 To 200
            DataGridView1.Rows.Add(i, sys(i))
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
            sys(CInt(row.Cells(0).Value)) = CByte(Val(row.Cells(1).Value))
        Next
        PutCRVariables(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
