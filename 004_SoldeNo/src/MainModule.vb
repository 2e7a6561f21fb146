Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

''' <summary>
''' Settings, paths, formats, colours, licence and the small helpers every form of the register
''' uses. The settings are loaded from RPOS.db3 by DBCommands.
''' </summary>
Module MainModule
    ' Paths and connections
    Public LocalPath As String
    Public POSPath As String
    Public pubStandardNetPath As String
    Public pubConnectionUpToRE As String
    Public pubConnectionWithFolder As String
    ''' <summary>The name the shared LookUp form (from 008) reads the data folder by.</summary>
    Public ReadOnly Property pubConnection As String
        Get
            Return pubConnectionWithFolder
        End Get
    End Property
    Public pubTrainMode As String = ""
    Public pubBackup2 As String = ""
    ' Settings (sys() by Vsys 1-200, ByteVar)
    Public sys(200) As Byte
    Public pubPassLevels(105) As Byte
    Public pubDollarSign As String = "########0.00"
    Public qFormat As String = "########0.###"
    Public pubdecimals As Integer = 2
    Public pubCurrency As String = ""
    Public pubDecimalDivider As String = "."
    Public pubNonCurrencyDecimalDivider As String
    Public pubCulturalInfo As String
    Public pubFont As Object = "Courier New, 9.75pt"
    Public pubGridFont As Integer = 8
    Public pubAlternateFontSize As Single = 9
    ' Colours, "Color [A=.., R=.., G=.., B=..]"
    Public RGBAnswer(3) As Integer
    Public RalvatraColors(5) As String
    Public TouchColors(1) As String
    ' Second monitor and banner
    Public pubMMFontSize As Integer
    Public pubMMAdjuster As Integer
    Public pubMMTempOff As Byte
    Public pubmyScreens() As Screen = Screen.AllScreens
    Public PubLocalMMImage As String = ""
    Public pubMonitorWords(7) As String
    Public pubScrollingText As String = ""
    Public pubScrollSpeed As Integer = 150
    ' Printers
    Public pubReceiptPrinter As String = ""
    Public pubReportPrinter As String = ""
    ''' <summary>File number of temprcpt.api; FreeFile hands out the low numbers.</summary>
    Public pubPrint As Integer = 255
    Public pubVersionInteger As Integer = 4061
    Public pubWhichChar As Byte
    ' Values handed between forms
    Public PassBackFromFormByte As Byte
    Public PassBackFromFormInteger As Integer
    Public PassBackFromFormString As String = ""
    Public PassBackFromFormDecimal As Decimal
    Public PassBackFromFormString2 As String = ""
    Public PassBackFromFormString3 As String = ""
    Public PassBackFromOffice As Byte
    Public LookupPass As String = ""
    Public Looking As Integer
    Public pubPassLookups As String = ""
    Public pubStatementDefaults(9) As String
    Public pubInvoiceOrder As String = ""
    Public pubSQLMade As String = ""
    Public pubPassToFormInt(5) As Decimal
    ' Licence
    Public pubOKtoWritetoDB As Byte
    Public pubTimesAccessed As Integer
    Public pubRegistrationNo As String = ""
    Public pubExpired As Byte
    Public pubExpireDate As Date
    Public pubPCName As String = ""
    Public pubBinaryPCName As String
    ' Tender names, tax-exempt names, receipt texts
    Public wpwptend(12) As String
    ''' <summary>Receipt code of pubNoTaxFlag/pubTaxExemptFlag 1-7: all taxes, tax 1, 2, 3, 1+2, 1+3, 2+3.</summary>
    Public wptcode() As String = {"", "A", "1", "2", "3", "12", "13", "23"}
    Public wpinvoice(5) As String
    Public pubRcptWords(15) As String
    Public pubRcptLines(3) As String
    Public pubOrderWords(3) As String
    Public pubDenominations(2) As Decimal
    Public pubMoreTitle As String = ""
    ' Taxes (rates in percent)
    Public pubTax1Rate, pubTax2Rate, pubTax3Rate As Decimal
    Public pubTax1OnOff, pubTax2OnOff, pubTax3OnOff As Integer
    Public pubTax1Long As String = "Tax 1", pubTax2Long As String = "Tax 2", pubTax3Long As String = "Tax 3"
    Public pubTax1Round, pubTax2Round, pubTax3Round As Byte
    Public pubTax2Apply, pubTax3Apply As Byte
    Public pubMinimumTax1, pubMinimumTax2, pubMinimumTax3 As Decimal
    ' Cashier
    Public pubManagerOverRide As Integer
    Public EmployID As String = ""
    Public EmployeeName As String = ""
    Public EmployeeLevel As Integer
    Public EmployeePassWord As String = ""
    ' Card processors, daily report, remote scanner
    Public pubMWCertName As String = ""
    Public pubMWSiteID As String = ""
    Public pubMWKey As String = ""
    Public pubMWStoreName As String = ""
    Public XLink As Object
    Public pubDMSRsequence As Integer
    Public pubDayMonthYearPOut(2) As Decimal
    Public pubremoting As Byte
    Public pubremoteSys147 As Byte
    ' E-mail
    Public pubSMTP As String = ""
    Public pubAuthenticationName As String = ""
    Public pubAuthenticationPassword As String = ""
    Public pubFromEmailAddress As String = ""
    Public pubToEmailAddress As String = ""
    Public pubEmailSubject As String = ""
    Public pubMessageOut As String = ""

    ''' <summary>
    ''' LocalPath is the program folder without a closing separator; the data are in POSData.
    ''' </summary>
    Public Sub getLocalPath()
        LocalPath = Application.StartupPath.TrimEnd("\"c, "/"c)
        POSPath = LocalPath & "\POSData\"
    End Sub

    ''' <summary>
    ''' Permission check: 0 = allowed, 1 = refused. Needed level per permission is pubPassLevels;
    ''' the cashier's level or a running manager override must reach it. Without cashier log-on
    ''' (sys 12-14 off) every job is allowed. Mode 0 tells the cashier, mode 1 only tests.
    ''' </summary>
    Public Function pwtest(ByVal which As Integer, Optional ByVal mode As Byte = 0) As Integer
        If sys(12) = 0 And sys(13) = 0 And sys(14) = 0 Then Return 0
        If which < 0 Or which > 105 Then Return 0
        If EmployeeLevel >= pubPassLevels(which) Or pubManagerOverRide >= pubPassLevels(which) Then Return 0
        If mode = 0 Then
            MessageBox.Show("Your Password Level does not allow this." & vbCrLf & "A Manager Over-Ride is needed.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return 1
    End Function

    Public Function bitCheck(ByVal sysIndex As Integer, ByVal bitValue As Integer) As Boolean
        Return (sys(sysIndex) And bitValue) <> 0
    End Function

    ''' <summary>
    ''' The format depends on sys(11) from 0 to 3 (decimals shown for quantities).
    ''' </summary>
    Function QuantityFix() As String
        Dim results As String = ""
        If sys(11) = 0 Then
            results = "########0.###"
        ElseIf sys(11) = 1 Then
            results = "######0.0##"
        ElseIf sys(11) = 2 Then
            results = "####0.00#"
        ElseIf sys(11) = 3 Then
            results = "#####0.000"
        End If
        Return results
    End Function

    Function NulltoEmpty(ByVal anyString As Object) As String
        If IsDBNull(anyString) Then
            Dim myReturnString As String = ""
            Return myReturnString
        Else
            Return Trim(anyString.ToString)
        End If
    End Function

    Function NullToDecimal(ByVal anyValue As Object) As Decimal
        If IsDBNull(anyValue) Then
            Dim a As Decimal = 0.0
            Return a
        Else
            Dim b As Decimal = Convert.ToDecimal(anyValue)
            Return b
        End If
    End Function

    Function NullTobyte(ByVal anyValue As Object) As Byte
        If IsDBNull(anyValue) Then
            Dim myReturnByte As Byte = 0
            Return myReturnByte
        Else
            Dim myReturnByte As Byte = Convert.ToByte(anyValue)
            Return myReturnByte
        End If
    End Function

    Public Function NulltoInteger(ByVal anyValue As Object) As Integer
        If IsDBNull(anyValue) Then
            Dim myReturnValue As Integer = 0
            Return myReturnValue
        Else
            Dim myReturnValue As Integer = CInt(anyValue)
            Return myReturnValue
        End If
    End Function

    ''' <summary>
    ''' Reads typed money or quantity text: group separators and the currency sign are dropped.
    ''' Text that is not a number, or longer than 14 characters, gives 0. Mode 1 (drawer money
    ''' boxes) rounds to the money decimals.
    ''' </summary>
    Public Function NumberCheck(ByVal mode As Byte, ByVal s As String) As Decimal
        s = Trim(s & "")
        If pubCurrency <> "" Then s = s.Replace(pubCurrency, "")
        s = s.Replace("$", "").Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")
        If Len(s) > 14 Or Not IsNumeric(s) Then Return 0
        Dim n As Decimal = CDec(s)
        If mode = 1 Then n = Math.Round(n, pubdecimals, MidpointRounding.AwayFromZero)
        Return n
    End Function

    ''' <summary>
    ''' Keeps a typed quantity, price or tax within what the totals and columns can hold.
    ''' </summary>
    Public Function sizeCheck(ByVal value As Decimal) As Decimal
        Const Largest As Decimal = 99999999D
        If value > Largest Then Return Largest
        If value < -Largest Then Return -Largest
        Return value
    End Function

    ''' <summary>Asks the quantity of the current item; -1 when cancelled or not a number.</summary>
    Public Function QuantityInputBox() As Decimal
        Dim s As String = InputBox("" & vbLf & vbLf & vbLf & vbLf & "Enter Quantity: ", "Quantity", "1")
        If Trim(s) = "" Or (NumberCheck(0, s) = 0 And Not IsNumeric(Trim(s))) Then Return -1
        Return sizeCheck(NumberCheck(0, s))
    End Function

    ''' <summary>
    ''' Asks a price: 0 an open-price item, 1 a payment on account, 8 a new price for the line.
    ''' -1 when cancelled.
    ''' </summary>
    Public Function PriceInputBox(ByVal which As Integer) As Decimal
        Dim title As String = "Enter Price"
        If which = 1 Then title = "Enter Payment Amount"
        If which = 8 Then title = "Enter New Price"
        Dim s As String = InputBox("" & vbLf & vbLf & vbLf & vbLf & title & ": ", title, "")
        If Trim(s) = "" Then Return -1
        Return Math.Round(sizeCheck(NumberCheck(0, s)), pubdecimals, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>Date text of the TransactionDate columns, e.g. "2014-01-31".</summary>
    Public Function getLongDateSQLFormat(ByVal d As Date) As String
        Return d.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Reads "Color [A=255, R=0, G=0, B=0]" or a named "Color [Red]" into RGBAnswer as A, R, G,
    ''' B; text it cannot read gives opaque black.
    ''' </summary>
    Public Function RGBToColor(ByVal colorText As String) As Integer
        Dim c As Color = Color.Black
        Dim m As Match = Regex.Match(colorText & "", "A=(\d+), R=(\d+), G=(\d+), B=(\d+)")
        If m.Success Then
            c = Color.FromArgb(CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value), CInt(m.Groups(4).Value))
        ElseIf Regex.IsMatch(colorText & "", "^Color \[\w+\]$") Then
            c = Color.FromName(Regex.Match(colorText, "\[(\w+)\]").Groups(1).Value)
        End If
        RGBAnswer(0) = c.A : RGBAnswer(1) = c.R : RGBAnswer(2) = c.G : RGBAnswer(3) = c.B
        Return c.ToArgb()
    End Function

    Public Function ConvertToRGBString(ByVal colorText As String) As String
        RGBToColor(colorText)
        Return "Color [A=" & RGBAnswer(0) & ", R=" & RGBAnswer(1) & ", G=" & RGBAnswer(2) & ", B=" & RGBAnswer(3) & "]"
    End Function

    ''' <summary>
    ''' 1 input box and highlight bar, 2 transaction text, 3 combined-quantity bar, 4 and 5 grid
    ''' heading text and back.
    ''' </summary>
    Public Sub DefaultColors()
        RalvatraColors(1) = "Color [A=255, R=255, G=255, B=192]"
        RalvatraColors(2) = "Color [A=255, R=0, G=0, B=0]"
        RalvatraColors(3) = "Color [A=255, R=255, G=192, B=128]"
        RalvatraColors(4) = "Color [A=255, R=0, G=0, B=0]"
        RalvatraColors(5) = "Color [A=255, R=240, G=240, B=240]"
    End Sub

    Public Sub SetAllColors()
        With MainCR
            RGBToColor(RalvatraColors(1))
            .TextBox1.BackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            .Panel3.BackColor = .TextBox1.BackColor
            .DataGridView1.RowsDefaultCellStyle.SelectionBackColor = .TextBox1.BackColor
            RGBToColor(RalvatraColors(2))
            .Label5.ForeColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            .Label6.ForeColor = .Label5.ForeColor
            .Label7.ForeColor = .Label5.ForeColor
            .Label8.ForeColor = .Label5.ForeColor
            .DataGridView1.DefaultCellStyle.ForeColor = .Label5.ForeColor   'Mono's cells take no grid ForeColor
            .DataGridView1.RowsDefaultCellStyle.SelectionForeColor = .Label5.ForeColor
            RGBToColor(RalvatraColors(4))
            .DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            RGBToColor(RalvatraColors(5))
            .DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            .DataGridView1.Invalidate()   'Mono repaints no style change by itself
        End With
    End Sub

    ''' <summary>
    ''' Label10 of the register: 0 the whole banner width (total and change shown from the tender
    ''' screen), 1 its normal right half.
    ''' </summary>
    Public Sub expandLabel10(ByVal mode As Byte)
        With MainCR
            If mode = 0 Then
                .Label10.Left = .Label9.Left
                .Label10.Width = .Label9.Width
            Else
                .Label10.Width = (.Panel4.Width / 2) - 15
                .Label10.Left = .Panel4.Right - (.Label10.Width + 5)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Words of the second-monitor screen: the stock words, or with sys(33) = 1 the own words.
    ''' </summary>
    Public Sub MultMonitorWords()
        If sys(33) = 1 Then
            GetAllAlphaVariables(1)
        Else
            Dim words() As String = {"Description", "Qty", "Price", "SubTotal:", "Tax:", "Total:", "Tendered:", "Change:"}
            words.CopyTo(pubMonitorWords, 0)
        End If
    End Sub

    ''' <summary>Shared messages by number.</summary>
    Public Sub MsgCommon(ByVal which As Byte)
        Select Case which
            Case 0
                MessageBox.Show("Quantity cannot be negative.", "Invalid Quantity", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 3
                MessageBox.Show("Not available while a Transaction is in progress.  Finish or clear the Transaction first.", "Transaction in Progress", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 4
                MessageBox.Show("This period has already been closed: its totals are zero.", "Already Closed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 6
                MessageBox.Show("BriraRo Plus has expired.  Renew at www.sample-vendor.example", "Program Expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 7
                MessageBox.Show("Expiration Date:  " & pubExpireDate.ToString("dd\-MMM\-yyyy"), "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 8
                MessageBox.Show("The other Computer/Register on the Network is running.  Try again when it is closed or on Standby.", "BriraRo Plus", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the manual with the program associated with .pdf files.
    ''' </summary>
    Public Sub HelpMe(ByVal which As Byte)
        Try
            System.Diagnostics.Process.Start(LocalPath & "\BriraRoPlus.pdf")
        Catch ex As Exception
            MessageBox.Show("Your computer needs an Association with .pdf files or you will need to open the instruction manual directly from your .pdf program (BriraRoPlus.pdf).", "PDF Association Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Function IsConnectionAvailable() As Boolean
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    ''' <summary>Desktop shortcut through the Windows shell; nothing where there is none.</summary>
    Public Sub CreateShortCutOnDesktop()
        Try
            Dim shell As Object = CreateObject("WScript.Shell")
            Dim link As Object = shell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\BriraRo Plus.lnk")
            link.TargetPath = Application.ExecutablePath
            link.WorkingDirectory = LocalPath
            link.Save()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Empties a temporary folder: it is deleted and made again for the reports.</summary>
    Public Sub DeleteDirectory(ByVal path As String)
        Try
            If Directory.Exists(path) Then Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetVersion() As Integer
        Return Environment.OSVersion.Version.Major
    End Function

    ''' <summary>SendKeys text of the function key that pubWhichChar names ("{F1}".."{F16}").</summary>
    Public Function getFunctionKey() As String
        If pubWhichChar < 1 Or pubWhichChar > 16 Then Return ""
        Return "{F" & pubWhichChar & "}"
    End Function

    Public Sub TaxOutOfRange(ByVal line As Integer)
        MessageBox.Show("Tax Code of " & wpProductNum(line) & " is out of range; the item is not taxed.", "Tax Code Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Kicks the cash drawer with the ESC/POS pulse through the receipt printer.
    ''' </summary>
    Public Sub OpenDrawer()
        If sys(17) = 0 Then Exit Sub
        Try
            SelectPrinter.SetDefaultSystemPrinter(pubReceiptPrinter)
            Dim prtDrawer As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
            prtDrawer.Print(Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250))
            prtDrawer.EndDoc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Cash Drawer")
        End Try
    End Sub

    ''' <summary>Tab column that centres a 30-point barcode of s on the receipt.</summary>
    Public Function getBCSpace(ByVal s As String) As Integer
        Dim n As Integer = (12 - (Len(s) + 2)) \ 2
        If n < 1 Then n = 1
        Return n
    End Function

    ''' <summary>
    ''' Code 11 text with its C check digit (and K from 10 characters on); "NotNum" when s holds
    ''' anything but digits and "-".
    ''' </summary>
    Public Function Code11CheckDigit(ByVal s As String) As String
        If Not Regex.IsMatch(s & "", "^[0-9-]+$") Then Return "NotNum"
        For Each maxWeight As Integer In {10, 9}
            If maxWeight = 9 And Len(s) < 11 Then Exit For
            Dim sum As Integer = 0
            For i As Integer = 0 To Len(s) - 1
                Dim ch As Char = s(Len(s) - 1 - i)
                sum += If(ch = "-"c, 10, AscW(ch) - 48) * ((i Mod maxWeight) + 1)
            Next
            s &= If(sum Mod 11 = 10, "-", CStr(sum Mod 11))
        Next
        Return s
    End Function

    ''' <summary>Signature file extension ".001" to ".999".</summary>
    Public Function GetExtension(ByVal n As Integer) As String
        Return "." & n.ToString("000")
    End Function

    ''' <summary>
    ''' Integrity code stored with the expiry date, so a date changed outside the program is seen.
    ''' </summary>
    Public Function MakeCode(ByVal s As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return Convert.ToBase64String(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes("BriraRo Plus " & s)))
        End Using
    End Function

    ''' <summary>0 when code is the one stored for dateText, 1 when either was changed.</summary>
    Public Function BreakCode(ByVal code As String, ByVal dateText As String) As Integer
        If code = MakeCode(dateText) Then Return 0
        Return 1
    End Function

    ''' <summary>
    ''' Registration codes: 1 valid, 0 not. No code is accepted, because the rule that makes the
    ''' vendor's codes is not part of this program.
    ''' </summary>
    Public Function CheckRegNumber(ByVal code As String) As Integer
        Return 0
    End Function
End Module
