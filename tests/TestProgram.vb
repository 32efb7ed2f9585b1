Imports System.Text.RegularExpressions
Imports qCheck

''' <summary>
''' Lays out the program's files beside the exe as a fresh install has them, and starts the main
''' window the way the program does.
''' </summary>
Public Module TestProgram

    Public ReadOnly InstallPath As String = DAL.GetInstallPath()

    ''' <summary>
    ''' The shipped qCheck.ini with the given mode and "Key=value" lines, an empty qCheck.DB, and
    ''' the operation objects made anew and the settings loaded, as the program's start does.
    ''' </summary>
    Public Sub Fresh(ByVal mode As Integer, ParamArray settings() As String)
        Dim ini As String = Text.Encoding.UTF8.GetString(Global.qCheck.My.Resources.qCheck1)
        For Each setting In settings.Concat({"qCheckMode=" & mode})
            Dim key As String = setting.Split("="c)(0)
            ini = Regex.Replace(ini, "(?m)^" & key & "=.*$", setting)
        Next
        File.WriteAllText(InstallPath & "qCheck.ini", ini)
        File.WriteAllBytes(InstallPath & "qCheck.DB", Global.qCheck.My.Resources.qCheck2)
        DAL.SettingOperations = Nothing
        DAL.BidderOperations = Nothing
        DAL.CardOperations = Nothing
        DAL.SettingOperations.LoadGeneralSettings()
    End Sub

    ''' <summary>The settings that point the program at the gateway stand-in.</summary>
    Public ReadOnly GatewaySettings() As String = {"SmsClientCode=demo", "SmsPw=secret", "SmsServer=http://127.0.0.1:8401/"}
    Private gatewayStarted As Boolean

    ''' <summary>
    ''' Starts the gateway stand-in on 127.0.0.1:8401 once for the test run, taking demo / secret
    ''' and charges up to 500.
    ''' </summary>
    Public Sub StartGateway()
        If gatewayStarted Then Return
        gatewayStarted = True
        Dim serve As New Threading.Thread(Sub() Gateway.Gateway.Main({"8401", "demo", "secret", "500"})) With {.IsBackground = True}
        serve.Start()
        Threading.Thread.Sleep(500)
    End Sub

    Public Function StartMain() As frmMain
        Dim main As New frmMain()
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>The card list the program exports for this user.</summary>
    Public Function CardList() As String
        Return Path.Combine(Application.StartupPath, "qCheckCardList-" & New ApplicationServices.User().Name.Replace("\", "-") & ".csv")
    End Function

    Public Function Bidders() As List(Of DataRow)
        Return DAL.BidderOperations.GetBidders()
    End Function

    ''' <summary>Adds a row to qCheck.DB in the file's 32 columns, as the program stores one.</summary>
    Public Sub AddBidder(ByVal bidNo As String, ByVal orderNo As String, ByVal lastName As String, Optional ByVal limit As String = "0", Optional ByVal amount As String = "0", Optional ByVal result As String = "", Optional ByVal errorMessage As String = "", Optional ByVal cardType As String = "VISA")
        Dim csv As New CSVData
        csv.LoadCSV(InstallPath & "qCheck.DB", True)
        Dim values() As Object = Enumerable.Repeat(Of Object)("", 32).ToArray()
        values(0) = Guid.NewGuid().ToString()
        values(1) = bidNo
        values(2) = orderNo
        values(4) = lastName
        values(6) = cardType
        values(9) = limit
        values(10) = "QC"
        values(11) = amount
        values(12) = result
        values(31) = errorMessage
        csv.CSVDataSet.Tables(0).Rows.Add(values)
        csv.SaveAsCSV(InstallPath & "qCheck.DB")
    End Sub

    ''' <summary>
    ''' Enters a bid number and registers it with a card; with no bid number, the
    ''' bidder already on screen.
    ''' </summary>
    Public Sub Register(ByVal main As frmMain, ByVal bidNo As String, ByVal card As String, ByVal month As String, ByVal year As String)
        If bidNo <> "" Then
            main.txtSmBidNo.Text = bidNo
            main.btnSmEnterBid.PerformClick()
        End If
        main.txtSmFirstName.Text = "JOHN"
        main.txtSmLastName.Text = "DOE"
        main.txtSmCCN.Text = card
        main.cboSmCcnExpMonth.Text = month
        main.cboSmCcnExpYear.Text = year
        main.txtSmCcnFirstName.Text = "JOHN"
        main.txtSmCcnLastName.Text = "DOE"
        main.btnSmRegisterAttendee.PerformClick()
    End Sub

    ''' <summary>Types the characters into the window, as a card reader does.</summary>
    Public Sub TypeInto(ByVal form As Form, ByVal text As String)
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c As Char In text
            onKeyPress.Invoke(form, {New KeyPressEventArgs(c)})
        Next
    End Sub

End Module
