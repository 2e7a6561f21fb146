Option Strict On
Option Explicit On


Namespace MW
    
    ''' <summary>
    ''' Unwrapped like the request, so the body element must be named IssueKeyedLevel2SaleResponse
    ''' in the same namespace to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedLevel2SaleResponse
        
        ''' <summary>
        ''' The element name follows the rule that every response contract in this file uses: the
        ''' request element name plus Response. So IssueKeyedLevel2Sale pairs with
        ''' IssueKeyedLevel2SaleResponse. Order 0 has little effect because Body is the only body
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedLevel2SaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedLevel2SaleResponseBody
        
        ''' <summary>
        ''' A response built with this constructor has Body set to Nothing, so any code that then
        ''' reads Body.IssueKeyedLevel2SaleResult fails until a body is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body without checking it. Passing Nothing gives the same state as the
        ''' parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal Body As IssueKeyedLevel2SaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The single result here is typed RetailLevel2TransactionStatusInfo2, while every other
    ''' response body in this file holds a RetailTransactionStatusInfo2. Code that reads results
    ''' therefore cannot treat the Level-2 reply like the others unless it handles both types.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueKeyedLevel2SaleResponseBody
        
        ''' <summary>
        ''' EmitDefaultValue:=false governs writing only. When a reply has no
        ''' IssueKeyedLevel2SaleResult element, reading leaves this field Nothing, so test it before
        ''' taking any status from it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueKeyedLevel2SaleResult As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a full response be built in two steps: create the status object and pass it here,
        ''' then pass this body to the IssueKeyedLevel2SaleResponse constructor.
        ''' </summary>
        Public Sub New(ByVal IssueKeyedLevel2SaleResult As SoldeNo.MW.RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueKeyedLevel2SaleResult = IssueKeyedLevel2SaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the keyed pre-authorisation. Its body has the same card fields as the
    ''' keyed sale, while the post-auth and pre-auth void bodies further down carry
    ''' strOriginalReferenceID in place of any card data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedPreAuthRequest
        
        ''' <summary>
        ''' Because the contract is unwrapped, IssueKeyedPreAuth is the outermost element inside the
        ''' SOAP body. The body's fields appear as its children in the sequence set by their Order
        ''' values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedPreAuth", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedPreAuthRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' A request is assembled from the inside out: fill an IssueKeyedPreAuthRequestBody, hand
        ''' it to this constructor, then pass this object to the matching proxy operation.
        ''' </summary>
        Public Sub New(ByVal Body As IssueKeyedPreAuthRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same fourteen fields, in the same Order, as IssueKeyedSaleRequestBody.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueKeyedPreAuthRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue:=false, a field left Nothing is left out of the XML entirely. An
        ''' empty string is not the default for String, so "" is still sent as an empty element. To
        ''' omit an optional value, leave it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        ''' <summary>
        ''' strName, strSiteId and strKey take Orders 0, 1 and 2 in every request body in this file,
        ''' so the same three assignments fit each operation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        ''' <summary>
        ''' Written into the XML as plain text, like every other field here. The class applies no
        ''' masking, only the ordinary XML escaping the serializer performs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        ''' <summary>
        ''' Leaving a field Nothing removes its element without renumbering the rest. For example,
        ''' with strOrderNumber Nothing the element after strKey is strAmount, and all later
        ''' elements keep their Order sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' Order 4 here and in the keyed-sale body. In the post-auth body Order 4 is
        ''' strOriginalReferenceID and strAmount moves to Order 5, so a routine that copies fields
        ''' by position between those bodies would mismatch them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        ''' <summary>
        ''' Order 5, immediately after the amount, so in the XML the card number directly follows
        ''' strAmount unless strAmount is Nothing and left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strPAN As String
        
        ''' <summary>
        ''' Neither the length nor the form of the expiry is checked. Whatever text the caller sets,
        ''' separators included, is what goes out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strExpDate As String
        
        ''' <summary>
        ''' Order 7, after the expiry. The refund and repeat-sale bodies place strCardHolder at
        ''' Order 6, directly after their amount.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strCardHolder As String
        
        ''' <summary>
        ''' The two AVS fields sit at Orders 8 and 9 in this body, in the keyed-sale body and in the
        ''' repeat-sale body alike.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strAVSStreetAddress As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strAVSZipCode As String
        
        ''' <summary>
        ''' Of the request bodies in this file, only this one and the keyed-sale body have a
        ''' card-security field. None of the reference-based bodies can carry one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strCVCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strAllowDuplicates As String
        
        ''' <summary>
        ''' strRegisterNum and strTransactionId are the last two members, in that order, of every
        ''' request body in this file, however many fields come before them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' Order runs 0 to 13 without gaps, and the XML element sequence follows these numbers. A
        ''' new member needs an Order above 13 to keep the existing sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the Order numbering. This list matches the IssueKeyedSaleRequestBody
        ''' constructor position by position, so the same argument list fills the same fields in
        ''' both.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            ' Me is required on each left-hand side because the parameters share the field names.
            ' Without it, strName = strName would assign the parameter to itself and leave the
            ' field Nothing.
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            ' The sixth argument becomes strPAN. For example, New("n", "s", "k", "o", "12.50",
            ' "P", "E", "H", ...) sets strAmount to "12.50", strPAN to "P", strExpDate to "E" and
            ' strCardHolder to "H".
            Me.strPAN = strPAN
            Me.strExpDate = strExpDate
            Me.strCardHolder = strCardHolder
            Me.strAVSStreetAddress = strAVSStreetAddress
            Me.strAVSZipCode = strAVSZipCode
            Me.strCVCode = strCVCode
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
    ''' <summary>
    ''' The response is unwrapped, so it binds only when the element is named
    ''' IssueKeyedPreAuthResponse in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedPreAuthResponse
        
        ''' <summary>
        ''' IssueKeyedPreAuthResponse must match the reply's element name exactly, character for
        ''' character. XML names are case-sensitive, so a difference in case alone also breaks the
        ''' match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedPreAuthResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedPreAuthResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a body that already holds its result. The pre-auth result can then be reached as
        ''' Body.IssueKeyedPreAuthResult.
        ''' </summary>
        Public Sub New(ByVal Body As IssueKeyedPreAuthResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' If the service omits the result element, IssueKeyedPreAuthResult stays Nothing. Check for
    ''' Nothing before reading its status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueKeyedPreAuthResponseBody
        
        ''' <summary>
        ''' Declared as RetailTransactionStatusInfo2 without the SoldeNo.MW prefix used on the
        ''' keyed-sale and refund results. Inside namespace MW both spellings resolve to the same
        ''' type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueKeyedPreAuthResult As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueKeyedPreAuthResult As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueKeyedPreAuthResult = IssueKeyedPreAuthResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the keyed sale. It carries full card data, unlike the reference-based
    ''' requests further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedSaleRequest
        
        ''' <summary>
        ''' IssueKeyedSale is the element sent for this operation. The pre-auth contract sends the
        ''' same body fields under IssueKeyedPreAuth, so in the XML only the element name tells the
        ''' two requests apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedSaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueKeyedSaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' This Order sequence (amount, then PAN, expiry, cardholder) is the one that the pre-auth body
    ''' also follows. The repeat-sale body orders its shared fields differently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueKeyedSaleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' Also named strAmount in the post-auth body, but the void body uses strOriginalAmount and
        ''' the refund and repeat-sale bodies use strOverrideAmount. The amount must therefore be
        ''' set under a different name depending on the operation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strPAN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strExpDate As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strAVSStreetAddress As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strAVSZipCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strCVCode As String
        
        ''' <summary>
        ''' Present in the keyed-sale, pre-auth, post-auth and repeat-sale bodies, at Orders 11, 11,
        ''' 6 and 10 respectively. The refund and pre-auth void bodies have no such member, so no
        ''' duplicate setting can be sent with them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same positional list as the pre-auth constructor. The Level-2 constructor differs from
        ''' this one starting at its 6th argument.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            ' This constructor takes fourteen arguments and the Level-2 one takes sixteen, so a
            ' complete Level-2 argument list does not compile here. A mismatch can only come from
            ' an edited list of the right length.
            Me.strPAN = strPAN
            Me.strExpDate = strExpDate
            Me.strCardHolder = strCardHolder
            Me.strAVSStreetAddress = strAVSStreetAddress
            Me.strAVSZipCode = strAVSZipCode
            Me.strCVCode = strCVCode
            ' Twelfth argument. In the post-auth constructor strAllowDuplicates is the seventh
            ' argument, so argument lists cannot be moved between the two constructors.
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedSaleResponse
        
        ''' <summary>
        ''' For Body to be filled, the reply's element must be named IssueKeyedSaleResponse and sit
        ''' in the same namespace as the request element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedSaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueKeyedSaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The result member is written in this DataContract's namespace, which is also the namespace
    ''' of the response element, so the reply must qualify the result element the same way.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueKeyedSaleResponseBody
    
        ''' <summary>
        ''' If the reply has no element for this member, deserialization leaves the field Nothing.
        ''' Check it before reading anything from it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueKeyedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2
    
        Public Sub New()
            MyBase.New
        End Sub
    
        Public Sub New(ByVal IssueKeyedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueKeyedSaleResult = IssueKeyedSaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the post-authorisation. It identifies the earlier transaction by
    ''' reference rather than by card data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssuePostAuthRequest
        
        ''' <summary>
        ''' IssuePostAuth is the element name sent. Its body has nine members, against fourteen in
        ''' the keyed bodies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePostAuth", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssuePostAuthRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssuePostAuthRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries no card number, expiry or card-security fields. The earlier transaction is named
    ''' only by strOriginalReferenceID, and strAmount is the amount for this request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssuePostAuthRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        ''' <summary>
        ''' Order 3, the same as in the keyed bodies. From Order 4 on this body differs, with the
        ''' reference ID standing where the keyed bodies put the amount.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' strOriginalReferenceID comes before strAmount in the element sequence. Both are Strings,
        ''' so swapping them is not caught when the code compiles.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strOriginalReferenceID As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strAmount As String
        
        ''' <summary>
        ''' Order 6 here, directly after the amount, whereas the keyed bodies place this field at
        ''' Order 11, after all the card fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' strOriginalReferenceID is the 5th argument and strAmount the 6th. Passing them the other
        ''' way round compiles and sends each value in the other's field.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            ' Fourth argument, the same place strOrderNumber holds in the keyed-sale and pre-auth
            ' constructors. The argument lists of those constructors and this one agree only up to
            ' here.
            Me.strOrderNumber = strOrderNumber
            ' Fifth argument. For example, New("n", "s", "k", "o", "R1", "10.00", ...) stores "R1"
            ' as the original reference and "10.00" as the amount. With the two swapped, the
            ' service receives "10.00" as the reference.
            Me.strOriginalReferenceID = strOriginalReferenceID
            Me.strAmount = strAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssuePostAuthResponse
        
        ''' <summary>
        ''' Response element for the post-auth, named with the usual Response suffix on the request
        ''' element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePostAuthResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssuePostAuthResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssuePostAuthResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' IssuePostAuthResult stays Nothing if the response leaves the element out, so test it before
    ''' use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssuePostAuthResponseBody
        
        ''' <summary>
        ''' Same result type as the keyed-sale, pre-auth, pre-auth void and refund responses in this
        ''' file, so one routine can read all five.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssuePostAuthResult As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssuePostAuthResult As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssuePostAuthResult = IssuePostAuthResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for voiding a pre-authorisation by reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssuePreAuthVoidRequest
        
        ''' <summary>
        ''' IssuePreAuthVoid is the element name sent. With seven members, its body is the shortest
        ''' request body in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePreAuthVoid", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssuePreAuthVoidRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssuePreAuthVoidRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has no strOrderNumber and no strAllowDuplicates. The amount field is named
    ''' strOriginalAmount, not strAmount, so code that sets strAmount on the other bodies has no
    ''' matching member here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssuePreAuthVoidRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        ''' <summary>
        ''' Order 3 here, one place earlier than in the post-auth, refund and repeat-sale bodies,
        ''' where strOrderNumber holds Order 3 and the reference ID is Order 4.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOriginalReferenceID As String
        
        ''' <summary>
        ''' strOriginalAmount is Order 4, directly after strOriginalReferenceID. There is no other
        ''' amount field on this body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strOriginalAmount As String
        
        ''' <summary>
        ''' With no order-number or duplicate fields on this body, strRegisterNum follows the amount
        ''' directly at Order 5.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven Strings, with strOriginalReferenceID before strOriginalAmount. Swapped arguments
        ''' compile without error.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            ' The first three arguments match every other constructor in this file. The fourth,
            ' which is strOrderNumber elsewhere, is the reference ID here.
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            ' For example, New("n", "s", "k", "R1", "10.00", "3", "T") sets the reference to "R1",
            ' the amount to "10.00", the register to "3" and the transaction ID to "T".
            Me.strOriginalReferenceID = strOriginalReferenceID
            Me.strOriginalAmount = strOriginalAmount
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssuePreAuthVoidResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePreAuthVoidResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssuePreAuthVoidResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssuePreAuthVoidResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' IssuePreAuthVoidResult uses the same RetailTransactionStatusInfo2 type as the other results,
    ''' and it is Nothing when omitted from the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssuePreAuthVoidResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssuePreAuthVoidResult As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssuePreAuthVoidResult As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssuePreAuthVoidResult = IssuePreAuthVoidResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for a refund tied to an earlier transaction reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueRefundByReferenceRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRefundByReference", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueRefundByReferenceRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueRefundByReferenceRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries no card number, expiry or address fields. The card is reached through
    ''' strOriginalReferenceID, and strCardHolder is the only cardholder data sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueRefundByReferenceRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' Order 4, the same slot the post-auth and repeat-sale bodies give their reference ID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strOriginalReferenceID As String
        
        ''' <summary>
        ''' strOverrideAmount is the only amount field on this body. If it is left Nothing, it is
        ''' omitted from the XML altogether.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strOverrideAmount As String
        
        ''' <summary>
        ''' Order 6, right after the amount. The first seven members of this body and of the
        ''' repeat-sale body match name for name and Order for Order; the two bodies differ only
        ''' from Order 7 on.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strCardHolder As String
        
        ''' <summary>
        ''' strRegisterNum follows the cardholder directly at Order 7, because this body has no
        ''' expiry, AVS or duplicate fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nine Strings. strOriginalReferenceID is the 5th argument and strOverrideAmount the 6th,
        ''' the same positions that the repeat-sale constructor uses.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strOriginalReferenceID = strOriginalReferenceID
            ' Sixth argument. For example, New("n", "s", "k", "o", "R7", "5.00", "H", "3", "T")
            ' stores "R7" as the reference and "5.00" as the override amount. Nothing in the sixth
            ' place leaves the amount element out.
            Me.strOverrideAmount = strOverrideAmount
            Me.strCardHolder = strCardHolder
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueRefundByReferenceResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRefundByReferenceResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueRefundByReferenceResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueRefundByReferenceResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueRefundByReferenceResponseBody
    
        ''' <summary>
        ''' This field stays Nothing when the reply carries no result element, so test it before
        ''' use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueRefundByReferenceResult As SoldeNo.MW.RetailTransactionStatusInfo2
    
        Public Sub New()
            MyBase.New
        End Sub
    
        Public Sub New(ByVal IssueRefundByReferenceResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueRefundByReferenceResult = IssueRefundByReferenceResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for repeating a sale against an earlier transaction reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueRepeatSaleRequest
        
        ''' <summary>
        ''' IssueRepeatSale is the element name sent. With thirteen members, its body is the largest
        ''' of the reference-based requests in this file.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRepeatSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueRepeatSaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueRepeatSaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has expiry and AVS address fields but no card number and no card-security code. The card
    ''' comes from strOriginalReferenceID, and the amount is strOverrideAmount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueRepeatSaleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strOriginalReferenceID As String
        
        ''' <summary>
        ''' Same name and Order as in the refund body. The post-auth body calls its amount
        ''' strAmount, and the pre-auth void body calls it strOriginalAmount.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strOverrideAmount As String
        
        ''' <summary>
        ''' Order 6, as in the refund body, but here strExpDate follows at Order 7, while the refund
        ''' body goes straight to strRegisterNum.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strCardHolder As String
        
        ''' <summary>
        ''' strExpDate is Order 7, after strCardHolder. In the keyed-sale and pre-auth bodies,
        ''' expiry is Order 6 and comes before the cardholder, so the shared fields are not in the
        ''' same sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strExpDate As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strAVSStreetAddress As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strAVSZipCode As String
        
        ''' <summary>
        ''' Order 10 here, while strAllowDuplicates is Order 11 in the keyed-sale body. The numbers
        ''' are per body and do not line up across bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strTransactionId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Thirteen Strings in Order sequence. strCardHolder is the 7th argument and strExpDate the
        ''' 8th, so reusing a keyed-sale argument order puts values in the wrong fields without any
        ''' error when the code compiles.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strOriginalReferenceID = strOriginalReferenceID
            Me.strOverrideAmount = strOverrideAmount
            ' Seventh and eighth arguments. New(..., "H", "E", ...) gives strCardHolder "H" and
            ' strExpDate "E". Writing the expiry first, as the keyed-sale order does, sends "E" as
            ' the cardholder and "H" as the expiry.
            Me.strCardHolder = strCardHolder
            Me.strExpDate = strExpDate
            Me.strAVSStreetAddress = strAVSStreetAddress
            Me.strAVSZipCode = strAVSZipCode
            ' Eleventh argument. In the keyed-sale constructor the eleventh argument is strCVCode,
            ' which this body does not have.
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
End Namespace
