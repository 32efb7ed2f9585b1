' Keeps the program's general settings in a My_Settings object and stores them as key=value text
' in qCheck.ini in the folder from DAL.GetInstallPath. The Settings property builds defaults
' through GetSettings on first read. LoadGeneralSettings writes a default file if none exists,
' then reads the file into the settings. SaveGeneralSettings copies the current file to
' qCheck.ini.bak, rebuilds the whole text from the settings and writes it once WaitForFile has
' opened the file exclusively. Both methods reach the settings through
' DAL.SettingOperations.Settings as well as through this object's own Settings property.
Imports System
Imports System.IO
Imports System.Text

Public Class SettingOperations

  ''' <summary>
  ''' One field per key in the [System] section, plus ACCEPTED for [Credit Card]. Ports are held as
  ''' strings and written back unchanged; colors go to the file as ToArgb integers.
  ''' </summary>
  Public Class My_Settings
    Public DBID As System.Guid
    Public ACCEPTED As String
    Public SmsClientCode As String
    Public SmsServer As String
    Public SmsPw As String
    Public SetupPw As String
    Public UseProxyServer As String
    Public ProxyAddress As String
    Public ProxyPort As String
    Public ProxyUserName As String
    Public ProxyPw As String
    Public ProxyHttp As String
    Public ProxyHttpPort As String
    Public ProxySecure As String
    Public ProxySecurePort As String
    Public ProxyFtp As String
    Public ProxyFtpPort As String
    Public ProxySocks As String
    Public ProxySocksPort As String
    Public AutoBidNumber As Int32
    Public qCheckMode As Int32
    Public MainScreenMaximized As Boolean
    Public ShowAddressInformation As Boolean
    Public MainScreenNextBidder As Boolean
    Public AutomaticallyImportBidders As Boolean
    Public BackgroundColor As System.Drawing.Color
    Public InnerBackgroundColor As System.Drawing.Color
    Public HeaderColor As System.Drawing.Color

  End Class
  ''' <summary>
  ''' These values match the comment line SaveGeneralSettings writes above qCheckMode, so an edited
  ''' file can use 1, 2 or 3.
  ''' </summary>
  Public Enum qCheckModeEnum
    AuctionMode = 1
    CashRegisterMode = 2
    CashRegisterLiveMode = 3
  End Enum
  ''' <summary>
  ''' Slash-separated default for ACCEPTED, copied in by GetSettings.
  ''' </summary>
  Public ALLCards As String = "VISA/MC/AMEX/DINERS/DSC/ACH"

  Private m_Settings As My_Settings
  ''' <summary>
  ''' Read lazily: the first Get with nothing stored fills m_Settings with GetSettings defaults.
  ''' Assigning Nothing makes the next Get build fresh defaults.
  ''' </summary>
  Public Property Settings() As My_Settings
    Get
      If m_Settings Is Nothing Then
        m_Settings = GetSettings()
      End If
      Return m_Settings
    End Get
    Set(ByVal value As My_Settings)
      m_Settings = value
    End Set
  End Property

  ''' <summary>
  ''' Up to eleven open attempts, with a 500 ms sleep after each of the first ten failures, so it
  ''' gives up after about five seconds of waiting. Each failure is logged through DAL.log and the
  ''' console.
  ''' </summary>
  Private Function WaitForFile(ByVal fullPath As String) As Boolean
    Dim NumTries As Integer = 0
    While True
      NumTries += 1
      Try
        ' Attempt to open the file exclusively.
        Using fs As New FileStream(fullPath, _
            FileMode.OpenOrCreate, FileAccess.ReadWrite, _
            FileShare.None, 100)
          ' On an empty file ReadByte returns -1 rather than throwing, so a newly created file
          ' also counts as ready. The exclusive handle closes at End Using, before the caller
          ' reopens the file.
          fs.ReadByte()
          ' If we got this far the file is ready
          Exit While
        End Using
      Catch ex As Exception
        DAL.log(ex.Message.ToString())
        ' WaitForFile failed to get an exclusive lock
        Console.WriteLine("WaitForFile {0} failed " + _
            "to get an exclusive lock: {1}", _
            fullPath, ex.ToString())

        ' NumTries is already incremented, so False comes only when the eleventh attempt fails.
        If NumTries > 10 Then
          Console.WriteLine("WaitForFile {0} giving " + _
              "up after 10 tries", fullPath)
          Return False
        End If

        ' Wait for the lock
        Threading.Thread.Sleep(500)
      End Try
    End While

    ' WaitForFile successfully opened the file
    Console.WriteLine("WaitForFile {0} returning " + _
        "true after {1} tries", _
        fullPath, NumTries)
    Return True
  End Function

  ''' <summary>
  ''' Returns True only when the text was written. If the file cannot be opened, the user sees a
  ''' message box and False is returned, with the backup already made.
  ''' </summary>
  Public Function SaveGeneralSettings() As Boolean
    Dim Result As Boolean = False
    Dim InstallPath As String = DAL.GetInstallPath()
    ' Adds a trailing backslash if missing, so "C:\App" and "C:\App\" both give
    ' "C:\App\qCheck.ini".
    If Not InstallPath.EndsWith("\") Then InstallPath &= "\"
    InstallPath &= "qCheck.ini"
    ' Any old backup is deleted first, and a backup is made only when the ini exists. On a first
    ' save there is no .bak at all.
    Dim BackupFilePath As String = InstallPath.Replace(".ini", ".ini.bak")
    If File.Exists(BackupFilePath) Then File.Delete(BackupFilePath)
    If File.Exists(InstallPath) Then
      File.Copy(InstallPath, BackupFilePath, True)
    End If
    Dim builder As New System.Text.StringBuilder

    ' ACCEPTED must be set before saving, because Split on Nothing throws. GetSettings starts it
    ' at ALLCards.
    Dim CreditCards() As String = DAL.SettingOperations.Settings.ACCEPTED.Split("/"c)
    builder.AppendLine("--List of supported credit cards seperated by ''/''")
    builder.AppendLine("[Credit Card]")
    builder.Append("ACCEPTED=")

    ' Splitting on "/" and joining with "/" gives back the same text, so ACCEPTED is written as
    ' stored, e.g. "VISA/MC".
    For t As Integer = 0 To CreditCards.Count - 1
      If t > 0 Then builder.Append("/")
      builder.Append(CreditCards(t))
    Next

    builder.AppendLine("")

    builder.AppendLine("[System]")
    With Settings
      builder.AppendLine("SmsClientCode=" & .SmsClientCode)
      builder.AppendLine("SmsServer=" & .SmsServer)
      builder.AppendLine("SmsPw=" & .SmsPw)
      builder.AppendLine("UseProxyServer=" & .UseProxyServer)
      builder.AppendLine("SetupPw=" & .SetupPw)
      builder.AppendLine("ProxyAddress=" & .ProxyAddress)
      builder.AppendLine("ProxyPort=" & .ProxyPort)
      builder.AppendLine("ProxyUserName=" & .ProxyUserName)
      builder.AppendLine("ProxyPw=" & .ProxyPw)
      builder.AppendLine("ProxyHttp=" & .ProxyHttp)
      builder.AppendLine("ProxyHttpPort=" & .ProxyHttpPort)
      builder.AppendLine("ProxySecure=" & .ProxySecure)
      builder.AppendLine("ProxySecurePort=" & .ProxySecurePort)
      builder.AppendLine("ProxyFtp=" & .ProxyFtp)
      builder.AppendLine("ProxyFtpPort=" & .ProxyFtpPort)
      builder.AppendLine("ProxySocks=" & .ProxySocks)
      builder.AppendLine("ProxySocksPort=" & .ProxySocksPort)

      builder.AppendLine("AutoBidNumber=" & .AutoBidNumber)


      ' Lines starting with "--" are notes for anyone editing the file. The loader ignores them:
      ' the text before this line's first "=" matches no key.
      builder.AppendLine("-- qCheckModes: AuctionMode = 1, CashRegisterMode = 2, CashRegisterLiveMode = 3")
      builder.AppendLine("qCheckMode=" & .qCheckMode)

      builder.AppendLine("MainScreenMaximized=" & .MainScreenMaximized)
      builder.AppendLine("MainScreenNextBidder=" & .MainScreenNextBidder)
      ' ToArgb gives a signed 32-bit value; Color.White is written as -1, which the loader turns
      ' back into White with FromArgb.
      builder.AppendLine("BackgroundColor=" & .BackgroundColor.ToArgb)
      builder.AppendLine("InnerBackgroundColor=" & .InnerBackgroundColor.ToArgb)
      builder.AppendLine("HeaderColor=" & .HeaderColor.ToArgb)
      builder.AppendLine("ShowAddressInformation=" & .ShowAddressInformation)
      builder.AppendLine("AutomaticallyImportBidders=" & .AutomaticallyImportBidders)
    End With

    Dim successful As Boolean = False
    ' WaitForFile opens the file with FileMode.OpenOrCreate, so a missing file is created empty
    ' on the first try and then written below.
    successful = WaitForFile(InstallPath)
    If successful Then
      ' Opening the StreamWriter this way overwrites the whole file, so every key must be appended
      ' to builder above or it is lost.
      Dim writer As New StreamWriter(InstallPath)
      writer.AutoFlush = True
      writer.Write(builder.ToString)
      writer.Flush()
      writer.Close()
      Result = True
    Else
      MsgBox("Failed to save settings.  Please try again.")
    End If
    Return Result
  End Function

  ''' <summary>
  ''' Returns True only if the whole file was read. Any exception is logged, shown in a message box
  ''' (its inner exception if there is one) and gives False.
  ''' </summary>
  Public Function LoadGeneralSettings() As Boolean
    Dim result As Boolean = False
    Dim reader As StreamReader = Nothing
    Try
      Dim InstallPath As String = DAL.GetInstallPath()
      If Not InstallPath.EndsWith("\") Then InstallPath &= "\"
      InstallPath &= "qCheck.ini"

      ' The save writes the defaults from the Settings property, so a first run ends up with a
      ' complete default file to read.
      If Not File.Exists(InstallPath) Then
        SaveGeneralSettings()
      End If

      ' GeneralSettings is replaced on every load, so sCreditCards reflects only this file.
      GeneralSettings = New cGeneralSettings()
      reader = New StreamReader(InstallPath)

      ' Section headers are compared trimmed and upper-cased. Other lines outside a known section,
      ' such as the "--" note at the top, fall through the Select.
      While reader.Peek() > -1
        Dim line As String = reader.ReadLine
        Select Case line.Trim.ToUpper
          Case "[CREDIT CARD]"
            ' Only the line right after [Credit Card] is checked, upper-cased, so
            ' "accepted=visa/mc" gives ACCEPTED "VISA/MC" and sCreditCards {"VISA","MC"}.
            line = reader.ReadLine.Trim.ToUpper
            If line.StartsWith("ACCEPTED") Then
              line = line.Replace("ACCEPTED=", "")
              GeneralSettings.sCreditCards = line.Split("/"c)
              With DAL.SettingOperations.Settings
                .ACCEPTED = line
              End With

            End If
          Case "[SYSTEM]"
            ' This inner loop reads to the end of the file, so every line after [System] is
            ' treated as a key=value line of that section.
            While reader.Peek() > -1
              line = reader.ReadLine
              ' The line is split at its first "=" only, so a value that itself contains "=" is
              ' kept whole. Lines without "=" are skipped.
              Dim data() As String = line.Split({"="c}, 2)
              If data.Length > 1 Then

                With DAL.SettingOperations.Settings
                  ' Keys are matched trimmed and upper-cased; unknown keys are ignored and leave
                  ' the GetSettings default in place.
                  Select Case data(0).ToUpper.Trim
                    Case "SMSCLIENTCODE"
                      .SmsClientCode = data(1).Trim
                    Case "SMSSERVER"
                      ' An empty SmsServer value is replaced by the built-in address before
                      ' trimming. A value of spaces only is trimmed to an empty string instead.
                      If data(1) = "" Then
                        data(1) = "https://secure.networkmerchants.com/api/transact.php"
                      End If
                      .SmsServer = data(1).Trim
                    Case "SETUPPW"
                      .SetupPw = data(1).Trim
                    Case "SMSPW"
                      .SmsPw = data(1).Trim
                    Case "USEPROXYSERVER"
                      Boolean.TryParse(data(1), .UseProxyServer)
                    Case "PROXYADDRESS"
                      .ProxyAddress = data(1).Trim
                    Case "PROXYPORT"
                      Integer.TryParse(data(1).Trim, .ProxyPort)
                    Case "PROXYUSERNAME"
                      .ProxyUserName = data(1).Trim
                    Case "PROXYPW"
                      .ProxyPw = data(1).Trim
                    Case "PROXYHTTP"
                      .ProxyHttp = data(1).Trim
                    Case "PROXYHTTPPORT"
                      Integer.TryParse(data(1).Trim, .ProxyHttpPort)
                    Case "PROXYSECURE"
                      .ProxySecure = data(1).Trim
                    Case "PROXYSECUREPORT"
                      Integer.TryParse(data(1).Trim, .ProxySecurePort)
                    Case "PROXYFTP"
                      .ProxyFtp = data(1).Trim
                    Case "PROXYFTPPORT"
                      Integer.TryParse(data(1).Trim, .ProxyFtpPort)
                    Case "PROXYSOCKS"
                      .ProxySocks = data(1).Trim
                    Case "PROXYSOCKSPORT"
                      Integer.TryParse(data(1).Trim, .ProxySocksPort)

                    Case "AUTOBIDNUMBER"
                      Integer.TryParse(data(1).Trim(), .AutoBidNumber)
                    Case "QCHECKMODE"
                      Integer.TryParse(data(1).Trim(), .qCheckMode)
                    Case "MAINSCREENMAXIMIZED"
                      Boolean.TryParse(data(1).Trim(), .MainScreenMaximized)
                    Case "MAINSCREENNEXTBIDDER"
                      Boolean.TryParse(data(1).Trim(), .MainScreenNextBidder)
                    Case "SHOWADDRESSINFORMATION"
                      Boolean.TryParse(data(1).Trim(), .ShowAddressInformation)
                    Case "BACKGROUNDCOLOR"
                      Try
                        ' The text before any "[" is taken, with "]" removed, and converted by
                        ' CInt, so "-1" becomes White. Text that CInt cannot convert throws and
                        ' goes to the Catch.
                        Dim NewData() As String = data(1).Split("["c)
                        NewData(0) = NewData(0).Replace("]", "")
                        .BackgroundColor = System.Drawing.Color.FromArgb(CInt((NewData(0))))
                      Catch ex As Exception
                        ' On failure the color is taken from the text in frmSetup.txtBGColor
                        ' through ColorTranslator.FromHtml. The two colors below use the same text
                        ' box.
                        .BackgroundColor = ColorTranslator.FromHtml(frmSetup.txtBGColor.Text)
                      End Try
                    Case "INNERBACKGROUNDCOLOR"
                      Try
                        Dim NewData() As String = data(1).Split("["c)
                        NewData(0) = NewData(0).Replace("]", "")
                        .InnerBackgroundColor = System.Drawing.Color.FromArgb(CInt((NewData(0))))
                      Catch ex As Exception
                        .InnerBackgroundColor = ColorTranslator.FromHtml(frmSetup.txtBGColor.Text)
                      End Try
                    Case "HEADERCOLOR"
                      Try
                        Dim NewData() As String = data(1).Split("["c)
                        NewData(0) = NewData(0).Replace("]", "")
                        .HeaderColor = System.Drawing.Color.FromArgb(CInt((NewData(0))))
                      Catch ex As Exception
                        .HeaderColor = ColorTranslator.FromHtml(frmSetup.txtBGColor.Text)
                      End Try
                    Case "AUTOMATICALLYIMPORTBIDDERS"
                      Boolean.TryParse(data(1).Trim(), .AutomaticallyImportBidders)
                  End Select
                End With

              End If
            End While

        End Select

      End While

      ' The reader is closed here on success and in the Catch on failure.
      reader.Close()
      reader.Dispose()

      'Reorder Credit Cards
      Dim ccs() As String = DAL.SettingOperations.Settings.ACCEPTED.Split("/"c)
      ' For each card in ACCEPTED, the inner loop stops at the first sCreditCards entry that
      ' matches, treating DINERS as DC and ACH/E-CHECK as ACH.
      For x As Integer = 0 To ccs.Count - 1
        For z As Integer = 0 To GeneralSettings.sCreditCards.Count - 1
          If ccs(x).ToUpper = "DINERS" Then
            If GeneralSettings.sCreditCards(z).ToUpper = "DC" Then Exit For
          ElseIf ccs(x).ToUpper = "AMEX" Then
            If GeneralSettings.sCreditCards(z).ToUpper = "AMEX" Then Exit For
          ElseIf ccs(x).ToUpper = "ACH/E-CHECK" Then
            If GeneralSettings.sCreditCards(z).ToUpper = "ACH" Then Exit For
          ElseIf ccs(x) = GeneralSettings.sCreditCards(z) Then
            Exit For
          End If
        Next
      Next

      result = True
    Catch ex As Exception
      ' A failed read still releases the file, so a later save can open it.
      If reader IsNot Nothing Then reader.Close()
      DAL.log(ex.Message.ToString())
      If ex.InnerException IsNot Nothing Then
        MsgBox(ex.InnerException.ToString)
      Else
        MsgBox(ex.ToString)
      End If
      result = False
    End Try
    Return result
  End Function

  ''' <summary>
  ''' Each call returns a new instance with a new DBID, so only the Settings property keeps one
  ''' shared copy.
  ''' </summary>
  Public Function GetSettings() As My_Settings
    Dim NewSettings As My_Settings = Nothing
    If NewSettings Is Nothing Then
      NewSettings = New My_Settings
      With NewSettings
        ' DBID is not written to or read from qCheck.ini, so it changes with every new default
        ' instance.
        .DBID = Guid.NewGuid
        .ACCEPTED = ALLCards
        .SetupPw = ""
        .SmsClientCode = ""
        .SmsServer = ""
        .SmsPw = ""
        .UseProxyServer = "False"
        .ProxyAddress = ""
        .ProxyPort = "0"
        .ProxyUserName = ""
        .ProxyPw = ""
        .ProxyHttp = ""
        .ProxyHttpPort = "0"
        .ProxySecure = ""
        .ProxySecurePort = "0"
        .ProxyFtp = ""
        .ProxyFtpPort = "0"
        .ProxySocks = ""
        .ProxySocksPort = "0"
        .AutoBidNumber = 0
        .qCheckMode = qCheckModeEnum.AuctionMode
        .AutoBidNumber = 0
        .MainScreenMaximized = True
        .MainScreenNextBidder = True
        .BackgroundColor = Color.DodgerBlue
        .InnerBackgroundColor = Color.LightGray
        .HeaderColor = Color.White
        .ShowAddressInformation = True
        .AutomaticallyImportBidders = True
      End With
    End If
    Return NewSettings
  End Function
End Class
