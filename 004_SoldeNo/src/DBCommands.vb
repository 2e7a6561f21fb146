Imports System.IO
Imports System.Data.SQLite

''' <summary>
''' Database routines of the register. Settings are rows of RPOS.db3 Variables, by Vsys:
''' 1-200 sys() (ByteVar; 96/98 the other register running/editing, 97/99 this one);
''' 201-203 tax 1-3 (DecimalVar rate, IntegerVar on/off, ByteVar rounding, StringVar name);
''' 211-213 tax minimum (DecimalVar) and apply mode (ByteVar); 221-223 cash buttons; 230 saved
''' sale counter, 231 last transaction number, 232 daily report sequence (IntegerVar);
''' 233 alternate receipt font size; 234 clock tick; 300-405 password level of permission 0-105;
''' StringVar 10001-10005 colours, 10006-10007 touch colours, 10010-10015 receipt heading,
''' 10020-10032 tender names, 10050-10053 quote words, 10060-10068 second monitor, 10070-10085
''' receipt words, 10095 banner (IntegerVar speed), 10097/10098 printers, 10099 registration
''' (IntegerVar uses), 10100-10103 MerchantWARE, 10110-10116 e-mail, 10120-10129 statement
''' headings, 10130 second backup folder. Drawer totals are RPOS.db3 DrawersNet; the expiry is
''' in System.db3 Variables (1 date, 2 date of issue, 3 code, 21 PLUS21 used).
''' </summary>
Module DBCommands
    Private Const ErrTitle As String = "BriraRo Error Message"

    Private Function RPOSConnection() As String
        Return pubConnectionWithFolder & pubTrainMode & "RPOS.db3;busy_timeout=1000"
    End Function

    Private Function DBConnection(ByVal name As String) As String
        Return pubConnectionWithFolder & pubTrainMode & name & ";busy_timeout=1000"
    End Function

    ''' <summary>Runs one statement with @p0, @p1 ... and returns the rows it changed.</summary>
    Private Function RunSQL(ByVal connectionString As String, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using con As New SQLiteConnection(connectionString)
            con.Open()
            Using cmd As New SQLiteCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>Variables rows from Vsys first to last: ByteVar, IntegerVar, DecimalVar, StringVar.</summary>
    Private Function GetVariables(ByVal first As Integer, ByVal last As Integer) As Dictionary(Of Integer, Object())
        Dim rows As New Dictionary(Of Integer, Object())
        Using con As New SQLiteConnection(RPOSConnection())
            con.Open()
            Using cmd As New SQLiteCommand("SELECT Vsys, ByteVar, IntegerVar, DecimalVar, StringVar FROM Variables WHERE Vsys >= @first AND Vsys <= @last", con)
                cmd.Parameters.AddWithValue("@first", first)
                cmd.Parameters.AddWithValue("@last", last)
                Using reader As SQLiteDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        rows(NulltoInteger(reader("Vsys"))) = New Object() {NullTobyte(reader("ByteVar")), NulltoInteger(reader("IntegerVar")), NullToDecimal(reader("DecimalVar")), NulltoEmpty(reader("StringVar"))}
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>Writes Variables rows {Vsys, ByteVar, IntegerVar, DecimalVar, StringVar}; a missing row is added.</summary>
    Private Sub PutVariables(ByVal rows As List(Of Object()))
        Using con As New SQLiteConnection(RPOSConnection())
            con.Open()
            Using trans As SQLiteTransaction = con.BeginTransaction()
                For Each row As Object() In rows
                    Using cmd As New SQLiteCommand("UPDATE Variables SET ByteVar = @b, IntegerVar = @i, DecimalVar = @d, StringVar = @s WHERE Vsys = @v", con, trans)
                        cmd.Parameters.AddWithValue("@v", row(0))
                        cmd.Parameters.AddWithValue("@b", row(1))
                        cmd.Parameters.AddWithValue("@i", row(2))
                        cmd.Parameters.AddWithValue("@d", row(3))
                        cmd.Parameters.AddWithValue("@s", row(4))
                        If cmd.ExecuteNonQuery() = 0 Then
                            cmd.CommandText = "INSERT INTO Variables (Vsys, ByteVar, IntegerVar, DecimalVar, StringVar) VALUES (@v, @b, @i, @d, @s)"
                            cmd.ExecuteNonQuery()
                        End If
                    End Using
                Next
                trans.Commit()
            End Using
        End Using
    End Sub

    Private Function Text(ByVal rows As Dictionary(Of Integer, Object()), ByVal vsys As Integer, ByVal defaultText As String) As String
        If rows.ContainsKey(vsys) AndAlso CStr(rows(vsys)(3)) <> "" Then Return CStr(rows(vsys)(3))
        Return defaultText
    End Function

    Private Function Number(ByVal rows As Dictionary(Of Integer, Object()), ByVal vsys As Integer, ByVal column As Integer) As Object
        If rows.ContainsKey(vsys) Then Return rows(vsys)(column)
        Return 0
    End Function

    ''' <summary>
    ''' The text settings by Vsys, with the array and index each one fills.
    ''' </summary>
    Private Function AlphaRows() As List(Of Object())
        Dim list As New List(Of Object())
        For i As Integer = 1 To 5 : list.Add({10000 + i, RalvatraColors, i}) : Next
        For i As Integer = 0 To 1 : list.Add({10006 + i, TouchColors, i}) : Next
        For i As Integer = 0 To 5 : list.Add({10010 + i, wpinvoice, i}) : Next
        For i As Integer = 0 To 12 : list.Add({10020 + i, wpwptend, i}) : Next
        For i As Integer = 0 To 3 : list.Add({10050 + i, pubOrderWords, i}) : Next
        For i As Integer = 0 To 15 : list.Add({10070 + i, pubRcptWords, i}) : Next
        For i As Integer = 0 To 9 : list.Add({10120 + i, pubStatementDefaults, i}) : Next
        Return list
    End Function

    ''' <summary>
    ''' 0 loads sys() and the number settings and password levels; 1 only the password levels;
    ''' 2 only the network flags sys(96)-sys(99).
    ''' </summary>
    Public Sub GetAllSYSVariables(ByVal whichVars As Byte)
        Try
            If whichVars = 2 Then
                Dim flags = GetVariables(96, 99)
                For i As Integer = 96 To 99
                    sys(i) = CByte(Number(flags, i, 0))
                Next
                Exit Sub
            End If
            Dim rows = GetVariables(1, 405)
            For i As Integer = 0 To 105
                pubPassLevels(i) = CByte(Number(rows, 300 + i, 0))
            Next
            If whichVars = 1 Then Exit Sub
            For i As Integer = 1 To 200
                sys(i) = CByte(Number(rows, i, 0))
            Next
            pubTax1Rate = CDec(Number(rows, 201, 2)) : pubTax1OnOff = CInt(Number(rows, 201, 1)) : pubTax1Round = CByte(Number(rows, 201, 0)) : pubTax1Long = Text(rows, 201, "Tax 1")
            pubTax2Rate = CDec(Number(rows, 202, 2)) : pubTax2OnOff = CInt(Number(rows, 202, 1)) : pubTax2Round = CByte(Number(rows, 202, 0)) : pubTax2Long = Text(rows, 202, "Tax 2")
            pubTax3Rate = CDec(Number(rows, 203, 2)) : pubTax3OnOff = CInt(Number(rows, 203, 1)) : pubTax3Round = CByte(Number(rows, 203, 0)) : pubTax3Long = Text(rows, 203, "Tax 3")
            pubMinimumTax1 = CDec(Number(rows, 211, 2)) : pubMinimumTax2 = CDec(Number(rows, 212, 2)) : pubMinimumTax3 = CDec(Number(rows, 213, 2))
            pubTax2Apply = CByte(Number(rows, 212, 0)) : pubTax3Apply = CByte(Number(rows, 213, 0))
            For i As Integer = 0 To 2
                pubDenominations(i) = CDec(Number(rows, 221 + i, 2))
            Next
            pubSavedTransNum = CInt(Number(rows, 230, 1))
            pubDMSRsequence = CInt(Number(rows, 232, 1))
            If CDec(Number(rows, 233, 2)) > 0 Then pubAlternateFontSize = CSng(Number(rows, 233, 2))
            ' sys(140) = 3 keeps money to three decimals.
            pubdecimals = If(sys(140) = 3, 3, 2)
            pubDollarSign = If(sys(140) = 3, "########0.000", "########0.00")
            qFormat = QuantityFix()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetAllSYSVariables", ErrTitle)
        End Try
    End Sub

    ''' <summary>
    ''' 0 loads every text setting; 1 only the second-monitor words and picture; 3 only the card
    ''' processor and e-mail settings. Printers are read every time.
    ''' </summary>
    Public Sub GetAllAlphaVariables(ByVal special As Byte)
        Try
            Dim rows = GetVariables(10001, 10200)
            pubReceiptPrinter = Text(rows, 10097, "")
            pubReportPrinter = Text(rows, 10098, "")
            If special = 0 Or special = 1 Then
                For i As Integer = 0 To 7
                    pubMonitorWords(i) = Text(rows, 10060 + i, "")
                Next
                PubLocalMMImage = Text(rows, 10068, "")
            End If
            If special = 0 Or special = 3 Then
                pubMWCertName = Text(rows, 10100, "") : pubMWSiteID = Text(rows, 10101, "")
                pubMWKey = Text(rows, 10102, "") : pubMWStoreName = Text(rows, 10103, "")
                pubSMTP = Text(rows, 10110, "") : pubAuthenticationName = Text(rows, 10111, "")
                pubAuthenticationPassword = Text(rows, 10112, "") : pubFromEmailAddress = Text(rows, 10113, "")
                pubToEmailAddress = Text(rows, 10114, "") : pubEmailSubject = Text(rows, 10115, "")
                pubMessageOut = Text(rows, 10116, "")
            End If
            If special <> 0 Then Exit Sub
            For Each a As Object() In AlphaRows()
                DirectCast(a(1), String())(CInt(a(2))) = Text(rows, CInt(a(0)), "")
            Next
            If Trim(RalvatraColors(1)) = "" Then DefaultColors()
            pubScrollingText = Text(rows, 10095, "")
            If CInt(Number(rows, 10095, 1)) > 0 Then pubScrollSpeed = CInt(Number(rows, 10095, 1))
            pubRegistrationNo = Text(rows, 10099, "")
            pubTimesAccessed = CInt(Number(rows, 10099, 1))
            pubBackup2 = Text(rows, 10130, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetAllAlphaVariables", ErrTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Saves settings: 0 every text and number setting, 2 sys() (not the network flags 96-99,
    ''' which PutStandby keeps), 3 password levels, 6 the clock tick, 7 registration code and use
    ''' count, 11 the saved-sale counter, 12 second-monitor words and picture, 14 quote words.
    ''' </summary>
    Public Sub PutCRVariables(ByVal which As Byte)
        Dim rows As New List(Of Object())
        Select Case which
            Case 0
                For Each a As Object() In AlphaRows()
                    rows.Add({a(0), 0, 0, 0D, DirectCast(a(1), String())(CInt(a(2))) & ""})
                Next
                rows.Add({201, pubTax1Round, pubTax1OnOff, pubTax1Rate, pubTax1Long})
                rows.Add({202, pubTax2Round, pubTax2OnOff, pubTax2Rate, pubTax2Long})
                rows.Add({203, pubTax3Round, pubTax3OnOff, pubTax3Rate, pubTax3Long})
                rows.Add({211, 0, 0, pubMinimumTax1, ""})
                rows.Add({212, pubTax2Apply, 0, pubMinimumTax2, ""})
                rows.Add({213, pubTax3Apply, 0, pubMinimumTax3, ""})
                For i As Integer = 0 To 2
                    rows.Add({221 + i, 0, 0, pubDenominations(i), ""})
                Next
                rows.Add({232, 0, pubDMSRsequence, 0D, ""})
                rows.Add({233, 0, 0, CDec(pubAlternateFontSize), ""})
                rows.Add({10095, 0, pubScrollSpeed, 0D, pubScrollingText})
                rows.Add({10097, 0, 0, 0D, pubReceiptPrinter & ""})
                rows.Add({10098, 0, 0, 0D, pubReportPrinter & ""})
                Dim mail() As String = {pubMWCertName, pubMWSiteID, pubMWKey, pubMWStoreName}
                For i As Integer = 0 To 3 : rows.Add({10100 + i, 0, 0, 0D, mail(i) & ""}) : Next
                mail = {pubSMTP, pubAuthenticationName, pubAuthenticationPassword, pubFromEmailAddress, pubToEmailAddress, pubEmailSubject, pubMessageOut}
                For i As Integer = 0 To 6 : rows.Add({10110 + i, 0, 0, 0D, mail(i) & ""}) : Next
                rows.Add({10130, 0, 0, 0D, pubBackup2 & ""})
            Case 3
                For i As Integer = 0 To 105 : rows.Add({300 + i, pubPassLevels(i), 0, 0D, ""}) : Next
            Case 2
                For i As Integer = 1 To 200
                    If i < 96 Or i > 99 Then rows.Add({i, sys(i), 0, 0D, ""})
                Next
            Case 6
                rows.Add({234, 0, 0, 0D, Now.Ticks.ToString})
            Case 7
                rows.Add({10099, 0, pubTimesAccessed, 0D, pubRegistrationNo & ""})
            Case 11
                rows.Add({230, 0, pubSavedTransNum, 0D, ""})
            Case 12
                For i As Integer = 0 To 7 : rows.Add({10060 + i, 0, 0, 0D, pubMonitorWords(i) & ""}) : Next
                rows.Add({10068, 0, 0, 0D, PubLocalMMImage & ""})
            Case 14
                For i As Integer = 0 To 3 : rows.Add({10050 + i, 0, 0, 0D, pubOrderWords(i) & ""}) : Next
        End Select
        Try
            PutVariables(rows)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   PutCRVariables " & which, ErrTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Network flags of this register (Register 1) with this PC's name: 0 standby/locked, 1
    ''' running, 2 grid editing ended, 7 running (grid editing starts), 11 grid being edited.
    ''' </summary>
    Public Sub PutStandby(ByVal which As Byte)
        Dim vsys As Integer = If(which = 2 Or which = 11, 99, 97)
        Dim flag As Byte = If(which = 0 Or which = 2, CByte(0), CByte(1))
        Try
            PutVariables(New List(Of Object()) From {New Object() {vsys, flag, 0, 0D, pubPCName & ""}})
            sys(vsys) = flag
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   PutStandby", ErrTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Receipt words: the stock words, or with sys(111) = 1 the own words saved by receipt setup.
    ''' </summary>
    Public Sub ReceiptWords()
        Dim words() As String = {"Date:", "Time:", "SubTotal", "Total", "Refunded", "Tendered", "Change", "Tax Exempt #", "Sales Receipt", "Items", "Copy", "CASH", "CHECK", "OTHER CARD", "ON ACCOUNT", "DEBIT"}
        Dim rows As New Dictionary(Of Integer, Object())
        Try
            If sys(111) = 1 Then rows = GetVariables(10070, 10085)
        Catch ex As Exception
        End Try
        For i As Integer = 0 To 15
            pubRcptWords(i) = Text(rows, 10070 + i, words(i))
        Next
    End Sub

    ''' <summary>
    ''' Gives blank tender names their stock names and saves them, so a new register starts with
    ''' named tenders.
    ''' </summary>
    Public Sub GetSetDefaultEntryContants()
        Dim names() As String = {"CASH", "CHECK", "DEBIT", "VISA", "MASTERCARD", "AMEX", "DISCOVER", "OTHER CARD", "ON ACCOUNT", "", "", "", ""}
        Dim changed As Boolean = False
        For i As Integer = 0 To 8
            If Trim(wpwptend(i)) = "" Then wpwptend(i) = names(i) : changed = True
        Next
        If changed Then PutCRVariables(0)
    End Sub

    ''' <summary>
    ''' The stored expiry: 0 the date ("" none yet, "O/R" start again, "Bad" unreadable or
    ''' stopped), 1 the date the last code was entered, 2 its code, 21 "1" once PLUS21 is used.
    ''' </summary>
    Public Function getExpirationDate(ByVal which As Byte) As String
        Dim vsys As Integer = If(which = 0, 1, If(which = 1, 2, If(which = 2, 3, 21)))
        Try
            Using con As New SQLiteConnection(pubConnectionWithFolder & "System.db3;busy_timeout=1000")
                con.Open()
                Using cmd As New SQLiteCommand("SELECT ByteVar, StringVar FROM Variables WHERE Vsys = @v", con)
                    cmd.Parameters.AddWithValue("@v", vsys)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If Not reader.Read() Then Return If(which = 21, "0", "")
                        If which = 21 Then Return NullTobyte(reader("ByteVar")).ToString
                        Return NulltoEmpty(reader("StringVar"))
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Return If(which = 0, "Bad", "")
        End Try
    End Function

    ''' <summary>
    ''' Stores a new expiry (designation 0, 1, 3, 21, 30), a restart of the trial (99) or a stop
    ''' (98). 12 marks missing register days elsewhere and stores nothing here.
    ''' </summary>
    Public Sub PutExpirationDate(ByVal endDate As String, ByVal startDate As String, ByVal designation As Integer, ByVal code As String)
        If designation = 12 Then Exit Sub
        Dim con As String = pubConnectionWithFolder & "System.db3;busy_timeout=1000"
        Dim sql As String = "INSERT OR REPLACE INTO Variables (Vsys, ByteVar, IntegerVar, StringVar) VALUES (@p0, @p1, @p2, @p3)"
        Try
            If designation = 99 Or designation = 98 Then
                RunSQL(con, sql, 1, 0, designation, If(designation = 99, "O/R", "Bad"))
                Exit Sub
            End If
            RunSQL(con, sql, 1, 0, designation, endDate)
            RunSQL(con, sql, 2, 0, designation, startDate)
            RunSQL(con, sql, 3, 0, designation, code)
            If designation = 21 Then RunSQL(con, sql, 21, 1, designation, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   PutExpirationDate", ErrTitle)
        End Try
    End Sub

    Private Function TFileName() As String
        Return POSPath & pubTrainMode & "TFile.trn"
    End Function

    ''' <summary>
    ''' The open sale as a binary record: 1 appends it to the T-file (PubBinaryLocation = where;
    ''' PassBackFromFormByte = 1 if it failed), 0 reads it back from PubBinaryLocation, 11 and
    ''' 12 write and read the file named in PassBackFromFormString. A read that fails leaves
    ''' PubBinaryLocation = -1.
    ''' </summary>
    Public Sub TfileBinary(ByVal mode As Byte)
        Try
            If mode = 1 Or mode = 11 Then
                Using stream As New FileStream(If(mode = 1, TFileName(), PassBackFromFormString), If(mode = 1, FileMode.Append, FileMode.Create))
                    PubBinaryLocation = CInt(stream.Position)
                    pubBinaryFileExtension = 0
                    Using w As New BinaryWriter(stream)
                        w.Write(LinesInTrans)
                        For i As Integer = 1 To LinesInTrans
                            w.Write(wpProductNum(i) & "") : w.Write(wpDes(i) & "") : w.Write(wpDes2(i) & "") : w.Write(wpunit(i) & "") : w.Write(wpSerialNum(i) & "")
                            w.Write(wpQuantity(i)) : w.Write(wpPrice(i)) : w.Write(wpOriginalPrice(i)) : w.Write(wpTransDiscount(i)) : w.Write(wpQTYDiscount(i)) : w.Write(wpPromoDiscount(i))
                            w.Write(wpPriceCode(i)) : w.Write(wpType(i)) : w.Write(wpSTax(i)) : w.Write(wpDept(i)) : w.Write(wpCommissionCode(i))
                        Next
                        For Each s As String In {CustCode, pubCustPriceCode, cFirstName, cLastName, Add1, Add2, City, custState, ZIP, Phone, pubTaxXNum, EmployID}
                            w.Write(s & "")
                        Next
                        w.Write(pubCustIDed) : w.Write(pubNoTaxFlag) : w.Write(pubTaxExemptFlag)
                        For Each d As Decimal In {pubTransDiscount, pubManualTax1, pubManualTax2, pubManualTax3}
                            w.Write(d)
                        Next
                        For i As Integer = 0 To 13
                            If i < 13 Then w.Write(wptend(i))
                            w.Write(pubHoldRefNums(i) & "") : w.Write(pubHoldRefPosition(i))
                        Next
                    End Using
                End Using
            Else
                Using stream As New FileStream(If(mode = 0, TFileName(), PassBackFromFormString), FileMode.Open, FileAccess.Read)
                    stream.Position = If(mode = 0, PubBinaryLocation, 0)
                    Using r As New BinaryReader(stream)
                        Dim lines As Integer = r.ReadInt32()
                        If lines < 0 Or lines > 301 Then Throw New InvalidDataException()
                        For i As Integer = 1 To lines
                            wpProductNum(i) = r.ReadString() : wpDes(i) = r.ReadString() : wpDes2(i) = r.ReadString() : wpunit(i) = r.ReadString() : wpSerialNum(i) = r.ReadString()
                            wpQuantity(i) = r.ReadDecimal() : wpPrice(i) = r.ReadDecimal() : wpOriginalPrice(i) = r.ReadDecimal() : wpTransDiscount(i) = r.ReadDecimal() : wpQTYDiscount(i) = r.ReadDecimal() : wpPromoDiscount(i) = r.ReadDecimal()
                            wpPriceCode(i) = r.ReadByte() : wpType(i) = r.ReadByte() : wpSTax(i) = r.ReadByte() : wpDept(i) = r.ReadByte() : wpCommissionCode(i) = r.ReadByte()
                        Next
                        CustCode = r.ReadString() : pubCustPriceCode = r.ReadString() : cFirstName = r.ReadString() : cLastName = r.ReadString()
                        Add1 = r.ReadString() : Add2 = r.ReadString() : City = r.ReadString() : custState = r.ReadString() : ZIP = r.ReadString()
                        Phone = r.ReadString() : pubTaxXNum = r.ReadString() : PubEmployIDReturning = r.ReadString()
                        pubCustIDed = r.ReadByte() : pubNoTaxFlag = r.ReadInt32() : pubTaxExemptFlag = r.ReadInt32()
                        pubTransDiscount = r.ReadDecimal() : pubManualTax1 = r.ReadDecimal() : pubManualTax2 = r.ReadDecimal() : pubManualTax3 = r.ReadDecimal()
                        For i As Integer = 0 To 13
                            If i < 13 Then wptend(i) = r.ReadDecimal()
                            pubHoldRefNums(i) = r.ReadString() : pubHoldRefPosition(i) = r.ReadInt32()
                        Next
                        LinesInTrans = lines
                    End Using
                End Using
            End If
        Catch ex As Exception
            If mode = 1 Or mode = 11 Then
                MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   TfileBinary", ErrTitle)
                PassBackFromFormByte = 1
            End If
            PubBinaryLocation = -1
        End Try
    End Sub

    ''' <summary>
    ''' Next transaction number of all registers sharing RPOS.db3 (mode 0 a new sale, 1 a new
    ''' number for the sale on screen); sets TNumString. -1 when it cannot be had.
    ''' </summary>
    Public Function GetNextTransNumberNet(ByVal mode As Byte) As Integer
        Try
            Using con As New SQLiteConnection(RPOSConnection())
                con.Open()
                Using trans As SQLiteTransaction = con.BeginTransaction()
                    Using cmd As New SQLiteCommand("UPDATE Variables SET IntegerVar = IntegerVar + 1 WHERE Vsys = 231", con, trans)
                        If cmd.ExecuteNonQuery() = 0 Then
                            cmd.CommandText = "INSERT INTO Variables (Vsys, IntegerVar) VALUES (231, 1)"
                            cmd.ExecuteNonQuery()
                        End If
                        cmd.CommandText = "SELECT IntegerVar FROM Variables WHERE Vsys = 231"
                        pubTNumInteger = Convert.ToInt32(cmd.ExecuteScalar())
                    End Using
                    trans.Commit()
                End Using
            End Using
            TNumString = pubTNumInteger.ToString
            Return pubTNumInteger
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetNextTransNumberNet", ErrTitle)
            Return -1
        End Try
    End Function

    ''' <summary>The receipt just written (POSPath temprcpt.api); "" if there is none.</summary>
    Public Function GetReceipt() As String
        Try
            Return File.ReadAllText(POSPath & "temprcpt.api")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Mode 0: the stored receipt text of transaction tnum ("" none). Mode 1: finds its saved
    ''' lines: PubBinaryLocation = their place (-1 a sales return, -2 voided), "Error" when there
    ''' are none. Mode 2: the sale's date text ("" none).
    ''' </summary>
    Public Function GetReceiptFromDB(ByVal tnum As Integer, ByVal mode As Byte) As String
        Dim answer As String = ""
        Try
            Using con As New SQLiteConnection(DBConnection("Receipts.db3"))
                con.Open()
                Dim sql As String = "SELECT ReceiptInfo FROM ReceiptCopys WHERE TransNumber = @t ORDER BY Sequence"
                If mode <> 0 Then sql = "SELECT PastTFileExtension, PastTransLocation, TransDate FROM SavedTransInfo WHERE TransNumber = @t"
                Using cmd As New SQLiteCommand(sql, con)
                    cmd.Parameters.AddWithValue("@t", tnum)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If mode = 0 Then
                            While reader.Read()
                                answer &= NulltoEmpty(reader("ReceiptInfo"))
                            End While
                        ElseIf Not reader.Read() Then
                            If mode = 1 Then PubBinaryLocation = -3 : answer = "Error"
                        ElseIf mode = 1 Then
                            pubBinaryFileExtension = NulltoInteger(reader("PastTFileExtension"))
                            PubBinaryLocation = NulltoInteger(reader("PastTransLocation"))
                        Else
                            answer = NulltoEmpty(reader("TransDate"))
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetReceiptFromDB", ErrTitle)
            If mode = 1 Then PubBinaryLocation = -3 : answer = "Error"
        End Try
        Return answer
    End Function

    ''' <summary>The number of the last sale this PC recorded (SavedTransInfo), 0 when none.</summary>
    Public Function GetLastTransNumber() As Integer
        Try
            Using con As New SQLiteConnection(DBConnection("Receipts.db3"))
                con.Open()
                Using cmd As New SQLiteCommand("SELECT IFNULL(MAX(TransNumber), 0) FROM SavedTransInfo WHERE TransNumber > 0 AND PastPCName = @pc", con)
                    cmd.Parameters.AddWithValue("@pc", pubPCName & "")
                    Return Convert.ToInt32(cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetLastTransNumber", ErrTitle)
            Return 0
        End Try
    End Function

    ''' <summary>Drawer totals of one PC into wptend(0..12) (0 where it has none).</summary>
    Public Sub GetDrawersNet(ByVal pcName As String)
        Array.Clear(wptend, 0, 13)
        Try
            Using con As New SQLiteConnection(RPOSConnection())
                con.Open()
                Using cmd As New SQLiteCommand("SELECT * FROM DrawersNet WHERE PCName = @pc", con)
                    cmd.Parameters.AddWithValue("@pc", pcName & "")
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.Read() Then
                            For i As Integer = 0 To 12
                                wptend(i) = NullToDecimal(reader("Tender" & i))
                            Next
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetDrawersNet", ErrTitle)
        End Try
    End Sub

    ''' <summary>Stores wptend(0..12) as this PC's drawer totals (1 from Drawers, 4 after a paid out).</summary>
    Public Sub PutDrawersNet(ByVal mode As Byte)
        DrawersNetWrite("Tender{0} = @p{0}", 1, 0)
    End Sub

    ''' <summary>
    ''' Adds the sale's tenders to this PC's drawer (cash less the change); a return or void
    ''' takes them out.
    ''' </summary>
    Public Sub PutDrawersNetTender()
        DrawersNetWrite("Tender{0} = Tender{0} + @p{0}", If(pubReturnFlag <> 0 Or pubVoidFlag <> 0, -1, 1), pubChange)
    End Sub

    Private Sub DrawersNetWrite(ByVal setTemplate As String, ByVal sign As Integer, ByVal change As Decimal)
        Dim parts As New List(Of String)
        Dim values As New List(Of Object)
        For i As Integer = 0 To 12
            parts.Add(String.Format(setTemplate, i))
            values.Add((wptend(i) - If(i = 0, change, 0D)) * sign)
        Next
        values.Add(pubPCName & "")
        Try
            CheckifDrawerExists()
            RunSQL(RPOSConnection(), "UPDATE DrawersNet SET " & String.Join(", ", parts) & " WHERE PCName = @p13", values.ToArray())
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   DrawersNet", ErrTitle)
        End Try
    End Sub

    ''' <summary>Adds this PC's DrawersNet row when it has none.</summary>
    Public Sub CheckifDrawerExists()
        Try
            RunSQL(RPOSConnection(), "INSERT OR IGNORE INTO DrawersNet (PCName) VALUES (@p0)", pubPCName & "")
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   CheckifDrawerExists", ErrTitle)
        End Try
    End Sub

    ''' <summary>Cash paid out today, this month and this year (SalesTotals 320, 340, 360).</summary>
    Public Sub GetPaidOutTotal()
        Try
            Using con As New SQLiteConnection(DBConnection("Inventory.db3"))
                con.Open()
                For i As Integer = 0 To 2
                    Using cmd As New SQLiteCommand("SELECT CurrentTotals FROM SalesTotals WHERE Record = @r", con)
                        cmd.Parameters.AddWithValue("@r", 320 + 20 * i)
                        Dim v As Object = cmd.ExecuteScalar()
                        pubDayMonthYearPOut(i) = If(v Is Nothing, 0D, NullToDecimal(v))
                    End Using
                Next
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetPaidOutTotal", ErrTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The answer is left in PassBackFromFormByte: 1 when no Products row has this ProductCode,
    ''' 0 when one does.
    ''' </summary>
    Public Sub CheckifExistsProduct(ByVal findIt As String, ByVal mode As Byte)
        Using con As New SQLiteConnection(DBConnection("Inventory.db3"))
            con.Open()
            Using cmd As New SQLiteCommand("SELECT ProductCode FROM Products WHERE ProductCode = @findIt", con)
                cmd.Parameters.AddWithValue("@findIt", findIt)
                PassBackFromFormByte = If(cmd.ExecuteScalar() Is Nothing, CByte(1), CByte(0))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Brings an older database up to date: 0 CustomerAccounts (Inventory), 1 PaidOut (History),
    ''' 2 SavedTransInfo.CustomerCode (Receipts). temppath goes between LocalPath and the file
    ''' name ("\Store2\B"); a database that is not there is skipped, as is a change already made.
    ''' </summary>
    Public Sub CreateARTable(ByVal temppath As String, ByVal whichone As Byte)
        Dim names() As String = {"Inventory.db3", "History.db3", "Receipts.db3"}
        Dim sql() As String = {"CREATE TABLE IF NOT EXISTS CustomerAccounts (CustomerCode TEXT NOT NULL REFERENCES Customers(CustomerCode) ON DELETE NO ACTION ON UPDATE CASCADE, " &
            "LastName TEXT, FirstName TEXT, TransactionNumber INTEGER, TransactionDate TEXT, ProductCode TEXT, Reference TEXT, Quantity NUMERIC, " &
            "ItemCharge NUMERIC, ItemPayment NUMERIC, Charge NUMERIC, Payment NUMERIC, AccountCode INTEGER, Sync INTEGER DEFAULT 0, IdentityKey INTEGER PRIMARY KEY AUTOINCREMENT)",
            "CREATE TABLE IF NOT EXISTS PaidOut (TransactionDate TEXT, TransactionTime TEXT, Amount NUMERIC, Explanation TEXT, Sync INTEGER DEFAULT 0, CashierID TEXT, IdentityKey INTEGER PRIMARY KEY AUTOINCREMENT)",
            "ALTER TABLE SavedTransInfo ADD COLUMN CustomerCode TEXT DEFAULT ''"}
        If whichone > 2 Then Exit Sub
        Dim file As String = LocalPath & temppath & names(whichone)
        If Not IO.File.Exists(file) Then Exit Sub
        Try
            RunSQL("Data Source=" & file & ";busy_timeout=1000", sql(whichone))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Record ranges of SalesTotals: 0 month (departments 100-199, totals 321-340), 1 year
    ''' (200-299, 341-360).
    ''' </summary>
    Private Function PeriodRecords(ByVal period As Byte) As String
        If period = 0 Then Return "(Record BETWEEN 100 AND 199 OR Record BETWEEN 321 AND 340)"
        Return "(Record BETWEEN 200 AND 299 OR Record BETWEEN 341 AND 360)"
    End Function

    ''' <summary>1 when the month (0) or year (1) totals are all zero, i.e. already closed.</summary>
    Public Function GetIfCleared(ByVal which As Byte) As Integer
        Try
            Using con As New SQLiteConnection(DBConnection("Inventory.db3"))
                con.Open()
                Using cmd As New SQLiteCommand("SELECT COUNT(*) FROM SalesTotals WHERE CurrentTotals <> 0 AND " & PeriodRecords(which), con)
                    Return If(Convert.ToInt32(cmd.ExecuteScalar()) = 0, 1, 0)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   GetIfCleared", ErrTitle)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Month close: 3 keeps the month totals in the column of monthName; 1 zeroes the month
    ''' totals, 2 the year totals.
    ''' </summary>
    Public Sub PutClearSales(ByVal which As Byte, ByVal monthName As String)
        Dim sql As String = "UPDATE SalesTotals SET CurrentTotals = 0 WHERE " & PeriodRecords(If(which = 1, CByte(0), CByte(1)))
        If which = 3 Then
            If Array.IndexOf(Globalization.DateTimeFormatInfo.InvariantInfo.MonthNames, monthName) < 0 Or monthName = "" Then Exit Sub
            sql = "UPDATE SalesTotals SET [" & monthName & "] = CurrentTotals WHERE " & PeriodRecords(0)
        End If
        ClearRun("Inventory.db3", sql, "PutClearSales")
    End Sub

    ''' <summary>Products period totals: 1 month, 2 year, 3 life.</summary>
    Public Sub PutClearProducts(ByVal which As Byte)
        Dim period As String = If(which = 1, "Month", If(which = 2, "Year", "Life"))
        ClearRun("Inventory.db3", "UPDATE Products SET " & period & "Qty = 0, " & period & "Sales = 0", "PutClearProducts")
    End Sub

    ''' <summary>Employee period totals: 1 month, 2 year, 3 life.</summary>
    Public Sub PutClearEmployee(ByVal which As Byte)
        Dim sql As String = "UPDATE Employee SET LifeSales = 0"
        If which = 1 Then sql = "UPDATE Employee SET MonthSales = 0, MonthCommissionProducts = 0, MonthCommissionServices = 0"
        If which = 2 Then sql = "UPDATE Employee SET YearSales = 0, YearCommissionProducts = 0, YearCommissionServices = 0"
        ClearRun("Inventory.db3", sql, "PutClearEmployee")
    End Sub

    ''' <summary>Customers period totals: 0 month, 1 year, 2 life.</summary>
    Public Sub PutClearCustomers(ByVal which As Byte)
        Dim sql As String = "UPDATE Customers SET LifeSales = 0, LifeReturns = 0"
        If which = 0 Then sql = "UPDATE Customers SET MonthToDateSales = 0"
        If which = 1 Then sql = "UPDATE Customers SET YearToDateSales = 0, YearReturns = 0"
        ClearRun("Inventory.db3", sql, "PutClearCustomers")
    End Sub

    ''' <summary>
    ''' Deletes rows dated on or before dateText (yyyy-mm-dd): 0 past receipts, 1 product history,
    ''' 2 transaction log, 3 tax exempt, 4 and 6 card information, 5 the saved lines of past sales
    ''' (held sales stay).
    ''' </summary>
    Public Sub PutClearPastQuery(ByVal which As Byte, ByVal dateText As String)
        Dim dbs() As String = {"Receipts.db3", "History.db3", "History.db3", "Inventory.db3", "History.db3", "Receipts.db3", "History.db3"}
        Dim sql() As String = {"ReceiptCopys WHERE substr(TransDate, 1, 10) <= @p0", "ProductHistory WHERE substr(TransactionDate, 1, 10) <= @p0",
            "TransactionLog WHERE substr(TransactionDate, 1, 10) <= @p0", "TaxExempt WHERE substr(TransactionDate, 1, 10) <= @p0",
            "CardInfo WHERE substr(TransactionDate, 1, 10) <= @p0", "SavedTransInfo WHERE TransNumber >= 0 AND substr(TransDate, 1, 10) <= @p0",
            "CardInfo WHERE substr(TransactionDate, 1, 10) <= @p0"}
        If which > 6 Then Exit Sub
        ClearRun(dbs(which), "DELETE FROM " & sql(which), "PutClearPastQuery", dateText)
    End Sub

    Private Sub ClearRun(ByVal db As String, ByVal sql As String, ByVal where As String, ByVal ParamArray values() As Object)
        Try
            RunSQL(DBConnection(db), sql, values)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   " & where, ErrTitle)
        End Try
    End Sub
End Module
