' Builds a plain-text receipt for the current transaction in temprcpt.api under POSPath, then
' stores a copy of it in a SQLite database. File40 writes the receipt line by line through file
' number pubPrint. It reads shared state: the sys settings array, the wp* line-item and tender
' arrays, tax totals and the pubRcptWords labels. Column widths and the item layout come from
' sys(116) and sys(104). Only after the file is closed does File40 call PutReceipt, which takes
' the text from GetReceipt, cuts it into chunks and writes each chunk as a numbered row of
' ReceiptCopys. File40 also changes some shared values as it goes: sys(86), the pubTaxNLong names
' and, briefly, wpunit entries.
Imports System.Data.SQLite
Imports System.IO
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the sections in a fixed order: centered header lines, training and return banners,
    ''' customer block, number and date, item lines, subtotal and taxes, total, tenders, change,
    ''' item count, extra lines, policy text and footer lines. It then closes the file and saves the
    ''' copy. Each line ends in vbCr only, and the layout assumes 40 columns, 42 when sys(116) is 1
    ''' and 30 when it is 3.
    ''' </summary>
    Sub File40()
        'prints the receipt to the printer and to the receipt file

        Dim aPrice, MultString As String
        Dim tenFigure, QtyFormat As String
        Dim dollarFigure As String
        Dim LineCount, Obits, OS As Integer
        Dim ctr1, TaxExemptLine, SpaceCount As Integer
        Dim tranLine, Senders As String
        Dim NumSpaces, NumSpaceFace, Hank As Integer
        Dim SNum As Integer

        ' TaxExemptLine stays 0 unless sys(113) is 1, some exempt flag or exempt total is nonzero
        ' and an exemption number is present. The variable is reused further down as an index into
        ' pubRcptWords.
        If sys(113) = 1 Then
            If (pubTaxExemptFlag <> 0 Or pubTotalTaxexempt1 <> 0 Or pubTotalTaxexempt2 <> 0 Or pubTotalTaxexempt3 <> 0) And Trim(pubTaxXNum) <> "" Then
                TaxExemptLine = 1
            Else
                TaxExemptLine = 0
            End If
        End If

        ' From here any run-time error jumps to label 70, where error 70 is retried and any other
        ' error closes the file.
        On Error GoTo 70

        Dim extraSpace As Short
        ' On the 42-column layout each right-aligned amount gets one more column, so it still ends
        ' at the right edge.
        If sys(116) = 1 Then
            extraSpace = 1
        Else
            extraSpace = 0
        End If

        Dim RcptStyle As Integer
        ' Setting 3 forces item layout 6, whose price line is 27 characters wide and fits the
        ' narrow paper.
        If sys(116) = 3 Then
            RcptStyle = 6
        Else
            RcptStyle = sys(104)
        End If
        ' The QuantityFix format is used for quantities with a fractional part. aPrice is reused
        ' later to hold tender labels.
        aPrice = QuantityFix()

        Dim dLine, quant, LinePrice, Noalls As Decimal
        Dim QErrCtr, LoopCount As Integer
        Dim Finished As Integer = 0
        Dim SpaceNeed, GoodLine As Integer
        Dim ladyLine As String
        Dim myPrice, myQuant, lcost, myqty, LineType, removeLine, accountSpaces, maxCharsPerLine As String
        Dim Shirt As Integer
        Dim DashLoc As String
        Dim TwoPromotionLines As String = ""

        Dim FmtStr, FmtStrPrice, BlankLine As String
        BlankLine = " "
        ' These format strings set digits and decimals but no column width; the fixed columns come
        ' from PadLeft. A zero sys(5) puts pubCurrency in front, with "Rs" or "RS" shown as the
        ' rupee sign, and sys(140) at 3 gives three decimals instead of two.
        If sys(5) = 0 Then 'Insert Currency Prefix
            If pubCurrency = "Rs" Or pubCurrency = "RS" Then
                FmtStr = "₨######0.00"
                FmtStrPrice = "₨#####0.00"
            Else
                If sys(140) = 3 Then
                    FmtStr = pubCurrency & "#####0.000" ' prints more decimals
                    FmtStrPrice = pubCurrency & "####0.000" ' prints more decimals
                Else
                    FmtStr = pubCurrency & "######0.00" ' dollars and cents
                    FmtStrPrice = pubCurrency & "#####0.00" ' dollars and cents
                End If
            End If
        Else
            If sys(140) = 3 Then
                FmtStr = "#####0.000" ' prints more decimals
                FmtStrPrice = "####0.000" ' prints more decimals 
            Else
                FmtStr = "######0.00" ' dollars and cents without Curency prefix
                FmtStrPrice = "#####0.00" ' dollars and cents without Curency prefix
            End If
        End If

        If sys(116) = 1 Then
            maxCharsPerLine = 42
        ElseIf sys(116) = 3 Then
            maxCharsPerLine = 30
        Else
            maxCharsPerLine = 40
        End If

        ' Output mode truncates whatever receipt the file held before.
        FileOpen(pubPrint, POSPath & "temprcpt.api", OpenMode.Output)
        ctr1 = 0
        ' MultString counts down from 4 for each nonblank header line, and the loop below adds
        ' that many blank lines. The header block therefore always takes four lines: two header
        ' lines leave two blank ones.
        MultString = 4

        If wpinvoice(0) <> "" Then
            MultString = MultString - 1
            ' The Midway result is used as the count of leading spaces before each header line.
            SNum = Midway(wpinvoice(0), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(0) & vbCr)
        End If
        If wpinvoice(1) <> "" Then
            MultString = MultString - 1
            SNum = Midway(wpinvoice(1), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(1) & vbCr)
        End If
        If wpinvoice(2) <> "" Then
            MultString = MultString - 1
            SNum = Midway(wpinvoice(2), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(2) & vbCr)
        End If
        If wpinvoice(3) <> "" Then
            MultString = MultString - 1
            SNum = Midway(wpinvoice(3), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(3) & vbCr)
        End If

        For ctr1 = 1 To MultString
            Print(pubPrint, BlankLine & vbCr)
        Next ctr1

        Print(pubPrint, BlankLine & vbCr)

        'print the trainmode lines in center of the reciept
        If pubTrainMode = "T" Then
            Print(pubPrint, Space(10) + "** Training Mode **" & vbCr)
            Print(pubPrint, Space(10) + "** Training Mode **" & vbCr)
            Print(pubPrint, BlankLine & vbCr)
        End If

        If pubReturnFlag <> 0 Then
            Print(pubPrint, Space(Midway(pubRcptWords(8), maxCharsPerLine)) & pubRcptWords(8) & vbCr)
            Print(pubPrint, BlankLine & vbCr)
        End If

        'print only the first and last name
        If sys(116) = 3 Then
            Shirt = 1
        Else
            Shirt = 5
        End If
        ' Customer details print only when sys(101) is on and a customer was identified. Shirt is
        ' the indent: 1 column on the narrow layout, 5 otherwise.
        If sys(101) <> 0 And pubCustIDed = 1 Then
            senders = City & ", " & custState & "  " & ZIP
            senders = Trim(senders)
            ladyLine = Trim(cFirstName) & " " & Trim(cLastName)
            ladyLine = Trim(ladyLine)
            Print(pubPrint, Space(Shirt) & ladyLine & vbCr)
            If Add1 <> "" Then Print(pubPrint, Space(Shirt) & Add1 & vbCr)
            If Add2 <> "" Then Print(pubPrint, Space(Shirt) & Add2 & vbCr)
            ' When city, state and ZIP are all empty, the trimmed text is just ",", and that line
            ' is skipped.
            If senders <> "," Then Print(pubPrint, Space(Shirt) & senders & vbCr)
            If sys(108) <> 0 Then
                Print(pubPrint, Space(Shirt) & CustCode & vbCr)
            End If
            If sys(109) <> 0 And Phone <> "" Then
                Print(pubPrint, Space(Shirt) & Phone & vbCr)
            End If
        End If

        ' The exemption line is pubRcptWords(7) directly followed by the exemption number.
        If TaxExemptLine = 1 Then
            Print(pubPrint, Space(Shirt) & pubRcptWords(7) & pubTaxXNum & vbCr)
        End If

        Print(pubPrint, BlankLine & vbCr)

        senders = " "
        ' senders defaults to one space, so the number line has no employee suffix when sys(102)
        ' is off or the name is blank.
        If sys(102) <> 0 And Trim(EmployeeName) <> "" Then
            senders = "  (" & EmployeeName & ")"
        End If
        If Trim(senders) = "()" Then
            senders = ""
        End If

        Print(pubPrint, "   #" & TNumString & senders & vbCr)

        ' Senders is reused as a named date format: "medium date" on the narrow layout, "long
        ' date" otherwise.
        If sys(116) = 3 Then Senders = "medium date" Else Senders = "long date"
        Print(pubPrint, "   " & pubRcptWords(0) & " " & VB6.Format(pubHoldDate, Senders) & vbCr)
        Print(pubPrint, "   " & pubRcptWords(1) & " " & VB6.Format(pubHoldTime, "medium time") & vbCr)
        Print(pubPrint, BlankLine & vbCr)

        For LineCount = 1 To LinesInTrans
            LineType = ""
            ' With sys(103) at 1, each item gets a tax code: class 0 gives "N", 8 gives "E" and
            ' any other gives "T". Otherwise the code is empty and takes no width where it is
            ' concatenated.
            If sys(103) = 1 Then
                If wpSTax(LineCount) = 0 Then
                    LineType = "N"
                ElseIf wpSTax(LineCount) = 8 Then
                    LineType = "E"
                Else
                    LineType = "T"
                End If
            End If

            ' A quantity whose invariant text has no decimal point prints as a whole number, for
            ' example 2 gives "2". A quantity of 2.5, or any quantity when sys(11) is nonzero,
            ' uses the QuantityFix format.
            If InStr(wpQuantity(LineCount).ToString(System.Globalization.CultureInfo.InvariantCulture), ".") = 0 And sys(11) = 0 Then 'Qty whole numbers
                QtyFormat = "########0"
            Else
                QtyFormat = aPrice
            End If
            myQuant = VB6.Format(wpQuantity(LineCount), QtyFormat)
            myqty = VB6.Format(wpPrice(LineCount), FmtStrPrice)
            ' The line total is rounded to pubdecimals places, with halves away from zero. With 2
            ' places, 3 at 1.333 gives 3.999, which prints as 4.00, and 0.125 becomes 0.13 rather
            ' than 0.12.
            LinePrice = wpPrice(LineCount) * wpQuantity(LineCount)
            LinePrice = Math.Round(LinePrice, pubdecimals, MidpointRounding.AwayFromZero)
            dollarFigure = VB6.Format(LinePrice, FmtStrPrice)

            ' Values 0 to 6 select the item layout. Any other value prints no item line, but the
            ' serial and reduced-price notes below still appear.
            Select Case RcptStyle
                Case 0, 1 'st dis & price, alt., is 30 cols. (shouldn:t ever happen)
                    If RcptStyle = 0 Then
                        senders = wpDes(LineCount)
                    Else
                        senders = wpProductNum(LineCount)
                    End If

                    ' Shirt is reused here as a flag: 0 puts the amount on the name line, and 1
                    ' prints a separate quantity line. sys(110) at 0 always gives the quantity
                    ' line; at 1 the line is omitted only for quantity 1; any other nonzero value
                    ' always omits it.
                    If sys(110) = 0 Then
                        Shirt = 1
                    Else
                        If wpQuantity(LineCount) <> 1 And sys(110) = 1 Then
                            Shirt = 1 'put unit on same line when qty. is 1
                        Else
                            Shirt = 0
                        End If
                    End If

                    If Shirt = 0 Then
                        ' The columns are 27 for the text, 4 for the code and 9 for the amount, so
                        ' the line ends at column 40, or 41 with the extra space.
                        Print(pubPrint, senders.PadRight(27) + LineType.PadRight(4) + dollarFigure.PadLeft(9 + extraSpace) & vbCr)
                    Else
                        Print(pubPrint, senders & vbCr)
                    End If

                    If wpDes2(LineCount) <> "" And RcptStyle = 0 Then
                        Print(pubPrint, wpDes2(LineCount) & vbCr)
                    End If

                    If Shirt = 1 Then
                        ' The quantity is right-aligned in 9 columns, the unit takes 4, then "@",
                        ' the unit price in 9, the tax code in 3 and the line total in 14.
                        Print(pubPrint, myQuant.PadLeft(9) + wpunit(LineCount).PadRight(4) + "@" + myqty.PadLeft(9) + LineType.PadLeft(3 + extraSpace) + dollarFigure.PadLeft(14) & vbCr)
                    End If
                Case 2 'st Des. & number & dollar price line, alt., is 40 cols.

                    ' The product number is cut to its first 13 characters after the description.
                    Print(pubPrint, wpDes(LineCount) & " " & Microsoft.VisualBasic.Left(wpProductNum(LineCount), 13) & vbCr)
                    Print(pubPrint, myQuant.PadLeft(9) + wpunit(LineCount).PadRight(4) + "@" + myqty.PadLeft(9) + LineType.PadLeft(3 + extraSpace) & dollarFigure.PadLeft(14) & vbCr)

                Case 3 'st Des. & dollar price line, alt., 40 cols.

                    ' The description is padded to 27 but not cut. With a one-character code, the
                    ' 12-wide amount ends at column 40.
                    Print(pubPrint, wpDes(LineCount).PadRight(27) & LineType & dollarFigure.PadLeft(12 + extraSpace) & vbCr)

                Case 4 'st item no. & dollar price line, alt., 40 cols.

                    Print(pubPrint, wpProductNum(LineCount).PadRight(27) & LineType & dollarFigure.PadLeft(12 + extraSpace) & vbCr)

                Case 5 'st price line, alt., 40 cols

                    ' Only the amount prints, with 27 spaces where the text would be.
                    Print(pubPrint, Space(27) & LineType & dollarFigure.PadLeft(12 + extraSpace) & vbCr)

                Case 6 'st description line, alt., qty at price line, alt., 40 cols.

                    Print(pubPrint, wpDes(LineCount) & vbCr)
                    ' The space before the unit exists only while this line is built, and it is
                    ' trimmed away afterwards. Because wpunit is shared, that Trim also removes
                    ' any spaces the unit held before.
                    If Trim(wpunit(LineCount)) <> "" Then
                        wpunit(LineCount) = " " & wpunit(LineCount)
                    End If
                    ' The quantity is joined as default text, not with QtyFormat. The amount is
                    ' then padded so the line is 27 wide. For example, " 2 ea @ $3.50 T" is 15
                    ' characters, so the amount is padded to 12.
                    removeLine = " " & wpQuantity(LineCount) & wpunit(LineCount) & " @ " & VB6.Format(wpPrice(LineCount), FmtStrPrice) & " " & LineType
                    NumSpaceFace = Len(removeLine)
                    Print(pubPrint, removeLine & dollarFigure.PadLeft(27 - NumSpaceFace) & vbCr)
                    wpunit(LineCount) = Trim(wpunit(LineCount)) 'put back

            End Select

            ' The serial number prints unless it is blank or its first four characters are "Unre".
            If Trim(wpSerialNum(LineCount)) <> "" And Microsoft.VisualBasic.Left(wpSerialNum(LineCount), 4) <> "Unre" Then
                Print(pubPrint, " SN: " & wpSerialNum(LineCount) & vbCr) ' print serial number
            End If
            ' The note prints only when sys(117) is 1 and the item sold below its original price.
            ' The "#.00" format has no leading zero, so 0.5 prints as ".50)".
            If sys(117) = 1 And wpPrice(LineCount) < wpOriginalPrice(LineCount) Then
                If sys(140) = 3 Then
                    Senders = "#.000"
                Else
                    Senders = "#.00"
                End If
                DashLoc = VB6.Format(wpOriginalPrice(LineCount), Senders) & ")"
                If sys(5) = 0 Then 'show currency in front of prices????
                    If pubCurrency = "Rs" Or pubCurrency = "RS" Then
                        DashLoc = "₨" & DashLoc
                    Else
                        DashLoc = pubCurrency & DashLoc
                    End If
                End If

                ' With sys(111) at 0, fixed wording is used, shorter on the narrow layout. Other
                ' values use pubRcptWords(10), centered around column 14: a 20-character text gets
                ' 14 - 10 = 4 spaces, and never fewer than 1.
                If sys(111) = 0 And sys(116) <> 3 Then
                    Print(pubPrint, " (Reduced From List Price of: " & DashLoc & vbCr)
                ElseIf sys(111) = 0 And sys(116) = 3 Then
                    Print(pubPrint, " (Reduced From: " & DashLoc & vbCr)
                Else
                    removeLine = "(" & pubRcptWords(10) & " " & DashLoc
                    SpaceCount = Len(removeLine)
                    SpaceCount = (14 - (SpaceCount / 2))
                    If SpaceCount < 1 Then SpaceCount = 1
                    Print(pubPrint, Space(SpaceCount) & removeLine & vbCr)
                End If
            End If
        Next LineCount

        Print(pubPrint, BlankLine & vbCr)

        If pubTrainMode = "T" Then
            Print(pubPrint, Space(10), "** Training Mode **" & vbCr)
            Print(pubPrint, Space(10), "** Training Mode **" & vbCr)
            Print(pubPrint, BlankLine & vbCr)
        End If

        ' On the narrow layout, labels are right-aligned to end at column 17 (ColLine), and
        ' amounts fill the next 10 columns.
        If sys(116) = 3 Then
            Dim ColLine As Integer = 17
            ' Unless sys(85) is 2, sys(86) is reset to 0 in the shared array. Only sys(85) at 2
            ' together with a nonzero sys(86) suppresses the subtotal and tax lines.
            If sys(85) <> 2 Then
                sys(86) = 0
            End If
            If sys(86) = 0 Then
                ' The subtotal prints only when the sum of the three tax on/off flags is nonzero.
                If pubTax1OnOff + pubTax2OnOff + pubTax3OnOff <> 0 Then

                    'print the subtotal line here
                    dollarFigure = VB6.Format(pubSubTotal, FmtStr)
                    Obits = Len(pubRcptWords(2))
                    Print(pubPrint, Space(ColLine - Obits) & pubRcptWords(2) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)

                End If
                If pubTax1OnOff <> 0 Then
                    ' Format ">" upper-cases the tax name and stores it back in shared
                    ' pubTax1Long, so later readers see the upper-case name.
                    pubTax1Long = VB6.Format(pubTax1Long, ">")
                    Obits = Len(pubTax1Long)
                    OS = ColLine - Obits
                    dollarFigure = VB6.Format(pubTotalTax1, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax1Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If

                If pubTax2OnOff <> 0 Then
                    pubTax2Long = VB6.Format(pubTax2Long, ">")
                    Obits = Len(pubTax2Long)
                    OS = ColLine - Obits
                    dollarFigure = VB6.Format(pubTotalTax2, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax2Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If

                If pubTax3OnOff <> 0 Then
                    pubTax3Long = VB6.Format(pubTax3Long, ">")
                    Obits = Len(pubTax3Long)
                    OS = ColLine - Obits
                    dollarFigure = VB6.Format(pubTotalTax3, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax3Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If
            End If

            Print(pubPrint, BlankLine & vbCr)

            ' The total is computed here as the subtotal plus all tax, not read from a stored
            ' total.
            LinePrice = pubSubTotal + pubTotalAllTax
            dollarFigure = VB6.Format(LinePrice, FmtStr)
            Obits = Len(pubRcptWords(3))
            Print(pubPrint, Space(ColLine - Obits) & pubRcptWords(3) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            Print(pubPrint, BlankLine & vbCr)

            Obits = 0
            ' The tender slots run from 0 to 12, and only positive amounts print. Obits counts the
            ' printed tender lines for the tendered-amount rule below.
            For LineCount = 0 To 12
                If wptend(LineCount) > 0 Then
                    ' With sys(111) at 1, slots 0, 1, 2, 7 and 8 take their labels from
                    ' pubRcptWords 11, 12, 15, 13 and 14. Other slots use wpcomment and wpwptend,
                    ' joined by two spaces.
                    If sys(111) = 1 And (LineCount = 0 Or LineCount = 1 Or LineCount = 2 Or LineCount = 7 Or LineCount = 8) Then

                        If LineCount = 7 Then
                            TaxExemptLine = 13
                        ElseIf LineCount = 8 Then
                            TaxExemptLine = 14
                        ElseIf LineCount = 2 Then
                            TaxExemptLine = 15
                        ElseIf LineCount = 0 Then
                            TaxExemptLine = 11
                        ElseIf LineCount = 1 Then
                            TaxExemptLine = 12
                        End If
                        aPrice = pubRcptWords(TaxExemptLine)
                        Noalls = Len(aPrice)
                        dollarFigure = VB6.Format(wptend(LineCount), FmtStr)
                        Print(pubPrint, Space(ColLine - Noalls) & aPrice & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                        Obits = Obits + 1
                    Else
                        aPrice = wpcomment(LineCount) & "  " & wpwptend(LineCount)
                        Noalls = Len(aPrice)
                        dollarFigure = VB6.Format(wptend(LineCount), FmtStr)
                        Print(pubPrint, Space(ColLine - Noalls) & aPrice & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                        Obits = Obits + 1
                    End If
                End If
            Next LineCount

            ' For a return, the tendered amount always prints under label 4. For a sale, it prints
            ' under label 5 only when more than one tender line was printed.
            dollarFigure = VB6.Format(pubTendered, FmtStr)
            If pubReturnFlag <> 0 Then
                NumSpaces = Len(pubRcptWords(4))
                Print(pubPrint, Space(ColLine - NumSpaces) & pubRcptWords(4) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            Else
                If Obits > 1 Then
                    NumSpaces = Len(pubRcptWords(5))
                    Print(pubPrint, Space(ColLine - NumSpaces) & pubRcptWords(5) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If
            End If

            ' The change line prints for sales only, never for returns.
            If pubReturnFlag = 0 Then
                dollarFigure = VB6.Format(pubChange, FmtStr)
                NumSpaces = Len(pubRcptWords(6))
                Print(pubPrint, Space(ColLine - NumSpaces) & pubRcptWords(6) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            End If

            ' The item count is centered around column 13. A 13-character text gives 13 - 6.5 =
            ' 6.5, which the Integer assignment rounds to even, 6; the count never drops below 1.
            If sys(114) = 1 Then
                senders = "(" & pubRcptWords(9) & "  " & pubItemCount.ToString & ")"
                NumSpaceFace = Len(senders)
                NumSpaces = (13 - (NumSpaceFace / 2))
                If NumSpaces < 1 Then NumSpaces = 1
                Print(pubPrint, BlankLine & vbCr)
                Print(pubPrint, Space(NumSpaces) & senders & vbCr)
            End If

            ' This loop writes a single blank separator only if at least one of the four extra
            ' lines is nonblank. The next loop prints the nonblank lines.
            For NumSpaces = 0 To 3
                If pubRcptLines(NumSpaces) <> "" Then
                    Print(pubPrint, BlankLine & vbCr)
                    Exit For
                End If
            Next NumSpaces

            For NumSpaces = 0 To 3
                If pubRcptLines(NumSpaces) <> "" Then
                    Print(pubPrint, pubRcptLines(NumSpaces) & vbCr)
                End If
            Next NumSpaces

        Else
            'normal formatting for all other retail shops
            If sys(85) <> 2 Then
                sys(86) = 0
            End If
            ' This is the same tax-block rule as on the narrow layout, after the same sys(86)
            ' reset.
            If sys(86) = 0 Then
                If pubTax1OnOff + pubTax2OnOff + pubTax3OnOff <> 0 Then
                    'print the subtotal line here
                    dollarFigure = VB6.Format(pubSubTotal, FmtStr)
                    Obits = Len(pubRcptWords(2))
                    ' On the standard layout, labels end at column 30 and amounts fill columns 31
                    ' to 40, or 41 with the extra space. An 8-character label gets 22 spaces.
                    Print(pubPrint, Space(30 - Obits) & pubRcptWords(2) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)

                End If
                'print the tax lines
                If pubTax1OnOff <> 0 Then
                    pubTax1Long = VB6.Format(pubTax1Long, ">")
                    Obits = Len(pubTax1Long)
                    OS = 30 - Obits
                    dollarFigure = VB6.Format(pubTotalTax1, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax1Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If

                If pubTax2OnOff <> 0 Then
                    pubTax2Long = VB6.Format(pubTax2Long, ">")
                    Obits = Len(pubTax2Long)
                    OS = 30 - Obits
                    dollarFigure = VB6.Format(pubTotalTax2, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax2Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If

                If pubTax3OnOff <> 0 Then
                    pubTax3Long = VB6.Format(pubTax3Long, ">")
                    Obits = Len(pubTax3Long)
                    OS = 30 - Obits
                    dollarFigure = VB6.Format(pubTotalTax3, FmtStr)
                    Print(pubPrint, Space(OS) & pubTax3Long & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If
            End If

            Print(pubPrint, BlankLine & vbCr)

            LinePrice = pubSubTotal + pubTotalAllTax
            dollarFigure = VB6.Format(LinePrice, FmtStr)
            Obits = Len(pubRcptWords(3))
            Print(pubPrint, Space(30 - Obits) & pubRcptWords(3) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            Print(pubPrint, BlankLine & vbCr)

            GoodLine = 0
            ' This is the same tender mapping as on the narrow layout. Obits is reused as the slot
            ' index, and GoodLine counts the printed lines.
            For Obits = 0 To 12
                If wptend(Obits) > 0 Then
                    If sys(111) = 1 And (Obits = 0 Or Obits = 1 Or Obits = 2 Or Obits = 7 Or Obits = 8) Then
                        If Obits = 7 Then
                            NumSpaces = 13
                        ElseIf Obits = 8 Then
                            NumSpaces = 14
                        ElseIf Obits = 2 Then
                            NumSpaces = 15
                        ElseIf Obits = 0 Then
                            NumSpaces = 11
                        ElseIf Obits = 1 Then
                            NumSpaces = 12
                        End If
                        tenFigure = pubRcptWords(NumSpaces)
                        Hank = Len(tenFigure)
                        dollarFigure = VB6.Format(wptend(Obits), FmtStr)
                        Print(pubPrint, Space(30 - Hank) & tenFigure & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                        GoodLine = GoodLine + 1
                    Else
                        tenFigure = wpcomment(Obits) & "  " & wpwptend(Obits)
                        Hank = Len(tenFigure)
                        dollarFigure = VB6.Format(wptend(Obits), FmtStr)
                        Print(pubPrint, Space(30 - Hank) & tenFigure & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                        GoodLine = GoodLine + 1
                    End If
                End If
            Next Obits

            dollarFigure = VB6.Format(pubTendered, FmtStr)
            If pubReturnFlag <> 0 Then
                Hank = Len(pubRcptWords(4))
                Print(pubPrint, Space(30 - Hank) & pubRcptWords(4) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            Else
                If GoodLine > 1 Then
                    Hank = Len(pubRcptWords(5))
                    Print(pubPrint, Space(30 - Hank) & pubRcptWords(5) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
                End If
            End If

            If pubReturnFlag = 0 Then
                dollarFigure = VB6.Format(pubChange, FmtStr)
                Hank = Len(pubRcptWords(6))
                Print(pubPrint, Space(30 - Hank) & pubRcptWords(6) & dollarFigure.PadLeft(10 + extraSpace) & vbCr)
            End If

            If sys(114) = 1 Then
                senders = "(" & pubRcptWords(9) & "  " & pubItemCount.ToString & ")"
                NumSpaceFace = Len(senders)
                ' The item count is centered around column 19 here. A 12-character text gets 19 -
                ' 6 = 13 spaces.
                NumSpaces = (19 - (NumSpaceFace / 2))
                If NumSpaces < 1 Then NumSpaces = 1
                Print(pubPrint, BlankLine & vbCr)
                Print(pubPrint, Space(NumSpaces) & senders & vbCr)
            End If

            For Obits = 0 To 3
                If pubRcptLines(Obits) <> "" Then
                    Print(pubPrint, BlankLine & vbCr)
                    Exit For
                End If
            Next Obits

            For Obits = 0 To 3
                If pubRcptLines(Obits) <> "" Then
                    Print(pubPrint, pubRcptLines(Obits) & vbCr)
                End If
            Next Obits

        End If

        ' Policy text prints when sys(115) is from 1 to 26. A missing policy.txt leaves only the
        ' blank line. Each line is cut to 40 characters, or to 27 on the narrow layout.
        If sys(115) > 0 And sys(115) < 27 Then 'new feature: print receipt policy after the optional 4 lines above
            tranLine = POSPath & "policy.txt"
            Print(pubPrint, BlankLine & vbCr)
            If File.Exists(tranLine) Then
                Dim ws As System.IO.StreamReader
                ' False turns off byte-order-mark detection, so the file is read with the reader's
                ' default UTF-8 encoding.
                ws = New System.IO.StreamReader(tranLine, False)
                tenFigure = ws.ReadLine
                Do While tenFigure IsNot Nothing
                    If Len(tenFigure) > 40 And sys(116) <> 3 Then
                        tenFigure = Microsoft.VisualBasic.Left(tenFigure, 40)
                    ElseIf Len(tenFigure) > 27 And sys(116) = 3 Then
                        tenFigure = Microsoft.VisualBasic.Left(tenFigure, 27)
                    End If
                    Print(pubPrint, tenFigure & vbCr)
                    tenFigure = ws.ReadLine
                Loop
                ws.Close()
            End If
        End If

        ' One blank line separates the footer, and only if either footer line is present.
        If wpinvoice(4) <> "" Or wpinvoice(5) <> "" Then
            Print(pubPrint, BlankLine & vbCr)
        End If

        If sys(116) = 1 Then
            maxCharsPerLine = 42
        ElseIf sys(116) = 3 Then
            maxCharsPerLine = 30
        Else
            maxCharsPerLine = 40
        End If

        If wpinvoice(4) <> "" Then
            ' The footer lines are centered with Midway, using the same width mapping as the
            ' header.
            SNum = Midway(wpinvoice(4), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(4) & vbCr)
        End If
        If wpinvoice(5) <> "" Then
            SNum = Midway(wpinvoice(5), maxCharsPerLine)
            Print(pubPrint, Space(SNum) & wpinvoice(5) & vbCr)
        End If

        Print(pubPrint, BlankLine & vbCr)

        FileClose(pubPrint)
        PutReceipt() 'save a copy of the receipt to table temporarily
        'The printer file is closed before the copy is saved, because the copy is read from that file.
        Application.DoEvents()

        ' Exit Sub keeps the normal path from falling into the error handler.
        Exit Sub

70:
        ' For error 70, an empty loop serves as a short delay, and Resume reruns the statement
        ' that failed. LoopCount stays at its initial 0, so about 1000 attempts are made before
        ' the user gets Retry or Cancel. Retry resets the count, and Cancel goes to label 80.
        If Err.Number = 70 Then 'the file is busy so wait before the next write attempt
            QErrCtr += 1
            If QErrCtr < LoopCount + 1001 Then
                For ctr1 = 1 To 10000
                Next ctr1
                Resume
            Else
                If MessageBox.Show(ErrorToString() & "  (Sub: File40)", "BriraRo Error Message", MessageBoxButtons.RetryCancel) = System.Windows.Forms.DialogResult.Retry Then
                    QErrCtr = 0 'try again
                    Application.DoEvents()
                    Resume 'try again! 
                End If
            End If
            Resume 80
        End If

        ' Any other error is shown and then goes to label 80, which closes the file. PutReceipt is
        ' not reached on either error path.
        MessageBox.Show(ErrorToString(Err.Number) & " in file40. " & "(ERROR: " & Str(Err.Number) & ")", "BriraRo Error Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Resume 80
80:
        FileClose(pubPrint)
    End Sub
    Sub File80()
        'just exit

    End Sub

    ''' <summary>
    ''' Stores the receipt text in the Receipts database as numbered rows tagged with the
    ''' transaction number and date.
    ''' </summary>
    Private Sub PutReceipt()

        Dim TranCmd As SQLiteCommand
        Dim TranConnection As SQLiteConnection

        Dim RowsOfSix(9) As String
        Dim CurrentRcpt As String
        Dim TranString, CurrDateFormat As String
        Dim LineLength, RowCtr, ItemCount, RowLimit As Integer


        ItemCount = 0
        For RowCtr = 1 To 9
            RowsOfSix(RowCtr) = ""
        Next RowCtr

        CurrentRcpt = GetReceipt()
        LineLength = Len(CurrentRcpt)
        'fill the rows of 3999
        For RowCtr = 1 To 9
            ' The text is split into 3999-character rows. For example, 9000 characters give rows
            ' of 3999, 3999 and 1002, and RowLimit becomes 3. The ninth row takes all text left
            ' after eight full rows.
            If LineLength <= 3999 Or RowCtr = 9 Then
                RowsOfSix(RowCtr) = CurrentRcpt
                Exit For
            End If
            ' Each pass takes the first 3999 characters and keeps the rest. The ninth row takes
            ' all that remains, so it can be longer than 3999.
            RowsOfSix(RowCtr) = Microsoft.VisualBasic.Left(CurrentRcpt, 3999)
            CurrentRcpt = Microsoft.VisualBasic.Right(CurrentRcpt, LineLength - 3999)
            LineLength = Len(CurrentRcpt)
        Next RowCtr
        ' The loop always leaves through Exit For by row 9, so RowCtr holds the number of the last
        ' filled row.
        RowLimit = RowCtr
        CurrDateFormat = getLongDateSQLFormat(pubHoldDate)
        ' The file name begins with pubTrainMode, so "T" gives "TReceipts.db3". busy_timeout makes
        ' SQLite wait up to 1000 ms for a locked database.
        TranString = pubConnectionWithFolder & pubTrainMode & "Receipts.db3;busy_timeout=1000"
        TranConnection = New SQLiteConnection(TranString)
        TranConnection.Open()

        ' If a row conflicts on a unique constraint, INSERT OR REPLACE makes SQLite delete the old
        ' row and insert the new one rather than fail.
        TranString = "INSERT OR REPLACE INTO ReceiptCopys (TransNumber,ReceiptInfo,TransDate,Sequence) VALUES (@TransNumber,@ReceiptInfo,@TransDate,@Sequence)"
        Try ' Add TransNumber and date
            ' Each chunk gets its own command with a 1-based Sequence. No transaction wraps the
            ' loop, so rows inserted before an exception stay written. The error is shown, and
            ' Finally closes the connection.
            For RowCtr = 1 To RowLimit
                TranCmd = New SQLiteCommand(TranString, TranConnection)
                TranCmd.Parameters.AddWithValue("@TransNumber", pubTNumInteger)
                TranCmd.Parameters.AddWithValue("@TransDate", CurrDateFormat)
                TranCmd.Parameters.AddWithValue("@ReceiptInfo", RowsOfSix(RowCtr))
                TranCmd.Parameters.AddWithValue("@Sequence", RowCtr)
                TranCmd.ExecuteNonQuery()
                TranCmd.Dispose()
            Next RowCtr
        Catch Exc As System.Exception
            MessageBox.Show(Exc.Message, "BriraRo Error Message")
        Finally
            TranCmd.Dispose()
            TranConnection.Close()
        End Try

    End Sub

End Class
