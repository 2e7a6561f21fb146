Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one receipt or quote on the receipt printer, and may print a second copy. Printer
    ''' error 70 is retried from Error1; other errors end at Error2.
    ''' </summary>
    Sub print40()
        Dim fp, fl, fc, fs As String
        Dim cc As Short
        Dim x1, x, l, li As Integer
        Dim loopmax As Integer
        Dim filechk As String
        Dim PrevCharge, lp As Short
        Dim ttlprice As Decimal
        Dim L33, idx As Integer
        Dim qf As New VB6.FixedLengthString(9)
        Dim pf As New VB6.FixedLengthString(9)
        Dim af As VB6.FixedLengthString
        Dim tt, kk, fq, FullName, DimArray1, TLine, PolicyPath As String
        Dim ttf As New VB6.FixedLengthString(9)
        Dim CountF As Integer
        Dim mx As New VB6.FixedLengthString(9)
        Dim aa, tp, tp1, zz, l1, y, p, ll, TaxXFlag As Integer
        Dim objectImage As Bitmap = Nothing
        Dim sr As IO.StreamReader = Nothing

        af = New VB6.FixedLengthString(10)

        loopmax = 0
        ' A quote is stamped with the current date and time and needs only sys(127). A sale also
        ' needs sys(126) and must not be going by email.
        If pubTellitIsAQuote = 1 Then
            pubHoldDate = Now
            pubHoldTime = Now
            If sys(127) = 0 Then
                Exit Sub
            End If
        Else
            If sys(126) = 0 Or sys(127) = 0 Or pubEmailInstead = 1 Then 'If it is not customer copy then don't print if printcustcopy = 0
                Exit Sub
            End If
        End If

        ' TaxXFlag keeps its default of 0 unless sys(113) is 1, so the exemption number prints
        ' only when that option is on and a number is present.
        If sys(113) = 1 Then
            If (pubTaxExemptFlag <> 0 Or pubTotalTaxexempt1 <> 0 Or pubTotalTaxexempt2 <> 0 Or pubTotalTaxexempt3 <> 0) And Trim(pubTaxXNum) <> "" Then
                TaxXFlag = 1
            Else
                TaxXFlag = 0
            End If
        End If

        ' Pixel x-offset for the logo. For example, sys(130) = 10 places the bitmap 40 pixels from
        ' the left.
        l = 4 * sys(130) 'This allows print to be centered at different widths

        On Error GoTo Error1
        ' p1 is created after this line, so it prints on the receipt printer that is now the
        ' default.
        SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter) ' This sets the defualt printer to the configured in the form to ensure it goes to the right one.
        Application.DoEvents()

        Dim p1 As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
        p1.FontName = "Courier New"

        ' cc is 1 only in compressed mode. It moves every amount column one position right.
        cc = 0
        If sys(116) = 0 Then
            p1.FontSize = 7.4
        ElseIf sys(116) = 1 Then
            cc = 1
            p1.FontBold = True
            p1.FontSize = 8.1
        ElseIf sys(116) = 2 Then
            p1.FontBold = True
            p1.FontSize = pubAlternateFontSize ' conversion to single not needed
        ElseIf sys(116) = 3 Then
            p1.FontBold = True
            p1.FontSize = pubAlternateFontSize
        End If

        ' Big font mode always uses item layout 6 and ignores sys(104).
        If sys(116) = 3 Then
            x1 = 6
        Else
            x1 = sys(104) 'SYS104 is the Item Display Mode
        End If
        fp = QuantityFix()
        ll = 0
        Dim csize As String
        csize = ""
        fs = " "
        ' fl has one more digit place than fc. fl goes into the 10-wide total fields and fc into
        ' the 9-wide item fields. sys(140) = 3 switches both to three decimals.
        If sys(5) = 0 Then
            If pubCurrency = "Rs" Or pubCurrency = "RS" Then
                fl = "₨######0.00"
                fc = "₨#####0.00"
            ElseIf sys(140) = 3 Then
                fl = pubCurrency & "#####0.000"
                fc = pubCurrency & "####0.000"
            Else
                fl = pubCurrency & "######0.00"
                fc = pubCurrency & "#####0.00"
            End If
        Else
            If sys(140) = 3 Then
                fl = "#####0.000"
                fc = "####0.000"
            Else
                fl = "######0.00"
                fc = "#####0.00"
            End If
        End If
