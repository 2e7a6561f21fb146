' Defines the SOAP message shapes a WCF client uses for three retail card operations: a swiped
' pre-authorization, a swiped sale and a void. Message-contract wrapper classes each hold one Body
' field, and that field's element becomes the direct child of the SOAP body. Data-contract body
' classes hold public String fields, which are written as child elements in their declared Order.
' Each reply body carries a single RetailTransactionStatusInfo2 result, read from the response
' wrapper's Body after the call.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace MW
    
    ''' <summary>
    ''' Request body for the swiped pre-authorization. Every field is a String, amounts and flags
    ''' included, so this class does no number or boolean formatting and the text the caller assigns
    ''' is serialized as given. EmitDefaultValue:=false on each member means a field left as Nothing
    ''' is omitted from the XML rather than sent as a nil element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedPreAuthRequestBody
        
        ''' <summary>
        ''' Order values 0 through 9 fix the element sequence on the wire. The
        ''' DataContractSerializer writes members by Order, so renumbering a member or inserting a
        ''' new one changes the XML the service receives.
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
        Public strAmount As String
        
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
        ''' Leaves every field Nothing. Serialized as is, this yields a body element with no
        ''' children, because each member is skipped when Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the same sequence as the Order values, so the nth argument lands in
        ''' the member serialized at Order n-1. For example, the fifth argument fills strAmount at
        ''' Order 4. All ten parameters are Strings, so two swapped arguments still compile and are
        ''' sent under each other's element names.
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
    
    ''' <summary>
    ''' Unwrapped message contract for the pre-authorization reply. With IsWrapped:=false, no
    ''' operation-level wrapper element is added, so the single Body member maps straight onto the
    ''' SOAP body's child.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedPreAuthResponse
        
        ''' <summary>
        ''' Name and Namespace give the XML element that this member maps to. The reply element is
        ''' matched against them when Body is filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedPreAuthResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedPreAuthResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given reference as is, without copying or checking it, so passing Nothing
        ''' leaves Body empty.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedPreAuthResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply body holding one result member. Because the member is not marked IsRequired, a reply
    ''' without this element deserializes with IssueSwipedPreAuthResult left Nothing, so readers
    ''' should test it before use.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedPreAuthResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedPreAuthResult As SoldeNo.MW.RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result reference directly, which is useful for building replies in tests
        ''' without a service call.
        ''' </summary>
        Public Sub New(ByVal IssueSwipedPreAuthResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueSwipedPreAuthResult = IssueSwipedPreAuthResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for the swiped sale. Its element name, IssueSwipedSale, is the only thing
    ''' that sets its SOAP body apart from the pre-authorization request, because both body classes
    ''' declare the same ten fields in the same Order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedSaleRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedSale", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedSaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedSaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same field names, types and Order values (0 to 9) as IssueSwipedPreAuthRequestBody,
    ''' but it is a separate type. An edit to one layout is not reflected in the other, and only
    ''' this type fits the sale wrapper's Body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedSaleRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue:=false and the Order numbering work here exactly as in the
        ''' pre-authorization body. Any field left Nothing drops out of the sale request entirely.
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
        Public strAmount As String
        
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
        ''' All members stay Nothing until they are assigned, so an instance built this way and sent
        ''' unchanged carries no field elements.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same positional rule as the pre-authorization constructor: the nth argument fills the
        ''' member at Order n-1, and because every parameter is a String, an argument passed in the
        ''' wrong position goes unnoticed by the compiler.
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
    
    ''' <summary>
    ''' Unwrapped reply wrapper for the sale. Its Body element is named IssueSwipedSaleResponse,
    ''' which is the element the reply is read from.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedSaleResponse
        
        ''' <summary>
        ''' The Namespace matches the one on the body data contracts, so the wrapper element and its
        ''' children share one XML namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedSaleResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedSaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedSaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Sale reply body with the same single-result layout as the pre-authorization reply. A reply
    ''' without the result element leaves IssueSwipedSaleResult as Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueSwipedSaleResponseBody
        
        ''' <summary>
        ''' Uses the same result type as the other two replies, so code that reads a
        ''' RetailTransactionStatusInfo2 can serve all three operations.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueSwipedSaleResult = IssueSwipedSaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for the void, serialized as an IssueVoid element in the shared namespace,
    ''' with IsWrapped:=false as in the other wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueVoidRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueVoid", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueVoidRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueVoidRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Void request body with six members rather than ten. It has no order number, amount, track
    ''' data, duplicate flag or entry mode.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueVoidRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        ''' <summary>
        ''' strOriginalReferenceID takes Order 3. As a result, strRegisterNum and strTransactionId
        ''' sit at Order 4 and 5 here, instead of 7 and 8 in the swiped bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOriginalReferenceID As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strTransactionId As String
        
        ''' <summary>
        ''' Leaves all six fields Nothing. Each of them is then omitted from the void request until
        ''' it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The fourth argument is strOriginalReferenceID, not an order number. Code adapted from
        ''' the swiped constructors must shift its arguments, since all six parameters are Strings
        ''' and a misplaced value still compiles.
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
    ''' Unwrapped reply wrapper for the void. It follows the same single-Body pattern as the other
    ''' response wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueVoidResponse
        
        ''' <summary>
        ''' The element name IssueVoidResponse ties this member to the void reply. Renaming it
        ''' changes which element is read into Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueVoidResponse", Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueVoidResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueVoidResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Void reply body. Like the other replies, it carries only one optional status result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueVoidResponseBody
        
        ''' <summary>
        ''' With EmitDefaultValue:=false and no IsRequired setting, a missing element leaves
        ''' IssueVoidResult as Nothing rather than raising an error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueVoidResult As SoldeNo.MW.RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the result reference unchanged, so the caller and this body share the same
        ''' RetailTransactionStatusInfo2 instance.
        ''' </summary>
        Public Sub New(ByVal IssueVoidResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueVoidResult = IssueVoidResult
        End Sub
    End Class
    
End Namespace
