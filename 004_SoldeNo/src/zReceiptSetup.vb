''' <summary>
''' Receipt setup: the heading lines wpinvoice(0..5) (store name and address), the receipt
''' printing options, and the receipt words (own words with sys(111) = 1, else the stock words
''' that ReceiptWords gives back once the form closes).
''' </summary>
Public Class zReceiptSetup

    ''' <summary>"number|what it does" of the receipt options.</summary>
    Private ReadOnly Options() As String = {
        "17|1 = a receipt printer is attached",
        "101|1 = print the customer's city",
        "102|1 = print the cashier's name",
        "103|1 = print the tax flag (N/E/T) beside each item",
        "104|Item layout",
        "105|Feed lines after a receipt",
        "108|1 = print the customer code",
        "109|1 = print the customer's phone",
        "110|Item lines: 0 two lines, 1 one line for quantity 1, 2 always one line",
        "113|1 = print the tax exemption number",
        "114|1 = print the number of items",
        "115|1 to 26 = print policy.txt at the end",
        "116|Font: 0 normal, 1 small, 2 bold, 3 narrow",
        "117|1 = print the list price when an item sells below it",
        "126|1 = print a customer copy",
        "127|1 = print receipts (and quotes)",
        "128|Logo and barcode bits (1 = print poslogo.bmp)",
        "129|Blank lines below the logo",
        "130|Logo left margin (4 pixels each)"}

    ''' <summary>
    ''' Returns a new array on each call, in wpinvoice order: TextBox1 is wpinvoice(0) and TextBox6
    ''' is wpinvoice(5).
    ''' </summary>
    Private Function Boxes() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6}
    End Function

    Private Sub zReceiptSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 5
            Boxes()(i).Text = wpinvoice(i)
        Next
        ' No values array is passed, so the options show and save through sys().
        ShowSettings(DataGridView1, Options)
        CheckBox1.Checked = (sys(111) = 1)
        DataGridView2.Columns.Add("Word", "Receipt Word")
        For i As Integer = 0 To 15
            ' Adds exactly 16 rows for pubRcptWords(0..15). Button1 reads them back by the same
            ' index, so row order must stay fixed.
            DataGridView2.Rows.Add(pubRcptWords(i))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The options grid is checked first. An invalid value stops the save before any heading
        ' line, word or sys(111) changes.
        If Not SaveSettings(DataGridView1) Then Exit Sub
        ' Commits a word still being edited, so the last one typed is not lost.
        DataGridView2.EndEdit()
        For i As Integer = 0 To 5
            wpinvoice(i) = Boxes()(i).Text
        Next
        sys(111) = CByte(IIf(CheckBox1.Checked, 1, 0))
        For i As Integer = 0 To 15
            ' & "" turns an empty cell's Nothing into "" before Trim.
            pubRcptWords(i) = Trim(DataGridView2.Rows(i).Cells(0).Value & "")
        Next
        ' Calls PutCRVariables(2) and then PutCRVariables(0), the same pair and order as
        ' zSystemSetup.
        PutCRVariables(2)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
