' Stands in for the BridgePay PayGuardian payment application (card processing, sys(16) = 4), reached as "PayGuardian.Transaction".
' Mono's CreateObject finds this class by its ProgId in the program's folder.
<System.Runtime.InteropServices.ProgId("PayGuardian.Transaction")>
Public Class Transaction
    ''' <summary>
    ''' The card limit a test sets: a sale or return is approved up to this amount (a larger sale
    ''' is partly approved); 0, the default, declines every card.
    ''' </summary>
    Public Shared ApproveUpTo As Decimal = 0
    ''' <summary>The charges approved and not reversed, by reference ID.</summary>
    Public Shared ReadOnly Charges As New Dictionary(Of String, Decimal)
    Private Shared lastId As Integer = 5000

    ''' <summary>
    ''' Runs one transaction: a SALE of the amount, a REVERSAL of the charge refID for its amount,
    ''' or a RETURN of the amount (refID, where given, the original purchase), on a CREDIT or DEBIT
    ''' card, and answers APPROVED or DECLINED with a message, the amount approved and the card's
    ''' details.
    ''' </summary>
    Public Function ProcessTransaction(ByVal transType As String, ByVal tenderType As String, ByVal amount As Decimal, ByVal refID As String, ByVal invoiceNum As String) As Response
        Dim answer As New Response With {.ResultCode = "DECLINED", .Message = "DECLINED"}
        Dim approved As Decimal = 0
        Select Case UCase(transType)
            Case "SALE"
                approved = Math.Min(amount, ApproveUpTo)
            Case "REVERSAL"
                If Not Charges.TryGetValue(refID, approved) Then answer.Message = "NO SUCH TRANSACTION"
                If approved <> 0 And amount <> approved Then approved = 0 : answer.Message = "AMOUNT DOES NOT MATCH THE CHARGE"
            Case "RETURN"
                If amount <= ApproveUpTo Then approved = amount
            Case Else
                answer.Message = "UNKNOWN TRANSACTION TYPE"
        End Select
        If approved <= 0 Then Return answer
        lastId += 1
        If UCase(transType) = "SALE" Then Charges("PG" & lastId) = approved
        If UCase(transType) = "REVERSAL" Then Charges.Remove(refID)
        Dim debit As Boolean = UCase(tenderType) = "DEBIT"
        With answer
            .ResultCode = "APPROVED" : .Message = "APPROVED" : .ApprovedAmount = approved : .RefID = "PG" & lastId
            .AuthCode = "A" & lastId : .CardNumber = "XXXXXXXXXXXX1111" : .CardType = If(debit, "Debit", "Visa")
            .PinVerified = If(debit, "Yes", "") : .EntryMethod = "Keyed"
        End With
        Return answer
    End Function
End Class

''' <summary>PayGuardian's answer to one transaction.</summary>
Public Class Response
    Public Property ResultCode As String = ""
    Public Property Message As String = ""
    Public Property ApprovedAmount As Decimal
    Public Property RefID As String = ""
    Public Property AuthCode As String = ""
    Public Property CardNumber As String = ""
    Public Property CardType As String = ""
    Public Property PinVerified As String = ""
    Public Property EntryMethod As String = ""
    Public Property ChipCardAID As String = ""
End Class
