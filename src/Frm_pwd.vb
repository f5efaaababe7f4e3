''' <summary>
''' Edits one login entry in the pwdrem table, made of an application, login, password, notes and a
''' dlf flag. IdN holds the id of the row shown on screen: PopFields sets it, and Refresh sets it
''' back to zero. Save runs in a transaction on one command. It finds the row by IdN, or by
''' application when IdN is zero, then updates that row or inserts a new one. Delete only sets dlf
''' to 1 and keeps the row. Both actions finish by refreshing the screen, which puts the form back
''' into new-entry mode.
''' </summary>
Public Class Frm_pwd

    ''' <summary>
    ''' Id of the loaded row. Zero means no row is loaded. PopFields stores a Long here.
    ''' </summary>
    Private IdN As Double

    ' FORM LOAD
    Private Sub Frm_pwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Running Refresh on load clears the fields, disables Delete and zeroes IdN, so the form
        ' opens ready for a new entry.
        Cmd_Refresh.PerformClick()
    End Sub


    ' LOAD FORM
    Private Sub Cmd_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Find.Click

        ' Search_PwD is set before the modal dialog opens, so the value is already in place while
        ' the dialog runs.
        Search_PwD = "pwd"

        Frm_pwd_find.ShowDialog()

    End Sub


    ' SAVE RECORD
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        Dim SsApp, SsLgN, SsNts, SsPwD As String

        ' DECLARE AND ASSIGN VARIABLES
        SsApp = RsP(TxT_App.Text)
        SsLgN = RsP(TxT_LgN.Text)
        SsPwD = RsP(TxT_PwD.Text)
        ' Notes are never checked and may be empty. Each required field that fails its check gets
        ' focus, and the method stops before any database work.
        SsNts = RsP(TxT_NtS.Text)

        ' CHECK FOR IMPORTANT FIELDS
        If SsApp = "" Then
            MsgBox("URL/Application Required ", MsgBoxStyle.Information)
            TxT_App.Focus()
            Exit Sub
        End If

        If SsLgN = "" Then
            MsgBox("Login Required", MsgBoxStyle.Information)
            TxT_LgN.Focus()
            Exit Sub
        End If

        If SsPwD = "" Then
            MsgBox("Password Required", MsgBoxStyle.Information)
            TxT_PwD.Focus()
            Exit Sub
        End If


        ' SAVE INFO
        Dim CmD As OleDb.OleDbCommand = Nothing, CmD2 As OleDb.OleDbCommand = Nothing
        Try


            ' OPEN CONNECTION
            OpenConnection()

            ' Begin transaction
            CmD2 = New OleDb.OleDbCommand("begin transaction", Conn)
            ' CmD2 starts the transaction and is then reused for the update or insert and for the
            ' commit, so all three run on the same connection. The Catch block passes this command
            ' to RollBack.
            CmD2.ExecuteNonQuery()

            ' SEARCH FOR RECORD EXISTENCE
            SsQL = ""
            SsQL = SsQL & "select top 1 p.idn, p.app, p.lgn, p.pwd, "
            SsQL = SsQL & " p.nts, p.dlf "
            SsQL = SsQL & " from pwdrem p "

            ' With no row loaded, the lookup is by application. Example: IdN = 0, and "mail"
            ' already exists as idn 7, so the save updates idn 7 instead of adding a second "mail"
            ' row.
            If IdN <> 0 Then
                SsQL = SsQL & "where p.idn = " & IdN & " "
            Else
                SsQL = SsQL & "where p.app = ? "
            End If

            CmD = New OleDb.OleDbCommand(SsQL, Conn)
            ' Only the application branch has a ? placeholder, so the parameter is added only in
            ' that case.
            If IdN = 0 Then
                CmD.Parameters.AddWithValue("@app", SsApp)
            End If
            DrD = CmD.ExecuteReader

            ' CHECK IF WE FOUND ANY RECORD
            If DrD.Read Then

                SsQL = ""
                SsQL = SsQL & "update pwdrem p "
                SsQL = SsQL & " set p.app = ?, "
                SsQL = SsQL & " p.lgn = ?, "
                SsQL = SsQL & " p.pwd = ?, "
                SsQL = SsQL & " p.nts = ?, "
                ' Saving always resets dlf to 0, so saving over a row flagged as deleted brings it
                ' back.
                SsQL = SsQL & " p.dlf = 0 "
                SsQL = SsQL & " where p.idn = ? "

                ' EXECUTE SQL ORDER
                CmD2.CommandText = SsQL
                CmD2.Parameters.AddWithValue("@app", SsApp)
                CmD2.Parameters.AddWithValue("@lgn", SsLgN)
                CmD2.Parameters.AddWithValue("@pwd", SsPwD)
                CmD2.Parameters.AddWithValue("@nts", SsNts)
                ' The id is read from the reader's first column while the reader is still open,
                ' because it must be closed before CmD2 runs.
                CmD2.Parameters.AddWithValue("@idn", DrD(0))
                ' Closed before the update, which runs on the same connection.
                DrD.Close()
                CmD2.ExecuteNonQuery()
                ' Clearing the parameters leaves CmD2 without parameters for the commit text that
                ' follows.
                CmD2.Parameters.Clear()

            Else

                DrD.Close()
                SsQL = ""
                SsQL = SsQL & "insert into pwdrem "
                SsQL = SsQL & " (app, lgn, pwd, nts,dlf ) "
                ' No idn is supplied, so the table assigns it. New rows always start with dlf 0.
                SsQL = SsQL & " values (?,?,?,?,0 ) "

                ' EXECUTE SQL ORDER
                CmD2.CommandText = SsQL
                CmD2.Parameters.AddWithValue("@app", SsApp)
                CmD2.Parameters.AddWithValue("@lgn", SsLgN)
                CmD2.Parameters.AddWithValue("@pwd", SsPwD)
                CmD2.Parameters.AddWithValue("@nts", SsNts)
                CmD2.ExecuteNonQuery()
                CmD2.Parameters.Clear()

            End If

            ' Commit transaction
            CmD2.CommandText = "commit transaction"
            CmD2.ExecuteNonQuery()

            ' Clean up
            CmD2.Dispose()
            CmD2 = Nothing
            CmD.Dispose()
            CmD = Nothing
            DrD = Nothing

            ' PROMPT USER
            MsgBox("Record saved.", MsgBoxStyle.Information)

            ' CLEAN UP SCREEN
            Cmd_Refresh.PerformClick()

        Catch ex As Exception
            ' CmD2 is still Nothing here if the failure happened before the transaction command
            ' was created.
            RollBack(CmD2)
            If Not CmD Is Nothing Then CmD.Dispose()
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "SAVE:")
        Finally
            DrD = Nothing
        End Try


    End Sub


    ' DELETE RECORD
    Private Sub Cmd_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Delete.Click

        ' VALIDATE ID
        If IdN = 0 Then
            ' IdN is zero until PopFields loads a row, so there is nothing to flag.
            MsgBox("Invalid delete request, record not found.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' ASK USER IS SURE
        If MsgBox("Are you sure you wish to delete this record?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        ' DELETE INFO
        Dim CmD As OleDb.OleDbCommand = Nothing, CmD2 As OleDb.OleDbCommand = Nothing
        Try


            ' OPEN CONNECTION
            OpenConnection()

            ' Begin transaction
            CmD2 = New OleDb.OleDbCommand("begin transaction", Conn)
            CmD2.ExecuteNonQuery()


            ' SEARCH FOR RECORD EXISTENCE
            SsQL = ""
            SsQL = SsQL & "select idn, app from pwdrem "
            SsQL = SsQL & "where idn = " & IdN & " "

            CmD = New OleDb.OleDbCommand(SsQL, Conn)
            ' If the row is no longer there, nothing is updated, but the commit and the "Record
            ' deleted." message still run.
            DrD = CmD.ExecuteReader

            ' CHECK IF WE FOUND ANY RECORD
            If DrD.Read Then

                ' Closed before the update, which runs on the same connection.
                DrD.Close()
                SsQL = ""
                SsQL = SsQL & "update pwdrem "
                ' This is a soft delete: the row stays in the table. A later save with the same
                ' application finds it and resets dlf.
                SsQL = SsQL & "set dlf = 1 "
                SsQL = SsQL & "where idn = " & IdN & " "

                ' EXECUTE SQL ORDER
                CmD2.CommandText = SsQL
                CmD2.ExecuteNonQuery()

            End If

            ' Commit transaction
            CmD2.CommandText = "commit transaction"
            CmD2.ExecuteNonQuery()

            ' Clean up
            CmD2.Dispose()
            CmD2 = Nothing
            CmD.Dispose()
            CmD = Nothing
            DrD = Nothing

            MsgBox("Record deleted.", MsgBoxStyle.Information)

            Cmd_Refresh.PerformClick()

        Catch ex As Exception
            RollBack(CmD2)
            If Not CmD Is Nothing Then CmD.Dispose()
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "DELETE:")
        End Try

    End Sub


    ' POPULATE FIELDS
    Public Sub PopFields(ByVal Id As Long)

        Try

            SsQL = ""
            SsQL = SsQL & "select top 1 p.idn, p.app, p.lgn, p.pwd, p.nts,  p.dlf "
            SsQL = SsQL & " from pwdrem p "
            ' This method never calls OpenConnection, so it uses Conn in whatever state it is
            ' already in.
            SsQL = SsQL & " where p.idn = " & Id

            Dim CmD As New OleDb.OleDbCommand(SsQL, Conn)
            DrD = CmD.ExecuteReader

            ' If no row has this Id, the fields, IdN and the Delete button are left as they were.
            If DrD.Read Then

                ' Storing the id here makes Save update by id and lets Delete pass its zero check.
                IdN = Id
                TxT_App.Text = RsP2(DrD("app").ToString)
                TxT_LgN.Text = RsP2(DrD("lgn").ToString)
                TxT_PwD.Text = RsP2(DrD("pwd").ToString)
                TxT_NtS.Text = RsP2(DrD("nts").ToString)
                Cmd_Delete.Enabled = True

            End If

            DrD.Close()
            DrD = Nothing
            CmD.Dispose()
            CmD = Nothing

        Catch ex As Exception
            DrD = Nothing
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "SAVE - Populate Fields:")
        End Try

    End Sub


    ' REFRESH SCREEN
    Private Sub Cmd_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click

        TxT_App.Text = ""
        TxT_LgN.Text = ""
        TxT_NtS.Text = ""
        TxT_PwD.Text = ""
        Cmd_Delete.Enabled = False

        ' With IdN at zero, Save looks up rows by application and Delete refuses to run.
        IdN = 0

    End Sub


    ' PIC INFO CLICK
    Private Sub Pic_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Info.Click
        ' Fills the shared info dialog with guidance for the application field, then shows it
        ' modally.
        Dlg_Info.Text = "URL/Application Information:"
        Dlg_Info.RtB_Info.Text = "Enter the name of the application or the website address (e.g. http://www.weltanix.example) which requires your login and password."
        Dlg_Info.ShowDialog()

    End Sub

    ' HELP
    Private Sub Cmd_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Help.Click
        ' Passes a relative path to the help page to GoToURL.
        GoToURL("help/passwordreminder.mht")
    End Sub
End Class
