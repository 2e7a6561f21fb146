
''' <summary>
''' Describes the SOAP messages for three retail card operations (swiped pre-authorisation, swiped
''' sale and void) as WCF message contracts wrapping data contracts. Each request or response
''' wrapper is an unwrapped message contract with one Body member, which WCF writes as the single
''' child of the SOAP body under that member's Name and Namespace, so that element carries the
''' operation name. Each Body class is a data contract whose public fields become child elements in
''' the sequence fixed by their Order values. A caller fills a body, puts it in its wrapper to send
''' it, and reads replies the same way, with the result inside the response body.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Public Class IssueSwipedPreAuthRequestBody
    
    ''' <summary>
    ''' EmitDefaultValue false drops a field left as Nothing from the XML entirely. An empty string
    ''' is not the String default, so "" is still written as an empty element. Order 0 puts this
    ''' element first in the body.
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
    ''' The amount is sent as text rather than a number, so nothing here rounds or applies culture
    ''' formatting. Whatever string the caller builds, such as "12.50", goes out exactly as given.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strAmount As String
    
    ''' <summary>
    ''' Order 5 places the raw track text between the amount and the duplicate flag. Like every
    ''' field here, it is a plain public String with no checks on length or content.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strTrackData As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strAllowDuplicates As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public strRegisterNum As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public strTransactionId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
    Public strEntryMode As String
    
    ''' <summary>
    ''' Leaves all ten fields Nothing. Sent unfilled, a body built this way serialises with none of
    ''' its child elements because of EmitDefaultValue false.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Arguments map by position onto the fields of the same name. All ten are String, so swapping
    ''' two of them, such as amount and order number, still compiles and silently sends each value
    ''' under the other's element.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
        MyBase.New
        ' Me is required because each parameter shares its field's name and shadows it. Without
        ' Me, the line would assign the parameter to itself and leave the field Nothing.
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strAmount = strAmount
        Me.strTrackData = strTrackData
        Me.strAllowDuplicates = strAllowDuplicates
        Me.strRegisterNum = strRegisterNum
        Me.strTransactionId = strTransactionId
        Me.strEntryMode = strEntryMode
    End Sub
End Class

''' <summary>
''' IsWrapped false adds no extra wrapper element, so the Body member below is the first element
''' inside the SOAP body.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Public Class IssueSwipedPreAuthResponse
    
    ''' <summary>
    ''' The Name and Namespace here must match the element the service returns for Body to be filled
    ''' on receipt.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedPreAuthResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As IssueSwipedPreAuthResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As IssueSwipedPreAuthResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueSwipedPreAuthResponseBody
    
    ''' <summary>
    ''' When a reply lacks this element, the field keeps its default of Nothing on read, so code
    ''' reading the result should check for Nothing first.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public IssueSwipedPreAuthResult As RetailTransactionStatusInfo2
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal IssueSwipedPreAuthResult As RetailTransactionStatusInfo2)
        MyBase.New
        Me.IssueSwipedPreAuthResult = IssueSwipedPreAuthResult
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Public Class IssueSwipedSaleRequest
    
    ''' <summary>
    ''' Serialises as the IssueSwipedSale element, which identifies the sale operation in the
    ''' outgoing SOAP body.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedSale", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As IssueSwipedSaleRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As IssueSwipedSaleRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

''' <summary>
''' Carries the same ten fields in the same order as the pre-auth body. The two requests differ on
''' the wire only in the outer element name set by their wrappers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueSwipedSaleRequestBody
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOrderNumber As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strAmount As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strTrackData As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strAllowDuplicates As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public strRegisterNum As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public strTransactionId As String
    
    ''' <summary>
    ''' Order 9 makes this the last child element. A new field added later needs a higher Order to
    ''' keep the existing sequence unchanged.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
    Public strEntryMode As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Follows the same positional mapping as the pre-auth body, so the same risk of transposing
    ''' same-typed arguments applies.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strAmount = strAmount
        Me.strTrackData = strTrackData
        Me.strAllowDuplicates = strAllowDuplicates
        Me.strRegisterNum = strRegisterNum
        Me.strTransactionId = strTransactionId
        Me.strEntryMode = strEntryMode
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
Public Class IssueSwipedSaleResponse
    
    ''' <summary>
    ''' Read as the IssueSwipedSaleResponse element of the reply, with its contents bound into
    ''' IssueSwipedSaleResponseBody.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedSaleResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As IssueSwipedSaleResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As IssueSwipedSaleResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

''' <summary>
''' Has six elements, Orders 0 to 5. Unlike the sale and pre-auth bodies, it carries no amount,
''' track data, duplicate flag or entry mode.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueVoidRequestBody
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    ''' <summary>
    ''' Sits at Order 3, the slot where the sale bodies place strOrderNumber, so the credential
    ''' fields before it keep the same positions across all three requests.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOriginalReferenceID As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strRegisterNum As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strTransactionId As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Takes six String arguments in Order sequence. Passing the reference ID in the register
    ''' number slot compiles, so argument position must be kept in step with the field list.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOriginalReferenceID = strOriginalReferenceID
        Me.strRegisterNum = strRegisterNum
        Me.strTransactionId = strTransactionId
    End Sub
End Class

''' <summary>
''' The order in which the attributes are listed has no effect, so this class behaves like the other
''' wrappers despite listing MessageContract last.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueVoidRequest
    
    ''' <summary>
    ''' Written as the IssueVoid element. The void operation is distinguished from a sale by this
    ''' name and by the smaller body type.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueVoid", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As IssueVoidRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As IssueVoidRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueVoidResponse
    
    ''' <summary>
    ''' Reads the IssueVoidResponse element of the reply into Body. A reply whose element name or
    ''' namespace does not match leaves Body unfilled.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueVoidResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As IssueVoidResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As IssueVoidResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class
