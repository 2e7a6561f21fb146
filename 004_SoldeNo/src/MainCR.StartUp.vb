' Starts the register form and switches it between a primary store, a second store and training
' mode; it also holds several menu handlers. StartUp loads settings into shared arrays such as sys
' and reads the culture separators. It also ensures the tables exist, reopens the serial devices
' and, for store 1 only, runs the trial-expiry checks. SwapDBs saves state and closes the ports,
' then points POSPath and the connection string at another folder, reruns StartUp and calls LogIn.
' Database file names carry pubTrainMode as a prefix: empty for store 1, "B" for store 2 and "T"
' for training.
Option Explicit On

Imports System.IO
Imports System.Data.SQLite
Imports System.Globalization
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Management
Imports System.Threading



Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    'This file is split into several files:
    '    MainCR.vb contains all the declares for event handlers.
    '    Touch_Base.vb contains some general MainCR type functions.
    '    TouchTransaction.vb contains routines that are part of a transaction.
    '    TouchReceipts.vb contains routines that are more administrative in nature.
    '    TouchReports.vb contains routines that print reports
    '    TouchDatabases.vb contains routines that add, delete and edit information inthe databases.


    Public Sub StartUp()
        ' Any exception in these steps reaches the Catch below, which closes the form, so a
        ' failure at any point stops the register instead of leaving it half set up.
        Try

            ' Runs first because the following steps call routines that read or write the
            ' databases under POSPath.
            checkIfAllDBsExist()
            pubCulturalInfo = Globalization.CultureInfo.CurrentCulture.ToString
            ' The separators and currency symbol are read from the current culture each time
            ' StartUp runs, so a culture change takes effect on the next start or store swap.
            pubDecimalDivider = NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator.ToString
            pubNonCurrencyDecimalDivider = NumberFormatInfo.CurrentInfo.NumberDecimalSeparator.ToString
            pubCurrency = NumberFormatInfo.CurrentInfo.CurrencySymbol.ToString
            If Globalization.CultureInfo.CurrentCulture.ToString = "en-ZA" Then pubDecimalDivider = "."    'To Correct an error in .NET Culture
            ' Drops one trailing period from the currency symbol: "kr." becomes "kr", and a symbol
            ' without a period is kept as it is.
            If Strings.Right(pubCurrency, 1) = "." Then pubCurrency = Strings.Left(pubCurrency, Len(pubCurrency) - 1)

            ' Called with 0 before any sys(n) test below; it is called again with 1 further down
            ' when sys(12) is 1.
            GetAllSYSVariables(0)

            GetAllAlphaVariables(0)
            ReceiptWords()
            MultMonitorWords()
            If Trim(TouchColors(0)) = "" Then   'Moved here from MainModule
                'Do this in case patch was not properly applied so variables were not added to a.
                TouchColors(0) = "Color [A=255, R=0, G=0, B=0]"
                TouchColors(1) = "Color [A=255, R=255, G=255, B=255]"
                sys(142) = 1
            End If
            ScreenResolution()
            AdjustToScreenSize()   'after the touch colours, which AddButtons paints with
            CreateARTable("\POSData\", 2) 'make sure all raw data fields are added to "SalesPerProductPerDay" database/table
            CreateARTable("\Store2\B", 2) 'make sure all raw data fields are added to "SalesPerProductPerDay" database/table, STORE 2
            CreateARTable("\TrainMode\T", 2)
            ' Type 3 gets an empty folder. The other three calls pass a folder plus that data
            ' set's file prefix: none for store 1, "B" for store 2 and "T" for training.
            CreateARTable("", 3)

            ' Tender slot 8 is relabelled on every start and every store swap.
            wpwptend(8) = "ON ACCOUNT"

            ' sys(137) is forced to 1 for the kn-IN culture but never cleared here, so other
            ' cultures keep their stored value.
            If Globalization.CultureInfo.CurrentCulture.ToString = "kn-IN" Then sys(137) = 1

            ' sys(146) acts as a done-once flag. The quote words are set and saved only while it
            ' is 0; it is then set to 1 and saved, so later starts keep the stored words.
            If sys(146) = 0 Then
                pubOrderWords(0) = "*** QUOTE / ESTIMATE ***"
                pubOrderWords(1) = "***This is NOT a Sales Receipt***"
                pubOrderWords(2) = "*** Estimate Only ***"
                pubOrderWords(3) = "**Prices are Subject to Change**"
                PutCRVariables(14)
                sys(146) = 1
                PutCRVariables(2)
            End If
            PutCRVariables(6) 'saves the current tick so we can see if end user is tampering with the computer time.  uses ticks since those are tamperproof.
            PutStandby(1)  'Unlocks Register
            PutStandby(2)

            SetAllColors()
            ClearTransActionInfo(1)    'sets global arrays to blank.
            ' The second load with 1 happens only when sys(12) is 1, which is one of the flags
            ' that also makes LogIn show the logon dialog.
            If sys(12) = 1 Then GetAllSYSVariables(1)

            If sys(17) = 0 Then    'no printer
                PrintToolStripMenuItem.Enabled = False
                ToolStripMenuItem1.Enabled = False
            End If

            If sys(16) = 3 Then sys(16) = 0 'converts old setting into new setting
            If sys(16) = 0 Or sys(17) = 0 Then
                PrintToolStripMenuItem.Enabled = False
                ToolStripMenuItem1.Enabled = False
            End If
            ' Runs after the disabling checks, so for sys(16) of 2 or 4 ToolStripMenuItem1 ends up
            ' enabled even when sys(17) is 0, while PrintToolStripMenuItem stays disabled.
            If sys(16) = 2 Or sys(16) = 3 Or sys(16) = 4 Then
                ToolStripMenuItem1.Enabled = True
                VirtualTerminalToolStripMenuItem.Enabled = True
            End If

            GetSetDefaultEntryContants()    'Sets and Gets private variables used for Default Entry

            PubHoldLastTNumber = -1

            If sys(80) = 1 Or pubTrainMode = "B" Then  'Lets user select to run secondary store.  Also running store 2 training mode
                AlternateCompanyToolStripMenuItem.Enabled = True
            Else
                AlternateCompanyToolStripMenuItem.Enabled = False
            End If

            ' Example: store 2 ("B") with the alternate store enabled gives " - Store #2".
            ' Training mode always gives " - Training Mode", and store 1 with the alternate store
            ' disabled gives no suffix.
            If pubTrainMode = "" And AlternateCompanyToolStripMenuItem.Enabled = True Then
                pubMoreTitle = " - Store #1"
            ElseIf pubTrainMode = "B" And AlternateCompanyToolStripMenuItem.Enabled = True Then
                pubMoreTitle = " - Store #2"
            ElseIf pubTrainMode = "T" Then
                pubMoreTitle = " - Training Mode"
            Else
                pubMoreTitle = ""
            End If
            ' LogIn rebuilds this same title after the logon dialog, so the cashier part is
            ' refreshed there.
            Me.Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID


            If bitCheck(128, 1) = True Then   'BITWISE #1   'just logicaname store logo bitmap must match is Touch-Base line #1028
                ' When the logo bit is set but poslogo.bmp is missing from LocalPath, sys(128) is
                ' set to 0.
                If System.IO.File.Exists(LocalPath & "\poslogo.bmp") = False Then
                    sys(128) = 0
                End If
            End If

            'ReOpen Pole Display (sys(132)) to display "Register Open"
            If sys(47) <> 0 Then
                ' Port 0 is opened before codes 8 and 7 are sent to the pole display. SwapDBs
                ' closes this port before rerunning StartUp, so it can be opened again here.
                OpenSerialPort(0)
                PoleDisplayExternal(8, 0)
                PoleDisplayExternal(7, 0)
            End If

            If sys(132) <> 0 Then
                ' sys(132) nonzero is also what enables the scale button and the scale-port close
                ' in SwapDBs.
                OpenSerialPort(1)
            End If

            ' The name is cut to 20 characters.
            pubPCName = Environment.MachineName
            ' Example: a 25-character machine name keeps only its first 20 characters; names of 20
            ' or fewer are used whole.
            If Len(pubPCName) > 20 Then
                pubPCName = Strings.Left(pubPCName, 20)
                Trim(pubPCName)
            End If

            pubBinaryPCName = pubPCName

            CheckifDrawerExists()

            ' Only store 1 runs the licence checks. CheckExpireDate must come before
            ' CheckForDateChange, because the latter exits at startup once pubExpired is 1.
            If pubTrainMode = "" Then
                CheckExpireDate()
                CheckForDateChange(0)
                'Next line is here just in case another record in SalesPerProductPerdayDB is here to mark missing register days.
                PutExpirationDate("", "", 12, "")
            End If

            DeleteDirectory(LocalPath & "\TempData") 'this temp file was done in a previous version for the pole display.

        Catch ex As Exception

            If PassBackFromFormByte <> 1 Then   'positive code that the a light version form was opened and a message need not be done.
                MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "At:   REOne-30 ", "BriraRo Error Message")  'Reone-30 Record Old Version Light
            End If
            ' The form closes on any startup error, including errors raised when StartUp runs
            ' again from SwapDBs.
            Close()

        End Try

    End Sub

    Public Sub LogIn()

        ' The logon dialog appears only when at least one of sys(12), sys(13) or sys(14) is 1;
        ' otherwise only the title and focus are refreshed.
        If sys(12) = 1 Or sys(13) = 1 Or sys(14) = 1 Then
            IdentifyCashierToolStripMenuItem.Visible = False
            ' Repeats while the dialog reports a failure (PassBackFromFormByte 1) and pwtest(30,
            ' 1) returns 1. Disposing after each showing makes the next pass use a new default
            ' instance of the form.
            Do
                PassBackFromFormInteger = 0
                Logon.ShowDialog()
                Logon.Dispose()
            Loop While PassBackFromFormByte = 1 AndAlso pwtest(30, 1) = 1

            ' A value still at 1 after the loop means the last attempt failed; it becomes 12 and
            ' the form closes.
            If PassBackFromFormByte = 1 Then  'cashier failed too many times
                PassBackFromFormByte = 12
                Close()
            End If
            If sys(13) = 1 Then
                IdentifyCashierToolStripMenuItem.Visible = False
            End If

        End If
        Me.Text = "BriraRo Plus (Register 1)" & pubMoreTitle & "  " & EmployID
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Order matters. State is saved, devices are closed and any open transaction is deleted first,
    ''' because StartUp reloads everything from the new folder and reopens the ports. Cases 0 and 1
    ''' both return to POSData with an empty prefix; case 0 also resets the title and the store menu
    ''' text. Afterwards the tender screen is closed and the cashier logs in again.
    ''' </summary>
    Public Sub SwapDBs(ByVal TypeSwap As Byte) 'Gets data from revere databases here and puts it in current databases. 
        'TypeSwap = 0 if leaving training mode and returning to store #1.   = 1 if swapping to store 1 from store2.  = 2 if swapping from Store1 to Store #2.  = 3 if going into training mode.

        PutStandby(0)

        'update date , time and category, related data
        PutCRVariables(0) 'save vairables to database
        PutCRVariables(2)

        'now we start.
        If sys(47) <> 0 Then
            PoleDisplayExternal(8, 0)

            ' Closed here because StartUp reopens it when the new data set has sys(47) nonzero.
            If serialPort.IsOpen = True Then serialPort.Close()

        End If

        If sys(132) <> 0 Then
            If serialPortScale.IsOpen = True Then serialPortScale.Close()
        End If

        ' The in-progress transaction is removed from the data set being left; both click handlers
        ' warn that it will be lost before calling this.
        If LinesInTrans > 0 Then   'if transaction is in PROCESS
            DeleteTrans() 'remove this transaction from the current database
            ClearTransActionInfo(1)
        End If

        Select Case TypeSwap
            Case 0
                POSPath = LocalPath & "\POSData\"
                pubTrainMode = ""
                pubConnectionWithFolder = pubConnectionUpToRE & POSPath

                StartUp()
                Dim msg0 As String
                msg0 = "TRAINING MODE = OFF"
                If AlternateCompanyToolStripMenuItem.Enabled = True Then
                    msg0 = msg0 & "  Store #1 (Primary) is Now Active."
                End If
                MessageBox.Show(msg0, "Training Mode Off", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                If AlternateCompanyToolStripMenuItem.Enabled = True Then
                    Me.Text = "BriraRo Plus (Register 1) - Store #1"
                Else
                    Me.Text = "BriraRo Plus (Register 1)"
                End If
                ' The menu text doubles as the store state that
                ' AlternateCompanyToolStripMenuItem_Click tests, so leaving training mode resets
                ' it to point at store 2.
                AlternateCompanyToolStripMenuItem.Text = "Go To Store #2"

            Case 1 'Leaving Secondary store for primary
                POSPath = LocalPath & "\POSData\"
                pubTrainMode = ""
                pubConnectionWithFolder = pubConnectionUpToRE & POSPath

                StartUp()
                MessageBox.Show("Store #1 (Primary Store) Now Active.", "Swapping Stores", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Case 2 'Going from Store #1 to Store #2
                POSPath = LocalPath & "\Store2\"
                pubTrainMode = "B"
                pubConnectionWithFolder = pubConnectionUpToRE & POSPath

                StartUp()
                MessageBox.Show("Store #2 (Secondary Store) Now Active.", "Swapping Stores", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Case 3 'Going into training mode: the first time, the training databases start as copies of the store's.
                Directory.CreateDirectory(LocalPath & "\TrainMode")
                For Each BaseName As String In {"RPOS.db3", "Receipts.db3", "History.db3", "Inventory.db3", "Touch.db3"}
                    ' Each missing training file is copied from the data set active at that moment
                    ' (POSPath plus its prefix), so entering training from store 2 seeds it from
                    ' the "B" files. Training files that already exist are kept.
                    If File.Exists(LocalPath & "\TrainMode\T" & BaseName) = False Then File.Copy(POSPath & pubTrainMode & BaseName, LocalPath & "\TrainMode\T" & BaseName)
                Next
                POSPath = LocalPath & "\TrainMode\"
                pubTrainMode = "T"
                pubConnectionWithFolder = pubConnectionUpToRE & POSPath

                StartUp()
                MessageBox.Show("TRAINING MODE = ON", "Training Mode On", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Select

        pubConnectionWithFolder = pubConnectionUpToRE & POSPath
        CloseTenderScrn() 'a tender screen kept from a void holds the connection to the databases left
        ' LogIn runs after StartUp so the title picks up the cashier; if logon fails it closes the
        ' form.
        LogIn()

    End Sub

    Private Sub TrainingModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrainingModeToolStripMenuItem.Click

        If LinesInTrans > 0 Then
            If MessageBox.Show("The transaction in progress will be lost." & "  Do you still want to switch to or from training mode?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        ' The check mark is set before the swap: checked when entering training, unchecked when
        ' leaving it.
        TrainingModeToolStripMenuItem.Checked = pubTrainMode <> "T"
        If pubTrainMode = "T" Then
            SwapDBs(0)
        Else
            SwapDBs(3)
        End If

    End Sub

    Private Sub AlternateCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlternateCompanyToolStripMenuItem.Click

        ' pwtest(34, 0) returning 1 stops the switch before anything changes.
        If pwtest(34, 0) = 1 Then Exit Sub

        If LinesInTrans > 0 Then
            If MessageBox.Show("The transaction in progress will be lost." & "  Do you still want to switch stores?", "BriraRo Plus", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        'Doing this from store #1
        If AlternateCompanyToolStripMenuItem.Text = "Go To Store #2" Then
            AlternateCompanyToolStripMenuItem.Text = "Go To Store #1"
            SwapDBs(2)
        Else
            AlternateCompanyToolStripMenuItem.Text = "Go To Store #2"
            SwapDBs(1)
        End If

    End Sub

    ''' <summary>
    ''' Sends "W" plus a carriage return to the scale, waits sys(134) × 100 milliseconds (e.g. 5
    ''' gives 500 ms), then reads whatever has arrived. Characters 13 and 14 of the reply must be
    ''' "00"; on success characters 2 to 8 are returned as the weight text. A reply shorter than 13
    ''' characters yields an empty code and so "NO", and any exception while writing or reading also
    ''' gives "NO".
    ''' </summary>
    Public Function ScaleGetQty() As String
        Dim Err1 As String = ""
        Dim ScaleResponse As String = ""
        Dim RetValue As String
        Dim myWaitInterval As Short
        Dim Grams As String = "W" & vbCr
        myWaitInterval = CShort(sys(134) * 100)
        Try
            serialPortScale.Write(Grams)
            Threading.Thread.Sleep(myWaitInterval)
            ScaleResponse = serialPortScale.ReadExisting
            Err1 = Mid(ScaleResponse, 13, 2)
            ScaleResponse = Mid(ScaleResponse, 2, 7)
            If Err1 <> "00" Then
                RetValue = "NO"
                Return RetValue
            End If
            RetValue = ScaleResponse
        Catch ex As Exception
            RetValue = "NO"
        End Try
        Return RetValue
    End Function

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        If sys(132) = 0 Then Exit Sub
        Dim Temp1 As String = ScaleGetQty()
        If Temp1 = "NO" Then
            Beep()
            MessageBox.Show("Scale Error", "Scale Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The weight is entered as "=" then the scale text then Enter, so it must stay exactly as
        ' the scale sent it.
        TextBox1.Text = "=" & Temp1
        TextBox1_Click(sender, New System.EventArgs())
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        If pubTrainMode = "T" Then
            MessageBox.Show("There is no Backup in Training Mode.", "Training Mode Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Backup.ShowDialog()
        Backup.Dispose()
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        ' pwtest(36, 0) returning 1 blocks the paid-out dialog.
        If pwtest(36, 0) = 1 Then Exit Sub
        PaidOut.ShowDialog()
        PaidOut.Dispose()
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        MsgBox("Your Version of BriraRo is: 4.0.6.1." & _
               "    Select OK to see the latest version.  You will need to EXIT BriraRo to install the upgrade patch.", MsgBoxStyle.OkOnly, "Check for Upgrades")
        ' The notice is shown first; the connection is checked only after it is dismissed, and
        ' nothing is opened when offline.
        If IsConnectionAvailable() = False Then
            MessageBox.Show("Connection Unavailable", " ", MessageBoxButtons.OK)
            Exit Sub
        End If
        System.Diagnostics.Process.Start("www.sample-vendor.example/patch.htm")

    End Sub

    ''' <summary>
    ''' Turns a tax-inclusive line price into a net price when pubNoTaxFlag exempts that line's tax.
    ''' Flag 1 matches all three taxes; 2, 3 and 4 match tax 1, 2 or 3 alone; 5 matches taxes 1 and
    ''' 2, 6 taxes 1 and 3, and 7 taxes 2 and 3. A matching line gets wpSTax set to 0, and a
    ''' non-matching line is left untouched. Tax codes other than 1 to 3 leave the price unchanged.
    ''' </summary>
    Private Sub NewInclusiveTaxPrice(ByVal WhichLine As Integer)
        Dim TaxRate As Decimal = 0
        Select Case wpSTax(WhichLine)
            Case 0
                TaxRate = 0
            Case 1
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 2 Or pubNoTaxFlag = 5 Or pubNoTaxFlag = 6 Then
                    TaxRate = pubTax1Rate
                    wpSTax(WhichLine) = 0
                Else
                    Exit Sub
                End If
            Case 2
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 3 Or pubNoTaxFlag = 5 Or pubNoTaxFlag = 7 Then
                    TaxRate = pubTax2Rate
                    wpSTax(WhichLine) = 0
                Else
                    Exit Sub
                End If
            Case 3
                If pubNoTaxFlag = 1 Or pubNoTaxFlag = 4 Or pubNoTaxFlag = 6 Or pubNoTaxFlag = 7 Then
                    TaxRate = pubTax3Rate
                    wpSTax(WhichLine) = 0
                Else
                    Exit Sub
                End If
        End Select

        If TaxRate > 0 Then
            ' Removes the tax contained in the price: a price of 110 at a rate of 10 loses 110 /
            ' 110 × 10 = 10, leaving 100. The result is then rounded to pubdecimals places with
            ' halves away from zero. A zero rate skips this step even though wpSTax was already
            ' cleared.
            wpPrice(WhichLine) -= ((wpPrice(WhichLine) / (100 + TaxRate)) * TaxRate)
            wpPrice(WhichLine) = CDec(Math.Round(wpPrice(WhichLine), CInt(pubdecimals), MidpointRounding.AwayFromZero))
        End If


    End Sub

    ''' <summary>
    ''' Stores the current transaction under a negative number and clears it from the register.
    ''' Serial-numbered items are refused, and a counter kept between 1001 and 20000 supplies the
    ''' number. The user confirms a reference that defaults to the customer code, or to the negative
    ''' number when there is none.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem21.Click
        Dim ReF1 As String = ""
        Dim SavedTrans As Integer = 0
        Dim BadSerialNum As Byte = 0
        Dim Transnum As Integer = 0

        Dim TNumef As Object
        If LinesInTrans < 1 Then
            Beep()
            MessageBox.Show("Transaction is Empty.", "Transaction NOT Saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A serial number on any single line blocks saving the whole transaction.
        For Loopy As Integer = 1 To LinesInTrans
            If wpSerialNum(Loopy) <> "" Then
                BadSerialNum = 1
            End If
        Next

        If BadSerialNum = 1 Then
            MessageBox.Show("Saved Transactions cannot contain Serial Number Items.", "Transaction NOT Saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Example: a counter of 0 becomes 1 and then 1001; 20000 becomes 20001 and wraps to 1001;
        ' 1500 simply becomes 1501.
        pubSavedTransNum += 1
        If pubSavedTransNum < 1000 Then pubSavedTransNum = 1001 'starts at 1001 because 1000 would be the master number
        If pubSavedTransNum > 20000 Then pubSavedTransNum = 1001 'starts at 1001 because 1000 would be the master number

        ' The stored number is the counter negated, so 1001 becomes -1001.
        SavedTrans = pubSavedTransNum * -1
        If CustCode = "" Then
            TNumef = SavedTrans
        Else
            TNumef = CustCode
        End If

        ReF1 = InputBox("" & vbLf & "" & vbLf & "" & vbLf & "" & vbLf & "Enter or change Reference: ", _
                        "Reference for Saved Transaction", CStr(TNumef)).ToString
        ' An empty answer, which is also what Cancel returns, undoes the counter step so the same
        ' number is used next time.
        If ReF1 = "" Then
            pubSavedTransNum -= 1
            Exit Sub
        End If
        TNumef = ReF1
        ' Any receipt already stored under the same negative number is deleted before writing,
        ' which matters once the counter wraps and numbers repeat.
        TenderScrn.DeleteReceipts(SavedTrans, 1)
        pubHoldDate = Today
        pubInternationalTnum = SavedTrans

        TfileBinary(1)

        If PubBinaryLocation < 0 Then  'can read from T-file

        End If
        ' pubTNumInteger is swapped to the saved number only for PutPastTransInfo and then
        ' restored, so the live transaction number is unchanged.
        Transnum = pubTNumInteger
        pubTNumInteger = SavedTrans
        TenderScrn.PutPastTransInfo(CStr(TNumef))
        pubTNumInteger = Transnum

        PutCRVariables(11)
        DeleteTrans()
        ClearTransActionInfo(1)
        MessageBox.Show("Saved Transaction, Referenced As:  " & TNumef, "Transaction Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem22.Click
        Standby.ShowDialog()
        Standby.Dispose()
    End Sub

    ''' <summary>
    ''' Decides the trial state from the stored expiration text. Empty text with sys(31) 0, or
    ''' "O/R", starts a new trial; empty text with sys(31) 1 counts as expired; "Bad" expires at
    ''' once. Any other text is checked by BreakCode against the stored code and then parsed as the
    ''' end date. Fewer than 0 days left expires the program, and fewer than 14 shows a warning.
    ''' </summary>
    Private Sub CheckExpireDate()
        Dim ExpireString As String
        Dim theExpirationDate As String
        Dim DaysToExpire As Integer
        Dim culture As CultureInfo = CultureInfo.InvariantCulture

        If pubTrainMode = "" Then
            ' Store 1 requires System.db3; when it is missing the form closes.
            If Not IO.File.Exists(POSPath & "System.db3") Then
                MessageBox.Show("System.db3 database missing!", "Database Missing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Close()
                Exit Sub
            End If
        End If

        theExpirationDate = getExpirationDate(0)

        ' The trial prompt appears whenever the text is empty, before sys(31) is tested, so empty
        ' text with sys(31) 1 still asks and then counts as expired.
        If Trim(theExpirationDate) = "" Then
            Dim message As String = "You are about to start the 30-day BriraRo Plus trial period.  If you want to start now, select OK.  If you do not want to start now, select CANCEL."
            If MessageBox.Show(message, "Beginning 30-day Trial", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.Cancel Then
                Close()
                Exit Sub
            Else
                CreateShortCutOnDesktop()
                message = "A Red BRIRARO PLUS Icon has been added to your desktop."
                MessageBox.Show(message, "New Desktop Icon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            End If
        End If

        If (Trim(theExpirationDate) = "" And sys(31) = 0) Or Trim(theExpirationDate) = "O/R" Then

            ' For a new trial, the stored start is today minus 15 days and the end is today plus
            ' 30 days, both in the invariant "r" format. The end text is also encoded with
            ' MakeCode so later starts can check it.
            Dim myStart As Date = Today
            myStart = myStart.AddDays(-15)
            Dim myEnd As Date = Today.AddDays(30)
            Dim EndString As String
            Dim StartString As String
            StartString = myStart.ToString("r", culture)
            EndString = myEnd.ToString("r", culture)

            ExpireString = MakeCode(EndString)
            PutExpirationDate(EndString, StartString, 0, ExpireString) 'Designation 0 is encodes expiration date.
            sys(31) = 1
            pubExpireDate = myEnd
            pubOKtoWritetoDB = 1
            Exit Sub
        ElseIf Trim(theExpirationDate) = "" And sys(31) = 1 Then
            DaysToExpire = -1
        Else
            If Trim(theExpirationDate) = "Bad" Then
                pubExpired = 1
                Exit Sub
            End If
            ExpireString = getExpirationDate(2)
            ' A nonzero result from BreakCode means the text and its code disagree and the program
            ' is flagged expired; the date is still parsed and the day count checked below.
            If BreakCode(ExpireString, theExpirationDate) <> 0 Then
                ExpireString = "The Expiration Date has been modified outside this program.  Contact support at at www.sample-vendor.example."
                MessageBox.Show(ExpireString, "Computer Date Inconsistency", MessageBoxButtons.OK, MessageBoxIcon.Error)
                pubExpired = 1
            End If

            ' The days left come from DateDiff by calendar day against Now. For example, an end
            ' date 10 days ahead gives 10, which triggers the warning.
            pubExpireDate = Date.Parse(theExpirationDate, culture, System.Globalization.DateTimeStyles.RoundtripKind)
            DaysToExpire = CInt(DateDiff(DateInterval.Day, Now, pubExpireDate))
        End If

        If DaysToExpire < 0 Then
            MsgCommon(6)
            pubExpired = 1
        ElseIf DaysToExpire < 14 Then
            ExpireString = "Days Until Expiration:  " & DaysToExpire.ToString & vbCrLf & vbCrLf & "Renew at www.sample-vendor.example"
            ExpireString = ExpireString & vbCrLf & vbCrLf & _
                "Or if you are connected to the internet, click HELP on the top line menu, then 'Extend Expiration Date Web Site' on the drop down menu."
            MessageBox.Show(ExpireString, "Expiring Soon", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Compares today with the date text from getExpirationDate(1). At startup, more than 30 days
    ''' ahead flags the program expired, 16 to 30 days ahead only warns, and 15 or fewer does
    ''' nothing. From the date button, it sets PassBackFromFormByte to 1 when the date is less than
    ''' 14 days in the past or lies ahead. An empty stored text changes nothing.
    ''' </summary>
    Public Sub CheckForDateChange(FromWhere As Byte)  '0 if called from program start and 1 if called from date button (Rocking)

        Dim ExpireString2 As String
        Dim ExpireDate2 As Date
        Dim DaysToExpire As Integer
        Dim culture As CultureInfo = CultureInfo.InvariantCulture
        ' At startup this check is skipped once CheckExpireDate has already expired the program.
        If pubExpired = 1 And FromWhere = 0 Then
            Exit Sub
        End If

        ExpireString2 = getExpirationDate(1)
        ExpireString2 = Trim(ExpireString2)

        If ExpireString2 = "" Then Exit Sub

        ExpireDate2 = CDate(Date.Parse(ExpireString2, culture, System.Globalization.DateTimeStyles.RoundtripKind))
        DaysToExpire = CInt(DateDiff(DateInterval.Day, Now, ExpireDate2))
        If FromWhere = 0 Then
            If DaysToExpire > 30 Then
                ExpireString2 = "The computer's current date is over 30 days prior to the day the Expiration Code was issued."
                MessageBox.Show(ExpireString2, "Computer Date Inconsistency", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                pubExpired = 1
            ElseIf DaysToExpire > 15 Then
                ExpireString2 = "Check your computer's date.  The current date on your computer is prior to the day your expiration Code was issued.   "
                ExpireString2 = ExpireString2 & "If your computer's date is correct, you will need to contact SampleCo at support@sample-vendor.example to straighten this out.  "
                ExpireString2 = ExpireString2 & "You may continue to use this version for another 15 days after which, if not corrected, you will need to switch to the free version."
                MessageBox.Show(ExpireString2, "Computer Date Inconsistency", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        ElseIf FromWhere = 1 AndAlso DaysToExpire > -14 Then
            PassBackFromFormByte = 1  'Signals Date Button on TenderScrn that the date passed
            'the only way to get here is if date has passed and just renewed.  Don't need the form here.
        End If


    End Sub

    ''' <summary>
    ''' Requires an internet connection. Without a valid registration number the user is sent to
    ''' request one, and Cancel closes the main form; with one, the number is shown so it can be
    ''' written down. On every path that does not close, the renewal page is opened afterwards.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim CrapyString As String

        If IsConnectionAvailable() = False Then
            MessageBox.Show("Connection Unavailable", " No Internet Connection", MessageBoxButtons.OK)
            Exit Sub
        End If

        If CheckRegNumber(pubRegistrationNo) = 0 Then
            CrapyString = "You must have a Free Registration Code to use BriraRo Plus.  Click OK to Request the Free Registration Code."
            If MessageBox.Show(CrapyString, "Need Registration Code", MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = DialogResult.Cancel Then
                Close()
                Exit Sub
            Else
                System.Diagnostics.Process.Start("www.sample-vendor.example/register.htm")
            End If
        Else
            MessageBox.Show("During the order, you will need your Registration Code:  " & pubRegistrationNo & "   " & _
                            "Write it down so you will have it.", "Your Registration Code", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        System.Diagnostics.Process.Start("www.sample-vendor.example/renew.htm")
    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem25.Click
        MsgCommon(7)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ' Codes can be entered only in store 1, the same data set where the expiry checks run.
        If pubTrainMode <> "" Then
            MessageBox.Show("Cannot Enter Code in Training Mode or in Store #2.", "Go to Primary Store", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        PassBackFromFormInteger = 1
        Registration.ShowDialog()
        Registration.Dispose()
        ' Extending needs a Registration Code, which the refusal names: it is entered next (mode 0).
        If CheckRegNumber(pubRegistrationNo) = 0 Then
            PassBackFromFormInteger = 0
            Registration.ShowDialog()
            Registration.Dispose()
        End If
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem26.Click
        PassBackFromFormByte = 1
        SelectPrinter.ShowDialog()
        SelectPrinter.Dispose()
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem27.Click
        Dim Original As Integer = 3
        RePrint(Original)
    End Sub

    ''' <summary>
    ''' Looks up the product number entered for the next line (index LinesInTrans + 1) as a SKU in
    ''' the Products table of the active data set's Inventory.db3. On a match the entry is replaced
    ''' by that row's ProductCode and clssPassByteBetweenSubs is 0. With no match, or on an error,
    ''' the flag is 1 and the entry is left as typed.
    ''' </summary>
    Public Sub checkSKU()

        Dim dbPath As String = pubConnectionWithFolder & pubTrainMode & "Inventory.db3" & ";busy_timeout=1000"
        Dim cmd As SQLiteCommand
        Dim con As SQLiteConnection
        Dim dr As SQLiteDataReader = Nothing

        Dim sql As String = "SELECT * FROM Products WHERE SKU = @SKU"  'SKU is product Number.

        con = New SQLiteConnection(dbPath)
        cmd = New SQLiteCommand(sql, con)
        Try
            con.Open()
            cmd.Parameters.AddWithValue("@SKU", wpProductNum(LinesInTrans + 1))

            dr = cmd.ExecuteReader()

            If Not dr.HasRows Then
                clssPassByteBetweenSubs = 1
                dr.Close()
                con.Close()
                Exit Sub
            End If
            clssPassByteBetweenSubs = 0
            ' Only the first matching row is used when several products share a SKU.
            dr.Read()
            wpProductNum(LinesInTrans + 1) = NulltoEmpty(dr("ProductCode"))
            dr.Close()
            con.Close()
        Catch ex As Exception
            ' A failed query leaves the SKU as not found.
            clssPassByteBetweenSubs = 1
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        Finally
            ' Finally closes the reader and connection again after the explicit closes on the
            ' other paths, so every path ends with them closed.
            If dr IsNot Nothing Then dr.Close()
            cmd.Dispose()
            con.Close()

        End Try

    End Sub

End Class
