Imports ConvertAccess2SQL

Public Class Form1Tests

    <Fact>
    Public Sub StartsWithForm1AndItsLoadRuns()
        Dim form = CreateMainForm(New ConvertAccess2SQL.My.MyApplication())
        Assert.IsType(Of Form1)(form)
        form.Show()
        Application.DoEvents()
        Assert.StartsWith("For Copying Ralvatra POS", DirectCast(form, Form1).Label9.Text)
        form.Close()
    End Sub
End Class
