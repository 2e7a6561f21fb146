''' <summary>
''' The sale being rung up: its lines (1-based; slot LinesInTrans + 1 is the line being entered,
''' so the arrays reach 302 for the 300-line limit), totals, taxes, flags, customer and card
''' results. ClearTransActionInfo in MainCR resets them.
''' </summary>
Module TransType
    Public pubHoldDate As Date
    Public pubHoldTime As Date
    Public PubBinaryLocation As Integer
    Public pubBinaryFileExtension As Integer
    Public pubTellItJustChanged As Integer
    Public pubSavedTransNum As Integer
    Public pubInternationalTnum As Integer
    ''' <summary>
    ''' Starts at -1, unlike the other Integer fields here, which start at the default 0.
    ''' </summary>
    Public PubHoldLastTNumber As Integer = -1
    Public pubTNumInteger As Integer
    ''' <summary>
    ''' Initialised to "", as are the other String scalars here, so they start as empty strings
    ''' rather than Nothing; every element of the String arrays starts as Nothing.
    ''' </summary>
    Public TNumString As String = ""
    Public LinesInTrans As Integer
    Public OnLine As Integer
    ''' <summary>
    ''' Bound 302 gives indices 0 through 302, which is 303 slots. Every wp line array below has the
    ''' same bound, so one line index reaches all of them.
    ''' </summary>
    Public wpProductNum(302) As String
    Public wpDes(302) As String
    Public wpDes2(302) As String
    Public wpQuantity(302) As Decimal
    Public wpPrice(302) As Decimal
    Public wpOriginalPrice(302) As Decimal
    ''' <summary>
    ''' Byte fields hold 0 to 255, and CByte of a larger value throws OverflowException.
    ''' </summary>
    Public wpPriceCode(302) As Byte
    Public wpType(302) As Byte
    Public wpSTax(302) As Byte
    Public wpDept(302) As Byte
    Public wpunit(302) As String
    Public wpSerialNum(302) As String
    Public wpCommissionCode(302) As Byte
    Public wpTransDiscount(302) As Decimal
    Public wpQTYDiscount(302) As Decimal
    Public wpPromoDiscount(302) As Decimal
    ''' <summary>
    ''' Bound 12 gives 13 tender slots, 0 through 12.
    ''' </summary>
    Public wptend(12) As Decimal
    ''' <summary>
    ''' Money totals are Decimal, so cent amounts add without binary floating-point error.
    ''' </summary>
    Public pubSubTotal As Decimal
    Public pubTotalAllTax As Decimal
    Public pubTotalTax1 As Decimal
    Public pubTotalTax2 As Decimal
    Public pubTotalTax3 As Decimal
    Public pubTotalTaxable1 As Decimal
    Public pubTotalTaxable2 As Decimal
    Public pubTotalTaxable3 As Decimal
    Public pubTotalTaxexempt1 As Decimal
    Public pubTotalTaxexempt2 As Decimal
    Public pubTotalTaxexempt3 As Decimal
    Public pubManualTax1 As Decimal
    Public pubManualTax2 As Decimal
    Public pubManualTax3 As Decimal
    Public pubNoTaxFlag As Integer
    Public pubTaxExemptFlag As Integer
    Public pubTaxXNum As String = ""
    Public pubReturnFlag As Byte
    Public pubVoidFlag As Byte
    Public pubReturnTotal As Decimal
    Public pubTendered As Decimal
    Public pubChange As Decimal
    ''' <summary>
    ''' TransDiscount checks the typed percent is 0 to 100 before storing it here divided by 100, so
    ''' its value there lands between 0 and 1.
    ''' </summary>
    Public pubTransDiscount As Decimal
    Public pubServiceSales As Decimal
    Public pubPaymentAtReg As Decimal
    Public pubPaymentInTrans As Byte
    ''' <summary>
    ''' Decimal rather than Integer, so the count can hold fractional quantities.
    ''' </summary>
    Public pubItemCount As Decimal
    Public pubholdCombineItems As Byte
    Public pubTellitIsAQuote As Byte
    Public pubCustIDed As Byte
    Public pubCustPriceCode As String = ""
    Public CustCode As String = ""
    Public cFirstName As String = ""
    Public cLastName As String = ""
    Public Add1 As String = ""
    Public Add2 As String = ""
    Public City As String = ""
    Public custState As String = ""
    Public ZIP As String = ""
    Public Phone As String = ""
    Public pubEmailInstead As Byte
    Public pubEmailOutAddress As String = ""
    Public PubEmployIDReturning As String = ""
    Public DebitTrans As Byte
    Public pubPassAmounttoCC As String = ""
    Public pubholdLastRefNum As String = ""
    ''' <summary>
    ''' pubHoldRefNums and pubHoldRefPosition share bound 13, giving 14 slots each, so one index
    ''' reaches both.
    ''' </summary>
    Public pubHoldRefNums(13) As String
    Public pubHoldRefPosition(13) As Integer
    Public pubStrPassResult As String = ""
    Public pubStrRefID As String = ""
    Public pubStrAuthCode As String = ""
    Public pubStrCardType As String = ""
    Public pubStrCardNumber As String = ""
    Public pubPinVerified As String = ""
    Public pubChipCardAID As String = ""
    Public pubEntryMethod As String = ""
    Public PubGiftRcpt As String = ""
End Module
