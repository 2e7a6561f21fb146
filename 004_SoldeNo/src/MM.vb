''' <summary>
''' Shows a three-column grid with an optional picture beside it, loaded from the Images folder
''' under LocalPath. If the file exists, the grid sits on the left and the zoomed picture fills the
''' right half; if not, the picture is hidden and the grid is centred. Column widths split the grid
''' 60/20/20 with fixed offsets: a 1000-pixel-wide form gives a 620-pixel grid and columns of 357,
''' 94 and 169 pixels. Labels 5, 6, 7, 1 and 2 are stacked under the grid and right-aligned to it.
''' Every click or double-click returns focus to MainCR.TextBox1, and disposal releases the image
''' and its open stream.
''' </summary>
Public Class MM
    Dim imgStandardAD As Image
    Dim adStream As IO.Stream

    Private Sub MM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim check1, check2 As Byte

        If (IO.File.Exists(LocalPath & "\Images\" & PubLocalMMImage)) Then check1 = 0 Else check1 = 1

        Me.dgv1.Width = (Me.Width / 2) + 120
        Me.dgv1.Height = Me.Height - 210
        Me.dgv1.RowTemplate.Height = 27 + pubMMAdjuster

        With dgv1
            .Columns(0).HeaderText = pubMonitorWords(0)
            .Columns(1).HeaderText = pubMonitorWords(1)
            .Columns(2).HeaderText = pubMonitorWords(2)
        End With

        If check1 = 0 Then

            Me.PictureBox1.Width = (Me.Width / 2) - 160
            Me.PictureBox1.Height = Me.Height - 30
            Me.PictureBox1.Left = (Me.Width / 2) + 145

            ' The picture is read from a file stream that stays open while the image is in use, so
            ' the picture cannot be replaced while this form shows it.
            adStream = IO.File.OpenRead(LocalPath & "\Images\" & PubLocalMMImage)
            imgStandardAD = Image.FromStream(adStream)

            Me.PictureBox1.Image = imgStandardAD
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Else
            Me.PictureBox1.Visible = False
            Me.dgv1.Left = (Me.Width / 2) - (Me.dgv1.Width / 2)

        End If
        With Me.dgv1
            .Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)

            .Columns(0).Width = (dgv1.Width * 0.6) - 15
            .Columns(1).Width = (dgv1.Width * 0.2) - 30
            .Columns(2).Width = (dgv1.Width * 0.2) + 45
        End With

        Me.Label5.Top = Me.dgv1.Bottom + 3
        Me.Label5.Left = Me.dgv1.Right - Me.Label5.Width

        Me.Label5.Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)
        Me.Label6.Top = Me.Label5.Bottom
        Me.Label6.Left = Me.dgv1.Right - Me.Label6.Width
        Me.Label6.Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)
        Me.Label7.Top = Me.Label6.Bottom
        Me.Label7.Left = Me.dgv1.Right - Me.Label7.Width
        Me.Label7.Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)
        Me.Label1.Top = Me.Label7.Bottom
        Me.Label1.Left = Me.dgv1.Right - Me.Label1.Width
        Me.Label1.Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)
        Me.Label2.Top = Me.Label1.Bottom
        Me.Label2.Left = Me.dgv1.Right - Me.Label2.Width
        Me.Label2.Font = New System.Drawing.Font("Arial", pubMMFontSize, FontStyle.Bold)

    End Sub

    Private Sub MM_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub dgv1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseClick
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub dgv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv1.MouseDoubleClick
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub MM_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick
        MainCR.TextBox1.Focus()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub MM_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If imgStandardAD IsNot Nothing Then imgStandardAD.Dispose()
        If adStream IsNot Nothing Then adStream.Dispose()
    End Sub
End Class
