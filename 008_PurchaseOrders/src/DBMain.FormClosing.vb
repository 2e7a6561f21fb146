' Closing the main form asks before discarding unsaved changes, and only if the close goes ahead
' runs LookForNulls and resets pubPONumber and pubCIon.
Imports System.Drawing.Printing

Partial Public Class DBMain
    Inherits System.Windows.Forms.Form


#Region "Load Form, Close Form, Exit Menu"

    Private Sub DBMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when clssChangeWasMade is exactly 1; any other value closes
        ' without asking.
        If clssChangeWasMade = 1 Then
            If MessageBox.Show("Changes will be lost, do you want to Exit anyway?", "Changes Have Not Been Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                ' Cancelling keeps the form open and skips the cleanup below.
                e.Cancel = True
                Exit Sub
            End If
        End If
        LookForNulls()

        pubPONumber = ""
        pubCIon = 0

    End Sub
#End Region



End Class
