' Runs the registration dialog in one of two modes, chosen by the shared PassBackFromFormInteger
' before the form is shown. In mode 0 it checks a registration code with CheckRegNumber and saves
' it in pubRegistrationNo through PutCRVariables(7). In mode 1 it checks an 11-character
' date-extension code, or the word PLUS21, and writes a new expiration date through
' PutExpirationDate. Load sets the labels and clssIsReged, and Button1 reads clssIsReged later.
' Enter and Escape stand in for the two buttons. Every path through Button1 closes the form.
Imports System.Globalization

Public Class Registration
    ''' <summary>
    ''' Holds the trimmed, upper-cased entry; Load first fills it with the stored registration
    ''' number so Load can test that number.
    ''' </summary>
    Private clssTemppass As String
    ''' <summary>
    ''' Load sets this to 1 when the stored registration number passes CheckRegNumber and to 0 when
    ''' it fails; mode 0 uses it to choose the message and whether a bad entry overwrites the stored
    ''' number.
    ''' </summary>
    Private clssIsReged As Byte

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Registration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifier flags, so Shift+Enter or Ctrl+Escape matches neither case.
        Dim fu As Integer = e.KeyData

        Select Case (fu)

            Case Keys.Enter
                Button1_Click(sender, New System.EventArgs)
                e.Handled = True

            Case Keys.Escape
                Button2_Click(sender, New System.EventArgs)
                e.Handled = True

        End Select

    End Sub

    ''' <summary>
    ''' Handles both modes on OK; the GoTo labels codeAccepted and endMsg split mode 1 into a shared
    ''' accept path and a shared rejection message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, w As Short
        Dim u As Integer
        Dim clssstring, clssStringExpire, clssstringToday As String
        Dim clssExpireDate, DateNow As Date
        Dim clssDateInfo As System.DateTime
        Dim clssDay, clssYear, clssShortDay As Short
        Dim clssIsCode As Integer
        Dim clssExtCode As String
        Dim isPlus21 As Byte = 0
        Dim enUSNumberFormat As CultureInfo
        enUSNumberFormat = CultureInfo.InvariantCulture

        Select Case PassBackFromFormInteger

            Case 0 ' User wants to enter reg code.
                clssTemppass = Trim(UCase(TextBox1.Text))

                ' Entering the code that is already stored closes the form with no save and no
                ' message.
                If pubRegistrationNo = clssTemppass Then
                    Me.Close()
                    Exit Sub
                End If

                If CheckRegNumber(clssTemppass) = 0 Then 'Invalid Reg Code Entered or regular user
                    'bad entry
                    If clssIsReged = 1 Then 'a registered user
                        ' An empty entry from a registered user closes the form silently and keeps
                        ' the old code.
                        If clssTemppass <> "" _
                        Then
                            MessageBox.Show("Invalid Registration Code", "Invalid Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Me.Close()
                        Exit Sub
                    Else 'not a registered user
                        ' For an unregistered user, any rejected entry, even an empty one, saves
                        ' "Not Registered" as the stored number before closing.
                        pubRegistrationNo = "Not Registered"
                        PutCRVariables(7)
                        If clssTemppass <> "" _
                            Then MessageBox.Show("Invalid Registration Code", "Invalid Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                Else ' good code entered
                    pubRegistrationNo = clssTemppass
                    PutCRVariables(7)
                    Dim n As String
                    If clssIsReged = 1 _
                      Then
                        n = CStr("New Registration Code has been Recorded.")
                    Else
                        n = CStr("Thank You for Registering.")
                    End If
                    MessageBox.Show(n, "Valid Registration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If

            Case 1 'user wants to enter date extention code  
                clssTemppass = Trim(UCase(TextBox1.Text))
                ' Code layout as read below: characters 2–3 choose the period, 4–5 are a checksum,
                ' 6 is a type letter, 7–9 a day number and 10 a year character.
                If Len(clssTemppass) <> 11 And clssTemppass <> "PLUS21" Then GoTo endMsg
                Dim clssExpCode As Byte = 0
                ' addDays stays 7 for every selector except JL (30) and PLUS21 (21), so TF, for
                ' example, adds 2 years plus 7 days.
                Dim addDays As Integer = 7 'default
                Dim addMonths As Integer = 0
                Dim addYears As Integer = 0


                Select Case Mid(clssTemppass, 2, 2)

                    Case "TF"
                        addYears = 2
                    Case "KS"
                        addYears = 99
                    Case "JL"
                        addYears = 0
                        addDays = 30
                        isPlus21 = 2
                    Case "JM"
                        addMonths = 3
                    Case "TM"
                        addMonths = 6
                    Case "EM"
                        addMonths = 9
                    Case "HG"
                        addYears = 1
                        addMonths = 3
                    Case "LW"
                        addYears = 1
                        addMonths = 6
                    Case "TW"
                        addYears = 1
                        addMonths = 9
                    ' Any selector not listed, apart from PLUS21, extends by 1 year plus the
                    ' default 7 days.
                    Case Else
                        If clssTemppass = "PLUS21" Then
                            ' A result of 1 from getExpirationDate(21) means the 21-day extension
                            ' was already recorded.
                            clssIsCode = getExpirationDate(21)
                            If clssIsCode = 1 Then
                                MessageBox.Show("Plus 21 days can only be used once.", "Emergency Extension Already Used. ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Me.Close()
                                Exit Sub
                            Else
                                addYears = 0
                                addDays = 21
                                isPlus21 = 1
                                ' PLUS21 jumps past the checksum, type letter, 14-day rule and
                                ' date checks.
                                GoTo codeAccepted
                            End If
                        Else
                            addYears = 1
                            addMonths = 0
                        End If
                End Select
                ' The checksum must equal the sum of characters 3–6 of pubRegistrationNo plus 12;
                ' for example, digits 5,0,2,1 give 8 + 12 = 20, so characters 4–5 must read "20".
                clssstring = Mid(clssTemppass, 4, 2)
                i = Convert.ToInt16(clssstring)

                For u = 0 To 3
                    clssstring = Mid(pubRegistrationNo, u + 3, 1)
                    w += Convert.ToInt16(clssstring)
                Next u 'u
                w += 12
                If i <> w Then GoTo endMsg

                'Find out which code user has entered from C = 1, E = 3, D = 99, F = 98, 0 = 0
                If Mid(clssTemppass, 6, 1) = "D" Then
                    PutExpirationDate("", "", 99, "")
                    Me.Close()
                    Exit Sub
                ElseIf Mid(clssTemppass, 6, 1) = "F" Then
                    PutExpirationDate("", "", 98, "")
                    Me.Close()
                    Exit Sub
                ElseIf Mid(clssTemppass, 6, 1) = "C" Then
                    clssExpCode = 1
                ElseIf Mid(clssTemppass, 6, 1) = "E" Then
                    clssExpCode = 3
                Else
                    clssExpCode = 0
                End If
                ' CheckForDateChange(1) signals a recent earlier code by setting
                ' PassBackFromFormByte to 1, so the flag is cleared first; JL codes (isPlus21 = 2)
                ' skip this rule.
                If isPlus21 = 0 Then
                    PassBackFromFormByte = 0
                    MainCR.CheckForDateChange(1)
                    If PassBackFromFormByte = 1 Then
                        MessageBox.Show("Cannot enter two codes within a 14 day period.  If you are having a problem, Email Support at support@vendor.example with explanation.", "Multiple Code Entries ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                End If

                ' check the date carefully
                ' first extract the day
                clssDay = Convert.ToInt16(Mid(clssTemppass, 7, 3))

                ' Formatting and parsing back through the invariant culture strips the time of
                ' day, leaving today at midnight.
                clssstringToday = System.DateTime.Now.ToString("yyyy/MM/dd", enUSNumberFormat)
                DateNow = System.DateTime.ParseExact(clssstringToday, "yyyy/MM/dd", enUSNumberFormat)
                clssstringToday = DateNow.DayOfYear.ToString()
                clssShortDay = Convert.ToInt16(clssstringToday)

                If isPlus21 = 0 Then
                    ' Accepts only when today's day-of-year lies between clssDay − 412 and clssDay
                    ' − 400; for example, clssDay 450 allows days 38 to 50.
                    If clssShortDay > clssDay - 400 Or clssShortDay < clssDay - 412 Then
                        MessageBox.Show("Your code must be entered within 10 days.  To receive a new code, Email Support at support@vendor.example with explanation.", "Code Expired (Exceeded 10-days) ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        Exit Sub
                    End If
                End If
                clssstringToday = System.DateTime.Now.ToString("yyyy/MM/dd", enUSNumberFormat)
                DateNow = System.DateTime.ParseExact(clssstringToday, "yyyy/MM/dd", enUSNumberFormat)
                clssstringToday = DateNow.Year.ToString()
                clssYear = Convert.ToInt16(clssstringToday)
                ' The expected year character is Chr(year − 2000 + 50); the previous year's
                ' character is also accepted on day-of-year 1 to 10, so a code made near the year
                ' end still works early in the new year.
                clssYear = clssYear - 2000 + 50
                clssstringToday = Chr(clssYear)
                clssstring = Mid(clssTemppass, 10, 1)
                If Not (clssstringToday = clssstring OrElse (Chr(clssYear - 1) = clssstring And clssShortDay < 11)) Then GoTo endMsg
codeAccepted:
                ' code accepted
                ' extract new expire date
                clssDateInfo = Today

                ' An expired copy is extended from today, and a current one from its existing
                ' expiration date.
                If pubExpired <> 0 Then 'Expired
                    clssExpireDate = Today
                Else 'not expired yet, add days, months or years to existing expiration date.
                    clssExpireDate = pubExpireDate
                End If
                If isPlus21 = 1 Then
                    ' PLUS21 always extends from the stored expiration date, even when that date
                    ' has already passed.
                    clssExpireDate = pubExpireDate
                End If
                ' Days, then months, then years are added; AddMonths clamps to the month's last
                ' day, so the 31st plus one month landing in a 30-day month gives the 30th.
                clssExpireDate = clssExpireDate.AddDays(addDays)
                clssExpireDate = clssExpireDate.AddMonths(addMonths)
                clssExpireDate = clssExpireDate.AddYears(addYears)
                ' "r" is the RFC1123 pattern; clssStringExpire holds today's date, the day of
                ' entry, in the same format.
                clssstring = clssExpireDate.ToString("r", enUSNumberFormat)
                clssStringExpire = clssDateInfo.ToString("r", enUSNumberFormat)
                ' extract the code mumber 
                clssExtCode = MakeCode(clssstring)
                ' The stored type code is clssExpCode for ordinary codes, 21 for PLUS21 and 30 for
                ' JL.
                If isPlus21 = 0 Then
                    PutExpirationDate(clssstring, clssStringExpire, clssExpCode, clssExtCode)
                ElseIf isPlus21 = 1 Then
                    PutExpirationDate(clssstring, clssStringExpire, 21, clssExtCode)
                ElseIf isPlus21 = 2 Then
                    PutExpirationDate(clssstring, clssStringExpire, 30, clssExtCode)
                End If
                ' Parsing the saved string back keeps the in-memory date equal to what was stored,
                ' and the expired flag is cleared.
                pubExpireDate = DateTime.Parse(clssstring, enUSNumberFormat, DateTimeStyles.RoundtripKind)
                pubExpired = 0
                MsgCommon(7)


                Me.Close()
                Exit Sub
        End Select

        ' Reached only when PassBackFromFormInteger is neither 0 nor 1.
        Me.Close() 'silent exit

        Exit Sub

' Shared rejection for wrong length, checksum mismatch and year mismatch.
endMsg:
        MessageBox.Show("Invalid Date Expiration Code!", "Invalid Code", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Me.Close()
        Exit Sub

    End Sub

    Private Sub Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'if user enters 11 char code string then clssTempPass = reg code or code ext string
        clssTemppass = pubRegistrationNo
        If PassBackFromFormInteger = 0 Then
            ' A CheckRegNumber result other than 0 or 1 leaves the labels and clssIsReged
            ' unchanged.
            If CheckRegNumber(clssTemppass) = 0 Then
                Label1.Text = "Not Registered"
                Label2.Visible = True
                clssIsReged = 0
            ElseIf CheckRegNumber(clssTemppass) = 1 Then
                Label1.Text = "Registered Copy"
                TextBox1.Text = clssTemppass
                Label2.Visible = False
                clssIsReged = 1
            End If

        ElseIf PassBackFromFormInteger = 1 Then
            Label2.Text = "Enter Code:"
            ' Mode 1 shows the current expiration date and refuses to continue without a valid
            ' stored registration number.
            Label1.Text = "Current Expiration Date:   " + pubExpireDate.ToString("dd\-MMM\-yyyy")
            Me.Text = "BriraRo Plus Extend Date"
            If CheckRegNumber(clssTemppass) = 0 Then
                MessageBox.Show("You must have a Registration Code to use BriraRo Plus.  Go to www.vendor.example for free Registration Code.", "Need Registration Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub


End Class
