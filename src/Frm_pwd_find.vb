Public Class Frm_pwd_find

    ' Lists what the search holds each time the dialog opens.
    Private Sub Frm_pwd_find_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then Cmd_Find.PerformClick()
    End Sub

    ' FIND: the stored entries, not deleted, whose URL/Application holds the typed part.
    Private Sub Cmd_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Find.Click
        LsV_Find.Items.Clear()
        If Search_PwD <> "pwd" Then Exit Sub

        Try
            OpenConnection()

            SsQL = ""
            SsQL += "select idn, app, lgn "
            SsQL += " from pwdrem "
            SsQL += " where dlf = 0 and app like ? "
            SsQL += " order by app "

            Dim CmD As New OleDbCommand(SsQL, Conn)
            CmD.Parameters.AddWithValue("@app", "%" & RsP(TxT_Find.Text) & "%")
            DrD = CmD.ExecuteReader
            While DrD.Read
                LsV_Find.Items.Add(New ListViewItem(New String() {DrD("app").ToString, DrD("lgn").ToString}) With {.Tag = DrD("idn")})
            End While
            DrD.Close()
            DrD = Nothing
            CmD.Dispose()

        Catch ex As Exception
            MsgBox("Unanticipated Error: " & ex.Message, MsgBoxStyle.Critical, "Find:")
        End Try
    End Sub

    ' SELECT: fills the open entry screen with the chosen entry.
    Private Sub Cmd_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Select.Click, LsV_Find.DoubleClick
        If LsV_Find.SelectedItems.Count = 0 Then Exit Sub
        Frm_pwd.PopFields(CLng(LsV_Find.SelectedItems(0).Tag))
        Close()
    End Sub
End Class
