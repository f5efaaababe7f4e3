''' <summary>
''' Main window: Cmd_Pwd opens the entry screen and Cmd_Config the access-password screen, each
''' non-modally beside this window.
''' </summary>
Public Class Frm_main

    ' ENTRY SCREEN
    Private Sub Cmd_Pwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Pwd.Click
        Frm_pwd.Show()
    End Sub

    ' ACCESS-PASSWORD SCREEN
    Private Sub Cmd_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Config.Click
        Frm_config_pwd.Show()
    End Sub
End Class
