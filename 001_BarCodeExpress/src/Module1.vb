Imports System.Globalization

''' <summary>
''' Values shared by the label forms, the lookup, the offsets and the printer picker. The option
''' values are kept in POSData\BCDefs.api by thirty's ReadOptions and WriteOptions.
''' </summary>
Module Module1
    Public LocalPath As String          'exe folder, no trailing separator
    Public POSPath As String            'LocalPath & "\POSData\"
    Public pubWhichForm As Integer      '0 = 30 per sheet, 1 = 80 per sheet
    Public ChangeWasMade As Integer     '1 = options changed, write them on close
    Public Looking As Integer = 4       'lookup field: 4 Description, 5 Product Code, 6 SKU
    Public DescOnLabel As Integer = 1
    Public PriceonLabel As Integer = 1
    Public HorizonalPOSAdjust As Integer = 0   'print offsets in hundredths of an inch
    Public VerticalPOSAdjust As Integer = 40
    Public pubCurrency As String = ""
    Public pubPassLookups As String = ""       'looked-up product code, description and price
    Public pubPassLookupsDESC As String = ""
    Public pubPassLookupsPrice As String = ""

    ' Used by SelectPrinter: 0 picks the receipt (default) printer.
    Public PassBackFromFormByte As Byte = 0
    Public pubReceiptPrinter As String = ""
    Public pubReportPrinter As String = ""
    Public pubOKtoWritetoDB As Integer = 0

    ''' <summary>
    ''' Takes the currency symbol of the current culture, dropping a trailing dot ("kr." becomes "kr").
    ''' </summary>
    Public Sub getCountryInfo()
        pubCurrency = NumberFormatInfo.CurrentInfo.CurrencySymbol.ToString
        If Right(pubCurrency, 1) = "." Then pubCurrency = Left(pubCurrency, Len(pubCurrency) - 1)
    End Sub

    ''' <summary>
    ''' Mono places text on a printer page in points instead of 1/100 inch, and clips text laid out
    ''' in a rectangle in the wrong place; under Mono this scales the page to 1/100 inch and leaves
    ''' the text unclipped. Elsewhere it changes nothing.
    ''' </summary>
    Public Sub PrinterUnits(ByVal page As Graphics, ByVal layout As StringFormat)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        page.ScaleTransform(0.72, 0.72)
        layout.FormatFlags = layout.FormatFlags Or StringFormatFlags.NoClip
    End Sub
End Module
