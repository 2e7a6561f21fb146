' Copies runtime DLLs from a source folder into a destination folder, then opens Form1, and
' removes those DLLs from the destination when this form closes. setPaths reads both folders from
' TextBox1 and TextBox2 and writes the shared path variables in Module1. fileCopy2 and
' deletetheFiles read only those variables, so setPaths must run before either of them. Button1
' runs the path setup, the copy and Form1 in that order, and every close, including the one
' Button1 triggers, runs the cleanup.
Imports System.IO
Imports System.IO.Directory
Imports System.IO.DirectoryInfo
Imports System.IO.File

Public Class Form3

    ''' <summary>
    ''' Paths are rebuilt from the text boxes here, so the cleanup acts on whatever destination
    ''' folder is typed at closing time.
    ''' </summary>
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        setPaths()

        ' Cleanup runs only if this DLL is present in the destination root; it is also the last of
        ' the seven files deletetheFiles removes.
        If IO.File.Exists(pubrootpathLite & "Sqlceer40EN.dll") Then
            deletetheFiles()
        End If


    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Clears all 21 entries; zero in pubOptions(0) selects the POSData\ layout in setPaths.
        For i = 0 To 20
            pubOptions(i) = 0

        Next


    End Sub
    Private Sub setPaths()


        pubpathtoCE = TextBox1.Text
        pubpathtoCE = Trim(pubpathtoCE)


        ' File names are appended directly later, so "c:\BriraRoCE" becomes
        ' "c:\BriraRoCE\".
        If Microsoft.VisualBasic.Right(pubpathtoCE, 1) <> "\" Then
            pubpathtoCE = pubpathtoCE & "\"
        End If
        ' Both root copies are taken before the subfolder suffix is added, so they keep the bare
        ' folder while pubpathtoCE gains POSData\ or Store2\B.
        pubrootpathCE = pubpathtoCE
        pubUpdateCEPath = pubpathtoCE
        If pubOptions(0) = 0 Then
            pubpathtoCE = pubpathtoCE & "POSData\"
        Else
            ' Any nonzero option gives a path without a trailing backslash, e.g. "D:\Data\"
            ' becomes "D:\Data\Store2\B".
            pubpathtoCE = pubpathtoCE & "Store2\" & "B"
        End If


        pubpathtoLite = TextBox2.Text
        pubpathtoLite = Trim(pubpathtoLite)

        If Microsoft.VisualBasic.Right(pubpathtoLite, 1) <> "\" Then
            pubpathtoLite = pubpathtoLite & "\"
        End If
        ' pubrootpathLite is the folder that both fileCopy2 and deletetheFiles work in.
        pubrootpathLite = pubpathtoLite
        If pubOptions(0) = 0 Then
            pubpathtoLite = pubpathtoLite & "POSData\"
        Else
            pubpathtoLite = pubpathtoLite & "Store2\" & "B"

        End If

    End Sub
    ''' <summary>
    ''' Copies every *.dll in the source root's x86 subfolder, then System.Data.SqlServerCe.dll from
    ''' the source root itself, overwriting existing files. The first failure skips the remaining
    ''' copies and shows a message, and the caller carries on regardless.
    ''' </summary>
    Sub fileCopy2()
        Dim strRoot, strFolder, strDestFolder As String
        Dim strFiles As String()
        Dim strFile As String
        Dim strFileName As String
        strRoot = pubrootpathCE 'this assumes there's a trailing backslash
        strDestFolder = pubrootpathLite
        Try
            strFiles = IO.Directory.GetFiles(strRoot & "x86", "*.dll")
            strFolder = strRoot & "x86"
            For Each strFile In strFiles
                ' Removes the folder and its separator from the full path: with folder "C:\a\x86"
                ' (8 characters), "C:\a\x86\Sqlceme40.dll" leaves "Sqlceme40.dll".
                strFileName = strFile.Substring(strFolder.Length + 1)
                IO.File.Copy(IO.Path.Combine(strFolder, strFileName), IO.Path.Combine(strDestFolder, strFileName), True)
            Next
            IO.File.Copy(IO.Path.Combine(strRoot, "System.Data.SqlServerCe.dll"), IO.Path.Combine(strDestFolder, "System.Data.SqlServerCe.dll"), True)

        Catch ex As Exception
            MessageBox.Show(ex.Message & "(in filecopy2)", "Error")
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form2.ShowDialog()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        setPaths()

        ' fileCopy2 catches its own errors, so Form1 still opens after a failed copy.
        fileCopy2()

        Form1.ShowDialog()
        ' Me.Close raises FormClosing, which deletes the copied DLLs again.
        Form1.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Deletes seven fixed DLL names from the destination root, one name per loop pass.
    ''' </summary>
    Sub deletetheFiles()
        Dim i As Integer

        For i = 1 To 7
            ' The Try sits inside the loop, so a file that cannot be deleted is silently skipped
            ' and the later names are still tried.
            Try
                ' DoEvents keeps processing window messages between file operations.
                System.Windows.Forms.Application.DoEvents()

                If i = 1 Then
                    If IO.File.Exists(pubrootpathLite & "System.Data.SqlServerCe.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "System.Data.SqlServerCe.dll")
                    End If
                End If

                If i = 2 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlceca40.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlceca40.dll")
                    End If
                End If

                If i = 3 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlcecompact40.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlcecompact40.dll")
                    End If
                End If

                If i = 4 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlceme40.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlceme40.dll")
                    End If
                End If

                If i = 5 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlcese40.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlcese40.dll")
                    End If
                End If

                If i = 6 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlceqp40.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlceqp40.dll")
                    End If
                End If

                If i = 7 Then
                    If IO.File.Exists(pubrootpathLite & "Sqlceer40EN.dll") Then
                        System.Windows.Forms.Application.DoEvents()

                        IO.File.Delete(pubrootpathLite & "Sqlceer40EN.dll")
                    End If
                End If


                System.Windows.Forms.Application.DoEvents()

            Catch ex As Exception
            End Try


        Next


    End Sub

End Class
