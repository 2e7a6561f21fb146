' Shows every customer's account balance from the SQLite Inventory database in a DataGrid, and
' opens follow-up forms for the customer picked in it. The form's Load event sets the grid
' caption, then calls LoadData. LoadData runs one grouped query and binds the result with a custom
' column style. Three buttons copy the CustomerCode of the current row into the shared
' pubInvoiceOrder, then open zAR or zAR2 modally. Before opening zAR2 they set
' PassBackFromFormByte to 1 or 0.
Imports System.Data.SQLite

Public Class zAR3

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub LoadData()
        '    Display Customers with balances Due
        '    Running Total  Use Datagrid

        Dim FormConnection As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000"
        Dim cb As SQLiteCommandBuilder
        Dim da As SQLiteDataAdapter
        Dim ds As DataTable
        Dim strSQL As String

        Try
            ' Each account row adds Charge minus Payment, cast to float. For example, rows (100,
            ' 0) and (0, 40) sum to a balance of 60. The inner join drops account rows that have
            ' no matching customer.
            strSQL = "Select CustomerAccounts.CustomerCode, Customers.LastName as LastName, Customers.FirstName as FirstName, " & _
            " SUM(CAST((CustomerAccounts.Charge - CustomerAccounts.Payment)AS Float)) AS Balance" & _
            " FROM CustomerAccounts Inner join customers on CustomerAccounts.CustomerCode=Customers.CustomerCode" & _
            " GROUP BY customeraccounts.CustomerCode ORDER BY customeraccounts.CustomerCode"
            da = New SQLiteDataAdapter(strSQL, FormConnection)
            cb = New SQLiteCommandBuilder(da)
            ds = New DataTable
            da.Fill(ds)
            datGrid.DataSource = ds
            ' An empty result shows a message and asks the form to close.
            If ds.Rows.Count = 0 Then
                MessageBox.Show("No Accounts Found.")
                Me.Close()
            End If
            'Now Set Column Widths Etc
            datGrid.TableStyles.Clear()

            Dim gts As New DataGridTableStyle()
            Dim gtc As DataGridTextBoxColumn
            For Each c As DataColumn In ds.Columns
                gtc = New DataGridTextBoxColumn
                ' A column style binds only when MappingName equals the column alias from the
                ' query. The Select Case keys below repeat those aliases.
                gtc.MappingName = c.ColumnName
                gtc.HeaderText = c.Caption
                Select Case c.ColumnName.ToString
                    Case "CustomerCode"
                        gtc.HeaderText = "CustomerCode"
                        gtc.Width = 140
                    Case "LastName"
                        gtc.HeaderText = "LastName"
                        gtc.Width = 140
                    Case "FirstName"
                        gtc.HeaderText = "FirstName"
                        ' This column is narrower by the scroll bar width, which leaves room for
                        ' the vertical scroll bar.
                        gtc.Width = 140 - SystemInformation.VerticalScrollBarWidth
                    Case "Balance"
                        gtc.HeaderText = "Balance "
                        ' When sys(140) equals 3, balances show three decimals; otherwise two. For
                        ' example, 12.5 shows as 12.500 or as 12.50.
                        If sys(140) = 3 Then
                            gtc.Format = "0.000"
                        Else
                            gtc.Format = "0.00"
                        End If
                        gtc.Alignment = HorizontalAlignment.Right
                        gtc.Width = 60
                End Select

                gts.GridColumnStyles.Add(gtc)
            Next
            datGrid.TableStyles.Add(gts)
            datGrid.DataSource = ds.DefaultView

        Catch ex As System.Exception
            ' Any error in the query or the binding shows the full exception text, and the grid
            ' stays as it was.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub frmInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datGrid.CaptionText = "Select A Customer..."
        LoadData()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim TestLoc As DataGridCell = New DataGridCell
        ' Column 0 is CustomerCode because the query selects it first. An empty code returns
        ' without opening a form.
        TestLoc.RowNumber = datGrid.CurrentCell.RowNumber
        TestLoc.ColumnNumber = 0
        pubInvoiceOrder = datGrid.Item(TestLoc)
        If pubInvoiceOrder = "" Then Return
        ' ShowDialog blocks until zAR closes. Disposing it makes the next My.Forms.zAR access
        ' build a new instance.
        My.Forms.zAR.ShowDialog()
        My.Forms.zAR.Dispose()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim TestLoc As DataGridCell = New DataGridCell
        TestLoc.RowNumber = datGrid.CurrentCell.RowNumber
        TestLoc.ColumnNumber = 0
        pubInvoiceOrder = datGrid.Item(TestLoc)
        If pubInvoiceOrder = "" Then Return
        PassBackFromFormByte = 1                               'Send Detailed=1 to zAR2
        My.Forms.zAR2.ShowDialog()
        My.Forms.zAR2.Dispose()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub datGrid_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles datGrid.MouseUp
        Dim grid As DataGrid = CType(sender, DataGrid)
        Try
            ' HitTest finds the row under the pointer, and Select highlights it. A click outside
            ' any row gives row -1. Exceptions from Select are ignored by the empty Catch.
            Dim hti As DataGrid.HitTestInfo = grid.HitTest(e.X, e.Y)
            grid.Select(hti.Row)
        Catch
        End Try
    End Sub

    Private Sub datGrid_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles datGrid.Navigate
        ' This stores the text of CurrentCell.ToString, not the cell's value. Each button handler
        ' overwrites it with the column 0 value before using it.
        pubInvoiceOrder = datGrid.CurrentCell.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TestLoc As DataGridCell = New DataGridCell
        TestLoc.RowNumber = datGrid.CurrentCell.RowNumber
        TestLoc.ColumnNumber = 0
        pubInvoiceOrder = datGrid.Item(TestLoc)
        If pubInvoiceOrder = "" Then Return
        PassBackFromFormByte = 0                               'Send Detailed=0 to zAR2
        My.Forms.zAR2.ShowDialog()
        My.Forms.zAR2.Dispose()
    End Sub
End Class
