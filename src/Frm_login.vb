' Runs the login window: on load it finds the application folder and builds the connection string,
' and on login it encrypts the typed password and looks for a config row holding the same value. A
' match sets the form's DialogResult to OK; otherwise a message is shown and the form stays open.
' The info picture shows help text chosen by whether the encrypted "superuser" password still
' matches a config row and whether the pwdrem table has any rows. Both database handlers share the
' Conn, SsQL and DrD values.
Option Explicit On

Imports System.Data.OleDb
Imports System.text
Imports System.Security

Public Class Frm_login
    Private Sub Frm_login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BaseDirectory can end in a backslash; it is trimmed so AppPath never does (C:\App\
        ' becomes C:\App) before it is spliced between the two connection-string settings.
        AppPath = System.AppDomain.CurrentDomain.BaseDirectory
        If Strings.Right(AppPath, 1) = "\" Then
            AppPath = Strings.Left(AppPath, Len(AppPath) - 1)
        End If

        Text += " " + String.Format("Version {0}", My.Application.Info.Version.ToString)

        ' The connection string is the first setting, then AppPath, then the second setting, then
        ' DecryptIT applied to the TxT_help text.
        StrConn = My.Settings.ConnStrSourceA + AppPath + My.Settings.ConnStrSourceB & DecryptIT(TxT_help.Text)

    End Sub

    Private Sub cmd_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_login.Click
        ' An empty result after RsP stops the login before any database work is done.
        Dim PwDIn As String = RsP(TxT_PwD.Text)

        If PwDIn = "" Then
            MsgBox("Password Required. ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            TxT_PwD.Focus()
            Exit Sub
        End If

        ' The query compares this encrypted form, so a config row matches only if its pwd holds
        ' the same EncryptIT output.
        PwDIn = EncryptIT(PwDIn)

        Try
            Me.Cursor = Cursors.WaitCursor
            LbL_StS.Text = "Connecting...Please Wait."

            OpenConnection()

            SsQL = ""
            SsQL += "select idn, pwd "
            SsQL += " from config "
            ' OleDb binds ? placeholders by position, so the "@pwd" name below is ignored and only
            ' the order of parameters counts.
            SsQL += "where pwd = ? "

            Dim CmdA As New OleDbCommand(SsQL, Conn)
            CmdA.Parameters.AddWithValue("@pwd", PwDIn)
            DrD = CmdA.ExecuteReader()
            Me.Cursor = Cursors.Default
            LbL_StS.Text = "..."
            ' Any returned row counts as success; setting DialogResult closes the form when it was
            ' opened with ShowDialog.
            If DrD.Read() Then
                DialogResult = DialogResult.OK
            Else
                MsgBox("Invalid Password entered.", MsgBoxStyle.OkOnly)
            End If

            DrD.Close()
            CmdA.Dispose()
            CmdA = Nothing
            DrD = Nothing

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Unanticipated Error: " + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "SAVE:")
        Finally
            ' Runs after success and error alike, so the wait cursor never stays after a failed
            ' connection or query.
            Me.Cursor = Cursors.Default
            DrD = Nothing
        End Try
    End Sub

    Private Sub TxT_PwD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxT_PwD.KeyPress
        ' Enter in the password box runs the same path as clicking the login button.
        If e.KeyChar = ControlChars.Cr Then
            ' Pressed the Enter key
            cmd_login.PerformClick()
        End If
    End Sub

    Private Sub TxT_PwD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxT_PwD.TextChanged

    End Sub

    Private Sub Pic_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Info.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            LbL_StS.Text = "Connecting...Please Wait."

            OpenConnection()

            SsQL = ""
            SsQL += "select top 1 c.idn, c.pwd "
            SsQL += " from config c "
            SsQL += " where pwd = ? "

            Dim CmdA As New OleDbCommand(SsQL, Conn)
            ' Looks for a config row still holding the encrypted default "superuser" password to
            ' decide which hint to show.
            CmdA.Parameters.AddWithValue("@pwd", EncryptIT("superuser"))

            DrD = CmdA.ExecuteReader()
            If DrD.Read Then
                SsQL = ""
                SsQL += "select count(idn) as idncnt "
                SsQL += " from pwdrem "

                Dim CmdB As New OleDbCommand(SsQL, Conn)
                Dim DrDC As OleDbDataReader = CmdB.ExecuteReader()
                If DrDC.Read Then
                    ' A non-numeric count leaves this branch without showing any dialog.
                    If IsNumeric(DrDC("idncnt").ToString) Then
                        ' Zero pwdrem rows gives the first-time text naming superuser; any other
                        ' count gives the reminder to change the password.
                        If CDbl(DrDC("idncnt").ToString) = 0 Then
                            Dlg_Info.Text = "Password:"
                            Dlg_Info.RtB_Info.Text = "Enter your config. password. " + vbCrLf + _
                                "For first time users enter superuser as the password PLEASE CHANGE IT IMMEDIATELY AFTER LOGGING IN " + vbCrLf + _
                                "Note: This is the only password you will need to remember to access all the passwords you have stored in the application. "
                            Dlg_Info.ShowDialog()
                        Else
                            Dlg_Info.Text = "Password:"
                            Dlg_Info.RtB_Info.Text = "Enter your config. password. " + vbCrLf + _
                                " (PLEASE REMEMBER TO CHANGE YOUR ACCESS PASSWORD IMMEDIATELY AFTER LOGGING IN) " + vbCrLf + _
                                "Note: This is the only password you will need to remember to access all the passwords you have stored in the application. "
                            Dlg_Info.ShowDialog()
                        End If
                    End If
                End If
                DrDC.Close()
                DrDC = Nothing
                CmdB.Dispose()
            Else
                ' With no default-password row, only the general hint is shown.
                Dlg_Info.Text = "Password:"
                Dlg_Info.RtB_Info.Text = "Enter your config. password. " + vbCrLf + _
                    "Note: This is the only password you will need to remember to access all the passwords you have stored in the application. "
                Dlg_Info.ShowDialog()
            End If
            DrD.Close()
            DrD = Nothing


            LbL_StS.Text = "..."
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Unanticipated Error: " + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Login Password Info:")
        End Try
    End Sub
End Class
