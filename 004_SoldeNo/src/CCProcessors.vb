''' <summary>
''' Shows payment processor choices as pictures and captions, each opening that processor's web
''' page. Every picture handler first checks IsConnectionAvailable and then calls OpenSite. Each
''' caption label forwards its click to the matching picture handler, so the check runs on both
''' paths. Escape closes the form, Enter closes it when pubWhichChar is 15, and FormClosing resets
''' pubWhichChar to 0 so the shared value does not carry over.
''' </summary>
Public Class CCProcessors

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' When the check fails, no browser is started and only the message appears.
        If Not IsConnectionAvailable() Then
            MessageBox.Show("Connection Unavailable.")
            Exit Sub
        End If
        OpenSite("www.signatureprocessing.com/api-assure.html")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Not IsConnectionAvailable() Then
            MessageBox.Show("Connection Unavailable.")
            Exit Sub
        End If
        OpenSite("www.openedgepayments.com/examplepartner")
    End Sub

    ''' <summary>
    ''' Opens a processor's web page. Where no browser can open it, its absence is reported the
    ''' same way as a missing connection.
    ''' </summary>
    Private Sub OpenSite(ByVal url As String)
        Try
            Process.Start(url)
        Catch ex As Exception
            MessageBox.Show("Connection Unavailable.")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Forwards with a fresh EventArgs. The picture handler reads neither argument, so clicking
        ' the caption behaves exactly like clicking the picture.
        PictureBox2_Click(sender, New System.EventArgs)
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        PictureBox1_Click(sender, New System.EventArgs)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        PictureBox3_Click(sender, New System.EventArgs)
    End Sub

    Private Sub CCProcessors_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        pubWhichChar = 0
    End Sub

    Private Sub CCProcessors_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    Private Sub CCProcessors_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' AscW gives the character code. Enter arrives as 13 and Escape as 27, matching the Keys
        ' values compared below.
        Select Case AscW(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                ' Enter is consumed only when pubWhichChar is nonzero and otherwise passes on. A
                ' value of 15 closes the form, and any other nonzero value is just cleared.
                If pubWhichChar <> 0 Then
                    e.Handled = True
                    If pubWhichChar = 15 Then
                        Button1_Click(sender, New System.EventArgs)
                    End If
                    pubWhichChar = 0
                End If
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub CCProcessors_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        If Not IsConnectionAvailable() Then
            MessageBox.Show("Connection Unavailable.")
            Exit Sub
        End If
        OpenSite("www.vendor-site.example/merchantwarehouse.htm")
    End Sub


    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click
        PictureBox3_Click(sender, New System.EventArgs)
    End Sub
End Class
