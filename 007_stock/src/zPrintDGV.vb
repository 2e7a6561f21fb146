Imports System.Drawing.Printing
''' <summary>
''' Prints a DataGridView's visible columns and rows through a PrintDocument on the default printer,
''' the form's title on top, as many pages as the rows need. Wide grids are scaled to the page width.
''' </summary>
Module zPrintDGV
    ''' <summary>
    ''' The grid is kept here because PrintPage is an event handler and gets only the PrintDocument.
    ''' </summary>
    Private clssDgv As DataGridView
    ''' <summary>
    ''' The next row to print persists between PrintPage calls, so each page continues where the
    ''' last one stopped.
    ''' </summary>
    Private clssNextRow As Integer

    Public Sub Print_DataGridView(ByVal dgv As DataGridView)
        Dim pd As New PrintDocument
        ' The row index goes back to 0 so every print starts at the first row.
        clssDgv = dgv : clssNextRow = 0
        AddHandler pd.PrintPage, AddressOf PrintPage
        Try
            If dgv.FindForm() IsNot Nothing Then pd.DocumentName = dgv.FindForm().Text
            pd.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            pd.Dispose()
        End Try
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim cols As New List(Of DataGridViewColumn)
        Dim c As DataGridViewColumn, total As Integer = 0
        For Each c In clssDgv.Columns
            If c.Visible Then cols.Add(c) : total += c.Width
        Next
        ' Columns print in DisplayIndex order, the order the user sees on screen.
        cols.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
        ' Everything in points: the margins come in hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim m As Rectangle = e.MarginBounds
        ' Multiplying by 0.72 turns hundredths of an inch into points, so a margin of 100 becomes
        ' 72 points.
        Dim area As New RectangleF(m.X * 0.72!, m.Y * 0.72!, m.Width * 0.72!, m.Height * 0.72!)
        ' Wide grids shrink to fit: 540 points of page for 900 of column width gives 0.6. Narrower
        ' grids keep 1, and Max avoids dividing by zero when no column is visible.
        Dim scale As Single = Math.Min(1.0!, area.Width / Math.Max(total, 1))
        ' The font shrinks by the same factor but never below 5 points.
        Dim f As New Font(clssDgv.Font.FontFamily, Math.Max(5.0!, clssDgv.Font.SizeInPoints * scale))
        Dim fb As New Font(f, FontStyle.Bold)
        Dim h As Single = f.GetHeight(e.Graphics) + 2
        Dim y As Single = area.Top
        Dim sf As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter}
        ' The title is drawn first, then a gap of one and a half row heights.
        e.Graphics.DrawString(CType(sender, PrintDocument).DocumentName, fb, Brushes.Black, area.Left, y) : y += h * 1.5!
        Dim x As Single = area.Left
        For Each c In cols
            ' Headers are drawn again on every page.
            e.Graphics.DrawString(c.HeaderText, fb, Brushes.Black, New RectangleF(x, y, c.Width * scale, h), sf) : x += c.Width * scale
        Next
        y += h
        Do While clssNextRow < clssDgv.Rows.Count
            Dim r As DataGridViewRow = clssDgv.Rows(clssNextRow)
            ' The index moves on before the row is drawn, so the row that fills a page is not
            ' printed again on the next one.
            clssNextRow += 1
            If Not r.IsNewRow Then
                x = area.Left
                For Each c In cols
                    e.Graphics.DrawString(Convert.ToString(r.Cells(c.Index).FormattedValue), f, Brushes.Black, New RectangleF(x, y, c.Width * scale, h), sf) : x += c.Width * scale
                Next
                y += h
            End If
            ' The page ends when another row would pass the bottom margin and rows remain;
            ' HasMorePages makes PrintPage run again.
            If y + h > area.Bottom And clssNextRow < clssDgv.Rows.Count Then e.HasMorePages = True : Exit Do
        Loop
        f.Dispose() : fb.Dispose()
    End Sub
End Module
