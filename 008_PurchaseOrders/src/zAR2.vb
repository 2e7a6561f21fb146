' Shows the lines of one purchase order in a grid and prints or previews them as a paged purchase
' order with a company heading, a vendor block and, in the priced layouts, a total. On load the
' form fills the grid through LoadOrder, the total label through GetAccountBalance and the heading
' text boxes from shared defaults, the customer fields and the PO number; Button1 and Button2
' replace the vendor lines or the column layout held in clssLayout. Printing goes through one
' PrintDocument whose PrintPage handler draws the heading on every page, opens a data reader on
' the first page and hands it to SetInvoiceData or SetInvoiceData2, which draw rows until the page
' is full and set HasMorePages. The reader, its connection, CurrentY, PageNo and ReadInvoice are
' fields shared across those calls, so each print or preview must start with ReadInvoice set to
' False, as both buttons do, and the last page closes the reader and resets the page counter.
Imports System.Drawing.Printing
Imports System.Data.SQLite
Public Class zAR2
    Private prnDialog As PrintDialog
    Private prnPreview As PrintPreviewDialog
    ''' <summary>
    ''' A single PrintDocument serves both the print dialog and the preview, so its PrintPage
    ''' handler (wired in New) is the only drawing path for every output.
    ''' </summary>
    Private prnDocument As PrintDocument

    Private InvTitle As String
    Private InvSubTitle1 As String
    Private InvSubTitle2 As String
    Private InvSubTitle3 As String
    Private InvImage As String
    Private cnn As SQLiteConnection
    Private cmd As SQLiteCommand
    ''' <summary>
    ''' Stays open across PrintPage calls; between pages it is positioned on the next row still to
    ''' be printed, which is how a multi-page order continues where the previous page stopped.
    ''' </summary>
    Private rdrInvoice As SQLiteDataReader
    Private strCon As String
    Private InvSql As String
    ''' <summary>
    ''' Running vertical drawing position shared by SetInvoiceHead, the data routines and
    ''' SetInvoiceTotal within one page; each page restarts it from topMargin in SetInvoiceHead.
    ''' </summary>
    Private CurrentY As Integer
    Private CurrentX As Integer
    Private leftMargin As Integer
    Private rightMargin As Integer
    Private topMargin As Integer
    Private bottomMargin As Integer
    Private InvoiceWidth As Integer
    Private InvoiceHeight As Integer

    Private CustomerLName As String
    Private CustomerCity As String
    Private CustomerFname As String
    Private CustomerState As String
    Private CustomerZip As String
    Private CustomerCompany As String
    Private CustomerAddress As String

    Private SubTotal As Decimal
    Private InvoiceTotal As Decimal
    ''' <summary>
    ''' False means the next PrintPage call must open a fresh reader; the Preview and Print buttons
    ''' clear it, PrintPage sets it after opening, and the data routines clear it again once the
    ''' last row is drawn.
    ''' </summary>
    Private ReadInvoice As Boolean
    Private AmountPosition As Integer
    ''' <summary>
    ''' Counts pages of the current print job for the centered "Page n" footer; reset to 0 when the
    ''' job starts and after the last row.
    ''' </summary>
    Private PageNo As Integer = 0
    ''' <summary>
    ''' Declared without a type, so it holds an Object; PrintPage uses SetInvoiceData when it equals
    ''' 0 and SetInvoiceData2 for any other value, and only DVGridview changes it (to 2).
    ''' </summary>
    Private StatementType = 0
    ''' <summary>
    ''' Last transaction number drawn by SetInvoiceData2; it persists across pages so a blank line
    ''' is inserted only when the number changes, and the empty start value suppresses that gap
    ''' before the first row.
    ''' </summary>
    Private HoldTrnsNo As String = ""
    ''' <summary>
    ''' Five vendor address lines, index 0 to 4 holding Line1 to Line5, filled by FindOrderData and
    ''' copied into TextBox12 to TextBox16 by Button1_Click.
    ''' </summary>
    Private VendorLine(4) As String
    ''' <summary>
    ''' Column layout 0 to 5: values below 3 key rows by ProductCode and 3 or more by SKU; 0 and 3
    ''' include price and extended amount, 1 and 4 price only, 2 and 5 neither. It is replaced only
    ''' through Button2_Click.
    ''' </summary>
    Private clssLayout As Byte = 0

    ' Font and Text Renderings
    ' Set Font Object for Invoice Title
    Private InvTitleFont As Font = New Font("Times New Roman", 24, FontStyle.Bold)
    ''' <summary>
    ''' Measured from the page Graphics in SetInvoiceHead each time, so it follows the unit and
    ''' scale set on that Graphics.
    ''' </summary>
    Private InvTitleHeight As Integer
    ' Set Font Object for Invoice Sub Titles
    Private InvSubTitleFont As Font = New Font("Arial", 12, FontStyle.Bold)
    Private InvSubTitleHeight As Integer
    ' Set Font Object for Invoice Details
    Private InvoiceFont As Font
    Private InvoiceFontUnderline As Font
    Private InvoiceFontHeight As Integer
    ' Set colors for printing
    Private BlueBrush As SolidBrush = New SolidBrush(Color.Blue)
    Private RedBrush As SolidBrush = New SolidBrush(Color.Red)
    Private BlackBrush As SolidBrush = New SolidBrush(Color.Black)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        prnDialog = New PrintDialog()
        prnPreview = New PrintPreviewDialog()
        prnDocument = New PrintDocument()
        ' Wired once here, so every Print or preview of prnDocument calls prnDocument_PrintPage
        ' once per page until HasMorePages comes back False.
        AddHandler prnDocument.PrintPage, AddressOf prnDocument_PrintPage
    End Sub
    ''' <summary>
    ''' Loads the statement-style grid dgv1 from the current InvSql and marks the form for
    ''' SetInvoiceData2 printing by setting StatementType to 2.
    ''' </summary>
    Private Sub DVGridview()
        StatementType = 2
        Dim i As Integer = 0
        Dim BalanceDue As Decimal = 0.0
        ' Sets InvSql and strCon and leaves cnn open with a reader on it; the adapter below reuses
        ' that SQL and connection string but opens its own connection.
        ReadInvoiceData()
        Dim ds As New DataSet()
        Try
            Dim da As New SQLiteDataAdapter(InvSql, strCon)
            da.SelectCommand.Parameters.AddWithValue("@PONumber", pubPONumber)
            da.Fill(ds)
            ' Closes the connection ReadInvoiceData opened, which the grid no longer needs once
            ' the DataSet holds the rows.
            cnn.Close()

            dgv1.DataSource = Nothing 'Tell it to forget whatever it was displaying before
            dgv1.DataSource = ds.Tables(0) 'Populate the grid
            ' Rows get a fixed height of 15 so the compact grid fits more lines.
            For i = 0 To dgv1.RowCount - 1
                Dim row As DataGridViewRow = dgv1.Rows(i)
                row.Height = 15
            Next

            'format columns
            dgv1.Columns(3).DefaultCellStyle.Format = "#0.00"
            dgv1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgv1.Columns(4).DefaultCellStyle.Format = "#0.00"
            dgv1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            'format headers and column widths
            dgv1.Columns(0).HeaderText = "Date"
            dgv1.Columns(0).Width = 70
            dgv1.Columns(1).HeaderText = "Trns No."
            dgv1.Columns(1).Width = 60
            dgv1.Columns(2).HeaderText = "Reference"
            ' The Reference width gives up the scrollbar width so the total of the column widths
            ' stays the same whether or not a vertical scrollbar appears.
            dgv1.Columns(2).Width = 183 - SystemInformation.VerticalScrollBarWidth
            dgv1.Columns(3).HeaderText = ""
            dgv1.Columns(3).Width = 60
            dgv1.Columns(4).HeaderText = "Amount"
            dgv1.Columns(4).Width = 60
            ' Column 5 holds the numeric code that the loop below tests; it is hidden but still
            ' readable through Item.
            dgv1.Columns(5).Visible = False
            ' hide the amount(boolean) for ARDeposit and ARCredits
            For i = 0 To dgv1.RowCount - 1
                ' A value set to 0 here is shown as an empty cell by dgv1_CellFormatting, which
                ' blanks zeros in columns 1, 3 and 4.
                If dgv1.Item(5, i).Value = 3 Or dgv1.Item(5, i).Value = 5 Then dgv1.Item(3, i).Value = 0
            Next


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills ordGrid with the lines of pubPONumber in the columns chosen by clssLayout, and sets
    ''' InvSql, which ReadInvoiceData reuses for the SKU layouts 3 to 5 that it does not handle
    ''' itself.
    ''' </summary>
    Private Sub LoadOrder()
        ' The shared pubConnection prefix is joined to the database file name to form the SQLite
        ' connection string.
        Dim strPdb As String = pubConnection & "PO.db3"
        Try
            'Check product or sku to format the sql statement
            Select Case clssLayout
                Case 0 'Product
                    ' Without an alias SQLite names the computed column after its expression text,
                    ' which is why the column style below and SetInvoiceData look it up by the
                    ' full CAST expression.
                    InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered, CostPerItem, CAST((QuantityOrdered * CostPerItem) AS FLOAT) from PO WHERE PONumber=@PONumber Order by ProductCode"
                Case 1
                    InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered, CostPerItem from PO WHERE PONumber=@PONumber Order by ProductCode"
                Case 2
                    InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered from PO WHERE PONumber=@PONumber Order by ProductCode"
                Case 3 'SKU
                    InvSql = "Select SKU, Description, SalesUnit, QuantityOrdered, CostPerItem, CAST((QuantityOrdered * CostPerItem) AS FLOAT) from PO WHERE PONumber=@PONumber Order by SKU"
                Case 4
                    InvSql = "Select SKU, Description, SalesUnit, QuantityOrdered, CostPerItem from PO WHERE PONumber=@PONumber Order by SKU"
                Case 5
                    InvSql = "Select SKU, Description, SalesUnit, QuantityOrdered from PO WHERE PONumber=@PONumber Order by SKU"
            End Select
            Dim da As New SQLiteDataAdapter(InvSql, strPdb)
            da.SelectCommand.Parameters.AddWithValue("@PONumber", pubPONumber)
            Dim cb As New SQLiteCommandBuilder(da)
            Dim dt As New DataTable()
            ' Fill opens and closes its own connection, so no connection stays open after loading
            ' the grid.
            da.Fill(dt)

            If dt.Rows.Count = 0 Then
                MessageBox.Show("No Records were found for this PO.")
                Me.Close()
            End If
            ' Old styles are cleared first because each layout change rebuilds the grid with a
            ' different set of columns.
            ordGrid.TableStyles.Clear()
            Dim myTableStyle As New DataGridTableStyle()
            For Each dc As DataColumn In dt.Columns
                Dim colTextColumn As New DataGridTextBoxColumn()
                ' MappingName must equal the DataTable column name for the legacy DataGrid to bind
                ' the style to that column.
                colTextColumn.MappingName = dc.ColumnName
                ' use the column heading if it exists, otherwise use the column name
                colTextColumn.HeaderText = dc.Caption

                Dim NameCheck As String = dc.ColumnName.ToString
                If NameCheck = "ProductCode" Then
                    colTextColumn.HeaderText = "Product Code"
                    colTextColumn.Width = 120

                ElseIf NameCheck = "SKU" Then
                    colTextColumn.HeaderText = "SKU"
                    colTextColumn.Width = 120

                ElseIf NameCheck = "Description" Then
                    colTextColumn.HeaderText = "Description"
                    colTextColumn.Width = 160

                ElseIf NameCheck = "QuantityOrdered" Then
                    colTextColumn.HeaderText = "Quantity."
                    colTextColumn.Alignment = HorizontalAlignment.Right
                    colTextColumn.Width = 70

                ElseIf NameCheck = "SalesUnit" Then
                    colTextColumn.HeaderText = "Unit"
                    colTextColumn.Width = 40

                ElseIf NameCheck = "CostPerItem" Then
                    colTextColumn.HeaderText = "Price Per Item."
                    colTextColumn.Format = "0.00"
                    colTextColumn.Alignment = HorizontalAlignment.Right
                    colTextColumn.Width = 100
                ElseIf NameCheck = "CAST((QuantityOrdered * CostPerItem) AS FLOAT)" Then
                    colTextColumn.HeaderText = "Extended."
                    colTextColumn.Format = "0.00"
                    colTextColumn.Alignment = HorizontalAlignment.Right
                    colTextColumn.Width = 100
                End If
                myTableStyle.GridColumnStyles.Add(colTextColumn)
            Next
            ' The table style binds only when its MappingName equals the name of the table behind
            ' the DataView assigned below.
            myTableStyle.MappingName = dt.TableName
            ' Add the new DataGridTableStle instance to 
            ' the GridTableStyles collection of the DataGrid. 
            ordGrid.TableStyles.Add(myTableStyle)
            ordGrid.DataSource = dt.DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Reads the five address lines of the vendor in pubVendorCode into VendorLine, using its own
    ''' short-lived connection so the print reader and cnn are not touched.
    ''' </summary>
    Private Sub FindOrderData()
        Dim strSQL As String
        Dim strPdb As String
        Dim cdb1 As SQLiteCommand
        Dim cnn2 As SQLiteConnection
        Dim rdrVendor As SQLiteDataReader

        strSQL = "SELECT Line1, Line2, Line3, Line4, Line5 FROM Vendors WHERE VendorCode = @VendorCode"

        strPdb = pubConnection & "PO.db3"

        cnn2 = New SQLiteConnection(strPdb)
        cdb1 = New SQLiteCommand(strSQL, cnn2)
        ' The code is passed as a parameter, so its text is never spliced into the SQL.
        cdb1.Parameters.AddWithValue("@VendorCode", pubVendorCode)

        cnn2.Open()
        rdrVendor = cdb1.ExecuteReader()
        Try
            ' With no matching vendor, reading the fields throws and the Catch clears
            ' VendorLine, so the boxes come up blank; any other error is shown too. Finally still
            ' closes the reader and connection.
            rdrVendor.Read()
            VendorLine(0) = rdrVendor("Line1").ToString
            VendorLine(1) = rdrVendor("Line2").ToString
            VendorLine(2) = rdrVendor("Line3").ToString
            VendorLine(3) = rdrVendor("Line4").ToString
            VendorLine(4) = rdrVendor("Line5").ToString

        Catch ex As Exception
            ' Clearing sets every slot to Nothing, which shows as an empty text box when copied.
            Array.Clear(VendorLine, 0, VendorLine.Length)
            If rdrVendor.HasRows Then MessageBox.Show(ex.ToString())
        Finally
            rdrVendor.Close()
            cnn2.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the fixed heading texts that SetInvoiceHead draws; it runs on every page, so the
    ''' strings are the same on each.
    ''' </summary>
    Private Sub ReadInvoiceHead()
        InvTitle = "Purchase Order"
        InvSubTitle1 = "PO Number:"
        InvSubTitle2 = "Date:"
    End Sub
    ''' <summary>
    ''' Returns the order value, the sum of CostPerItem times QuantityOrdered over the rows of
    ''' pubPONumber, for the total label set at load.
    ''' </summary>
    Public Function GetAccountBalance(ByVal CustCode As String) As Decimal
        Dim dAccountBalance As Decimal = 0
        Dim strPdb As String = pubConnection & "PO.db3"
        Try
            'This calculates the total value of the PO for a given PO number
            Dim strSQL As String = "Select SUM(CostPerItem * QuantityOrdered) AS Balance FROM PO WHERE PONumber = @PONumber"

            Dim cnn1 As SQLiteConnection
            Dim cdb As SQLiteCommand
            Dim reader As SQLiteDataReader

            cnn1 = New SQLiteConnection(strPdb)
            cdb = New SQLiteCommand(strSQL, cnn1)
            cdb.Parameters.AddWithValue("@PONumber", pubPONumber)
            cnn1.Open()
            reader = cdb.ExecuteReader()
            Do While reader.Read
                ' The aggregate goes through NullToDecimal before being added, since SUM over no
                ' matching rows gives NULL.
                dAccountBalance = dAccountBalance + NullToDecimal(reader("Balance"))
            Loop
            reader.Close()
            cnn1.Close()
            Return dAccountBalance

        Catch ex As Exception
            MessageBox.Show(ex.ToString & " In Ralvatra Express sub GetAccountBalance")
            ' A failed query shows the error and yields 0, so the total label then reads zero
            ' rather than the load stopping.
            Return 0
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Opens the print reader for pubPONumber on the field connection cnn and leaves it on the
    ''' first row; PrintPage calls it on the first page and the data routines close it after the
    ''' last row.
    ''' </summary>
    Private Sub ReadInvoiceData()
        ' Read the invoice detail and fill the invoice with data.

        'Check product or sku to format the sql statement
        Select Case clssLayout
            Case 0 'Product
                InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered, CostPerItem, CAST((QuantityOrdered * CostPerItem) AS FLOAT) from PO WHERE PONumber=@PONumber Order by ProductCode"
            Case 1
                InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered, CostPerItem from PO WHERE PONumber=@PONumber Order by ProductCode"
            Case 2
                InvSql = "Select ProductCode, Description, SalesUnit, QuantityOrdered from PO WHERE PONumber=@PONumber Order by ProductCode"
        End Select
        ' Stored in strCon so DVGridview can open its own adapter on the same database.
        strCon = pubConnection & "PO.db3"
        cnn = New SQLiteConnection(strCon)

        Dim invCmd As SQLiteCommand = New SQLiteCommand(InvSql, cnn)
        invCmd.Parameters.AddWithValue("@PONumber", pubPONumber)
        cnn.Open()

        rdrInvoice = invCmd.ExecuteReader()
        ' The result of this first Read is not checked; SetInvoiceData tests HasRows to handle an
        ' order with no lines.
        rdrInvoice.Read()
        ' Only the command is disposed; the reader and cnn stay open because later PrintPage calls
        ' keep reading from them.
        invCmd.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the page heading: the title and PO number and date right-aligned, the company lines on
    ''' the left, the vendor block below, and a rule, leaving CurrentY just below that rule.
    ''' </summary>
    Private Sub SetInvoiceHead(ByVal g As Graphics)
        Dim MidPage As Integer
        Dim TitleWidth As Integer

        ReadInvoiceHead()

        CurrentY = topMargin
        ' The heading starts 60 units above the top margin so it sits in the top margin area and
        ' leaves more room for rows.
        CurrentX = leftMargin
        ''''''''''
        CurrentY = CurrentY - 60
        ''''''''''
        ' Calculate the font heights to be used in printing.
        InvTitleHeight = InvTitleFont.GetHeight(g)
        InvSubTitleHeight = InvSubTitleFont.GetHeight(g)

        ' TitleWidth adds 40 so the title ends 40 units inside the right margin; with left 100,
        ' width 650 and a title 220 wide, MidPage is 100 + 650 − 260 = 490, the sub-titles start
        ' at 530 and their values at 540.
        TitleWidth = CInt(g.MeasureString(InvTitle, InvTitleFont).Width) + 40
        MidPage = (CurrentX + (InvoiceWidth - TitleWidth))
        Dim MidPage300 As Integer = (CurrentX + (InvoiceWidth - TitleWidth)) + 40
        Dim MidPage310 As Integer = (CurrentX + (InvoiceWidth - TitleWidth)) + 50

        g.DrawString(InvTitle, InvTitleFont, BlackBrush, MidPage, CurrentY)

        CurrentY = CurrentY + InvTitleHeight

        ' The right-hand column and the company block share one starting line, so the position is
        ' saved and restored below.
        Dim tempY As Integer = CurrentY
        'Print the Invoice Number and Date
        g.DrawString(InvSubTitle1, InvSubTitleFont, BlackBrush, MidPage300, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox11.Text, InvoiceFont, BlackBrush, MidPage310, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(InvSubTitle2, InvSubTitleFont, BlackBrush, MidPage300, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox17.Text, InvoiceFont, BlackBrush, MidPage310, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(InvSubTitle3, InvSubTitleFont, BlackBrush, MidPage300, CurrentY)

        ' Back to the line just under the title, so TextBox1 prints level with "PO Number:".
        CurrentY = tempY
        g.DrawString(TextBox1.Text, InvSubTitleFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        ' Every line steps by the sub-title height even for the smaller detail font, which keeps
        ' both columns on the same spacing.
        g.DrawString(TextBox2.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(TextBox3.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(TextBox4.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(TextBox5.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(TextBox6.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)

        ' TextBox7 to TextBox10 add a line only when not empty, so blank default lines leave no
        ' gaps.
        If TextBox7.Text <> "" Then
            CurrentY = CurrentY + InvSubTitleHeight
            g.DrawString(TextBox7.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        End If
        If TextBox8.Text <> "" Then
            CurrentY = CurrentY + InvSubTitleHeight
            g.DrawString(TextBox8.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        End If
        If TextBox9.Text <> "" Then
            CurrentY = CurrentY + InvSubTitleHeight
            g.DrawString(TextBox9.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        End If
        If TextBox10.Text <> "" Then
            CurrentY = CurrentY + InvSubTitleHeight
            g.DrawString(TextBox10.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        End If

        ' Two line steps leave one blank line between the company block and the vendor block.
        CurrentY = CurrentY + InvSubTitleHeight + InvSubTitleHeight

        'Print VENDOR 
        g.DrawString(TextBox12.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        ' TextBox12 and TextBox13 always take a line; the three lines after them are skipped when
        ' empty.
        CurrentY = CurrentY + InvSubTitleHeight

        g.DrawString(TextBox13.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight

        ' Print the remaining address lines that are not empty.
        If TextBox14.Text <> "" Then g.DrawString(TextBox14.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY) : CurrentY = CurrentY + InvSubTitleHeight
        If TextBox15.Text <> "" Then g.DrawString(TextBox15.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY) : CurrentY = CurrentY + InvSubTitleHeight
        If TextBox16.Text <> "" Then g.DrawString(TextBox16.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY) : CurrentY = CurrentY + InvSubTitleHeight

        'Draw the First Line.
        CurrentY = CurrentY + (InvSubTitleHeight + 8)

        ' Create the line at the bottom of the heading.
        g.DrawLine(Pens.Black, leftMargin, CurrentY, rightMargin, CurrentY)

    End Sub

    ''' <summary>
    ''' Draws a statement-style page of up to 35 lines from a reader that must offer
    ''' TransactionNumber, TransactionDate, AccountCode, Reference, Quantity, ItemAmount and Amount,
    ''' grouping rows by transaction number.
    ''' </summary>
    Private Sub SetInvoiceData2(ByVal g As Graphics, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim LineCount As Integer
        Dim RowCount As Integer = 0
        Dim LeftPosition As Integer
        Dim RightPosition As Integer
        Dim PageString As String
        Dim PageWidth As Integer
        Dim PageHeight As Integer
        Dim InvoiceAmount As Decimal = 0.0
        Dim NetAmount As Decimal = 0.0
        Dim LastRecord As Boolean = False
        Dim leftPos As Integer
        Dim qPos As Integer
        Dim uPos As Integer
        Dim AcNo As Integer
        Dim Reference As String
        Dim CustomerName As String = ""
        RightPosition = rightMargin - 1
        leftPos = 0
        Dim Quantity As Decimal = 0
        LineCount = 0
        InvoiceFontHeight = InvoiceFont.GetHeight(g)

        ' Print each line from the result set to the statement.
        ' write the transaction number, then transaction date and then reference
        ' Print the Column Headings.

        LeftPosition = leftMargin
        ''''''''''''''''
        CurrentY = CurrentY + 8
        ''''''''''''''''
        g.DrawString("Date", InvoiceFontUnderline, BlueBrush, LeftPosition, CurrentY)

        ' Header positions are chained from the measured widths, so the Trns No. column starts 55
        ' units after the end of "Date" and Reference 15 units after "Trns No.".
        Dim secondLeftPos As Integer = LeftPosition + CInt(g.MeasureString("Date", InvoiceFontUnderline).Width) + 55
        g.DrawString("Trns No.", InvoiceFontUnderline, BlueBrush, secondLeftPos, CurrentY)

        Dim ThirdLeftPos As Integer = secondLeftPos + CInt(g.MeasureString("Trns No.", InvoiceFontUnderline).Width) + 15
        g.DrawString("Reference", InvoiceFontUnderline, BlueBrush, ThirdLeftPos, CurrentY)

        ' "Amount" ends exactly at RightPosition, matching the right-aligned amounts drawn below
        ' it.
        Dim ThirdRightPos As Integer = RightPosition - CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width)
        '
        g.DrawString("Amount", InvoiceFontUnderline, BlueBrush, ThirdRightPos, CurrentY)
        AmountPosition = ThirdRightPos + CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width) + 4
        '------------------------------------------------------------------------------------------
        CurrentY = CurrentY + InvoiceFontHeight + 8

        ' 35 lines per page

        While (LineCount + RowCount) < 35
            ' Each pass draws the reader's current row and then advances; the 35-line budget
            ' counts drawn rows plus the blank separator lines.
            CustomerName = rdrInvoice("TransactionNumber").ToString()
            ' A transaction number of 0 is shown as a blank.
            If CustomerName = "0" Then CustomerName = " "

            ' A change of transaction number after the first row inserts one blank line and
            ' charges it to the 35-line budget through RowCount.
            If (HoldTrnsNo <> CustomerName) And (HoldTrnsNo <> "") Then
                CurrentY = CurrentY + InvoiceFontHeight
                RowCount = RowCount + 1   'increment record counter
            End If
            HoldTrnsNo = CustomerName
            ' Numbers longer than 20 characters are cut to their first 20.
            If CustomerName.Length > 20 Then
                CustomerName = CustomerName.Remove(20, CustomerName.Length - 20)
            End If


            g.DrawString(CustomerName, InvoiceFont, BlackBrush, secondLeftPos, CurrentY)

            CustomerName = rdrInvoice("TransactionDate").ToString()
            g.DrawString(CustomerName, InvoiceFont, BlackBrush, LeftPosition, CurrentY)

            AcNo = rdrInvoice("AccountCode")

            Reference = rdrInvoice("Reference").ToString()
            ' Codes below 3 are indented three spaces under their transaction, and a quantity
            ' above 1 is appended, e.g. "Widget  (Qty=3)".
            If AcNo < 3 Then Reference = "   " & Reference
            Quantity = rdrInvoice("Quantity")
            If Quantity > 1 Then
                Reference = Reference & "  " & "(Qty=" & Quantity.ToString & ")"
            End If
            g.DrawString(Reference, InvoiceFont, BlackBrush, ThirdLeftPos, CurrentY)

            NetAmount = System.Convert.ToDecimal(rdrInvoice("ItemAmount"))

            ' Codes below 3 print ItemAmount in a column ending 100 units left of the right edge;
            ' codes of 3 or more print nothing there and show Amount at the right edge instead.
            If AcNo > 2 Then
                PageString = ""
            Else
                PageString = String.Format("{0:0.00}", NetAmount)
            End If

            PageWidth = g.MeasureString(PageString, InvoiceFont).Width
            g.DrawString(PageString, InvoiceFont, BlackBrush, RightPosition - PageWidth - 100, CurrentY)


            ' Print all of the detail line items
            InvoiceAmount = System.Convert.ToDecimal(rdrInvoice("Amount"))


            If AcNo < 3 Then
                PageString = ""
            Else
                PageString = String.Format("{0:0.00}", InvoiceAmount)
            End If
            PageWidth = g.MeasureString(PageString, InvoiceFont).Width
            g.DrawString(PageString, InvoiceFont, BlackBrush, RightPosition - PageWidth, CurrentY)
            CurrentY = CurrentY + InvoiceFontHeight
            ' Get the next record and check for the end of the invoice.
            ' If EOF is true the set ReadInvoce to false so another invoice will be read.
            If Not (rdrInvoice.Read()) Then
                LastRecord = True
                Exit While
            End If

            ' LineCount grows only when another row exists, so the budget check below sees the
            ' count of rows that followed on this page.
            LineCount = LineCount + 1
        End While

        PageNo = PageNo + 1


        PageString = "Page " & PageNo.ToString()
        PageHeight = bottomMargin - InvoiceFontHeight
        PageWidth = g.MeasureString(PageString, InvoiceFont).Width
        ' Centers the footer between the margins: with left 100, width 650 and text 50 wide it
        ' starts at 100 + 300 = 400.
        LeftPosition = CInt(CurrentX + (InvoiceWidth - PageWidth) / 2)
        g.DrawString(PageString, InvoiceFont, BlackBrush, LeftPosition, PageHeight)
        ' Send a new Page



        If LineCount + RowCount < 35 Then
            ' Another page is requested only when the 35-line budget was used up; ending on the
            ' last row leaves the sum below 35.
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        ' After the final row the reader and connection are released, ReadInvoice is cleared so a
        ' later print starts over, and the total goes on this last page.
        If LastRecord Then
            rdrInvoice.Close()
            cnn.Close()
            ReadInvoice = False
            SetInvoiceTotal(g)
            PageNo = 0
        End If
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Draws up to 25 order rows per page in the columns chosen by clssLayout, continuing from the
    ''' reader's current row, and adds the total on the page holding the last row.
    ''' </summary>
    Private Sub SetInvoiceData(ByVal g As Graphics, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim LineCount As Integer
        ' RowCount is the rows-per-page limit of this layout.
        Dim RowCount As Integer = 25
        Dim LeftPosition As Integer
        Dim RightPosition As Integer
        Dim PageString As String
        Dim PageWidth As Integer
        Dim PageHeight As Integer
        Dim InvoiceAmount As Decimal = 0.0
        ' Starting from Not HasRows means an order with no lines prints the headings, the footer
        ' and the total section without touching row data.
        Dim LastRecord As Boolean = Not rdrInvoice.HasRows
        Dim ProductCode As String = ""
        RightPosition = rightMargin - 1
        ' top line _________________
        ' Set Column Header Locations
        ' Product Code(Col 1), Description(Col2), SalesUniit(col3), Quantity(col4),Cost(col5),Extended(col6)
        ' Print each line from the result set to the invoice.
        Dim leftPos As Integer
        Dim qPos As Integer
        Dim uPos As Integer
        ' Print the Column Headings.
        InvoiceFontHeight = InvoiceFont.GetHeight(g)
        leftPos = 0
        LeftPosition = leftMargin
        ''''''''''''''''
        CurrentY = CurrentY + 8
        ''''''''''''''''
        If clssLayout < 3 Then
            ' The first column is headed by the key the query sorts on: Product Code for layouts 0
            ' to 2, SKU for 3 to 5.
            g.DrawString("Product Code", InvoiceFontUnderline, BlueBrush, LeftPosition, CurrentY)
        Else
            g.DrawString("SKU", InvoiceFontUnderline, BlueBrush, LeftPosition, CurrentY)
        End If
        ' Columns sit at fixed offsets from the left margin: Description at 180, Unit at 380
        ' (values at 390), Quantity at 430 (values at 455), Price at 510 (values at 515).
        leftPos = leftMargin + 180
        ''''''''''''''''


        g.DrawString("Description", InvoiceFontUnderline, BlueBrush, leftPos, CurrentY)
        ''''''''''''''''
        uPos = leftMargin + 380
        '------------------------------------------------------------
        g.DrawString("Unit", InvoiceFontUnderline, BlueBrush, uPos, CurrentY)
        '------------------------------------------------------------
        uPos = uPos + 10
        qPos = leftMargin + 430

        '------------------------------------------------------------
        g.DrawString("Quantity", InvoiceFontUnderline, BlueBrush, qPos, CurrentY)
        '------------------------------------------------------------
        qPos = qPos + 25
        Dim cPos As Integer = 0
        ' Price appears only in layouts 0, 1, 3 and 4, whose queries return CostPerItem.
        If clssLayout = 0 Or clssLayout = 1 Or clssLayout = 3 Or clssLayout = 4 Then
            cPos = (leftMargin + 510)
            '------------------------------------------------------------
            g.DrawString("Price", InvoiceFontUnderline, BlueBrush, cPos, CurrentY)
            '------------------------------------------------------------
            cPos = cPos + 5
        End If
        Dim aPos As Integer
        If clssLayout = 0 Or clssLayout = 3 Then
            ' "Extended" starts 67 units left of the right edge, and the extended values below are
            ' right-aligned to that edge.
            aPos = (RightPosition - 67)
            '------------------------------------------------------------
            g.DrawString("Extended", InvoiceFontUnderline, BlueBrush, aPos, CurrentY)
            '------------------------------------------------------------
        End If
        CurrentY = CurrentY + InvoiceFontHeight + 8

        ' 25 lines per page

        While (LineCount < RowCount) And Not LastRecord
            ' Each pass draws the current row and then advances; the row fields must match the
            ' columns of the query chosen for clssLayout.
            If clssLayout < 3 Then
                ProductCode = rdrInvoice("ProductCode").ToString()
            Else
                ProductCode = rdrInvoice("SKU").ToString()
            End If
            '-----------------
            g.DrawString(ProductCode, InvoiceFont, BlackBrush, LeftPosition, CurrentY)

            ProductCode = rdrInvoice("Description").ToString()
            ''''''''''''''''''''''''''''''''''
            g.DrawString(ProductCode, InvoiceFont, BlackBrush, leftPos, CurrentY)

            ''''''''''''''''''''''''''''''''''
            ProductCode = rdrInvoice("SalesUnit").ToString()
            g.DrawString(ProductCode, InvoiceFont, BlackBrush, uPos, CurrentY)

            ' SubTotal is reused as scratch for quantity, price and extended amount in turn, each
            ' formatted with two decimals.
            SubTotal = System.Convert.ToDecimal(rdrInvoice("QuantityOrdered"))
            ProductCode = String.Format("{0:0.00}", SubTotal)
            g.DrawString(ProductCode, InvoiceFont, BlackBrush, qPos, CurrentY)
            If clssLayout = 0 Or clssLayout = 1 Or clssLayout = 3 Or clssLayout = 4 Then
                SubTotal = System.Convert.ToDecimal(rdrInvoice("CostPerItem"))
                ProductCode = String.Format("{0:0.00}", SubTotal)
                g.DrawString(ProductCode, InvoiceFont, BlackBrush, cPos, CurrentY)
            End If
            If clssLayout = 0 Or clssLayout = 3 Then
                ' Looked up by the expression text, the name SQLite gives the unaliased computed
                ' column.
                SubTotal = System.Convert.ToDecimal(rdrInvoice("CAST((QuantityOrdered * CostPerItem) AS FLOAT)"))
                ProductCode = String.Format("{0:0.00}", SubTotal)
                PageWidth = (g.MeasureString(ProductCode, InvoiceFont).Width)
                g.DrawString(ProductCode, InvoiceFont, BlackBrush, RightPosition - PageWidth, CurrentY)
            End If

            CurrentY = CurrentY + InvoiceFontHeight

            ' Get the next record and check for the end of the invoice.
            ' If EOF is true the set ReadInvoce to false so another invoice will be read.
            If Not (rdrInvoice.Read()) Then
                ' Leaving here keeps LineCount unchanged, so with exactly 25 rows the final count
                ' is 24 and no further page is requested.
                LastRecord = True
                Exit While
            End If

            ' Counts rows that were followed by another row; reaching 25 means row 26 is waiting
            ' on the reader for the next page.
            LineCount = LineCount + 1
        End While

        PageNo = PageNo + 1

        PageString = "Page " & PageNo.ToString()
        PageHeight = bottomMargin - InvoiceFontHeight
        PageWidth = g.MeasureString(PageString, InvoiceFont).Width
        ' Centers "Page n" between the margins, one line above the bottom margin.
        LeftPosition = CInt(CurrentX + (InvoiceWidth - PageWidth) / 2)
        g.DrawString(PageString, InvoiceFont, BlackBrush, LeftPosition, PageHeight)
        ' Send a new Page

        If LineCount < 25 Then
            ' Fewer than 25 counted rows means the reader ran out on this page; 26 rows give a
            ' full first page and a second page with one row.
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        ' On the last row the reader and connection are closed, ReadInvoice is cleared so the next
        ' job reopens them, and the total is drawn under the rows.
        If LastRecord Then
            rdrInvoice.Close()
            cnn.Close()
            ReadInvoice = False
            SetInvoiceTotal(g)
            PageNo = 0
        End If
    End Sub

    ''' <summary>
    ''' Draws a closing rule under the rows and, for the extended layouts 0 and 3 only, the purchase
    ''' order total right-aligned at the right edge.
    ''' </summary>
    Private Sub SetInvoiceTotal(ByVal g As Graphics)
        ' Draw the ending line.
        CurrentY = CurrentY + 8
        g.DrawLine(Pens.Black, leftMargin, CurrentY, rightMargin, CurrentY)

        Dim RightPosition As Integer = rightMargin - 1
        Dim lastworkingline As Integer
        Dim PageString As String
        Dim leftposition As Integer
        ' Set the Final Amount Column
        If clssLayout = 0 Or clssLayout = 3 Then

            ' Print the text "Purchase Order Total"
            InvoiceTotal = lblInvoiceTotal.Text
            ' The total comes from lblInvoiceTotal, set at load by GetAccountBalance, not from the
            ' printed rows; the label text ends 120 units left of the right edge, leaving room for
            ' the amount.
            leftposition = RightPosition - (CInt(g.MeasureString("Purchase Order Total", InvoiceFont).Width) + 120)
            CurrentY = CurrentY + InvoiceFontHeight
            g.DrawString("Purchase Order Total", InvoiceFont, RedBrush, leftposition, CurrentY)



            ' Print the Amount in the AmountPosition column.
            PageString = String.Format("{0:0.00}", InvoiceTotal)
            ' The amount is right-aligned to the same edge as the extended values above it.
            lastworkingline = RightPosition - CInt(g.MeasureString(PageString, InvoiceFont).Width)
            g.DrawString(PageString, InvoiceFont, BlackBrush, lastworkingline, CurrentY)

        End If
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms the print dialog with OK.
    ''' </summary>
    Private Sub DisplayDialog()
        Dim result As DialogResult

        Try
            prnDialog.Document = prnDocument
            result = prnDialog.ShowDialog()
            If result = DialogResult.OK Then
                prnDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The preview renders pages by running the same PrintPage handler.
    ''' </summary>
    Private Sub DisplayInvoice()
        prnPreview.Document = prnDocument
        Try
            prnPreview.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight to the default printer without a dialog.
    ''' </summary>
    Private Sub PrintReport()
        Try
            ' Mono's preview leaves its preview controller on the document, so printing resets it.
            prnDocument.PrintController = New StandardPrintController()
            prnDocument.Print()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets each step run even when a reader, command or connection was never
    ''' created or is already closed.
    ''' </summary>
    Private Sub zAR2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        rdrInvoice.Close()
        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub

    ''' <summary>
    ''' Fonts are created here before anything prints, because the page routines use InvoiceFont and
    ''' InvoiceFontUnderline without checking them.
    ''' </summary>
    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set up fonts
        InvoiceFont = New Font("Arial", 10, FontStyle.Regular)
        InvoiceFontUnderline = New Font("Arial", 10, FontStyle.Underline)

        ' ordGrid is the grid filled by LoadOrder; dgv1 is the grid used by DVGridview.
        ordGrid.Visible = True
        dgv1.Visible = False
        ordGrid.CaptionText = "Consolidated Statement"
        LoadOrder()

        Try
            ' The total is formatted with the shared pubDollarSign format and later read back as a
            ' number by SetInvoiceTotal.
            lblInvoiceTotal.Text = Format(GetAccountBalance(pubPONumber), pubDollarSign)
            TextBox12.Text = CustomerCompany
            TextBox13.Text = Trim(CustomerFname & " " & CustomerLName)
            TextBox14.Text = CustomerAddress
            ' With all parts empty this gives "," after trimming, which the next check clears.
            TextBox15.Text = Trim(CustomerCity & ", " & CustomerState & "  " & CustomerZip)
            TextBox16.Text = ""
            If TextBox15.Text = "," Then TextBox15.Text = ""
            ' Empty lines are shifted upward so the vendor block prints without gaps; with no
            ' company, name in 13 and address in 14, the name moves to 12 and the address to 13.
            If TextBox12.Text = "" Then
                TextBox12.Text = TextBox13.Text
                TextBox13.Text = TextBox14.Text
                TextBox14.Text = TextBox15.Text
                TextBox15.Text = ""
            End If
            If TextBox13.Text = "" Then
                TextBox13.Text = TextBox14.Text
                TextBox14.Text = TextBox15.Text
                TextBox15.Text = ""
            End If
            If TextBox14.Text = "" Then
                TextBox14.Text = TextBox15.Text
                TextBox15.Text = ""
            End If

            TextBox1.Text = pubStatementDefaults(0)
            TextBox2.Text = pubStatementDefaults(1)
            TextBox3.Text = pubStatementDefaults(2)
            TextBox4.Text = pubStatementDefaults(3)
            TextBox5.Text = pubStatementDefaults(4)
            TextBox6.Text = pubStatementDefaults(5)
            TextBox7.Text = pubStatementDefaults(6)
            TextBox8.Text = pubStatementDefaults(7)
            TextBox9.Text = pubStatementDefaults(8)
            TextBox10.Text = pubStatementDefaults(9)
            TextBox11.Text = pubPONumber
            ' TextBox11 and TextBox17 feed the PO number and date that SetInvoiceHead prints under
            ' the title.
            TextBox17.Text = Format(Today, "MMMM dd, yyyy")

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    Private Sub prnDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Mono prints text in points but lines in 1/100 inch, on one Graphics for all pages: set
        ' points scaled by 0.72 so both land where Windows puts them (the text prints 0.72 the size).
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not prnDocument.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
        End If
        ' Start the statement Entry here
        leftMargin = CInt(e.MarginBounds.Left)
        ' Margins are read on every page, so a change in the print dialog applies to the whole
        ' job.
        rightMargin = CInt(e.MarginBounds.Right)
        topMargin = CInt(e.MarginBounds.Top)
        bottomMargin = CInt(e.MarginBounds.Bottom)
        InvoiceWidth = CInt(e.MarginBounds.Width)
        InvoiceHeight = CInt(e.MarginBounds.Height)

        ' Print the statement Head here.
        SetInvoiceHead(e.Graphics)
        ' On the first page of a job any leftover reader and connection are closed and a fresh
        ' reader is opened, so each print or preview starts from the first row with page 1.
        If Not (ReadInvoice) Then
            If rdrInvoice IsNot Nothing Then rdrInvoice.Close()
            If cnn IsNot Nothing Then cnn.Close()
            PageNo = 0
            ReadInvoiceData()
        End If
        ' Set before drawing so later pages of this job continue from the open reader; the data
        ' routines clear it after the last row.
        ReadInvoice = True
        ' StatementType 0 selects the purchase order layout; any other value selects the statement
        ' layout.
        If StatementType = 0 Then
            SetInvoiceData(e.Graphics, e)
        Else
            SetInvoiceData2(e.Graphics, e)
        End If
    End Sub


    ''' <summary>
    ''' Clearing ReadInvoice makes the first preview page reopen the data from the first row.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ReadInvoice = False
        DisplayInvoice()
    End Sub

    ''' <summary>
    ''' Clearing ReadInvoice makes the first printed page reopen the data from the first row.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReadInvoice = False
        PrintReport()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub ordGrid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ordGrid.Validating

    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Zero values in columns 1, 3 and 4 are shown as empty cells; the stored value is not changed.
    ''' </summary>
    Private Sub dgv1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv1.CellFormatting
        'This removes a 0 value in a cell
        If e.ColumnIndex = 1 Or e.ColumnIndex = 4 Or e.ColumnIndex = 3 Then
            ' Only a value whose text is exactly "0" is blanked; a formatted "0.00" keeps showing.
            If e.Value.ToString = "0" Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick a vendor and fills the vendor block with that vendor's address lines.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SelectVendor.ShowDialog()
        SelectVendor.Dispose()
        ' An empty pubVendorCode after the dialog leaves the current vendor lines in place.
        If pubVendorCode = "" Then
            Exit Sub
        End If
        FindOrderData()

        TextBox12.Text = VendorLine(0)
        TextBox13.Text = VendorLine(1)
        TextBox14.Text = VendorLine(2)
        TextBox15.Text = VendorLine(3)
        TextBox16.Text = VendorLine(4)


    End Sub

    ''' <summary>
    ''' Lets the user choose a column layout and reloads the grid with it; the next print uses the
    ''' new layout.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The current layout is passed in through PassBackFromFormByte so the dialog can start
        ' from it.
        PassBackFromFormByte = clssLayout
        Templates.ShowDialog()
        Templates.Dispose()
        ' A returned 12 means no layout was chosen, so clssLayout and the grid stay as they are.
        If PassBackFromFormByte = 12 Then
            Exit Sub
        Else
            clssLayout = PassBackFromFormByte
            LoadOrder()
        End If
    End Sub

End Class
