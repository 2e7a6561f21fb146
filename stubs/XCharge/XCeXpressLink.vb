' Stands in for the X-Charge ExpressLink COM object "eXpressLink.XCeXpressLink" (card processing, sys(16) = 1).
' Mono's CreateObject finds this class by its ProgId in the program's folder.
<System.Runtime.InteropServices.ProgId("eXpressLink.XCeXpressLink")>
Public Class XCeXpressLink
    ''' <summary>
    ''' The card limit a test sets: a purchase or return is approved up to this amount (a larger
    ''' purchase is partly approved); 0, the default, declines every card.
    ''' </summary>
    Public Shared ApproveUpTo As Decimal = 0
    ''' <summary>The charges approved and not voided, by X-Charge transaction ID.</summary>
    Public Shared ReadOnly Charges As New Dictionary(Of String, Decimal)
    ''' <summary>Every command line it was given, in order.</summary>
    Public Shared ReadOnly Calls As New List(Of String)
    Private Shared lastId As Integer = 1000

    ''' <summary>
    ''' Runs one transaction from the ExpressLink command line (/TRANSACTIONTYPE:, /AMOUNT:,
    ''' /XCTRANSACTIONID:, /RESULTFILE: ...) and writes the result file: SUCCESS or DECLINED, a
    ''' message, then for a purchase AMOUNT=, XCTRANSACTIONID=, ACCOUNTTYPE=, APPROVALCODE=,
    ''' ACCOUNT= and APPROVEDAMOUNT= last. Returns 1 (the run completed).
    ''' </summary>
    Public Function ExecuteXCClient(ByVal szInput As String, ByVal bDirectProcessing As Boolean) As Integer
        Calls.Add(szInput)
        Dim args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each part As String In (" " & szInput).Split(New String() {" /"}, StringSplitOptions.RemoveEmptyEntries)
            Dim colon As Integer = part.IndexOf(":"c)
            If colon > 0 Then args(part.Substring(0, colon)) = part.Substring(colon + 1).Trim() Else args(part.Trim()) = ""
        Next
        Dim kind As String = If(args.ContainsKey("TRANSACTIONTYPE"), args("TRANSACTIONTYPE").ToUpperInvariant(), "")
        Dim amount As Decimal = 0
        If args.ContainsKey("AMOUNT") Then Decimal.TryParse(args("AMOUNT"), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, amount)
        Dim lines As New List(Of String)
        Select Case kind
            Case "PURCHASE", "DEBITPURCHASE"
                Dim approved As Decimal = Math.Min(amount, ApproveUpTo)
                If approved > 0 Then
                    lastId += 1
                    Dim id As String = "XC" & lastId
                    Charges(id) = approved
                    lines.AddRange({"SUCCESS", "APPROVED", "AMOUNT=" & amount.ToString(Globalization.CultureInfo.InvariantCulture), "XCTRANSACTIONID=" & id,
                                    "ACCOUNTTYPE=" & If(kind = "DEBITPURCHASE", "Debit", "Visa"), "APPROVALCODE=A" & lastId, "ACCOUNT=XXXXXXXXXXXX1111",
                                    "APPROVEDAMOUNT=" & approved.ToString(Globalization.CultureInfo.InvariantCulture)})
                Else
                    lines.AddRange({"DECLINED", "DECLINED"})
                End If
            Case "VOID"
                Dim id As String = If(args.ContainsKey("XCTRANSACTIONID"), args("XCTRANSACTIONID"), "")
                If Charges.Remove(id) Then lines.AddRange({"SUCCESS", "VOIDED"}) Else lines.AddRange({"FAILED", "NO SUCH TRANSACTION"})
            Case "RETURN", "DEBITRETURN"
                If amount > 0 And amount <= ApproveUpTo Then lines.AddRange({"SUCCESS", "RETURNED"}) Else lines.AddRange({"DECLINED", "DECLINED"})
            Case Else
                lines.AddRange({"FAILED", "UNKNOWN TRANSACTION TYPE"})
        End Select
        If args.ContainsKey("RESULTFILE") Then File.WriteAllLines(args("RESULTFILE"), lines.ToArray())
        Return 1
    End Function
End Class
