Imports PurchaseOrders

''' <summary>Adding lines from a PO Partner (.rpo) file: "ProductCode,Quantity" per line.</summary>
Public Class PartnerTests

    ''' <summary>
    ''' Writes the lines to order.rpo in the test folder, opens the grid for P1 and presses its
    ''' import item, with the file dialog answered with that file. It returns the text of each
    ''' dialog shown, in order.
    ''' </summary>
    Private Function Import(lines As String) As List(Of String)
        Dim rpo = Folder & "order.rpo"
        File.WriteAllText(rpo, lines)
        Using answers As New ModalAnswers(PickFile(rpo))
            Press(PO.Grid("P1").ToolStripMenuItem24)
            Return answers.Texts
        End Using
    End Function

    <Fact>
    Public Sub PartnerFileAddsToTheCurrentPOOnly()
        Fresh()
        Product("A", 1) : Product("B", 1, cost:=3)
        Line("P1", "A", 10) : Line("P2", "A", 4)
        ' A adds 5 to P1's existing 10, giving 15. B has no line on P1 yet, so it gets a new one
        ' with 3. ZZ matches no product and only goes to the log. P2's line for A must stay at 4.
        Import("A,5" & vbCrLf & "B,3" & vbCrLf & "ZZ,1" & vbCrLf)
        Assert.Equal(15D, Ordered("P1", "A"))
        Assert.Equal(4D, Ordered("P2", "A"))
        Assert.Equal(3D, Ordered("P1", "B"))
        Assert.Contains("ZZ - is not a record", File.ReadAllText(Folder & "POSData/POPartnerLog.txt"))
    End Sub

    <Fact>
    Public Sub AMalformedPartnerFileIsRejected()
        Fresh()
        Product("A", 1) : Line("P1", "A", 10)
        ' Texts(1) is the refusal that follows the file dialog. Both files are refused, so P1's
        ' quantity is still the 10 it started with.
        Assert.StartsWith("Not enough fields in record:  2", Import("A,5" & vbCrLf & "A" & vbCrLf)(1))
        Assert.StartsWith("To many fields in record:  1", Import("A,5,9" & vbCrLf)(1))
        Assert.Equal(10D, Ordered("P1", "A"))
    End Sub
End Class
