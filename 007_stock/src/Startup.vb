' Runs the launcher form for stock-taking sessions: on load it builds the data folder path and the
' connection prefix, and each button then starts a session, writes and opens an inventory status
' report, or closes the form. Starting a session goes through getNewSession, which runs
' deleteStock, copies matching TypeCode=0 products from Inventory.db3 into the Stock table and
' then shows DBMain modally. The report path is showDepts, which must fill clssDeptName through
' GetDeptNames2 before GetProductInfo writes the text file through the shared objWriter, temp0 and
' temp1. Choices made in the DeptSession and LocateSession dialogs come back through the shared
' PassBackFromFormInteger and PassBackFromFormString.
Imports SQL = System.Data.SQLite

Public Class Startup
    ''' <summary>
    ''' Label half of the next report line; Prnt writes temp0 followed by temp1.
    ''' </summary>
    Private temp0 As String
    Private temp1 As String
    Private clssfnum As Integer
    ''' <summary>
    ''' Department names indexed by department number (slots 0 to 101), filled by GetDeptNames2 and
    ''' read by GetProductInfo for the report headings.
    ''' </summary>
    Private clssDeptName(101) As String
    ''' <summary>
    ''' Opened and closed inside GetProductInfo only; Prnt writes through it, so Prnt can only be
    ''' called while that report is being written.
    ''' </summary>
    Dim objWriter As System.IO.StreamWriter
    Private Sub Startup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim keyAscii As Integer : keyAscii = AscW(e.KeyChar)
        ' Esc (key code 27) is marked handled and routed to the Cancel handler, so it closes the
        ' form the same way Button3 does.
        If keyAscii = 27 Then : e.Handled = True : Button3_Click(sender, New System.EventArgs) : End If 'ESCAPE
    End Sub
    Private Sub Startup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalPath = Application.ExecutablePath
        ' Drops the last 13 characters of the executable path to get the folder prefix; POSPath,
        ' TempData and the report file are all built on this prefix.
        LocalPath = Microsoft.VisualBasic.Left(LocalPath, Len(LocalPath) - 13)
        POSPath = LocalPath & "POSData\"
        ' Prefix only: each query appends a file name such as RPOS.db3 or Inventory.db3 to form
        ' the full data source.
        pubConnection = "Data Source=" & POSPath
        GetAllSYSVariables(0)
        qFormat = QuantityFix()
        Button1.Text = "Start a New Inventory Session for All Products"
        Button2.Text = "Start a New Inventory Session for a Specific Department"
        Button3.Text = "Cancel"
        Button4.Text = "View Current Inventory Status Report"
        Button5.Text = "Stocktake PDF Instruction Manual"
        Button6.Text = "Start a New Inventory Session for a Specific Location"
        createStockTable()
        readRpos()
        GetAllAlphaVariables(False)
    End Sub
    ''' <summary>
    ''' With allorone=0 it loads every department name into clssDeptName; with allorone=1 it looks
    ''' up one department and returns its name through PassBackFromFormString and
    ''' pubSessionDeptName.
    ''' </summary>
    Public Sub GetDeptNames2(ByVal allorone As Byte, ByVal mydept As Integer) 'GET DEPARTMENT NAMES
        Dim mycommand As SQL.SQLiteCommand
        Dim myconnection As SQL.SQLiteConnection
        Dim sqlconnect As String
        Dim myreader As SQL.SQLiteDataReader
        Dim SQLstmt As String
        Dim clsssys As Integer
        ' Department 0 has no Variables row, so its name is returned directly without opening the
        ' database.
        If mydept = 0 And allorone = 1 Then PassBackFromFormString = "Unspecified Department" : Exit Sub
        sqlconnect = pubConnection & "RPOS.db3"
        If allorone = 0 Then
            ' The exclusive bounds cover Vsys 12001 to 12099, and each row lands at index Vsys
            ' minus 12000, e.g. Vsys 12005 fills clssDeptName(5).
            SQLstmt = "SELECT * FROM Variables WHERE Vsys > 12000 and Vsys < 12100"
        Else
            SQLstmt = "SELECT * FROM Variables WHERE Vsys=" & (12000 + mydept).ToString
        End If
        myconnection = New SQL.SQLiteConnection(sqlconnect)
        mycommand = New SQL.SQLiteCommand(SQLstmt, myconnection)
        myconnection.Open()
        myreader = mycommand.ExecuteReader()
        clsssys = 0
        Try
            While myreader.Read()
                clsssys = NulltoInteger(myreader("Vsys")) - 12000 : clssDeptName(clsssys) = NulltoEmpty(myreader("StringVar"))
                ' In single-department mode the last row read wins; if no row matches, both
                ' globals keep their previous values.
                If allorone = 1 Then PassBackFromFormString = clssDeptName(clsssys) : pubSessionDeptName = clssDeptName(clsssys)
            End While
        Catch myerror As Exception
            MessageBox.Show(myerror.Message() & vbCrLf & vbCrLf & "At:   RenviTro-40", "Error") 'check 5/25/2015
        Finally
            mycommand.Dispose()
            myreader.Close()
            myconnection.Close()
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        showDepts()
    End Sub
    Sub showDepts()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Names must be loaded first, because GetProductInfo falls back to "Department n" for
            ' any blank clssDeptName slot.
            GetDeptNames2(0, 0)  '45:     v8.2  GET DEPARTMENT NAMES 
            GetProductInfo(0, 0) '43:     v8.2 RET Department Names 
            Cursor.Current = Cursors.Default
            ' sys(136) picks the viewer: 3 WordPad, 1 Notepad, 2 the Windows file association; any
            ' other value uses the bundled viewer with pubFont.
            If sys(136) = 3 Then Process.Start("wordpad", LocalPath & "TempData\deptrpt.txt") : Exit Sub 'Wordpad 
            If sys(136) = 1 Then Process.Start("notepad", LocalPath & "TempData\deptrpt.txt") : Exit Sub 'Notepad 
            If sys(136) = 2 Then Process.Start(LocalPath & "TempData\deptrpt.txt") : Exit Sub 'Windows Associated App.
            Process.Start(LocalPath & "regitpad.exe", "/" & (LocalPath & "TempData\deptrpt.txt").Replace("\"c, IO.Path.DirectorySeparatorChar) & " /" & Chr(34) & " " & pubFont & Chr(34)) : Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message() & vbCrLf & vbCrLf & "At:   RenviTro-42", "Error") 'check 5/25/2015
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reads every TypeCode=0 product, buckets it by department 0 to 99, counts positive, zero and
    ''' negative quantities, and writes database totals followed by one block per department to
    ''' TempData\deptrpt.txt.
    ''' </summary>
    Public Sub GetProductInfo(ByVal WhichReport As Byte, ByVal WhichDept As Integer)
        Dim mycommand As SQL.SQLiteCommand
        Dim myconnection As SQL.SQLiteConnection
        Dim myreader As SQL.SQLiteDataReader
        Dim sqlconnect, SQLstmt As String, myrow As Byte
        Dim Counter As Integer, CounterNeg As Integer, CounterZero As Integer
        Dim mytotal As Integer, tempInvQty As Decimal, zary(99) As Decimal, zarynum As Integer
        Dim grandttl As Decimal, valnegary(99) As Integer, valzeroary(99) As Integer, VariousVars(99) As Integer
        Dim theproductnumber As Integer, zarytotal As Decimal, ttlPos As Integer, ttlNeg As Integer, ttlZero As Integer, grandTotal As Integer
        Dim uqty As Decimal : uqty = 0
        zarynum = 0 : mytotal = 0 : ttlPos = 0 : ttlNeg = 0 : ttlZero = 0 : grandTotal = 0 : grandttl = 0
        ReDim valnegary(99), valzeroary(99), VariousVars(99)
        Dim intformat As String
        intformat = "########0.00"
        If sys(140) = 3 Then intformat = "#######0.000" 'set int format
        Dim sqll As String : sqll = ""
        sqll = "SELECT DepartmentNumber,InventoryQuantity FROM Products WHERE TypeCode=0"
        sqlconnect = pubConnection & "Inventory.db3"
        myconnection = New SQL.SQLiteConnection(sqlconnect)
        mycommand = New SQL.SQLiteCommand(sqll, myconnection)
        myconnection.Open()
        myreader = mycommand.ExecuteReader()
        Try
            While myreader.Read()
                theproductnumber = NulltoInteger(myreader("DepartmentNumber"))
                tempInvQty = NullToDecimal(myreader("InventoryQuantity"))
                ' Department numbers outside 0 to 99 are counted under department 0 so the
                ' fixed-size arrays are never indexed out of range.
                If theproductnumber < 0 Or theproductnumber > 99 Then theproductnumber = 0
                ' Only positive quantities are summed; e.g. dept 7 rows of 3, 0 and -2 give
                ' zary(7)=3, VariousVars(7)=1, valzeroary(7)=1, valnegary(7)=1.
                If tempInvQty > 0 Then
                    zary(theproductnumber) += tempInvQty
                    VariousVars(theproductnumber) += 1
                    grandttl += tempInvQty
                Else
                    If tempInvQty = 0 Then
                        valzeroary(theproductnumber) += 1
                    Else
                        If tempInvQty < 0 Then valnegary(theproductnumber) += 1
                    End If
                End If
            End While
        Catch myerror As Exception
            MessageBox.Show(myerror.Message() & vbCrLf & vbCrLf & "At:   RenviTro-41", "Error") 'check 5/25/2015
            ' Rethrows after the message, so showDepts shows a second error and skips opening the
            ' report; no file is written.
            Throw
        Finally
            myreader.Close()
            myconnection.Close()
        End Try
        For myrow = 0 To 99
            grandTotal += VariousVars(myrow) + valnegary(myrow) + valzeroary(myrow)
            ttlPos += VariousVars(myrow)
            ttlNeg += valnegary(myrow)
            ttlZero += valzeroary(myrow)
        Next
        ' Rounds to sys(11) decimals with halves going away from zero, e.g. 2.345 at 2 places
        ' becomes 2.35.
        grandttl = Math.Round(grandttl, CInt(sys(11)), MidpointRounding.AwayFromZero)
        System.IO.Directory.CreateDirectory(LocalPath & "\TempData")
        ' False overwrites any earlier report rather than appending to it.
        objWriter = New System.IO.StreamWriter(LocalPath & "\TempData\deptrpt.txt", False)
        Dim dateString As String
        dateString = DateTime.Now.ToString("dd/MMM/yyyy  HH:mm")
        objWriter.WriteLine("INVENTORY STATUS REPORT - " & dateString)
        objWriter.WriteLine("Note: For Inventory Items Where TypeCode=0--Not for Service Items Where TypeCode=1")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("************************************************************")
        objWriter.WriteLine("PRODUCT DATABASE TOTALS")
        temp0 = "Total Number of Line Items (where TypeCode=0) in Database: " : temp1 = grandTotal.ToString : Prnt()
        temp0 = "Number of Line Items Showing a Positive Inventory Quantity: " : temp1 = Format(ttlPos, qFormat) : Prnt()
        temp0 = "Number of Line Items Showing a Negative Inventory Quantity: " : temp1 = Format(ttlNeg, qFormat) : Prnt()
        temp0 = "Number of Line Items Showing a Zero Inventory Quantity: " : temp1 = Format(ttlZero, qFormat) : Prnt()
        temp0 = "Total Quantity of Positive Inventory Items in in Database: " : temp1 = Format(grandttl, qFormat) : Prnt()
        objWriter.WriteLine("************************************************************")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        objWriter.WriteLine("")
        For myrow = 0 To 99
            ' Departments with no products at all are left out of the report.
            If VariousVars(myrow) = 0 And valnegary(myrow) = 0 And valzeroary(myrow) = 0 Then GoTo P1
            zary(myrow) = Math.Round(zary(myrow), CInt(sys(11)), MidpointRounding.AwayFromZero)
            temp1 = ""
            If myrow = 0 Then
                temp0 = "Unspecified Department " & myrow.ToString
            Else
                ' Blank names are replaced in the shared array itself, so the fallback also
                ' remains for later callers.
                If Trim(clssDeptName(myrow)) = "" Then clssDeptName(myrow) = "Department " & myrow.ToString
                temp0 = myrow.ToString & "-" & clssDeptName(myrow)
            End If
            Prnt()
            temp0 = "Total Number of Line Items in Department: " : temp1 = (VariousVars(myrow) + valnegary(myrow) + valzeroary(myrow)).ToString : Prnt()
            temp0 = "Number of Line Items Showing a Positive Inventory Quantity: " : temp1 = Format(VariousVars(myrow), qFormat) : Prnt()
            temp0 = "Number of Line Items Showing a Negative Inventory Quantity: " : temp1 = Format(valnegary(myrow), qFormat) : Prnt()
            temp0 = "Number of Line Items Showing a Zero Inventory Quantity: " : temp1 = Format(valzeroary(myrow), qFormat) : Prnt()
            temp0 = "Total Quantity of Positive Inventory Items in Department: " : temp1 = Format(zary(myrow), qFormat) : Prnt()
            objWriter.WriteLine("") : objWriter.WriteLine("")
P1:     Next
        objWriter.Close()
    End Sub
    Private Sub Prnt()
        objWriter.WriteLine(temp0 & temp1)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim example As Integer : example = getExpirationDate()
        If example = 1 Then MessageBox.Show("Sorry, this Module Requires Ralvatra Express Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Stop) : Exit Sub
        ' Presets 100, a value outside 0 to 99, so if the dialog leaves it unchanged the checks
        ' below end the handler without starting a session.
        PassBackFromFormInteger = 100 : DeptSession.ShowDialog() : DeptSession.Dispose() : GoTo P1
P1:     If PassBackFromFormInteger = -12 Then Exit Sub
        If PassBackFromFormInteger < 0 Or PassBackFromFormInteger > 99 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' Mode 1 filters the copy by DepartmentNumber equal to the department chosen in the
        ' dialog.
        getNewSession(1)
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' oneorall selects the filter: 1 uses the department in PassBackFromFormInteger, 3 the
    ''' location in PassBackFromFormString, and any other value copies all TypeCode=0 products.
    ''' </summary>
    Public Sub getNewSession(ByVal oneorall As Byte)
        deleteStock()
        Dim mycommand As SQL.SQLiteCommand
        Dim myconnection As SQL.SQLiteConnection
        Dim sqlconnect, SQLstmt As String
        sqlconnect = ""
        Dim SQLfrag1, SQLfrag2, SQLfrag3 As String
        If oneorall = 1 Then
            SQLfrag1 = "INSERT INTO Stock(ProductCode, Description, StockPerBooks,Location,SKU) "
            SQLfrag2 = "SELECT ProductCode, DescriptionOne,InventoryQuantity,Location,SKU From Products Where TypeCode=0"
            SQLfrag3 = " AND DepartmentNumber= " & PassBackFromFormInteger.ToString
        ElseIf oneorall = 3 Then
            SQLfrag1 = "INSERT INTO Stock(ProductCode, Description, StockPerBooks,Location,SKU) "
            ' An empty location string selects the products whose Location is blank instead of
            ' matching on the text.
            If PassBackFromFormString = "" Then
                SQLfrag2 = "SELECT ProductCode, DescriptionOne,InventoryQuantity,Location,SKU From Products Where TypeCode=0"
                SQLfrag3 = " AND LENGTH(Location)=0"
            Else
                SQLfrag2 = "SELECT ProductCode, DescriptionOne,InventoryQuantity,Location,SKU From Products Where TypeCode=0"
                SQLfrag3 = " AND Location= @loc"
            End If
            ' The integer is overwritten only after the filters are built; in mode 1 it is still
            ' needed in SQLfrag3, so it is kept there.
            PassBackFromFormInteger = 200
        Else
            SQLfrag1 = "INSERT INTO Stock(ProductCode, Description, StockPerBooks, Location,SKU) "
            SQLfrag2 = "SELECT ProductCode, DescriptionOne,InventoryQuantity,Location,SKU From Products Where TypeCode=0"
            SQLfrag3 = ""
            PassBackFromFormInteger = 101
        End If
        SQLstmt = SQLfrag1 & SQLfrag2 & SQLfrag3
        sqlconnect = pubConnection & "Inventory.db3"
        myconnection = New SQL.SQLiteConnection(sqlconnect)
        myconnection.Open()
        mycommand = New SQL.SQLiteCommand(SQLstmt, myconnection)
        ' The location is bound as a parameter, so quotes inside a location name do not break the
        ' statement.
        If oneorall = 3 AndAlso PassBackFromFormString <> "" Then mycommand.Parameters.AddWithValue("@loc", PassBackFromFormString)
        Try
            mycommand.ExecuteNonQuery()
            ' Runs after the insert so each copied row gets its own negative, e.g. StockPerBooks
            ' 12 gives InvMinusBooks -12.
            SQLstmt = "Update Stock SET InvMinusBooks = StockPerBooks * -1 " 'Creates mirror image negative of In-Stock Quantity
            mycommand = New SQL.SQLiteCommand(SQLstmt, myconnection)
            mycommand.ExecuteNonQuery()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message().ToString, "Error") 'check 5/25/2015
            ' On failure DBMain is not shown, though Finally still disposes the command and closes
            ' the connection.
            Exit Sub
        Finally
            mycommand.Dispose()
            myconnection.Close()
        End Try
        ' Shown modally, so the caller closes this form only after DBMain is dismissed.
        DBMain.ShowDialog()
        DBMain.Dispose()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim example As Integer : example = getExpirationDate()
        If example = 1 Then MessageBox.Show("Sorry, this Module Requires Ralvatra Express Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Stop) : Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' The all-products path needs no dialog; getNewSession(0) sets 101 itself as well.
        PassBackFromFormInteger = 101 : getNewSession(0)
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Startup_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Only the value 50 triggers the prompt; otherwise the form stays open for a new choice.
        If pubSessionInProgress <> 50 Then Exit Sub
        Dim s As String : s = "Inventory Session in Process, select OK to proceed." & vbCr & vbCr & _
       "(If you want to End this Session, select OK, then 'End Session' off the top line menu.)"
        If pubSessionInProgress = 50 Then
            ' Both answers close this form, OK only after DBMain has been shown and closed.
            If MessageBox.Show(s, "Session in Process", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                DBMain.ShowDialog()
                DBMain.Dispose()
                Me.Close()
            Else
                Me.Close()
            End If
        End If
        Exit Sub
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        helpMe()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim example As Integer : example = getExpirationDate()
        If example = 1 Then MessageBox.Show("Sorry, this Module Requires Ralvatra Express Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Stop) : Exit Sub
        ' Same preset of 100 as Button2, so leaving the location dialog without a choice ends the
        ' handler here.
        PassBackFromFormInteger = 100 : LocateSession.ShowDialog() : LocateSession.Dispose() : GoTo P1
P1:     If PassBackFromFormInteger = -12 Then Exit Sub
        If PassBackFromFormInteger < 0 Or PassBackFromFormInteger > 99 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' The location itself is read from PassBackFromFormString; the integer serves only as the
        ' range check above.
        getNewSession(3)
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub
End Class
