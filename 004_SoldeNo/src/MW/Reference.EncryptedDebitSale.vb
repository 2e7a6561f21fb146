' Defines the message and data contracts a WCF client uses to send encrypted card sale requests to
' a retail transaction service and to read its replies. Each operation pairs an outer message
' class, whose single Body member becomes the SOAP body, with a body class whose public fields are
' serialized in their Order sequence. A caller fills a request body, wraps it in its request
' message, and the channel returns a response message whose body carries one
' RetailTransactionStatusInfo2 result. The classes hold no logic beyond assigning fields, so every
' wire rule lives in the attributes and in the Order numbers. Two request body layouts recur: one
' with encrypted tracks plus KSN and MP fields, and one with masked tracks plus a device serial
' number.
Option Strict On
Option Explicit On


Namespace MW
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek10Request
        
        ''' <summary>
        ''' IsWrapped is false on this message contract, so WCF adds no wrapper element of its own.
        ''' This member's Name and Namespace therefore become the outermost element inside the SOAP
        ''' body, and they are the only thing on the wire that names the operation. They must stay
        ''' equal to what the service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagTek10", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagTek10RequestBody
        
        ''' <summary>
        ''' The parameterless constructor leaves Body as Nothing. Body is the whole content of the
        ''' request, so assign it before the message is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Body is a reference type, so the message keeps the same object the caller passed.
        ''' Changes made to that body before sending still show up in the message.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagTek10RequestBody)
            MyBase.New
            ' Me is needed because the parameter has the same name as the field. Without it, the
            ' parameter would be assigned to itself and the field would stay Nothing.
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek10RequestBody
        
        ''' <summary>
        ''' EmitDefaultValue false means a field left as Nothing is dropped from the XML rather than
        ''' written as a nil element, so unset values do not appear at all. Order fixes each
        ''' element's position: the data contract serializer writes members by ascending Order, and
        ''' members that share an Order value are written alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strSiteId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strKey As String
        
        ''' <summary>
        ''' Orders 0 to 4 (strName, strSiteId, strKey, strOrderNumber, strAmount) are laid out
        ''' identically in every request body here. Code that fills them can follow the same shape,
        ''' but each body is still a separate type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strOrderNumber As String
        
        ''' <summary>
        ''' The amount travels as a string. Nothing here parses, rounds or checks it, so the caller
        ''' decides its format before sending.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strAmount As String
        
        ''' <summary>
        ''' The three track strings and strKSN, strMPData and strMPStatus after them are copied
        ''' through untouched. This class neither encrypts nor decodes them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strEncTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strEncTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strEncTrack3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strKSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strMPData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strMPStatus As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strCardHolder As String
        
        ''' <summary>
        ''' The surcharge and cashback values are plain strings. This class imposes no structure on
        ''' them, so whatever text is set is exactly what gets serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strCashbackInfo As String
        
        ''' <summary>
        ''' This is a string rather than a Boolean, so the service receives whatever text the caller
        ''' sets, unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' This constructor leaves all eighteen fields as Nothing, which under EmitDefaultValue
        ''' false serializes as an empty body element. Setting fields one by one afterwards sends
        ''' only those that were set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the Order values 0 through 17, so a positional call lines up with
        ''' the wire order. Every parameter is a String, so swapping two arguments still compiles
        ''' under Option Strict and goes unnoticed.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
            MyBase.New
            ' Each assignment uses Me so the field, not the same-named parameter, receives the
            ' value.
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
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strCardHolder = strCardHolder
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strCashbackInfo = strCashbackInfo
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek10Response
        
        ''' <summary>
        ''' On receipt, WCF reads the body element with this Name and Namespace into Body. The Name
        ''' is the request element's name with Response appended.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagTek10Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagTek10ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This is used when building a response by hand; it stores the given body by reference.
        ''' </summary>
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagTek10ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek10ResponseBody
        
        ''' <summary>
        ''' The whole service result arrives in this one field. If the reply omits the element, the
        ''' field stays Nothing, so callers reading it need to handle that case.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedDebitSaleMagTek10Result As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The data contract serializer builds received objects without running constructors. Code
        ''' added here affects only objects built by hand, never deserialized replies.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedDebitSaleMagTek10Result As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedDebitSaleMagTek10Result = IssueEncryptedDebitSaleMagTek10Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek20Request
        
        ''' <summary>
        ''' This request uses the same wrapper pattern, but its body has a different field layout.
        ''' The two body types cannot stand in for each other, even though many field names match.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagTek20", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagTek20RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagTek20RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek20RequestBody
        
        ''' <summary>
        ''' Masked tracks replace encrypted ones here. Orders 0 to 4 match the first body; Orders 5
        ''' to 7 hold strMaskTrack1 to 3 and Order 8 holds strDeviceSN. There is no strKSN,
        ''' strMPData, strMPStatus or strCardHolder, so strPINBlock moves from Order 11 to Order 9.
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
        
        ''' <summary>
        ''' The masked track strings are stored as given. Nothing in this class checks or trims
        ''' their content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strMaskTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strMaskTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strMaskTrack3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strDeviceSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strCashbackInfo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strAllowDuplicates As String
        
        ''' <summary>
        ''' strRegisterNum ends the sequence at Order 14, giving 15 members against 18 in the
        ''' encrypted-track bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' All fields start as Nothing and are omitted from the XML until they are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This constructor takes fifteen strings in Order sequence. A call written for an
        ''' 18-parameter encrypted-track constructor will not compile against it, because the
        ''' argument counts differ.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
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
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strCashbackInfo = strCashbackInfo
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek20Response
        
        ''' <summary>
        ''' The reply element name is the request element name with Response appended, in the same
        ''' namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagTek20Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagTek20ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagTek20ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagTek20ResponseBody
        
        ''' <summary>
        ''' This holds one RetailTransactionStatusInfo2 result, like the first response body. It is
        ''' Nothing when the reply omits the element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedDebitSaleMagTek20Result As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Deserialization does not run this constructor; it serves only callers that build the
        ''' body directly.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedDebitSaleMagTek20Result As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedDebitSaleMagTek20Result = IssueEncryptedDebitSaleMagTek20Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa10RequestBody
        
        ''' <summary>
        ''' This layout is field for field the same as the first request body, Orders 0 to 17, but
        ''' it is a separate contract type. Values must be copied across; an object of the other
        ''' type cannot be reused.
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
        Public strEncTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strEncTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strEncTrack3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strKSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strMPData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strMPStatus As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strCardHolder As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public strCashbackInfo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' Every field starts as Nothing, so an unfilled body serializes with no child elements.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The eighteen parameters run in Order sequence, exactly matching the first request body's
        ''' constructor, so a positional call written for one fits the other apart from the type
        ''' name.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack1 As String, ByVal strEncTrack2 As String, ByVal strEncTrack3 As String, ByVal strKSN As String, ByVal strMPData As String, ByVal strMPStatus As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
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
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strCardHolder = strCardHolder
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strCashbackInfo = strCashbackInfo
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa10Response
        
        ''' <summary>
        ''' The Name must match the element the reply actually carries, or Body stays Nothing after
        ''' the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagensa10Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagensa10ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagensa10ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa10ResponseBody
        
        ''' <summary>
        ''' The result field is Nothing when its element is absent from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedDebitSaleMagensa10Result As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The data contract serializer creates this object without calling constructors, so this
        ''' one runs only when code builds a response directly.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedDebitSaleMagensa10Result As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedDebitSaleMagensa10Result = IssueEncryptedDebitSaleMagensa10Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa20Request
        
        ''' <summary>
        ''' This message follows the same wrapper pattern and pairs with the fifteen-member
        ''' masked-track body below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagensa20", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagensa20RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagensa20RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa20RequestBody
        
        ''' <summary>
        ''' This body has the same fifteen-member masked-track layout as the second request body:
        ''' strMaskTrack1 to 3 at Orders 5 to 7, then strDeviceSN at Order 8, through strRegisterNum
        ''' at Order 14.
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
        
        ''' <summary>
        ''' Masked tracks are carried as opaque strings with no checks here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strMaskTrack1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strMaskTrack2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strMaskTrack3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strDeviceSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strCashbackInfo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' All fields stay Nothing until set and are left out of the XML while they remain so.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fifteen String parameters in Order sequence, so the argument position decides which
        ''' element each value lands in.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strMaskTrack1 As String, ByVal strMaskTrack2 As String, ByVal strMaskTrack3 As String, ByVal strDeviceSN As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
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
            Me.strPINBlock = strPINBlock
            Me.strKeySerialNumber = strKeySerialNumber
            Me.strSurchargeDetail = strSurchargeDetail
            Me.strCashbackInfo = strCashbackInfo
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa20Response
        
        ''' <summary>
        ''' The reply's body element must carry this Name and Namespace for WCF to fill Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagensa20Response", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedDebitSaleMagensa20ResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedDebitSaleMagensa20ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedDebitSaleMagensa20ResponseBody
        
        ''' <summary>
        ''' This is the only member of the reply body; it stays Nothing if the element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public IssueEncryptedDebitSaleMagensa20Result As RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' This constructor is skipped during deserialization and is used only for hand-built
        ''' responses.
        ''' </summary>
        Public Sub New(ByVal IssueEncryptedDebitSaleMagensa20Result As RetailTransactionStatusInfo2)
            MyBase.New
            Me.IssueEncryptedDebitSaleMagensa20Result = IssueEncryptedDebitSaleMagensa20Result
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class IssueEncryptedLevel2SaleIdTechRequest
        
        ''' <summary>
        ''' This request message belongs to a different operation. Like the others, its Body member
        ''' name is the operation element itself.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedLevel2SaleIdTech", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueEncryptedLevel2SaleIdTechRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IssueEncryptedLevel2SaleIdTechRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Partial Public Class IssueEncryptedLevel2SaleIdTechRequestBody
        
        ''' <summary>
        ''' This body differs from the other request bodies. It has a single strEncTrack instead of
        ''' three tracks, and strCustomerCode, strPurchaseOrderNumber and strTaxAmount after strKSN.
        ''' strTransactionId and strEntryMode come after strRegisterNum. Orders 0 to 4 still match
        ''' every other request body.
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
        
        ''' <summary>
        ''' One track string, with strDeviceSN and strKSN right after it at Orders 6 and 7, replaces
        ''' the three separate tracks.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strEncTrack As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strDeviceSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strKSN As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strCustomerCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strPurchaseOrderNumber As String
        
        ''' <summary>
        ''' The tax amount is text, like strAmount. The two are neither compared nor totalled
        ''' anywhere in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strTaxAmount As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strRegisterNum As String
        
        ''' <summary>
        ''' strTransactionId and strEntryMode hold Orders 13 and 14. Reusing either number for a new
        ''' member would reorder these elements alphabetically on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public strTransactionId As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public strEntryMode As String
        
        ''' <summary>
        ''' Every field starts as Nothing, so only the values assigned afterwards are serialized.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fifteen String parameters in Order sequence, with strTaxAmount eleventh and strEntryMode
        ''' last. Count positions carefully, because Option Strict cannot catch a misplaced string.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strEncTrack As String, ByVal strDeviceSN As String, ByVal strKSN As String, ByVal strCustomerCode As String, ByVal strPurchaseOrderNumber As String, ByVal strTaxAmount As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String, ByVal strEntryMode As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strEncTrack = strEncTrack
            Me.strDeviceSN = strDeviceSN
            Me.strKSN = strKSN
            Me.strCustomerCode = strCustomerCode
            Me.strPurchaseOrderNumber = strPurchaseOrderNumber
            Me.strTaxAmount = strTaxAmount
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
            Me.strEntryMode = strEntryMode
        End Sub
    End Class
    
End Namespace
