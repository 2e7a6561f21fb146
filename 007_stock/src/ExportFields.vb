''' <summary>
''' Column picker for the .csv export. OK sets pubpassXportSQL to a SELECT of the ticked columns of
''' DBMain.ColumnNames: over Stock, or, when a PO is open (pubPONumber), over that PO's lines with
''' RowID added and its index in pubXportRowid. Cancel leaves pubpassXportSQL = "".
''' </summary>
Public Class ExportFields
    Private Sub ExportFields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pubpassXportSQL = ""
        CheckedListBox1.Items.Clear()
        For Each s As String In DBMain.ColumnNames
            If s <> "" Then CheckedListBox1.Items.Add(s, True)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cols As New List(Of String)
        For Each s As String In CheckedListBox1.CheckedItems : cols.Add(s) : Next
        Dim fromPart As String = " FROM Stock"
        If pubPONumber <> "" Then
            If Not cols.Contains("RowID") Then cols.Add("RowID")
            pubXportRowid = cols.IndexOf("RowID")
            fromPart = " FROM PO WHERE PONumber='" & Replace(pubPONumber, "'", "''") & "' ORDER BY ProductCode"
        End If
        ' The PO grid sets the widths of columns 1 and 2, so it needs three columns.
        If cols.Count < If(pubPONumber <> "", 3, 1) Then
            MessageBox.Show("Please select the columns to export.", "Export", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        pubpassXportSQL = "SELECT " & String.Join(",", cols) & fromPart
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pubpassXportSQL = ""
        Me.Close()
    End Sub
End Class
