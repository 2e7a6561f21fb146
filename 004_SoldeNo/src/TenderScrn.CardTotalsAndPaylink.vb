Imports System.Data.SQLite
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tender boxes and labels are direct children of GroupBox1; the collection finds a child
    ''' by its Name and gives Nothing when there is none.
    ''' </summary>
    Private Function GetControlByName(ByVal pobjParent As Control, ByVal pstrCtlName As String) As Control
        Return pobjParent.Controls(pstrCtlName)
    End Function

    Private Sub TurnOffCardProcessingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TurnOffCardProcessingToolStripMenuItem.Click
        ' Holds for this sale only: the screen is made anew for the next one.
        TurnOffCardProcessingToolStripMenuItem.Checked = Not TurnOffCardProcessingToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' "" when the customer is in Customers, "Error" when not.
    ''' </summary>
    Public Function CheckIfCustomerExists(ByVal code As String) As String
        Dim con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Inventory.db3;busy_timeout=1000")
        Dim cmd As New SQLiteCommand("SELECT COUNT(*) FROM Customers WHERE CustomerCode=@CustomerCode", con)
        cmd.Parameters.AddWithValue("@CustomerCode", code)
        Try
            con.Open()
            If CInt(cmd.ExecuteScalar()) = 0 Then Return "Error"
            Return ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
            Return "Error"
        Finally
            cmd.Dispose()
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Removes the stored receipt copy of a transaction; mode 1 also removes its saved (held)
    ''' transaction record.
    ''' </summary>
    Public Sub DeleteReceipts(ByVal tnum As Integer, ByVal mode As Byte)
        Dim con As New SQLiteConnection(pubConnectionWithFolder & pubTrainMode & "Receipts.db3;busy_timeout=1000")
        Try
            con.Open()
            For Each strQuery As String In {"DELETE FROM ReceiptCopys WHERE TransNumber=@TransNumber", "DELETE FROM SavedTransInfo WHERE TransNumber=@TransNumber"}
                Using cmd As New SQLiteCommand(strQuery, con)
                    cmd.Parameters.AddWithValue("@TransNumber", tnum)
                    cmd.ExecuteNonQuery()
                End Using
                If mode <> 1 Then Exit For
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Card types use the numbers of their tender slots: 3 Visa, 4 MasterCard, 5 Amex,
    ''' 6 Discover, 7 any other card.
    ''' </summary>
    Public Function GetCardType(ByVal accountType As String) As Byte
        Dim t As String = UCase(accountType)
        If InStr(t, "VISA") > 0 Then Return 3
        If InStr(t, "MASTER") > 0 Or t = "MC" Then Return 4
        If InStr(t, "AMEX") > 0 Or InStr(t, "AMERICAN") > 0 Then Return 5
        If InStr(t, "DISC") > 0 Then Return 6
        Return 7
    End Function

    ''' <summary>
    ''' Adds an approved card amount of slots 3 to 7 to the total of its card type (the slot's own
    ''' type when the processor named none); those totals replace wptend(3..7) when the sale is
    ''' filed with card processing on (keyed cards stay as typed).
    ''' </summary>
    Public Sub GetCardTotals(ByVal cardType As Byte, ByVal slot As Integer, ByVal amount As Decimal)
        If slot < 3 Or slot > 7 Then Exit Sub
        If cardType = 0 Then cardType = slot
        Select Case cardType
            Case 3 : clssVisaTotal += amount
            Case 4 : clssMCTotal += amount
            Case 5 : clssAmexTotal += amount
            Case 6 : clssDISCTotal += amount
            Case Else : clssOtherCCTotal += amount
        End Select
    End Sub

    ''' <summary>
    ''' The program's own names of tenders 0 to 8; 9 to 12 are the user's, read with the other
    ''' settings.
    ''' </summary>
    Public Sub setWPs()
        Dim names() As String = {"CASH", "CHECK", "DEBIT", "VISA", "MASTERCARD", "AMEX", "DISCOVER", "OTHER CARD", "ON ACCOUNT"}
        For i As Integer = 0 To 8
            wpwptend(i) = names(i)
        Next
    End Sub

    ''' <summary>
    ''' Paylink Assure (Signature Processing) has no client on this computer: no card is charged
    ''' or reversed, and the result stays 0, not processed.
    ''' </summary>
    Public Sub PaylinkAssure(ByVal mode As Integer)
        clsspassback = 0
        DollarsApproved = 0
        MessageBox.Show("Paylink Assure card processing is not available on this computer.", "Card Processing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Reference ID of the original debit purchase, as the operator enters it ("" = none).
    ''' </summary>
    Public Function PaylinkGetRefID() As String
        Return Trim(InputBox("Enter the Reference ID of the original Debit purchase:", "Debit Return"))
    End Function

End Class
