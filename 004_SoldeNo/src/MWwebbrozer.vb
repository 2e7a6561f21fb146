' Takes card payments for the current transaction through a hosted payment page and a SOAP retail
' client, then writes each recorded result as a row in a local SQLite history database. On load
' the form POSTs a URL-encoded sale request into the embedded browser. When the browser reaches
' the processed page, the query string is split into the shared pubStr result fields and a 21-slot
' array that is handed to PutCardDataMW. MWVoid and MWRefund call the SOAP client directly, fill
' the same kind of array, and also end in PutCardDataMW. Data moves through shared module-level
' variables such as TNumString, pubPassAmounttoCC, EmployID and the pubStr fields rather than
' through parameters.
Imports System.Text
Imports SoldeNo.MW

Public Class MWwebbrozer
    ''' <summary>
    ''' Set on every DocumentCompleted to the browser's current URL, and read only inside that
    ''' handler.
    ''' </summary>
    Private clssresultURL As String
    Private clssHoldHeight As Integer
    Private clssHoldTop As Integer

    Private Sub MWwebbrozer_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim postData As Byte()
        Dim ascii As New ASCIIEncoding
        Dim postDataAscii As String
        ' Stays "False" unless sys(55) is 1, in which case the request sends ForceDuplicate=True.
        Dim forceDuplicateStr As String = "False"
        postDataAscii = ""
        If sys(55) = 1 Then
            forceDuplicateStr = "True"
        End If

        ' Every value taken from a variable passes through Uri.EscapeDataString, so an & or =
        ' inside it cannot split a pair. For example, a store name "A&B" is sent as A%26B.
        ' AddressLine1, Zip, Cardholder and RedirectLocation go out empty. OrderNumber and
        ' TransactionID both carry TNumString.
        postDataAscii = postDataAscii & "TransType=Sale"
        postDataAscii = postDataAscii & "&Name=" & Uri.EscapeDataString(pubMWCertName)
        postDataAscii = postDataAscii & "&SiteID=" & Uri.EscapeDataString(pubMWSiteID)
        postDataAscii = postDataAscii & "&Key=" & Uri.EscapeDataString(pubMWKey)
        postDataAscii = postDataAscii & "&Amount=" & Uri.EscapeDataString(pubPassAmounttoCC)
        postDataAscii = postDataAscii & "&AddressLine1="
        postDataAscii = postDataAscii & "&Zip="
        postDataAscii = postDataAscii & "&OrderNumber=" & Uri.EscapeDataString(TNumString)
        postDataAscii = postDataAscii & "&Cardholder="
        postDataAscii = postDataAscii & "&LogoLocation=http://staging.merchantware.net/transportweb/style/mw.png"
        postDataAscii = postDataAscii & "&RedirectLocation="
        postDataAscii = postDataAscii & "&ClerkID=" & Uri.EscapeDataString(EmployID)
        postDataAscii = postDataAscii & "&DBA=" & Uri.EscapeDataString(pubMWStoreName)
        postDataAscii = postDataAscii & "&SoftwareName=BriraRo"
        postDataAscii = postDataAscii & "&SoftwareVersion=2.0"
        postDataAscii = postDataAscii & "&ForceDuplicate=" & forceDuplicateStr
        postDataAscii = postDataAscii & "&TransactionID=" & Uri.EscapeDataString(TNumString)
        ' The escaped values hold only ASCII characters, so ASCIIEncoding keeps them intact.
        postData = ascii.GetBytes(postDataAscii)

        wb.Left = 0
        wb.Top = 0

        ' Places the form 25 pixels below MainCR's top and 40 pixels shorter than it. The left
        ' edge is 15 pixels left of TenderScrn and the width is 30 pixels greater, so the form
        ' overhangs TenderScrn by 15 on each side. The browser then fills the whole form.
        Me.Top = MainCR.Top + 25
        Me.Height = MainCR.Height - 40
        Me.Left = TenderScrn.Left - 15
        Me.Width = TenderScrn.Width + 30
        wb.Width = Me.Width
        wb.Height = Me.Height
        wb.Left = 0
        wb.Top = 0

        wb.Visible = True

        ' Passing postData makes this a POST instead of a GET. The extra header string ends in a
        ' newline so that it forms a complete header line, and the Nothing target frame loads the
        ' page into this control.
        wb.Navigate("https://transport.merchantware.net/v2/transportweb.aspx", Nothing, postData, "Content-Type: application/x-www-form-urlencoded" & System.Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Fires for every page the browser finishes, including the payment entry page itself. The
    ''' shared result fields are cleared first, so each intermediate page resets them. Only a URL
    ''' that begins with the processed-page address goes on to parsing and saving; any other page
    ''' just returns and leaves the form open.
    ''' </summary>
    Private Sub wb_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        clssresultURL = wb.Url.ToString
        Dim resulturlarray(20) As String
        Dim uparray() As String
        Dim holdTrim As String = ""

        pubStrPassResult = ""
        pubStrRefID = ""
        pubStrAuthCode = ""
        pubStrCardType = ""
        pubStrCardNumber = ""
        For ypp As Integer = 0 To 20
            resulturlarray(ypp) = ""
        Next

        If clssresultURL.StartsWith("https://transport.merchantware.net/v2/Processed.aspx?") Then
            ' The first piece still carries the address and '?' before its first pair, but
            ' URLParse keeps only the text after '=', so that prefix falls away. Values are not
            ' URL-decoded.
            uparray = clssresultURL.Split("&"c)

            holdTrim = URLParse(uparray(0))

            pubStrPassResult = holdTrim
            ' The LCase comparison matches the status case-insensitively. Only an approved result
            ' fills the ref ID, auth code, card type and card number, taken by position from
            ' pieces 1 to 4, and copies the ref ID into pubholdLastRefNum.
            Select Case LCase(holdTrim)
                Case "approved"
                    pubStrRefID = URLParse(uparray(1))
                    pubStrAuthCode = URLParse(uparray(2))
                    pubStrCardType = URLParse(uparray(3))
                    pubStrCardNumber = URLParse(uparray(4))
                    pubholdLastRefNum = pubStrRefID
            End Select
        Else
            Exit Sub
        End If
        Application.DoEvents()

        ' Sets the array layout: slot 0 is the kind of transaction, slot 1 the parsed status, and
        ' each raw "key=value" piece k lands in slot k+1. For example, piece 3 goes to slot 4.
        resulturlarray(0) = "SALE"
        resulturlarray(1) = holdTrim
        For ghf As Integer = 1 To UBound(uparray)
            resulturlarray(ghf + 1) = uparray(ghf)
        Next
        PutCardDataMW(resulturlarray)

        ' Closes only after PutCardDataMW has returned, so the history row is written before the
        ' form goes away.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns the text between the first and second '=' of one pair. For example,
    ''' "Status=APPROVED" gives "APPROVED", and "a=b=c" gives "b".
    ''' </summary>
    Private Function URLParse(ByVal temp As String) As String
        Dim uparray As System.Array

        uparray = temp.Split("="c)
        URLParse = uparray(1)

    End Function
    ''' <summary>
    ''' Arrays are reference types, so the relabelling and truncation below also change the caller's
    ''' array. When sys(16) is 3, pubPassAmounttoCC is taken from slot 4 before that slot is
    ''' relabelled. The slots then get readable prefixes, slot 7 is left as it is, and slots 16 to
    ''' 19 are blanked.
    ''' </summary>
    Public Sub PutCardDataMW(ByVal resulturlarray() As String)
        If sys(16) = 3 Then
            pubPassAmounttoCC = resulturlarray(4)

            resulturlarray(0) = "Result = " & resulturlarray(0)
            resulturlarray(1) = "ReferenceID = " & resulturlarray(1)
            resulturlarray(2) = "Auth Code = " & resulturlarray(2)
            resulturlarray(3) = "Reguested Amount = " & resulturlarray(3)
            resulturlarray(4) = "Approved Amount = " & resulturlarray(4)
            resulturlarray(5) = "Card Number = " & resulturlarray(5)
            resulturlarray(6) = "Card Type =  " & resulturlarray(6)
            resulturlarray(8) = "Result Code = " & resulturlarray(8)
            resulturlarray(9) = "Host Code = " & resulturlarray(9)
            resulturlarray(10) = "Host Response = " & resulturlarray(10)
            resulturlarray(11) = "Cashier ID = " & EmployID
            resulturlarray(12) = "Computer Name = " & pubPCName
            resulturlarray(13) = "AVS Response = " & resulturlarray(13)
            resulturlarray(14) = "CVV Respone = " & resulturlarray(14)
            resulturlarray(15) = "Message = " & resulturlarray(15)
            resulturlarray(16) = ""
            resulturlarray(17) = ""
            resulturlarray(18) = ""
            resulturlarray(19) = ""
        End If

        Dim mytrans As SQLite.SQLiteCommand
        Dim sqlCString As String
        Dim savepath As String

        'DONT TRUNCATE IT HERE BECAUSE IT IS RECEIPT PRINTING USAGE
        ' ONLY TRUNCATE FOR SQLITE HISTORY DATABASE
        For za As Integer = 0 To 19
            ' Only slots 0 to 19 are stored, so slot 20 never reaches the database. Each stored
            ' value is cut to 49 characters; for example, a 60-character entry keeps its first 49.
            If Len(resulturlarray(za)) > 49 Then
                resulturlarray(za) = Microsoft.VisualBasic.Left(resulturlarray(za), 49)
            End If

        Next

        sqlCString = "INSERT INTO CardInfo (TransactionNumber,TransactionDate,TransactionTime,Amount,CardData_1,CardData_2,CardData_3,CardData_4,CardData_5,CardData_6,CardData_7,CardData_8,CardData_9,CardData_10,CardData_11,CardData_12,CardData_13,CardData_14,CardData_15,CardData_16,CardData_17,CardData_18,CardData_19,CardData_20) VALUES (@TransactionNumber,@TransactionDate,@TransactionTime,@Amount,@CardData_1,@CardData_2,@CardData_3,@CardData_4,@CardData_5,@CardData_6,@CardData_7,@CardData_8,@CardData_9,@CardData_10,@CardData_11,@CardData_12,@CardData_13,@CardData_14,@CardData_15,@CardData_16,@CardData_17,@CardData_18,@CardData_19,@CardData_20)"

        ' The database file name is built from the folder prefix, pubTrainMode and "History.db3",
        ' and busy_timeout=1000 is appended to the connection string.
        savepath = pubConnectionWithFolder & pubTrainMode & "History.db3;busy_timeout=1000"
        Dim SQLconnectionOLE As New SQLite.SQLiteConnection(savepath)

        ' The date comes from the business date in pubHoldDate, but the time comes from the clock.
        ' "H:mm:ss" gives a 24-hour time with no leading zero on the hour, such as 9:05:07.
        Dim holdsqlDate As String = getLongDateSQLFormat(pubHoldDate)
        Dim holdSQLTime As String = Format(Now(), "H:mm:ss")

        ' Open sits outside the Try, so a failure to open is not caught here and reaches the
        ' caller.
        SQLconnectionOLE.Open()
        Try

            mytrans = New SQLite.SQLiteCommand(sqlCString, SQLconnectionOLE)

            mytrans.Parameters.AddWithValue("@TransactionNumber", TNumString)
            mytrans.Parameters.AddWithValue("@TransactionDate", holdsqlDate)
            mytrans.Parameters.AddWithValue("@TransactionTime", holdSQLTime)
            mytrans.Parameters.AddWithValue("@Amount", pubPassAmounttoCC)
            mytrans.Parameters.AddWithValue("@CardData_1", resulturlarray(0))
            mytrans.Parameters.AddWithValue("@CardData_2", resulturlarray(1))
            mytrans.Parameters.AddWithValue("@CardData_3", resulturlarray(2))
            mytrans.Parameters.AddWithValue("@CardData_4", resulturlarray(3))
            mytrans.Parameters.AddWithValue("@CardData_5", resulturlarray(4))
            mytrans.Parameters.AddWithValue("@CardData_6", resulturlarray(5))
            mytrans.Parameters.AddWithValue("@CardData_7", resulturlarray(6))
            mytrans.Parameters.AddWithValue("@CardData_8", resulturlarray(7))
            mytrans.Parameters.AddWithValue("@CardData_9", resulturlarray(8))
            mytrans.Parameters.AddWithValue("@CardData_10", resulturlarray(9))
            mytrans.Parameters.AddWithValue("@CardData_11", resulturlarray(10))
            mytrans.Parameters.AddWithValue("@CardData_12", resulturlarray(11))
            mytrans.Parameters.AddWithValue("@CardData_13", resulturlarray(12))
            mytrans.Parameters.AddWithValue("@CardData_14", resulturlarray(13))
            mytrans.Parameters.AddWithValue("@CardData_15", resulturlarray(14))
            mytrans.Parameters.AddWithValue("@CardData_16", resulturlarray(15))
            mytrans.Parameters.AddWithValue("@CardData_17", resulturlarray(16))
            mytrans.Parameters.AddWithValue("@CardData_18", resulturlarray(17))
            mytrans.Parameters.AddWithValue("@CardData_19", resulturlarray(18))
            mytrans.Parameters.AddWithValue("@CardData_20", resulturlarray(19))

            mytrans.ExecuteNonQuery()
            mytrans.Dispose()
        Catch ex As Exception
            ' An insert failure is shown to the user, the connection is closed, and the method
            ' returns without rethrowing. The caller carries on as if the save had succeeded.
            MessageBox.Show(ex.Message & " (In sub PutCardDataMW)", "BriraRo Error Message")
            SQLconnectionOLE.Close()
            Exit Sub
        End Try
        SQLconnectionOLE.Close()

        Exit Sub


    End Sub
    ''' <summary>
    ''' Voids a transaction by its reference number through the SOAP client. The client is closed in
    ''' Finally even if the call throws, and in that case the exception still propagates.
    ''' PassBackFromFormByte becomes 0 only when ApprovalStatus is exactly "APPROVED"
    ''' (case-sensitive) and 1 otherwise. The response amount replaces pubPassAmounttoCC before the
    ''' row is saved.
    ''' </summary>
    Public Sub MWVoid(ByVal strRefNum As String)
        Dim resulturlarray(20) As String
        Dim txRetail As New MW.TXRetail31SoapClient
        Dim txResponse As MW.RetailTransactionStatusInfo2
        For loadST As Integer = 0 To 20
            resulturlarray(loadST) = ""
        Next

        Try
            txResponse = txRetail.IssueVoid(pubMWCertName, pubMWSiteID, pubMWKey, strRefNum, "", "")
        Finally
            CloseClient(txRetail)
        End Try
        resulturlarray(0) = "VOID"
        resulturlarray(1) = txResponse.ApprovalStatus 'result
        resulturlarray(2) = "RefID=" & txResponse.ReferenceID
        resulturlarray(3) = "Original RefID=" & strRefNum
        resulturlarray(4) = "AuthCode=" & txResponse.AuthCode
        resulturlarray(5) = "CardType=" & txResponse.CardType
        resulturlarray(6) = "Type=" & txResponse.Type
        resulturlarray(7) = "CardNumber=" & txResponse.CardNumber
        resulturlarray(8) = "TransactionID=" & TNumString

        resulturlarray(9) = "CashierID=" & EmployID
        resulturlarray(10) = "ComputerName=" & pubPCName

        pubPassAmounttoCC = txResponse.Amount
        If txResponse.ApprovalStatus = "APPROVED" Then
            PassBackFromFormByte = 0
        Else
            PassBackFromFormByte = 1
        End If
        PutCardDataMW(resulturlarray)
    End Sub

    ''' <summary>
    ''' Refunds pubTendered against a keyed reference number, sending TNumString as the transaction
    ''' ID. The shared result fields are cleared first, so after a declined refund they stay empty,
    ''' and PassBackFromFormString holds the status the host returned. An approval fills those
    ''' fields and makes the new reference ID the last reference number.
    ''' </summary>
    Public Sub MWRefund(ByVal strRefNum As String)
        Dim resulturlarray(20) As String
        Dim txRetail As New MW.TXRetail31SoapClient
        Dim txResponse As MW.RetailTransactionStatusInfo2

        pubStrPassResult = ""
        pubStrRefID = ""
        pubStrAuthCode = ""
        pubStrCardType = ""
        pubStrCardNumber = ""
        Try
            txResponse = txRetail.IssueRefundByReference(pubMWCertName, pubMWSiteID, pubMWKey, "", strRefNum, pubTendered, "", "", TNumString)
        Finally
            CloseClient(txRetail)
        End Try
        For loadST As Integer = 0 To 20
            resulturlarray(loadST) = ""
        Next
        resulturlarray(0) = "RETURN/CREDIT"
        resulturlarray(1) = txResponse.ApprovalStatus 'result
        resulturlarray(2) = "RefID=" & txResponse.ReferenceID
        resulturlarray(3) = "Keyed Reference ID=" & strRefNum
        resulturlarray(4) = "AuthCode=" & txResponse.AuthCode
        resulturlarray(5) = "CardType=" & txResponse.CardType
        resulturlarray(6) = "Type=" & txResponse.Type
        resulturlarray(7) = "CardNumber=" & txResponse.CardNumber
        resulturlarray(8) = "TransactionID=" & TNumString

        resulturlarray(9) = "CashierID=" & EmployID
        resulturlarray(10) = "ComputerName=" & pubPCName

        pubPassAmounttoCC = txResponse.Amount

        If txResponse.ApprovalStatus = "APPROVED" Then
            PassBackFromFormByte = 0
            PassBackFromFormString = "APPROVED"
            pubholdLastRefNum = txResponse.ReferenceID
            pubStrRefID = pubholdLastRefNum
            pubStrAuthCode = txResponse.AuthCode
            pubStrCardType = txResponse.CardType
            pubStrCardNumber = txResponse.CardNumber
        Else
            PassBackFromFormByte = 1
            PassBackFromFormString = txResponse.ApprovalStatus
        End If

        PutCardDataMW(resulturlarray)
    End Sub

    ''' <summary>
    ''' Calling Close on a faulted channel throws, so a faulted client is aborted instead. A Close
    ''' that fails on a channel in any other state also falls back to Abort, which keeps a failed
    ''' close from escaping this method.
    ''' </summary>
    Private Sub CloseClient(ByVal client As System.ServiceModel.ICommunicationObject)
        If client.State = System.ServiceModel.CommunicationState.Faulted Then
            client.Abort()
        Else
            Try
                client.Close()
            Catch
                client.Abort()
            End Try
        End If
    End Sub
End Class
