Public Class Splashnew

    Dim clear As Double = 1.0
    Dim wait As Integer = 100

    Private Sub Splashnew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
    End Sub

    Private Sub Splashnew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label2.Text = My.Application.Info.Copyright
        Me.Label3.Text = String.Format("Version {0}", "4.0.6.1")

        ' The splash shows before StartUp loads the registration code and the trial's end, so it
        ' reads the stored ones itself (and makes no database that is missing).
        Dim ends As Date
        getLocalPath()
        pubConnectionWithFolder = "Data Source=" & POSPath
        ' Each value is read only if its database file exists. Otherwise it keeps its current
        ' value.
        If IO.File.Exists(POSPath & "RPOS.db3") Then GetAllAlphaVariables(0)
        If IO.File.Exists(POSPath & "System.db3") Then Date.TryParse(getExpirationDate(0), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind, ends)
        Me.Label4.Text = "Registration Code: " & pubRegistrationNo
        ' If the file is missing or the date fails to parse, ends stays at the default Date and
        ' the label shows nothing after the prefix.
        Me.Label6.Text = "Plus Version Good Until:  " & If(ends = Nothing, "", ends.ToString("dd\-MMM\-yyyy"))
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Starting from 100, the fade begins on the 101st tick. Holding wait at 201 keeps it from
        ' growing without limit.
        wait += 1
        If wait > 200 Then
            wait = 201
            ' Each step removes 0.01 opacity, so the fade takes about 100 ticks.
            clear -= 0.01
            If clear <= 0.0 Then
                Timer1.Enabled = False
                Me.Close()
                Application.DoEvents()
                Exit Sub
            End If
            Me.Opacity = clear
        End If
    End Sub
End Class
