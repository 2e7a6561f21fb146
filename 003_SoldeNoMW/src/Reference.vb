' Defines the SOAP message contracts and data contracts that a WCF client uses to exchange retail
' payment calls with a remote service, all under one shared XML namespace. Each operation has a
' request message class and a response message class. Each holds a single unwrapped Body member,
' and that member's body class lists ordered data members that become the child elements of the
' part. Requests carry the name, site id and key strings plus the operation's inputs, all as text.
' Responses carry one result object. The two status-info classes add change notification and keep
' unknown elements through IExtensibleDataObject, so data from a newer contract survives a read
' and re-write.
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.CodeDom.Compiler



''' <summary>
''' Result record for a level-2 retail transaction: text fields for identifiers, amounts and
''' responses, plus three integer codes. The DataContract Name and Namespace fix the XML type the
''' serializer matches, so renaming the class leaves the wire format alone, but editing Name or
''' Namespace breaks matching. Serializable also lets formatter-based serialization handle it, which
''' is where the OptionalField and NonSerialized marks on the fields apply. DebuggerStepThrough
''' makes the debugger step over these accessors.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="RetailLevel2TransactionStatusInfo2", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.SerializableAttribute()>  _
Public Class RetailLevel2TransactionStatusInfo2
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds elements the data-contract serializer read but could not map to a member.
    ''' NonSerialized excludes this runtime object from formatter-based serialization, so those
    ''' elements are dropped when the object is copied that way.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets formatter-based deserialization accept an older stream that lacks this
    ''' field and leave it Nothing. Every string field carries the mark, and none of the integer
    ''' fields do.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ReferenceIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderNumberField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TXDateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ApprovalStatusField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AuthCodeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CardHolderField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AmountField As String
    
    ''' <summary>
    ''' Integer fields default to 0 and have no OptionalField mark. Their DataMember is IsRequired,
    ''' so a response missing the element fails to deserialize instead of quietly reading 0.
    ''' </summary>
    Private TypeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CardNumberField As String
    
    Private CardTypeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AVSResponseField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CVResponseField As String
    
    Private POSEntryTypeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CustomerCodeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PurchaseOrderNumberField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TaxAmountField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ExtDataField As String
    
    ''' <summary>
    ''' Browsable(false) hides this from property grids. The serializer reads and writes it through
    ''' this property, and unlike the data members its setter raises no PropertyChanged.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Order is given, so this member keeps the default order and is placed before every
    ''' numbered member. EmitDefaultValue false omits the element entirely when the value is
    ''' Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property ReferenceID() As String
        Get
            Return Me.ReferenceIDField
        End Get
        Set
            ' ReferenceEquals compares string identity, not content. Assigning an equal but
            ' separately built string still stores it and raises PropertyChanged, while assigning
            ' the same instance, or Nothing over Nothing, does neither. Every string setter in
            ' these classes uses this same check.
            If (Object.ReferenceEquals(Me.ReferenceIDField, value) <> true) Then
                Me.ReferenceIDField = value
                Me.RaisePropertyChanged("ReferenceID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Orders 1 to 16 fix the element sequence in the XML. The serializer reads elements in this
    ''' sequence, so inserting a member means choosing an Order that keeps the service's sequence
    ''' intact.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property OrderNumber() As String
        Get
            Return Me.OrderNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderNumberField, value) <> true) Then
                Me.OrderNumberField = value
                Me.RaisePropertyChanged("OrderNumber")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public Property TXDate() As String
        Get
            Return Me.TXDateField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TXDateField, value) <> true) Then
                Me.TXDateField = value
                Me.RaisePropertyChanged("TXDate")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public Property ApprovalStatus() As String
        Get
            Return Me.ApprovalStatusField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ApprovalStatusField, value) <> true) Then
                Me.ApprovalStatusField = value
                Me.RaisePropertyChanged("ApprovalStatus")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public Property AuthCode() As String
        Get
            Return Me.AuthCodeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.AuthCodeField, value) <> true) Then
                Me.AuthCodeField = value
                Me.RaisePropertyChanged("AuthCode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public Property CardHolder() As String
        Get
            Return Me.CardHolderField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CardHolderField, value) <> true) Then
                Me.CardHolderField = value
                Me.RaisePropertyChanged("CardHolder")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Amount is text, not a number, so no parsing or rounding happens here: a value such as
    ''' "12.50" passes through exactly as received or assigned.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public Property Amount() As String
        Get
            Return Me.AmountField
        End Get
        Set
            If (Object.ReferenceEquals(Me.AmountField, value) <> true) Then
                Me.AmountField = value
                Me.RaisePropertyChanged("Amount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsRequired makes the serializer throw when the element is missing. EmitDefaultValue stays at
    ''' its default of true, so a value of 0 is still written out.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
    Public Property Type() As Integer
        Get
            Return Me.TypeField
        End Get
        Set
            ' Integers compare by value, so setting 3 over 3 raises nothing, while 3 then 4 stores
            ' 4 and raises one PropertyChanged for Type.
            If (Me.TypeField.Equals(value) <> true) Then
                Me.TypeField = value
                Me.RaisePropertyChanged("Type")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public Property CardNumber() As String
        Get
            Return Me.CardNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CardNumberField, value) <> true) Then
                Me.CardNumberField = value
                Me.RaisePropertyChanged("CardNumber")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
    Public Property CardType() As Integer
        Get
            Return Me.CardTypeField
        End Get
        Set
            If (Me.CardTypeField.Equals(value) <> true) Then
                Me.CardTypeField = value
                Me.RaisePropertyChanged("CardType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
    Public Property AVSResponse() As String
        Get
            Return Me.AVSResponseField
        End Get
        Set
            If (Object.ReferenceEquals(Me.AVSResponseField, value) <> true) Then
                Me.AVSResponseField = value
                Me.RaisePropertyChanged("AVSResponse")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
    Public Property CVResponse() As String
        Get
            Return Me.CVResponseField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CVResponseField, value) <> true) Then
                Me.CVResponseField = value
                Me.RaisePropertyChanged("CVResponse")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Order numbers belong to each class: POSEntryType is Order 12 here but Order 10 in
    ''' RetailEBTStatusInfo1, because the AVS and CV responses come before it only in this record.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
    Public Property POSEntryType() As Integer
        Get
            Return Me.POSEntryTypeField
        End Get
        Set
            If (Me.POSEntryTypeField.Equals(value) <> true) Then
                Me.POSEntryTypeField = value
                Me.RaisePropertyChanged("POSEntryType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
    Public Property CustomerCode() As String
        Get
            Return Me.CustomerCodeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CustomerCodeField, value) <> true) Then
                Me.CustomerCodeField = value
                Me.RaisePropertyChanged("CustomerCode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
    Public Property PurchaseOrderNumber() As String
        Get
            Return Me.PurchaseOrderNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PurchaseOrderNumberField, value) <> true) Then
                Me.PurchaseOrderNumberField = value
                Me.RaisePropertyChanged("PurchaseOrderNumber")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
    Public Property TaxAmount() As String
        Get
            Return Me.TaxAmountField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TaxAmountField, value) <> true) Then
                Me.TaxAmountField = value
                Me.RaisePropertyChanged("TaxAmount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ExtData is an ordinary string member at Order 16, separate from ExtensionData, and it is
    ''' written only when it is not Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
    Public Property ExtData() As String
        Get
            Return Me.ExtDataField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ExtDataField, value) <> true) Then
                Me.ExtDataField = value
                Me.RaisePropertyChanged("ExtData")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised once for each actual change made through a data-member setter, with the property's
    ''' name as its argument. Changes to ExtensionData are never reported.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' In Visual Basic, RaiseEvent with no handlers attached does nothing, so the setters need no
    ''' null check. Because this is Protected, a derived class can report its own property names
    ''' through it.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Status record for EBT transactions. It matches the level-2 record's members and Orders up to
''' CardType at Order 9, then adds POSEntryType, EBTBasisType and EBTBalance at Orders 10 to 12. It
''' has no AVS, CV, customer code, purchase order, tax or ExtData members.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="RetailEBTStatusInfo1", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
 System.SerializableAttribute()>  _
Public Class RetailEBTStatusInfo1
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same role as in the level-2 record: it keeps unmapped elements from data-contract reads and
    ''' is skipped by formatter-based serialization.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ReferenceIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OrderNumberField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TXDateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ApprovalStatusField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AuthCodeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CardHolderField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AmountField As String
    
    Private TypeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CardNumberField As String
    
    Private CardTypeField As Integer
    
    ''' <summary>
    ''' POSEntryType and EBTBasisType are integers without OptionalField and are IsRequired data
    ''' members, so every incoming record must contain both elements.
    ''' </summary>
    Private POSEntryTypeField As Integer
    
    Private EBTBasisTypeField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private EBTBalanceField As String
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property ReferenceID() As String
        Get
            Return Me.ReferenceIDField
        End Get
        Set
            ' Identity comparison again: a new string instance with the same text counts as a
            ' change and notifies.
            If (Object.ReferenceEquals(Me.ReferenceIDField, value) <> true) Then
                Me.ReferenceIDField = value
                Me.RaisePropertyChanged("ReferenceID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property OrderNumber() As String
        Get
            Return Me.OrderNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.OrderNumberField, value) <> true) Then
                Me.OrderNumberField = value
                Me.RaisePropertyChanged("OrderNumber")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public Property TXDate() As String
        Get
            Return Me.TXDateField
        End Get
        Set
            If (Object.ReferenceEquals(Me.TXDateField, value) <> true) Then
                Me.TXDateField = value
                Me.RaisePropertyChanged("TXDate")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public Property ApprovalStatus() As String
        Get
            Return Me.ApprovalStatusField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ApprovalStatusField, value) <> true) Then
                Me.ApprovalStatusField = value
                Me.RaisePropertyChanged("ApprovalStatus")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public Property AuthCode() As String
        Get
            Return Me.AuthCodeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.AuthCodeField, value) <> true) Then
                Me.AuthCodeField = value
                Me.RaisePropertyChanged("AuthCode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public Property CardHolder() As String
        Get
            Return Me.CardHolderField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CardHolderField, value) <> true) Then
                Me.CardHolderField = value
                Me.RaisePropertyChanged("CardHolder")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public Property Amount() As String
        Get
            Return Me.AmountField
        End Get
        Set
            If (Object.ReferenceEquals(Me.AmountField, value) <> true) Then
                Me.AmountField = value
                Me.RaisePropertyChanged("Amount")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
    Public Property Type() As Integer
        Get
            Return Me.TypeField
        End Get
        Set
            If (Me.TypeField.Equals(value) <> true) Then
                Me.TypeField = value
                Me.RaisePropertyChanged("Type")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public Property CardNumber() As String
        Get
            Return Me.CardNumberField
        End Get
        Set
            If (Object.ReferenceEquals(Me.CardNumberField, value) <> true) Then
                Me.CardNumberField = value
                Me.RaisePropertyChanged("CardNumber")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
    Public Property CardType() As Integer
        Get
            Return Me.CardTypeField
        End Get
        Set
            If (Me.CardTypeField.Equals(value) <> true) Then
                Me.CardTypeField = value
                Me.RaisePropertyChanged("CardType")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
    Public Property POSEntryType() As Integer
        Get
            Return Me.POSEntryTypeField
        End Get
        Set
            If (Me.POSEntryTypeField.Equals(value) <> true) Then
                Me.POSEntryTypeField = value
                Me.RaisePropertyChanged("POSEntryType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' EBTBasisType is required like the other integer codes. Its value 0 is serialized rather than
    ''' omitted, because EmitDefaultValue is not turned off.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
    Public Property EBTBasisType() As Integer
        Get
            Return Me.EBTBasisTypeField
        End Get
        Set
            If (Me.EBTBasisTypeField.Equals(value) <> true) Then
                Me.EBTBasisTypeField = value
                Me.RaisePropertyChanged("EBTBasisType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The balance is text like Amount. When the element is absent it stays Nothing, not an empty
    ''' string or zero, so callers must check it before formatting.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
    Public Property EBTBalance() As String
        Get
            Return Me.EBTBalanceField
        End Get
        Set
            If (Object.ReferenceEquals(Me.EBTBalanceField, value) <> true) Then
                Me.EBTBalanceField = value
                Me.RaisePropertyChanged("EBTBalance")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Each status class has its own copy of this helper and event, since the two records share no
    ''' base class other than Object.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Message contract for the ApplyTip call. IsWrapped false means no extra wrapper element is
''' emitted, so the Body member itself serializes as the ApplyTip element in the given namespace.
''' The MessageBodyMember Name must therefore match the element the operation expects.
''' EditorBrowsable Advanced hides the type from default IntelliSense lists.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class ApplyTipRequest
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="ApplyTip", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.ApplyTipRequestBody
    
    ''' <summary>
    ''' The parameterless constructor leaves Body as Nothing, so the message can be created first
    ''' and its body assigned afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the given body reference as is, without checking any of its fields.
    ''' </summary>
    Public Sub New(ByVal Body As SoldeNo.MW.ApplyTipRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

''' <summary>
''' Fields of the ApplyTip element, written in Orders 0 to 4: the name, site id and key strings, the
''' reference id of an earlier transaction, and the tip amount. EmitDefaultValue false drops any
''' field left as Nothing, so an unset field is left out rather than sent empty.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class ApplyTipRequestBody
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
    Public strOriginalReferenceID As String
    
    ''' <summary>
    ''' The tip amount is a string, so "2.00" and "2" are both sent exactly as given, and no
    ''' validation happens in this class.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public strTipAmount As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Assigns the arguments to the same-named fields in parameter order. All five are strings, so
    ''' swapping two arguments still compiles and sends the wrong values.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOriginalReferenceID As String, ByVal strTipAmount As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOriginalReferenceID = strOriginalReferenceID
        Me.strTipAmount = strTipAmount
    End Sub
End Class

''' <summary>
''' Incoming counterpart of ApplyTipRequest: its unwrapped body is read from the ApplyTipResponse
''' element in the same namespace.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class ApplyTipResponse
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="ApplyTipResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.ApplyTipResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.ApplyTipResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class ApplyTipResponseBody
    
    ''' <summary>
    ''' The result type is RetailTransactionStatusInfo2, not either status record defined above. If
    ''' the response lacks the element, the field stays Nothing, so callers must check it before
    ''' use.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public ApplyTipResult As SoldeNo.MW.RetailTransactionStatusInfo2
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal ApplyTipResult As SoldeNo.MW.RetailTransactionStatusInfo2)
        MyBase.New
        Me.ApplyTipResult = ApplyTipResult
    End Sub
End Class

''' <summary>
''' Follows the same unwrapped single-body pattern for the IssueBatch call. Its body carries only
''' the name, site id and key strings, with no amount or reference.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueBatchRequest
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueBatch", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueBatchRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueBatchRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueBatchRequestBody
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public strName As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public strSiteId As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public strKey As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Sets the three identifying strings in Order sequence. Any argument passed as Nothing is
    ''' omitted from the request element.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueBatchResponse
    
    ''' <summary>
    ''' The body is read from the IssueBatchResponse element. A different Name here would leave Body
    ''' unfilled when the reply arrives.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueBatchResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueBatchResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueBatchResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueBatchResponseBody
    
    ''' <summary>
    ''' The batch result uses RetailBatchStatusInfo2, a separate type from the transaction results,
    ''' and it is Nothing when the element is missing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public IssueBatchResult As SoldeNo.MW.RetailBatchStatusInfo2
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal IssueBatchResult As SoldeNo.MW.RetailBatchStatusInfo2)
        MyBase.New
        Me.IssueBatchResult = IssueBatchResult
    End Sub
End Class

''' <summary>
''' Request message for IssueDebitSale, using the same unwrapped pattern: the element name comes
''' from the MessageBodyMember Name, not from the class name.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueDebitSaleRequest
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueDebitSale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueDebitSaleRequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueDebitSaleRequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

''' <summary>
''' Thirteen text fields in Orders 0 to 12: the identifying strings, order number, amount, track
''' data, PIN block, key serial number, cardholder, surcharge detail, cashback info, the duplicates
''' flag and the register number.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueDebitSaleRequestBody
    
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
    ''' Track data, PIN block and key serial number are plain strings here. This class applies no
    ''' encoding or formatting, so they are sent exactly as assigned.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public strTrackData As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public strPINBlock As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
    Public strKeySerialNumber As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
    Public strCardHolder As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
    Public strSurchargeDetail As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
    Public strCashbackInfo As String
    
    ''' <summary>
    ''' strAllowDuplicates is a string rather than a Boolean, so the exact text passed is sent.
    ''' Leaving it Nothing omits the element entirely.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
    Public strAllowDuplicates As String
    
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
    Public strRegisterNum As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Thirteen string parameters in Order sequence. Positional calls are easy to misalign, since
    ''' any reordering of them still compiles.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTrackData As String, ByVal strPINBlock As String, ByVal strKeySerialNumber As String, ByVal strCardHolder As String, ByVal strSurchargeDetail As String, ByVal strCashbackInfo As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String)
        MyBase.New
        Me.strName = strName
        Me.strSiteId = strSiteId
        Me.strKey = strKey
        Me.strOrderNumber = strOrderNumber
        Me.strAmount = strAmount
        Me.strTrackData = strTrackData
        Me.strPINBlock = strPINBlock
        Me.strKeySerialNumber = strKeySerialNumber
        Me.strCardHolder = strCardHolder
        Me.strSurchargeDetail = strSurchargeDetail
        Me.strCashbackInfo = strCashbackInfo
        Me.strAllowDuplicates = strAllowDuplicates
        Me.strRegisterNum = strRegisterNum
    End Sub
End Class

''' <summary>
''' Response message for IssueDebitSale. Its Body is filled from the unwrapped
''' IssueDebitSaleResponse element.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueDebitSaleResponse
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueDebitSaleResponse", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueDebitSaleResponseBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal Body As SoldeNo.MW.IssueDebitSaleResponseBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
Public Class IssueDebitSaleResponseBody
    
    ''' <summary>
    ''' Debit sale returns the same RetailTransactionStatusInfo2 type as ApplyTip, so the same
    ''' result handling fits both. The field is Nothing if the element is absent.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
    Public IssueDebitSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal IssueDebitSaleResult As SoldeNo.MW.RetailTransactionStatusInfo2)
        MyBase.New
        Me.IssueDebitSaleResult = IssueDebitSaleResult
    End Sub
End Class

''' <summary>
''' Request message for the IssueEncryptedDebitSaleMagensa10 call, following the same unwrapped
''' single-body pattern under the shared namespace. The body element's name is taken from the
''' MessageBodyMember Name.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class IssueEncryptedDebitSaleMagensa10Request
    
    <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagensa10", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
    Public Body As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10RequestBody
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Keeps the caller's body object by reference; later changes to that object before sending
    ''' appear in the message.
    ''' </summary>
    Public Sub New(ByVal Body As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10RequestBody)
        MyBase.New
        Me.Body = Body
    End Sub
End Class
