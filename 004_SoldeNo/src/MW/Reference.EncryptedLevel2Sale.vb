' Defines the SOAP message shapes a WCF client uses to send encrypted card sales and a
' pre-authorization, and to read the replies. Each operation pairs a Request wrapper holding one
' RequestBody with a Response wrapper holding one ResponseBody. A caller fills a RequestBody's
' string fields, either one by one or through its positional constructor, wraps it in the matching
' Request, and passes it to the service proxy. The reply is deserialized into the matching
' Response, whose Body carries one RetailLevel2TransactionStatusInfo2 result. No member computes
' anything, so the element names, namespaces and Order values in the attributes fully decide the
' XML, and two request layouts occur: one with 19 fields and one with 16.
Option Strict On
Option Explicit On


Namespace MW
    
    ''' <summary>
    ''' Reply wrapper for the IdTech Level 2 sale. IsWrapped:=false tells WCF to write no extra
    ''' element around the body members, so the Body field's own element, named by its
    ''' MessageBodyMember Name, is the top-level element inside the SOAP body. DebuggerStepThrough
    ''' makes the debugger step over these members. EditorBrowsable Advanced lets IntelliSense hide
    ''' the type from its default lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleIdTechResponse
        
        ''' <summary>
        ''' Name and Namespace fix the XML element name and namespace this body part uses on the
        ''' wire, so renaming either changes the message the service exchanges. Order 0 only ranks
        ''' this member against other body members, and Body is the only one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleIdTechResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleIdTechResponseBody
        
        ''' <summary>
        ''' Leaves Body as Nothing, so a caller that uses this constructor must assign Body before
        ''' the message carries any content.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given reference as is, because VB assigns class instances by reference, and
        ''' does no null check. Later changes to the passed body object therefore show through this
        ''' wrapper.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleIdTechResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Data contract for the reply's content. Its Namespace sets the XML namespace of the child
    ''' elements. That namespace matches the wrapper's Body element, so the result element is
    ''' expected in the same namespace as its parent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleIdTechResponseBody
        
        ''' <summary>
        ''' With EmitDefaultValue:=false, the element is omitted when the field is Nothing. On
        ''' reading, a reply that lacks this element leaves the field Nothing, because data members
        ''' are optional unless IsRequired is set. Callers should test it before reading the status.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedLevel2SaleIdTechResult As RetailLevel2TransactionStatusInfo2
        
        ''' <summary>
        ''' Leaves the result Nothing, matching what a reply without the result element produces.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given status object by reference, with no copy and no validation.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedLevel2SaleIdTechResult As RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedLevel2SaleIdTechResult = IssueEncryptedLevel2SaleIdTechResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for the Magensa10 sale. Because IsWrapped:=false, the element named
    ''' IssueEncryptedLevel2SaleMagensa10 is written straight into the SOAP body and acts as the
    ''' operation's top-level element, with the body fields as its children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagensa10Request
        
        ''' <summary>
        ''' This element's name is the operation name itself, not the class name. Renaming the class
        ''' is harmless, but editing this Name string changes the request the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagensa10", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagensa10RequestBody
        
        ''' <summary>
        ''' Creates a request with Body Nothing. Assign a filled
        ''' IssueEncryptedLevel2SaleMagensa10RequestBody before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an already filled body, which is the usual way to build the request in one step.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagensa10RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries 19 string fields, written as child elements in ascending Order from 0 to 18. Every
    ''' value is text, and nothing here validates, trims or formats it, so an amount given as
    ''' "12.50" goes out exactly as that text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagensa10RequestBody
        
        ''' <summary>
        ''' Order sets this element's position among its siblings, and DataContractSerializer writes
        ''' members in ascending Order, so changing a number moves the element within the outgoing
        ''' XML.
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
        ''' Kept as String, not a numeric type, so no culture-based number formatting happens here.
        ''' Whatever text the caller puts in, such as "12.50", is the text serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        ''' <summary>
        ''' The three track fields are independent. A track left Nothing is omitted from the XML
        ''' because of EmitDefaultValue:=false, while any assigned string, even a zero-length one,
        ''' is still written as an element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strEncTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strEncTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strEncTrack3 As String
        
        ''' <summary>
        ''' Sits at Order 8, right after the three encrypted tracks. The 16-field bodies put
        ''' strDeviceSN in that slot instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strKSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strMPData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strMPStatus As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strPurchaseOrderNumber As String
        
        ''' <summary>
        ''' Like strAmount, this is passed through as text with no numeric check, so the caller must
        ''' format it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strTaxAmount As String
        
        ''' <summary>
        ''' Typed as String, not Boolean, so the caller supplies the exact text to send. No
        ''' conversion from a Boolean happens in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public strTransactionId As String
        
        ''' <summary>
        ''' Last element, at Order 18. A field added after it would need Order 19 or higher to keep
        ''' the existing sequence unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public strEntryMode As String
        
        ''' <summary>
        ''' Leaves all 19 fields Nothing. Because every member has EmitDefaultValue:=false, any
        ''' field not set afterwards is absent from the XML, not sent as nil.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow Order 0 to 18 and are all String. Swapping two of them, say
        ''' strOrderNumber and strAmount, still compiles but sends each value under the other's
        ''' element. Named arguments guard against this.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strEncTrack1 = strEncTrack1
            Me.strEncTrack2 = strEncTrack2
            Me.strEncTrack3 = strEncTrack3
            Me.strKSN = strKSN
            Me.strMPData = strMPData
            Me.strMPStatus = strMPStatus
            Me.strCardHolder = strCardHolder
            Me.strCustomerCode = strCustomerCode
            Me.strPurchaseOrderNumber = strPurchaseOrderNumber
            Me.strTaxAmount = strTaxAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
            Me.strEntryMode = strEntryMode
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the Magensa10 sale. It has the same unwrapped shape as the IdTech reply
    ''' above, but its body element is named IssueEncryptedLevel2SaleMagensa10Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagensa10Response
        
        ''' <summary>
        ''' The element name adds "Response" to the request element's name, which pairs this reply
        ''' with IssueEncryptedLevel2SaleMagensa10Request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagensa10Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagensa10ResponseBody
        
        ''' <summary>
        ''' Leaves Body Nothing. When WCF reads the reply, it fills Body from the incoming element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference given, with no null check.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagensa10ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the single result of the Magensa10 sale. Its type is the same
    ''' RetailLevel2TransactionStatusInfo2 used by every sale reply here, so one status-handling
    ''' routine can serve all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagensa10ResponseBody
        
        ''' <summary>
        ''' Nothing when the reply has no result element. Check for Nothing before reading fields of
        ''' the status object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedLevel2SaleMagensa10Result As RetailLevel2TransactionStatusInfo2
        
        ''' <summary>
        ''' Leaves the result Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status object by reference.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedLevel2SaleMagensa10Result As RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedLevel2SaleMagensa10Result = IssueEncryptedLevel2SaleMagensa10Result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for the Magensa20 sale. It is unwrapped like the others, with
    ''' IssueEncryptedLevel2SaleMagensa20 as the top-level body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagensa20Request
        
        ''' <summary>
        ''' Renaming this element would send the body under a different operation element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagensa20", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagensa20RequestBody
        
        ''' <summary>
        ''' Body starts as Nothing and must be set before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a filled IssueEncryptedLevel2SaleMagensa20RequestBody.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagensa20RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Matches the Magensa10 body through Order 4, then diverges. Masked tracks and strDeviceSN
    ''' take Orders 5 to 8, and the encrypted tracks, strKSN, strMPData, strMPStatus and
    ''' strCardHolder are absent. So strCustomerCode sits at Order 9 here against 12 there, and
    ''' every shared trailing field shifts down by three.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagensa20RequestBody
        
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
        
        ''' <summary>
        ''' The masked tracks behave like the encrypted ones in the 19-field bodies on the wire:
        ''' each is an independent string, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strMaskTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strMaskTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strMaskTrack3 As String
        
        ''' <summary>
        ''' Appears only in the 16-field bodies and occupies Order 8, the slot that strKSN holds in
        ''' the 19-field bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strDeviceSN As String
        
        ''' <summary>
        ''' Same name as in the 19-field body but a different Order, 9 instead of 12. Code that
        ''' copies between the two kinds of body must match fields by name, not by position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strPurchaseOrderNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strTaxAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strTransactionId As String
        
        ''' <summary>
        ''' Last element, at Order 15 here against 18 in the 19-field bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strEntryMode As String
        
        ''' <summary>
        ''' Leaves all 16 fields Nothing, so unset fields are omitted from the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes 16 positional strings in Order 0 to 15. The first five line up with the 19-field
        ''' constructor, but from the sixth on they differ: the sixth is strMaskTrack1 here and
        ''' strEncTrack1 there. An argument list cannot be moved between the two kinds of body
        ''' unchanged.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strMaskTrack1 = strMaskTrack1
            Me.strMaskTrack2 = strMaskTrack2
            Me.strMaskTrack3 = strMaskTrack3
            Me.strDeviceSN = strDeviceSN
            Me.strCustomerCode = strCustomerCode
            Me.strPurchaseOrderNumber = strPurchaseOrderNumber
            Me.strTaxAmount = strTaxAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
            Me.strEntryMode = strEntryMode
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the Magensa20 sale, unwrapped, with
    ''' IssueEncryptedLevel2SaleMagensa20Response as its body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagensa20Response
        
        ''' <summary>
        ''' This element's name ties the reply to the Magensa20 request, and it must match the
        ''' reply's element exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagensa20Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagensa20ResponseBody
        
        ''' <summary>
        ''' Body is filled when WCF reads the reply, or assigned by hand.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagensa20ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Content of the Magensa20 reply, holding one status result in the shared contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagensa20ResponseBody
        
        ''' <summary>
        ''' Absent from the reply leaves this Nothing. Test it before use, as with the other
        ''' results.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedLevel2SaleMagensa20Result As RetailLevel2TransactionStatusInfo2
        
        ''' <summary>
        ''' Leaves the result Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status object by reference.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedLevel2SaleMagensa20Result As RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedLevel2SaleMagensa20Result = IssueEncryptedLevel2SaleMagensa20Result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for the MagTek10 sale. Its body element is
    ''' IssueEncryptedLevel2SaleMagTek10, and its body layout is the 19-field one used by Magensa10.
    ''' The two body classes are distinct types, so under Option Strict a Magensa10 body cannot be
    ''' put in this wrapper, and values have to be copied field by field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagTek10Request
        
        ''' <summary>
        ''' The element name selects the MagTek10 operation. The Namespace is the same one every
        ''' contract here uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagTek10", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagTek10RequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a filled IssueEncryptedLevel2SaleMagTek10RequestBody.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagTek10RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same field names, Order values and types as
    ''' IssueEncryptedLevel2SaleMagensa10RequestBody, but shares no base type with it. An edit to
    ''' one layout does not reach the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagTek10RequestBody
        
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
        
        ''' <summary>
        ''' Encrypted tracks take Orders 5 to 7, as in the Magensa10 body, and each is omitted when
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strEncTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strEncTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strEncTrack3 As String
        
        ''' <summary>
        ''' At Order 8, the same slot as in the Magensa10 body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strKSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strMPData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strMPStatus As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strPurchaseOrderNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strTaxAmount As String
        
        ''' <summary>
        ''' A string passed through unchanged, the same as in every other body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public strTransactionId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public strEntryMode As String
        
        ''' <summary>
        ''' Leaves all 19 fields Nothing, so only fields set later appear in the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same 19-parameter order as the Magensa10 constructor, so the same argument list fits
        ''' both. Like that constructor, it cannot catch swapped String arguments.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strCardHolder As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strEncTrack1 = strEncTrack1
            Me.strEncTrack2 = strEncTrack2
            Me.strEncTrack3 = strEncTrack3
            Me.strKSN = strKSN
            Me.strMPData = strMPData
            Me.strMPStatus = strMPStatus
            Me.strCardHolder = strCardHolder
            Me.strCustomerCode = strCustomerCode
            Me.strPurchaseOrderNumber = strPurchaseOrderNumber
            Me.strTaxAmount = strTaxAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
            Me.strEntryMode = strEntryMode
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the MagTek10 sale, with IssueEncryptedLevel2SaleMagTek10Response as its
    ''' body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagTek10Response
        
        ''' <summary>
        ''' Must match the reply's element name and namespace exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagTek10Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagTek10ResponseBody
        
        ''' <summary>
        ''' Leaves Body Nothing until it is filled on read or assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagTek10ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Content of the MagTek10 reply, holding one status result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagTek10ResponseBody
        
        ''' <summary>
        ''' Nothing when the element is missing from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedLevel2SaleMagTek10Result As RetailLevel2TransactionStatusInfo2
        
        ''' <summary>
        ''' Leaves the result Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status object by reference.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedLevel2SaleMagTek10Result As RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedLevel2SaleMagTek10Result = IssueEncryptedLevel2SaleMagTek10Result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for the MagTek20 sale. Its body element is
    ''' IssueEncryptedLevel2SaleMagTek20, and its body uses the 16-field layout shared with
    ''' Magensa20.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagTek20Request
        
        ''' <summary>
        ''' The element name selects the MagTek20 operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagTek20", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagTek20RequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a filled IssueEncryptedLevel2SaleMagTek20RequestBody.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagTek20RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Matches IssueEncryptedLevel2SaleMagensa20RequestBody field for field and Order for Order. It
    ''' is still a separate type, so keep the two in step by hand.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagTek20RequestBody
        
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
        
        ''' <summary>
        ''' Masked tracks at Orders 5 to 7, followed by strDeviceSN at 8, as in the Magensa20 body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strMaskTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strMaskTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strMaskTrack3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strDeviceSN As String
        
        ''' <summary>
        ''' At Order 9, matching the other 16-field body but not the 19-field ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strPurchaseOrderNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strTaxAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strTransactionId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strEntryMode As String
        
        ''' <summary>
        ''' Leaves all 16 fields Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the same 16 positional strings as the Magensa20 constructor, in the same order.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strMaskTrack1 = strMaskTrack1
            Me.strMaskTrack2 = strMaskTrack2
            Me.strMaskTrack3 = strMaskTrack3
            Me.strDeviceSN = strDeviceSN
            Me.strCustomerCode = strCustomerCode
            Me.strPurchaseOrderNumber = strPurchaseOrderNumber
            Me.strTaxAmount = strTaxAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
            Me.strEntryMode = strEntryMode
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the MagTek20 sale, with IssueEncryptedLevel2SaleMagTek20Response as its
    ''' body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedLevel2SaleMagTek20Response
        
        ''' <summary>
        ''' Must match the reply's element exactly for Body to be filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleMagTek20Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleMagTek20ResponseBody
        
        ''' <summary>
        ''' Leaves Body Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleMagTek20ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Content of the MagTek20 reply, holding one status result of the shared type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueEncryptedLevel2SaleMagTek20ResponseBody
        
        ''' <summary>
        ''' Stays Nothing when the reply omits this element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedLevel2SaleMagTek20Result As RetailLevel2TransactionStatusInfo2
        
        ''' <summary>
        ''' Leaves the result Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the status object by reference.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedLevel2SaleMagTek20Result As RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedLevel2SaleMagTek20Result = IssueEncryptedLevel2SaleMagTek20Result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for an encrypted pre-authorization rather than a sale. It follows the same
    ''' unwrapped pattern, with IssueEncryptedPreAuthIdTech as the top-level body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedPreAuthIdTechRequest
        
        ''' <summary>
        ''' Body type is IssueEncryptedPreAuthIdTechRequestBody, not one of the sale bodies, so a
        ''' sale body cannot be sent through this message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedPreAuthIdTech", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedPreAuthIdTechRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing and must be assigned before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given pre-authorization body by reference, with no null check.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedPreAuthIdTechRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
End Namespace
