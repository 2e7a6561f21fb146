' At tender time, this code posts each transaction line to the Products table and then prints a
' card signature slip. GetandPutProducts walks the wp* line arrays and picks a return, void or
' sale UPDATE for each line, all run under the shared clssTransaction. CopySignature reads
' key=value fields from Xresultfile.txt and centres the invoice header lines with Midway. It then
' moves the signature bitmap into a numbered file under Sigfiles with the slip text appended,
' writes Tempslip.api and prints through a VB6-style Printer. Any error there other than number 62
' jumps to nosig, which closes the open files.
Imports System.IO
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form


    Sub Print80()

    End Sub
    ''' <summary>
    ''' Returns the 1-based padding that centres thestring in a line y characters wide. For example,
    ''' an 8-character string with y = 40 gives x = 4 and 40 \ 2 - 5 = 15. Strings too wide for the
    ''' line are clamped to 1.
    ''' </summary>
    Function Midway(ByVal thestring As String, ByVal y As Integer) As Integer
        Dim x As Integer
        x = Len(thestring)
        x = x \ 2
        Midway = y \ 2 - (x + 1)
        If Midway < 1 Then Midway = 1
    End Function
    Private Sub GetandPutProducts()
        Dim strsql As String
        Dim thequant As Decimal
        Dim thetotal As Decimal
        Dim i As Integer
        ' The sale date is formatted once, outside the loop, so every line gets the same
        ' DateLastSale value.
        Dim theDateField As String = getLongDateSQLFormat(pubHoldDate)

        For i = 1 To LinesInTrans
            ' The line total is rounded away from zero to pubdecimals places. For example,
            ' quantity 3 at 1.005 gives 3.015, which becomes 3.02 with two decimals.
            thetotal = wpQuantity(i) * wpPrice(i)
            thetotal = Math.Round(thetotal, pubdecimals, MidpointRounding.AwayFromZero)

            ' Stock only moves when sys(54) is 0 and the line is type 0. Otherwise thequant is 0,
            ' so InventoryQuantity stays the same while the quantity and sales counters still
            ' change.
            If sys(54) = 0 And wpType(i) = 0 Then
                thequant = wpQuantity(i)
            Else
                thequant = 0
            End If

            ' A return reverses a sale: stock goes back up and the day, month, year and life
            ' counters go down, but LastTransNumber and DateLastSale are still stamped.
            If pubReturnFlag Then
                strsql = "UPDATE Products SET InventoryQuantity = InventoryQuantity + @InventoryQuantity, DayQty=DayQty - @DayQty, MonthQty=MonthQty - @MonthQty, YearQty=YearQty - @YearQty, LifeQty=LifeQty - @LifeQty, DaySales=DaySales - @DaySales, MonthSales=MonthSales - @MonthSales, YearSales=YearSales - @YearSales, LifeSales=LifeSales - @LifeSales, LastTransNumber = @LastTransNumber, DateLastSale = @DateLastSale WHERE ProductCode = @ProductCode"
            ElseIf pubVoidFlag Then
                ' A void makes the same reversal without stamping the last transaction number or
                ' date.
                strsql = "UPDATE Products SET InventoryQuantity = InventoryQuantity + @InventoryQuantity, DayQty=DayQty - @DayQty, MonthQty=MonthQty - @MonthQty, YearQty=YearQty - @YearQty, LifeQty=LifeQty - @LifeQty, DaySales=DaySales - @DaySales, MonthSales=MonthSales - @MonthSales, YearSales=YearSales - @YearSales, LifeSales=LifeSales - @LifeSales WHERE ProductCode = @ProductCode"

                ' PutPayment is called once for each type 2 line in a voided transaction.
                If wpType(i) = 2 Then
                    PutPayment()
                End If
            Else
                strsql = "UPDATE Products SET InventoryQuantity = InventoryQuantity - @InventoryQuantity, DayQty=DayQty + @DayQty, MonthQty=MonthQty + @MonthQty, YearQty=YearQty + @YearQty, LifeQty=LifeQty + @LifeQty, DaySales=DaySales + @DaySales, MonthSales=MonthSales + @MonthSales, YearSales=YearSales + @YearSales, LifeSales=LifeSales + @LifeSales, LastTransNumber = @LastTransNumber, DateLastSale = @DateLastSale WHERE ProductCode = @ProductCode"
            End If
            Try
                ' Each line gets its own command, bound to clssTransaction below. After a failure
                ' the loop still runs the later lines, and clssRollitBack stays at 1.
                clssCmd = New SQLiteCommand(strsql, clssconn)
                clssCmd.Parameters.AddWithValue("@InventoryQuantity", thequant)
                clssCmd.Parameters.AddWithValue("@DayQty", wpQuantity(i))
                clssCmd.Parameters.AddWithValue("@MonthQty", wpQuantity(i))
                clssCmd.Parameters.AddWithValue("@YearQty", wpQuantity(i))
                clssCmd.Parameters.AddWithValue("@LifeQty", wpQuantity(i))
                clssCmd.Parameters.AddWithValue("@DaySales", thetotal)
                clssCmd.Parameters.AddWithValue("@MonthSales", thetotal)
                clssCmd.Parameters.AddWithValue("@YearSales", thetotal)
                clssCmd.Parameters.AddWithValue("@LifeSales", thetotal)
                clssCmd.Parameters.AddWithValue("@LastTransNumber", pubTNumInteger)
                clssCmd.Parameters.AddWithValue("@DateLastSale", theDateField)
                ' A product code that matches no row updates nothing and raises no error.
                clssCmd.Parameters.AddWithValue("@ProductCode", wpProductNum(i))
                clssCmd.Transaction = clssTransaction
                clssCmd.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message & " -- In GetAndPutProducts", "BriraRo Error Message")
                clssRollitBack = 1
            Finally
                If clssCmd IsNot Nothing Then clssCmd.Dispose()
            End Try
        Next

    End Sub

    Private Sub CopySignature()
        ' The receipt printer is made the system default before the Printer object prints.
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
        Application.DoEvents()
        Dim thelength As Integer, x As Integer
        Dim thiscardholder As String = "", tempstr As String = ""
        Dim slipstring As String = "", filetocopy As String, extension As String, theapprovalcode As String = ""
        Dim afterstring As String = "", theaccount As String = ""
        Dim theamount As String = "", thetransid As String = ""
        Dim x2 As Integer
        Dim chargeprint(3) As String
        Dim z As Integer, po As Integer
        Dim thespacer As Integer
        Dim printslip As Integer, thex10 As Integer
        Dim p As Printer = New Printer
        Dim tforeach As Integer
        Dim thePath As String = ""
        Dim FileStrm As FileStream = Nothing
        thePath = POSPath
        ' Reading past the end of the result file raises error 62. The nosig handler resumes after
        ' that error, so a file with fewer than 12 fields still works.
        On Error GoTo nosig
        Picture3.Image = Nothing
        printslip = 0
        z = FreeFile()
        FileOpen(z, POSPath & "Xresultfile.txt", OpenMode.Input)
        For x2 = 1 To 12
            Input(z, tempstr)
            On Error GoTo nosig
            ' Uppercasing makes key matching case-insensitive, and it also uppercases the values
            ' printed on the slip.
            tempstr = UCase(tempstr)
            If Strings.Left(tempstr, 13) = "APPROVALCODE=" Then
                thelength = Len(tempstr)
                ' Dropping the 13-character key leaves the value. For example, "APPROVALCODE=
                ' 12AB" gives "12AB" after Trim.
                theapprovalcode = Strings.Right(tempstr, thelength - 13)
                theapprovalcode = Trim(theapprovalcode)
            ElseIf Strings.Left(tempstr, 8) = "ACCOUNT=" Then
                thelength = Len(tempstr)
                theaccount = Strings.Right(tempstr, thelength - 8)
                theaccount = Trim(theaccount)
            ElseIf Strings.Left(tempstr, 12) = "ACCOUNTTYPE=" Then
                thelength = Len(tempstr)
                thiscardholder = Strings.Right(tempstr, thelength - 12)
                thiscardholder = Trim(thiscardholder)
            ElseIf Strings.Left(tempstr, 15) = "APPROVEDAMOUNT=" Then
                thelength = Len(tempstr)
                theamount = Strings.Right(tempstr, thelength - 15)
                theamount = Trim(theamount)
            ElseIf Strings.Left(tempstr, 16) = "XCTRANSACTIONID=" Then
                thelength = Len(tempstr)
                thetransid = Strings.Right(tempstr, thelength - 16)
                thetransid = Trim(thetransid)
            ElseIf Strings.Left(tempstr, 8) = "BALANCE=" Then
                thelength = Len(tempstr)
                afterstring = Strings.Right(tempstr, thelength - 8)
                afterstring = Trim(afterstring)
                ' The balance line is only added to the slip when a BALANCE= field was read;
                ' otherwise afterstring stays empty.
                afterstring = "      Account Balance: " & afterstring & vbCrLf
            End If
        Next
        FileClose(z)
        ' Each header slot starts as a single space, so an empty invoice line still prints a blank
        ' row.
        For x2 = 0 To 3
            chargeprint(x2) = " "
        Next
        ' Print mode 1 centres the header in 42 columns; every other mode uses 40.
        If sys(116) = 1 Then
            thespacer = 42
        Else
            thespacer = 40
        End If
        If wpinvoice(0) <> "" Then
            tforeach = Midway(wpinvoice(0), thespacer)
            chargeprint(0) = Space(tforeach) & wpinvoice(0)
        End If
        If wpinvoice(1) <> "" Then
            tforeach = Midway(wpinvoice(1), thespacer)
            chargeprint(1) = Space(tforeach) & wpinvoice(1)
        End If
        If wpinvoice(2) <> "" Then
            tforeach = Midway(wpinvoice(2), thespacer)
            chargeprint(2) = Space(tforeach) & wpinvoice(2)
        End If
        If wpinvoice(3) <> "" Then
            tforeach = Midway(wpinvoice(3), thespacer)
            chargeprint(3) = Space(tforeach) & wpinvoice(3)
        End If
        slipstring = ""
        slipstring = chargeprint(0) & vbCrLf & chargeprint(1) & vbCrLf & chargeprint(2) & vbCrLf & chargeprint(3) & vbCrLf & " " & vbCrLf
        ' The date is the current system date from DateString, while the time comes from
        ' pubHoldTime.
        slipstring = slipstring & "  DATE: " & DateString & vbCrLf & "  TIME: " & VB6.Format(pubHoldTime, "medium time") & vbCrLf & " " & vbCrLf
        slipstring = slipstring & "Transaction Type: Purchase" & vbCrLf & "Approval Code: " & theapprovalcode & vbCrLf & "Receipt No. " & TNumString & vbCrLf
        slipstring = slipstring & "Account No. " & theaccount & vbCrLf & "Transaction ID: " & thetransid & vbCrLf
        slipstring = slipstring & "Card Issuer: " & thiscardholder & vbCrLf & "      Amount: " & theamount & vbCrLf & afterstring
        slipstring = slipstring & " " & vbCrLf
        '******************************************************************************************************
        'open the result file
        On Error GoTo nosig
        ' A second pass reopens the result file from the start and looks for SIGNATURE= among the
        ' first 9 fields. Resume Next covers missing fields until a match switches the handler
        ' back to nosig.
        z = FreeFile()
        FileOpen(z, POSPath & "Xresultfile.txt", OpenMode.Input)
        On Error Resume Next
        For x2 = 1 To 9
            Input(z, tempstr)
            tempstr = UCase(tempstr)
            If Strings.Left(tempstr, 10) = "SIGNATURE=" Then
                On Error GoTo nosig
                thelength = Len(tempstr)
                filetocopy = Strings.Right(tempstr, thelength - 10)
                filetocopy = Trim(filetocopy)
                ' The signature is first copied to the fixed name SIGNATURE.BMP, which is later
                ' renamed to the per-transaction file.
                FileCopy(filetocopy, thePath & "Sigfiles\SIGNATURE.BMP")
                Application.DoEvents()
                ' The loop takes the first extension from GetExtension(1..999) whose T<TNumString>
                ' file does not exist yet; if none is free, ".001" is used.
                For po = 1 To 999
                    extension = GetExtension(po)
                    'done find the next file to copy into
                    If Dir(thePath & "Sigfiles\T" & TNumString & extension, FileAttribute.Normal) = "" Then
                        GoTo nofile1
                    End If
                Next
                extension = ".001"
                '******************************************
nofile1:
                ' The bitmap is copied into a new Bitmap and the stream is closed, so the file is
                ' not held open when it is renamed below.
                FileStrm = New FileStream(thePath & "Sigfiles\SIGNATURE.BMP", FileMode.Open, FileAccess.Read)

                Dim srcImg As System.Drawing.Image = System.Drawing.Image.FromStream(FileStrm)
                Picture3.Image = New System.Drawing.Bitmap(srcImg)
                srcImg.Dispose()

                FileStrm.Close()

                Rename(thePath & "Sigfiles\SIGNATURE.BMP", thePath & "Sigfiles\T" & TNumString & extension)
                Application.DoEvents()
                ' The source signature file named in the result file is deleted once its copy
                ' exists.
                Kill(filetocopy)
                Application.DoEvents()
                '########################################################################################
                '#####  open the file we are writing to and seek to the end
                '########################################################################################
                x = FreeFile()
                Dim theoffset As Integer
                ' In Binary mode the slip text is written after the bitmap bytes, and then the
                ' bitmap's original length (theoffset) is written as an Integer at the end. That
                ' lets a reader split the image from the text.
                FileOpen(x, thePath & "Sigfiles\T" & TNumString & extension, OpenMode.Binary)
                theoffset = LOF(x)
                Seek(x, theoffset + 1)
                FilePut(x, slipstring)
                Seek(x, LOF(x))
                FilePut(x, theoffset, LOF(x) + 1)
                FileClose(x)
                ' The jump skips the remaining fields. If no SIGNATURE= field is found, the loop
                ' falls through to the same point with Picture3 left empty.
                GoTo gohere
                '########################################################################################
            End If
        Next
gohere:
        FileClose(z)
        Application.DoEvents()
        ' The font follows print mode sys(116); modes 2 and 3 both use pubAlternateFontSize.
        p.FontName = "Courier New"
        If sys(116) = 0 Then
            p.FontSize = 7.4
        ElseIf sys(116) = 1 Then
            p.FontBold = True
            p.FontSize = 8.1
        ElseIf sys(116) = 2 Then
            p.FontBold = True
            p.FontSize = pubAlternateFontSize
        ElseIf sys(116) = 3 Then
            p.FontBold = True
            p.FontSize = pubAlternateFontSize
        End If
        z = FreeFile()
        ' Tempslip.api gets a plain-text copy of the slip with a fixed three blank lines for the
        ' signature.
        FileOpen(z, POSPath & "Tempslip.api", OpenMode.Output)

        PrintLine(z, " ")
        PrintLine(z, slipstring)
        PrintLine(z, "Signature:")
        PrintLine(z, " ")
        PrintLine(z, " ")
        PrintLine(z, " ")
        PrintLine(z, "X_________________________________________")
        PrintLine(z, " ")
        PrintLine(z, "BUYER AGREES TO PAY TOTAL AMOUNT ABOVE")
        PrintLine(z, "ACCORDING TO CARDHOLDER'S AGREEMENT")
        PrintLine(z, "WITH ISSUER")
        PrintLine(z, " ")

        FileClose(z)
        Application.DoEvents()
' This label is the re-entry point when the user asks for another copy of the slip.
pc:
        '###########################################################################################
        If sys(116) = 0 Then
            tforeach = 5
        ElseIf sys(116) = 1 Then
            tforeach = 7
        End If
        p.Print("")

        p.Print(slipstring)
        p.Print("Signature:")
        For thex10 = 1 To tforeach
            p.Print("")
        Next
        p.Print("X_________________________________________")
        p.Print("")
        p.Print("BUYER AGREES TO PAY TOTAL AMOUNT ABOVE")
        p.Print("ACCORDING TO CARDHOLDER'S AGREEMENT")
        p.Print("WITH ISSUER")
        p.Print(" ")
        'close the other printed and end the document with no margins set
        p.ScaleMode = 3
        If sys(116) = 0 Then
            p.PaintPicture(Picture3.Image, 1.0!, 300.0!, 336.0!, 144.0!)
        ElseIf sys(116) = 1 Then
            p.PaintPicture(Picture3.Image, 1.0!, 400.0!, 570.0!, 245.0!)
        End If
        ' sys(105) adds feed lines. For example, a value of 3 prints two blank lines and then ".",
        ' so the printer advances past them.
        For thespacer = 1 To sys(105) - 1  'accomadate the other printer for spacing
            p.Print(" ")
        Next
        If sys(105) > 0 Then
            p.Print(".")
        End If
        p.EndDoc()
        Application.DoEvents()
        ' An extra copy is offered at most once, because printslip becomes 1. It is only offered
        ' when sys(17) is above 1 and the print mode is 0.
        If sys(17) > 1 And printslip = 0 Then
            printslip = 1
            If sys(116) = 0 Then
                Dim rtrns As DialogResult
                rtrns = MessageBox.Show("Print Another Charge Slip?", "Mutiple Charge Slips", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If rtrns = DialogResult.OK Then
                    GoTo pc
                End If
            End If
        End If
        Exit Sub
        '###########################################################################################
nosig:
        ' Any error other than 62 closes the files and leaves, so no slip is printed.
        If Err.Number = 62 Then
            Resume Next
        End If
        On Error Resume Next
        FileClose(z)
        FileClose(x)
        If FileStrm IsNot Nothing Then FileStrm.Close()
    End Sub


End Class