' The extra copy pass restarts here. The fonts and formats set above are kept.
Start1:
        p = 0
        On Error Resume Next
        If bitCheck(128, 1) Then

            Dim insertPicturePath As String = LocalPath & "\poslogo.bmp"

            objectImage = New Bitmap(insertPicturePath) ' A bitmap is loaded from disk.

            p1.ScaleMode = 3 ' pixels and location of print object set.
            p1.PaintPicture(objectImage, l, 0)

            'This loop provides a space after the logo for different types of printers
            For L33 = 1 To sys(129)
                p1.Print(" ")
            Next

        End If
        On Error GoTo Error1

        ' THIS LOOP PRINTS 4 LINES ON Thanks For Your Patronage type promo 
        If sys(116) = 1 Then 'Compressed
            aa = 42
        ElseIf sys(116) = 3 Then 'Big Font Mode
            aa = 30 'Enlarged first promo lines that fit Big Font 
        Else
            aa = 40
        End If
        Dim cntr As Integer
        For cntr = 0 To 3
            If wpinvoice(cntr) <> "" Then
                p1.Print(TAB(Midway(wpinvoice(cntr), aa)), wpinvoice(cntr))
            End If
        Next

        p1.Print(fs)

        If pubTrainMode = "T" Then
            p1.Print(TAB(10), "** Training Mode **")
            p1.Print(TAB(10), "** Training Mode **")
            p1.Print(fs)
        End If
        If Not pubReturnFlag = 0 Then ' Print RETURN Line if ticket is Return
            p1.Print(TAB(Midway((pubRcptWords(8)), aa)), pubRcptWords(8))
            p1.Print(fs)
        End If
        If pubTellitIsAQuote <> 0 Then
            p1.Print(TAB((Midway(pubOrderWords(0), aa))), pubOrderWords(0))
            p1.Print(fs)
        End If
        If sys(116) = 3 Then 'Big Font Mode
            aa = 1
        Else
            aa = 5
        End If
        If sys(101) <> 0 And pubCustIDed = 1 Then
            tt = City & ", " & custState & "  " & ZIP
            tt = Trim(tt)
            FullName = Trim(cFirstName) & " " & Trim(cLastName)
            FullName = Trim(FullName)
            p1.Print(TAB(aa), FullName)
            If Add1 <> "" Then
                p1.Print(TAB(aa), Add1)
            End If
            If Add2 <> "" Then
                p1.Print(TAB(aa), Add2)
            End If
            ' With no city, state or ZIP, "" & ", " & "" & "  " & "" trims to ",". That case
            ' prints nothing.
            If tt <> "," Then
                p1.Print(TAB(aa), tt)
            End If

            If sys(108) <> 0 Then
                p1.Print(TAB(aa), CustCode)
            End If
            If sys(109) <> 0 And Phone <> "" Then
                p1.Print(TAB(aa), Phone)
            End If
        End If

        If TaxXFlag = 1 Then
            'Print Cert number only if it is configured
            p1.Print(TAB(aa), pubRcptWords(7) & pubTaxXNum)
        End If

        p1.Print(fs)


        ' kk holds the employee suffix here. If the name is blank, "  ()" trims to "()" and is
        ' dropped.
        kk = " "
        If pubTellitIsAQuote = 0 Then
            If sys(102) <> 0 Then
                kk = "  (" & EmployeeName & ")"
            End If
            If Trim(kk) = "()" Then
                kk = ""
            End If
            p1.Print("   " & "#" & TNumString & kk)
        End If
        If sys(116) = 3 Then
            filechk = "medium date" 'big font
        Else
            filechk = "long date"
        End If
        p1.Print("   " & pubRcptWords(0) & Chr(32) & VB6.Format(pubHoldDate, filechk))
        p1.Print("   " & pubRcptWords(1) & Chr(32) & VB6.Format(pubHoldTime, "medium time"))
        p1.Print(fs)

        For x = 1 To LinesInTrans
            kk = ""

            ' The tax column shows N for tax code 0, E for code 8 and T for any other code.
            If sys(103) = 1 Then
                If wpSTax(x) = 0 Then
                    kk = "N" 'Flag to signify tax free items
                ElseIf wpSTax(x) = 8 Then
                    kk = "E" 'Economy item denotes Quebec QST tax
                Else
                    kk = "T"
                End If
            End If
            ' Whole quantities print as integers unless sys(11) is set. For example, 3 prints as
            ' "3", while 2.5 uses the QuantityFix format.
            If InStr(wpQuantity(x).ToString(System.Globalization.CultureInfo.InvariantCulture), ".") = 0 And sys(11) = 0 Then
                fq = "########0"
            Else
                fq = fp
            End If
            qf.Value = RSet(VB6.Format(wpQuantity(x), fq), Len(qf.Value))
            pf.Value = RSet(VB6.Format(wpPrice(x), fc), Len(pf.Value))
            ' Line totals are rounded only for printing. For example, 1.125 × 1 at 2 decimals
            ' prints 1.13. The totals below come from pubSubTotal, not from these values.
            ttlprice = wpPrice(x) * wpQuantity(x)
            ttlprice = Math.Round(ttlprice, pubdecimals, MidpointRounding.AwayFromZero)
            ttf.Value = RSet(VB6.Format(ttlprice, fc), Len(ttf.Value))

            Select Case x1
                Case 0, 1 'Small and Descriptions
                    'Now print one of various formats
                    If x1 = 0 Then
                        tt = wpDes(x)
                    Else
                        tt = wpProductNum(x)
                    End If

                    ' Here aa chooses the layout. 1 prints the name line and then a quantity @
                    ' price line; 0 prints a single line with the total. A single line is used
                    ' when sys(110) is 1 and the quantity is exactly 1, or when sys(110) is
                    ' anything other than 0 or 1.
                    If sys(110) = 0 Then
                        aa = 1
                    ElseIf wpQuantity(x) <> 1 And sys(110) = 1 Then
                        aa = 1
                    Else
                        aa = 0
                    End If
                    If aa = 0 Then
                        p1.Print(TAB(1), tt, TAB(28), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                    Else
                        p1.Print(tt)
                    End If
                    If wpDes2(x) <> "" And x1 = 0 Then
                        p1.Print(wpDes2(x))
                    End If
                    If aa = 1 Then
                        p1.Print(TAB(1), qf.Value, TAB(11), wpUnit(x), TAB(14), "@", TAB(15), pf.Value, TAB(28), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                    End If
                Case 2 'Large 2
                    p1.Print(wpDes(x) & Chr(32) & Strings.Left(wpProductNum(x), 13))
                    p1.Print(TAB(1), qf.Value, TAB(11), wpUnit(x), TAB(14), "@", TAB(15), pf.Value, TAB(26), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                Case 3 ' B Font Product Desc
                    p1.Print(TAB(1), wpDes(x), TAB(28), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                Case 4 ' B Font Sku Number
                    p1.Print(TAB(1), wpProductNum(x), TAB(28), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                Case 5 ' B Font Neither Desc nor Prod Number
                    p1.Print(TAB(28), kk, TAB(CType((32 + (cc)), Int16)), ttf.Value)
                Case 6 ' Big Font, extended price descr
                    ' first line of big font item description
                    p1.Print(wpDes(x))
                    If Trim(wpUnit(x)) <> "" Then
                        wpUnit(x) = " " & wpUnit(x)
                    End If
                    tt = " " & wpQuantity(x) & wpUnit(x) & " @ " & VB6.Format(wpPrice(x), fc) & Chr(32) & kk
                    'second line of big font item description

                    li = Len(tt)
                    p1.Print(TAB(1), tt, TAB(19), ttf.Value)
                    wpUnit(x) = Trim(wpUnit(x))

            End Select

            'Second line always shows serial Number
            If wpSerialNum(x) <> "" And Strings.Left(wpSerialNum(x), 4) <> "Unre" Then
                p1.Print(" " & "SN: " & wpSerialNum(x))
            End If
            ' The list price prints only when the sale price is below it.
            If (sys(117) = 1) And (wpPrice(x) < wpOriginalPrice(x)) Then ' Then print list price (original) if flag on and list price is different than the sale price
                If sys(140) = 3 Then
                    DimArray1 = "#.000"
                Else
                    DimArray1 = "#.00"
                End If
                filechk = VB6.Format(wpOriginalPrice(x), DimArray1) & ")"
                If sys(5) = 0 Then 'If We are printing dollar signs
                    If pubCurrency = "Rs" Or pubCurrency = "RS" Then 'and if so put a rupee sign in front of the list price
                        filechk = "₨" & filechk
                    Else
                        filechk = pubCurrency & filechk
                    End If
                End If
                If sys(111) = 0 And sys(116) <> 3 Then ' Normal Font Only
                    p1.Print(TAB(CType(2, Int16)), "(Reduced From List Price of: " & filechk)
                ElseIf sys(111) = 0 And sys(116) = 3 Then ' Big Font Only
                    p1.Print(TAB(CType(2, Int16)), "(Reduced From: " & filechk)
                Else
                    kk = "(" & pubRcptWords(10) & " " & filechk
                    PrevCharge = CType(Len(kk), Int16)
                    ' Centres on column 14. A 20-character text gives 14 − 10 = 4. The value is
                    ' clamped to at least column 1.
                    PrevCharge = CType((14 - PrevCharge / 2), Int16) ' Print the discount from list centered imn the printline
                    If PrevCharge < 1 Then
                        PrevCharge = 1
                    End If
                    p1.Print(TAB(CType(PrevCharge, Int16)), kk)
                End If
            End If
        Next
        p1.Print(fs)


        If pubTrainMode = "T" Then
            p1.Print(TAB(10), "** Training Mode **")
            p1.Print(TAB(10), "** Training Mode **")
            p1.Print(fs)
        End If
        ' Labels end at column tp. Amounts start at tp + cc, or tp1 + cc for tenders.
        If sys(116) = 3 Then 'Big Font Mode
            tp = 18
            tp1 = 19
        Else
            tp = 31 'places the Amount at 32 Characters
            tp1 = 32
        End If
        ' This writes into sys. Tax lines are suppressed only when sys(85) is 2 and sys(86) is
        ' nonzero.
        If sys(85) <> 2 Then
            sys(86) = 0
        End If
        If sys(86) = 0 Then

            ' The subtotal prints only when at least one tax is on.
            If (pubTax1OnOff + pubTax2OnOff + pubTax3OnOff) <> 0 Then
                af.Value = RSet(VB6.Format(pubSubTotal, fl), Len(af.Value))


                'the subtotal is aligned with the amount, so it is printed with the position of tp
                lp = Len(pubRcptWords(2))
                p1.Print(TAB(CType(tp - lp, Int16)), pubRcptWords(2), TAB(CType(tp + (cc), Int16)), af.Value)
            End If
            If pubTax1OnOff <> 0 Then
                ' Upper-cases the stored tax name itself, not only the printed copy.
                pubTax1Long = VB6.Format(pubTax1Long, ">")
                ' Right-aligns the label to tp. For example, "GST" with tp = 31 starts at column
                ' 28.
                lp = tp - pubTax1Long.Length
                af.Value = RSet(VB6.Format(pubTotalTax1, fl), Len(af.Value))

                'Each tax amount is aligned to the amount
                p1.Print(TAB(CType(lp, Int16)), pubTax1Long & Space(CType(cc, Int16)) & af.Value)
            End If

            If pubTax2OnOff <> 0 Then
                pubTax2Long = VB6.Format(pubTax2Long, ">")
                lp = tp - pubTax2Long.Length
                af.Value = RSet(VB6.Format(pubTotalTax2, fl), Len(af.Value))

                p1.Print(TAB(CType(lp, Int16)), pubTax2Long & Space(CType(cc, Int16)) & af.Value)
            End If
            If pubTax3OnOff <> 0 Then
                pubTax3Long = VB6.Format(pubTax3Long, ">")
                lp = tp - pubTax3Long.Length
                af.Value = RSet(VB6.Format(pubTotalTax3, fl), Len(af.Value))

                p1.Print(TAB(CType(lp, Int16)), pubTax3Long & Space(CType(cc, Int16)) & af.Value)
            End If
        End If
        p1.Print(fs)
        ' The net total is always subtotal plus all tax, even when the tax lines are hidden.
        ttlprice = pubSubTotal + pubTotalAllTax
        af.Value = RSet(VB6.Format(ttlprice, fl), Len(af.Value))

        lp = Len(pubRcptWords(3))
        'NET Line is Aligned with the amount
        p1.Print(TAB(tp - lp), pubRcptWords(3), TAB(tp + (cc)), af.Value)
        p1.Print(fs)

        ' A quote ends after the total. It has no tenders, change, policy text, barcode or extra
        ' copy.
        If pubTellitIsAQuote <> 0 Then
            'Print Quote Lines here
            If sys(116) = 1 Then 'Compressed
                aa = 42
            ElseIf sys(116) = 3 Then 'Big Font Mode
                aa = 30
            Else
                aa = 40
            End If
            If Trim(pubOrderWords(1)) <> "" Then
                lp = Midway(pubOrderWords(1), aa)
                p1.Print(TAB(lp), pubOrderWords(1))
            End If
            If Trim(pubOrderWords(2)) <> "" Then
                lp = Midway(pubOrderWords(2), aa)
                p1.Print(TAB(lp), pubOrderWords(2))
            End If
            If Trim(pubOrderWords(3)) <> "" Then
                lp = Midway(pubOrderWords(3), aa) 'Add the third promotional line, if it is not nothing
                p1.Print(TAB(lp), pubOrderWords(3))
            End If
            p1.Print(fs)
            'Wait 2 Line Feeds
            For l1 = 1 To sys(105) - 1
                p1.Print(" ")
            Next
            If sys(105) > 0 Then
                p1.Print(".")
            End If
            p1.EndDoc() ' wait until line feeds done until this statement moves to the printer.
            If objectImage IsNot Nothing Then objectImage.Dispose()
            objectImage = Nothing
            Application.DoEvents()

            Exit Sub
        End If

        'BANK CARD LINE PRINTS HERE.
        Dim ShowLines As Integer
        ShowLines = 0
        ' Tender slots 0 to 12. Only slots with a positive amount print.
        For x = 0 To 12
            If wptend(x) > 0 Then
                ' With sys(111) = 1, slots 0, 1, 2, 7 and 8 use receipt words 11, 12, 15, 13 and
                ' 14. Every other slot uses its own wpwptend label.
                If sys(111) = 1 And (x = 0 Or x = 1 Or x = 2 Or x = 7 Or x = 8) Then
                    If x = 7 Then
                        zz = 13 'Catch Card
                    ElseIf x = 8 Then
                        zz = 14 'Credit CArd
                    ElseIf x = 2 Then
                        zz = 15 'Check
                    ElseIf x = 0 Then
                        zz = 11 'Cash
                    ElseIf x = 1 Then
                        zz = 12 'Coin

                    End If
                    filechk = pubRcptWords(zz)
                    lp = tp - filechk.Length 'Lines up entire descriptor to the left
                    ttf.Value = RSet(VB6.Format(wptend(x), fl), Len(ttf.Value))
                    p1.Print(TAB(1), wpcomment(x), TAB(lp), filechk, TAB(CType(tp1 + (cc), Int16)), ttf.Value)
                    ShowLines = ShowLines + 1
                Else
                    lp = tp - wpwptend(x).Length
                    ttf.Value = RSet(VB6.Format(wptend(x), fl), Len(ttf.Value))
                    p1.Print(TAB(1), wpcomment(x), TAB(lp), wpwptend(x), TAB(CType(tp1 + (cc), Int16)), ttf.Value)
                    ShowLines = ShowLines + 1
                End If
            End If
        Next
        ttf.Value = RSet(VB6.Format(pubTendered, fl), Len(ttf.Value))
        ' On a return, the tendered amount always prints under word 4. Otherwise it prints only
        ' when more than one tender line was shown.
        If pubReturnFlag <> 0 Then
            lp = Len(pubRcptWords(4))
            'Tendered Chng line is lined up with the refunded words..
            p1.Print(TAB(tp - lp), pubRcptWords(4), TAB(tp1 + (cc)), ttf.Value) ' cc Adds the compressed print if it is being used
        ElseIf ShowLines > 1 Then
            lp = Len(pubRcptWords(5))
            'Tendered Chng line is lined up with the change words..
            p1.Print(TAB(tp - lp), pubRcptWords(5), TAB(tp1 + (cc)), ttf.Value) ' cc Adds the compressed print if it is being used
        End If

        If pubReturnFlag = 0 Then
            ttf.Value = RSet(VB6.Format(pubChange, fl), Len(ttf.Value))
            lp = Len(pubRcptWords(6))
            'Tendered Chng line is lined up with the change words..
            p1.Print(TAB(tp - lp), pubRcptWords(6), TAB(tp1 + (cc)), ttf.Value) ' cc Adds the compressed print if it is being used
        End If

        'Print the count of different items on the ticket
        If sys(114) = 1 Then
            'Line 1
            tt = "(" & pubRcptWords(9) & "  " & pubItemCount.ToString & ")" 'Words, Number of Items so far

            lp = Len(tt) ' Lines up the word and count of Items on the ticket.
            If sys(116) = 3 Then
                ' Centres the item count. For example, "(Items  5)" is 10 characters, so it starts
                ' at 19 − 5 = 14 (13 − 5 = 8 in big font).
                lp = 13 - lp / 2
            Else
                lp = 19 - lp / 2
            End If
            If lp < 1 Then
                lp = 1
            End If
            p1.Print(fs)  'We expect 1 line abive the words, this provides it
            p1.Print(TAB(lp), tt)

        End If
        ' Adds one blank line before the receipt lines only if at least one of them has text.
        For y = 0 To 3
            If pubRcptLines(y) <> "" Then
                p1.Print(fs)

                Exit For
            End If
        Next
        'Modifications mad here to not print the blank line if the line is blank

        For y = 0 To 3
            If pubRcptLines(y) <> "" Then
                p1.Print(pubRcptLines(y))
            End If
        Next
        ' Policy text prints only when sys(115) is between 1 and 26 and policy.txt exists.
        If sys(115) > 0 And sys(115) < 27 Then
            PolicyPath = POSPath & "policy.txt"
            p1.Print(fs)
            If System.IO.File.Exists(PolicyPath) = True Then
                sr = New IO.StreamReader(PolicyPath)
                TLine = ""
                TLine = sr.ReadLine

                ' Every line is cut to 40 characters, or 27 in big font.
                Do While TLine IsNot Nothing
                    If Len(TLine) > 40 And sys(116) <> 3 Then
                        TLine = Strings.Left(TLine, 40)
                    ElseIf Len(TLine) > 27 And sys(116) = 3 Then
                        TLine = Strings.Left(TLine, 27)
                    End If
                    p1.Print(TLine)
                    TLine = sr.ReadLine
                Loop
                sr.Close()
            End If
        End If
        If (wpinvoice(4) <> "") Or (wpinvoice(5) <> "") Then
            p1.Print(fs)
        End If
        If sys(116) = 1 Then 'Compressed
            aa = 42
        ElseIf sys(116) = 3 Then 'Big Font Mode
            aa = 30
        Else
            aa = 40
        End If
        If wpinvoice(4) <> "" Then
            lp = Midway(wpinvoice(4), aa)
            p1.Print(TAB(lp), wpinvoice(4))
        End If

        If wpinvoice(5) <> "" Then
            lp = Midway(wpinvoice(5), aa)
            p1.Print(TAB(lp), wpinvoice(5))
        End If

        p1.Print(fs)
        ' prints the transaction number as a barcode
        If bitCheck(128, 2) Then
            Dim barcodeFS As Integer = p1.FontSize
            p1.FontName = "api3of9"
            p1.FontBold = False
            p1.FontSize = 30
            Dim bc As Integer = getBCSpace(TNumString)
            p1.Print(TAB(bc), "*" & TNumString & "*")
            p1.FontName = "Courier New"
            p1.FontSize = barcodeFS
        End If

        For l1 = 1 To sys(105) - 1
            p1.Print(" ")
        Next
        If sys(105) > 0 Then

            p1.Print(".")
        End If

        p1.EndDoc() ' wait until line feeds done until this statement moves to the printer.
        If objectImage IsNot Nothing Then objectImage.Dispose()
        objectImage = Nothing

        Application.DoEvents()
        ' loopmax allows only one extra pass, even when sys(126) is greater than 2. If sys(107) is
        ' 0, the user is asked first.
        If (loopmax = 0) And (sys(126) > 1) Then
            loopmax = 1
            If sys(107) = 0 Then
                filechk = "Print Another Receipt?"
                If MessageBox.Show(filechk, "Mutiple Receipts", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    GoTo Start1
                End If
            Else
                GoTo Start1
            End If
        End If

        Exit Sub

Error1:
        If Err.Number = 70 Then ' If a printer error Disabled
            CountF = CountF + 1
            ' idx is never set, so this gives 1000 automatic retries. Each Resume re-runs the
            ' failing statement after a short busy loop.
            If CountF < idx + 1001 Then 'This self-resuming routine suspends the sale
                'This resumes the sale and prints the ticket when the printer is restarted
                Dim ix As Integer
                For ix = 1 To 10000
                Next
                Resume
            End If
            If MessageBox.Show(ErrorToString() & "  (Sub: Print40)", "BriraRo Error Message", MessageBoxButtons.RetryCancel, MessageBoxIcon.None) = Windows.Forms.DialogResult.Retry Then
                ' Choosing Retry resets the counter, which allows another 1000 silent retries.
                CountF = 0
                Application.DoEvents()
                Resume
            End If
            Resume Error2
        End If
        MsgBox(ErrorToString() & "  (Sub: Print40)", MsgBoxStyle.Information, "BriraRo Plus")
        Resume Error2
' This is reached only from the error handler. The normal exits above leave pubTellitIsAQuote
' unchanged.
Error2:
        If sr IsNot Nothing Then sr.Close()
        If objectImage IsNot Nothing Then objectImage.Dispose()
        FileClose(idx)
        pubTellitIsAQuote = 0

    End Sub

End Class
