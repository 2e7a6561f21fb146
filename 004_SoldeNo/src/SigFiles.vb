' Lets the user choose a stored signature file, shows its picture and text, and prints them on the
' receipt printer with a signature line and cardholder agreement. Loading the form fills the list
' from the Sigfiles folder. Choosing an entry unpacks that file into Picture1 and TextBox1.
' printit then prints what those two controls hold, with layout chosen from sys(116). Enter runs
' the print-and-close button, and Escape runs the close button.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports System.IO


Public Class SigFiles
    ''' <summary>
    ''' Load sets this again. ListFiles then adds a trailing backslash through its ByRef parameter,
    ''' so getimagefile can append a bare file name to it.
    ''' </summary>
    Dim File1Path As String = POSPath & "Sigfiles"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Formtemplete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        printit()
        Me.Close()
    End Sub

    Private Sub SigFiles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' 13 is Enter and 27 is Escape. Both are marked handled so the form does nothing further
        ' with the key.
        Dim KeyAsc As Integer = Asc(e.KeyChar)
        Select Case KeyAsc
            Case 13
                e.Handled = True
                Button1_Click(sender, New System.EventArgs())
            Case 27
                e.Handled = True
                Button2_Click(sender, New System.EventArgs())
        End Select
    End Sub

    Private Sub Formtemplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        File1Path = POSPath & "Sigfiles"
        ListFiles(File1Path)
    End Sub

    Private Sub printit()
        ' The system default printer is switched before the sys(127) check, so it stays switched
        ' even when nothing is printed.
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        System.Windows.Forms.Application.DoEvents()

        Dim oPrinter As New VB6.Printer

        If sys(127) = 0 Then
            Exit Sub
        End If

        oPrinter.FontName = "Courier New"

        ' Settings 2 and 3 both use pubAlternateFontSize. Any other value keeps the printer's
        ' default size and weight.
        If sys(116) = 0 Then
            oPrinter.FontSize = 7.4
        End If

        If sys(116) = 1 Then
            oPrinter.FontBold = True
            oPrinter.FontSize = 8.1
        End If

        If sys(116) = 2 Then
            oPrinter.FontBold = True
            oPrinter.FontSize = pubAlternateFontSize
        End If

        If sys(116) = 3 Then
            oPrinter.FontBold = True
            oPrinter.FontSize = pubAlternateFontSize
        End If

        oPrinter.Print("")
        oPrinter.Print(TextBox1.Text)
        oPrinter.Print("Signature:")
        oPrinter.Print("")
        oPrinter.Print("")
        oPrinter.Print("")
        oPrinter.Print("")
        If sys(116) = 1 Then
            oPrinter.Print("")
            oPrinter.Print("")
        End If
        oPrinter.Print("X_________________________________________")
        oPrinter.Print(" ")
        oPrinter.Print("BUYER AGREES TO PAY TOTAL AMOUNT ABOVE")
        oPrinter.Print("ACCORDING TO CARDHOLDER'S AGREEMENT")
        oPrinter.Print("WITH ISSUER")
        oPrinter.Print(" ")

        ' From here to EndDoc, errors are skipped, so a missing picture or a failed paint still
        ' lets the feed lines and EndDoc run.
        On Error Resume Next
        oPrinter.ScaleMode = 3
        If sys(116) = 0 Then
            ' Only settings 0 and 1 print the signature image, at a size scaled for their font.
            ' Other settings print text only.
            oPrinter.PaintPicture(Picture1.Image, 1, 300, 336, 144)
        End If

        If sys(116) = 1 Then
            oPrinter.PaintPicture(Picture1.Image, 1, 400, 570, 245)
        End If

        Dim l As Integer
        ' This prints sys(105) lines in total: blanks, then a final "."; for 3, that is two blanks
        ' then ".". Zero or less prints none.
        For l = 1 To sys(105) - 1
            oPrinter.Print(" ")
        Next l

        If sys(105) > 0 Then
            oPrinter.Print(".")
        End If

        oPrinter.EndDoc()

    End Sub
    Private Sub getimagefile()
        ' The file holds the bitmap bytes, then the text, then a 4-byte Integer giving the
        ' bitmap's length.
        Dim imagefilein As String = File1Path & File1.Text
        Dim filenumber As Integer
        Dim tmpfile As Integer
        Dim datalength As Integer
        Try
            Dim fsbitmap2 As FileStream

            filenumber = FreeFile()
            ' Bring the text file into a byte array 
            FileOpen(filenumber, imagefilein, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
            ' Seek is 1-based, so LOF-3 points at the last four bytes. For a 1000-byte file, it
            ' reads bytes 997–1000.
            Seek(filenumber, LOF(filenumber) - 3)
            FileGet(filenumber, datalength)

            Dim bytedatain(datalength - 1) As Byte
            Seek(filenumber, 1)
            ' Reading from byte 1 fills exactly datalength bytes, which is the whole bitmap.
            FileGet(filenumber, bytedatain)

            ' Create the new bitmap file from the byte array created above
            tmpfile = FreeFile()
            FileOpen(tmpfile, LocalPath & "\sTmpPix.bmp", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
            FilePut(tmpfile, bytedatain)
            FileClose(tmpfile)

            Seek(filenumber, datalength + 1)
            ' For 1000 bytes and datalength 900, the text runs from byte 901 for 1000-900-4 = 96
            ' characters, stopping before the length field.
            TextBox1.Text = InputString(filenumber, CInt(LOF(filenumber) - datalength - 4))
            FileClose(filenumber)
            fsbitmap2 = New FileStream(LocalPath & "\sTmpPix.bmp", FileMode.Open, FileAccess.Read)
            Try
                Using img As Image = Image.FromStream(fsbitmap2)
                    ' Copying into a new Bitmap detaches it from the stream, so the stream can
                    ' close while Picture1 keeps the image.
                    Me.Picture1.Image = New Bitmap(img)
                End Using
            Finally
                fsbitmap2.Close()
            End Try

        Catch ex As Exception
            ' Any failure, such as a too-short file or a bad length, leaves both controls blank.
            Picture1.Image = Nothing
            TextBox1.Text = ""
            FileClose(filenumber)
            FileClose(tmpfile)
        End Try
    End Sub
    Private Sub ListFiles(ByRef strPath As String, Optional ByRef Extention As String = "")
        Dim strTempString As String

        ' Since strPath is ByRef, this also changes the caller's variable.
        If Microsoft.VisualBasic.Right(strPath, 1) <> "\" Then
            strPath = strPath & "\"
        End If

        ' An empty value becomes "*.*", "bmp" becomes "*.bmp", and "*.sig" stays unchanged.
        If Trim(Extention) = "" Then
            Extention = "*.*"
        ElseIf Microsoft.VisualBasic.Left(Extention, 2) <> "*." Then
            Extention = "*." & Extention
        End If

        ' Dir with a pattern starts the listing. Each later call with no arguments returns the
        ' next match, and an empty string ends it.
        strTempString = Dir(strPath + Extention, FileAttribute.Normal)
        While Len(strTempString) <> 0
            File1.Items.Add(strTempString)
            strTempString = Dir()
        End While
    End Sub

    Private Sub File1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1.Click

    End Sub

    Private Sub File1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1.SelectedIndexChanged
        ' Selecting an entry updates the label and loads that file's picture and text right away.
        Me.Label1.Text = Me.File1.Text
        getimagefile()
    End Sub
End Class
