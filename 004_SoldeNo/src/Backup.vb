''' <summary>
''' Copies the point-of-sale database files into a backup folder as soon as the form is shown, then
''' closes itself. The Shown handler starts docopy. docopy copies each file under a name ending in a
''' day number. Between copies it pumps messages until Timer1_Tick has raised the shared counter x,
''' so the label naming each file stays visible for a few ticks. When sys(106) is 1, the whole set
''' is copied a second time to pubBackup2. Success and failure both end in Finally, which restores
''' the cursor and closes the form.
''' </summary>
Public Class Backup
    ''' <summary>
    ''' Tick counter shared by docopy's wait loops and Timer1_Tick. It starts at 0, so the first
    ''' wait needs five ticks. Later waits reset it to 1 and need four.
    ''' </summary>
    Dim x As Integer = 0

    Private Sub docopy()
        Dim strsource, strdest, sday As String
        Dim backDay As Byte

        Dim strBackupName As String = ""
        strsource = ""
        Dim dblDay As Integer = 0
        backDay = 0

        Try

            Cursor.Current = Cursors.WaitCursor
            My.Application.DoEvents()
            ' pubTrainMode is appended after the folder, so in training mode both source and
            ' backup names carry it as a file-name prefix.
            strsource = POSPath & pubTrainMode
            strBackupName = POSPath & "Backup\" & pubTrainMode

            ' The day of the month becomes the name suffix, so copies rotate monthly. On the 17th,
            ' Inventory.db3 goes to Inventory.17, and Copy with overwrite True replaces that file
            ' on the 17th of the next month.
            Dim myDay As Integer = DatePart(DateInterval.Day, Today)
            sday = myDay.ToString
' Jump target for the second pass, which reruns every copy below with the new strBackupName and
' possibly a new sday.
RetryBackup:
            Label3.Text = "Inventory.db3"
            strdest = strBackupName & "Inventory." & sday
            System.IO.File.Copy(strsource & "Inventory.db3", strdest, True)
            ' Keeps the UI responsive while waiting here until Timer1_Tick has pushed x to 5.
            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1

            Label3.Text = "History.db3"
            strdest = strBackupName & "History." & sday
            System.IO.File.Copy(strsource & "History.db3", strdest, True)
            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1

            Label3.Text = "Receipts.db3"
            strdest = strBackupName & "Receipts." & sday
            System.IO.File.Copy(strsource & "Receipts.db3", strdest, True)
            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1

            Label3.Text = "RPOS.db3"
            strdest = strBackupName & "Rpos." & sday
            System.IO.File.Copy(strsource & "RPOS.db3", strdest, True)
            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1

            Label3.Text = "Touch.db3"
            strdest = strBackupName & "Touch." & sday
            System.IO.File.Copy(strsource & "Touch.db3", strdest, True)
            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1
            'PO
            If pubTrainMode = "" Then
                If System.IO.File.Exists(strsource & "PO.db3") Then
                    Label3.Text = "PO.db3"
                    strdest = strBackupName & "PO." & sday
                    System.IO.File.Copy(strsource & "PO.db3", strdest, True)
                    Do While (x < 5)
                        Application.DoEvents()
                    Loop
                    x = 1
                End If

                Label3.Text = "System.db3"
                strdest = strBackupName & "System." & sday
                System.IO.File.Copy(strsource & "System.db3", strdest, True)
                Do While (x < 5)
                    Application.DoEvents()
                Loop
                x = 1
            End If

            Label3.Text = "dmsr.txt"
            strdest = strBackupName & "dmsr." & sday
            ' The label and destination are set before the existence check, so an absent dmsr.txt
            ' is skipped silently while its label still shows and the wait still runs.
            If System.IO.File.Exists(strsource & "dmsr.txt") Then
                System.IO.File.Copy(strsource & "dmsr.txt", strdest, True)
            End If

            Do While (x < 5)
                Application.DoEvents()
            Loop
            x = 1

            ' backDay is set to 1 before jumping back, so the second-location pass runs at most
            ' once. Any sys(106) value other than 1 gives a single backup.
            If sys(106) = 1 And backDay = 0 Then
                backDay = 1
                strBackupName = pubBackup2 & pubTrainMode
                Label2.Text = "Backup Location: " & pubBackup2

                ' When bitCheck(150, 1) is false, the second pass names files by day of the year.
                ' For example, February 3 gives suffix 34 instead of 3, allowing up to 366
                ' distinct names there.
                If Not bitCheck(150, 1) Then
                    myDay = DatePart(DateInterval.DayOfYear, Today)
                    sday = myDay.ToString
                End If
                GoTo RetryBackup
            End If

            Label3.Text = "Backup Complete!"
            ' x was reset to 1, so this final wait of nine ticks keeps the completion message on
            ' screen before Finally closes the form.
            Do While (x < 10)
                Application.DoEvents()
            Loop
            x = 1
            Timer1.Enabled = False


        Catch ex As Exception
            ' A failed copy skips every remaining copy, and files already copied stay in place.
            Timer1.Enabled = False
            Application.DoEvents()
            MessageBox.Show(ex.Message, "Error")
        Finally

            Cursor.Current = Cursors.Default
            Me.Close()

        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        x = x + 1
        ' Capped at 100 so the counter stays bounded; no wait loop needs more than 10.
        If x > 100 Then x = 100

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shows the first location before docopy starts. Only a second pass changes this text.
        Label2.Text = "Backup Location: " & POSPath & "Backup\"
        Call docopy()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Backup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
