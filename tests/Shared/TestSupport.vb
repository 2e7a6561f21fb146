Imports System.Data.SQLite
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs a job opens (message boxes, input boxes, the program's own dialogs), so that a test
''' never waits on one. Each answer is taken in turn: a DialogResult closes the dialog with it, a String is typed
''' into the dialog's first text box before OK, an Action(Of Form) drives the dialog itself. With no answer left,
''' a dialog is closed with OK. Texts holds what each dialog said, in order.
''' </summary>
Public NotInheritable Class ModalAnswers
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Object)
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 40}
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ParamArray answerList() As Object)
        For Each answer In answerList
            answers.Enqueue(answer)
        Next
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not dialog.Modal OrElse Not dialog.Visible OrElse seen.Contains(dialog) Then Continue For
            seen.Add(dialog)
            Dim field = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog))))
            Dim answer As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            If TypeOf answer Is Action(Of Form) Then
                DirectCast(answer, Action(Of Form))(dialog)
            ElseIf TypeOf answer Is String Then
                Dim box = AllControls(dialog).OfType(Of TextBox)().FirstOrDefault()
                If box IsNot Nothing Then box.Text = CStr(answer)
                dialog.DialogResult = DialogResult.OK
            Else
                dialog.DialogResult = CType(answer, DialogResult)
            End If
        Next
    End Sub

    Public Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        Ticker.Dispose()
    End Sub
End Class

''' <summary>Program start-up and fresh data folders for the tests.</summary>
Public Module Suite

    ''' <summary>Runs the application framework's OnCreateMainForm and returns the main form it chose.</summary>
    Public Function CreateMainForm(application As Object) As Form
        Dim kind = application.GetType()
        kind.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        Return DirectCast(kind.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(application), Form)
    End Function

    ''' <summary>The suite's root folder (the one holding POSData/*.sql).</summary>
    Public Function SuiteRoot() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(folder, "POSData")) AndAlso File.Exists(Path.Combine(folder, "Enterprise.sln"))
            folder = Path.GetDirectoryName(folder.TrimEnd("/"c, "\"c))
        Loop
        Return folder
    End Function

    ''' <summary>A new empty folder holding POSData with every database made from the suite's schema.</summary>
    Public Function FreshFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "enterprise-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "POSData"))
        For Each schema In Directory.GetFiles(Path.Combine(SuiteRoot(), "POSData"), "*.sql")
            Using db As New SQLiteConnection("Data Source=" & Path.Combine(folder, "POSData", Path.GetFileNameWithoutExtension(schema) & ".db3"))
                db.Open()
                Using command As New SQLiteCommand(File.ReadAllText(schema), db)
                    command.ExecuteNonQuery()
                End Using
            End Using
        Next
        Return folder & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Texts (pdftotext -layout) of the PDFs the PDF printer wrote in ~/PDF since a UTC time that hold the
    ''' marker; waits up to 30 seconds for count of them.
    ''' </summary>
    Public Function Printed(marker As String, since As Date, Optional count As Integer = 1) As List(Of String)
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim found As New List(Of String)
        For tries = 1 To 60
            found.Clear()
            For Each pdf In If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf"), {})
                If File.GetLastWriteTimeUtc(pdf) < since Then Continue For
                Dim reader = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ' pdftotext gives a ligature as one character; Mono's FormKC leaves it, so each is spelled out.
                Dim text = reader.StandardOutput.ReadToEnd().Replace(ChrW(&HFB00), "ff").Replace(ChrW(&HFB01), "fi").Replace(ChrW(&HFB02), "fl").Replace(ChrW(&HFB03), "ffi").Replace(ChrW(&HFB04), "ffl")
                reader.WaitForExit()
                If text.Contains(marker) Then found.Add(text)
            Next
            If found.Count >= count Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return found
    End Function

    ''' <summary>Runs SQL on a database file; returns the first column of the first row (Nothing if none).</summary>
    Public Function Sql(databaseFile As String, text As String, ParamArray values() As Object) As Object
        Using db As New SQLiteConnection("Data Source=" & databaseFile)
            db.Open()
            Using command As New SQLiteCommand(text, db)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
