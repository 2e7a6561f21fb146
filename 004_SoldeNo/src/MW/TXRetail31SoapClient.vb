Namespace MW

    ''' <summary>
    ''' Client for the TXRetail31Soap contract. Each operation appears twice: a message-contract
    ''' form that takes the Request object, and a flat form that takes one String per body field,
    ''' builds the Request and forwards it. No method here validates, converts, trims or logs its
    ''' arguments. Amounts, card data, PIN blocks and flags go to the service exactly as given,
    ''' including Nothing. DebuggerStepThrough makes the debugger step over these members when
    ''' stepping into a call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
    Public Class TXRetail31SoapClient
        Inherits System.ServiceModel.ClientBase(Of SoldeNo.MW.TXRetail31Soap)
        Implements SoldeNo.MW.TXRetail31Soap

        ''' <summary>
        ''' Reads the endpoint for this contract from the application configuration. ClientBase
        ''' throws InvalidOperationException when the configuration holds no endpoint, or more than
        ''' one, for TXRetail31Soap.
        ''' </summary>
        Public Sub New()
            ' Each instance made by any of these constructors owns one channel to the service. The
            ' channel is created when the first operation runs or when Open is called, so
            ' construction itself sends no request. ClientBase implements IDisposable, so a Using
            ' block closes the channel when it ends. Close on a faulted channel throws, though, so
            ' in a Using block that exception can take the place of the one that faulted the call.
            MyBase.New
        End Sub

        ''' <summary>
        ''' endpointConfigurationName must match the name of a client endpoint for this contract in
        ''' configuration. An unknown name makes construction fail.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Configuration can hold several client endpoints for this contract side by side, for
            ' example one per environment. This name picks among them, which the parameterless
            ' constructor cannot do because it needs exactly one.
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Binding and behaviors come from the named configuration endpoint, but remoteAddress
        ''' replaces its address, so one configuration entry can point at different hosts. The
        ''' string must be an absolute URI, or building the EndpointAddress fails.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The address string is paired with the binding of the named endpoint, so its URI
            ' scheme has to suit that binding. An https address given with a binding set up for
            ' http, or the reverse, is rejected no later than when the channel is created.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Same as the string overload, but takes a ready EndpointAddress, which can also carry an
        ''' identity and address headers that a plain string cannot.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Use this overload when the service address must carry an expected identity for
            ' authentication. Every other setting still comes from the named configuration entry.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Reads nothing from configuration; the binding and address are used as given. Security
        ''' mode, message size limits and timeouts must already be set on the binding before this
        ''' call.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' A host that only ever calls this constructor needs no client endpoint section for
            ' this contract in its configuration. Any setting the caller did not change on the
            ' binding keeps that binding type's built-in default, such as its receive timeout and
            ' maximum message size.
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Message-contract form, hidden from IntelliSense by EditorBrowsable Advanced. It is the
        ''' member the flat overload below reaches through the interface. Callers that build the
        ''' Request themselves, or want the whole response object, call it directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function ApplyTip(ByVal request As SoldeNo.MW.ApplyTipRequest) As SoldeNo.MW.ApplyTipResponse Implements SoldeNo.MW.TXRetail31Soap.ApplyTip
            ' ClientBase creates Channel on first use, and all operations on this instance share
            ' it. A transport or service failure is raised from this line as a WCF exception, and
            ' a SOAP fault arrives as a FaultException, so no status object is returned on
            ' failure. Once the channel has faulted, this instance cannot send again and has to be
            ' aborted and replaced. Retrying on the same client after a fault keeps failing.
            Return MyBase.Channel.ApplyTip(request)
        End Function

        ''' <summary>
        ''' Acts on an earlier transaction named by strOriginalReferenceID; no order number,
        ''' register number or transaction id is sent. strTipAmount is not parsed here, so its
        ''' format and sign are whatever the caller supplies. The result has the same type as a sale
        ''' result.
        ''' </summary>
        Public Function ApplyTip(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strTipAmount As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' ApplyTip takes five strings. There is no strAllowDuplicates in its body, so two
            ' calls with the same five values build identical request bodies, and nothing in the
            ' request marks the second one as an intended repeat.
            Dim inValue As SoldeNo.MW.ApplyTipRequest = New SoldeNo.MW.ApplyTipRequest()
            ' The Request and its Body are new on every call, so no field value from an earlier
            ' call can carry over into this one.
            inValue.Body = New SoldeNo.MW.ApplyTipRequestBody()
            ' The order of these assignments has no effect: nothing is serialized until the call
            ' below sends the request.
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            ' strName, strSiteId and strKey travel in the body of every operation. Each call
            ' carries its own credentials, and this client holds none between calls.
            inValue.Body.strKey = strKey
            ' strOriginalReferenceID is the only link to the earlier transaction. An empty string
            ' or Nothing is placed in the body unchanged, so a rejection of it can only come from
            ' the service side.
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            ' strTipAmount has its own body field and is not combined here with any amount of the
            ' original transaction. For example, a tip of "2.50" goes out as exactly that text,
            ' not as a new total.
            inValue.Body.strTipAmount = strTipAmount
            ' The call goes through the TXRetail31Soap interface, so it reaches the
            ' message-contract ApplyTip above and from there MyBase.Channel. Every flat overload
            ' in this class sends by this same single path. Anything done in a message-contract
            ' overload therefore also applies to callers of the string form.
            Dim retVal As SoldeNo.MW.ApplyTipResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).ApplyTip(inValue)
            ' Only the result member of the response body reaches the caller; nothing else on the
            ' response object is returned. If a reply arrives with no body, reading Body throws
            ' NullReferenceException rather than returning Nothing.
            Return retVal.Body.ApplyTipResult
        End Function

        ''' <summary>
        ''' Message form of IssueBatch. It returns the whole IssueBatchResponse, while the flat
        ''' overload below keeps only Body.IssueBatchResult. This form does not create a Body for
        ''' the caller, so a hand-built IssueBatchRequest must already have its Body and its three
        ''' credential fields set.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueBatch(ByVal request As SoldeNo.MW.IssueBatchRequest) As SoldeNo.MW.IssueBatchResponse Implements SoldeNo.MW.TXRetail31Soap.IssueBatch
            ' This uses the same shared channel as every transaction call on this instance. A
            ' batch call made on a client whose channel already faulted during an earlier sale
            ' fails as well, even though the batch request itself is valid.
            Return MyBase.Channel.IssueBatch(request)
        End Function

        ''' <summary>
        ''' Sends only the three credential fields. No batch or transaction identifier is passed, so
        ''' the request names nothing narrower than the site. Returns RetailBatchStatusInfo2, not a
        ''' transaction status.
        ''' </summary>
        Public Function IssueBatch(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String) As SoldeNo.MW.RetailBatchStatusInfo2
            ' Calling IssueBatch twice with the same credentials sends two identical requests.
            ' Nothing in this client records that a batch was already issued, so preventing a
            ' second batch is up to the caller.
            Dim inValue As SoldeNo.MW.IssueBatchRequest = New SoldeNo.MW.IssueBatchRequest()
            inValue.Body = New SoldeNo.MW.IssueBatchRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            Dim retVal As SoldeNo.MW.IssueBatchResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueBatch(inValue)
            ' The batch result has a different type from every transaction, level-2 and EBT result
            ' in this class. Code that logs or shows results needs a separate branch for it.
            Return retVal.Body.IssueBatchResult
        End Function

        ''' <summary>
        ''' Message form of IssueDebitSale. A hand-built IssueDebitSaleRequest gets no defaults from
        ''' this method. Any of its thirteen body fields the caller leaves unset keeps whatever
        ''' value IssueDebitSaleRequestBody gives it, which for a String member with no initializer
        ''' is Nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueDebitSale(ByVal request As SoldeNo.MW.IssueDebitSaleRequest) As SoldeNo.MW.IssueDebitSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueDebitSale
            Return MyBase.Channel.IssueDebitSale(request)
        End Function

        ''' <summary>
        ''' Swiped debit: strTrackData plus strPINBlock and strKeySerialNumber. Nothing here adds
        ''' strSurchargeDetail or strCashbackInfo to strAmount or checks them against it; the three
        ''' strings are sent separately as given.
        ''' </summary>
        Public Function IssueDebitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' IssueDebitSale takes thirteen strings and has no strTransactionId or strEntryMode;
            ' strRegisterNum is its last argument. IssueSwipedSale takes ten, so a swiped-sale
            ' call moved here unchanged is rejected by the compiler and its arguments have to be
            ' laid out again.
            Dim inValue As SoldeNo.MW.IssueDebitSaleRequest = New SoldeNo.MW.IssueDebitSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueDebitSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            ' strPINBlock and strKeySerialNumber sit seventh and eighth. Both are strings, so
            ' passing them in swapped order still compiles and sends each value in the other's
            ' field.
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strCardHolder = strCardHolder
            ' strSurchargeDetail and strCashbackInfo follow strCardHolder as the tenth and
            ' eleventh arguments. This method accepts Nothing for either and puts it in the body
            ' as it is. Whether the service reads a missing value as zero is not decided here.
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            ' strAllowDuplicates is text, not a Boolean, and is sent unchanged. Any value the
            ' caller passes reaches the service without a check here.
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            ' strRegisterNum is the only register or transaction marker this operation sends,
            ' because its body gets no strTransactionId.
            inValue.Body.strRegisterNum = strRegisterNum
            Dim retVal As SoldeNo.MW.IssueDebitSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueDebitSale(inValue)
            ' The debit result is the same RetailTransactionStatusInfo2 the credit sales return.
            ' The result type alone does not tell a caller which operation produced it.
            Return retVal.Body.IssueDebitSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedDebitSaleMagensa10. Its flat overload fills eighteen
        ''' fields, as many as IssueEncryptedDebitSaleMagTek10 and more than any other debit
        ''' operation in this class.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedDebitSaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedDebitSaleMagensa10
            Return MyBase.Channel.IssueEncryptedDebitSaleMagensa10(request)
        End Function

        ''' <summary>
        ''' Takes three encrypted tracks with strKSN, strMPData and strMPStatus, and separately
        ''' strPINBlock with strKeySerialNumber. strKSN and strKeySerialNumber are distinct body
        ''' fields. Putting the value meant for one into the other still compiles, because every
        ''' parameter is a String.
        ''' </summary>
        Public Function IssueEncryptedDebitSaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Argument positions: amount fifth, the three encrypted tracks sixth to eighth, strKSN
            ' ninth, strMPData and strMPStatus tenth and eleventh, strPINBlock twelfth and
            ' strKeySerialNumber thirteenth. strCardHolder comes fourteenth, after the PIN fields,
            ' whereas IssueEncryptedSaleMagensa10 puts it twelfth.
            Dim inValue As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Request = New SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedDebitSaleMagensa10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            ' The three track fields are filled one by one. If a reader gives only some tracks,
            ' the others are sent as whatever the caller passed, Nothing or empty included, and
            ' nothing here checks that at least one track is present.
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            ' strAllowDuplicates is seventeenth here but twelfth in IssueDebitSale. The shift of
            ' five comes from six reader fields (three tracks, strKSN, strMPData, strMPStatus)
            ' replacing the single strTrackData.
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            ' strRegisterNum closes the list. None of the four encrypted debit operations takes
            ' strTransactionId or strEntryMode, unlike the encrypted sales and pre-authorizations.
            inValue.Body.strRegisterNum = strRegisterNum
            Dim retVal As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedDebitSaleMagensa10(inValue)
            ' The result is the plain transaction status type, not a level-2 or EBT status.
            Return retVal.Body.IssueEncryptedDebitSaleMagensa10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedDebitSaleMagensa20. Its flat overload fills fifteen body
        ''' fields, three fewer than the three-track encrypted debit form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedDebitSaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedDebitSaleMagensa20
            Return MyBase.Channel.IssueEncryptedDebitSaleMagensa20(request)
        End Function

        ''' <summary>
        ''' Unlike IssueEncryptedDebitSaleMagensa10, this takes masked tracks and strDeviceSN. It
        ''' has no strKSN, strMPData or strMPStatus, and sends no strCardHolder. From the sixth
        ''' argument on, its parameter order differs from the Magensa10 form. Moving a call between
        ''' the two means rechecking every positional argument.
        ''' </summary>
        Public Function IssueEncryptedDebitSaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Positions: masked tracks sixth to eighth, strDeviceSN ninth, strPINBlock tenth,
            ' strKeySerialNumber eleventh, then strSurchargeDetail, strCashbackInfo,
            ' strAllowDuplicates and strRegisterNum. If argument lists from the two debit forms
            ' were mixed and trimmed to fifteen, a value meant as strKSN in the ninth slot would
            ' be sent here as strDeviceSN.
            Dim inValue As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Request = New SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedDebitSaleMagensa20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            ' The track values go out exactly as passed. This method masks nothing itself, so what
            ' the caller passes as a masked track is what the service receives.
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            ' strDeviceSN is the only reader identifier in this body. The strKeySerialNumber below
            ' is paired with strPINBlock, as in the other debit forms.
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            Dim retVal As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedDebitSaleMagensa20(inValue)
            ' Like the other debit sales, this returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueEncryptedDebitSaleMagensa20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedDebitSaleMagTek10. Its request and response types belong
        ''' to this operation alone, so an IssueEncryptedDebitSaleMagensa10Request cannot be passed
        ''' here even though the flat parameter lists match.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedDebitSaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedDebitSaleMagTek10
            Return MyBase.Channel.IssueEncryptedDebitSaleMagTek10(request)
        End Function

        ''' <summary>
        ''' Same parameters, in the same order, as IssueEncryptedDebitSaleMagensa10, but sent as a
        ''' different operation. Picking the wrong member of the pair still compiles.
        ''' </summary>
        Public Function IssueEncryptedDebitSaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' The flat signature is the same eighteen strings as the Magensa10 debit form, so the
            ' method name is the only thing that picks the service operation. Choosing the wrong
            ' one shows up only in the service's reply to that other operation.
            Dim inValue As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Request = New SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedDebitSaleMagTek10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            ' strCardHolder is fourteenth, after strKeySerialNumber, as in the Magensa10 debit
            ' form. In the three-track encrypted sales it follows strMPStatus directly.
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            Dim retVal As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedDebitSaleMagTek10(inValue)
            ' The result is read from this operation's own response type,
            ' IssueEncryptedDebitSaleMagTek10Response.
            Return retVal.Body.IssueEncryptedDebitSaleMagTek10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedDebitSaleMagTek20. A caller that fills
        ''' IssueEncryptedDebitSaleMagTek20RequestBody itself decides which of its fifteen members
        ''' to set; this method adds nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedDebitSaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedDebitSaleMagTek20
            Return MyBase.Channel.IssueEncryptedDebitSaleMagTek20(request)
        End Function

        ''' <summary>
        ''' Parameter list matches IssueEncryptedDebitSaleMagensa20 exactly; only the operation
        ''' called differs.
        ''' </summary>
        Public Function IssueEncryptedDebitSaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Fifteen strings, with strDeviceSN ninth and the PIN fields tenth and eleventh. There
            ' is no strCardHolder, so an eighteen-argument call copied from the MagTek10 debit
            ' form is rejected by the compiler rather than shifted.
            Dim inValue As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Request = New SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedDebitSaleMagTek20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            inValue.Body.strDeviceSN = strDeviceSN
            ' Here strPINBlock follows strDeviceSN directly. In the MagTek10 debit form, strKSN,
            ' strMPData and strMPStatus come before it instead.
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            Dim retVal As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedDebitSaleMagTek20(inValue)
            ' As with each of the four encrypted debit forms, the result is
            ' RetailTransactionStatusInfo2; no level-2 or EBT status type is involved.
            Return retVal.Body.IssueEncryptedDebitSaleMagTek20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedLevel2SaleIdTech. Its response wraps
        ''' RetailLevel2TransactionStatusInfo2 instead of the plain transaction status.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedLevel2SaleIdTech(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechRequest) As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechResponse Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedLevel2SaleIdTech
            Return MyBase.Channel.IssueEncryptedLevel2SaleIdTech(request)
        End Function

        ''' <summary>
        ''' Level-2 sales return RetailLevel2TransactionStatusInfo2, not
        ''' RetailTransactionStatusInfo2. Code that handles both kinds of result needs a path for
        ''' each. Takes a single strEncTrack with strDeviceSN and strKSN, then strCustomerCode,
        ''' strPurchaseOrderNumber and strTaxAmount. strTaxAmount is neither added to strAmount nor
        ''' compared with it here.
        ''' </summary>
        Public Function IssueEncryptedLevel2SaleIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Fifteen strings. IssueEncryptedSaleIdTech takes twelve; here strCustomerCode,
            ' strPurchaseOrderNumber and strTaxAmount sit ninth to eleventh, right after strKSN.
            ' Appending them to the end of a copied sale call still compiles but shifts every
            ' later value: strAllowDuplicates lands in strCustomerCode, strRegisterNum in
            ' strPurchaseOrderNumber, strTransactionId in strTaxAmount and strEntryMode in
            ' strAllowDuplicates.
            Dim inValue As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechRequest = New SoldeNo.MW.IssueEncryptedLevel2SaleIdTechRequest()
            inValue.Body = New SoldeNo.MW.IssueEncryptedLevel2SaleIdTechRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            ' A single strEncTrack carries the card data, unlike the three-track level-2 forms. No
            ' strCardHolder is set in this body.
            inValue.Body.strEncTrack = strEncTrack
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strKSN = strKSN
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            ' strTaxAmount is text, like strAmount. For example, strAmount "10.00" with
            ' strTaxAmount "0.80" goes out as those two strings, and whether the tax is part of
            ' the amount is left to the service.
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            ' strEntryMode is the last of fifteen arguments. It is last in every operation here
            ' that takes it.
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedLevel2SaleIdTech(inValue)
            ' The level-2 status is taken from Body.IssueEncryptedLevel2SaleIdTechResult.
            Return retVal.Body.IssueEncryptedLevel2SaleIdTechResult
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedLevel2SaleMagensa10. Its flat overload builds a
        ''' nineteen-field request, the longest in this class together with
        ''' IssueEncryptedLevel2SaleMagTek10.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedLevel2SaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedLevel2SaleMagensa10
            Return MyBase.Channel.IssueEncryptedLevel2SaleMagensa10(request)
        End Function

        ''' <summary>
        ''' Level-2 form of IssueEncryptedSaleMagensa10. The same reader fields are followed by
        ''' strCustomerCode, strPurchaseOrderNumber and strTaxAmount before strAllowDuplicates. The
        ''' trailing arguments sit three places later than in the plain sale.
        ''' </summary>
        Public Function IssueEncryptedLevel2SaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Positions: tracks sixth to eighth, strKSN ninth, strMPData tenth, strMPStatus
            ' eleventh, strCardHolder twelfth, the level-2 values thirteenth to fifteenth,
            ' strAllowDuplicates sixteenth. The first twelve positions match
            ' IssueEncryptedSaleMagensa10 exactly, so when turning a sale call into this one, only
            ' where the three level-2 values go needs care.
            Dim inValue As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Request = New SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            ' strCardHolder stays twelfth, as in the plain sale. Unlike
            ' IssueEncryptedLevel2SaleIdTech, this level-2 form does send a cardholder name.
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            ' strTaxAmount is fifteenth. Passing a tax value one place early would send it as
            ' strPurchaseOrderNumber without a compile error.
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedLevel2SaleMagensa10(inValue)
            ' The level-2 status type is returned here. A caller switching a plain Magensa10 sale
            ' to this method also has to handle a different result type.
            Return retVal.Body.IssueEncryptedLevel2SaleMagensa10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedLevel2SaleMagensa20. A hand-built request needs sixteen
        ''' body fields; this method fills in none of them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedLevel2SaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedLevel2SaleMagensa20
            Return MyBase.Channel.IssueEncryptedLevel2SaleMagensa20(request)
        End Function

        ''' <summary>
        ''' Level-2 form of IssueEncryptedSaleMagensa20. As with every masked-track operation, there
        ''' is no strCardHolder.
        ''' </summary>
        Public Function IssueEncryptedLevel2SaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Sixteen strings: masked tracks sixth to eighth, strDeviceSN ninth, the level-2
            ' values tenth to twelfth, then strAllowDuplicates, strRegisterNum, strTransactionId
            ' and strEntryMode. Compared with IssueEncryptedSaleMagensa20, which takes thirteen,
            ' the level-2 values are inserted right after strDeviceSN.
            Dim inValue As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Request = New SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            ' strDeviceSN is followed directly by strCustomerCode. The masked-track level-2 forms
            ' have no strKSN, strMPData or strMPStatus.
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedLevel2SaleMagensa20(inValue)
            ' Returns the level-2 status type, as every level-2 operation in this class does.
            Return retVal.Body.IssueEncryptedLevel2SaleMagensa20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedLevel2SaleMagTek10. Its request and response types cannot
        ''' be swapped with the Magensa10 level-2 ones, even though the bodies carry the same field
        ''' names.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedLevel2SaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedLevel2SaleMagTek10
            Return MyBase.Channel.IssueEncryptedLevel2SaleMagTek10(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueEncryptedLevel2SaleMagensa10; only the operation
        ''' differs.
        ''' </summary>
        Public Function IssueEncryptedLevel2SaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Nineteen strings in the same slots as IssueEncryptedLevel2SaleMagensa10. A call
            ' moves between the two by changing only the method name, and that change alone
            ' decides which service operation runs.
            Dim inValue As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Request = New SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            inValue.Body.strTaxAmount = strTaxAmount
            ' strAllowDuplicates is sixteenth here and thirteenth in IssueEncryptedSaleMagTek10,
            ' three places later because of the level-2 values.
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedLevel2SaleMagTek10(inValue)
            ' Body.IssueEncryptedLevel2SaleMagTek10Result holds the level-2 status returned to the
            ' caller.
            Return retVal.Body.IssueEncryptedLevel2SaleMagTek10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedLevel2SaleMagTek20. Callers that fill
        ''' IssueEncryptedLevel2SaleMagTek20RequestBody themselves choose which of its sixteen
        ''' members to set, and members they leave unset get no default from this method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedLevel2SaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedLevel2SaleMagTek20
            Return MyBase.Channel.IssueEncryptedLevel2SaleMagTek20(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueEncryptedLevel2SaleMagensa20; only the operation
        ''' differs.
        ''' </summary>
        Public Function IssueEncryptedLevel2SaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Sixteen strings with the same layout as IssueEncryptedLevel2SaleMagensa20:
            ' strDeviceSN ninth, strCustomerCode tenth, strPurchaseOrderNumber eleventh,
            ' strTaxAmount twelfth.
            Dim inValue As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Request = New SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            ' strRegisterNum is fourteenth and strTransactionId fifteenth. Both are strings, so
            ' swapping them compiles and sends the register number as the transaction ID.
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedLevel2SaleMagTek20(inValue)
            ' The result is read from the MagTek20 level-2 response body.
            Return retVal.Body.IssueEncryptedLevel2SaleMagTek20Result
        End Function

        ''' <summary>
        ''' Message form of the single-track pre-authorization, IssueEncryptedPreAuthIdTech.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedPreAuthIdTech(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthIdTechRequest) As SoldeNo.MW.IssueEncryptedPreAuthIdTechResponse Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedPreAuthIdTech
            Return MyBase.Channel.IssueEncryptedPreAuthIdTech(request)
        End Function

        ''' <summary>
        ''' Pre-authorization with the single-track reader fields. It takes the same parameters, in
        ''' the same order, as IssueEncryptedSaleIdTech, so the two differ only in the operation
        ''' called. IssuePostAuth and IssuePreAuthVoid each take an strOriginalReferenceID for
        ''' follow-up on an earlier transaction.
        ''' </summary>
        Public Function IssueEncryptedPreAuthIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Twelve strings: strEncTrack sixth, strDeviceSN seventh, strKSN eighth, then
            ' strAllowDuplicates, strRegisterNum, strTransactionId and strEntryMode. As in
            ' IssueEncryptedSaleIdTech, no strCardHolder is sent.
            Dim inValue As SoldeNo.MW.IssueEncryptedPreAuthIdTechRequest = New SoldeNo.MW.IssueEncryptedPreAuthIdTechRequest()
            inValue.Body = New SoldeNo.MW.IssueEncryptedPreAuthIdTechRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack = strEncTrack
            ' strDeviceSN and strKSN are adjacent strings in the seventh and eighth positions.
            ' Swapping them compiles and sends each in the other's field.
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strKSN = strKSN
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedPreAuthIdTechResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedPreAuthIdTech(inValue)
            ' The pre-authorization result has the same type as a sale result. Code that later
            ' calls IssuePostAuth or IssuePreAuthVoid has to keep track itself of which operation
            ' produced it.
            Return retVal.Body.IssueEncryptedPreAuthIdTechResult
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedPreAuthMagensa10, the three-track pre-authorization.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedPreAuthMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Request) As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedPreAuthMagensa10
            Return MyBase.Channel.IssueEncryptedPreAuthMagensa10(request)
        End Function

        ''' <summary>
        ''' Pre-authorization counterpart of IssueEncryptedSaleMagensa10, with identical parameters
        ''' in identical order.
        ''' </summary>
        Public Function IssueEncryptedPreAuthMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Sixteen strings: tracks sixth to eighth, strKSN ninth, strMPData tenth, strMPStatus
            ' eleventh, strCardHolder twelfth, then strAllowDuplicates, strRegisterNum,
            ' strTransactionId and strEntryMode.
            Dim inValue As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Request = New SoldeNo.MW.IssueEncryptedPreAuthMagensa10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedPreAuthMagensa10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            ' strCardHolder is twelfth here but fourteenth in the Magensa10 debit form, after its
            ' PIN fields. A debit call cut to sixteen arguments by dropping its last two would
            ' compile here and send the PIN block as strCardHolder and the key serial number as
            ' strAllowDuplicates.
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedPreAuthMagensa10(inValue)
            ' Returns RetailTransactionStatusInfo2 from the Magensa10 pre-authorization response.
            Return retVal.Body.IssueEncryptedPreAuthMagensa10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedPreAuthMagensa20, the masked-track pre-authorization.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedPreAuthMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Request) As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedPreAuthMagensa20
            Return MyBase.Channel.IssueEncryptedPreAuthMagensa20(request)
        End Function

        ''' <summary>
        ''' Pre-authorization counterpart of IssueEncryptedSaleMagensa20, with identical parameters
        ''' in identical order and no strCardHolder.
        ''' </summary>
        Public Function IssueEncryptedPreAuthMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Thirteen strings: masked tracks sixth to eighth, strDeviceSN ninth, then
            ' strAllowDuplicates, strRegisterNum, strTransactionId and strEntryMode. There is no
            ' PIN, key serial or cardholder field.
            Dim inValue As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Request = New SoldeNo.MW.IssueEncryptedPreAuthMagensa20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedPreAuthMagensa20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            ' strEntryMode is the thirteenth and last argument. No parameter is Optional, so
            ' passing twelve arguments is a compile error rather than a silently empty entry mode.
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedPreAuthMagensa20(inValue)
            ' The result has the same type as the masked-track sale result.
            Return retVal.Body.IssueEncryptedPreAuthMagensa20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedPreAuthMagTek10. Its request type is separate from the
        ''' Magensa10 pre-authorization request even though the fields match.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedPreAuthMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Request) As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedPreAuthMagTek10
            Return MyBase.Channel.IssueEncryptedPreAuthMagTek10(request)
        End Function

        ''' <summary>
        ''' Pre-authorization counterpart of IssueEncryptedSaleMagTek10, with identical parameters
        ''' in identical order.
        ''' </summary>
        Public Function IssueEncryptedPreAuthMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Sixteen strings in the same slots as IssueEncryptedPreAuthMagensa10 and
            ' IssueEncryptedSaleMagTek10. Among these three, only the method name decides whether
            ' a sale or a pre-authorization is sent, and through which operation.
            Dim inValue As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Request = New SoldeNo.MW.IssueEncryptedPreAuthMagTek10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedPreAuthMagTek10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            ' strTransactionId is fifteenth, after strRegisterNum. The encrypted debit forms have
            ' no such field at all.
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedPreAuthMagTek10(inValue)
            ' The result is read from IssueEncryptedPreAuthMagTek10Response.
            Return retVal.Body.IssueEncryptedPreAuthMagTek10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedPreAuthMagTek20.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedPreAuthMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Request) As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedPreAuthMagTek20
            Return MyBase.Channel.IssueEncryptedPreAuthMagTek20(request)
        End Function

        ''' <summary>
        ''' Pre-authorization counterpart of IssueEncryptedSaleMagTek20, with identical parameters
        ''' in identical order.
        ''' </summary>
        Public Function IssueEncryptedPreAuthMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Thirteen strings, laid out like IssueEncryptedPreAuthMagensa20 and
            ' IssueEncryptedSaleMagTek20.
            Dim inValue As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Request = New SoldeNo.MW.IssueEncryptedPreAuthMagTek20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedPreAuthMagTek20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            inValue.Body.strDeviceSN = strDeviceSN
            ' strAllowDuplicates is tenth. In the masked-track sales and pre-authorizations it
            ' always follows strDeviceSN directly, while the masked-track level-2 and debit forms
            ' put other fields between them.
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedPreAuthMagTek20(inValue)
            ' The pre-authorization result has the same type as a sale result.
            Return retVal.Body.IssueEncryptedPreAuthMagTek20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedSaleIdTech, the single-track sale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedSaleIdTech(ByVal request As SoldeNo.MW.IssueEncryptedSaleIdTechRequest) As SoldeNo.MW.IssueEncryptedSaleIdTechResponse Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedSaleIdTech
            Return MyBase.Channel.IssueEncryptedSaleIdTech(request)
        End Function

        ''' <summary>
        ''' Sale with one encrypted track: strEncTrack, strDeviceSN and strKSN take the place of the
        ''' three-track fields of the other encrypted sales. strRegisterNum, strTransactionId and
        ''' strEntryMode come last. strEntryMode is forwarded as text with no check of its value.
        ''' </summary>
        Public Function IssueEncryptedSaleIdTech(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Twelve strings, laid out exactly like IssueEncryptedPreAuthIdTech. The level-2
            ' variant inserts three values after strKSN.
            Dim inValue As SoldeNo.MW.IssueEncryptedSaleIdTechRequest = New SoldeNo.MW.IssueEncryptedSaleIdTechRequest()
            inValue.Body = New SoldeNo.MW.IssueEncryptedSaleIdTechRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            ' This body has one track field, so whatever the caller passes as strEncTrack is all
            ' the track data sent. No splitting or joining of tracks happens here.
            inValue.Body.strEncTrack = strEncTrack
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strKSN = strKSN
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedSaleIdTechResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedSaleIdTech(inValue)
            ' The result is read from Body.IssueEncryptedSaleIdTechResult.
            Return retVal.Body.IssueEncryptedSaleIdTechResult
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedSaleMagensa10, the three-track encrypted sale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedSaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagensa10Request) As SoldeNo.MW.IssueEncryptedSaleMagensa10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedSaleMagensa10
            Return MyBase.Channel.IssueEncryptedSaleMagensa10(request)
        End Function

        ''' <summary>
        ''' Three encrypted tracks with strKSN, strMPData and strMPStatus, plus strCardHolder.
        ''' Unlike the encrypted debit operations, there is no strPINBlock or strKeySerialNumber.
        ''' </summary>
        Public Function IssueEncryptedSaleMagensa10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Sixteen strings: tracks sixth to eighth, strKSN ninth, strMPData tenth, strMPStatus
            ' eleventh, strCardHolder twelfth, strAllowDuplicates thirteenth, then strRegisterNum,
            ' strTransactionId and strEntryMode.
            Dim inValue As SoldeNo.MW.IssueEncryptedSaleMagensa10Request = New SoldeNo.MW.IssueEncryptedSaleMagensa10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedSaleMagensa10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            ' strKSN, strMPData and strMPStatus are three adjacent strings. Any reordering of them
            ' by the caller compiles and is sent as given.
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedSaleMagensa10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedSaleMagensa10(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueEncryptedSaleMagensa10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedSaleMagensa20, the masked-track sale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedSaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagensa20Request) As SoldeNo.MW.IssueEncryptedSaleMagensa20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedSaleMagensa20
            Return MyBase.Channel.IssueEncryptedSaleMagensa20(request)
        End Function

        ''' <summary>
        ''' Masked tracks with strDeviceSN. There is no strCardHolder, strKSN, strMPData or
        ''' strMPStatus.
        ''' </summary>
        Public Function IssueEncryptedSaleMagensa20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Thirteen strings with strDeviceSN ninth and strAllowDuplicates tenth. The matching
            ' pre-authorization and the MagTek20 sale use exactly this layout.
            Dim inValue As SoldeNo.MW.IssueEncryptedSaleMagensa20Request = New SoldeNo.MW.IssueEncryptedSaleMagensa20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedSaleMagensa20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            ' strDeviceSN is ninth, where the three-track forms take strKSN. If a three-track
            ' argument list were cut to thirteen, its key serial value would be sent here as the
            ' device serial number.
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedSaleMagensa20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedSaleMagensa20(inValue)
            ' The result is read from Body.IssueEncryptedSaleMagensa20Result.
            Return retVal.Body.IssueEncryptedSaleMagensa20Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedSaleMagTek10.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedSaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagTek10Request) As SoldeNo.MW.IssueEncryptedSaleMagTek10Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedSaleMagTek10
            Return MyBase.Channel.IssueEncryptedSaleMagTek10(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueEncryptedSaleMagensa10; only the operation differs.
        ''' </summary>
        Public Function IssueEncryptedSaleMagTek10(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Sixteen strings, slot for slot the same as IssueEncryptedSaleMagensa10 and the two
            ' three-track pre-authorizations.
            Dim inValue As SoldeNo.MW.IssueEncryptedSaleMagTek10Request = New SoldeNo.MW.IssueEncryptedSaleMagTek10Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedSaleMagTek10RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strEncTrack1 = strEncTrack1
            inValue.Body.strEncTrack2 = strEncTrack2
            inValue.Body.strEncTrack3 = strEncTrack3
            inValue.Body.strKSN = strKSN
            inValue.Body.strMPData = strMPData
            inValue.Body.strMPStatus = strMPStatus
            ' strCardHolder is twelfth, directly after strMPStatus. The MagTek10 debit form puts
            ' it fourteenth.
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedSaleMagTek10Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedSaleMagTek10(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueEncryptedSaleMagTek10Result
        End Function

        ''' <summary>
        ''' Message form of IssueEncryptedSaleMagTek20.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueEncryptedSaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagTek20Request) As SoldeNo.MW.IssueEncryptedSaleMagTek20Response Implements SoldeNo.MW.TXRetail31Soap.IssueEncryptedSaleMagTek20
            Return MyBase.Channel.IssueEncryptedSaleMagTek20(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueEncryptedSaleMagensa20; only the operation differs.
        ''' </summary>
        Public Function IssueEncryptedSaleMagTek20(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Thirteen strings, slot for slot the same as IssueEncryptedSaleMagensa20 and the two
            ' masked-track pre-authorizations.
            Dim inValue As SoldeNo.MW.IssueEncryptedSaleMagTek20Request = New SoldeNo.MW.IssueEncryptedSaleMagTek20Request()
            inValue.Body = New SoldeNo.MW.IssueEncryptedSaleMagTek20RequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strMaskTrack1 = strMaskTrack1
            inValue.Body.strMaskTrack2 = strMaskTrack2
            inValue.Body.strMaskTrack3 = strMaskTrack3
            ' strDeviceSN is ninth and is the only field after the tracks that identifies the
            ' reader.
            inValue.Body.strDeviceSN = strDeviceSN
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueEncryptedSaleMagTek20Response = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueEncryptedSaleMagTek20(inValue)
            ' The result is read from Body.IssueEncryptedSaleMagTek20Result.
            Return retVal.Body.IssueEncryptedSaleMagTek20Result
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedEBTBalanceCheck. Its response wraps RetailEBTStatusInfo1.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedEBTBalanceCheck(ByVal request As SoldeNo.MW.IssueKeyedEBTBalanceCheckRequest) As SoldeNo.MW.IssueKeyedEBTBalanceCheckResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedEBTBalanceCheck
            Return MyBase.Channel.IssueKeyedEBTBalanceCheck(request)
        End Function

        ''' <summary>
        ''' No amount is sent: only card data, the PIN fields and strBasisType. None of the keyed or
        ''' swiped EBT operations takes strRegisterNum or strTransactionId. All of them return
        ''' RetailEBTStatusInfo1 instead of a transaction status.
        ''' </summary>
        Public Function IssueKeyedEBTBalanceCheck(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Nine strings: order number fourth, strPAN fifth, strExpDate sixth, strPINBlock
            ' seventh, strKeySerialNumber eighth, strBasisType ninth. With no amount in this
            ' request, strPAN sits fifth, where most operations here take strAmount.
            Dim inValue As SoldeNo.MW.IssueKeyedEBTBalanceCheckRequest = New SoldeNo.MW.IssueKeyedEBTBalanceCheckRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedEBTBalanceCheckRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            ' strBasisType is forwarded as text. This method neither limits it to a set of values
            ' nor supplies a default when it is Nothing.
            inValue.Body.strBasisType = strBasisType
            Dim retVal As SoldeNo.MW.IssueKeyedEBTBalanceCheckResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedEBTBalanceCheck(inValue)
            ' The balance check returns the same type as the EBT sales and refunds, so the result
            ' type alone does not tell which EBT operation produced it.
            Return retVal.Body.IssueKeyedEBTBalanceCheckResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedEBTCashBenefitSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedEBTCashBenefitSale(ByVal request As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleRequest) As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedEBTCashBenefitSale
            Return MyBase.Channel.IssueKeyedEBTCashBenefitSale(request)
        End Function

        ''' <summary>
        ''' Among the EBT operations, only the cash-benefit sales accept strCashbackInfo. The
        ''' food-stamp sale and refund have no such field.
        ''' </summary>
        Public Function IssueKeyedEBTCashBenefitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Thirteen strings: amount fifth, strPAN sixth, strExpDate seventh, PIN fields eighth
            ' and ninth, strCardHolder tenth, strSurchargeDetail eleventh, strCashbackInfo
            ' twelfth, strAllowDuplicates thirteenth. strBasisType is not taken; only the balance
            ' checks send it.
            Dim inValue As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleRequest = New SoldeNo.MW.IssueKeyedEBTCashBenefitSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedEBTCashBenefitSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            ' strCashbackInfo is twelfth, just before strAllowDuplicates.
            ' IssueKeyedEBTFoodStampSale takes one argument fewer, so the compiler forces an
            ' argument to be dropped when switching to it, but does not catch dropping the wrong
            ' one.
            inValue.Body.strCashbackInfo = strCashbackInfo
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            Dim retVal As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedEBTCashBenefitSale(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueKeyedEBTCashBenefitSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedEBTFoodStampRefund.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedEBTFoodStampRefund(ByVal request As SoldeNo.MW.IssueKeyedEBTFoodStampRefundRequest) As SoldeNo.MW.IssueKeyedEBTFoodStampRefundResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedEBTFoodStampRefund
            Return MyBase.Channel.IssueKeyedEBTFoodStampRefund(request)
        End Function

        ''' <summary>
        ''' The refund carries full card data and a PIN block rather than an original reference ID.
        ''' It has no strAllowDuplicates, so nothing in this request marks a repeated refund as
        ''' intended.
        ''' </summary>
        Public Function IssueKeyedEBTFoodStampRefund(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Eleven strings ending with strSurchargeDetail. IssueKeyedEBTFoodStampSale starts
            ' with the same eleven, so a sale call with its last argument removed compiles against
            ' this method and is sent as a refund.
            Dim inValue As SoldeNo.MW.IssueKeyedEBTFoodStampRefundRequest = New SoldeNo.MW.IssueKeyedEBTFoodStampRefundRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedEBTFoodStampRefundRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            ' strAmount is sent as given. No reference to an earlier sale is sent, so this method
            ' has nothing to compare it against.
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            Dim retVal As SoldeNo.MW.IssueKeyedEBTFoodStampRefundResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedEBTFoodStampRefund(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueKeyedEBTFoodStampRefundResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedEBTFoodStampSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedEBTFoodStampSale(ByVal request As SoldeNo.MW.IssueKeyedEBTFoodStampSaleRequest) As SoldeNo.MW.IssueKeyedEBTFoodStampSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedEBTFoodStampSale
            Return MyBase.Channel.IssueKeyedEBTFoodStampSale(request)
        End Function

        ''' <summary>
        ''' Same fields as IssueKeyedEBTFoodStampRefund, in the same order, plus strAllowDuplicates
        ''' at the end.
        ''' </summary>
        Public Function IssueKeyedEBTFoodStampSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Twelve strings with strAllowDuplicates last. The twelfth position holds
            ' strAllowDuplicates here but strCashbackInfo in IssueKeyedEBTCashBenefitSale.
            Dim inValue As SoldeNo.MW.IssueKeyedEBTFoodStampSaleRequest = New SoldeNo.MW.IssueKeyedEBTFoodStampSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedEBTFoodStampSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            Dim retVal As SoldeNo.MW.IssueKeyedEBTFoodStampSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedEBTFoodStampSale(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueKeyedEBTFoodStampSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedForce.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedForce(ByVal request As SoldeNo.MW.IssueKeyedForceRequest) As SoldeNo.MW.IssueKeyedForceResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedForce
            Return MyBase.Channel.IssueKeyedForce(request)
        End Function

        ''' <summary>
        ''' strAuthCode comes before strAmount here. In the other keyed calls, strAmount follows
        ''' strOrderNumber directly. A call copied from IssueKeyedSale would send the amount as the
        ''' authorization code and still compile. This operation takes no strAllowDuplicates.
        ''' </summary>
        Public Function IssueKeyedForce(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAuthCode As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Eleven strings. For example, an argument list written in IssueKeyedSale order (name,
            ' site, key, order, "25.00", card number, and so on) would send "25.00" as strAuthCode
            ' and the card number as strAmount. The compiler catches this only if the list is not
            ' also cut to eleven arguments.
            Dim inValue As SoldeNo.MW.IssueKeyedForceRequest = New SoldeNo.MW.IssueKeyedForceRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedForceRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            ' strAuthCode is fifth and is sent as given. This method does not require it to be
            ' non-empty.
            inValue.Body.strAuthCode = strAuthCode
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            ' strCardHolder is ninth, right after strExpDate, and no AVS or CV fields follow it,
            ' unlike IssueKeyedSale, IssueKeyedPreAuth and IssueKeyedLevel2Sale.
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueKeyedForceResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedForce(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueKeyedForceResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedLevel2Sale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedLevel2Sale(ByVal request As SoldeNo.MW.IssueKeyedLevel2SaleRequest) As SoldeNo.MW.IssueKeyedLevel2SaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedLevel2Sale
            Return MyBase.Channel.IssueKeyedLevel2Sale(request)
        End Function

        ''' <summary>
        ''' The IssueKeyedSale fields, with strCustomerCode, strPurchaseOrderNumber and strTaxAmount
        ''' placed after strCVCode. Returns RetailLevel2TransactionStatusInfo2.
        ''' </summary>
        Public Function IssueKeyedLevel2Sale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Seventeen strings: strPAN sixth, strExpDate seventh, strCardHolder eighth, AVS
            ' street ninth, AVS zip tenth, strCVCode eleventh, the level-2 values twelfth to
            ' fourteenth, strAllowDuplicates fifteenth, then strRegisterNum and strTransactionId.
            ' There is no strEntryMode.
            Dim inValue As SoldeNo.MW.IssueKeyedLevel2SaleRequest = New SoldeNo.MW.IssueKeyedLevel2SaleRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedLevel2SaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAVSStreetAddress = strAVSStreetAddress
            inValue.Body.strAVSZipCode = strAVSZipCode
            inValue.Body.strCVCode = strCVCode
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            ' strTaxAmount is fourteenth. As in the encrypted level-2 forms, this method does not
            ' relate it to strAmount.
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueKeyedLevel2SaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedLevel2Sale(inValue)
            ' Returns the level-2 status type.
            Return retVal.Body.IssueKeyedLevel2SaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedPreAuth.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedPreAuth(ByVal request As SoldeNo.MW.IssueKeyedPreAuthRequest) As SoldeNo.MW.IssueKeyedPreAuthResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedPreAuth
            Return MyBase.Channel.IssueKeyedPreAuth(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueKeyedSale; only the operation differs.
        ''' </summary>
        Public Function IssueKeyedPreAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Fourteen strings in the IssueKeyedSale layout. Whether a sale or a pre-authorization
            ' is sent depends only on which of the two methods is called.
            Dim inValue As SoldeNo.MW.IssueKeyedPreAuthRequest = New SoldeNo.MW.IssueKeyedPreAuthRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedPreAuthRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAVSStreetAddress = strAVSStreetAddress
            inValue.Body.strAVSZipCode = strAVSZipCode
            inValue.Body.strCVCode = strCVCode
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueKeyedPreAuthResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedPreAuth(inValue)
            ' The pre-authorization result has the same type as a keyed sale result.
            Return retVal.Body.IssueKeyedPreAuthResult
        End Function

        ''' <summary>
        ''' Message form of IssueKeyedSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueKeyedSale(ByVal request As SoldeNo.MW.IssueKeyedSaleRequest) As SoldeNo.MW.IssueKeyedSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueKeyedSale
            Return MyBase.Channel.IssueKeyedSale(request)
        End Function

        ''' <summary>
        ''' PAN, expiry, cardholder name, AVS street and zip, and CV code all go into the body as
        ''' plain strings. No field is masked, trimmed or formatted by this method.
        ''' </summary>
        Public Function IssueKeyedSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Fourteen strings: strAmount fifth, strPAN sixth, strExpDate seventh, strCardHolder
            ' eighth, AVS street and zip ninth and tenth, strCVCode eleventh, then
            ' strAllowDuplicates, strRegisterNum and strTransactionId. There is no strEntryMode.
            Dim inValue As SoldeNo.MW.IssueKeyedSaleRequest = New SoldeNo.MW.IssueKeyedSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueKeyedSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strPAN = strPAN
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strAVSStreetAddress = strAVSStreetAddress
            inValue.Body.strAVSZipCode = strAVSZipCode
            inValue.Body.strCVCode = strCVCode
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueKeyedSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueKeyedSale(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueKeyedSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssuePostAuth.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssuePostAuth(ByVal request As SoldeNo.MW.IssuePostAuthRequest) As SoldeNo.MW.IssuePostAuthResponse Implements SoldeNo.MW.TXRetail31Soap.IssuePostAuth
            Return MyBase.Channel.IssuePostAuth(request)
        End Function

        ''' <summary>
        ''' Refers to an earlier transaction through strOriginalReferenceID, which comes before
        ''' strAmount here. No card data is sent.
        ''' </summary>
        Public Function IssuePostAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Nine strings: strOriginalReferenceID fifth and strAmount sixth. A call written in
            ' the usual amount-fifth order would send the amount as the reference ID and the
            ' reference as the amount, and because both are strings it compiles.
            Dim inValue As SoldeNo.MW.IssuePostAuthRequest = New SoldeNo.MW.IssuePostAuthRequest()
            inValue.Body = New SoldeNo.MW.IssuePostAuthRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            ' strAmount is sent on its own and is not compared here with the amount of the earlier
            ' transaction. Posting a different amount is therefore not stopped by this method.
            inValue.Body.strAmount = strAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssuePostAuthResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssuePostAuth(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssuePostAuthResult
        End Function

        ''' <summary>
        ''' Message form of IssuePreAuthVoid.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssuePreAuthVoid(ByVal request As SoldeNo.MW.IssuePreAuthVoidRequest) As SoldeNo.MW.IssuePreAuthVoidResponse Implements SoldeNo.MW.TXRetail31Soap.IssuePreAuthVoid
            Return MyBase.Channel.IssuePreAuthVoid(request)
        End Function

        ''' <summary>
        ''' Unlike IssueVoid, this also requires strOriginalAmount next to the reference ID. Neither
        ''' sends an order number.
        ''' </summary>
        Public Function IssuePreAuthVoid(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Seven strings: strOriginalReferenceID fourth, strOriginalAmount fifth,
            ' strRegisterNum sixth, strTransactionId seventh. IssueVoid takes six, so the compiler
            ' makes a void call add the amount before it can be pointed at this method.
            Dim inValue As SoldeNo.MW.IssuePreAuthVoidRequest = New SoldeNo.MW.IssuePreAuthVoidRequest()
            inValue.Body = New SoldeNo.MW.IssuePreAuthVoidRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            ' strOriginalAmount is the only amount field. It is sent as given and is not taken
            ' from any earlier result.
            inValue.Body.strOriginalAmount = strOriginalAmount
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssuePreAuthVoidResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssuePreAuthVoid(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssuePreAuthVoidResult
        End Function

        ''' <summary>
        ''' Message form of IssueRefundByReference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueRefundByReference(ByVal request As SoldeNo.MW.IssueRefundByReferenceRequest) As SoldeNo.MW.IssueRefundByReferenceResponse Implements SoldeNo.MW.TXRetail31Soap.IssueRefundByReference
            Return MyBase.Channel.IssueRefundByReference(request)
        End Function

        ''' <summary>
        ''' strOverrideAmount takes the place of strAmount. No card data and no strAllowDuplicates
        ''' are sent; the original transaction is named only by strOriginalReferenceID.
        ''' </summary>
        Public Function IssueRefundByReference(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Nine strings: strOriginalReferenceID fifth, strOverrideAmount sixth, strCardHolder
            ' seventh. IssuePostAuth also takes nine with the reference fifth and an amount sixth,
            ' so a post-auth call pointed here compiles and sends its strAllowDuplicates value as
            ' strCardHolder.
            Dim inValue As SoldeNo.MW.IssueRefundByReferenceRequest = New SoldeNo.MW.IssueRefundByReferenceRequest()
            inValue.Body = New SoldeNo.MW.IssueRefundByReferenceRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            ' A Nothing or empty strOverrideAmount is sent as it is. This method supplies no
            ' amount of its own in that case.
            inValue.Body.strOverrideAmount = strOverrideAmount
            inValue.Body.strCardHolder = strCardHolder
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueRefundByReferenceResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueRefundByReference(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueRefundByReferenceResult
        End Function

        ''' <summary>
        ''' Message form of IssueRepeatSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueRepeatSale(ByVal request As SoldeNo.MW.IssueRepeatSaleRequest) As SoldeNo.MW.IssueRepeatSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueRepeatSale
            Return MyBase.Channel.IssueRepeatSale(request)
        End Function

        ''' <summary>
        ''' No PAN is sent; the earlier transaction is named by strOriginalReferenceID, and
        ''' strOverrideAmount takes the place of strAmount. strCardHolder comes before strExpDate
        ''' here, the reverse of IssueKeyedSale. Swapping the two still compiles because both are
        ''' strings.
        ''' </summary>
        Public Function IssueRepeatSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Thirteen strings: reference fifth, strOverrideAmount sixth, strCardHolder seventh,
            ' strExpDate eighth, AVS street ninth and zip tenth, then strAllowDuplicates,
            ' strRegisterNum and strTransactionId. There is no strCVCode.
            Dim inValue As SoldeNo.MW.IssueRepeatSaleRequest = New SoldeNo.MW.IssueRepeatSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueRepeatSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            inValue.Body.strOverrideAmount = strOverrideAmount
            inValue.Body.strCardHolder = strCardHolder
            ' strExpDate and the AVS fields travel with the reference ID, while no card number is
            ' sent.
            inValue.Body.strExpDate = strExpDate
            inValue.Body.strAVSStreetAddress = strAVSStreetAddress
            inValue.Body.strAVSZipCode = strAVSZipCode
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueRepeatSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueRepeatSale(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueRepeatSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedEBTBalanceCheck.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedEBTBalanceCheck(ByVal request As SoldeNo.MW.IssueSwipedEBTBalanceCheckRequest) As SoldeNo.MW.IssueSwipedEBTBalanceCheckResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedEBTBalanceCheck
            Return MyBase.Channel.IssueSwipedEBTBalanceCheck(request)
        End Function

        ''' <summary>
        ''' strTrackData takes the place of strPAN and strExpDate. Otherwise the fields match
        ''' IssueKeyedEBTBalanceCheck, including strBasisType and no amount.
        ''' </summary>
        Public Function IssueSwipedEBTBalanceCheck(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Eight strings: strTrackData fifth, strPINBlock sixth, strKeySerialNumber seventh,
            ' strBasisType eighth. The keyed balance check takes nine, so a keyed call sent here
            ' is rejected by the compiler until strPAN and strExpDate are replaced by one
            ' argument.
            Dim inValue As SoldeNo.MW.IssueSwipedEBTBalanceCheckRequest = New SoldeNo.MW.IssueSwipedEBTBalanceCheckRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedEBTBalanceCheckRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            ' As in the keyed form, strBasisType is sent as given, with no default and no check.
            inValue.Body.strBasisType = strBasisType
            Dim retVal As SoldeNo.MW.IssueSwipedEBTBalanceCheckResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedEBTBalanceCheck(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueSwipedEBTBalanceCheckResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedEBTCashBenefitSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedEBTCashBenefitSale(ByVal request As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequest) As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedEBTCashBenefitSale
            Return MyBase.Channel.IssueSwipedEBTCashBenefitSale(request)
        End Function

        ''' <summary>
        ''' Swiped EBT calls name the cardholder field strOverrideCardHolder, where the keyed EBT
        ''' calls use strCardHolder. It is a different body member, so a call moved between the
        ''' keyed and swiped forms needs that argument reviewed.
        ''' </summary>
        Public Function IssueSwipedEBTCashBenefitSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Twelve strings: amount fifth, strTrackData sixth, PIN fields seventh and eighth,
            ' strOverrideCardHolder ninth, strSurchargeDetail tenth, strCashbackInfo eleventh,
            ' strAllowDuplicates twelfth.
            Dim inValue As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequest = New SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            ' This method sets no strCardHolder member, only strOverrideCardHolder.
            inValue.Body.strOverrideCardHolder = strOverrideCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strCashbackInfo = strCashbackInfo
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            Dim retVal As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedEBTCashBenefitSale(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueSwipedEBTCashBenefitSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedEBTFoodStampRefund.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedEBTFoodStampRefund(ByVal request As SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequest) As SoldeNo.MW.IssueSwipedEBTFoodStampRefundResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedEBTFoodStampRefund
            Return MyBase.Channel.IssueSwipedEBTFoodStampRefund(request)
        End Function

        ''' <summary>
        ''' Same fields as the keyed food-stamp refund, with strTrackData instead of strPAN and
        ''' strExpDate, and strOverrideCardHolder as the name field. There is no strAllowDuplicates.
        ''' </summary>
        Public Function IssueSwipedEBTFoodStampRefund(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Ten strings ending with strSurchargeDetail. IssueSwipedEBTFoodStampSale starts with
            ' the same ten, so a sale call with its last argument removed compiles here and is
            ' sent as a refund.
            Dim inValue As SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequest = New SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strOverrideCardHolder = strOverrideCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            Dim retVal As SoldeNo.MW.IssueSwipedEBTFoodStampRefundResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedEBTFoodStampRefund(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueSwipedEBTFoodStampRefundResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedEBTFoodStampSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedEBTFoodStampSale(ByVal request As SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequest) As SoldeNo.MW.IssueSwipedEBTFoodStampSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedEBTFoodStampSale
            Return MyBase.Channel.IssueSwipedEBTFoodStampSale(request)
        End Function

        ''' <summary>
        ''' Same fields as IssueSwipedEBTFoodStampRefund plus strAllowDuplicates at the end.
        ''' </summary>
        Public Function IssueSwipedEBTFoodStampSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String) As SoldeNo.MW.RetailEBTStatusInfo1
            ' Eleven strings. IssueSwipedEBTCashBenefitSale takes twelve; this one lacks
            ' strCashbackInfo, so strAllowDuplicates moves from twelfth to eleventh.
            Dim inValue As SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequest = New SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strPINBlock = strPINBlock
            inValue.Body.strKeySerialNumber = strKeySerialNumber
            inValue.Body.strOverrideCardHolder = strOverrideCardHolder
            inValue.Body.strSurchargeDetail = strSurchargeDetail
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            Dim retVal As SoldeNo.MW.IssueSwipedEBTFoodStampSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedEBTFoodStampSale(inValue)
            ' Returns RetailEBTStatusInfo1.
            Return retVal.Body.IssueSwipedEBTFoodStampSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedLevel2Sale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedLevel2Sale(ByVal request As SoldeNo.MW.IssueSwipedLevel2SaleRequest) As SoldeNo.MW.IssueSwipedLevel2SaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedLevel2Sale
            Return MyBase.Channel.IssueSwipedLevel2Sale(request)
        End Function

        ''' <summary>
        ''' Takes strEntryMode as its last argument, which IssueKeyedLevel2Sale does not. Returns
        ''' RetailLevel2TransactionStatusInfo2.
        ''' </summary>
        Public Function IssueSwipedLevel2Sale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
            ' Thirteen strings: strTrackData sixth, the level-2 values seventh to ninth,
            ' strAllowDuplicates tenth, then strRegisterNum, strTransactionId and strEntryMode.
            ' IssueSwipedSale takes ten, with strAllowDuplicates seventh; here the three level-2
            ' values go directly after strTrackData.
            Dim inValue As SoldeNo.MW.IssueSwipedLevel2SaleRequest = New SoldeNo.MW.IssueSwipedLevel2SaleRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedLevel2SaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strCustomerCode = strCustomerCode
            inValue.Body.strPurchaseOrderNumber = strPurchaseOrderNumber
            ' strTaxAmount is ninth and is not related to strAmount here.
            inValue.Body.strTaxAmount = strTaxAmount
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueSwipedLevel2SaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedLevel2Sale(inValue)
            ' Returns the level-2 status type.
            Return retVal.Body.IssueSwipedLevel2SaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedPreAuth.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedPreAuth(ByVal request As SoldeNo.MW.IssueSwipedPreAuthRequest) As SoldeNo.MW.IssueSwipedPreAuthResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedPreAuth
            Return MyBase.Channel.IssueSwipedPreAuth(request)
        End Function

        ''' <summary>
        ''' Same parameters and order as IssueSwipedSale; only the operation differs.
        ''' </summary>
        Public Function IssueSwipedPreAuth(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Ten strings in the IssueSwipedSale layout, with strTrackData sixth and strEntryMode
            ' tenth.
            Dim inValue As SoldeNo.MW.IssueSwipedPreAuthRequest = New SoldeNo.MW.IssueSwipedPreAuthRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedPreAuthRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueSwipedPreAuthResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedPreAuth(inValue)
            ' The pre-authorization result has the same type as a swiped sale result.
            Return retVal.Body.IssueSwipedPreAuthResult
        End Function

        ''' <summary>
        ''' Message form of IssueSwipedSale.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueSwipedSale(ByVal request As SoldeNo.MW.IssueSwipedSaleRequest) As SoldeNo.MW.IssueSwipedSaleResponse Implements SoldeNo.MW.TXRetail31Soap.IssueSwipedSale
            Return MyBase.Channel.IssueSwipedSale(request)
        End Function

        ''' <summary>
        ''' strTrackData is forwarded unchanged, with no parsing or length check here. strEntryMode
        ''' is the last argument.
        ''' </summary>
        Public Function IssueSwipedSale(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Ten strings: strAmount fifth, strTrackData sixth, strAllowDuplicates seventh,
            ' strRegisterNum eighth, strTransactionId ninth, strEntryMode tenth. Unlike
            ' IssueDebitSale, no PIN fields are sent.
            Dim inValue As SoldeNo.MW.IssueSwipedSaleRequest = New SoldeNo.MW.IssueSwipedSaleRequest()
            inValue.Body = New SoldeNo.MW.IssueSwipedSaleRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            inValue.Body.strOrderNumber = strOrderNumber
            inValue.Body.strAmount = strAmount
            inValue.Body.strTrackData = strTrackData
            inValue.Body.strAllowDuplicates = strAllowDuplicates
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            inValue.Body.strEntryMode = strEntryMode
            Dim retVal As SoldeNo.MW.IssueSwipedSaleResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueSwipedSale(inValue)
            ' Returns RetailTransactionStatusInfo2.
            Return retVal.Body.IssueSwipedSaleResult
        End Function

        ''' <summary>
        ''' Message form of IssueVoid.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function IssueVoid(ByVal request As SoldeNo.MW.IssueVoidRequest) As SoldeNo.MW.IssueVoidResponse Implements SoldeNo.MW.TXRetail31Soap.IssueVoid
            Return MyBase.Channel.IssueVoid(request)
        End Function

        ''' <summary>
        ''' Only strOriginalReferenceID identifies what is voided: no amount, order number or card
        ''' data is sent. IssuePreAuthVoid is a separate operation and also requires the original
        ''' amount.
        ''' </summary>
        Public Function IssueVoid(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strRegisterNum As String, ByVal strTransactionId As String) As SoldeNo.MW.RetailTransactionStatusInfo2
            ' Six strings: strOriginalReferenceID fourth, then strRegisterNum and
            ' strTransactionId. Two calls with the same values send identical requests, and
            ' nothing here records that a void was already issued.
            Dim inValue As SoldeNo.MW.IssueVoidRequest = New SoldeNo.MW.IssueVoidRequest()
            inValue.Body = New SoldeNo.MW.IssueVoidRequestBody()
            inValue.Body.strName = strName
            inValue.Body.strSiteId = strSiteId
            inValue.Body.strKey = strKey
            ' The reference ID is sent as given. This method has no way to check it against
            ' earlier results.
            inValue.Body.strOriginalReferenceID = strOriginalReferenceID
            inValue.Body.strRegisterNum = strRegisterNum
            inValue.Body.strTransactionId = strTransactionId
            Dim retVal As SoldeNo.MW.IssueVoidResponse = CType(Me, SoldeNo.MW.TXRetail31Soap).IssueVoid(inValue)
            ' Returns RetailTransactionStatusInfo2, the same type as the sale being voided.
            Return retVal.Body.IssueVoidResult
        End Function

    End Class

End Namespace
