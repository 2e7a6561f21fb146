' Closing the tender form reports through PassBackFromFormByte whether it exited normally, then
' clears PartialApprovalOn.
Imports Microsoft.VisualBasic
Imports SoldeNo.MainModule
Imports SoldeNo.TransType
Imports SoldeNo.DBCommands
Imports System.Data.SQLite
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    Private Sub TenderScrn_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub
    Private Sub TenderScrn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only exactly 1 counts as normal; any other value, including 0, reports 1 (exited).
        If classFormNormalExit = 1 Then
            PassBackFromFormByte = 0 'normal
        Else
            PassBackFromFormByte = 1 'exited
        End If
        PartialApprovalOn = 0
    End Sub

End Class
