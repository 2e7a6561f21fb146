' Shows a customer's account entries from the CustomerAccounts table of Inventory.db3 and prints
' or previews them as a statement. On load the form picks one of two views: a consolidated view
' (StatementType 0, old-style DataGrid, only rows with AccountCode above 2) or a detailed view
' (DataGridView with item lines). It then fills the address boxes from Customers and puts the
' balance in lblInvoiceTotal. Printing runs through one PrintDocument whose PrintPage handler
' draws the header on every page, then continues rows from the open reader rdrInvoice; CurrentY,
' PageNo, HoldTrnsNo and ReadInvoice carry state from page to page. Setting ReadInvoice to False
' before a preview or print makes the first page reopen the query at its first row, and the page
' holding the last row closes the reader and draws the amount due.
Imports System.Data.SQLite

Public Class zAR2
    Private prnDialog As PrintDialog
    Private prnPreview As PrintPreviewDialog
    Private prnDocument As Printing.PrintDocument

    Dim InvTitle As String
    Dim InvSubTitle1 As String
    Dim InvSubTitle2 As String
    Dim InvSubTitle3 As String
    Dim InvImage As String
    ''' <summary>
    ''' cnn and rdrInvoice are opened by ReadInvoiceData and stay open across PrintPage calls, so
    ''' each page resumes at the reader's current row; the last page, a restarted run or FormClosing
    ''' closes them.
    ''' </summary>
    Dim cnn As SQLiteConnection
    Dim cmd As SQLiteCommand
    Dim rdrInvoice As SQLiteDataReader
    Dim strCon As String
    Dim InvSql As String
    ''' <summary>
    ''' CurrentY is the running vertical pen position: SetInvoiceHead leaves it below the header
    ''' rule, the row methods advance it, and SetInvoiceTotal draws below wherever it ends.
    ''' </summary>
    Dim CurrentY As Integer
    Dim CurrentX As Integer
    Dim leftMargin As Integer
    Dim rightMargin As Integer
    Dim topMargin As Integer
    Dim bottomMargin As Integer
    Dim InvoiceWidth As Integer
    Dim InvoiceHeight As Integer
    Dim CustomerLName As String
    Dim CustomerCity As String
    Dim CustomerFname As String
    Dim CustomerState As String
    Dim CustomerZip As String
    Dim CustomerCompany As String
    Dim CustomerAddress As String
    Dim SubTotal As Decimal
    Dim InvoiceTotal As Decimal
    ''' <summary>
    ''' False means the next page printed is the first of a run and must reopen the query; PrintPage
    ''' sets it True and the page with the last row sets it back to False.
    ''' </summary>
    Dim ReadInvoice As Boolean
    Dim AmountPosition As Integer
    ''' <summary>
    ''' Footer page counter; it is reset to 0 when the last row is printed and when a run restarts.
    ''' </summary>
    Dim PageNo As Integer = 0
    ''' <summary>
    ''' 0 selects the consolidated statement and 1 the detailed one with item lines; 2 is only a
    ''' request from DVGridview that ReadInvoiceData turns into 1.
    ''' </summary>
    Dim StatementType = 0
    ''' <summary>
    ''' Transaction number of the last detailed row drawn. It persists across pages, so a blank gap
    ''' line can separate transactions even at the top of a page. Empty means no row has been drawn
    ''' yet in this run.
    ''' </summary>
    Dim HoldTrnsNo As String = ""

    ''' <summary>
    ''' Number formats set on load from sys(140): three decimals when it is 3, otherwise two. The
    ''' first is for the DataGridView, the second for the DataGrid columns, and the third is a
    ''' String.Format pattern used when printing.
    ''' </summary>
    Dim clssdecimal1 As String
    Dim clssdecimal2 As String
    Dim clssdecimal3 As String

    Dim InvTitleFont As Font = New Font("Times New Roman", 24, FontStyle.Bold)
    Dim InvTitleHeight As Integer
    Dim InvSubTitleFont As Font = New Font("Arial", 12, FontStyle.Bold)
    Dim InvSubTitleHeight As Integer
    Dim InvoiceFont As Font
    Dim InvoiceFontUnderline As Font
    Dim InvoiceFontHeight As Integer

    Dim BlueBrush As SolidBrush = New SolidBrush(Color.Blue)
    Dim RedBrush As SolidBrush = New SolidBrush(Color.Red)
    Dim BlackBrush As SolidBrush = New SolidBrush(Color.Black)
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Preview and print share one PrintDocument, so both run through prnDocument_PrintPage and
        ' the same page state.
        prnDialog = New PrintDialog
        prnPreview = New PrintPreviewDialog
        prnDocument = New Printing.PrintDocument
        AddHandler prnDocument.PrintPage, AddressOf prnDocument_PrintPage
        ' Mono's preview print button (Tag 0 on its ToolBar) only writes to the console, so there it
        ' prints as the form's own Print does.
        For Each bar As ToolBar In prnPreview.Controls.OfType(Of ToolBar)()
            AddHandler bar.ButtonClick, Sub(s, a) If Equals(a.Button.Tag, 0) Then btnPrint_Click(s, a)
        Next

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Fills dgv1 for the detailed view. Setting StatementType to 2 makes ReadInvoiceData choose
    ''' the query whose sixth column is AccountCode and then switch StatementType to 1, so later
    ''' printing gets the query with Quantity. Only InvSql is wanted from that call here; the
    ''' adapter runs the query again on its own connection.
    ''' </summary>
    Private Sub DVGridview()

        StatementType = 2
        ReadInvoiceData()
        Dim I As Integer = 0
        Dim ItemAmount1 As Decimal = 0.0
        Dim dsAllOrders As New DataSet
        Try
            Dim da As New SQLiteDataAdapter(InvSql, strCon)
            da.SelectCommand.Parameters.AddWithValue("@CustomerCode", pubInvoiceOrder)
            da.Fill(dsAllOrders)
            ' This closes the reader and the connection that ReadInvoiceData opened (an open reader
            ' keeps Inventory.db3 locked). The adapter above opens and closes its own connection
            ' from strCon.
            rdrInvoice.Close()
            cnn.Close()
            dgv1.DataSource = Nothing
            dgv1.DataSource = dsAllOrders.Tables(0)

            For I = 0 To dgv1.RowCount - 1
                Dim row As DataGridViewRow = dgv1.Rows(I)
                ' Under Mono a 15-pixel row hides its text, so there the rows keep their own height.
                If Type.GetType("Mono.Runtime") Is Nothing Then row.Height = 15
            Next

            ' Column 3 is ItemAmount and column 4 is Amount; both are right-aligned numbers in the
            ' chosen decimal format.
            dgv1.Columns(3).DefaultCellStyle.Format = clssdecimal1
            dgv1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgv1.Columns(4).DefaultCellStyle.Format = clssdecimal1
            dgv1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgv1.Columns(0).HeaderText = "Date"
            dgv1.Columns(0).Width = 70
            dgv1.Columns(1).HeaderText = "Trns No."
            dgv1.Columns(1).Width = 60
            dgv1.Columns(2).HeaderText = "Reference"
            dgv1.Columns(2).Width = 183 - SystemInformation.VerticalScrollBarWidth
            dgv1.Columns(3).HeaderText = ""
            dgv1.Columns(3).Width = 60
            dgv1.Columns(4).HeaderText = "Amount"
            dgv1.Columns(4).Width = 60
            ' Column 5 holds AccountCode; it stays hidden but drives the loop below.
            dgv1.Columns(5).Visible = False
            ' Rows with AccountCode 3 or 5 get their item amount set to 0, which
            ' dgv1_CellFormatting then shows as blank, so those rows show only the Amount column.
            For I = 0 To dgv1.RowCount - 1
                If dgv1.Item(5, I).Value = 3 Or dgv1.Item(5, I).Value = 5 Then
                    dgv1.Item(3, I).Value = 0
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
  
    ''' <summary>
    ''' Builds the consolidated grid. It is only called while StatementType is 0, so the query takes
    ''' rows with AccountCode above 2 and one Amount column of Charge minus Payment. A
    ''' DataGridTableStyle mapped to the table's name sets each column's header, width and format.
    ''' </summary>
    Private Sub LoadOrder()
        strCon = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        Try

            If StatementType = 0 Then
                InvSql = "Select TransactionDate,TransactionNumber, Reference, Cast((Charge-Payment) AS Float) AS Amount FROM CustomerAccounts WHERE CustomerCode=@CustomerCode AND AccountCode>2"
            Else
                InvSql = "Select TransactionDate,TransactionNumber, Reference, Cast((ItemCharge-ItemPayment) AS Float) AS ItemAmount, Cast((Charge-Payment) AS Float) AS Amount FROM CustomerAccounts WHERE CustomerCode=@CustomerCode ORDER BY TransactionDate, TransactionNumber, AccountCode"

            End If

            Dim da As New SQLiteDataAdapter(InvSql, strCon)
            da.SelectCommand.Parameters.AddWithValue("@CustomerCode", pubInvoiceOrder)
            Dim cb As New SQLiteCommandBuilder(da)

            Dim dt As New DataTable
            da.Fill(dt)

            ' Me.Close does not return early: the styles below are still built on the empty table.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("No Records were found for this Customer.")
                Me.Close()
            End If

            ordGrid.TableStyles.Clear()
            Dim ts As New DataGridTableStyle

            For Each dc As DataColumn In dt.Columns
                Dim tcs As New DataGridTextBoxColumn
                tcs.MappingName = dc.ColumnName
                tcs.HeaderText = dc.Caption

                Select Case dc.ColumnName.ToString
                    Case "TransactionDate"
                        tcs.HeaderText = "Date"
                        tcs.Width = 80
                    Case "TransactionNumber"
                        tcs.HeaderText = "Transaction #"
                        tcs.Width = 80
                        ' The third format section applies to zero, so a transaction number of 0
                        ' shows as empty, matching the blank used when printing.
                        tcs.Format = "#;;#"
                    Case "Amount"
                        tcs.HeaderText = "Amount|"
                        tcs.Format = clssdecimal2
                        tcs.Alignment = HorizontalAlignment.Right
                        tcs.Width = 80
                    Case "Reference"
                        tcs.HeaderText = "Reference"
                        tcs.Width = 160
                    Case "Quantity"
                        tcs.HeaderText = "Quantity"
                        tcs.Alignment = HorizontalAlignment.Right
                        tcs.Width = 50
                    Case "Payment"
                        tcs.HeaderText = "Payment"
                        tcs.Format = clssdecimal2
                        tcs.Alignment = HorizontalAlignment.Right
                        tcs.Width = 90
                End Select

                ts.GridColumnStyles.Add(tcs)
            Next

            ts.MappingName = dt.TableName
            ordGrid.TableStyles.Add(ts)
            ordGrid.DataSource = dt.DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the first Customers row for pubInvoiceOrder into the Customer fields, which
    ''' frmOrder_Load then lays out in TextBox12 to TextBox15. It uses its own connection, separate
    ''' from cnn.
    ''' </summary>
    Private Sub FindOrderData()

        Dim sqlquery1 As String = "SELECT CustomerCode, LastName, FirstName, Company, Address, City, State, PostalCode FROM Customers WHERE CustomerCode = @CustomerCode"

        strCon = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        Dim cnn1 As SQLiteConnection = New SQLiteConnection(strCon)
        Dim cmd1 As SQLiteCommand = New SQLiteCommand(sqlquery1, cnn1)
        cmd1.Parameters.AddWithValue("@CustomerCode", pubInvoiceOrder)
        cnn1.Open()
        Dim rdr2 As SQLiteDataReader = cmd1.ExecuteReader()
        rdr2.Read()
        CustomerLName = rdr2("LastName").ToString
        CustomerFname = rdr2("FirstName").ToString
        CustomerAddress = rdr2("Address").ToString
        CustomerState = rdr2("State").ToString
        CustomerZip = rdr2("PostalCode").ToString
        CustomerCompany = rdr2("Company").ToString
        CustomerCity = rdr2("City").ToString
        rdr2.Close()
        cnn1.Close()

    End Sub

    Private Sub ReadInvoiceHead()

        InvTitle = "STATEMENT"
        InvSubTitle1 = "Statement Number:"
        InvSubTitle2 = "Statement Date:"
        InvSubTitle3 = "Customer Number:"

    End Sub

    ''' <summary>
    ''' Returns the sum of Charge minus Payment over every account row of the customer, not only the
    ''' rows the consolidated grid shows. The aggregate yields one row, passed through NullToDecimal
    ''' since SUM gives NULL when the customer has no rows. On any error it shows the exception and
    ''' returns 0.
    ''' </summary>
    Function GetAccountBalance(ByVal CustCode As String) As Decimal

        Dim nAmnt As Decimal = 0.0
        Dim strCon As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"

        Try
            Dim Sqlquery As String
            Sqlquery = "Select SUM(Charge - Payment) AS Balance FROM CustomerAccounts WHERE CustomerCode = @CustCode"
            Dim cnn1 As SQLiteConnection = New SQLiteConnection(strCon)
            Dim cmd1 As SQLiteCommand = New SQLiteCommand(Sqlquery, cnn1)
            cmd1.Parameters.AddWithValue("@CustCode", CustCode)
            Dim rdr As SQLiteDataReader
            cnn1.Open()
            rdr = cmd1.ExecuteReader()
            While rdr.Read
                nAmnt = nAmnt + NullToDecimal(rdr("Balance"))
            End While
            rdr.Close()
            cnn1.Close()
            Return nAmnt
        Catch ex As Exception
            MessageBox.Show(ex.ToString & " In BriraRo sub GetAccountBalance")
            Return 0
        Finally

        End Try

    End Function


    ''' <summary>
    ''' Opens cnn and rdrInvoice for the statement rows of pubInvoiceOrder and moves to the first
    ''' row, so the row methods can read fields before calling Read again. All three queries sort by
    ''' date, transaction number and account code, which keeps a transaction's rows together for the
    ''' gap logic in SetInvoiceData2. The reader is left open for later pages.
    ''' </summary>
    Private Sub ReadInvoiceData()

        If StatementType = 0 Then
            InvSql = "Select TransactionDate,TransactionNumber, Reference, CAST((Charge-Payment) AS FLOAT) AS Amount FROM CustomerAccounts WHERE CustomerCode=@CustomerCode AND AccountCode>2 ORDER BY TransactionDate, TransactionNumber, AccountCode"
        ElseIf StatementType = 1 Then
            ' Detailed print query: it must include Quantity and AccountCode, which
            ' SetInvoiceData2 reads by name.
            InvSql = "Select TransactionDate,TransactionNumber, Reference,Quantity,AccountCode, CAST((ItemCharge-ItemPayment) AS FLOAT) AS ItemAmount, CAST((Charge-Payment) AS FLOAT) AS Amount FROM CustomerAccounts WHERE CustomerCode=@CustomerCode ORDER BY TransactionDate, TransactionNumber, AccountCode"
        ElseIf StatementType = 2 Then
            ' Type 2 is used once: from here on the form behaves as type 1, and the column order
            ' below puts AccountCode last for the grid's hidden column 5.
            StatementType = 1
            InvSql = "Select TransactionDate, TransactionNumber, Reference, CAST((ItemCharge-ItemPayment) AS FLOAT) AS ItemAmount, CAST((Charge-Payment) AS FLOAT) AS Amount, AccountCode FROM CustomerAccounts WHERE CustomerCode=@CustomerCode ORDER BY TransactionDate, TransactionNumber, AccountCode"
        End If

        strCon = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        cnn = New SQLiteConnection(strCon)
        Dim cmd1 As SQLiteCommand = New SQLiteCommand(InvSql, cnn)
        cmd1.Parameters.AddWithValue("@CustomerCode", pubInvoiceOrder)
        cnn.Open()
        rdrInvoice = cmd1.ExecuteReader()
        rdrInvoice.Read()
        cmd1.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the statement header on every page. The title and three label/value pairs are stacked
    ''' at the right, with labels 40 units right of the title's left edge and values 10 further.
    ''' With a margin box starting at 100 and 650 wide and a title 160 wide, the title is at 100 +
    ''' 650 - 200 = 550, labels at 590 and values at 600. The left column then starts from the same
    ''' Y: the sender lines TextBox1 to TextBox10, a blank line, then the customer lines TextBox12
    ''' to TextBox16.
    ''' </summary>
    Private Sub SetInvoiceHead(ByVal g As Graphics)

        Dim RightAmountPosition As Integer
        Dim RightHeaderPosition As Integer
        Dim Statement As Integer

        ReadInvoiceHead()

        CurrentY = topMargin
        CurrentX = leftMargin
        ' The header starts 60 units above the top margin.
        CurrentY = CurrentY - 60

        InvTitleHeight = InvTitleFont.GetHeight(g)
        InvSubTitleHeight = InvSubTitleFont.GetHeight(g)


        Dim InvSubTitleLength As Integer
        Dim DateLength As Integer
        InvSubTitleLength = CInt(g.MeasureString(InvTitle, InvTitleFont).Width) + 40

        DateLength = CurrentX + (InvoiceWidth - InvSubTitleLength)
        RightAmountPosition = CurrentX + (InvoiceWidth - InvSubTitleLength) + 40
        RightHeaderPosition = CurrentX + (InvoiceWidth - InvSubTitleLength) + 50
        g.DrawString(InvTitle, InvTitleFont, BlackBrush, DateLength, CurrentY)

        CurrentY = CurrentY + InvTitleHeight
        ' Remembered so the left column starts level with the first label.
        Statement = CurrentY
        g.DrawString(InvSubTitle1, InvSubTitleFont, BlackBrush, RightAmountPosition, CurrentY)

        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox11.Text, InvoiceFont, BlackBrush, RightHeaderPosition, CurrentY)

        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(InvSubTitle2, InvSubTitleFont, BlackBrush, RightAmountPosition, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox17.Text, InvoiceFont, BlackBrush, RightHeaderPosition, CurrentY)

        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(InvSubTitle3, InvSubTitleFont, BlackBrush, RightAmountPosition, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox18.Text, InvoiceFont, BlackBrush, RightHeaderPosition, CurrentY)

        CurrentY = Statement

        g.DrawString(TextBox1.Text, InvSubTitleFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox2.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox3.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox4.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox5.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox6.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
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
        ' Two line steps leave one blank line between the sender block and the customer block.
        CurrentY = CurrentY + InvSubTitleHeight + InvSubTitleHeight
        g.DrawString(TextBox12.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        g.DrawString(TextBox13.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
        CurrentY = CurrentY + InvSubTitleHeight
        ' Unlike TextBox7 to TextBox10, these optional lines advance after drawing, since the step
        ' after TextBox13 is already taken.
        If TextBox14.Text <> "" Then
            g.DrawString(TextBox14.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
            CurrentY = CurrentY + InvSubTitleHeight
        End If
        If TextBox15.Text <> "" Then
            g.DrawString(TextBox15.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
            CurrentY = CurrentY + InvSubTitleHeight
        End If
        If TextBox16.Text <> "" Then
            g.DrawString(TextBox16.Text, InvoiceFont, BlackBrush, leftMargin, CurrentY)
            CurrentY = CurrentY + InvSubTitleHeight
        End If

        ' The rule sits below the left column, which always ends lower than the right one. The
        ' right column's last text is five steps below Statement, while this rule is at least ten
        ' steps plus 8 units below it. CurrentY is left below the rule for the row methods.
        CurrentY = CurrentY + InvSubTitleHeight + 8
        g.DrawLine(Pens.Black, leftMargin, CurrentY, rightMargin, CurrentY)

    End Sub

    ''' <summary>
    ''' Prints one page of the detailed statement from the current reader row. A page holds 35
    ''' slots: ILoop counts rows drawn and ILoop2 counts blank lines inserted where the transaction
    ''' number changes. On a first page, 30 rows in 6 transactions fill 30 + 5 = 35 slots. Item
    ''' lines (AccountCode below 3) are indented and show their item amount 100 units left of the
    ''' margin; other lines show Amount at the right margin.
    ''' </summary>
    Private Sub SetInvoiceData2(ByVal g As Graphics, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        Dim ILoop As Integer
        Dim ItemAmount As Decimal = 0.0
        Dim LeftPosition As Integer
        Dim TextLength As Integer
        Dim InvoiceText As String = ""
        Dim RightPosition As Integer
        Dim Amount As Decimal
        Dim ILoop2 As Integer = 0
        Dim ILoop1 As Integer
        Dim MessageLength As Integer
        Dim PageNoMessage As String
        Dim CenterPosition As Integer
        Dim entries As Integer = 35
        ' An empty result skips the loop, so the page ends at once with no rows.
        Dim LastRecord As Boolean = Not rdrInvoice.HasRows
        Dim RightHeaderPosition As Integer
        Dim ReferencePosition As Integer
        Dim RightAmountPosition As Integer = rightMargin - 1
        Dim Quantity As Decimal = 0.0


        InvoiceFontHeight = InvoiceFont.GetHeight(g)

        LeftPosition = leftMargin
        CurrentY = CurrentY + 8
        g.DrawString("Date", InvoiceFontUnderline, BlueBrush, LeftPosition, CurrentY)
        ' Column positions come from the measured header words: Trns No. starts 55 units after the
        ' width of Date, and Reference 15 after Trns No.
        RightHeaderPosition = LeftPosition + CInt(g.MeasureString("Date", InvoiceFontUnderline).Width) + 55
        g.DrawString("Trns No.", InvoiceFontUnderline, BlueBrush, RightHeaderPosition, CurrentY)
        ReferencePosition = RightHeaderPosition + CInt(g.MeasureString("Trns No.", InvoiceFontUnderline).Width) + 15
        g.DrawString("Reference", InvoiceFontUnderline, BlueBrush, ReferencePosition, CurrentY)
        RightAmountPosition = RightAmountPosition - CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width)
        g.DrawString("Amount", InvoiceFontUnderline, BlueBrush, RightAmountPosition, CurrentY)
        AmountPosition = RightAmountPosition + CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width) + 4
        CurrentY = CurrentY + InvoiceFontHeight + 8


        While ILoop + ILoop2 < entries And Not LastRecord

            InvoiceText = rdrInvoice("TransactionNumber").ToString
            ' A zero transaction number becomes one space rather than empty, so HoldTrnsNo never
            ' falls back to the empty value that means no row yet.
            If InvoiceText = "0" Then
                InvoiceText = " "
            End If

            ' A new transaction after an earlier row costs one blank line and one slot.
            If HoldTrnsNo <> InvoiceText And HoldTrnsNo <> "" Then
                CurrentY = CurrentY + InvoiceFontHeight
                ILoop2 = ILoop2 + 1
            End If


            HoldTrnsNo = InvoiceText
            ' Transaction numbers longer than 20 characters are cut to their first 20.
            If InvoiceText.Length > 20 Then InvoiceText = InvoiceText.Remove(20, InvoiceText.Length - 20)
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, RightHeaderPosition, CurrentY)

            InvoiceText = rdrInvoice("TransactionDate").ToString
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, LeftPosition, CurrentY)
            ' AccountCode and Quantity come from the type 1 query; the type 2 query has no
            ' Quantity column.
            Dim AccountCode As Integer = rdrInvoice("AccountCode")
            InvoiceText = rdrInvoice("Reference").ToString
            If AccountCode < 3 Then InvoiceText = "   " & InvoiceText
            Quantity = rdrInvoice("Quantity")
            ' A quantity of 1 or less adds nothing; a quantity of 3 turns the reference into the
            ' reference followed by  (Qty=3).
            If Quantity > 1 Then InvoiceText = InvoiceText & "  (Qty=" & Quantity.ToString & ")"
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, ReferencePosition, CurrentY)

            ItemAmount = CDec(rdrInvoice("ItemAmount"))
            If AccountCode > 2 Then
                InvoiceText = ""
            Else
                InvoiceText = String.Format(clssdecimal3, ItemAmount)
            End If
            RightPosition = rightMargin - 1
            ' Right-aligned so its right edge sits 100 units inside the margin, leaving the last
            ' column for Amount.
            RightPosition = RightPosition - CInt(g.MeasureString(InvoiceText, InvoiceFont).Width) - 100
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, RightPosition, CurrentY)

            Amount = CDec(rdrInvoice("Amount"))

            If AccountCode < 3 Then
                InvoiceText = ""
            Else
                InvoiceText = String.Format(clssdecimal3, Amount)
            End If
            RightPosition = rightMargin - 1
            RightPosition = RightPosition - CInt(g.MeasureString(InvoiceText, InvoiceFont).Width)
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, RightPosition, CurrentY)

            CurrentY = CurrentY + InvoiceFontHeight

            ' Advancing here leaves the reader on the first row of the next page; when no row
            ' remains, this page is the last.
            If Not rdrInvoice.Read Then
                LastRecord = True
                Exit While
            End If
            ILoop = ILoop + 1

        End While

        ' The footer is centred in the margin box on the line above the bottom margin: with left
        ' 100, width 650 and a text 50 wide, it starts at 100 + 300 = 400.
        PageNo = PageNo + 1
        PageNoMessage = "Page " & PageNo.ToString
        CenterPosition = bottomMargin - InvoiceFontHeight

        MessageLength = g.MeasureString(PageNoMessage, InvoiceFont).Width
        ILoop1 = CurrentX + (InvoiceWidth - MessageLength) / 2
        g.DrawString(PageNoMessage, InvoiceFont, BlackBrush, ILoop1, CenterPosition)

        ' The page that holds the last row ends the document, even when a gap filled it. A full
        ' page asks for another.
        If LastRecord OrElse ILoop + ILoop2 < entries Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        ' After the last row the reader and connection close, ReadInvoice makes the next PrintPage
        ' restart the query, and the amount due is drawn under this page's rows.
        If LastRecord Then
            rdrInvoice.Close()
            cnn.Close()
            ReadInvoice = False
            SetInvoiceTotal(g)
            PageNo = 0

        End If

    End Sub

    ''' <summary>
    ''' Prints one page of the consolidated statement: up to 25 rows, one per reader row, with the
    ''' amount right-aligned at the margin and a zero transaction number printed as empty. It
    ''' expects the reader to be on a row when called.
    ''' </summary>
    Private Sub SetInvoiceData(ByVal g As Graphics, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ILoop As Integer
        Dim Amount As Decimal = 0.0
        Dim LeftPosition As Integer
        Dim TextLength As Integer
        Dim InvoiceText As String = ""
        Dim RightPosition As Integer
        Dim ILoop1 As Integer
        Dim MessageLength As Integer
        Dim PageNoMessage As String
        Dim CenterPosition As Integer
        Dim entries As Integer = 25
        Dim LastRecord As Boolean = False
        Dim RightHeaderPosition As Integer
        Dim ReferencePosition As Integer
        Dim RightAmountPosition As Integer = rightMargin - 1

        InvoiceFontHeight = InvoiceFont.GetHeight(g)
        LeftPosition = leftMargin
        CurrentY = CurrentY + 8
        g.DrawString("Date", InvoiceFontUnderline, BlueBrush, LeftPosition, CurrentY)
        ' Wider gaps than the detailed layout: Transaction # starts 100 units after Date, and
        ' Reference 50 after it.
        RightHeaderPosition = LeftPosition + CInt(g.MeasureString("Date", InvoiceFontUnderline).Width) + 100
        g.DrawString("Transaction #", InvoiceFontUnderline, BlueBrush, RightHeaderPosition, CurrentY)
        ReferencePosition = RightHeaderPosition + CInt(g.MeasureString("Transaction #", InvoiceFontUnderline).Width) + 50
        g.DrawString("Reference", InvoiceFontUnderline, BlueBrush, ReferencePosition, CurrentY)
        RightAmountPosition = RightAmountPosition - CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width)
        g.DrawString("Amount", InvoiceFontUnderline, BlueBrush, RightAmountPosition, CurrentY)
        AmountPosition = RightAmountPosition + CInt(g.MeasureString("Amount", InvoiceFontUnderline).Width) + 4
        CurrentY = CurrentY + InvoiceFontHeight + 8

        While ILoop < entries

            InvoiceText = rdrInvoice("TransactionDate").ToString
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, LeftPosition, CurrentY)
            InvoiceText = rdrInvoice("TransactionNumber").ToString
            If InvoiceText = "0" Then InvoiceText = ""
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, RightHeaderPosition, CurrentY)
            InvoiceText = rdrInvoice("Reference").ToString
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, ReferencePosition, CurrentY)
            Amount = CDec(rdrInvoice("Amount"))
            InvoiceText = String.Format(clssdecimal3, Amount)
            RightPosition = rightMargin - 1
            RightPosition = RightPosition - CInt(g.MeasureString(InvoiceText, InvoiceFont).Width)
            g.DrawString(InvoiceText, InvoiceFont, BlackBrush, RightPosition, CurrentY)

            CurrentY = CurrentY + InvoiceFontHeight

            ' A failed Read ends the loop before ILoop counts that row, so a page whose rows run
            ' out ends with ILoop below 25.
            If Not rdrInvoice.Read Then
                LastRecord = True
                Exit While
            End If
            ILoop = ILoop + 1

        End While

        PageNo = PageNo + 1
        PageNoMessage = "Page " & PageNo.ToString
        CenterPosition = bottomMargin - InvoiceFontHeight

        MessageLength = g.MeasureString(PageNoMessage, InvoiceFont).Width
        ILoop1 = CurrentX + (InvoiceWidth - MessageLength) / 2
        g.DrawString(PageNoMessage, InvoiceFont, BlackBrush, ILoop1, CenterPosition)

        ' With 26 rows the first page draws 25 and reaches ILoop 25 with the reader on row 26, so
        ' one more page is asked for; exactly 25 rows stop on the first page.
        If ILoop < entries Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        If LastRecord Then
            rdrInvoice.Close()
            cnn.Close()
            ReadInvoice = False
            SetInvoiceTotal(g)
            PageNo = 0

        End If

    End Sub

    ''' <summary>
    ''' Draws a rule 8 units below the last row and, one line lower, Amount Due in red with its
    ''' right end 120 units inside the margin, plus the balance right-aligned at the margin. The
    ''' balance is the text lblInvoiceTotal got on load, converted back to Decimal and reformatted
    ''' with clssdecimal3.
    ''' </summary>
    Private Sub SetInvoiceTotal(ByVal g As Graphics)


        CurrentY = CurrentY + 8
        g.DrawLine(Pens.Black, leftMargin, CurrentY, rightMargin, CurrentY)

        Dim InvoiceAmount As String
        Dim LeftPosition As Integer
        Dim RightPosition As Integer
        Dim TotalAmount As String
        RightPosition = rightMargin - 1
        InvoiceTotal = lblInvoiceTotal.Text
        LeftPosition = RightPosition - (CInt(g.MeasureString("Amount Due", InvoiceFont).Width) + 120)
        CurrentY = CurrentY + InvoiceFontHeight
        g.DrawString("Amount Due", InvoiceFont, RedBrush, LeftPosition, CurrentY)
        TotalAmount = String.Format(clssdecimal3, InvoiceTotal)
        RightPosition = rightMargin - 1
        RightPosition = RightPosition - CInt(g.MeasureString(TotalAmount, InvoiceFont).Width)
        g.DrawString(TotalAmount, InvoiceFont, BlackBrush, RightPosition, CurrentY)


    End Sub

    ''' <summary>
    ''' Lets the user choose a printer, then prints the shared document only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub DisplayDialog()

        Try
            prnDialog.Document = prnDocument
            Dim result As DialogResult = prnDialog.ShowDialog()
            If result = DialogResult.OK Then
                prnDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The preview renders its pages by raising PrintPage, so btnPreview_Click resets ReadInvoice
    ''' before calling this.
    ''' </summary>
    Private Sub DisplayInvoice()

        prnPreview.Document = prnDocument
        Try
            prnPreview.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Prints to the document's current printer without showing a dialog.
    ''' </summary>
    Private Sub PrintReport()
        Try
            ' Mono's preview leaves its preview controller on the document, so printing resets it.
            prnDocument.PrintController = New Printing.StandardPrintController()
            prnDocument.Print()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


    Private Sub zAR2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each cleanup step runs even when an earlier one raises, for instance when the reader or
        ' connection was never opened or is already closed.
        On Error Resume Next
        rdrInvoice.Close()
        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the number formats and takes the statement type passed by the calling form, then clears
    ''' it so the next open without a value gets the consolidated view. It builds the matching grid
    ''' and fills the header boxes. TextBox1 to TextBox10 come from pubStatementDefaults and
    ''' TextBox12 to TextBox15 from the customer. TextBox11, TextBox17 and TextBox18 get the
    ''' statement number, date and customer code.
    ''' </summary>
    Private Sub frmOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If sys(140) = 3 Then
            clssdecimal1 = "#0.000"
            clssdecimal2 = "0.000"
            clssdecimal3 = "{0:0.000}"
        Else
            clssdecimal1 = "#0.00"
            clssdecimal2 = "0.00"
            clssdecimal3 = "{0:0.00}"
        End If

        StatementType = PassBackFromFormByte
        PassBackFromFormByte = 0

        ' Consolidated statements print in 12-point Arial, detailed ones in 10-point.
        If StatementType = 0 Then
            InvoiceFont = New Font("Arial", 12, FontStyle.Regular)
            InvoiceFontUnderline = New Font("Arial", 12, FontStyle.Underline)
            ordGrid.Visible = True
            dgv1.Visible = False
            ordGrid.CaptionText = "Consolidated Statement"
            LoadOrder()
        Else
            InvoiceFont = New Font("Arial", 10, FontStyle.Regular)
            InvoiceFontUnderline = New Font("Arial", 10, FontStyle.Underline)
            ordGrid.Visible = False
            dgv1.Visible = True
            DVGridview()
        End If

        FindOrderData()

        Try
            lblInvoiceTotal.Text = Format(GetAccountBalance(pubInvoiceOrder), pubDollarSign)
            TextBox12.Text = CustomerCompany
            TextBox13.Text = Trim(CustomerFname & " " & CustomerLName)
            TextBox14.Text = CustomerAddress
            TextBox15.Text = Trim(CustomerCity & ", " & CustomerState & "  " & CustomerZip)
            TextBox16.Text = ""

            ' When city, state and zip are all empty, only the comma is left after Trim.
            If TextBox15.Text = "," Then TextBox15.Text = ""

            ' Empty lines are closed up in order. Suppose there is no company, no address, a name
            ' and a city line. The first step gives name, empty, city; the second moves the city
            ' up to TextBox13; the third leaves TextBox14 empty.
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
            ' Statement number: up to 11 characters of the customer code, trimmed, then a dash and
            ' today's date as yyMMdd, so code ABC gives ABC- followed by six digits.
            TextBox11.Text = Trim(Strings.Left(pubInvoiceOrder, 11)) & "-" & Format(Today, "yyMMdd")
            TextBox17.Text = Format(Today, "MMMM dd, yyyy")
            TextBox18.Text = pubInvoiceOrder


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Called once per page by Print and by the preview. Margins are refreshed and the header drawn
    ''' each time. Only when ReadInvoice is False, on the first page of a run, are the old reader
    ''' and connection closed and the query reopened at its first row, with PageNo and HoldTrnsNo
    ''' cleared. The row method then sets HasMorePages.
    ''' </summary>
    Private Sub prnDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Mono prints text in points but lines in 1/100 inch, on one Graphics for all pages: set
        ' points scaled by 0.72 so both land where Windows puts them (the text prints 0.72 the size).
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not prnDocument.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
        End If

        leftMargin = e.MarginBounds.Left
        rightMargin = e.MarginBounds.Right
        topMargin = e.MarginBounds.Top
        bottomMargin = e.MarginBounds.Bottom
        InvoiceWidth = e.MarginBounds.Width
        InvoiceHeight = e.MarginBounds.Height
        SetInvoiceHead(e.Graphics)

        If ReadInvoice = False Then
            HoldTrnsNo = ""
            If rdrInvoice IsNot Nothing Then rdrInvoice.Close()
            If cnn IsNot Nothing Then cnn.Close()
            PageNo = 0
            ReadInvoiceData()
        End If
        ReadInvoice = True

        ' StatementType is 0 or 1 here, since DVGridview has already turned 2 into 1.
        If StatementType = 0 Then
            SetInvoiceData(e.Graphics, e)
        Else
            SetInvoiceData2(e.Graphics, e)
        End If
    End Sub

    ''' <summary>
    ''' Resetting ReadInvoice makes the preview start from the first row even when a previous run
    ''' left the reader on a later row.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ReadInvoice = False
        DisplayInvoice()

    End Sub

    ''' <summary>
    ''' Same reset as the preview, so a print after a preview reopens the query.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ReadInvoice = False
        PrintReport()

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub ordGrid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ordGrid.Validating

    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Blanks a displayed zero in Trns No., the item amount and Amount, including the item amounts
    ''' DVGridview set to 0.
    ''' </summary>
    Private Sub dgv1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv1.CellFormatting
        If e.ColumnIndex = 1 Or e.ColumnIndex = 4 Or e.ColumnIndex = 3 Then
            If e.Value.ToString = "0" Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End If
    End Sub

End Class
