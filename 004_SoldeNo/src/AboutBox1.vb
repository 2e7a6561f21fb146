''' <summary>
''' About box: the program's title, its version (pubVersionInteger 4061 reads "Version 4.0.6.1")
''' and copyright.
''' </summary>
Public Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Label1.Text = My.Application.Info.Title
        Label2.Text = "Version " & String.Join(Of Char)(".", pubVersionInteger.ToString)
        Label3.Text = My.Application.Info.Copyright
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
