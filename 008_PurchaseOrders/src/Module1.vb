' Holds the program's shared state and database helpers. Public fields carry settings, the current
' product and values handed between forms. The loaders open SQLite files by appending a file name
' to pubConnection. They copy Variables rows into sys or into the printer names, and the lookups
' either fill the pub product fields or set PassBackFromFormByte as a found flag. pubConnection
' must be set before any database routine runs, and GetAllSYSVariables must run before QuantityFix
' can pick a format.
Imports System.Data.SQLite

Module Module1
    Public pubPONumber As String
    Public pubTrainMode As String
    ''' <summary>
    ''' Connection text that each routine joins directly to a file name such as "RPOS.db3", so it
    ''' must end exactly where that file name begins.
    ''' </summary>
    Public pubConnection As String
    Public LocalPath As String
    Public POSPath As String
    Public qFormat As String
    Public LookupPass As String
    Public Looking As Integer
    Public pubPassLookups As String
    Public pubConnectionWithFolder As String
    Public pubConnectwithPassword As String
    Public pubpassXportSQL
    Public pubXportRowid As Integer
    ''' <summary>
    ''' Found flag: the lookups set it to 0 when no row matches, and CheckifExistsPOItem sets it to
    ''' 1 when one does.
    ''' </summary>
    Public PassBackFromFormByte As Byte
    Public PassBackFromFormDecimal As Decimal
    Public PassBackFromFormString As String
    Public PassBackFromFormInteger As Integer
    Public pubOrderorReceive As Byte
    ''' <summary>
    ''' Filled by GetAllSYSVariables at indexes 1 to 200 from the Vsys column; index 0 is never
    ''' loaded, and sys(11) chooses the quantity format.
    ''' </summary>
    Public sys(200) As Byte
    Public pubStatementDefaults(9) As String
    Public pubDollarSign As String = "########0.00"
    Public pubVersion As String = "Version 2.8.2"
    Public pubCopyDate As String = "2015 - 2019"
    Public pubVendorAddress(4) As String
    Public pubReportPrinter As String
    Public pubReceiptPrinter As String
    Public pubVendorCode As String
    Public Const ErrTitle As String = "PO Error"
    'Product 
    Public pubPC As String = ""
    Public pubDes As String = ""
    Public pubVC As String = ""
    Public pubSU As String = ""
    Public pubSKU As String = ""
    Public pubCost As Decimal = 0
    Public pubCI As Decimal = 0
    Public pubCIon As Byte = 0
    Public pubGridFont As Integer = 8

    ''' <summary>
    ''' which 0 asks for a new PO number and which 1 asks for an existing one; any other value
    ''' returns Nothing. An empty result means the box was cancelled, left blank or rejected, and
    ''' the routine beeps in each of those cases.
    ''' </summary>
    Function CommonInputBox(ByVal which As Byte) As String
        If which = 0 Then                                          ' new PO number
            Dim NewIB As String = ""
            ' The leading line feeds push the prompt lower in the input box.
            NewIB = InputBox("" & vbLf & vbLf & vbLf & vbLf & "Enter New PO Number: ", "New Purchase Order Number")
            If NewIB = "" Then
                Beep()
                Return ""
            End If
            ' Only new numbers are length-checked: a 31-character entry beeps and returns "".
            If Len(NewIB) > 30 Then
                Beep()
                Return ""
            Else
                Return NewIB
            End If
        ElseIf which = 1 Then                                      ' existing PO number
            Dim NewIB As String = ""
            NewIB = InputBox("" & vbLf & vbLf & vbLf & vbLf & "Enter PO Number: ", "Purchase Order Number")
            If NewIB = "" Then
                Beep()
                Return ""
            Else
                Return NewIB
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Maps sys(11) values 0 to 3 to a format string; for example, 2 gives "####0.00#", so 3.5
    ''' shows as "3.50" and 3.125 as "3.125". Any other value returns "".
    ''' </summary>
    Function QuantityFix() As String
        Dim aFormat As String = ""
        If sys(11) = 0 Then
            aFormat = "########0.###"
        ElseIf sys(11) = 1 Then
            aFormat = "######0.0##"
        ElseIf sys(11) = 2 Then
            aFormat = "####0.00#"
        ElseIf sys(11) = 3 Then
            aFormat = "#####0.000"
        End If
        Return aFormat
    End Function

    ''' <summary>
    ''' Copies each ByteVar into sys(Vsys). The WHERE clause keeps the index inside the array's 0 to
    ''' 200 bounds. A ByteVar over 255 throws inside the Try, which shows the message and stops
    ''' loading the remaining rows.
    ''' </summary>
    Sub GetAllSYSVariables()
        Dim TheConnection = pubConnection & "RPOS.db3"
        Dim TheSQLString As String = "SELECT * FROM Variables WHERE Vsys > 0 and Vsys <= 200"
        Dim OneConnection As New SQLiteConnection(TheConnection)
        Dim OneAdapter As New SQLiteCommand(TheSQLString, OneConnection)
        ' Open and ExecuteReader run before the Try, so a missing or locked database raises its
        ' error to the caller.
        OneConnection.Open()
        Dim reader As SQLiteDataReader = OneAdapter.ExecuteReader
        Dim VsysAs As Integer = 0
        Try
            While reader.Read()
                VsysAs = NulltoInteger(reader("Vsys"))
                sys(VsysAs) = NullTobyte(reader("ByteVar"))
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, ErrTitle)
        Finally
            OneAdapter.Dispose()
            reader.Close()
            OneConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Maps DBNull to "" and trims every other value; NulltoEmptyNoTrim below keeps the spaces.
    ''' </summary>
    Function NulltoEmpty(ByVal anyString As Object) As String
        If IsDBNull(anyString) Then
            Dim aString As String = ""
            Return aString
        Else
            Return Trim(anyString.ToString)
        End If
    End Function

    Function NulltoEmptyNoTrim(ByVal anyString As Object) As String
        If IsDBNull(anyString) Then
            Dim aString As String = ""
            Return aString
        Else
            Return anyString.ToString
        End If
    End Function

    ''' <summary>
    ''' DBNull gives 0; a value Convert cannot read as a number throws to the caller.
    ''' </summary>
    Function NullToDecimal(ByVal anyValue As Object) As Decimal
        If IsDBNull(anyValue) Then
            Dim aValue As Decimal = 0.0
            Return aValue
        Else
            Dim aValue As Decimal = Convert.ToDecimal(anyValue)
            Return aValue
        End If
    End Function

    Function NullTobyte(ByVal anyValue As Object) As Byte
        If IsDBNull(anyValue) Then
            Dim aValue As Byte = 0
            Return aValue
        Else
            Dim aValue As Byte = Convert.ToByte(anyValue)
            Return aValue
        End If
    End Function

    Function NulltoInteger(ByVal anyValue As Object) As Integer
        If IsDBNull(anyValue) Then
            Dim aValue As Integer = 0
            Return aValue
        Else
            ' CInt rounds halves to the even number, so 2.5 becomes 2 and 3.5 becomes 4.
            Dim aValue As Integer = CInt(anyValue)
            Return aValue
        End If
    End Function

    Function NulltoInt64(ByVal anyValue As Object) As Int64
        If IsDBNull(anyValue) Then
            Dim aValue As Int64 = 0
            Return aValue
        Else
            Dim aValue As Int64 = Convert.ToInt64(anyValue)
            Return aValue
        End If
    End Function

    ''' <summary>
    ''' Opens po.pdf from LocalPath with whatever program Windows associates with PDF files.
    ''' </summary>
    Sub Helpme()
        Try
            System.Diagnostics.Process.Start(LocalPath & "\po.pdf")
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "PDF Association Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Strips commas and one leading dollar sign, then returns the rounded integer, or 0 if the
    ''' text is not numeric or out of range. For example, "$1,234.6" becomes "$1234.6", then
    ''' "1234.6", then 1235.
    ''' </summary>
    Function NumberCheckInteger(ByVal s As String) As Integer
        Dim n As Integer
        Dim slen As Integer = Len(s)
        ' Input longer than 14 characters returns 0 without being parsed.
        If slen > 14 Then                                       ' too many numbers to change .... bizarre outcome 
            s = "0"
            Return 0
        End If
        Dim i As Integer
        Dim j As Integer
        ' The loop bound is fixed at the starting length. After each removal the search restarts
        ' from position j, so "1,,2" becomes "1,2" and then "12".
        For j = 1 To slen
            i = InStr(j, s, ",", 0)
            If i <> 0 Then
                s = Left(s, i - 1) & Right(s, slen - i)
                slen = slen - 1
            End If
        Next
        i = InStr(1, s, "$", 0)
        If i = 1 Then
            s = Right(s, slen - 1)
        End If
        ' The range test keeps the assignment below from overflowing Integer.
        If IsNumeric(s) AndAlso Math.Round(CDbl(s)) >= Integer.MinValue AndAlso Math.Round(CDbl(s)) <= Integer.MaxValue Then
            ' The implicit String-to-Integer conversion rounds halves to even, the same as CInt.
            n = s
            Return n
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads the first row whose ProductCode equals findIt into the pub product fields. Only a miss
    ''' writes PassBackFromFormByte, so callers must preset it to tell a hit from a miss.
    ''' </summary>
    Sub CheckifExistsProduct(ByVal findIt As String)
        Dim strPO As String = ""
        Dim TheConnection = pubConnection & "Inventory.db3"
        strPO = "SELECT * FROM Products WHERE ProductCode =  @findit"
        Dim OneConnection As New SQLiteConnection(TheConnection)
        Dim OneCommand As New SQLiteCommand(strPO, OneConnection)
        OneConnection.Open()
        OneCommand.Parameters.AddWithValue("@findit", findIt)
        Dim ProductReader As SQLiteDataReader = OneCommand.ExecuteReader
        If ProductReader.HasRows() = False Then
            PassBackFromFormByte = 0
            ProductReader.Close()
            OneConnection.Close()
            Exit Sub
        End If
        ' pubPC takes the searched text rather than the stored column value.
        pubPC = findIt
        Try
            ProductReader.Read()
            pubDes = NulltoEmpty(ProductReader("DescriptionOne"))
            pubVC = NulltoEmpty(ProductReader("VendorCode"))
            pubSKU = NulltoEmpty(ProductReader("SKU"))
            pubSU = NulltoEmpty(ProductReader("SalesUnit"))
            pubCost = NullToDecimal(ProductReader("CurrentCost"))
            pubCI = NullToDecimal(ProductReader("InventoryQuantity"))
        Catch ex As Exception
            MessageBox.Show(ex.Message, ErrTitle)
        Finally
            ProductReader.Close()
            OneConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets PassBackFromFormByte to 1 if the product already appears on the given PO and to 0 if
    ''' not; on an exception the flag keeps its old value.
    ''' </summary>
    Sub CheckifExistsPOItem(ByVal findIt As String, ByVal ThisPONumber As String)
        Dim strPO As String = ""
        Dim TheConnection = pubConnection & "PO.db3"
        strPO = "SELECT * FROM PO WHERE ProductCode =  @findit AND PONumber = @ThisPONumber"
        Dim OneConnection As New SQLiteConnection(TheConnection)
        Dim OneCommand As New SQLiteCommand(strPO, OneConnection)
        Try
            OneConnection.Open()
            OneCommand.Parameters.AddWithValue("@findit", findIt)
            OneCommand.Parameters.AddWithValue("@ThisPONumber", ThisPONumber)
            Dim ProductReader As SQLiteDataReader = OneCommand.ExecuteReader
            If ProductReader.HasRows() = False Then
                PassBackFromFormByte = 0
            Else
                PassBackFromFormByte = 1
            End If
            ProductReader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ErrTitle)
        Finally
            OneConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads ByteVar for Vsys 9 from System.db3 and converts it to Byte, returning 0 either way. A
    ''' missing row becomes "", which CByte rejects, so the message is shown.
    ''' </summary>
    Function getExpirationDate() As Byte
        Dim strMonths As String = "SELECT ByteVar FROM Variables WHERE Vsys=9"
        Dim OneConnection As New SQLiteConnection(pubConnection & "System.db3")
        Try
            OneConnection.Open()
            Dim OneCommand As New SQLiteCommand(strMonths, OneConnection)
            Dim AmonthStr As String = Convert.ToString(OneCommand.ExecuteScalar())
            Dim Amonth As Byte = CByte(AmonthStr)
            OneCommand.Dispose()
            OneConnection.Close()
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message & ", " & Err.Number & " in getExpirationDate.  System.db3 is missing or coorupt.", ErrTitle)
            OneConnection.Close()
            Return 0
        Finally
        End Try
    End Function

    ''' <summary>
    ''' The bounds select only Vsys 10097, which sets the receipt printer, and 10098, which sets the
    ''' report printer; any printer without a row keeps its previous name.
    ''' </summary>
    Sub GetAllAlphaVariables(ByVal special As Byte)
        Dim TheConnection = pubConnection & "RPOS.db3"
        Dim TheSQLString As String = "SELECT * FROM Variables WHERE Vsys > 10096 and Vsys < 10099"
        Dim OneConnection As New SQLiteConnection(TheConnection)
        Dim OneAdapter As New SQLiteCommand(TheSQLString, OneConnection)
        OneConnection.Open()
        Dim reader As SQLiteDataReader = OneAdapter.ExecuteReader
        Dim VsysAs As Integer = 0
        Try
            While reader.Read()
                VsysAs = NulltoInteger(reader("Vsys"))
                If VsysAs = 10097 Then
                    pubReceiptPrinter = NulltoEmpty(reader("StringVar"))
                    pubReceiptPrinter = Trim(pubReceiptPrinter)
                ElseIf VsysAs = 10098 Then
                    pubReportPrinter = NulltoEmpty(reader("StringVar"))
                    pubReportPrinter = Trim(pubReportPrinter)
                Else
                End If
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   POsub-3 ", ErrTitle)
        Finally
            OneAdapter.Dispose()
            reader.Close()
            OneConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes strPrinterName the Windows default printer through the WScript.Network COM object,
    ''' then checks the name with PrinterSettings.IsValid. If the printer is unknown, the earlier
    ''' default is restored and False is returned.
    ''' </summary>
    Function SetDefaultSystemPrinter(ByVal strPrinterName As String) As Boolean
        Dim strDefault As String = ""
        Dim WshNetwork As Object = Nothing
        Dim oPrintDoc = New Printing.PrintDocument
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A new PrintDocument starts with the current default printer, so this records the
            ' printer to restore.
            strDefault = oPrintDoc.PrinterSettings.PrinterName
            WshNetwork = CreateObject("WScript.Network")
            WshNetwork.SetDefaultPrinter(strPrinterName)
            oPrintDoc.PrinterSettings.PrinterName = strPrinterName
            If oPrintDoc.PrinterSettings.IsValid Then
                Return True
            Else
                WshNetwork.SetDefaultPrinter(strDefault)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Please 'Report Printer' and 'Receipt Printer' in BriraRo at FILE, SELECT REPORT PRINTER", "Printer Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Restores the old default only if the COM object was created before the failure.
            If WshNetwork IsNot Nothing Then WshNetwork.SetDefaultPrinter(strDefault)
            Return False
        Finally
            ' Runs on every path, so the wait cursor never stays on after a return or an error.
            Cursor.Current = Cursors.Default
            WshNetwork = Nothing
            oPrintDoc = Nothing
        End Try
    End Function
End Module
