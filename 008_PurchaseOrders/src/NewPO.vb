' A form that fills a new purchase order from products at or below their reorder point. On load it
' lists the distinct non-empty vendor codes from the Inventory database. calcPO then picks the
' products for all vendors or for one vendor, works out an order quantity for each, and hands each
' row to putPO, which inserts it into the PO database under pubPONumber. The two methods share the
' per-product class fields, so putPO must run right after calcPO sets them for each row. Load must
' run first because it builds the connection string calcPO uses.
Imports System.Data.SQLite

Public Class NewPO
    Private clssConnectString As String
    Private Inv As Decimal
    Private reOrderP, clssduein, orderupto, orderinqtyof, cost As Decimal
    Private desc, pcode, clssSKU, clsssalesUnit, VendCode As String
    Private OrderQty As Decimal = 0

    Private Sub NewPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet
        Dim dtab As DataTable
        Dim da As SQLiteDataAdapter
        Dim vendorX As String = ""
        Dim SQLstr As String = ""
        ds = New DataSet
        Dim strSQL As String = ""
        'Diplay current PO number
        Me.Text = "Creating Purchase Order:  " & pubPONumber
        Label4.Text = Label4.Text & "  " & pubPONumber
        ' Built once here and reused by calcPO; putPO builds its own string for the PO database
        ' from the same two prefixes.
        clssConnectString = pubConnection & pubTrainMode & "Inventory.db3"

        'retrieve list of distinct vendors and add to listbox 
        strSQL = "SELECT DISTINCT VendorCode From Products WHERE VendorCode <> '' ORDER BY VendorCode"
        Try
            da = New SQLiteDataAdapter(strSQL, clssConnectString)
            da.Fill(ds, "Vendor")
            dtab = ds.Tables("Vendor")

            ListBox1.DataSource = dtab
            ListBox1.DisplayMember = "VendorCode"
            ' Bound to the same DataTable as ListBox1, so the text box follows the selected vendor
            ' and supplies the vendor filter in calcPO.
            TextBox1.DataBindings.Add("text", dtab, "VendorCode")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PO Error")
        End Try
    End Sub
    Private Sub calcPO()
        Dim numrecsC, numrecsZ As Integer
        Dim a, SQLstr As String
        SQLstr = ""
        ' With RadioButton4 checked nothing is read or written; Button1 only calls calcPO when
        ' RadioButton3 is checked.
        If RadioButton4.Checked = True Then
            Exit Sub
        Else
            Label2.Visible = True
            Label3.Visible = True

            If RadioButton2.Checked = True Then
                a = Trim(TextBox1.Text)
                ' With CheckBox1 unchecked, stock already due in counts toward the reorder point;
                ' checked, DueIn is ignored here and zeroed per row below so the quantity math
                ' matches.
                If CheckBox1.Checked = False Then
                    SQLstr = "SELECT * From Products WHERE VendorCode = @VendorCode AND InventoryQuantity <= ReorderQtyPoint - DueIn AND TypeCode=0"
                Else
                    SQLstr = "SELECT * From Products WHERE VendorCode = @VendorCode AND InventoryQuantity <= ReorderQtyPoint AND TypeCode=0"
                End If
            ElseIf RadioButton1.Checked = True Then
                If CheckBox1.Checked = False Then
                    SQLstr = "SELECT * From Products WHERE InventoryQuantity <= ReorderQtyPoint - DueIn AND TypeCode=0"
                Else
                    SQLstr = "SELECT * From Products WHERE InventoryQuantity <= ReorderQtyPoint AND TypeCode=0"
                End If

            End If

            Dim conn As SQLiteConnection = New SQLiteConnection(clssConnectString)
            Dim cmd As SQLiteCommand = New SQLiteCommand(SQLstr, conn)
            If RadioButton2.Checked = True Then
                ' The vendor parameter is bound only for the vendor query, the only one that
                ' contains @VendorCode.
                cmd.Parameters.AddWithValue("@VendorCode", a)
            End If
            conn.Open()
            Dim rdr As SQLiteDataReader = cmd.ExecuteReader()

            Try
                Cursor.Current = Cursors.WaitCursor

                Do While rdr.Read
                    pcode = NulltoEmpty(rdr("ProductCode"))
                    desc = NulltoEmpty(rdr("DescriptionOne"))
                    clssSKU = NulltoEmpty(rdr("SKU"))
                    Inv = NullToDecimal(rdr("InventoryQuantity"))
                    reOrderP = NullToDecimal(rdr("ReOrderQtyPoint"))
                    clssduein = NullToDecimal(rdr("DueIn"))
                    orderupto = NullToDecimal(rdr("ReOrderUpTo"))
                    orderinqtyof = NullToDecimal(rdr("OrderInQuantityOf"))
                    cost = NullToDecimal(rdr("CurrentCost"))
                    clsssalesUnit = NulltoEmpty(rdr("SalesUnit"))
                    VendCode = NulltoEmpty(rdr("VendorCode"))

                    If CheckBox1.Checked = True Then
                        clssduein = 0
                    End If
                    ' Negative stock is treated as zero, so the order only fills up to ReOrderUpTo
                    ' and does not also cover the shortfall.
                    If Inv < 0 Then
                        Inv = 0
                    End If
                    ' A pack size below 1 is forced to 1 so the rounding loop below always
                    ' advances.
                    If orderinqtyof < 1 Then
                        orderinqtyof = 1
                    End If
                    ' Items with no order-up-to level are still written to the PO with quantity 0
                    ' and counted separately.
                    If orderupto < 1 Then
                        OrderQty = 0
                        numrecsZ += 1
                    Else
                        ' Rounds the shortfall up to whole packs. For example, up-to 20, due in 3
                        ' and stock 5 give a target of 12. A pack of 6 yields 6, then 12 and
                        ' stops. A pack of 5 yields 15. A target of zero or less leaves the
                        ' quantity at 0.
                        Dim cnt As Decimal = 0
                        Do While cnt < (orderupto - clssduein - Inv)
                            cnt += orderinqtyof
                        Loop

                        OrderQty = cnt
                        numrecsC += 1
                    End If
                    ' Writes the row from the fields just set; an insert failure jumps to the
                    ' Catch and ends the loop.
                    putPO()
                    Label3.Text = CStr(numrecsC + numrecsZ)
                    ' Lets the running count in Label3 repaint while the reader loop holds the UI
                    ' thread.
                    Application.DoEvents()
                Loop
                Label2.Visible = False
                Label3.Visible = False
                rdr.Close()
                conn.Close()
                Cursor.Current = Cursors.Default
                Dim totString As String = "Total Items Added to PO: " & CStr(numrecsC + numrecsZ) & vbCr & vbCr & "Total Items added with an Order Quantity Calculated: " & CStr(numrecsC) _
                & vbCr & "Total Items added with a Zero Order Quantity: " & CStr(numrecsZ)
                MessageBox.Show(totString, "Results PO #" & pubPONumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' DBMain is shown only when at least one line was written to this PO.
                If numrecsC > 0 Or numrecsZ > 0 Then
                    DBMain.ShowDialog()
                    DBMain.Dispose()
                    Me.Close() 'must be closed after creating PO or search will find the PO wich is not properly formated
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "PO Error")
            Finally
                ' Runs on both the normal and the error path, so the reader, the connection and
                ' the cursor are reset even after an exception.
                rdr.Close()
                conn.Close()
                Cursor.Current = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one PO line from the current field values on its own connection. An insert exception
    ''' is passed on to calcPO, which reports it and stops counting.
    ''' </summary>
    Private Sub putPO()
        ' PO lines go to a separate database file from the product data, opened and closed once
        ' per row.
        Dim PoConnectString As String = pubConnection & pubTrainMode & "PO.db3"
        Dim cmd As SQLiteCommand
        Dim PoConnect As New SQLiteConnection(PoConnectString)
        Dim strSQL As String = "INSERT INTO PO (PONumber,ProductCode,Description,VendorCode,SalesUnit,SKU, QuantityOrdered,CostPerItem) Values (@PONumber,@ProductCode,@Description,@VendorCode,@SalesUnit,@SKU,@QuantityOrdered,@CostPerItem)"
        PoConnect.Open()
        Try
            cmd = New SQLiteCommand(strSQL, PoConnect)
            cmd.Parameters.AddWithValue("@PONumber", pubPONumber)
            cmd.Parameters.AddWithValue("@ProductCode", pcode)
            cmd.Parameters.AddWithValue("@Description", desc)
            cmd.Parameters.AddWithValue("@VendorCode", VendCode)
            cmd.Parameters.AddWithValue("@SalesUnit", clsssalesUnit)
            cmd.Parameters.AddWithValue("@SKU", clssSKU)
            cmd.Parameters.AddWithValue("@QuantityOrdered", OrderQty)
            cmd.Parameters.AddWithValue("@CostPerItem", cost)
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
            PoConnect.Close()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton3.Checked = True Then
            calcPO()
        End If
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel clears pubPONumber before closing; nothing is written.
        pubPONumber = ""
        Me.Close()
    End Sub
End Class
