' Stands in for the MerchantWARE TXRetail31 SOAP service (card voids and refunds, sys(16) = 2) on 127.0.0.1.
' Run alone it listens on http://127.0.0.1:18080/ (the endpoint in SoldeNo.exe.config) until Enter.
Public Module TXRetail31
    Private ReadOnly ns As XNamespace = "http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ''' <summary>True approves voids and refunds; False, the default, declines them.</summary>
    Public Approve As Boolean = False
    ''' <summary>Each request: the operation and its fields by name.</summary>
    Public ReadOnly Requests As New List(Of Dictionary(Of String, String))
    Private listener As HttpListener
    Private lastId As Integer = 5000

    Sub Main()
        Start("http://127.0.0.1:18080/")
        Console.WriteLine("MerchantWARE stand-in on http://127.0.0.1:18080/ ; Enter ends it.")
        Console.ReadLine()
        [Stop]()
    End Sub

    ''' <summary>Starts answering on the prefix (e.g. http://127.0.0.1:18080/) on a background thread.</summary>
    Public Sub Start(prefix As String)
        listener = New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start(listener)
    End Sub

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Close() : listener = Nothing
    End Sub

    Private Sub Serve(state As Object)
        Dim own = DirectCast(state, HttpListener)
        Do While own.IsListening
            Dim context As HttpListenerContext
            Try
                context = own.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Dim reply As Byte()
                Try
                    Dim request As XElement
                    Using reader As New StreamReader(context.Request.InputStream)
                        request = XDocument.Parse(reader.ReadToEnd()).Root.Element(soap + "Body").Elements().First()
                    End Using
                    reply = Text.Encoding.UTF8.GetBytes(Answer(request).ToString(SaveOptions.DisableFormatting))
                    context.Response.ContentType = "text/xml; charset=utf-8"
                Catch ex As Exception
                    context.Response.StatusCode = 500
                    reply = Text.Encoding.UTF8.GetBytes(ex.ToString())
                End Try
                context.Response.KeepAlive = False
                context.Response.OutputStream.Write(reply, 0, reply.Length)
                context.Response.Close()
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' The reply envelope of IssueVoid or IssueRefundByReference: a RetailTransactionStatusInfo2
    ''' with its members in DataContract order (an element out of order is dropped by the client).
    ''' </summary>
    Private Function Answer(request As XElement) As XDocument
        Dim op As String = request.Name.LocalName
        Dim fields = request.Elements().ToDictionary(Function(e) e.Name.LocalName, Function(e) e.Value)
        fields("Operation") = op
        SyncLock Requests
            Requests.Add(fields)
        End SyncLock
        ' Every request is recorded in Requests before this check, and any other operation gets a
        ' 500 reply carrying the exception text. The MerchantWARE service also offers other
        ' operations, such as sales.
        If op <> "IssueVoid" And op <> "IssueRefundByReference" Then Throw New NotSupportedException(op & " is not offered by this stand-in")
        ' Approval here depends only on the Approve flag and a non-empty original reference, with
        ' no check of the original transaction.
        Dim approved As Boolean = Approve And fields("strOriginalReferenceID") <> ""
        lastId += 1
        Dim amount As String = If(fields.ContainsKey("strOverrideAmount"), fields("strOverrideAmount"), "")
        Dim result As New XElement(ns + (op & "Result"),
            New XElement(ns + "ReferenceID", If(approved, "MW" & lastId, "")),
            New XElement(ns + "OrderNumber", If(fields.ContainsKey("strOrderNumber"), fields("strOrderNumber"), "")),
            New XElement(ns + "TXDate", Now.ToString("M/d/yyyy h:mm:ss tt", Globalization.CultureInfo.InvariantCulture)),
            New XElement(ns + "ApprovalStatus", If(approved, "APPROVED", "DECLINED;1024;declined by the stand-in")),
            New XElement(ns + "AuthCode", If(approved, "MWA" & lastId, "")),
            New XElement(ns + "CardHolder", ""),
            New XElement(ns + "Amount", amount),
            New XElement(ns + "Type", If(op = "IssueVoid", 3, 2)),
            New XElement(ns + "CardNumber", ""),
            New XElement(ns + "CardType", 0),
            New XElement(ns + "AVSResponse", ""),
            New XElement(ns + "CVResponse", ""),
            New XElement(ns + "POSEntryType", 0),
            New XElement(ns + "ExtData", ""))
        Return New XDocument(New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "s", soap),
                                          New XElement(soap + "Body", New XElement(ns + (op & "Response"), result))))
    End Function
End Module
