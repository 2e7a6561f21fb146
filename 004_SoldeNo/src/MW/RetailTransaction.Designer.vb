Imports System
Imports System.Runtime.Serialization

Namespace MW
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RetailTransactionStatusInfo2", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailTransactionStatusInfo2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AVSResponseField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CVResponseField As String
        
        Private POSEntryTypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtDataField As String
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RetailBatchStatusInfo2", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailBatchStatusInfo2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReferenceIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TXDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuthCodeField As String
        
        Private TXCountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchAmountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtDataField As String
        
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
                If (Object.ReferenceEquals(Me.ReferenceIDField, value) <> true) Then
                    Me.ReferenceIDField = value
                    Me.RaisePropertyChanged("ReferenceID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property BatchStatus() As String
            Get
                Return Me.BatchStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BatchStatusField, value) <> true) Then
                    Me.BatchStatusField = value
                    Me.RaisePropertyChanged("BatchStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property TXCount() As Integer
            Get
                Return Me.TXCountField
            End Get
            Set
                If (Me.TXCountField.Equals(value) <> true) Then
                    Me.TXCountField = value
                    Me.RaisePropertyChanged("TXCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property BatchAmount() As String
            Get
                Return Me.BatchAmountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BatchAmountField, value) <> true) Then
                    Me.BatchAmountField = value
                    Me.RaisePropertyChanged("BatchAmount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
