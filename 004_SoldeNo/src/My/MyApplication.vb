' Sets a 6.5-second minimum splash time, then at startup fills shared connection-string and path
' globals from POSPath and LocalPath.
Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            ' Initializes the splash screen display time
            Me.MinimumSplashScreenDisplayTime = 6500

            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Called first because the assignments below read POSPath and LocalPath.
            Call getLocalPath()
            ' Holds only the prefix, with no path appended.
            pubConnectionUpToRE = "Data Source="
            pubConnectionWithFolder = "Data Source=" & POSPath
            pubStandardNetPath = LocalPath
        End Sub
    End Class

End Namespace
