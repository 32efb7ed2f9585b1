' On startup, writes the embedded ReportViewer files next to the running assembly, creates
' qCheck.ini and qCheck.DB from resources only if they are missing, then blocks until both data
' files exist. On shutdown, only the five ReportViewer files are deleted again, so the ini and DB
' persist between runs. Failures in startup or cleanup are passed to DAL.log.
Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' WriteAllBytes replaces any existing file, so all five files are rewritten on every
        ''' start.
        ''' </summary>
        Private Sub ExtractResources()

            System.IO.File.WriteAllBytes(GetInstallPath() & "\Microsoft.ReportViewer.WinForms.dll", My.Resources.Microsoft_ReportViewer_WinForms)
            System.IO.File.WriteAllBytes(GetInstallPath() & "\Microsoft.ReportViewer.WinForms.xml", My.Resources.Microsoft_ReportViewer_WinForms1)
            System.IO.File.WriteAllBytes(GetInstallPath() & "\Microsoft.ReportViewer.ProcessingObjectModel.dll", My.Resources.Microsoft_ReportViewer_ProcessingObjectModel)
            System.IO.File.WriteAllBytes(GetInstallPath() & "\Microsoft.ReportViewer.DataVisualization.dll", My.Resources.Microsoft_ReportViewer_DataVisualization)
            System.IO.File.WriteAllBytes(GetInstallPath() & "\Microsoft.ReportViewer.Common.dll", My.Resources.Microsoft_ReportViewer_Common)
        End Sub
        ''' <summary>
        ''' A single Try covers all five deletes, so the first failing delete skips the rest, and
        ''' only its message is logged.
        ''' </summary>
        Private Sub CleanupExtraction()
            Try
                System.IO.File.Delete(GetInstallPath() & "\Microsoft.ReportViewer.WinForms.dll")
                System.IO.File.Delete(GetInstallPath() & "\Microsoft.ReportViewer.WinForms.xml")
                System.IO.File.Delete(GetInstallPath() & "\Microsoft.ReportViewer.ProcessingObjectModel.dll")
                System.IO.File.Delete(GetInstallPath() & "\Microsoft.ReportViewer.DataVisualization.dll")
                System.IO.File.Delete(GetInstallPath() & "\Microsoft.ReportViewer.Common.dll")
            Catch ex As Exception
                DAL.log(ex.Message.ToString)
            End Try

        End Sub
        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            CleanupExtraction()

        End Sub
        ''' <summary>
        ''' Each pass pumps pending window messages, sleeps 300 ms, then checks both files. If
        ''' either is missing it calls itself again, so it returns only after both exist.
        ''' </summary>
        Private Sub waitforfiles()
            My.Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            If System.IO.File.Exists(GetInstallPath() + "\qCheck.ini") And System.IO.File.Exists(GetInstallPath() + "\qCheck.DB") Then

            Else
                waitforfiles()
            End If

        End Sub

        Public Function GetDirFromPath(ByVal path As String) As String
            Try
                ' Keeps the trailing "\" or "/", so "C:\app\qCheck.exe" gives "C:\app\". A path
                ' with neither gives "", and a null path is caught and also gives "".
                Return path.Substring(0, path.LastIndexOfAny("\/".ToCharArray()) + 1)
            Catch ex As Exception
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Returns the running assembly's folder with its trailing separator, e.g. "C:\app\" for
        ''' "C:\app\qCheck.exe".
        ''' </summary>
        Private Function GetInstallPath() As String
            Return GetDirFromPath(System.Reflection.Assembly.GetExecutingAssembly().Location)
        End Function
        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                ExtractResources()
                Dim folder As String = GetInstallPath()
                ' An existing qCheck.ini or qCheck.DB is never overwritten; only a missing one is
                ' written from resources.
                If Not System.IO.File.Exists(GetInstallPath() + "\qCheck.ini") Then
                    System.IO.File.WriteAllBytes(GetInstallPath() + "\qCheck.ini", My.Resources.qCheck1)
                End If
                If Not System.IO.File.Exists(GetInstallPath() + "\qCheck.DB") Then
                    System.IO.File.WriteAllBytes(GetInstallPath() + "\qCheck.DB", My.Resources.qCheck2)
                End If
                waitforfiles()

            Catch ex As Exception
                DAL.log(ex.Message)
            End Try
        End Sub
    End Class
End Namespace
