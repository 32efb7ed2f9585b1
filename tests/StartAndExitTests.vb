Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>Start, exit and logging.</summary>
Public Class StartAndExitTests

    <Fact>
    Public Sub StartWritesTheFilesAndShowsTheSavedModePanel()
        Dim dir As String = qCheck.DAL.GetInstallPath()
        For Each f In {"qCheck.ini", "qCheck.DB", "Microsoft.ReportViewer.Common.dll"}
            File.Delete(Path.Combine(dir, f))
        Next
        Dim app As New qCheck.My.MyApplication()
        ' OnStartup is protected on WindowsFormsApplicationBase, so reflection calls it directly
        ' with an empty argument list, running the program's start without Application.Run.
        GetType(WindowsFormsApplicationBase).GetMethod("OnStartup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, {New StartupEventArgs(New ReadOnlyCollection(Of String)({}))})
        ' The three files were deleted just before, so their presence here shows that startup
        ' recreated each of them.
        For Each f In {"qCheck.ini", "qCheck.DB", "Microsoft.ReportViewer.Common.dll"}
            Assert.True(File.Exists(Path.Combine(dir, f)), f)
        Next

        Using main As New qCheck.frmMain()
            main.Show()
            ' With the ini that startup just wrote, the standard panel shows and the anytime panel
            ' stays hidden.
            Assert.True(main.pnlQcheckStandard.Visible)
            Assert.False(main.pnlqCheckAnytime.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndALoggedFailureWritesTheLog()
        Using main As New qCheck.frmMain()
            main.Show()
            ' Cancelling the single exit confirmation must leave the window open; only OK hides
            ' it.
            Assert.Equal({"You Are About To Exit qCheck."}, Dialogs.Answer(Sub() main.btnExit.PerformClick(), DialogResult.Cancel))
            Assert.True(main.Visible)
            Dialogs.Answer(Sub() main.btnExit.PerformClick(), DialogResult.OK)
            Assert.False(main.Visible)
        End Using

        Dim logDir As String = Path.Combine(qCheck.DAL.GetInstallPath(), "Log")
        ' Clearing the Log folder first lets Single find exactly the file this call writes; a
        ' leftover log would make Single throw.
        If Directory.Exists(logDir) Then Directory.Delete(logDir, True)
        Dim said = Dialogs.Answer(Sub() qCheck.DAL.log("card gateway unreachable"))
        Assert.Equal({"qCheck has failed and will exit.  Please check the installation directory for log data."}, said)
        Dim logFile As String = Directory.GetFiles(logDir, "Log_*.log").Single()
        Assert.Contains("card gateway unreachable", File.ReadAllText(logFile))
    End Sub

End Class
