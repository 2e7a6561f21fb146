''' <summary>
''' Creates the remote scanner's database. The layout that scanner reads is not known here;
''' zLookupDBCreate writes the item lookup database (TrnsFiles lookup.db3) that is known.
''' </summary>
Public Class zRemoteCreate

    Private Sub zRemoteCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "The remote scanner database cannot be created from this screen yet." & vbLf & _
                      "Use Create Item Lookup Database for the item lookup file."
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
