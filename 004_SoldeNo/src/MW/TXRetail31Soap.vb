' Declares the synchronous client contract for a remote SOAP retail payment service, in which each
' function sends one request object and returns one response object under its own SOAP action. A
' WCF channel built over this interface, for example through ChannelFactory or ClientBase, turns
' each call into a message carrying the declared Action header and blocks until the reply or a
' fault arrives. The contract holds no shared state and imposes no call order, so any sequencing
' between operations is left entirely to the caller.
Namespace MW
    
    ''' <summary>
    ''' Namespace sets the XML namespace of the message bodies. ConfigurationName is the string that
    ''' an endpoint's contract attribute in configuration must match, so renaming the interface
    ''' leaves the configuration lookup working, while changing ConfigurationName breaks it.
    ''' GeneratedCodeAttribute marks the type as tool-produced for analysis tools.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail", ConfigurationName:="MW.TXRetail31Soap")>  _
    Public Interface TXRetail31Soap
        
        ''' <summary>
        ''' Every operation pairs an explicit Action URI with ReplyAction "*". The client therefore
        ''' sends exactly that action header but accepts a reply carrying any action. The service
        ''' dispatches on the action, so it must match the name the service exposes character for
        ''' character.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/ApplyTip", ReplyAction:="*")>  _
        Function ApplyTip(ByVal request As SoldeNo.MW.ApplyTipRequest) As SoldeNo.MW.ApplyTipResponse
        
        ''' <summary>
        ''' No operation declares a FaultContractAttribute. A SOAP fault from the service therefore
        ''' reaches the caller as an untyped FaultException, while transport failures surface as
        ''' CommunicationException or TimeoutException. Callers need to catch both kinds around each
        ''' call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueBatch", ReplyAction:="*")>  _
        Function IssueBatch(ByVal request As SoldeNo.MW.IssueBatchRequest) As SoldeNo.MW.IssueBatchResponse
        
        ''' <summary>
        ''' Operation names must be unique within a WCF contract, because overloads are not
        ''' distinguished on the wire. A second IssueDebitSale overload would need its own Name in
        ''' the OperationContractAttribute, or building the channel fails.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueDebitSale", ReplyAction:="*")>  _
        Function IssueDebitSale(ByVal request As SoldeNo.MW.IssueDebitSaleRequest) As SoldeNo.MW.IssueDebitSaleResponse
        
        ''' <summary>
        ''' This Action string is split across two lines with &amp; and a line continuation. VB
        ''' folds the constant pieces into a single attribute value and inserts nothing between
        ''' them, so an edit must keep the halves joined exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedDeb"& _ 
            "itSaleMagensa10", ReplyAction:="*")>  _
        Function IssueEncryptedDebitSaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagensa10Response
        
        ''' <summary>
        ''' This variant shares its shape with the neighbouring encrypted debit sales and differs
        ''' only in its action and message types. Because each function takes its own request type,
        ''' the compiler stops one variant's request from being passed to another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedDeb"& _ 
            "itSaleMagensa20", ReplyAction:="*")>  _
        Function IssueEncryptedDebitSaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagensa20Response
        
        ''' <summary>
        ''' The parameter and return types are fully qualified as SoldeNo.MW, so they resolve
        ''' without any Imports statement in this file. Moving these message types to another
        ''' namespace means updating every signature here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedDeb"& _ 
            "itSaleMagTek10", ReplyAction:="*")>  _
        Function IssueEncryptedDebitSaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagTek10Response
        
        ''' <summary>
        ''' Calls are synchronous. No Begin/End pair or Task-returning variant exists, so a caller
        ''' on a UI thread waits for the full network round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedDeb"& _ 
            "itSaleMagTek20", ReplyAction:="*")>  _
        Function IssueEncryptedDebitSaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Request) As SoldeNo.MW.IssueEncryptedDebitSaleMagTek20Response
        
        ''' <summary>
        ''' The Level2 sale family follows the same request and response pairing as the plain sale
        ''' family. Adding or removing an operation here changes only the client's view, so a new
        ''' member succeeds at run time only if the service exposes a matching action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedLev"& _ 
            "el2SaleIdTech", ReplyAction:="*")>  _
        Function IssueEncryptedLevel2SaleIdTech(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechRequest) As SoldeNo.MW.IssueEncryptedLevel2SaleIdTechResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedLev"& _ 
            "el2SaleMagensa10", ReplyAction:="*")>  _
        Function IssueEncryptedLevel2SaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedLev"& _ 
            "el2SaleMagensa20", ReplyAction:="*")>  _
        Function IssueEncryptedLevel2SaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagensa20Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedLev"& _ 
            "el2SaleMagTek10", ReplyAction:="*")>  _
        Function IssueEncryptedLevel2SaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedLev"& _ 
            "el2SaleMagTek20", ReplyAction:="*")>  _
        Function IssueEncryptedLevel2SaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Request) As SoldeNo.MW.IssueEncryptedLevel2SaleMagTek20Response
        
        ''' <summary>
        ''' The encrypted pre-authorization variants mirror the encrypted sale variants one for one.
        ''' When a reader suffix is added to one family, the contract needs a parallel member in
        ''' each family that should support it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedPre"& _ 
            "AuthIdTech", ReplyAction:="*")>  _
        Function IssueEncryptedPreAuthIdTech(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthIdTechRequest) As SoldeNo.MW.IssueEncryptedPreAuthIdTechResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedPre"& _ 
            "AuthMagensa10", ReplyAction:="*")>  _
        Function IssueEncryptedPreAuthMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Request) As SoldeNo.MW.IssueEncryptedPreAuthMagensa10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedPre"& _ 
            "AuthMagensa20", ReplyAction:="*")>  _
        Function IssueEncryptedPreAuthMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Request) As SoldeNo.MW.IssueEncryptedPreAuthMagensa20Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedPre"& _ 
            "AuthMagTek10", ReplyAction:="*")>  _
        Function IssueEncryptedPreAuthMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Request) As SoldeNo.MW.IssueEncryptedPreAuthMagTek10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedPre"& _ 
            "AuthMagTek20", ReplyAction:="*")>  _
        Function IssueEncryptedPreAuthMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Request) As SoldeNo.MW.IssueEncryptedPreAuthMagTek20Response
        
        ''' <summary>
        ''' The encrypted sale variants complete the set of encrypted operations. As with the other
        ''' families, each suffix has its own request and response pair rather than a shared type
        ''' with a selector field.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSal"& _ 
            "eIdTech", ReplyAction:="*")>  _
        Function IssueEncryptedSaleIdTech(ByVal request As SoldeNo.MW.IssueEncryptedSaleIdTechRequest) As SoldeNo.MW.IssueEncryptedSaleIdTechResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSal"& _ 
            "eMagensa10", ReplyAction:="*")>  _
        Function IssueEncryptedSaleMagensa10(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagensa10Request) As SoldeNo.MW.IssueEncryptedSaleMagensa10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSal"& _ 
            "eMagensa20", ReplyAction:="*")>  _
        Function IssueEncryptedSaleMagensa20(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagensa20Request) As SoldeNo.MW.IssueEncryptedSaleMagensa20Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSal"& _ 
            "eMagTek10", ReplyAction:="*")>  _
        Function IssueEncryptedSaleMagTek10(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagTek10Request) As SoldeNo.MW.IssueEncryptedSaleMagTek10Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueEncryptedSal"& _ 
            "eMagTek20", ReplyAction:="*")>  _
        Function IssueEncryptedSaleMagTek20(ByVal request As SoldeNo.MW.IssueEncryptedSaleMagTek20Request) As SoldeNo.MW.IssueEncryptedSaleMagTek20Response
        
        ''' <summary>
        ''' The keyed EBT operations mirror the swiped EBT operations further down. The contract
        ''' keeps the two entry methods as separate actions, so a caller chooses the operation by
        ''' how the card data was captured, not by setting a flag in one request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTBala"& _ 
            "nceCheck", ReplyAction:="*")>  _
        Function IssueKeyedEBTBalanceCheck(ByVal request As SoldeNo.MW.IssueKeyedEBTBalanceCheckRequest) As SoldeNo.MW.IssueKeyedEBTBalanceCheckResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTCash"& _ 
            "BenefitSale", ReplyAction:="*")>  _
        Function IssueKeyedEBTCashBenefitSale(ByVal request As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleRequest) As SoldeNo.MW.IssueKeyedEBTCashBenefitSaleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTFood"& _ 
            "StampRefund", ReplyAction:="*")>  _
        Function IssueKeyedEBTFoodStampRefund(ByVal request As SoldeNo.MW.IssueKeyedEBTFoodStampRefundRequest) As SoldeNo.MW.IssueKeyedEBTFoodStampRefundResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedEBTFood"& _ 
            "StampSale", ReplyAction:="*")>  _
        Function IssueKeyedEBTFoodStampSale(ByVal request As SoldeNo.MW.IssueKeyedEBTFoodStampSaleRequest) As SoldeNo.MW.IssueKeyedEBTFoodStampSaleResponse
        
        ''' <summary>
        ''' This Action fits on one line and needs no concatenation. Joining a split string back
        ''' onto one line changes nothing on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedForce", ReplyAction:="*")>  _
        Function IssueKeyedForce(ByVal request As SoldeNo.MW.IssueKeyedForceRequest) As SoldeNo.MW.IssueKeyedForceResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedLeve"& _ 
            "l2Sale", ReplyAction:="*")>  _
        Function IssueKeyedLevel2Sale(ByVal request As SoldeNo.MW.IssueKeyedLevel2SaleRequest) As SoldeNo.MW.IssueKeyedLevel2SaleResponse
        
        ''' <summary>
        ''' Example of a split action: "…/IssueKeyedPreAut" &amp; "h" joins into
        ''' "…/IssueKeyedPreAuth", which matches the function name. The split falls mid-word and
        ''' carries no meaning.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedPreAut"& _ 
            "h", ReplyAction:="*")>  _
        Function IssueKeyedPreAuth(ByVal request As SoldeNo.MW.IssueKeyedPreAuthRequest) As SoldeNo.MW.IssueKeyedPreAuthResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueKeyedSale", ReplyAction:="*")>  _
        Function IssueKeyedSale(ByVal request As SoldeNo.MW.IssueKeyedSaleRequest) As SoldeNo.MW.IssueKeyedSaleResponse
        
        ''' <summary>
        ''' IssuePostAuth and IssuePreAuthVoid are independent operations in this contract. Nothing
        ''' here ties either call to an earlier pre-authorization, so whatever links them must
        ''' travel inside the request objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssuePostAuth", ReplyAction:="*")>  _
        Function IssuePostAuth(ByVal request As SoldeNo.MW.IssuePostAuthRequest) As SoldeNo.MW.IssuePostAuthResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssuePreAuthVoid", ReplyAction:="*")>  _
        Function IssuePreAuthVoid(ByVal request As SoldeNo.MW.IssuePreAuthVoidRequest) As SoldeNo.MW.IssuePreAuthVoidResponse
        
        ''' <summary>
        ''' IssueRefundByReference is a separate action from the keyed and swiped refunds. A caller
        ''' switching between refund styles must change both the operation and the request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueRefundByRef"& _ 
            "erence", ReplyAction:="*")>  _
        Function IssueRefundByReference(ByVal request As SoldeNo.MW.IssueRefundByReferenceRequest) As SoldeNo.MW.IssueRefundByReferenceResponse
        
        ''' <summary>
        ''' IssueRepeatSale has its own request type like every other member. The contract provides
        ''' no way to resend an earlier response object directly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueRepeatSale", ReplyAction:="*")>  _
        Function IssueRepeatSale(ByVal request As SoldeNo.MW.IssueRepeatSaleRequest) As SoldeNo.MW.IssueRepeatSaleResponse
        
        ''' <summary>
        ''' The swiped EBT family uses the same four actions as the keyed family, with "Swiped" in
        ''' place of "Keyed". Keeping the two lists aligned makes a missing counterpart easy to
        ''' spot.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEBTBa"& _ 
            "lanceCheck", ReplyAction:="*")>  _
        Function IssueSwipedEBTBalanceCheck(ByVal request As SoldeNo.MW.IssueSwipedEBTBalanceCheckRequest) As SoldeNo.MW.IssueSwipedEBTBalanceCheckResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEBTCa"& _ 
            "shBenefitSale", ReplyAction:="*")>  _
        Function IssueSwipedEBTCashBenefitSale(ByVal request As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleRequest) As SoldeNo.MW.IssueSwipedEBTCashBenefitSaleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEBTFo"& _ 
            "odStampRefund", ReplyAction:="*")>  _
        Function IssueSwipedEBTFoodStampRefund(ByVal request As SoldeNo.MW.IssueSwipedEBTFoodStampRefundRequest) As SoldeNo.MW.IssueSwipedEBTFoodStampRefundResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedEBTFo"& _ 
            "odStampSale", ReplyAction:="*")>  _
        Function IssueSwipedEBTFoodStampSale(ByVal request As SoldeNo.MW.IssueSwipedEBTFoodStampSaleRequest) As SoldeNo.MW.IssueSwipedEBTFoodStampSaleResponse
        
        ''' <summary>
        ''' The swiped sale, Level2 and pre-authorization calls parallel the keyed ones. Each side
        ''' keeps a distinct action, so the two capture paths never share a message type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedLevel"& _ 
            "2Sale", ReplyAction:="*")>  _
        Function IssueSwipedLevel2Sale(ByVal request As SoldeNo.MW.IssueSwipedLevel2SaleRequest) As SoldeNo.MW.IssueSwipedLevel2SaleResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedPreAut"& _ 
            "h", ReplyAction:="*")>  _
        Function IssueSwipedPreAuth(ByVal request As SoldeNo.MW.IssueSwipedPreAuthRequest) As SoldeNo.MW.IssueSwipedPreAuthResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueSwipedSale", ReplyAction:="*")>  _
        Function IssueSwipedSale(ByVal request As SoldeNo.MW.IssueSwipedSaleRequest) As SoldeNo.MW.IssueSwipedSaleResponse
        
        ''' <summary>
        ''' IssueVoid is the last operation. New members must go inside End Interface and carry
        ''' their own OperationContractAttribute, because methods without that attribute are not
        ''' part of a WCF service contract and cannot be sent through the channel.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail/IssueVoid", ReplyAction:="*")>  _
        Function IssueVoid(ByVal request As SoldeNo.MW.IssueVoidRequest) As SoldeNo.MW.IssueVoidResponse
        
    End Interface
    
End Namespace
