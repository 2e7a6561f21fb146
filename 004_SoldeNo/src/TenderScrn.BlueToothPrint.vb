' Prints either a priced receipt or a barcode item list through the VB6-compatible Printer object,
' reading its data from a transfer text file picked by rcptOrList. PrintBT reads that file twice:
' once to count lines and size its parallel arrays, then again to fill them with five-field
' records of code, name, quantity, price and discount text. The last kept record carries the
' subtotal, tax and invoice number instead of an item. Settings in the sys array choose the font,
' column width, item layout and money format. A value of 1 leads to the barcode list; any other
' value prints the receipt with totals and returns early.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Management
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class TenderScrn
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Zero reads printa.txt and any other value reads printb.txt, but only 1 takes the barcode
	''' list path, so a value of 2 reads printb.txt and still prints a receipt.
	''' </summary>
	Public Sub PrintBT(ByVal rcptOrList As Byte)

		Dim n As Short
		Dim Tmf As String
		Dim pubDblDot As String
		Dim prtwdth As Integer
		Dim topMargin As Integer
		Dim leftMargin As Integer
		Dim Tlen As Integer
		Dim strlen As Integer
		Dim Pad As Integer
		Dim scale3 As Integer
		Dim pubA As String
		Dim pubCmd As String
		Dim pubF As String = " "
		Dim pubFmt As String
		Dim fnum As Integer
		Dim fnbt As Integer
		Dim Ftxt As String
		Dim total As Integer = 0
		Dim ptr As Integer
		Dim pubTotal As Decimal
		Dim pubInvList() As String
		Dim prcptPrpts() As Object
		Dim qtyList() As Decimal
		Dim priceList() As Decimal
		Dim chkbt As Boolean
		Dim discList() As String

		Dim lin1 As String
		Dim lin2 As String
		Dim lin3 As String
		Dim lin4 As String
		Dim lin5 As String

		Dim fnt As String
		Dim fntbold As Integer
		Dim fntsze As Integer
		Dim pubTextLine As String
		Dim tab01, tab02, tab03, tab04, tab05, tab06, tab01a As Short

		Dim prnPrntr As Printer

		Dim i, j, k As Short
		Dim colItemTot As Decimal

		Dim tmpstr As String
		Dim pubQtyFormat As String
		Dim Format1 As String
		Dim format2 As String
		Dim tempvar, line1, tempstring1 As String
		Dim x4, x1, x5, x22, i1, count1 As Integer
		Dim frmtstr As String
		Dim pubTotaLeft As Decimal
		Dim pubDisc As Decimal
		Dim pubTax As Decimal
		Dim invTyp As String
		Dim strtab As Short
		Dim pubInvS As String
		Dim tempstr2 As String
		Dim rcptLayout As Integer
		Dim wordLen As Short

		Dim prpt_FontSize As Single
		Dim prpt_FontBold As Single

		Dim codename As String
		Dim total4 As String
		Dim wordwidth As Integer
		Dim centerpos As Integer
		Dim intWaitState As Short

		Dim objItem As Object
		Dim strValue As String
		Dim find1 As String
		Dim find2 As String

		Dim logoPath As String
		Dim logoBmp As Bitmap

		Dim qtyStr As New VB6.FixedLengthString(9)
		Dim priceStr As New VB6.FixedLengthString(9)
		Dim itemTotStr As New VB6.FixedLengthString(9)
		Dim spareStr As New VB6.FixedLengthString(9)
		Dim totStr As New VB6.FixedLengthString(10)

		' The logo's x offset is four times sys(130), in the pixel units set just before
		' PaintPicture.
		leftMargin = 4 * sys(130)
		fnum = FreeFile()
		If rcptOrList = 0 Then
			Tmf = "c:\BriraRoV4\TrnsFiles\printa.txt"
		Else
			Tmf = "c:\BriraRoV4\TrnsFiles\printb.txt"
		End If

		Try
			' The first pass only counts lines so the arrays below can be sized. On error the
			' message is shown and the sub ends before anything is printed.
			FileOpen(fnum, Tmf, OpenMode.Input)
			tmpstr = ""
			count1 = 0
			Do While Not EOF(fnum)
				tmpstr = LineInput(fnum)
				tmpstr = Trim(tmpstr)
				count1 = count1 + 1
			Loop
		Catch ex As Exception
			MessageBox.Show(ex.Message & " (In sub printBT)", "BriraRo Error Message")
			FileClose(fnum)
			Exit Sub
		Finally
			FileClose(fnum)
		End Try

		ReDim pubInvList(count1 + 2)
		ReDim prcptPrpts(count1 + 2)
		ReDim qtyList(count1 + 2)
		ReDim priceList(count1 + 2)
		ReDim discList(count1 + 2)
		' Storage starts at index 1, so index 0 of every array stays unused. The +2 leaves slack
		' beyond the counted lines.
		ptr = count1

		Try
			ptr = 1
			FileOpen(fnum, Tmf, OpenMode.Input)
			Do While Not EOF(fnum)
				Input(fnum, lin1)
				Input(fnum, lin2)
				Input(fnum, lin3)
				Input(fnum, lin4)
				Input(fnum, lin5)
				' A record is kept only when lin1 is not "RALVATRA" (in any case) and lin2 is not
				' "-N/A-". Each skipped record lowers count1 by one.
				If Not UCase(lin1) = "RALVATRA" And Not lin2 = "-N/A-" Then
					pubInvList(ptr) = lin1
					prcptPrpts(ptr) = lin2
					qtyList(ptr) = Decimal.Parse(lin3)
					priceList(ptr) = Decimal.Parse(lin4)
					discList(ptr) = Trim(lin5)
					ptr = ptr + 1
				Else
					count1 = count1 - 1
				End If
			Loop
			' When each line holds one record, count1 ends equal to the number of kept records.
			' The totals record is then at index count1 and items are at 1 to count1-1. For
			' example, 4 lines with one skipped gives count1 3: items 1 and 2, totals at 3.
			pubTotaLeft = qtyList(count1)
			pubTax = priceList(count1)
			pubInvS = discList(count1)
		Catch ex As Exception
			MessageBox.Show(ex.Message & " (In sub printBT)", "BriraRo Error Message")
			FileClose(fnum)
			FileClose(fnum)
			Exit Sub
		Finally
			FileClose(fnum)
		End Try

		' The Printer created below takes the system default printer, so the receipt printer has
		' to be made default before that line.
		My.Forms.SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
		Application.DoEvents()

		prnPrntr = New Printer
		prnPrntr.FontName = "Courier New"
		strtab = 0
		' sys(116) selects the font. Mode 3 is the narrow mode, which also forces item layout 6
		' and the 30-column width further down.
		If sys(116) = 0 Then
			prnPrntr.FontSize = 7.4F
		ElseIf sys(116) = 1 Then
			strtab = 1
			prnPrntr.FontBold = True
			prnPrntr.FontSize = 8.1F
		ElseIf sys(116) = 2 Then
			prnPrntr.FontBold = True
			prnPrntr.FontSize = Convert.ToSingle(pubAlternateFontSize)
		ElseIf sys(116) = 3 Then
			prnPrntr.FontBold = True
			prnPrntr.FontSize = Convert.ToSingle(pubAlternateFontSize)
		End If

		If sys(116) = 3 Then
			rcptLayout = 6
		Else
			rcptLayout = sys(104)
		End If

		pubQtyFormat = QuantityFix()
		Pad = 0
		strValue = ""
		pubF = " "

		' With sys(5) = 0 the amounts carry the currency prefix, with the rupee sign used for
		' "Rs". sys(140) = 3 switches to three decimal places. Format1 is one digit wider than
		' format2 for totals.
		If sys(5) = 0 Then
			If pubCurrency = "Rs" Or pubCurrency = "RS" Then
				Format1 = "₨######0.00"
				format2 = "₨#####0.00"
			ElseIf sys(140) = 3 Then
				Format1 = pubCurrency & "#####0.000"
				format2 = pubCurrency & "####0.000"
			Else
				Format1 = pubCurrency & "######0.00"
				format2 = pubCurrency & "#####0.00"
			End If
		ElseIf sys(140) = 3 Then
			Format1 = "#####0.000"
			format2 = "####0.000"
		Else
			Format1 = "######0.00"
			format2 = "#####0.00"
		End If

		If rcptOrList <> 1 Then
			topMargin = 0
			If bitCheck(128, 1) Then
				logoPath = LocalPath & "\poslogo.bmp"
				logoBmp = New Bitmap(logoPath)
				prnPrntr.ScaleMode = 3
				prnPrntr.PaintPicture(logoBmp, leftMargin, 0)
				' After the logo, sys(129) blank lines are printed so the text starts below the
				' picture.
				For i1 = 1 To sys(129)
					prnPrntr.Print(" ")
				Next
			End If

			If sys(116) = 1 Then
				prtwdth = 42
			ElseIf sys(116) = 3 Then
				prtwdth = 30
			Else
				prtwdth = 40
			End If

			For i1 = 0 To 3
				If wpinvoice(i1) <> "" Then
					' Each non-empty header line is centred by Midway within prtwdth columns.
					prnPrntr.Print(TAB(CShort(Midway(wpinvoice(i1), prtwdth))), wpinvoice(i1))
				End If
			Next
			prnPrntr.Print(pubF)

			If sys(116) = 3 Then
				tmpstr = "medium date"
			Else
				tmpstr = "long date"
			End If
			prnPrntr.Print("   " & pubRcptWords(0) & " " & VB6.Format(Now, tmpstr))
			prnPrntr.Print("   " & pubRcptWords(1) & " " & VB6.Format(Now, "medium time"))
			prnPrntr.Print("   #" & pubInvS)
			prnPrntr.Print(pubF)

			For i1 = 1 To count1 - 1
				strValue = Trim(discList(i1))
				' Decimal keeps the scale it was parsed with, so "2" prints as a whole number but
				' "2.0" contains a dot and uses pubQtyFormat.
				If InStr(qtyList(i1).ToString(System.Globalization.CultureInfo.InvariantCulture), ".") = 0 Then
					frmtstr = "########0"
				Else
					frmtstr = pubQtyFormat
				End If
				' RSet right-aligns each value in its 9-character fixed string, which keeps the
				' columns lined up.
				qtyStr.Value = RSet(VB6.Format(qtyList(i1), frmtstr), Len(qtyStr.Value))
				priceStr.Value = RSet(VB6.Format(priceList(i1), format2), Len(priceStr.Value))
				colItemTot = priceList(i1) * qtyList(i1)
				' Rounds half away from zero to pubdecimals places. For example, 3 × 1.335 = 4.005
				' becomes 4.01 with 2 decimals.
				colItemTot = Math.Round(colItemTot, pubdecimals, MidpointRounding.AwayFromZero)
				itemTotStr.Value = RSet(VB6.Format(colItemTot, format2), Len(itemTotStr.Value))
				' Layouts 0, 1 and 6 print the name, then a quantity @ price line. Layout 2 adds
				' up to 13 code characters. Layouts 3 and 4 put the name or the code on the total
				' line, and layout 5 prints only the discount text and the total.
				Select Case rcptLayout
					Case 0, 1
						tempvar = CStr(prcptPrpts(i1))
						prnPrntr.Print(tempvar)
						line1 = " " & qtyList(i1) & "  @  " & VB6.Format(priceList(i1), format2) & " " & strValue
						prnPrntr.Print(TAB(1), line1, TAB(32 + strtab), itemTotStr.Value)
					Case 2
						prnPrntr.Print(prcptPrpts(i1) & " " & Strings.Left(pubInvList(i1), 13))
						prnPrntr.Print(TAB(1), qtyStr.Value, TAB(11), "", TAB(14), "@", TAB(15), priceStr.Value, TAB(26), strValue, TAB(32 + strtab), itemTotStr.Value)
					Case 3
						prnPrntr.Print(TAB(1), prcptPrpts(i1), TAB(28), strValue, TAB(32 + strtab), itemTotStr.Value)
					Case 4
						prnPrntr.Print(TAB(1), pubInvList(i1), TAB(28), strValue, TAB(32 + strtab), itemTotStr.Value)
					Case 5
						prnPrntr.Print(TAB(28), strValue, TAB(32 + strtab), itemTotStr.Value)
					Case 6
						prnPrntr.Print(prcptPrpts(i1))
						line1 = " " & qtyList(i1) & " @ " & VB6.Format(priceList(i1), format2) & " " & strValue
						strlen = Len(line1)
						prnPrntr.Print(TAB(1), line1, TAB(19), itemTotStr.Value)
				End Select
			Next
			prnPrntr.Print(pubF)

			' x4 is the column where total amounts start. Labels are tabbed to x4 minus their
			' length, so they end just before it. For example, an 8-letter label with x4 31 starts
			' at column 23.
			If sys(116) = 3 Then
				x4 = 18
				x5 = 19
			Else
				x4 = 31
				x5 = 32
			End If

			' The subtotal and tax lines appear only when tax is non-zero; otherwise only the
			' final total lines print.
			If pubTax <> 0 Then
				totStr.Value = RSet(VB6.Format(pubTotaLeft, Format1), Len(totStr.Value))
				wordLen = CShort(Len(pubRcptWords(2)))
				prnPrntr.Print(TAB(CShort(x4) - wordLen), pubRcptWords(2), TAB(CShort(x4) + strtab), totStr.Value)
			End If

			If pubTax <> 0 Then
				' The tax label is uppercased by the ">" format and prefixed with "*".
				pubTax1Long = VB6.Format(pubTax1Long, ">")
				wordLen = CShort(x4) - CShort(pubTax1Long.Length)
				totStr.Value = RSet(VB6.Format(pubTax, Format1), Len(totStr.Value))
				prnPrntr.Print(TAB(wordLen - 1), "*" & pubTax1Long & Space(strtab) & totStr.Value)
			End If

			colItemTot = pubTotaLeft + pubTax
			totStr.Value = RSet(VB6.Format(colItemTot, Format1), Len(totStr.Value))
			wordLen = CShort(Len(pubRcptWords(3)))
			prnPrntr.Print(TAB(CShort(x4 - wordLen)), pubRcptWords(3), TAB(CShort(x4) + strtab), totStr.Value)

			itemTotStr.Value = RSet(VB6.Format(colItemTot, Format1), Len(itemTotStr.Value))
			wordLen = CShort(Len(pubRcptWords(5)))
			' The 9-wide field starts one column right of the 10-wide one, so both amounts end in
			' the same column.
			prnPrntr.Print(TAB(CShort(x4 - wordLen)), pubRcptWords(5), TAB(CShort(x5) + strtab), itemTotStr.Value)
			prnPrntr.Print(pubF)

			' sys(105) feed lines are printed in all, the last one being a dot. With zero or less,
			' nothing is added.
			For i1 = 1 To sys(105) - 1
				prnPrntr.Print(" ")
			Next
			If sys(105) > 0 Then
				prnPrntr.Print(".")
			End If
			prnPrntr.EndDoc()
			' This sub is the only code shown creating the logo bitmap, and it is released once
			' the job is sent. Exit Sub keeps the receipt from also running the list path.
			If logoBmp IsNot Nothing Then logoBmp.Dispose()
			Application.DoEvents()
			Exit Sub
		End If

		' The Courier settings are saved so they can be restored after each barcode. CInt rounds
		' the size, so 8.1 comes back as 8. Bold is stored as -1 or 0, and CBool turns that back
		' into a Boolean.
		fntsze = CInt(prnPrntr.FontSize)
		fntbold = CInt(prnPrntr.FontBold)
		pubTotal = 0

		If pubMonitorWords(1) = "Qty" Or pubMonitorWords(1) = "" Then
			tempstr2 = "Quantity: "
		Else
			tempstr2 = pubMonitorWords(1) & ": "
		End If

		If sys(116) = 1 Then
			prtwdth = 42
		ElseIf sys(116) = 3 Then
			prtwdth = 30
		Else
			prtwdth = 40
		End If

		If wpinvoice(0) <> "" Then
			prnPrntr.Print(TAB(CShort(Midway(wpinvoice(0), prtwdth))), wpinvoice(0))
			prnPrntr.Print(pubF)
		End If

		If sys(116) = 3 Then
			codename = "medium date"
		Else
			codename = "long date"
		End If
		prnPrntr.Print(pubRcptWords(0) & " " & VB6.Format(Now, codename))
		prnPrntr.Print(pubRcptWords(1) & " " & VB6.Format(Now, "medium time"))
		prnPrntr.Print("#" & pubInvS)
		prnPrntr.Print(pubF)

		For i1 = 1 To count1 - 1
			prnPrntr.Print("--------------------")
			prnPrntr.Print(pubInvList(i1))
			prnPrntr.Print(prcptPrpts(i1))
			If bitCheck(128, 8) Then
				prnPrntr.Print(qtyList(i1) & "  @  " & VB6.Format(priceList(i1), format2))
			Else
				prnPrntr.Print(tempstr2 & qtyList(i1))
			End If
			' pubTotal sums quantities, not money, and is printed after the loop.
			pubTotal = pubTotal + qtyList(i1)
			' Codes longer than 14 characters get a message instead of a barcode. Code 39 with *
			' delimiters is used unless narrow mode is on and the code has 9 or more characters.
			' In that case Code 11 with a check digit is used.
			If Len(pubInvList(i1)) > 14 Then
				prnPrntr.Print("BarCode too Long to Print")
			Else
				If Len(pubInvList(i1)) < 9 Or Not sys(116) = 3 Then
					prnPrntr.FontName = "api3of9"
					prnPrntr.FontBold = False
					prnPrntr.FontSize = 28
					prnPrntr.Print("*" & UCase(pubInvList(i1)) & "*")
				Else
					codename = Code11CheckDigit(pubInvList(i1))
					' The "NotNum" result skips the item before any font change, so no restore is
					' needed.
					If codename = "NotNum" Then
						prnPrntr.Print("Illegal Character in BarCode")
						Continue For
					End If
					prnPrntr.FontName = "apicode11s"
					prnPrntr.FontBold = False
					prnPrntr.FontSize = 18
					prnPrntr.Print("A" & pubInvList(i1) & codename & "A")
				End If
				prnPrntr.FontName = "Courier New"
				prnPrntr.FontSize = fntsze
				prnPrntr.FontBold = CBool(fntbold)
			End If
		Next

		prnPrntr.Print("--------------------")
		prnPrntr.Print(pubF)
		prnPrntr.Print(pubRcptWords(9) & " " & pubTotal)
		prnPrntr.Print(pubF)

		For i1 = 1 To sys(105) - 1
			prnPrntr.Print(pubF)
		Next
		If sys(105) > 0 Then
			prnPrntr.Print(".")
		End If
		prnPrntr.EndDoc()
		' The wait cursor is reset only on this path; the receipt path returns earlier without
		' touching it.
		Cursor.Current = Cursors.Default
	End Sub
End Class
