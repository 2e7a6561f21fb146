''' <summary>
''' Adds the product just scanned (the staging line LinesInTrans + 1) to Inventory. Leaving
''' without adding empties that line's product number, which tells the caller nothing was added.
''' </summary>
Public Class OnTheFly
    Dim added As Byte = 0

    Private Sub OnTheFly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = wpProductNum(LinesInTrans + 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If zQuickProduct.AddProduct(Label1.Text, TextBox1.Text, NumberCheck(0, TextBox2.Text), CInt(Val(TextBox3.Text)), CInt(Val(TextBox4.Text)), 0) Then
            added = 1
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub OnTheFly_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If added = 0 Then wpProductNum(LinesInTrans + 1) = ""
    End Sub
End Class
