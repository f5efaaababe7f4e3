' Lets the user view and change the configuration password kept in row idn = 1 of the config
' table. On load, the stored value is passed through DecryptIT and shown in both boxes. Save
' checks the two entries, passes the password through EncryptIT and writes it inside an SQL
' transaction. Both paths use the shared Conn connection and the shared SsQL and DrD fields.
Imports System.Data.OleDb

Public Class Frm_config_pwd
    Private Sub Frm_config_pwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetConfig()
    End Sub
    ''' <summary>
    ''' If no row has idn = 1, both boxes keep their current text. Errors are shown in a message box
    ''' and are not rethrown.
    ''' </summary>
    Private Sub GetConfig()
        Try

            OpenConnection()

            SsQL = ""
            SsQL += "select idn, pwd   "
            SsQL += " from config "
            SsQL += " where idn = 1 "

            Dim CmD As OleDbCommand = New OleDbCommand(SsQL, Conn)

            DrD = CmD.ExecuteReader

            If DrD.Read() = True Then
                TxT_PwD.Text = DecryptIT(DrD("pwd").ToString)
                ' The retype box gets the same text, so pressing Save without edits passes the
                ' match check.
                TxT_PwD2.Text = TxT_PwD.Text
            End If

            DrD.Close()
            CmD.Dispose()
            CmD = Nothing
            DrD = Nothing


        Catch ex As Exception
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "Get Config Info")
        Finally
        End Try
    End Sub
    Private Sub Cmd_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click

        TxT_PwD.Text = ""
        TxT_PwD2.Text = ""
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' Both entries go through RsP before the checks, so the checks compare RsP's results, not
        ' the raw text.
        Dim User_PwD As String = RsP(TxT_PwD.Text)
        Dim User_PwD2 As String = RsP(TxT_PwD2.Text)

        ' The empty check comes first, so two blank boxes report "Password Required" rather than a
        ' mismatch.
        If User_PwD = "" Then
            MsgBox("Password Required. ", MsgBoxStyle.Information)
            TxT_PwD.Focus()
            Exit Sub
        End If

        If Not User_PwD = User_PwD2 Then
            MsgBox("Password and Retyped Password must match", MsgBoxStyle.Information)
            TxT_PwD.Focus()
            Exit Sub
        End If


        ' Encryption runs only after validation, and the EncryptIT output is what gets stored.
        User_PwD = EncryptIT(User_PwD)

        Dim CmD_BeginTran As OleDbCommand = Nothing, CmD_SelectROW As OleDbCommand = Nothing
        Try

            OpenConnection()

            ' The transaction is opened with SQL text on a command object that is later reused for
            ' the update and the commit.
            CmD_BeginTran = New OleDbCommand("begin transaction", Conn)
            CmD_BeginTran.ExecuteNonQuery()

            SsQL = ""
            SsQL += "select idn, pwd "
            SsQL += " from config "
            SsQL += "where idn = 1 "

            CmD_SelectROW = New OleDbCommand(SsQL, Conn)

            DrD = CmD_SelectROW.ExecuteReader

            If DrD.Read = True Then
                SsQL = ""
                SsQL += "update config "
                SsQL += " set pwd = ? "
                SsQL += " where idn =" & DrD(0) & " "
                ' Closed before the update, which runs on the same connection.
                DrD.Close()

                CmD_BeginTran.CommandText = SsQL
                ' OleDb binds parameters by position to the ? placeholder, so the name given here
                ' plays no part in matching.
                CmD_BeginTran.Parameters.AddWithValue("@pwd", User_PwD)
                CmD_BeginTran.ExecuteNonQuery()
                ' Clearing the parameters keeps them from being sent with the commit statement
                ' that reuses this command.
                CmD_BeginTran.Parameters.Clear()

            End If

            ' The commit runs even when no row was found, which ends the transaction without any
            ' change.
            CmD_BeginTran.CommandText = "commit transaction"
            CmD_BeginTran.ExecuteNonQuery()

            CmD_BeginTran.Dispose()
            CmD_BeginTran = Nothing
            CmD_SelectROW.Dispose()
            CmD_SelectROW = Nothing
            DrD = Nothing

            MsgBox("Record saved.", MsgBoxStyle.Information)

        Catch ex As Exception
            RollBack(CmD_BeginTran)
            If Not CmD_SelectROW Is Nothing Then CmD_SelectROW.Dispose()
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "SAVE:")
        Finally
            DrD = Nothing
        End Try
        ' This runs after both success and failure, so both boxes are cleared.
        Call Cmd_Refresh.PerformClick()

    End Sub

    Private Sub Pic_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Info.Click

        Dlg_Info.Text = "Configuration Password:"
        Dlg_Info.RtB_Info.Text = "Configuration Password is main password which is required to login to the application. This is the only password you will need to remember to access all the passwords you have stored in the application. "
        Dlg_Info.ShowDialog()
    End Sub

    Private Sub Cmd_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Help.Click
        Call GoToURL("help/config.mht")

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
