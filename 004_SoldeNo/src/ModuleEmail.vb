' Renders text into a JPEG and emails either that receipt or a set of report files over SMTP.
' PutImage draws the text into TempData as "rcpt" plus pubRandomstr plus ".jpg", and sendEmail
' with type 0 attaches the file by the same name. So PutImage must run before each receipt email,
' because sendEmail clears pubRandomstr when it finishes. Settings come from shared globals, and
' the sys array picks the port, SSL, credentials, body text and which reports to attach.
Imports System.Net.Mail
Imports System.Net
Module ModuleEmail
    ''' <summary>
    ''' Five-character file suffix: PutImage sets it, sendEmail reads it to find the receipt image,
    ''' and sendEmail's Finally resets it to "".
    ''' </summary>
    Public pubRandomstr

    Public Sub sendEmail(ByRef TypeEm As Byte)

        ' TypeEM  0 = Webpos single transaction 
        '         1 = send Reports

        Dim SMTP As New System.Net.Mail.SmtpClient
        Dim cred As New NetworkCredential(pubAuthenticationName, pubAuthenticationPassword)

        Dim Email As New System.Net.Mail.MailMessage
        Dim fromEmail As System.Net.Mail.MailAddress
        Dim CheckOut1 As String
        Dim att As System.Net.Mail.Attachment
        Dim SetUp As Boolean = False

        Try
            With SMTP
                .Host = pubSMTP
                .UseDefaultCredentials = False

                'SSL for latest gmail account
                If sys(39) < 4 Then
                    .EnableSsl = False
                Else
                    .EnableSsl = True
                End If

                ' sys(39) packs two settings: values below 4 turn SSL off and 4 or more turn it
                ' on, while the value modulo 4 picks the port. For example, 5 gives SSL on port
                ' 465, and 3 or 7 falls through to 2525.
                If sys(39) = 0 Or sys(39) = 4 Then
                    .Port = 25
                ElseIf sys(39) = 1 Or sys(39) = 5 Then
                    .Port = 465
                ElseIf sys(39) = 2 Or sys(39) = 6 Then
                    .Port = 587
                Else
                    .Port = 2525
                End If


                ' UseDefaultCredentials is False, so when sys(34) is not 1 the client sends no
                ' credentials at all.
                If sys(34) = 1 Then .Credentials = cred
            End With


            With Email
                fromEmail = New System.Net.Mail.MailAddress(pubFromEmailAddress)
                .From = fromEmail
                If TypeEm = 0 Then
                    .Subject = pubEmailSubject
                ElseIf TypeEm = 1 Then
                    .Subject = "BriraRo Reports"
                End If
                .IsBodyHtml = False
                If TypeEm = 0 Then
                    If sys(35) = 1 Then
                        CheckOut1 = pubMessageOut
                    Else
                        CheckOut1 = ("Attached is the Receipt from Your Purchase at " & wpinvoice(0) & ".")
                    End If
                ElseIf TypeEm = 1 Then
                    CheckOut1 = "Attached are your BriraRo Reports.  " & "The columns will line up if you change the fonts in Notepad (or whichever editor you are viewing with) to a fixed width font such as 'Courier New'."
                End If

                .Body = CheckOut1
                If TypeEm = 0 Then
                    ' This path must match the one PutImage wrote, while TNumString only sets the
                    ' name the recipient sees.
                    att = New System.Net.Mail.Attachment(LocalPath & "\TempData\rcpt" & pubRandomstr & ".jpg")
                    att.Name = "Receipt" & TNumString & ".jpg"
                    .Attachments.Add(att)
                ElseIf TypeEm = 1 Then
                    ' sys(38) selects report combinations: 1, 2 and 3 attach one report each, 4 is
                    ' 1 and 2, 5 is 1 and 3, 6 is 2 and 3, and 7 attaches all three. For example,
                    ' 5 attaches EMdmsr.txt and dayqty.csv. POSPath is joined to the file name
                    ' with no separator added.
                    If sys(38) = 1 Or sys(38) = 4 Or sys(38) = 5 Or sys(38) = 7 Then .Attachments.Add(New System.Net.Mail.Attachment(POSPath & "EMdmsr.txt"))
                    If sys(38) = 2 Or sys(38) = 4 Or sys(38) = 6 Or sys(38) = 7 Then .Attachments.Add(New System.Net.Mail.Attachment(LocalPath & "\TempData\profitrpt.txt"))
                    If sys(38) = 3 Or sys(38) = 5 Or sys(38) = 6 Or sys(38) = 7 Then .Attachments.Add(New System.Net.Mail.Attachment(LocalPath & "\TempData\dayqty.csv"))
                End If

                If TypeEm = 0 Then
                    .To.Add(pubEmailOutAddress)
                ElseIf TypeEm = 1 Then
                    .To.Add(pubToEmailAddress)
                End If

            End With
            ' Reached only when every setup step succeeded, so a failure such as a missing
            ' attachment file shows a message and skips sending.
            SetUp = True

        Catch ex As Exception
            ' After a setup error nothing is sent.
            MessageBox.Show(ex.Message & " In Sub SendEmail", "Error", MessageBoxButtons.OK)
        End Try

        Try
            If SetUp Then SMTP.Send(Email)

        Catch exc As Net.Mail.SmtpException
            ' Only SMTP failures are caught here; any other exception from Send still runs the
            ' Finally block and then reaches the caller.
            MessageBox.Show(exc.Message & " In Sub SendEmail.", "Error", MessageBoxButtons.OK)
        Finally
            pubRandomstr = ""
            ' The attachments are closed on their own, as the message's Dispose leaves them open under Mono.
            Email.Attachments.Dispose()
            Email.Dispose()
            SMTP.Dispose()
        End Try


    End Sub

    Sub PutImage(ByVal whichtype As Byte)

        'Bitmap image to hold our text
        Dim bm As Bitmap
        'Graphics panel we will use to "insert" our 
        'text into the bitmap at specified loc
        Dim g As Graphics
        'the Font and location of our text on Bitmap
        Dim f As Font
        Dim p As PointF
        'Background and TextBrush
        Dim backgroundcolor, BrushColor As Color
        'declare font family
        Dim myfont As String
        'size of text
        Dim myfontsize As Integer
        'bitmap height
        Dim BMheight As Integer
        Dim myText As String
        'Number of lines to transfer
        Dim mylines As Integer
        Dim widthbm As Integer

        ' A new suffix for each render gives each receipt image its own file name.
        pubRandomstr = GenerateRandomString(5)

        If whichtype = 0 Then
            myText = GetReceipt()
            ' The receipt's own line count: File40 ends each line with a carriage return.
            PassBackFromFormInteger = Split(myText, vbCr).Length
        ElseIf whichtype = 1 Then
            ' For type 1 the caller supplies the text in PassBackFromFormString and its line count
            ' in PassBackFromFormInteger.
            myText = PassBackFromFormString
        End If


        mylines = PassBackFromFormInteger
        ' The shared count is reset so that a later call cannot reuse it.
        PassBackFromFormInteger = 0

        BrushColor = Color.Black
        backgroundcolor = Color.White
        myfont = "Courier New"
        myfontsize = 10
        ' Each line gets 16 pixels, so 30 lines make a 350×480 bitmap, or 359×480 when sys(116) is
        ' 1. A count of 0 gives height 0, which makes the Bitmap constructor throw outside the
        ' Try.
        BMheight = mylines * 16
        widthbm = 350
        If sys(116) = 1 Then widthbm = 359

        bm = New Bitmap(widthbm, BMheight)

        g = Graphics.FromImage(bm)
        f = New Font(myfont, myfontsize)
        ' Text starts 5 pixels in from the top-left corner on a white background.
        p = New PointF(5, 5)
        Dim BrushA As New SolidBrush(BrushColor)
        Dim BrushB As New SolidBrush(backgroundcolor)
        Try
            g.FillRectangle(BrushB, 0, 0, widthbm, BMheight)
            g.DrawString(myText, f, BrushA, p)
            ' Saved through a managed stream, which maps the backslash path as the attachment's does.
            Using jpg As New IO.FileStream(LocalPath & "\TempData\rcpt" & pubRandomstr & ".jpg", IO.FileMode.Create)
                bm.Save(jpg, Imaging.ImageFormat.Jpeg)
            End Using
            f.Dispose()
            BrushA.Dispose()
            BrushB.Dispose()
            g.Dispose()
            bm.Dispose()
            ' Lets pending window messages run before control returns to the caller.
            Application.DoEvents()
        Catch exc As Exception
            MessageBox.Show(exc.Message & "In Sub Put Image.", "Error", MessageBoxButtons.OK)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Picks iLength characters from a 35-character set that leaves out the letter O. A length of 5
    ''' allows 35^5 = 52,521,875 strings, and a length of 0 or less returns an empty string.
    ''' </summary>
    Function GenerateRandomString(ByRef iLength As Integer) As String
        Dim rdm As New Random()
        Dim allowChrs() As Char = "ABCDEFGHIJKLMNPQRSTUVWXYZ0123456789".ToCharArray()
        Dim sResult As String = ""

        For i As Integer = 0 To iLength - 1
            ' The upper bound of Next is exclusive, so the index runs from 0 to 34.
            sResult += allowChrs(rdm.Next(0, allowChrs.Length))
        Next

        Return sResult

    End Function

End Module
