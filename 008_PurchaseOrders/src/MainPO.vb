' Runs the purchase-order main menu: each button opens a modal dialog, and the forms pass their
' results through shared public variables rather than return values. SelectPO, and CommonInputBox
' for a new order, fill pubPONumber; blank means cancelled. pubOrderorReceive is then set before
' DBMain opens, 0 for ordering and 1 for receiving. Database work opens its own connection to
' pubConnection & pubTrainMode & "PO.db3", so MainPO_Load must build pubConnection before any
' query runs. Each dialog is disposed after ShowDialog, so the next click gets a fresh instance.
Imports System.Data.SQLite

Public Class MainPO
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty return from the input box is treated as cancel.
        pubPONumber = CommonInputBox(0)

        If pubPONumber = "" Then Exit Sub

        ' A nonzero count means the number is already stored, so a duplicate PO is never created
        ' here.
        If checkIfPO() <> 0 Then
            MessageBox.Show("That Purchase Order already exists.  Either use Edit Existing PO or first Delete the existing PO.", "Purchase Order Already Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        pubOrderorReceive = 0 ' the PO grid that NewPO opens is in order mode too
        NewPO.ShowDialog()
        NewPO.Dispose()

        ' The grid opens only if pubPONumber is still nonblank after NewPO closes, so NewPO can
        ' cancel by clearing it.
        If Trim(pubPONumber) <> "" Then
            pubOrderorReceive = 0
            DBMain.ShowDialog()
            DBMain.Dispose()
        End If


    End Sub
    ''' <summary>
    ''' Returns how many PO rows carry pubPONumber, so 0 means free and 1 or more means taken. The
    ''' function declares no return type, so callers compare the result as an Object.
    ''' </summary>
    Function checkIfPO()
        Dim fsql As String
        Dim result As Integer = 0
        Dim command As SQLiteCommand
        Dim dconnection As String
        Dim con As SQLiteConnection


        dconnection = pubConnection & pubTrainMode & "PO.db3"
        con = New SQLiteConnection(dconnection)

        fsql = "Select Count(PONumber) FROM PO WHERE PONumber=@PONumber"

        con.Open()
        command = New SQLiteCommand(fsql, con)
        command.Parameters.AddWithValue("@PONumber", pubPONumber)
        ' COUNT always yields one row, so ExecuteScalar never returns Nothing here.
        result = command.ExecuteScalar
        command.Dispose()
        con.Close()


        Return result
    End Function

    Private Sub MainPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalPath = Application.ExecutablePath
        ' Drops the last 19 characters of the executable path, so the folder is found only if the
        ' file name plus its leading backslash is exactly that long. For example, "C:\App\"
        ' followed by a 19-character tail becomes "C:\App", and POSPath becomes "C:\App\POSData\".
        LocalPath = Microsoft.VisualBasic.Left(LocalPath, Microsoft.VisualBasic.Len(LocalPath) - 19)
        POSPath = LocalPath + "\POSData\"

        ' Every later connection string appends the training-mode prefix and file name to this
        ' value.
        pubConnection = "Data Source=" & POSPath
        GetAllSYSVariables()
        qFormat = QuantityFix()
        ' Only setting 3 switches amounts to a three-decimal format; other values keep the
        ' existing one.
        If (sys(140) = 3) Then pubDollarSign = "#######0.000"

        CompanyInfo.GetCompanyDefaults()

        ' The warning is shown but loading goes on. Printing is blocked separately in
        ' Button9_Click.
        If getExpirationDate() = 1 Then
            MessageBox.Show("This PO Module Requires BriraRo Plus Version.  Printing and Exporting functions have been disabled.  ", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        GetAllAlphaVariables(0)
        Label4.Text = pubVersion
        Label3.Text = Label3.Text & " " + pubCopyDate


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SelectPO.ShowDialog()
        SelectPO.Dispose()
        pubPONumber = Trim(pubPONumber)

        If pubPONumber = "" Then Exit Sub

        pubOrderorReceive = 0
        DBMain.ShowDialog()
        DBMain.Dispose()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SelectPO.ShowDialog()
        SelectPO.Dispose()
        ' The same selection flow as editing, but mode 1 opens DBMain for receiving.
        pubPONumber = Trim(pubPONumber)

        If pubPONumber = "" Then Exit Sub

        pubOrderorReceive = 1
        DBMain.ShowDialog()
        DBMain.Dispose()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        DueIn.ShowDialog()
        DueIn.Dispose()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SelectPO.ShowDialog()
        SelectPO.Dispose()
        pubPONumber = Trim(pubPONumber)
        If pubPONumber = "" Then Exit Sub

        ' Only Yes deletes; No and Cancel both leave the PO untouched.
        If MessageBox.Show("Are you sure you want to delete this Purchase Order:  " & pubPONumber, "Delete PO?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
            DeletePO()
            MessageBox.Show("Purchase Order:  " & pubPONumber & "  Deleted", "PO Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Removes every PO row whose number matches pubPONumber. A number with no rows deletes nothing
    ''' and raises no error.
    ''' </summary>
    Private Sub DeletePO()
        Dim fsql As String
        Dim result As Integer = 0
        Dim command As SQLiteCommand
        Dim dconnection As String
        Dim con As SQLiteConnection


        dconnection = pubConnection & pubTrainMode & "PO.db3"
        con = New SQLiteConnection(dconnection)

        fsql = "Delete FROM PO WHERE PONumber=@PONumber"

        con.Open()
        command = New SQLiteCommand(fsql, con)
        command.Parameters.AddWithValue("@PONumber", pubPONumber)
        result = command.ExecuteScalar
        command.Dispose()
        con.Close()

    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        CompanyInfo.ShowDialog()
        CompanyInfo.Dispose()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SelectVendor.ShowDialog()
        SelectVendor.Dispose()
        ' An empty vendor code after SelectVendor means no vendor was chosen.
        If pubVendorCode = "" Then Exit Sub
        VendorInfo.ShowDialog()
        VendorInfo.Dispose()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If getExpirationDate() = 1 Then
            MessageBox.Show("Requires BriraRo Plus Version", "Expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If pubReportPrinter = "" Then
            MessageBox.Show("Please select a 'Report Printer'in BriraRo at FILE, SELECT REPORT PRINTER", "Report Printer Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The report printer is made the system default only while the PO is being picked.
        SetDefaultSystemPrinter(pubReportPrinter)

        SelectPO.ShowDialog()
        SelectPO.Dispose()

        ' The receipt printer is restored before the blank check, so it is restored on cancel too,
        ' as long as one is configured.
        If pubReceiptPrinter <> "" Then SetDefaultSystemPrinter(pubReceiptPrinter)
        pubPONumber = Trim(pubPONumber)
        If pubPONumber = "" Then Exit Sub

        ' Runs only when a PO was chosen, using the trimmed pubPONumber.
        zAR2.ShowDialog()
        zAR2.Dispose()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Helpme()
    End Sub

End Class
