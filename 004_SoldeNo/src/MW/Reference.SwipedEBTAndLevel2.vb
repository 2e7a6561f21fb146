' Declares the SOAP message types a WCF client uses to call a retail card-transaction service:
' swiped EBT balance checks, EBT cash-benefit and food-stamp sales and refunds, swiped Level 2
' sales, repeat-sale replies and the outer request of a swiped pre-authorization. Each operation
' is split across two classes. An unwrapped MessageContract class holds one Body field, and that
' field's attribute names the XML element placed directly in the SOAP body. The Body field points
' to a DataContract class whose ordered string fields, or single result object, become that
' element's children. A caller fills a request body, wraps it in its request class and passes it
' to the channel; the matching response class arrives with its body's result field filled in by
' deserialization.
Namespace MW
    
    ''' <summary>
    ''' Outer reply message for a repeat sale. Because IsWrapped is false, WCF adds no wrapper
    ''' element of its own, so the Body member's element name is what appears directly inside the
    ''' SOAP body. DebuggerStepThrough makes the debugger step over these members, and
    ''' EditorBrowsable Advanced can hide the type from default IntelliSense lists.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueRepeatSaleResponse
        
        ''' <summary>
        ''' The element name, namespace and Order:=0 must match what the service sends. If any of
        ''' them differs, deserialization finds no matching element and leaves Body as Nothing
        ''' instead of failing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueRepeatSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueRepeatSaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference as-is with no null check. Passing Nothing yields a
        ''' message with an empty SOAP body.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.IssueRepeatSaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Payload of the repeat-sale reply. It is a DataContract in the same XML namespace as the
    ''' message element, so its child element is resolved in that namespace.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueRepeatSaleResponseBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing result is left out when written. On read, a reply
        ''' without this element leaves the field Nothing, so callers must check it before reading
        ''' status data from it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueRepeatSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Mainly useful for building replies by hand, for example in tests. Incoming replies are
        ''' filled through the parameterless constructor and field assignment by the serializer.
        ''' </summary>
        Public Sub New(ByVal IssueRepeatSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueRepeatSaleResult = IssueRepeatSaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped EBT balance check. The element name given to Body is the
    ''' operation name itself, so the SOAP body carries an IssueSwipedEBTBalanceCheck element with
    ''' the credential, order and card fields as its children.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTBalanceCheckRequest
        
        ''' <summary>
        ''' Changing Name or Namespace here changes the element the server must recognize as this
        ''' operation's input. A mismatch makes the request body unreadable on the server side, even
        ''' though the client serializes it without error.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTBalanceCheck", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTBalanceCheckRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a fully built request body. The same body instance can be reused, because the
        ''' message only holds a reference to it.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTBalanceCheckRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Fields of the balance-check call. Unlike the sale and refund bodies, it has no amount field.
    ''' Its eight members are written in Order 0 to 7, and the DataContract serializer expects
    ''' elements in that sequence, so inserting or reordering fields changes the wire layout.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTBalanceCheckRequestBody
        
        ''' <summary>
        ''' The first three members, strName, strSiteId and strKey, lead every request body in this
        ''' file at Order 0 to 2. strOrderNumber follows at Order 3.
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
        ''' Card data is passed through as one opaque string from the swipe. Nothing here parses or
        ''' checks it, so any cleanup of the reader output has to happen before the body is built.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strTrackData As String
        
        ''' <summary>
        ''' strPINBlock and strKeySerialNumber sit at adjacent orders in every EBT body here. They
        ''' are plain strings passed unchanged, so the caller supplies the encrypted block and its
        ''' matching serial from the PIN device.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strKeySerialNumber As String
        
        ''' <summary>
        ''' strBasisType comes last at Order 7. Leaving it Nothing omits the element entirely,
        ''' because EmitDefaultValue is false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strBasisType As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters are positional and follow the Order values exactly, all as strings. Swapping
        ''' two arguments compiles cleanly but sends each value under the wrong element name, for
        ''' example track data written as the PIN block.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strBasisType As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strTrackData = strTrackData
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strBasisType = strBasisType
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer reply for the balance check. Its Body member uses the operation name plus "Response",
    ''' the same naming used by every reply class in this file.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTBalanceCheckResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTBalanceCheckResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTBalanceCheckResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTBalanceCheckResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for the balance check. It holds a single RetailEBTStatusInfo1, the same result
    ''' type used by the three EBT sale and refund replies below.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTBalanceCheckResponseBody
        
        ''' <summary>
        ''' Stays Nothing when the reply lacks the element. The serializer does not raise an error
        ''' for a missing optional member, so absence shows up only as a null field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedEBTBalanceCheckResult As SoldeNo.MW.RetailEBTStatusInfo1
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedEBTBalanceCheckResult As SoldeNo.MW.RetailEBTStatusInfo1)
            MyBase.New
            Me.IssueSwipedEBTBalanceCheckResult = IssueSwipedEBTBalanceCheckResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped EBT cash-benefit sale, serialized as the
    ''' IssueSwipedEBTCashBenefitSale element with its twelve ordered children.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTCashBenefitSaleRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTCashBenefitSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Cash-benefit sale fields, written in Order 0 to 11. This body and the food-stamp sale body
    ''' are the only EBT ones here with strAllowDuplicates, and only this one carries
    ''' strCashbackInfo.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTCashBenefitSaleRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' Amounts are strings, not numbers, so the text goes on the wire exactly as given.
        ''' Whatever decimal formatting the service needs must be applied by the caller, since this
        ''' class does no conversion or culture handling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strTrackData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strKeySerialNumber As String
        
        ''' <summary>
        ''' Every optional member behaves the same way. A Nothing value drops the element, while an
        ''' empty string is still written as an empty element, since only Nothing counts as the
        ''' default for String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strOverrideCardHolder As String
        
        ''' <summary>
        ''' strSurchargeDetail at Order 9 and strCashbackInfo at Order 10 are opaque strings. Their
        ''' inner structure, if any, is not interpreted here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strCashbackInfo As String
        
        ''' <summary>
        ''' strAllowDuplicates is a string, not a Boolean. Whatever text is assigned is sent
        ''' verbatim, and no True or False conversion takes place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strAllowDuplicates As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Twelve positional strings in Order sequence. For example, a call that passes Nothing for
        ''' strOverrideCardHolder, strSurchargeDetail and strCashbackInfo writes elements 0 to 7 and
        ''' then jumps straight to strAllowDuplicates at Order 11.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strTrackData = strTrackData
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strOverrideCardHolder = strOverrideCardHolder
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strCashbackInfo = strCashbackInfo
            Me.strAllowDuplicates = strAllowDuplicates
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer reply for the cash-benefit sale, carrying the IssueSwipedEBTCashBenefitSaleResponse
    ''' element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTCashBenefitSaleResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTCashBenefitSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for the cash-benefit sale, holding the shared EBT status result.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTCashBenefitSaleResponseBody
        
        ''' <summary>
        ''' Null when the element is absent. Check it before reading any status field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedEBTCashBenefitSaleResult As SoldeNo.MW.RetailEBTStatusInfo1
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedEBTCashBenefitSaleResult As SoldeNo.MW.RetailEBTStatusInfo1)
            MyBase.New
            Me.IssueSwipedEBTCashBenefitSaleResult = IssueSwipedEBTCashBenefitSaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped EBT food-stamp refund, named IssueSwipedEBTFoodStampRefund in the
    ''' SOAP body.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTFoodStampRefundRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTFoodStampRefund", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Refund fields in Order 0 to 9. They match the first ten members of the food-stamp sale body,
    ''' but there is no strAllowDuplicates or cashback member, so the element list ends at
    ''' strSurchargeDetail.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTFoodStampRefundRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' The refund amount is a string, passed unchanged in the same way as the sale amounts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strTrackData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strOverrideCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strSurchargeDetail As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Ten positional strings in Order sequence. Adding a field to this constructor without
        ''' also giving it a DataMember with the next Order value would leave it out of the request.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strTrackData = strTrackData
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strOverrideCardHolder = strOverrideCardHolder
            Me.strSurchargeDetail = strSurchargeDetail
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer reply for the food-stamp refund, carrying the IssueSwipedEBTFoodStampRefundResponse
    ''' element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTFoodStampRefundResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTFoodStampRefundResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTFoodStampRefundResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTFoodStampRefundResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for the refund, holding the shared EBT status result type.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTFoodStampRefundResponseBody
        
        ''' <summary>
        ''' Left Nothing when the service omits the element, so callers must null-check before use.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedEBTFoodStampRefundResult As SoldeNo.MW.RetailEBTStatusInfo1
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedEBTFoodStampRefundResult As SoldeNo.MW.RetailEBTStatusInfo1)
            MyBase.New
            Me.IssueSwipedEBTFoodStampRefundResult = IssueSwipedEBTFoodStampRefundResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped EBT food-stamp sale, serialized as the
    ''' IssueSwipedEBTFoodStampSale element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTFoodStampSaleRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTFoodStampSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Food-stamp sale fields in Order 0 to 10. They equal the refund body plus strAllowDuplicates,
    ''' and unlike the cash-benefit body there is no cashback member, so strAllowDuplicates sits at
    ''' Order 10 rather than 11.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTFoodStampSaleRequestBody
        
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
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strOverrideCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strSurchargeDetail As String
        
        ''' <summary>
        ''' Because of that shift, copying a value by Order number from the cash-benefit body would
        ''' be wrong. Map fields by name, not by position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strAllowDuplicates As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eleven positional strings in Order sequence. Each one is assigned directly with no
        ''' validation, so an empty amount or missing track data is caught only by the service.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strOverrideCardHolder As String, ByVal strSurchargeDetail As String, ByVal strAllowDuplicates As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strTrackData = strTrackData
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strOverrideCardHolder = strOverrideCardHolder
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strAllowDuplicates = strAllowDuplicates
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer reply for the food-stamp sale, carrying the IssueSwipedEBTFoodStampSaleResponse
    ''' element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedEBTFoodStampSaleResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedEBTFoodStampSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedEBTFoodStampSaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedEBTFoodStampSaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for the food-stamp sale, holding the shared EBT status result.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedEBTFoodStampSaleResponseBody
        
        ''' <summary>
        ''' Nothing when absent from the reply, like every other result field in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedEBTFoodStampSaleResult As SoldeNo.MW.RetailEBTStatusInfo1
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedEBTFoodStampSaleResult As SoldeNo.MW.RetailEBTStatusInfo1)
            MyBase.New
            Me.IssueSwipedEBTFoodStampSaleResult = IssueSwipedEBTFoodStampSaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped Level 2 sale, named IssueSwipedLevel2Sale in the SOAP body. Its
    ''' body has no PIN fields.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedLevel2SaleRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedLevel2Sale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedLevel2SaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedLevel2SaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Level 2 sale fields in Order 0 to 12. The first six match the EBT sale layout up to
    ''' strTrackData. After that come the customer, purchase-order and tax fields, then duplicates,
    ''' register, transaction id and entry mode.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedLevel2SaleRequestBody
        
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
        
        ''' <summary>
        ''' strCustomerCode and strPurchaseOrderNumber at Order 6 and 7 are free strings sent as
        ''' given. Nothing here enforces length or format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strPurchaseOrderNumber As String
        
        ''' <summary>
        ''' The tax amount is text like strAmount. Nothing links the two values, so the caller has
        ''' to keep them consistent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strTaxAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strAllowDuplicates As String
        
        ''' <summary>
        ''' strRegisterNum, strTransactionId and strEntryMode close the element list at Order 10 to
        ''' 12. Any of them left Nothing is omitted, and the rest keep their order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strRegisterNum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strTransactionId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strEntryMode As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Thirteen positional strings, the longest constructor here. For example, to send only
        ''' credentials, order, amount and track data, pass Nothing for the last seven; only
        ''' elements 0 to 5 are then written.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strTrackData = strTrackData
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
    ''' Outer reply for the Level 2 sale, carrying the IssueSwipedLevel2SaleResponse element.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedLevel2SaleResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedLevel2SaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedLevel2SaleResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedLevel2SaleResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply payload for the Level 2 sale. Unlike the EBT replies, its result is a
    ''' RetailLevel2TransactionStatusInfo2, so code handling EBT and Level 2 replies cannot share
    ''' one result type.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IssueSwipedLevel2SaleResponseBody
        
        ''' <summary>
        ''' Nothing when the reply omits the element, which must be checked before reading the
        ''' status.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueSwipedLevel2SaleResult As SoldeNo.MW.RetailLevel2TransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IssueSwipedLevel2SaleResult As SoldeNo.MW.RetailLevel2TransactionStatusInfo2)
            MyBase.New
            Me.IssueSwipedLevel2SaleResult = IssueSwipedLevel2SaleResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Outer request for a swiped pre-authorization, serialized as the IssueSwipedPreAuth element.
    ''' It follows the same unwrapped single-body pattern as every request class above.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueSwipedPreAuthRequest
        
        ''' <summary>
        ''' The body type's own DataMember orders decide the child elements. This field fixes only
        ''' the element name and namespace that the server matches against the operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueSwipedPreAuth", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueSwipedPreAuthRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the supplied body reference directly. Build and fill the body before passing it
        ''' in, or assign Body afterwards through the public field.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.IssueSwipedPreAuthRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
End Namespace
