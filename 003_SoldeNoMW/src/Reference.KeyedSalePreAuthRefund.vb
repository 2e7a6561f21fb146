
' Defines the SOAP message shapes for a set of retail card operations (keyed sale, keyed level-2
' sale reply, keyed pre-auth, post-auth, pre-auth void, refund by reference and repeat sale)
' together with their reply wrappers. Each wrapper is a message contract with IsWrapped set to
' false and a single Body field, so the Body object itself becomes the one element inside the SOAP
' body. The Body classes are data contracts whose public fields are written as child elements in
' the sequence set by their Order values, and any field left as Nothing is left out of the
' message. A caller fills a Body, usually through its positional constructor, and wraps it in the
' matching Request for WCF to serialize. On a reply, WCF builds the Response through its
' parameterless constructor and fills Body, whose result field then holds the status object. No
' member validates, formats or converts a value, so each string is sent exactly as the caller set
' it.
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueKeyedLevel2SaleResponse
    
    ''' <summary>
    ''' The Name here fixes the element WCF reads from the reply body. Because the contract is not
    ''' wrapped, this element sits directly under the SOAP body, so a name that differs from what
    ''' the service sends leaves Body as Nothing instead of raising an error.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedLevel2SaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueKeyedLevel2SaleResponseBody
    
    ''' <summary>
    ''' WCF needs this parameterless constructor to create the object while reading a reply; it then
    ''' assigns Body afterwards, so removing or hiding it breaks deserialization.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the given reference without copying it, so later changes a caller makes to that Body
    ''' object still show through this wrapper; passing Nothing leaves the body empty.
    ''' </summary>
    Public Sub New(ByVal Body As SoldeNo.MW.IssueKeyedLevel2SaleResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueKeyedPreAuthRequest
    
    ''' <summary>
    ''' Request element names are the bare operation name, while the matching reply element adds
    ''' "Response", as in IssueKeyedPreAuthResponse below. The two must both match the service
    ''' contract for the call to bind.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedPreAuth", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueKeyedPreAuthRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueKeyedPreAuthRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueKeyedPreAuthRequestBody
    
    ''' <summary>
    ''' The element name comes from the field name because no Name is given, so renaming any of
    ''' these fields changes what goes on the wire. EmitDefaultValue false means a field still
    ''' Nothing produces no element at all, rather than an empty or nil one.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    ''' <summary>
    ''' The Order values 0 through 13 fix the element sequence regardless of how the fields are
    ''' declared; two fields given the same Order would fall back to alphabetical order between
    ''' them.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    ''' <summary>
    ''' strName, strSiteId and strKey lead every request body in this file at Orders 0 to 2, so the
    ''' same three values are set for each operation.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOrderNumber As String
    
    ''' <summary>
    ''' The amount travels as text, with no parsing or culture handling in this class. For example,
    ''' "12.50" is sent as 12.50, and "12,50" is sent unchanged as 12,50.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strAmount As String
    
    ''' <summary>
    ''' strPAN, strExpDate and strCVCode are plain public strings with no masking here. Whatever is
    ''' assigned is written into the message body as is and stays in memory for as long as this
    ''' object is referenced.
    ''' </summary>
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
    ''' This is a String, not a Boolean, so the service receives the caller's exact text. Leaving it
    ''' Nothing omits the element entirely, which is a different message from sending an empty
    ''' string.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
    Public strAllowDuplicates As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
    Public strRegisterNum As String
    
    ''' <summary>
    ''' strTransactionId is the last element, at Order 13. Any new field that must follow it needs a
    ''' higher Order, or it will be placed by the serializer's own ordering rules instead.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
    Public strTransactionId As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The parameters follow the same sequence as the Order values, 0 to 13. Since all fourteen are
    ''' String, swapping two positional arguments (for example strAVSZipCode and strCVCode) compiles
    ''' without warning and sends the values under the wrong elements, so named arguments are the
    ''' safer way to call it.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strAmount = strAmount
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueKeyedPreAuthResponse
    
    ''' <summary>
    ''' Reply wrapper for the pre-auth call; like the other replies it is read, not built, by client
    ''' code, and Body stays Nothing if the reply element name does not match.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedPreAuthResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueKeyedPreAuthResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueKeyedPreAuthResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueKeyedSaleRequest
    
    ''' <summary>
    ''' Same wrapper pattern as IssueKeyedPreAuthRequest; only the operation element name
    ''' IssueKeyedSale differs.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueKeyedSaleRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueKeyedSaleRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueKeyedSaleRequestBody
    
    ''' <summary>
    ''' Carries the same fourteen fields, in the same Order sequence, as
    ''' IssueKeyedPreAuthRequestBody, so code that fills one can fill the other field for field. The
    ''' two are still separate types and cannot be passed for one another.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOrderNumber As String
    
    ''' <summary>
    ''' As in the pre-auth body, the amount is free text and goes out unchanged.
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
    ''' Sent as text exactly as set; Nothing drops the element rather than sending an empty value.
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
    ''' Positional order matches Order 0 to 13. It is identical to the pre-auth constructor, which
    ''' makes a copy-pasted call between the two compile cleanly whichever type is intended.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strAmount = strAmount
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueKeyedSaleResponse
    
    ''' <summary>
    ''' Reply wrapper whose Body is the IssueKeyedSaleResponseBody defined just below.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueKeyedSaleResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueKeyedSaleResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueKeyedSaleResponseBody
    
    ''' <summary>
    ''' The outcome of a keyed sale is nested here as one child element named after this field. If
    ''' the reply omits that element, the field keeps its default of Nothing, so a caller should
    ''' check for Nothing before reading the status.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public IssueKeyedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Sets the result reference directly; used when building a reply object by hand, for example
    ''' in tests, since normal deserialization goes through the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal IssueKeyedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2)
        MyBase.New
        Me.IssueKeyedSaleResult = IssueKeyedSaleResult
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssuePostAuthRequest
    
    ''' <summary>
    ''' Request wrapper for the post-auth operation, with the element named IssuePostAuth.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePostAuth", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssuePostAuthRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssuePostAuthRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssuePostAuthRequestBody
    
    ''' <summary>
    ''' Unlike the keyed bodies, this one carries no card fields. The earlier transaction is named
    ''' by strOriginalReferenceID at Order 4, followed by strAmount at Order 5, nine elements in all
    ''' from 0 to 8.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOrderNumber As String
    
    ''' <summary>
    ''' An empty string and Nothing differ on the wire: "" writes an empty element, while Nothing
    ''' writes none.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strOriginalReferenceID As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strAmount As String
    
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
    ''' Nine String parameters in Order sequence. strOriginalReferenceID comes before strAmount, so
    ''' reversing them still compiles but sends the amount as the reference.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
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
Partial Public Class IssuePostAuthResponse
    
    ''' <summary>
    ''' Reply wrapper for post-auth; its Body type is declared outside this file, so its result
    ''' field is not visible here.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePostAuthResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssuePostAuthResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssuePostAuthResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssuePreAuthVoidRequest
    
    ''' <summary>
    ''' Request wrapper for voiding a pre-auth, with the element named IssuePreAuthVoid.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePreAuthVoid", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssuePreAuthVoidRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssuePreAuthVoidRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssuePreAuthVoidRequestBody
    
    ''' <summary>
    ''' The smallest body here, with seven elements at Orders 0 to 6. It has no strOrderNumber and
    ''' no strAllowDuplicates, and it uses strOriginalAmount instead of strAmount, so a value meant
    ''' for the void must go into that differently named field.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOriginalReferenceID As String
    
    ''' <summary>
    ''' Like the other amounts, this is text and is not checked against anything in this class.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strOriginalAmount As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strRegisterNum As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strTransactionId As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Seven positional String parameters. strOriginalReferenceID and strOriginalAmount sit next to
    ''' each other, so swapping them compiles and sends each value under the other's element.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strOriginalAmount As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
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
Partial Public Class IssuePreAuthVoidResponse
    
    ''' <summary>
    ''' Reply wrapper for the pre-auth void, read by WCF through its parameterless constructor.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssuePreAuthVoidResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssuePreAuthVoidResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssuePreAuthVoidResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueRefundByReferenceRequest
    
    ''' <summary>
    ''' Request wrapper for a refund that names an earlier transaction, with the element named
    ''' IssueRefundByReference.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRefundByReference", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueRefundByReferenceRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueRefundByReferenceRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueRefundByReferenceRequestBody
    
    ''' <summary>
    ''' Nine elements, Orders 0 to 8. The refund refers to the prior transaction through
    ''' strOriginalReferenceID, and its amount goes in strOverrideAmount; there is no strAmount
    ''' field in this body.
    ''' </summary>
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
    ''' Leaving this Nothing omits the element entirely, which is a different message from sending
    ''' "0" or "".
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strOverrideAmount As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strCardHolder As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public strRegisterNum As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public strTransactionId As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The parameter order follows Order 0 to 8, with strOverrideAmount directly after
    ''' strOriginalReferenceID and before strCardHolder.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strOriginalReferenceID = strOriginalReferenceID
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
Partial Public Class IssueRefundByReferenceResponse
    
    ''' <summary>
    ''' Reply wrapper whose Body is the IssueRefundByReferenceResponseBody defined just below.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRefundByReferenceResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueRefundByReferenceResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueRefundByReferenceResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueRefundByReferenceResponseBody
    
    ''' <summary>
    ''' Holds the refund outcome as a RetailTransactionStatusInfo2, the same type the keyed sale
    ''' reply uses, so one piece of status-handling code can read both. The field is Nothing when
    ''' the reply lacks the element.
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Partial Public Class IssueRepeatSaleRequest
    
    ''' <summary>
    ''' Request wrapper for a repeat sale, with the element named IssueRepeatSale.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRepeatSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueRepeatSaleRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueRepeatSaleRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Public Class IssueRepeatSaleRequestBody
    
    ''' <summary>
    ''' Thirteen elements, Orders 0 to 12. The sale reuses an earlier transaction through
    ''' strOriginalReferenceID and adds strOverrideAmount, optional card-holder and AVS fields, and
    ''' a new strExpDate. It has no strPAN or strCVCode.
    ''' </summary>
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
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strOverrideAmount As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strCardHolder As String
    
    ''' <summary>
    ''' Here strExpDate is at Order 7, after strCardHolder, whereas in the keyed sale and pre-auth
    ''' bodies it comes before strCardHolder. Each class's own Order values set its element
    ''' sequence, so field order cannot be copied blindly between bodies.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public strExpDate As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public strAVSStreetAddress As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
    Public strAVSZipCode As String
    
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
    ''' Thirteen positional String parameters in Order sequence. strCardHolder comes before
    ''' strExpDate here, the reverse of the keyed sale constructor, so a call adapted from that one
    ''' can silently swap the two values.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strOriginalReferenceID As String, ByVal strOverrideAmount As String, ByVal strCardHolder As String, ByVal strExpDate As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strOriginalReferenceID = strOriginalReferenceID
        Me.strOverrideAmount = strOverrideAmount
        Me.strCardHolder = strCardHolder
        Me.strExpDate = strExpDate
        Me.strAVSStreetAddress = strAVSStreetAddress
        Me.strAVSZipCode = strAVSZipCode
        Me.strAllowDuplicates = strAllowDuplicates
        Me.strRegisterNum = strRegisterNum
        Me.strTransactionId = strTransactionId
    End Sub
End Class
