' Defines the serializable message and data types a client uses to call a retail card-transaction
' SOAP service and read its replies. Two status classes hold a transaction's outcome as properties
' that raise change notifications and keep unrecognised XML elements so the data survives a round
' trip. Each request class wraps one body object, and its public fields are written as XML
' elements in a fixed order. A reply is read into a response class whose body holds a single
' result object. Element names, namespaces and Order values must match the service's schema,
' because the serializer matches XML by them and not by class or field names.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace MW
    
    ''' <summary>
    ''' Status record for a retail transaction. The DataContract Name and Namespace fix the XML type
    ''' name separately from the class name, so the class can be renamed in code, but changing
    ''' either string stops received XML from binding. Serializable, together with the OptionalField
    ''' marks on the string fields, also lets the object go through the binary formatter. A stream
    ''' that lacks one of those string fields still loads, with the field left Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RetailLevel2TransactionStatusInfo2", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailLevel2TransactionStatusInfo2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements the serializer received but could not map to a property, so writing
        ''' the same object back out reproduces them. NonSerialized keeps this bag out of
        ''' binary-formatter streams; it takes part only in data-contract serialization, through
        ''' ExtensionData.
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
        
        ''' <summary>
        ''' The Integer fields carry no OptionalField mark, so a binary stream must contain them,
        ''' just as their XML properties are marked IsRequired. An unset Integer holds 0, which is
        ''' sent as a real value and not treated as absent.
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
        ''' Implements IExtensibleDataObject. The data-contract serializer reads and writes this
        ''' property itself, so ordinary code has no need to touch it. Replacing or clearing it
        ''' drops whatever unknown elements arrived with the reply. Unlike every other property
        ''' here, setting it raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ReferenceID has no Order, so it keeps the default and is written before every numbered
        ''' member. EmitDefaultValue false means a Nothing value produces no element at all.
        ''' Incoming XML without the element leaves the property Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ReferenceID() As String
            Get
                Return Me.ReferenceIDField
            End Get
            Set
                ' The change test compares references, not text. Assigning Nothing over Nothing
                ' raises no event, but an equal string held in a different instance still counts
                ' as a change and notifies. Example: the field holds a string and the caller
                ' assigns Nothing; the field becomes Nothing, PropertyChanged fires with
                ' "ReferenceID", and the next serialization leaves the element out.
                If (Object.ReferenceEquals(Me.ReferenceIDField, value) <> true) Then
                    Me.ReferenceIDField = value
                    ' The literal must equal the property name exactly, because listeners such as
                    ' data bindings match on that string. Renaming the property without updating
                    ' this text silently breaks notifications.
                    Me.RaisePropertyChanged("ReferenceID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values set the element sequence on the wire: ReferenceID first, then OrderNumber
        ''' at 1, TXDate at 2, and so on up to ExtData at 16. The serializer reads elements in this
        ''' sequence, so an element that arrives out of place is not bound to its property.
        ''' Renumbering members changes the XML contract.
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
        
        ''' <summary>
        ''' TXDate stays as text. This class does no date parsing or format check, so any caller
        ''' that needs a date must parse the string itself.
        ''' </summary>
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
                ' Same reference-based change test as ReferenceID. The status text passes through
                ' unchanged and this class never interprets it.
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
        ''' Amount is carried as a string, so no rounding or decimal conversion happens here. A
        ''' value such as "12.50" comes back exactly as the service sent it.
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
        ''' IsRequired true has two effects. The element is always written, even when Type is 0, and
        ''' incoming XML without it fails deserialization with a SerializationException instead of
        ''' defaulting. Example: a new object with only ReferenceID set serializes ReferenceID, then
        ''' Type 0, CardType 0 and POSEntryType 0, with every Nothing string left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Type() As Integer
            Get
                Return Me.TypeField
            End Get
            Set
                ' Integers compare by value, so setting the current number again raises no event.
                ' Changing from 0 to 3 stores 3 and notifies with "Type".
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
        
        ''' <summary>
        ''' CardType is the second required integer, at Order 9, between CardNumber at 8 and
        ''' AVSResponse at 10; it follows the same always-written rule as Type.
        ''' </summary>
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
        ''' POSEntryType is the last required integer in this contract, at Order 12, after the two
        ''' response strings at 10 and 11.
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
        ''' ExtData is an ordinary named element at Order 16 and is separate from ExtensionData.
        ''' ExtData is declared in the contract, while ExtensionData collects elements the contract
        ''' does not declare.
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
        ''' Only the property setters raise this event, and each raises it after storing the new
        ''' value, so a handler that reads the property sees the updated value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters cost little before any
        ''' binding exists. The method is Protected so a derived class can raise the same event for
        ''' members it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same pattern as the Level2 status class but is a separate contract with its own
    ''' XML name. It has no AVS, CV, customer code, purchase order, tax or ExtData members, and adds
    ''' EBTBasisType and EBTBalance. Each contract numbers its own members, so POSEntryType sits at
    ''' Order 10 here but at 12 in the other class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RetailEBTStatusInfo1", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailEBTStatusInfo1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Plays the same role as in the other status class: unrecognised incoming elements are
        ''' kept for the round trip and left out of binary streams.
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
        
        ''' <summary>
        ''' The four Integer fields here (Type, CardType, POSEntryType and EBTBasisType) lack
        ''' OptionalField, so every binary stream of this class has to include them.
        ''' </summary>
        Private TypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CardNumberField As String
        
        Private CardTypeField As Integer
        
        Private POSEntryTypeField As Integer
        
        ''' <summary>
        ''' EBTBasisType starts at 0 until assigned. Its numeric values are not interpreted anywhere
        ''' in this class.
        ''' </summary>
        Private EBTBasisTypeField As Integer
        
        ''' <summary>
        ''' Like Amount, the balance is kept as text and is never parsed or summed here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EBTBalanceField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the other status class, ReferenceID has no Order, is written first, and is omitted
        ''' when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ReferenceID() As String
            Get
                Return Me.ReferenceIDField
            End Get
            Set
                ' Reference comparison again: a distinct but equal string still fires
                ' PropertyChanged, while Nothing over Nothing does not.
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
        
        ''' <summary>
        ''' Type is required at Order 7 in both status classes, so code that reads either one can
        ''' rely on the element being present whenever deserialization succeeds.
        ''' </summary>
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
        
        ''' <summary>
        ''' In this contract POSEntryType is at Order 10, immediately after CardType at 9.
        ''' </summary>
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
        ''' EBTBasisType is required at Order 11. Example: a new instance with only EBTBalance set
        ''' writes Type, CardType, POSEntryType and EBTBasisType as 0, then the EBTBalance element
        ''' at 12; CardNumber at 8 is skipped because it is Nothing.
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
        ''' EBTBalance ends the sequence at Order 12. When it is Nothing, the last element written
        ''' is EBTBasisType.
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
        
        ''' <summary>
        ''' Raised only from the setters after the field changes. ExtensionData never raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same helper as in the other status class. The propertyName argument must match a
        ''' property name for bindings to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped false means no extra wrapper element is added. The single body member is written
    ''' directly inside the SOAP body as the element "ApplyTip" in the service namespace. That
    ''' element name, not the class name, is what appears on the wire. EditorBrowsable Advanced
    ''' hides the class from default IntelliSense lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ApplyTipRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ApplyTip", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.ApplyTipRequestBody
        
        ''' <summary>
        ''' Leaves Body as Nothing. Assign Body before use for the message to carry any parameters.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body object by reference, so later changes to that object's fields show up in
        ''' this request.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.ApplyTipRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' No Name is given, so the contract name defaults to the class name, while the element name on
    ''' the wire comes from the MessageBodyMember attribute on ApplyTipRequest. The members are
    ''' public fields, so they raise no change notification. Each is written in Order sequence, and
    ''' Nothing values are left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class ApplyTipRequestBody
        
        ''' <summary>
        ''' strName, strSiteId and strKey open the ApplyTip, IssueBatch and IssueDebitSale bodies at
        ''' Orders 0 to 2. Fields specific to each operation follow from Order 3.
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
        ''' The tip amount is text. Nothing here checks that it is numeric, so the string goes out
        ''' exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strTipAmount As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters map one to one onto the fields in Order sequence: name, site id, key,
        ''' original reference id, tip amount. All are String, so swapping two positional arguments
        ''' still compiles; named arguments guard against that.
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
    ''' Unwrapped like the request. The reply's single body element is expected to be
    ''' "ApplyTipResponse" in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class ApplyTipResponseBody
        
        ''' <summary>
        ''' ApplyTipResult is not marked IsRequired, so a reply that omits it leaves the field
        ''' Nothing and not a failed read. Check for Nothing before reading it. Its type is
        ''' RetailTransactionStatusInfo2, which differs from the Level2 status class above.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ApplyTipResult As SoldeNo.MW.RetailTransactionStatusInfo2
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result object by reference. Used when a response is built directly instead of
        ''' deserialized.
        ''' </summary>
        Public Sub New(ByVal ApplyTipResult As SoldeNo.MW.RetailTransactionStatusInfo2)
            MyBase.New
            Me.ApplyTipResult = ApplyTipResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same unwrapped pattern; the body element on the wire is named "IssueBatch".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
    
    ''' <summary>
    ''' Carries only the three leading fields shared with the other request bodies, with no amounts
    ''' or card data, so it has nothing beyond Order 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
        ''' Arguments follow the Order sequence: name, site id, key.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply's body element is expected to be "IssueBatchResponse".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueBatchResponse
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueBatchResponseBody
        
        ''' <summary>
        ''' The result is a batch status type, not a transaction status type. As with the other
        ''' results, a missing element leaves it Nothing.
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
    ''' Same pattern; the body element is named "IssueDebitSale".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
    ''' Holds thirteen fields at Orders 0 to 12. Every one is a String with EmitDefaultValue false,
    ''' so any field left Nothing is simply absent from the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
        ''' Track data, PIN block and key serial number are stored and written exactly as assigned.
        ''' Nothing in this class formats or checks them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strTrackData As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public strPINBlock As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public strKeySerialNumber As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public strCardHolder As String
        
        ''' <summary>
        ''' Surcharge and cashback details are free-form strings here; any structure inside them is
        ''' not checked by this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public strSurchargeDetail As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public strCashbackInfo As String
        
        ''' <summary>
        ''' strAllowDuplicates is a String and not a Boolean, so whatever text is assigned is sent
        ''' unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public strAllowDuplicates As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public strRegisterNum As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' All thirteen parameters are Strings and follow the field Order from 0 to 12, so a
        ''' misplaced positional argument still compiles and sends the wrong value in the wrong
        ''' element.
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
    ''' The reply's body element is expected to be "IssueDebitSaleResponse".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueDebitSaleResponseBody
        
        ''' <summary>
        ''' Shares its type with ApplyTipResult, so code that reads transaction results can handle
        ''' both replies the same way. A missing element leaves it Nothing.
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
    ''' Same unwrapped pattern. The body element is named by the MessageBodyMember attribute below,
    ''' in the same service namespace as the other operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueEncryptedDebitSaleMagensa10Request
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueEncryptedDebitSaleMagensa10", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10RequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the supplied body by reference. The parameterless constructor leaves Body
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal Body As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
End Namespace
