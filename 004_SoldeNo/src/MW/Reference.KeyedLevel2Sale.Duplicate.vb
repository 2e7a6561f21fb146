' Left out of the build (SoldeNo.vbproj, Compile Remove): an older copy of IssueKeyedLevel2SaleRequest and
' IssueKeyedLevel2SaleRequestBody, moved here from Reference.KeyedSalePreAuthRefund.vb; the build uses the copy in Reference.KeyedEBTAndForce.vb.
Namespace MW
    
    ''' <summary>
    ''' Message contract for the keyed level-2 sale call. With IsWrapped false, Body is written
    ''' directly as the message body, with no extra wrapper element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IssueKeyedLevel2SaleRequest
        
        ''' <summary>
        ''' Body is serialized as the element IssueKeyedLevel2Sale in the TransactionRetail
        ''' namespace. Order 0 puts it first, and it is the only body member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueKeyedLevel2Sale", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", Order:=0)>  _
        Public Body As IssueKeyedLevel2SaleRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps a body the caller has already filled in. The reference is stored as given.
        ''' </summary>
        Public Sub New(ByVal Body As IssueKeyedLevel2SaleRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Request body: every value, including amount, tax and the duplicates flag, is a String, so
    ''' the caller must format numbers and flags as text before setting them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class IssueKeyedLevel2SaleRequestBody
        
        Public strName As String
        
        Public strSiteId As String
        
        Public strKey As String
        
        Public strOrderNumber As String
        
        Public strAmount As String
        
        Public strTax As String
        
        Public strPAN As String
        
        Public strExpDate As String
        
        Public strCardHolder As String
        
        Public strAVSStreetAddress As String
        
        Public strAVSZipCode As String
        
        Public strCVCode As String
        
        Public strCustomerCode As String
        
        Public strAllowDuplicates As String
        
        Public strRegisterNum As String
        
        Public strTransactionId As String
        
        ''' <summary>
        ''' Leaves every field Nothing, so fields can be set one by one after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional constructor taking 16 Strings in field order. Two swapped arguments, such as
        ''' amount and tax, still compile and are sent unnoticed, so callers must keep this exact
        ''' order.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strSiteId As String, ByVal strKey As String, ByVal strOrderNumber As String, ByVal strAmount As String, ByVal strTax As String, ByVal strPAN As String, ByVal strExpDate As String, ByVal strCardHolder As String, ByVal strAVSStreetAddress As String, ByVal strAVSZipCode As String, ByVal strCVCode As String, ByVal strCustomerCode As String, ByVal strAllowDuplicates As String, ByVal strRegisterNum As String, ByVal strTransactionId As String)
            MyBase.New
            Me.strName = strName
            Me.strSiteId = strSiteId
            Me.strKey = strKey
            Me.strOrderNumber = strOrderNumber
            Me.strAmount = strAmount
            Me.strTax = strTax
            Me.strPAN = strPAN
            Me.strExpDate = strExpDate
            Me.strCardHolder = strCardHolder
            Me.strAVSStreetAddress = strAVSStreetAddress
            Me.strAVSZipCode = strAVSZipCode
            Me.strCVCode = strCVCode
            Me.strCustomerCode = strCustomerCode
            Me.strAllowDuplicates = strAllowDuplicates
            Me.strRegisterNum = strRegisterNum
            Me.strTransactionId = strTransactionId
        End Sub
    End Class
    
End Namespace
