Imports System.IO

''' <summary>
''' Program-wide helpers for the settings and data files that sit beside the exe.
''' </summary>
Module modMain

    ''' <summary>
    ''' Filled by SettingOperations.LoadGeneralSettings.
    ''' </summary>
    Public GeneralSettings As cGeneralSettings

    ''' <summary>
    ''' Writes the default qCheck.ini and the empty qCheck.DB when either is missing.
    ''' </summary>
    Public Sub LoadSystemFiles()
        If Not File.Exists(GetInstallPath() & "\qCheck.ini") Then File.WriteAllBytes(GetInstallPath() & "\qCheck.ini", My.Resources.qCheck1)
        If Not File.Exists(GetInstallPath() & "\qCheck.DB") Then File.WriteAllBytes(GetInstallPath() & "\qCheck.DB", My.Resources.qCheck2)
    End Sub

    Public Sub SaveClientCodeAndPasswordToIniFile(ByVal ClientCode As String, ByVal Password As String)
        DAL.SettingOperations.Settings.SmsClientCode = ClientCode
        DAL.SettingOperations.Settings.SmsPw = Password
        DAL.SettingOperations.SaveGeneralSettings()
    End Sub

    ''' <summary>
    ''' Copies qCheck.DB to sPath, replacing it; False when the copy fails.
    ''' </summary>
    Public Function BackupDatabase(ByVal sPath As String) As Boolean
        Try
            File.Copy(GetInstallPath() & "\qCheck.DB", sPath, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
