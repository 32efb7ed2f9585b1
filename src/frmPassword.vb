''' <summary>
''' Asks for the setup password and raises CorrectPassword when it matches the saved SetupPw.
''' </summary>
Public Class frmPassword
    Public Event CorrectPassword()

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtPassword.Text <> DAL.SettingOperations.Settings.SetupPw Then
            MsgBox("Incorrect Password", MsgBoxStyle.Exclamation, "Incorrect Password")
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        Me.Hide()
        RaiseEvent CorrectPassword()
        Me.Close()
    End Sub

End Class
