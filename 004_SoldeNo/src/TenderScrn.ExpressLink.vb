' Runs one card transaction through the external X-Charge client (a sale or debit purchase, a
' void, or one of three kinds of return) by building a command line and passing it to
' XLink.ExecuteXCClient. It then reads the result file named in that command. The outcome goes
' back to the caller through clsspassback: 0 for failure or cancel, 2 for success, and 4 for a
' sale approved for less than was asked. The ID that a sale reads from the result file is stored
' in pubholdLastRefNum, and a later void sends it back. Every error path ends at LabTenderExit,
' which sets clsspassback to 0.
Imports System.IO

Partial Public Class TenderScrn
    Inherits Form

    Public Sub ExpressLink(ByVal SaleorVoid As Integer)

        'SaleorVoid = 0 (Sale or Input) SaleorVoid = 1 (Void)

        Dim szCommand As String
        Dim nInFileHandle%, nRetryBase%
        Dim szMessage$
        Dim nRetryCount%
        Dim szEmployee$, szPrintOnReceipt$
        Dim szInput$ = ""
        Dim szResponse$ = ""
        Dim sMessage$ = ""
        Dim szLine$ = ""
        Dim szTemp$ = ""
        Dim bDirectProcessing As Boolean, nLoopCount%
        Dim szUserId$, szPassword$

        On Error Resume Next
        ' The old result file is deleted first so that a stale outcome from an earlier transaction
        ' is never read. Resume Next covers the case where no file exists.
        FileSystem.Kill(POSPath + "Xresultfile.txt")
        Application.DoEvents()

        On Error GoTo LabTenderError

        ' Login credentials are sent only when sys(18) is 1. Otherwise both values go out blank.
        If sys(18) = 1 Then
            szPassword = EmployeePassWord
            szUserId = EmployID
        Else
            szPassword = ""
            szUserId = ""
        End If

        If Trim(EmployeeName) <> "" Then
            szEmployee = EmployeeName
            ' The name is wrapped in double quotes so that a name containing spaces stays a single
            ' /CLERK argument.
            szEmployee = Chr(34) & szEmployee & Chr(34)
        Else
            szEmployee = ""
        End If


        If SaleorVoid = 0 Then 'Used if a Sale or Input is Being Processed

            ' The client prompts for a signature and suppresses its own receipt only for non-debit
            ' sales with sys(17) set. These are the same conditions that trigger CopySignature at
            ' the end.
            If sys(17) <> 0 And DebitTrans <> 1 Then
                szPrintOnReceipt = " /PROMPTSIGNATURE" & " /PRINTRECEIPT:0"
            Else
                szPrintOnReceipt = ""
            End If

            szCommand = " /LOCKTRANTYPE" & " /AMOUNT:" & pubPassAmounttoCC & " /LOCKAMOUNT"
            szCommand = szCommand & " /RECEIPT:" & TNumString & " /LOCKRECEIPT"
            szCommand = szCommand & " /CLERK:" & szEmployee & " /LOCKCLERK"
            szCommand = szCommand & " /USERID:" & szUserId & " /PASSWORD:" & szPassword
            szCommand = szCommand & " /RESULTFILE:" & POSPath & "Xresultfile.txt"
            szCommand = szCommand & szPrintOnReceipt
            szCommand = szCommand & " /STAYONTOP /SMARTAUTOPROCESS /AUTOCLOSE /HIDEMAINMENU /SMALLWINDOW"
            szCommand = szCommand & " /PARTIALAPPROVALSUPPORT:T"

            If DebitTrans = 1 Then
                szInput = "/TRANSACTIONTYPE:Debitpurchase" & szCommand
            Else
                szInput = "/TRANSACTIONTYPE:Purchase" & szCommand
            End If


        ElseIf SaleorVoid = 1 Then   'Used if a Void of any type is Being Processed

            ' The void targets the transaction ID saved by the last successful sale's result-file
            ' parse.
            szInput = "/TRANSACTIONTYPE:VOID" & " /LOCKTRANTYPE" & " /XCTRANSACTIONID:" & pubholdLastRefNum
            szInput = szInput & " /CLERK:" & szEmployee & " /LOCKCLERK"
            szInput = szInput & " /USERID:" & szUserId & " /PASSWORD:" & szPassword
            szInput = szInput & " /RESULTFILE:" & POSPath & "Xresultfile.txt /RECEIPT:" & TNumString
            szInput = szInput & " /STAYONTOP /SMARTAUTOPROCESS /AUTOCLOSE /HIDEMAINMENU /SMALLWINDOW"


        ElseIf SaleorVoid = 2 Or SaleorVoid = 3 Or SaleorVoid = 4 Then 'Used if a Return of any type is Being Processed

            Select Case SaleorVoid

                Case 2 'Used For Reversing a Return Depending on Slip Eject
                    ' This branch tests DebitTrans <> 0, while the sale path tests DebitTrans = 1,
                    ' so any nonzero value counts as debit here.
                    If DebitTrans <> 0 Then
                        szInput = "/TRANSACTIONTYPE:DEBITRETURN /RECEIPT:" & TNumString & " /LOCKTRANTYPE"
                    Else
                        szInput = "/TRANSACTIONTYPE:RETURN /RECEIPT:" & TNumString & " /LOCKTRANTYPE"
                    End If

                Case 3 'Used For Direct Entry (Changeing Return Amt) Then Forced Refund

                    szInput = "/TRANSACTIONTYPE:DEBITRETURN /RECEIPT:" & TNumString

                Case 4 'Used For Normal X-Link Refund

                    ' A normal refund takes its receipt from slot 13 of pubHoldRefPosition. It
                    ' overwrites the amount with Val of slot 13 of pubHoldRefNums, so "12.50"
                    ' becomes "12.5".
                    szInput = "/TRANSACTIONTYPE:DEBITRETURN /RECEIPT:" & pubHoldRefPosition(13).ToString
                    pubPassAmounttoCC = CStr(Val(pubHoldRefNums(13)))

            End Select

            ' All three return types share the clerk, amount, credentials and result-file
            ' settings. Only case 2 locks the transaction type.
            szInput = szInput & " /CLERK:" & szEmployee
            szInput = szInput & " /AMOUNT:" & pubPassAmounttoCC & " /LOCKCLERK"
            szInput = szInput & " /USERID:" & szUserId & " /PASSWORD:" & szPassword
            szInput = szInput & " /RESULTFILE:" & POSPath & "Xresultfile.txt"
            szInput = szInput & " /STAYONTOP /SMARTAUTOPROCESS /AUTOCLOSE"

        End If


        bDirectProcessing = True

        nLoopCount = 0
        ' The call is repeated only while it returns 0, meaning the client could not start, and
        ' the user keeps choosing Retry. Cancel reports failure with 0. Any other return value
        ' ends the loop, and the result file decides the outcome.
        While nLoopCount = 0               '// Loop while error condition
            Select Case XLink.ExecuteXCClient(szInput, bDirectProcessing)
                Case 0 'Failure - connection error
                    Beep()
                    If MessageBox.Show("XCharge is in USE or cannot be started!", _
                        "BriraRo Plus", _
                        MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) _
                         = DialogResult.Cancel Then

                        nLoopCount = 1
                        clsspassback = 0

                        Exit Sub
                    End If
                    nLoopCount = 0
                Case Else 'Completed - any outcome
                    nLoopCount = 1
            End Select
        End While
        ' From here on, file errors go to the retry handler.
        On Error GoTo LabTenderGoBack

        ' A missing result file is treated as a silent failure.
        If File.Exists(POSPath + "Xresultfile.txt") = False Then
            clsspassback = 0
            Exit Sub
        End If

        nInFileHandle = FreeFile()


        FileOpen(nInFileHandle, POSPath & "Xresultfile.txt", OpenMode.Input)
        ' With Resume Next, a short or empty file leaves the response and message as "" instead of
        ' raising an error.
        On Error Resume Next
        Input(nInFileHandle, szResponse)    ' Card Action Response.
        Input(nInFileHandle, sMessage)

        szTemp = UCase(Trim(szResponse))    ' Card Action Response.
        ' Only the last seven characters of the first field are compared, so any response ending
        ' in "SUCCESS" counts as approved.
        szResponse = Strings.Right(Trim(szTemp), 7)

        ' Voids and returns stop here with a message. Only sales go on to parse the details.
        If szResponse = "SUCCESS" And SaleorVoid > 0 Then
            FileSystem.FileClose(nInFileHandle)

            If SaleorVoid = 1 Then
                szMessage = " Voided/Reversed."
            Else
                szMessage = " Returned."
            End If

            MessageBox.Show("The Card's Charge was" & szMessage, _
                            "Card Reversed", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            clsspassback = 2
            Exit Sub

        ElseIf SaleorVoid > 0 Then

            FileSystem.FileClose(nInFileHandle)
            MessageBox.Show("Voiding or Returning of Charged Amount Has Failed." & _
                            "  Must seperately void or return card from within X-Charge ExpressLink.", _
                        "Void or Return Failed", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            clsspassback = 0
            Exit Sub
        End If

        If szResponse = "SUCCESS" Then
            ' The counter starts at 1 and the loop ends when it passes 20, so at most 20 lines are
            ' read.
            nLoopCount = 1                           ' Loop, collecting input-lines until EOF
            Do
                Input(nInFileHandle, szLine)

                If UCase(Strings.Left(szLine, 7)) = "AMOUNT=" Then
                    'Get Requested Amount Asked for Vs Approved Amount
                    ' from input-line, assign requested amount.

                    DollarsAsked = CDec(Val(Mid(szLine, 8, Len(szLine) - 7)))

                ElseIf UCase(Strings.Left(szLine, 15)) = "XCTRANSACTIONID" Then

                    ' Mid from position 17 drops the 15-character key and its separator, leaving
                    ' only the ID.
                    pubholdLastRefNum = Mid(szLine, 17, Len(szLine) - 16)

                ElseIf UCase(Strings.Left(szLine, 11)) = "ACCOUNTTYPE" Then

                    ' Position 13 skips the 11-character key plus its separator.
                    clssCardType = GetCardType(Mid(szLine, 13, Len(szLine) - 12))

                ElseIf UCase(Strings.Left(szLine, 7)) = "APPROVE" Then
                    'Get Approved Amount
                    ' from input-line, assign Approved Total Amount.
                    DollarsApproved = CDec(Val(Mid(szLine, 16, Len(szLine) - 15)))
                    ' Parsing stops at the approval line, so the amount, ID and account-type lines
                    ' are used only if they come before it.
                    Exit Do

                End If
                nLoopCount = nLoopCount + 1

            Loop Until nLoopCount > 20

        End If

        FileSystem.FileClose(nInFileHandle)
        On Error GoTo LabTenderError

        If szResponse = "SUCCESS" Then

            ' DollarsAsked and DollarsApproved are not locals, so a line missing from the file
            ' leaves its earlier value in place. For example, asked 50.00 and approved 30.00 gives
            ' 4, a partial approval.
            If DollarsApproved < DollarsAsked Then

                clsspassback = 4

            Else
                clsspassback = 2

            End If

        Else
            FileSystem.FileClose(nInFileHandle)
            On Error GoTo LabTenderError
            ' sMessage is the second field of the result file, normally the client's reason for
            ' the failure.
            MessageBox.Show("Processing Failed:  " & sMessage, _
                            "Returning to Tender Window", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            clsspassback = 0

        End If

        If sys(17) <> 0 And clsspassback <> 0 And DebitTrans <> 1 And SaleorVoid = 0 Then
            CopySignature()

        End If

        Exit Sub


LabTenderGoBack:

        ' Only file-access errors 70 and 53 are retried. Any other error falls through to
        ' LabTenderError.
        If Err.Number = 70 Or _
             Err.Number = 53 Then

            nRetryCount += 1

            ' nRetryBase is never assigned, so counts 1 to 4 retry silently after a busy loop and
            ' DoEvents. The fifth failure asks the user, and Retry resets the count.
            If nRetryCount < nRetryBase + 5 Then
                Dim nndex As Integer

                For nndex = 1 To 10000
                Next

                Application.DoEvents()
                ' Resume runs the failing statement again.
                Resume
            End If

            If MessageBox.Show(ErrorToString, _
                       "BriraRo Plus", _
                       MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) _
                       = DialogResult.Retry Then
                nRetryCount = 0

                Application.DoEvents()
                Resume
            End If
            Resume LabTenderExit
        End If

LabTenderError:

        ' The message shows both the error text and the error number.
        szMessage = "Error:  " & _
                    ErrorToString(Err.Number) & _
                    " " & Err.Number

        MessageBox.Show(szMessage, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)

        Resume LabTenderExit

LabTenderExit:
        ' Every handled error ends here, so the caller always sees 0 after an exception.
        clsspassback = 0

    End Sub


End Class
