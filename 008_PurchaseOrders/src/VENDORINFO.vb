' Shows one vendor's five address lines from the SQLite file PO.db3 in five text boxes, lets the
' user edit them and writes them back on Save. The form and the database code share pubVendorCode,
' the five-slot pubVendorAddress array and the pubConnection prefix. On load the array is cleared,
' GetVendor fills it and the boxes copy it; on Save the boxes are copied into the array before
' PutVendor writes it as one row.
Imports System.Data.SQLite
Public Class VendorInfo


    Private Sub CompanyInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Vendor Code:  " & pubVendorCode
        ' The slots are blanked first because GetVendor leaves them untouched when no row exists,
        ' so values from an earlier load would otherwise show.
        pubVendorAddress(0) = ""
        pubVendorAddress(1) = ""
        pubVendorAddress(2) = ""
        pubVendorAddress(3) = ""
        pubVendorAddress(4) = ""

        GetVendor()

        TextBox1.Text = pubVendorAddress(0)
        TextBox2.Text = pubVendorAddress(1)
        TextBox3.Text = pubVendorAddress(2)
        TextBox4.Text = pubVendorAddress(3)
        TextBox5.Text = pubVendorAddress(4)

        ' Filling the boxes raises their TextChanged handlers, which enable Save, so it is turned
        ' off again here to start unchanged.
        Button1.Enabled = False

    End Sub

    ''' <summary>
    ''' Each of the five TextChanged handlers only enables Save; a successful save disables it
    ''' again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Button1.Enabled = True

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Button1.Enabled = True

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Button1.Enabled = True

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Button1.Enabled = True

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Button1.Enabled = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        pubVendorAddress(0) = TextBox1.Text
        pubVendorAddress(1) = TextBox2.Text
        pubVendorAddress(2) = TextBox3.Text
        pubVendorAddress(3) = TextBox4.Text
        pubVendorAddress(4) = TextBox5.Text

        Try
            ' PutVendor has already shown any error, so this handler just stops and skips the
            ' disable and success message.
            PutVendor()
        Catch
            Return
        End Try

        Button1.Enabled = False
        MessageBox.Show("Vendor Info Saved.", "Save")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing writes nothing, so unsaved edits are lost.
        Me.Close()

    End Sub

    Private Sub PutVendor()

        Dim selectSQL As String = ""
        ' The connection string is pubConnection followed directly by the file name, so
        ' pubConnection must hold everything before it.
        Dim fn As String = pubConnection & "PO.db3"

        ' When a table constraint matches an existing row, SQLite replaces that row; without one,
        ' each save adds a new row.
        selectSQL = "Insert or Replace Into Vendors (VendorCode, Line1, Line2, Line3, Line4, Line5) VALUES (@VendorCode, @Line1, @Line2, @Line3, @Line4, @Line5)"
        Dim cn As SQLiteConnection = New SQLiteConnection(fn)
        Dim cm As SQLiteCommand = New SQLiteCommand(selectSQL, cn)

        ' Open is outside the Try, so an open failure reaches Button1_Click's Catch with no
        ' message shown.
        cn.Open()
        Try

            cm.Parameters.AddWithValue("@VendorCode", pubVendorCode)
            cm.Parameters.AddWithValue("@Line1", pubVendorAddress(0))
            cm.Parameters.AddWithValue("@Line2", pubVendorAddress(1))
            cm.Parameters.AddWithValue("@Line3", pubVendorAddress(2))
            cm.Parameters.AddWithValue("@Line4", pubVendorAddress(3))
            cm.Parameters.AddWithValue("@Line5", pubVendorAddress(4))
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' The error is shown and rethrown, so the caller keeps Save enabled and does not report
            ' success.
            MessageBox.Show(ex.Message, "PO Error")
            Throw

        Finally
            cm.Dispose()
            cn.Close()

        End Try

    End Sub

    Sub GetVendor()

        Dim selectSQL As String = ""
        Dim fn As String = pubConnection & "PO.db3"

        selectSQL = "SELECT * FROM Vendors WHERE VendorCode = @VendorCode"
        Dim cn As SQLiteConnection = New SQLiteConnection(fn)
        Dim cm As SQLiteCommand = New SQLiteCommand(selectSQL, cn)
        cm.Parameters.AddWithValue("@VendorCode", pubVendorCode)

        Dim sqlite_datareader As SQLiteDataReader = Nothing

        Try
            cn.Open()
            sqlite_datareader = cm.ExecuteReader()
            ' Only the first matching row is read; with none, Read returns False and the Item
            ' calls below throw.
            sqlite_datareader.Read()
            pubVendorAddress(0) = NulltoEmpty(sqlite_datareader.Item("Line1"))
            pubVendorAddress(1) = NulltoEmpty(sqlite_datareader.Item("Line2"))
            pubVendorAddress(2) = NulltoEmpty(sqlite_datareader.Item("Line3"))
            pubVendorAddress(3) = NulltoEmpty(sqlite_datareader.Item("Line4"))
            pubVendorAddress(4) = NulltoEmpty(sqlite_datareader.Item("Line5"))

        Catch ex As Exception
            ' That missing-row exception is expected for a new vendor and is hidden, leaving the
            ' array blank.
            If Trim(UCase(ex.Message)) <> "NO CURRENT ROW" Then
                MessageBox.Show(ex.Message, "PO Error")
            End If

        Finally
            ' The reader is Nothing when Open or ExecuteReader failed.
            If sqlite_datareader IsNot Nothing Then
                sqlite_datareader.Close()
            End If
            cm.Dispose()
            cn.Close()

        End Try

    End Sub

End Class
