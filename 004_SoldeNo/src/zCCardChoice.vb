''' <summary>
''' Card processing choice sys(16) (0 none, 1 X-Charge, 2 Merchant Warehouse, 3 Paylink,
''' 4 PayGuardian), the Merchant Warehouse credentials, and the card settings the tender reads.
''' </summary>
Public Class zCCardChoice

    ''' <summary>"number|what it does" of the card settings.</summary>
    Private ReadOnly Options() As String = {
        "18|X-Charge: 1 = send the cashier's ID and password",
        "48|1 = tender 7 goes to the card processor",
        "49|1 = tender 8 goes to the card processor",
        "50|1 = tender 9 goes to the card processor",
        "51|1 = tender 10 goes to the card processor",
        "52|1 = tender 11 goes to the card processor",
        "53|1 = tender 12 goes to the card processor",
        "55|Merchant Warehouse: 1 = accept a repeated sale",
        "56|1 = ask before printing the charge slip",
        "57|Charge slip copies (0 = none)",
        "58|1 = ask before the second slip copy / the receipt",
        "59|PayGuardian: 1 = no signature picture on the slip",
        "107|1 = no reminder to have the slip signed"}

    ''' <summary>
    ''' A button's position in this array is the value stored in sys(16): RadioButton1 stands for 0
    ''' and RadioButton5 for 4.
    ''' </summary>
    Private Function Choices() As RadioButton()
        Return New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5}
    End Function

    Private Sub zCCardChoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Math.Min caps any stored value above 4 at 4. For example, sys(16) = 9 checks
        ' RadioButton5 rather than indexing past the five-element array.
        Choices()(Math.Min(CInt(sys(16)), 4)).Checked = True
        TextBox1.Text = pubMWCertName
        TextBox2.Text = pubMWSiteID
        TextBox3.Text = pubMWKey
        TextBox4.Text = pubMWStoreName
        ShowSettings(DataGridView1, Options)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When SaveSettings returns False, the form stays open and neither the processor choice
        ' nor the credentials are changed.
        If Not SaveSettings(DataGridView1) Then Exit Sub
        ' The index of the checked button becomes sys(16). If no button is checked, sys(16) keeps
        ' its previous value.
        For i As Integer = 0 To 4
            If Choices()(i).Checked Then sys(16) = CByte(i)
        Next
        ' Trim strips leading and trailing blanks, so a pasted value with a trailing space is
        ' stored without it.
        pubMWCertName = Trim(TextBox1.Text)
        pubMWSiteID = Trim(TextBox2.Text)
        pubMWKey = Trim(TextBox3.Text)
        pubMWStoreName = Trim(TextBox4.Text)
        ' Both save calls run only after every field above has been assigned, with 2 first and
        ' then 0, the same order the e-mail form uses.
        PutCRVariables(2)
        PutCRVariables(0)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
