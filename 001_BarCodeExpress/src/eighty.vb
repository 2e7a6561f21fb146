Imports System.Data.OleDb
Imports System.IO.Ports
Partial Public Class eighty
    Inherits Form

    Private Sub eighty_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Any error closing the layout window is ignored.
        Try
            thirty.Close()
        Catch ex As Exception
        End Try


    End Sub
    Private Sub PerSheetLabelsToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' Must come before WriteOptions so the saved options hold this mode.
        pubWhichForm = 0
        WriteOptions()
        thirty.Show()
    End Sub
    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked


    End Sub
End Class
