' Picks the text size, line count and offset for the second monitor from its resolution, and
' empties that monitor's grid. AdjustToScreenSizeMM only sets shared public values, while
' ClearMMScreen acts on the MM form.
Imports System.IO.File
Imports System.IO.Stream
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Management

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

#Region "-----------------------------------------------------Multimedia Screen-----------------------------------------------------"

    Public Sub AdjustToScreenSizeMM()
        Dim myScreenWidth As Integer = pubmyScreens(1).Bounds.Width
        Dim myScreenHeight As Integer = pubmyScreens(1).Bounds.Height
        ' Index 1 is the second screen, so pubmyScreens needs at least two entries. Width 1280 is
        ' tested together with height, so 1280x1024 matches here and other 1280 heights go to
        ' later branches.
        If myScreenWidth = 1280 And myScreenHeight = 1024 Then
            pubMMFontSize = 18 : LinesOnScreenMM = 28 : pubMMAdjuster = 0
        ElseIf myScreenWidth = 1024 Then
            pubMMFontSize = 14 : LinesOnScreenMM = 19 : pubMMAdjuster = 0
        ElseIf myScreenWidth = 1920 Then
            pubMMFontSize = 20 : LinesOnScreenMM = 23 : pubMMAdjuster = 8
        ElseIf myScreenWidth = 1600 Then
            pubMMFontSize = 18 : LinesOnScreenMM = 24 : pubMMAdjuster = 0
        ElseIf myScreenWidth = 1280 And myScreenHeight = 720 Then
            pubMMFontSize = 14 : LinesOnScreenMM = 21 : pubMMAdjuster = -4
        ElseIf myScreenWidth = 1280 And myScreenHeight = 800 Then
            pubMMFontSize = 14 : LinesOnScreenMM = 24 : pubMMAdjuster = -2
        ElseIf myScreenWidth = 1440 Then
            pubMMFontSize = 16 : LinesOnScreenMM = 26 : pubMMAdjuster = -2
        Else
            ' Unlisted sizes such as 1280x768 show this notice, then reuse the 1024-wide values.
            MessageBox.Show("Second Monitor Screen Resolution is Not Supported--Please set to a supported resolution.", "See Manual for Supported Resolutions", MessageBoxButtons.OK, MessageBoxIcon.Information)
            pubMMFontSize = 14 : LinesOnScreenMM = 19 : pubMMAdjuster = 0
        End If

    End Sub
    Public Sub ClearMMScreen()
        ' Rows are kept when only one screen exists or sys(32) is True.
        If pubmyScreens.Length > 1 And sys(32) = False Then
            MM.dgv1.Rows.Clear()
        End If
        ' The labels are hidden whether or not the grid was cleared above.
        If pubMMTempOff = 1 Then
            MM.Label5.Visible = False : MM.Label6.Visible = False : MM.Label7.Visible = False
        End If

    End Sub
#End Region

End Class
