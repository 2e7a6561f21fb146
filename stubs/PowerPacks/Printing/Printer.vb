' Stands in for the VB6 Printer object of VB PowerPacks (Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer).
Imports System.Drawing.Printing

Namespace Printing.Compatibility.VB6

    ''' <summary>Lays out text and pictures the way VB6's Printer did, page by page, and sends the pages
    ''' to the printer that was the default when it was created, as one document, at EndDoc.</summary>
    Public Class Printer
        ' Positions are in points, from the top left of the page.
        Private ReadOnly doc As New PrintDocument()
        Private ReadOnly pages As New List(Of List(Of Action(Of Graphics)))
        Private page As New List(Of Action(Of Graphics))
        Private x, y As Single
        Private fnt As New Font("Courier New", 10)
        Private fntName As String = "Courier New"
        Private ReadOnly ruler As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        Private ReadOnly layout As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)

        ''' <summary>1 twips (the default), 3 pixels of the printer: the units of PaintPicture.</summary>
        Public Property ScaleMode As Short = 1

        Public Sub New()
            ruler.PageUnit = GraphicsUnit.Point
            layout.FormatFlags = layout.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            doc.PrintController = New StandardPrintController()
            Dim n As Integer
            AddHandler doc.BeginPrint, Sub() n = 0
            AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                          e.Graphics.PageUnit = GraphicsUnit.Point
                                          For Each draw In pages(n) : draw(e.Graphics) : Next
                                          n += 1
                                          e.HasMorePages = n < pages.Count
                                      End Sub
        End Sub

        Public Property FontName As String
            Get
                Return fntName
            End Get
            Set(ByVal value As String)
                fntName = value
                fnt = New Font(value, fnt.SizeInPoints, fnt.Style)
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return fnt.SizeInPoints
            End Get
            Set(ByVal value As Single)
                fnt = New Font(FontName, value, fnt.Style)
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return fnt.Bold
            End Get
            Set(ByVal value As Boolean)
                fnt = New Font(FontName, fnt.SizeInPoints, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property

        ''' <summary>VB6's Printer.Print: the items follow each other as after ";", TAB(n) moves to column n
        ''' (on the next line when already past it), TAB() to the next 14-column zone as after ",",
        ''' SPC(n) n columns on; then the line ends.</summary>
        Public Sub Print(ByVal ParamArray args() As Object)
            Dim col As Single = Measure("0").Width
            For Each a As Object In args
                If TypeOf a Is TabInfo Then
                    Dim c As Integer = CType(a, TabInfo).Column
                    Dim tx As Single = If(c < 0, (Int(x / (14 * col) + 0.01) + 1) * 14 * col, (Math.Max(c, 1) - 1) * col)
                    If x > tx + 0.01 Then NewLine()
                    x = tx
                ElseIf TypeOf a Is SpcInfo Then
                    x += CType(a, SpcInfo).Count * col
                Else
                    Dim lines() As String = Split(Replace(Replace(CStr(a), vbCrLf, vbLf), vbCr, vbLf), vbLf)
                    For i As Integer = 0 To lines.Length - 1
                        If i > 0 Then NewLine()
                        Dim t As String = lines(i), f As Font = fnt, px As Single = x, py As Single = y, sf As StringFormat = layout
                        page.Add(Sub(g) g.DrawString(t, f, Brushes.Black, px, py, sf))
                        x += Measure(t).Width
                    Next
                End If
            Next
            NewLine()
        End Sub

        Private Sub NewLine()
            x = 0
            y += Measure("0").Height
            If y + Measure("0").Height > doc.DefaultPageSettings.PaperSize.Height * 0.72 Then NewPage()
        End Sub

        Private Function Measure(ByVal t As String) As SizeF
            Return ruler.MeasureString(t, fnt, PointF.Empty, layout)
        End Function

        ''' <summary>Draws a picture at (x1, y1), at its own size or width1 x height1, in ScaleMode units.
        ''' The print position does not move.</summary>
        Public Sub PaintPicture(ByVal picture As Image, ByVal x1 As Single, ByVal y1 As Single, Optional ByVal width1 As Object = Nothing, Optional ByVal height1 As Object = Nothing)
            Dim unit As Single = If(ScaleMode = 3, 72.0F / doc.DefaultPageSettings.PrinterResolution.X, 1 / 20.0F)
            Dim img As Image = CType(picture.Clone(), Image)
            ' Without a size the picture keeps its own, a pixel taken as on a 96 dpi screen as in VB6.
            Dim w As Single = If(width1 Is Nothing, img.Width * 0.75F, CSng(width1) * unit)
            Dim h As Single = If(height1 Is Nothing, img.Height * 0.75F, CSng(height1) * unit)
            page.Add(Sub(g) g.DrawImage(img, x1 * unit, y1 * unit, w, h))
        End Sub

        ''' <summary>Ends the page; what follows goes on a new one.</summary>
        Public Sub NewPage()
            pages.Add(page)
            page = New List(Of Action(Of Graphics))
            x = 0 : y = 0
        End Sub

        ''' <summary>Ends the document and prints it; the Printer can then start another.</summary>
        Public Sub EndDoc()
            If page.Count > 0 Then NewPage()
            If pages.Count > 0 Then doc.Print()
            pages.Clear()
            x = 0 : y = 0
        End Sub
    End Class

End Namespace
