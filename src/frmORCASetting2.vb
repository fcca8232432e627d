''' <summary>
''' Edits the ORCA connection settings. Load shows the module's current values. OK writes them to
''' the settings store and then reloads the module values from there, so the rest of the program
''' sees them. Cancel changes neither.
''' </summary>
Public Class frmORCASetting2

    Private Sub frmORCASetting2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtIPAddress.Text = strORCAIPAddress
        Me.txtPort.Text = strORCAPort
        Me.txtDatabase.Text = strORCADatabase
        Me.txtUser.Text = strORCAUser
        Me.txtPassword.Text = strORCAPassword

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        SaveSetting(APP_NAME, "ORCA", "IPAddress", Me.txtIPAddress.Text.Trim)
        SaveSetting(APP_NAME, "ORCA", "Port", Me.txtPort.Text.Trim)
        SaveSetting(APP_NAME, "ORCA", "Database", Me.txtDatabase.Text.Trim)
        SaveSetting(APP_NAME, "ORCA", "User", Me.txtUser.Text.Trim)
        ' The password is kept untrimmed, unlike the other fields.
        SaveSetting(APP_NAME, "ORCA", "Password", Me.txtPassword.Text)

        Get_Sys_ORCA2()
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
