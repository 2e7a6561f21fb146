' Lays out the register form's sales grid, total labels, buttons and touch-key panels to fit the
' primary screen's resolution and the touch mode held in sys(40), and handles the form's load,
' key, click and closing events. AdjustToScreenSize picks a set of size constants per resolution,
' scales the grid, stacks the labels and panels below it, and for modes 0 and 2 calls AddButtons.
' AddButtons calls OpenTouch first, which fills the shared btnPCode, btnText and btnImage arrays
' for the current clssTouchLevel, and then builds 26 keys from those arrays. Clicking a key feeds
' its product code through the same path as Enter in TextBox1, while a non-left click on a key
' switches the touch level and rebuilds the keys. ClearTransActionInfo resets the shared
' transaction state and the totals display between sales, and closing the form saves state and
' closes the serial ports.
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports System.Data.SQLite
Imports System.IO

Partial Public Class MainCR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The If chain is tested top to bottom and the first match wins, so 1366 x 768 lands in the
    ''' first branch because it is 1280 to 1370 wide and 768 to 800 high. Any size no branch lists,
    ''' 800 wide included, falls to the final Else.
    ''' </summary>
    Sub AdjustToScreenSize()
        'their are three values required to be changed According to screen resolution
        'first the Font size in the Datagrid  is adjuusted, second,  The Produrct Description for its window width and the third is the shifting of the labels
        'the three values are used in looping to adjust all the labels. 
        Dim holdSRstart As Integer
        Dim holdFontSize As Integer
        Dim holdDGVWidths As Integer() = {20, 160, 300, 90, 100, 100}
        Dim r As Rectangle = Screen.PrimaryScreen.Bounds
        Dim ScreenWidth As Integer = r.Width
        Dim ScreenHeight As Integer = r.Height
        Dim holdLabel11 As Integer
        Dim holdDespUp As Integer
        Dim holdLabelGap As Integer
        Dim Shift As Integer
        Dim Buttonshift As Integer
        Dim STDScreenWidth As Integer
        holdLabelGap = 0
        holdDespUp = 180
        If ScreenWidth >= 1280 And ScreenWidth <= 1370 And (ScreenHeight >= 768 And ScreenHeight <= 800) Then
            'this covers 1280 X 800 as well as 1280 X 768
            Me.DataGridView1.RowTemplate.Height = 22
            holdFontSize = 12
            holdSRstart = 85   'Shift of right labels
            holdLabel11 = 0
            Shift = -1
            Buttonshift = 304
            STDScreenWidth = 1440
            ' sys(40) = 1 gives the grid the most lines because every panel below it is hidden,
            ' while mode 2 gives the fewest because the medium touch panel sits under the grid.
            ' For 1280 x 800 that is 21, 11 and 12 lines.
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 21
            ElseIf sys(40) = 2 Then
                LinesOnScreen = 11
                holdDespUp = 200
                holdSRstart = 80   'Shift of right labels
            Else
                LinesOnScreen = 12
            End If
        ElseIf ScreenWidth = 1280 And ScreenHeight = 720 Then 'This is for smaller 1366 x 768 laptops
            Me.DataGridView1.RowTemplate.Height = 22
            holdFontSize = 12
            holdSRstart = 85   'Shift of right labels
            holdLabel11 = 0
            Shift = -1
            Buttonshift = 304
            STDScreenWidth = 1440
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 19
            ElseIf sys(40) = 2 Then
                LinesOnScreen = 9
                holdDespUp = 200
                holdSRstart = 76   'Shift of right labels
            Else
                LinesOnScreen = 10
            End If
        ElseIf ScreenWidth = 1440 Then 'this is the original size, 
            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95  'Shift of right labels
            holdLabel11 = 6
            Shift = 2
            Buttonshift = 344
            STDScreenWidth = 1440
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 22
            ElseIf sys(40) = 2 Then
                LinesOnScreen = 12
                holdDespUp = 220
            Else
                LinesOnScreen = 14
            End If
        ElseIf ScreenWidth = 1600 And ScreenHeight = 900 Then 'this is the original size, 
            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 6
            Shift = 2
            Buttonshift = 344
            STDScreenWidth = 1440
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 22
            ElseIf sys(40) = 2 Then
                LinesOnScreen = 11
                holdDespUp = 240
            Else
                LinesOnScreen = 14
            End If
        ElseIf ScreenWidth = 1920 Then 'this is the original size, 
            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 6
            Shift = 2
            Buttonshift = 344
            STDScreenWidth = 1440
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 28
            ElseIf sys(40) = 2 Then
                LinesOnScreen = 16
                holdDespUp = 290
            Else
                LinesOnScreen = 20
            End If
            'this size will allow for one extra digit in qty, Price and totals
            Me.DataGridView1.Columns(3).HeaderText = "                   Quantity"
            Me.DataGridView1.Columns(4).HeaderText = "                        Price"
            Me.DataGridView1.Columns(5).HeaderText = "                  Extended"

        ElseIf ScreenWidth = 1280 And ScreenHeight = 1024 Then 'this is the original size, 
            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 6
            Shift = -1
            Buttonshift = 304
            STDScreenWidth = 1440
            ' Only two line counts exist at this size, so mode 2 gets the same count as mode 0.
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 26
            Else
                LinesOnScreen = 18
            End If
        ElseIf ScreenWidth = 1280 And ScreenHeight = 960 Then 'this is the original size, 
            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 10
            Shift = -1
            Buttonshift = 304
            STDScreenWidth = 1440
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 24
            Else
                LinesOnScreen = 16
            End If
        ElseIf ScreenWidth = 1152 Then  'this is the original size, 

            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 12
            Shift = -3
            Buttonshift = 272
            STDScreenWidth = 1442
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 20
            Else
                LinesOnScreen = 12
            End If
            Me.DataGridView1.Columns(3).HeaderText = "      Quantity"
            Me.DataGridView1.Columns(4).HeaderText = "          Price"
            Me.DataGridView1.Columns(5).HeaderText = "    Extended"
        ElseIf ScreenWidth = 1024 Then  'this is the original size, 

            holdFontSize = 14
            Me.DataGridView1.RowTemplate.Height = 27
            holdSRstart = 95   'Shift of right labels
            holdLabel11 = 12
            Shift = -3
            Buttonshift = 241
            STDScreenWidth = 1446
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 17
            Else
                LinesOnScreen = 9
            End If
            Me.DataGridView1.Columns(3).HeaderText = "   Quantity"
            Me.DataGridView1.Columns(4).HeaderText = "        Price"
            Me.DataGridView1.Columns(5).HeaderText = "  Extended"
        Else
            ' The fallback branch is the only place here that sets ItIs800 to 1. That flag later
            ' selects the narrower button spacing.
            ItIs800 = 1
            holdFontSize = 10
            Me.DataGridView1.RowTemplate.Height = 16
            holdSRstart = 65   'Shift of right labels
            holdLabel11 = 4
            Shift = 0
            Buttonshift = 189
            STDScreenWidth = 1460
            If sys(40) = 1 Then 'Touch Screen
                LinesOnScreen = 20
            Else
                LinesOnScreen = 12
            End If
            Me.DataGridView1.Columns(3).HeaderText = "   Quantity"
            Me.DataGridView1.Columns(4).HeaderText = "        Price"
            Me.DataGridView1.Columns(5).HeaderText = "  Extended"
        End If

        ' Each width is the base width times ScreenWidth / STDScreenWidth, and the Double result
        ' is rounded into the Integer array. At 1920 wide, column 0 gets 1920 / 1440 * 100 =
        ' 133.3, stored as 133. At 1280 wide, column 1 gets 284.4, stored as 284.
        holdDGVWidths(0) = (ScreenWidth / STDScreenWidth * 100)
        holdDGVWidths(1) = (ScreenWidth / STDScreenWidth * 320)
        holdDGVWidths(2) = (ScreenWidth / STDScreenWidth * 490)
        holdDGVWidths(3) = (ScreenWidth / STDScreenWidth * 160)
        holdDGVWidths(4) = (ScreenWidth / STDScreenWidth * 170)
        holdDGVWidths(5) = (ScreenWidth / STDScreenWidth * 173)
        ' The grid height is LinesOnScreen plus two row heights, less holdLabel11. At 1440 wide
        ' with sys(40) = 0 that is (14 + 2) * 27 - 6 = 426 pixels.
        Panel1.Height = ((LinesOnScreen + 2) * Me.DataGridView1.RowTemplate.Height) - holdLabel11
        ' The side margin depends on what GetVersion returns. When it returns 6 on a 1920 screen,
        ' the panel is also moved to Left 17.
        If GetVersion() = 6 Then
            If ScreenWidth = 1920 Then
                Panel1.Width = Me.Width - 50
                Panel1.Left = 17
            Else
                Panel1.Width = Me.Width - 40
            End If
        Else
            Panel1.Width = Me.Width - 30
        End If
        Me.DataGridView1.Height = Panel1.Height
        ' A width of 800 only reaches this code through the fallback branch, which already set the
        ' 16 pixel row height that these labels now match.
        If ScreenWidth = 800 Then
            Label5.Height = 16
            Label6.Height = 16
            Label7.Height = 16
            Label8.Height = 16
        End If
        ' Label5, Label6 and Label7 stack downward from the grid's bottom and are right-aligned to
        ' it with Shift as an extra offset. Label8 shares Label5's top but sits Buttonshift pixels
        ' further left. All four take Label5's font style with the per-resolution size.
        Label5.Top = Panel1.Bottom
        Label5.Left = Panel1.Right - (Label5.Width + Shift)
        Label5.Font = New Font(Label5.Font.FontFamily, holdFontSize, Label5.Font.Style)
        Label6.Top = Label5.Bottom
        Label6.Left = Panel1.Right - (Label6.Width + Shift)
        Label6.Font = New Font(Label6.Font.FontFamily, holdFontSize, Label5.Font.Style)
        Label7.Top = Label6.Bottom
        Label7.Left = Panel1.Right - (Label7.Width + Shift)
        Label7.Font = New Font(Label7.Font.FontFamily, holdFontSize, Label5.Font.Style)
        Label8.Top = Panel1.Bottom
        Label8.Left = Panel1.Right - (Label8.Width + Buttonshift)
        Label8.Font = New Font(Label8.Font.FontFamily, holdFontSize, Label5.Font.Style)
        Button1.Top = Panel1.Bottom + 5
        Button2.Top = Panel1.Bottom + 5
        Button3.Top = Panel1.Bottom + 5
        Button4.Top = Panel1.Bottom + 5
        ' Button5 is always placed relative to Button6, so this order of assignments must stay.
        If ItIs800 = 0 Then
            Button6.Left = Panel1.Right - 400
            Button5.Left = Button6.Left - 200
        Else
            Button6.Left = Panel1.Right - 210
            Button5.Left = Button6.Left - 120
        End If

        With DataGridView1

            .Font = New Font("SANS SERIF", holdFontSize, FontStyle.Bold)
            .Columns(0).Width = holdDGVWidths(0)
            .Columns(1).Width = holdDGVWidths(1)
            .Columns(2).Width = holdDGVWidths(2)
            .Columns(3).Width = holdDGVWidths(3)
            .Columns(4).Width = holdDGVWidths(4)
            .Columns(5).Width = holdDGVWidths(5)
        End With 'DataGridView1


        ' Mode 0 shows the banner labels inside Panel3 and Panel4. Mode 2 hides the banner and
        ' shows the touch keys in Panel5 with the level buttons Button7 to Button10. Any other
        ' mode hides all of them.
        If sys(40) = 0 Then

            ' AddButtons builds and shows Panel5's keys and loads the touch table. Further down
            ' this branch, Panel5 is cleared and hidden again.
            AddButtons()
            Label9.Visible = True
            Label10.Visible = True 'DicountLeft2
            Label12.Visible = True 'DicountLeft3
            Panel3.Width = Panel1.Width - 40
            If ScreenWidth = 800 Then
                Panel3.Height = 120
            Else
                Panel3.Height = 180
            End If
            Panel3.Left = Panel1.Left + 20
            ' Panel3 starts holdSRstart pixels below the grid, which leaves room for the stacked
            ' total labels. Panel4 is 8 pixels smaller and pulled 4 pixels up and left.
            Panel3.Top = Panel1.Bottom + holdSRstart
            Panel4.Height = Panel3.Height - 8
            Panel4.Width = Panel3.Width - 8
            Panel4.Top = Panel3.Top - 4
            Panel4.Left = Panel3.Left - 4
            Panel4.Visible = True
            ' This processes pending window messages before the labels are brought in front of the
            ' panels.
            Application.DoEvents()
            Label9.BringToFront()
            Label10.BringToFront() 'DicountLeft2
            Label12.BringToFront() 'DicountLeft3

            Label9.Top = Panel4.Top + 2
            Label9.Left = Panel4.Left + 7
            If ScreenWidth = 800 Then
                holdLabelGap = 2
                Label9.Height = 53
                Label9.Font = New Font("Courier New", 28, FontStyle.Bold)
                Label10.Font = New Font("Courier New", 28, FontStyle.Bold)
                Label12.Font = New Font("Courier New", 20, FontStyle.Bold)
            Else
                Label9.Height = 80
                holdLabelGap = 8
            End If
            Label9.Width = Panel4.Width - 10
            Label9.Text = ""

            ' Label12 fills the left half of Panel4 and Label10 the right half, and both sit
            ' holdLabelGap below Label9. With a 1372 pixel Panel4, each is 1372 / 2 - 15 = 671
            ' wide.
            Label10.Height = Label9.Height
            Label10.Width = (Panel4.Width / 2) - 15
            Label10.Left = Panel4.Right - (Label10.Width + 5)
            Label12.Height = Label9.Height
            Label12.Width = (Panel4.Width / 2) - 15
            Label12.Left = Panel4.Left + 5
            Label10.Top = Label9.Bottom + holdLabelGap
            Label10.Text = ""
            Label12.Top = Label9.Bottom + holdLabelGap
            Label12.Text = ""

            Panel3.Visible = True
            Panel5.Controls.Clear()
            Panel5.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            Button10.Visible = False
        ElseIf sys(40) = 2 Then
            Label9.Visible = False  'type 2 is the medium touch screen
            Label10.Visible = False 'DicountLeft2
            Label12.Visible = False
            Panel3.Width = Panel1.Width - 40

            If ScreenWidth = 800 Then
                Panel3.Height = 120
            Else
                Panel3.Height = holdDespUp
            End If
            Panel3.Left = Panel1.Left + 20
            Panel3.Top = Panel1.Bottom + holdSRstart
            Panel4.Height = Panel3.Height - 8
            Panel4.Width = Panel3.Width - 8
            Panel4.Top = Panel3.Top - 4
            Panel4.Left = Panel3.Left - 4
            Panel4.Visible = True
            Panel3.Visible = True
            Application.DoEvents()
            If ScreenWidth = 800 Then
                holdLabelGap = 2
            Else

                holdLabelGap = 8
            End If
            Application.DoEvents()

            ' Panel5 is the same size as Panel4 and sits 4 pixels further up and left, so the keys
            ' overlay the banner area.
            Panel5.Height = Panel4.Height
            Panel5.Width = Panel4.Width
            Panel5.Top = Panel4.Top - 4
            Panel5.Left = Panel4.Left - 4
            ' The four level buttons form a row just above Panel3, 75 pixels apart around the
            ' screen's midline. On a 1440 screen their lefts are 580, 655, 730 and 805.
            Button7.Top = Panel3.Top - (Button7.Height + 10)
            Button7.Left = ScreenWidth / 2 - 140
            Button7.Visible = True
            Button8.Top = Panel3.Top - (Button7.Height + 10)
            Button8.Left = ScreenWidth / 2 - 65
            Button8.Visible = True
            Button9.Top = Panel3.Top - (Button7.Height + 10)
            Button9.Left = ScreenWidth / 2 + 10
            Button9.Visible = True
            Button10.Top = Panel3.Top - (Button7.Height + 10)
            Button10.Left = ScreenWidth / 2 + 85
            Button10.Visible = True

            AddButtons()
        Else
            Label9.Visible = False  'the banner goes with its panel
            Label10.Visible = False
            Label12.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            Button10.Visible = False
        End If
        ' The second-monitor layout runs only with more than one screen, sys(32) = 0 and
        ' pubMMTempOff = 0. This is the same screen test MainCR_Shown uses before showing MM.
        If pubmyScreens.Length > 1 And sys(32) = 0 And pubMMTempOff = 0 Then
            AdjustToScreenSizeMM()
        End If
    End Sub

    ''' <summary>
    ''' AddButtons rebuilds all 26 touch keys from scratch each time, so it can be called again
    ''' after OpenTouch runs for a new level. Colours are taken from RGBAnswer right after each
    ''' RGBToColor call, so that call has to come first.
    ''' </summary>
    Sub AddButtons()

        Dim holdLabx As Integer = 0
        Dim holdLaby As Integer = 0
        Dim btncounter As Integer = 0
        ' Disposing a control also removes it from its parent's Controls collection, so the loop
        ' runs backwards to keep the remaining indexes valid.
        For j As Integer = Panel5.Controls.Count - 1 To 0 Step -1
            Dim oldCtl As Control = Panel5.Controls(j)
            If oldCtl.BackgroundImage IsNot Nothing Then oldCtl.BackgroundImage.Dispose()
            oldCtl.Dispose()
        Next
        Panel5.Controls.Clear()
        Dim TheColor As Integer
        TheColor = RGBToColor(TouchColors(1))
        Panel5.BackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        ' New Button objects replace all 26 entries every time, so btnArray must hold at least 26
        ' slots.
        For I As Integer = 0 To 25
            btnArray(I) = New Button
        Next
        Dim btn As Button
        ' OpenTouch must run before the loop, because the loop reads the btnPCode, btnText and
        ' btnImage entries for the current level.
        OpenTouch()
        ' sys(142) picks the key font size: 0 gives 10, 1 gives 8, and anything else gives 6.
        If sys(142) = 0 Then   'Tiny
            clssTouchFontSize = 10
        ElseIf sys(142) = 1 Then
            clssTouchFontSize = 8
        Else
            clssTouchFontSize = 6
        End If
        Do While btncounter < 26
            btn = btnArray(btncounter)
            btn.Tag = btncounter
            ' Keys are Panel3.Width / 13.1 wide and Panel3.Height / 2.05 tall, and the second row
            ' starts at Panel3.Height / 2.15. With a 1370 x 180 panel, that is 105 x 88 keys with
            ' the second row at 84, so the rows overlap by 4 pixels.
            btn.Width = Panel3.Width / 13.1
            btn.Height = Panel3.Height / 2.05
            ' Keys 0 to 12 fill the first row from x = 0, and key 13 restarts x at 0 on the second
            ' row.
            If btncounter = 13 Then
                holdLabx = 0
                holdLaby = Panel3.Height / 2.15
            End If
            btn.Left = holdLabx
            btn.Top = holdLaby
            Panel5.Controls.Add(btnArray(btncounter))
            holdLabx = holdLabx + btn.Width
            btn.Font = New Font("Arial", clssTouchFontSize, FontStyle.Bold)
            ' Regex.Unescape turns escape sequences stored in the caption, such as \n, into real
            ' characters.
            btn.Text = Regex.Unescape(btnText(btncounter))
            TheColor = RGBToColor(TouchColors(0))
            btn.ForeColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
            If File.Exists(LocalPath & "\images\" & btnImage(btncounter)) Then
                btn.BackgroundImageLayout = ImageLayout.Stretch
                ' The image is decoded from an in-memory copy of the file's bytes, so the file
                ' itself is not held open by the image.
                btn.BackgroundImage = Image.FromStream(New MemoryStream(File.ReadAllBytes(LocalPath & "\images\" & btnImage(btncounter))))
            End If

            ' Any sys(143) value other than 0, 1 or 2 leaves the button's default text alignment.
            Select Case sys(143)  ' - writes the pic and the text where it /s told to. 0-Bottom Center, 1 - Center center, 2 - top center
                Case 0'"BottomCenter"
                    btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
                Case 1'"MiddleCenter"
                    btn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                Case 2'"TopCenter"
                    btn.TextAlign = System.Drawing.ContentAlignment.TopCenter
            End Select

            ' Handlers are attached to the newly created buttons only, so a rebuild never stacks
            ' duplicate handlers. MouseUp is what lets a non-left click change the level.
            AddHandler btn.Click, AddressOf ClickButton
            AddHandler btn.MouseUp, AddressOf leftclickbutton
            btncounter = btncounter + 1
        Loop
        Application.DoEvents()
        TheColor = RGBToColor(TouchColors(1))
        Panel5.BackColor = Color.FromArgb(RGBAnswer(0), RGBAnswer(1), RGBAnswer(2), RGBAnswer(3))
        Panel5.Visible = True
        ' Both level buttons show the current level as a letter: level 0 gives "A" and level 2
        ' gives "C".
        Button9.Text = Chr(65 + clssTouchLevel)
        Button10.Text = Chr(65 + clssTouchLevel)
    End Sub
    ''' <summary>
    ''' Tag holds the key's index from 0 to 25, and a key with an empty product code only beeps.
    ''' Because this also handles Me.Click, a click on the form makes the DirectCast throw. The
    ''' empty Catch absorbs that, and Finally still returns focus to TextBox1.
    ''' </summary>
    Public Sub ClickButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            Dim btn As Button = DirectCast(sender, Button)
            If btnPCode(btn.Tag) = "" Then
                Beep()
            Else
                TextBox1.Text = btnPCode(btn.Tag)
                ' The code is entered the way Enter in the entry box enters it.
                TextBox1_Click(sender, New System.EventArgs())
                ' With sys(145) = 1, a non-zero level lasts for one key press: the level goes back
                ' to 0 and the keys are reloaded and rebuilt.
                If sys(145) = 1 And clssTouchLevel <> 0 Then
                    'test touch level once and then pop back to zero
                    clssTouchLevel = 0
                    Try
                        OpenTouch()
                        AddButtons()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "BriraRo Error Message")
                    End Try
                End If
            End If


        Catch ex As Exception

        Finally
            TextBox1.Focus()
        End Try

    End Sub
    ''' <summary>
    ''' This acts on every mouse button except the left one. The key's Tag index becomes the
    ''' requested level, and a level above sys(144) only beeps. For example, a right-click on key 2
    ''' with sys(144) = 3 switches to level 2, letter "C".
    ''' </summary>
    Private Sub leftclickbutton(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim btn As Button = DirectCast(sender, Button)
            If e.Button <> Windows.Forms.MouseButtons.Left Then

                Dim newlevel As SByte
                newlevel = btn.Tag
                If newlevel > sys(144) Then
                    Beep()
                Else
                    clssTouchLevel = newlevel
                    OpenTouch()
                    AddButtons()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        End Try

    End Sub
    ''' <summary>
    ''' OpenTouch loads the Touch rows whose Level column equals the level letter, Chr(65 +
    ''' clssTouchLevel), into the three key arrays. The database file name is built from
    ''' pubConnectionWithFolder, then pubTrainMode, then "Touch.db3". The query has no ORDER BY, so
    ''' keys take rows in the order SQLite returns them.
    ''' </summary>
    Sub OpenTouch()
        Dim rdcustload As SQLiteDataReader
        Dim mytouchcommand As SQLiteCommand
        Dim mytouchconnection As SQLiteConnection
        Dim mytouchsqlstatement As Object
        Dim holdlevel As String
        Dim mytouchconstring As String
        holdlevel = Chr(65 + clssTouchLevel)
        mytouchsqlstatement = "SELECT * FROM Touch WHERE Level=@Level"

        mytouchconstring = pubConnectionWithFolder & pubTrainMode & "Touch.db3;busy_timeout=1000"

        mytouchconnection = New SQLiteConnection(mytouchconstring)
        mytouchcommand = New SQLiteCommand(mytouchsqlstatement, mytouchconnection)
        ' The level letter is passed as a parameter rather than joined into the SQL text.
        mytouchcommand.Parameters.AddWithValue("@Level", holdlevel)
        ' Open and ExecuteReader are outside the reading Try, so a failure there goes to the caller
        ' instead of the message box.
        Try
            mytouchconnection.Open()
            rdcustload = mytouchcommand.ExecuteReader()
        Catch
            mytouchcommand.Dispose()
            mytouchconnection.Close()
            Throw
        End Try

        Try
            For i As Integer = 0 To 25
                ' Up to 26 rows are read. If a level has fewer, Read returns False and the
                ' remaining entries are left empty.
                If Not rdcustload.Read() Then
                    btnPCode(i) = "" : btnText(i) = "" : btnImage(i) = ""
                    Continue For
                End If

                ' Each column passes through NulltoEmpty before it is stored. Rows after the 26th
                ' are never read.
                btnPCode(i) = NulltoEmpty(rdcustload.Item("ProductCode"))
                btnText(i) = NulltoEmpty(rdcustload.Item("Text"))
                btnImage(i) = NulltoEmpty(rdcustload.Item("Image"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BriraRo Error Message")
        Finally
            'Close out system
            rdcustload.Close()
            mytouchcommand.Dispose()
            mytouchconnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' When PassBackFromFormByte is 12, every prompt is skipped. Otherwise pwtest(30, 0) = 1
    ''' cancels the close without asking, an open transaction asks for confirmation, and sys(29)
    ''' &lt;&gt; 0 asks as well. Only after these checks pass are state saved and ports closed.
    ''' </summary>
    Private Sub MainCR_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If PassBackFromFormByte <> 12 Then  'do this if form closing from a from in the frmRF forst responder type module
            If pwtest(30, 0) = 1 Then
                e.Cancel = True
                Exit Sub
            ElseIf LinesInTrans > 0 Then

                If (MessageBox.Show("Exit BriraRo Plus?", "Transaction in Progress", MessageBoxButtons.YesNo,
                                MessageBoxIcon.Question) = Windows.Forms.DialogResult.No) Then e.Cancel = True : Exit Sub

            ElseIf sys(29) <> 0 Then
                If MessageBox.Show("Exit BriraRo?", "BriraRo Plus", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True : Exit Sub
                End If
            End If
        End If
        PutStandby(0)
        ' pubTimesAccessed goes up by one on each close while pubOKtoWritetoDB is positive.
        ' PutCRVariables(7) runs only while that count is under 150 and CheckRegNumber returns 0.
        If pubOKtoWritetoDB > 0 Then
            PutCRVariables(0)
            PutCRVariables(2)

            pubTimesAccessed = pubTimesAccessed + 1
            If pubTimesAccessed < 150 And CheckRegNumber(pubRegistrationNo) = 0 Then PutCRVariables(7)
        End If

        ' The pole display gets command 8 before its port is closed, since nothing can be sent
        ' once the port is shut.
        If sys(47) <> 0 Then  'Put down pole display when form closes
            PoleDisplayExternal(8, 0)
            If serialPort.IsOpen Then

                serialPort.Close()
            End If
        End If
        If sys(132) <> 0 Then
            If serialPortScale.IsOpen Then

                serialPortScale.Close()
            End If
        End If
        ' The reminder only reports that a process with this name is still running and leaves it
        ' alone. Any failure while listing processes is ignored so that closing can go on.
        Try
            Dim runningName As String = "BlueToothR1"
            Dim runningInstance = Process.GetProcessesByName(runningName)
            If runningInstance.Count > 0 Then
                MessageBox.Show("BlueTooth Listener is Still Running!", "Reminder",
               MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
        End Try

        Me.Dispose()

    End Sub

    Private Sub MainCR_GiveFeedback(sender As System.Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    Private Sub MainCR_GotFocus(sender As System.Object, e As System.EventArgs) Handles Me.GotFocus


    End Sub
    Private Sub MainCR_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub MainCR_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim hitkey As Integer
        hitkey = AscW(e.KeyChar)
        ' Label2 shows the character code of every key that reaches this handler.
        Label2.Text = hitkey
        ' When pubWhichChar is set, Enter sends the key sequence from getFunctionKey and tidies
        ' TextBox1. pubWhichChar then goes back to 0, so the next Enter takes the plain path that
        ' calls TextBox1_Click. e.Handled stops any further handling of the Enter key.
        If hitkey = 13 And pubWhichChar <> 0 Then
            SendKeys.Send(getFunctionKey())
            If pubWhichChar = 14 Then
                ' This drops the last 5 characters of TextBox1; with fewer, the box is emptied.
                TextBox1.Text = Strings.Left(TextBox1.Text, Math.Max(0, Len(TextBox1.Text) - 5))
            Else
                TextBox1.Text = ""
            End If
            e.Handled = True
            pubWhichChar = 0
        ElseIf hitkey = 13 Then
            TextBox1_Click(sender, New System.EventArgs())
            e.Handled = True
        End If
    End Sub

    Private Sub MainCR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
    End Sub

    Private Sub MainCR_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The screen list is captured once here, and later layout code reuses it.
        pubmyScreens = Screen.AllScreens
        StartUp()
        ' StartUp can dispose the form, and in that case MM is not shown and LogIn is not called.
        If IsDisposed Then Exit Sub
        If pubmyScreens.Length > 1 And sys(32) = 0 Then
            ' MM is placed at the second screen's origin.
            MM.Location = pubmyScreens(1).Bounds.Location
            MM.Show()
        End If
        LogIn()
    End Sub

    Private Sub MainCR_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        TextBox1.Focus()
    End Sub
    Private Sub MainCR_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OptionsToolStripMenuItem.Click


    End Sub

    ''' <summary>
    ''' The result has the form "1440 X 900".
    ''' </summary>
    Public Function ScreenResolution() As String
        Dim ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        Return ScreenWidth & " X " & ScreenHeight
    End Function

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick_3(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If OnLine < 1 Then Exit Sub
        OnLine = DataGridView1.CurrentRow.Index + 1    'coding to allow changing price resp only
        UpdatePriceBoxOnly()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' ClearTransActionInfo returns all sale, tender, tax, customer and per-line discount state to
    ''' empty, and resets the totals labels, the buttons and the pole display. When ScolDisplay is
    ''' 1, it also restarts the idle banner.
    ''' </summary>
    Private Sub ClearTransActionInfo(ByVal ScolDisplay As Byte)

        LinesInTrans = 0
        OnLine = 0
        pubSubTotal = 0
        pubReturnTotal = 0.0
        pubReturnFlag = 0
        pubVoidFlag = 0
        pubTendered = 0  'ActualReg tender
        pubChange = 0
        pubTendered = 0
        pubTransDiscount = 0
        pubChange = 0
        pubCustIDed = 0
        pubServiceSales = 0
        pubManagerOverRide = 0
        pubManualTax1 = 0
        pubManualTax2 = 0
        pubManualTax3 = 0
        pubNoTaxFlag = 0
        pubTaxExemptFlag = 0
        pubPaymentInTrans = 0
        pubPaymentAtReg = 0
        pubMMTempOff = 0
        pubEmailInstead = 0
        pubEmailOutAddress = ""
        clssIsRemote = 0
        clssRemotePath = ""

        'blank these information in edit costomer menu
        City = ""
        custState = ""
        ZIP = ""
        cFirstName = ""
        cLastName = ""
        Add1 = ""
        Add2 = ""
        Phone = ""
        CustCode = ""
        pubCustIDed = 0

        PubEmployIDReturning = ""   'used to ask if the ID is to be wrot back to the deleted transaction
        ' The loop covers indexes 0 to 302, so each per-line array needs 303 entries.
        For i As Integer = 0 To 302 'clear all wiped prices
            wpTransDiscount(i) = 0
            wpQTYDiscount(i) = 0
            wpPromoDiscount(i) = 0
            wpSerialNum(i) = ""  'this is cleared here and not in transaction to allow printing In Re
        Next
        pubholdCombineItems = 0

        Dim totline As String
        ' sys(5) = 1 leaves out the currency symbol. With "$" and "." the line reads "$0.00", and
        ' sys(140) = 3 adds a third decimal, giving "$0.000".
        If sys(5) = 1 Then
            totline = "0" & pubDecimalDivider & "00"
        Else
            totline = pubCurrency & "0" & pubDecimalDivider & "00"
        End If
        If sys(140) = 3 Then totline = totline & "0"
        Label5.Text = "SubTotal: " & totline  'changed from 2
        Label6.Text = "Tax: " & totline  'changed from 2
        Label7.Text = "Total: " & totline  'changed from 2
        ' The same zero totals are mirrored on MM under pubMonitorWords(3) to (5), using the same
        ' screen test as MainCR_Shown.
        If pubmyScreens.Length > 1 And sys(32) = 0 Then
            MM.Label1.Visible = False
            MM.Label2.Visible = False
            MM.Label5.Visible = True
            MM.Label6.Visible = True
            MM.Label7.Visible = True

            MM.Label5.Text = pubMonitorWords(3) & "  " & totline
            MM.Label6.Text = pubMonitorWords(4) & "  " & totline  'changed from 2
            MM.Label7.Text = pubMonitorWords(5) & "  " & totline  'changed from 2
        End If
        If sys(3) = 1 Then
            Label8.Visible = False
        End If

        Label9.Text = ""  'just reset this if the transactioin banner was LEft behind
        expandLabel10(1)
        Label10.Text = ""
        Label1.Text = ""
        Label12.Text = ""
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        Button5.Visible = False
        Button6.Visible = False
        SalesReturnTransactionToolStripMenuItem.Checked = False
        ' Pole display commands 8 and then 7 are sent only while the port is open.
        If sys(47) <> 0 And serialPort.IsOpen Then
            PoleDisplayExternal(8, 0)
            PoleDisplayExternal(7, 0)
        End If

        If ScolDisplay = 1 Then
            ' The banner scrolls only in mode 0 with sys(41) = 0 and scrolling text of at least
            ' two characters. sys(41) = 1 shows the text on Label9 without moving it, and every
            ' other case stops Timer1.
            If sys(40) = 0 And sys(41) = 0 And Not pubScrollingText.Length < 2 Then
                ScrollType2(pubScrollingText)
                Timer1.Interval = pubScrollSpeed
                Timer1.Enabled = True
                Timer1.Start()
            ElseIf sys(40) = 0 And sys(41) = 1 Then
                Timer1.Enabled = False

                Label9.Text = pubScrollingText
            Else
                Timer1.Enabled = False

            End If
        End If

    End Sub

End Class
