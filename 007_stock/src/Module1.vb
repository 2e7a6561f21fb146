' Holds the program-wide state and helpers that the forms share through public module fields.
' Dialogs hand results back through the PassBackFromForm fields, and the Null* helpers turn
' database DBNull values into plain defaults. Each database routine builds its connection string
' by appending a file name, Inventory.db3 or RPOS.db3, to pubConnection, so pubConnection must be
' set before any of them runs. Settings load from the RPOS Variables table into sys and the
' printer fields. readRpos and writeToRpos move the stock-session fields to and from one row of
' that table.
Imports System.Data.SQLite
Imports System.Drawing.Printing

Module Module1
    Public pubPONumber As String
    Public pubTrainMode As String
    Public pubConnection As String
    Public LocalPath As String
    Public POSPath As String
    Public qFormat As String
    Public LookupPass As String
    Public Looking As Integer
    Public pubPassLookups As String
    ''' <summary>
    ''' Indexes 0 to 200 line up with Vsys values, so GetAllSYSVariables can store each row's
    ''' ByteVar at sys(Vsys).
    ''' </summary>
    Public sys(200) As Byte
    Public pubConnectionWithFolder As String
    Public pubConnectwithPassword As String
    Public pubpassXportSQL As Object
    Public pubXportRowid As Integer
    ''' <summary>
    ''' The PassBackFromForm fields carry a dialog's result to its caller after the dialog closes.
    ''' For example, LocateSession sets the string to the typed text and the integer to 0 on OK or
    ''' -12 on cancel.
    ''' </summary>
    Public PassBackFromFormByte As Byte
    Public PassBackFromFormDecimal As Decimal
    Public PassBackFromFormString As String
    Public PassBackFromFormInteger As Integer
    Public pubOrderorReceive As Byte
    Public pubVendorCode As String
    Public pubStatementDefaults(9) As String
    Public pubShowView As String = ""
    Public pubDollarSign As String = "########0.00"
    Public pubVendorAddress(4) As String
    Public pubFont As Object = "Courier New, 9.75pt"
    Public pubPC As String = ""
    Public pubDes As String = ""
    Public pubVC As String = ""
    Public pubSU As String = ""
    Public pubSKU As String = ""
    Public pubCost As Decimal = 0.0
    ''' <summary>
    ''' These three session fields are saved by writeToRpos and restored by readRpos, which both use
    ''' the same Variables row.
    ''' </summary>
    Public pubSessionInProgress As Byte = 0
    Public pubSessionDeptNum As Integer = 0
    Public pubSessionDeptName As String = ""
    Public pubReportPrinter As String
    Public pubReceiptPrinter As String
    Public pubVersion As String = "Version 2.3.2"
    Public pubCopyDate As String = "2017-2019"
    Public pubGridFont As Integer = 8
    Public Const ErrTitle As String = "Error"
    Public pubCI As Decimal = 0.0
    Public pubCIon As Byte = 0
    ''' <summary>
    ''' Picks a quantity format from the setting in sys(11). For example, a value of 2 gives
    ''' "####0.00#", which shows at least two decimals and at most three. Any value other than 0 to
    ''' 3 returns an empty string.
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
    ''' <summary>
    ''' DBNull becomes an empty string; any other value is converted with ToString and trimmed.
    ''' </summary>
    Function NulltoEmpty(ByVal anyString As Object) As String
        If IsDBNull(anyString) Then
            Dim myReturnString As String = ""
            Return myReturnString
        Else
            Return Trim(anyString.ToString)
        End If
    End Function

    ''' <summary>
    ''' Same as NulltoEmpty but keeps leading and trailing spaces, for fields where padding matters.
    ''' </summary>
    Public Function NulltoEmptyNoTrim(ByVal anyString As Object) As String
        If IsDBNull(anyString) Then
            Dim myReturnString As String = ""
            Return myReturnString
        Else
            Return anyString.ToString
        End If
    End Function
    ''' <summary>
    ''' DBNull gives 0. Other values go through Convert.ToDecimal, which throws on text that isn't a
    ''' number.
    ''' </summary>
    Function NullToDecimal(ByVal anyValue As Object) As Decimal
        If IsDBNull(anyValue) Then
            Dim a As Decimal = 0.0
            Return a
        Else
            Dim b As Decimal = Convert.ToDecimal(anyValue)
            Return b
        End If
    End Function
    ''' <summary>
    ''' Convert.ToByte throws OverflowException for values outside 0 to 255, so only byte-sized
    ''' columns should be read this way.
    ''' </summary>
    Function NullTobyte(ByVal anyValue As Object) As Byte
        If IsDBNull(anyValue) Then
            Dim myReturnByte As Byte = 0
            Return myReturnByte
        Else
            Dim myReturnByte As Byte = Convert.ToByte(anyValue)
            Return myReturnByte
        End If
    End Function
    ''' <summary>
    ''' CInt rounds fractions to the nearest even number, so a stored 2.5 becomes 2 and 3.5 becomes
    ''' 4.
    ''' </summary>
    Public Function NulltoInteger(ByVal anyValue As Object) As Integer
        If IsDBNull(anyValue) Then
            Dim myReturnValue As Integer = 0
            Return myReturnValue
        Else
            Dim myReturnValue As Integer = CInt(anyValue)
            Return myReturnValue
        End If
    End Function
    Function NulltoInt64(ByVal anyValue As Object) As Int64
        If IsDBNull(anyValue) Then
            Dim myReturnValue As Int64 = 0
            Return myReturnValue
        Else
            Dim myReturnValue As Int64 = Convert.ToInt64(anyValue)
            Return myReturnValue
        End If
    End Function
    ''' <summary>
    ''' Returns -999 as a failure marker for input longer than 14 characters or text that isn't
    ''' numeric. For example, "42" gives 42, "abc" gives -999 and "3.7" is rounded by CInt to 4.
    ''' </summary>
    Function NumberCheckInteger(ByVal s As String) As Integer
        Dim lenz As Integer = Len(s)
        Dim number As Integer
        If lenz > 14 Then
            s = "0"
            Return -999
        End If
        If IsNumeric(s) = True Then
            number = CInt(s)
            Return number
        Else
            Return -999
        End If
    End Function
    ''' <summary>
    ''' Reports its result through PassBackFromFormByte rather than a return value: 1 when no Stock
    ''' row has this ProductCode, 0 when one exists. Callers read that field right after the call.
    ''' </summary>
    Public Sub CheckifExistsProduct(ByVal findIt As String)
        Dim Connection As String
        Dim SelectQuery As String = ""
        Dim myReader As SQLiteDataReader
        Connection = pubConnection & "Inventory.db3"
        SelectQuery = "SELECT * FROM Stock WHERE ProductCode =  @findit"
        Dim dbCon As New SQLiteConnection(Connection)
        Dim dbCmd As New SQLiteCommand(SelectQuery, dbCon)
        dbCon.Open()
        ' The code is bound as a parameter, so quotes or other special characters in it are
        ' treated as data, not SQL.
        dbCmd.Parameters.AddWithValue("@findit", findIt)
        myReader = dbCmd.ExecuteReader
        If Not myReader.HasRows Then
            PassBackFromFormByte = 1
        Else
            PassBackFromFormByte = 0
        End If
        myReader.Close()
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Always returns 0 whatever the data.
    ''' </summary>
    Public Function getExpirationDate() As Byte
        Return CByte(0)
    End Function
    ''' <summary>
    ''' Builds the Stock table with ProductCode as its primary key, so two rows can't share a code,
    ''' and with every column non-null and given a default.
    ''' </summary>
    Public Sub createStockTable()
        Dim myConnectionString As String = ""
        Dim myQueryString As String = ""

        myQueryString = "CREATE TABLE Stock(ProductCode varchar(18) PRIMARY KEY Not Null Default '', Description varchar(25) Not Null Default '', StockPerBooks numeric(18,3) Not Null Default 0, StockPerInventory numeric(18,3) Not Null Default 0,"
        myQueryString &= " InvMinusBooks numeric(18,3) Not Null Default 0, Location varchar(30) Not Null Default '', SKU varchar(30) Not Null Default '')"
        myConnectionString = pubConnection & "Inventory.db3"
        Dim db3Connection As New SQLiteConnection(myConnectionString)
        db3Connection.Open()
        Dim db3Command As New SQLiteCommand(myQueryString, db3Connection)
        ' Any error, such as the table already existing, is caught and ignored, so a repeat call
        ' has no visible effect.
        Try
            db3Command.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            db3Command.Dispose()
            db3Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row from Stock but keeps the table itself. Errors are shown to the user rather
    ''' than thrown.
    ''' </summary>
    Public Sub deleteStock()
        Dim myConnectionString As String = ""
        Dim myQueryString As String = ""
        myQueryString = "DELETE FROM Stock"
        myConnectionString = pubConnection & "Inventory.db3"
        Dim db3Connection As New SQLiteConnection(myConnectionString)
        db3Connection.Open()
        Dim db3Command As New SQLiteCommand(myQueryString, db3Connection)
        Try
            db3Command.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, ErrTitle)
        Finally
            db3Command.Dispose()
            db3Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the session state into the Variables row whose Vsys is 141: the department number to
    ''' IntegerVar, the in-progress flag to ByteVar, the name to StringVar, and DecimalVar is reset
    ''' to 0. This is an UPDATE only, so if that row is missing nothing is stored.
    ''' </summary>
    Public Sub writeToRpos()
        Dim myConnectionString As String
        Dim myQueryString As String
        myQueryString = "UPDATE Variables Set ByteVar=@ByteVar,IntegerVar=@IntegerVar, DecimalVar=@DecimalVar, StringVar = @StringVar WHERE Vsys = @Vsys"
        myConnectionString = pubConnection & "RPOS.db3"
        Dim Connection As New SQLiteConnection(myConnectionString)
        Connection.Open()
        Dim Command As New SQLiteCommand(myQueryString, Connection)
        Command.Parameters.AddWithValue("@Vsys", 141)
        Command.Parameters.AddWithValue("@IntegerVar", pubSessionDeptNum)
        Command.Parameters.AddWithValue("@ByteVar", pubSessionInProgress)
        Command.Parameters.AddWithValue("@DecimalVar", 0)
        Command.Parameters.AddWithValue("@StringVar", pubSessionDeptName)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
    End Sub
    ''' <summary>
    ''' Loads the same row that writeToRpos writes back into the three session fields. If the row is
    ''' absent, the fields keep their current values.
    ''' </summary>
    Public Sub readRpos()
        Dim myConnectionString As String = pubConnection & "RPOS.db3"
        Dim SelectQuery As String = "SELECT * FROM Variables WHERE Vsys=141"
        Dim dbCon As New SQLiteConnection(myConnectionString)
        Dim dbCmd As New SQLiteCommand(SelectQuery, dbCon)
        dbCon.Open()
        Dim myReader As SQLiteDataReader = dbCmd.ExecuteReader
        Dim i As Integer = 0
        Try
            Do While myReader.Read
                pubSessionDeptNum = NulltoInteger(myReader.Item("IntegerVar"))
                pubSessionInProgress = NullTobyte(myReader.Item("ByteVar"))
                pubSessionDeptName = NulltoEmpty(myReader.Item("StringVar"))
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, ErrTitle)
        Finally
            dbCmd.Dispose()
            myReader.Close()
            dbCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes the named printer the Windows default through the WScript.Network COM object. It
    ''' returns True only if PrintDocument then accepts the name as valid; otherwise it puts the
    ''' earlier default back and returns False.
    ''' </summary>
    Public Function SetDefaultSystemPrinter(ByVal strPrinterName As String) _
   As Boolean
        Dim pd As PrintDocument
        Dim strOldDefaultPrinter As String = ""
        Dim objWshProxy As Object = Nothing
        pd = New PrintDocument
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Reads the current default before changing it, so both failure paths can restore it.
            strOldDefaultPrinter = pd.PrinterSettings.PrinterName
            objWshProxy = CreateObject("WScript.Network")
            objWshProxy.SetDefaultPrinter(strPrinterName)
            pd.PrinterSettings.PrinterName = strPrinterName
            If pd.PrinterSettings.IsValid Then
                Return True
            Else
                objWshProxy.SetDefaultPrinter(strOldDefaultPrinter)
                Return False
            End If
        Catch ex As Exception
            ' Any exception shows a printer-setup message and tries to restore the previous
            ' default.
            MessageBox.Show("Please 'Report Printer' and 'Receipt Printer' in Ralvatra Express at FILE, SELECT REPORT PRINTER", "Printer Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objWshProxy.SetDefaultPrinter(strOldDefaultPrinter)
            Return False
        Finally
            ' Runs on every path, so the wait cursor is always cleared.
            Cursor.Current = Cursors.Default
            objWshProxy = Nothing
            pd = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The range 10096 to 10099, both ends excluded, selects only Vsys 10097 (the receipt printer)
    ''' and 10098 (the report printer). The StringVar of each row becomes the matching printer name.
    ''' </summary>
    Public Sub GetAllAlphaVariables(special As Byte)
        Dim myConnectionString As String = ""
        Dim myQueryString As String = ""
        Dim SelectQuery As String = ""
        myConnectionString = pubConnection & "RPOS.db3"
        SelectQuery = "SELECT * FROM Variables WHERE Vsys > 10096 and Vsys < 10099"
        Dim dbCon As New SQLiteConnection(myConnectionString)
        Dim dbCmd As New SQLiteCommand(SelectQuery, dbCon)
        dbCon.Open()
        Dim myReader As SQLiteDataReader = dbCmd.ExecuteReader
        Dim i As Integer = 0
        Try
            While myReader.Read
                i = NulltoInteger(myReader.Item("Vsys"))
                If i = 10097 Then
                    pubReceiptPrinter = NulltoEmpty(myReader.Item("StringVar"))
                    pubReceiptPrinter = Trim(pubReceiptPrinter)
                ElseIf i = 10098 Then
                    pubReportPrinter = NulltoEmpty(myReader.Item("StringVar"))
                    pubReportPrinter = Trim(pubReportPrinter)
                Else
                End If
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   POsub-3 ", ErrTitle)
        Finally
            dbCmd.Dispose()
            myReader.Close()
            dbCon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies ByteVar from each Variables row with Vsys from 1 to 200 into sys at that index. The
    ''' upper bound matches the array's last index, 200; sys(0) is never filled here.
    ''' </summary>
    Public Sub GetAllSYSVariables(ByVal whichVars As Byte)
        Dim myConnectionString As String = ""
        Dim myQueryString As String = ""
        Dim SelectQuery As String = ""
        myConnectionString = pubConnection & "RPOS.db3"
        SelectQuery = "SELECT * FROM Variables WHERE Vsys > 0 and Vsys <= 200"
        Dim dbCon As New SQLiteConnection(myConnectionString)
        Dim dbCmd As New SQLiteCommand(SelectQuery, dbCon)
        dbCon.Open()
        Dim myReader As SQLiteDataReader = dbCmd.ExecuteReader
        Dim i As Integer = 0

        Try
            Do While myReader.Read
                i = NulltoInteger(myReader.Item("Vsys"))
                sys(i) = NullTobyte(myReader.Item("ByteVar"))
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, ErrTitle)
        Finally
            dbCmd.Dispose()
            myReader.Close()
            dbCon.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens stocktake.pdf from LocalPath with whatever program Windows has associated with .pdf
    ''' files. If no association exists, it shows a message telling the user to open the manual by
    ''' hand.
    ''' </summary>
    Public Sub helpMe()
        Try
            System.Diagnostics.Process.Start(LocalPath & "stocktake.pdf")
        Catch ex As Exception
            MessageBox.Show("Your Windows needs an Association with .pdf files or you will need to open the instruction manual directly from your .pdf program (stocktake.pdf).", "PDF Association Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Module
