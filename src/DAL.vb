Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Shared access point for the operation classes and the current TransactionScope. Each property
''' builds its object on first read, and assigning Nothing makes the next read build a fresh one.
''' </summary>
Module DAL

    Private m_SettingOperations As SettingOperations
    Public Property SettingOperations() As SettingOperations
        Set(SettingOperations As SettingOperations)
            m_SettingOperations = SettingOperations
        End Set
        Get
            If m_SettingOperations Is Nothing Then
                m_SettingOperations = New SettingOperations
            End If
            Return m_SettingOperations
        End Get
    End Property
    Private mCardOperations As CardOperations
    Public Property CardOperations() As CardOperations
        Set(CardOperations As CardOperations)
            mCardOperations = CardOperations
        End Set
        Get
            If mCardOperations Is Nothing Then
                mCardOperations = New CardOperations
            End If
            Return mCardOperations
        End Get
    End Property
    Private mTransaction As Transactions.TransactionScope
    Public Property Transaction() As Transactions.TransactionScope
        Set(value As Transactions.TransactionScope)
            mTransaction = value
        End Set
        Get
            ' Just reading this property opens a new TransactionScope, which becomes the ambient
            ' transaction on this thread until it is disposed.
            If mTransaction Is Nothing Then
                mTransaction = New Transactions.TransactionScope()
            End If
            Return mTransaction
        End Get
    End Property
    Private mBidderOperations As BidderOperations
    Public Property BidderOperations() As BidderOperations
        Set(BidderOperations As BidderOperations)
            mBidderOperations = BidderOperations
        End Set
        Get
            If mBidderOperations Is Nothing Then
                mBidderOperations = New BidderOperations
            End If
            Return mBidderOperations
        End Get
    End Property
    ''' <summary>
    ''' Keeps the trailing "\" or "/", e.g. "C:\App\q.exe" gives "C:\App\". A path with neither
    ''' gives "" because -1 + 1 = 0, and a Nothing path throws and is caught, also giving "".
    ''' </summary>
    Public Function GetDirFromPath(ByVal path As String) As String
        Try
            Return path.Substring(0, path.LastIndexOfAny("\/".ToCharArray()) + 1)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetInstallPath() As String
        Return GetDirFromPath(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function
    ''' <summary>
    ''' Every call ends with Application.Exit, so logging is always fatal. The dialog and screenshot
    ''' are skipped only when the message contains the cEpn.EpnException type name, as ex.ToString()
    ''' of one does.
    ''' </summary>
    Public Sub log(ByVal message As String)

        Dim ExePath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim LogPath As String
        Dim LogFile As String

        LogPath = System.IO.Path.Combine(ExePath, "Log")

        ' check if the folder exists
        If Not (System.IO.Directory.Exists(LogPath)) Then
            System.IO.Directory.CreateDirectory(LogPath)
        End If

        ' build the log data
        Dim CurrentOS As OperatingSystem
        Dim CurrentVersion As Version

        CurrentOS = Environment.OSVersion
        CurrentVersion = CurrentOS.Version
        message = message & vbCrLf & vbCrLf _
                        & "Major Version   = " & CurrentVersion.Major & vbCrLf _
                        & "Minor Version   = " & CurrentVersion.Minor & vbCrLf _
                        & "Revision        = " & CurrentVersion.Revision & vbCrLf _
                        & "Build           = " & CurrentVersion.Build & vbCrLf _
                        & "Platform        = " & CType(CurrentOS.Platform, Integer) & vbCrLf _
                        & "Platform String = " & CurrentOS.VersionString & vbCrLf _
                        & ".Net Version = " & Environment.Version.ToString()
        ' The name has minute resolution, and the writer appends, so calls within the same minute
        ' share one file.
        LogFile = System.IO.Path.Combine(LogPath, String.Format("Log_{0}_{1}_{2}_{3}.log", DateTime.Now.Year.ToString, DateTime.Now.Month.ToString, DateTime.Now.Day.ToString, DateTime.Now.Hour.ToString + "-" + DateTime.Now.Minute.ToString))

        ' write log message to the log file
        Dim sw As New System.IO.StreamWriter(LogFile, True)
        Try
            ' Write the datetime to the file.
            sw.Write("[" & CStr(DateTime.Now) & "] ")

            ' Write the message to the file.
            sw.WriteLine(message)

            ' Close the stream writer object.
            sw.Close()
        Finally
            If sw IsNot Nothing Then
                sw.Dispose()
            End If
        End Try

        If InStr(message, "qCheck.cEpn+EpnException", vbTextCompare) = 0 Then

            MsgBox("qCheck has failed and will exit.  Please check the installation directory for log data.", MsgBoxStyle.Critical, "Contact support.")

            ' Runs after the log is written, so a capture that fails cannot lose it. The name
            ' parts are not zero-padded, so 14:05 gives "14-5".
            SaveScreen(String.Format(System.IO.Path.Combine(LogPath, String.Format("Error_{0}_{1}_{2}_{3}.png", DateTime.Now.Year.ToString, DateTime.Now.Month.ToString, DateTime.Now.Day.ToString, DateTime.Now.Hour.ToString + "-" + DateTime.Now.Minute.ToString))))
        End If

        ' Exit only closes the message loops, so code after the call to log still runs when
        ' control returns.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Alt+PrintScreen puts the active window on the clipboard, and DoEvents lets that key press be
    ''' processed first. Returns True even when no bitmap arrived and False on any exception. The
    ''' clipboard is replaced afterwards.
    ''' </summary>
    Private Function SaveScreen(ByVal theFile As String) As Boolean
        Try
            ' To capture to clipboard
            SendKeys.Send("%{PRTSC}")

            ' Allow time for the Clipboard to set before saving.
            Application.DoEvents()
            ' Get the image from the clipboard
            Dim iData As IDataObject = Clipboard.GetDataObject()

            ' Get a handle to the bitmap object
            If iData.GetDataPresent(GetType(System.Drawing.Bitmap)) Then
                ' Cast it into a Bitmap type
                Dim bmpScreenshot As Bitmap = (CType(iData.GetData(GetType(System.Drawing.Bitmap)), Bitmap))
                ' Save it
                Dim targetFile As String = System.IO.Path.Combine(Application.StartupPath, theFile)
                ' theFile is already rooted here, so Combine returns it unchanged.
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(targetFile))
                bmpScreenshot.Save(targetFile, System.Drawing.Imaging.ImageFormat.Png)
            End If

            ' Clear out the clipboard
            Clipboard.SetDataObject(0)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


End Module
