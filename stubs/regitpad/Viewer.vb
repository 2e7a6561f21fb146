' Stands in for regitpad.exe, the report viewer: shows the named text file read-only.
' Arguments as the programs pass them: /<file> /" <font>"  (font as "Courier New, 9.75pt").
Module Viewer
    Sub Main(ByVal args() As String)
        Dim line As String = String.Join(" ", args)
        Dim cut As Integer = line.LastIndexOf(" /")
        If cut < 0 Then cut = line.Length
        Dim fileName As String = line.Substring(1, cut - 1).Trim()
        If Not IO.File.Exists(fileName) Then fileName = fileName.Replace("\", "/")
        Dim f As New Form With {.Text = IO.Path.GetFileName(fileName), .Width = 800, .Height = 600}
        Dim t As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Try
            If cut < line.Length Then t.Font = CType(New FontConverter().ConvertFromInvariantString(line.Substring(cut + 2).Trim()), Font)
        Catch ex As Exception
        End Try
        Try
            t.Text = IO.File.ReadAllText(fileName)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "regitpad")
            Exit Sub
        End Try
        f.Controls.Add(t)
        Application.Run(f)
    End Sub
End Module
