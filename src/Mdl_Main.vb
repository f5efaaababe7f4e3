Module Mdl_Main

    ' Shared by the forms: the program's folder, the connection and its last SQL and reader.
    Public AppPath As String
    Public StrConn As String
    Public SsQL As String
    Public Search_PwD As String
    Public Conn As OleDbConnection
    Public DrD As OleDbDataReader

    ' START: the login window, then the main window once the access password is right.
    Public Sub Main()
        If Frm_login.ShowDialog() = DialogResult.OK Then Application.Run(Frm_main)
    End Sub

    ' Opens Conn the first time; it stays open for every form after.
    Public Sub OpenConnection()
        If Conn Is Nothing Then
            Dim NewConn As New OleDbConnection(StrConn)
            NewConn.Open()
            Conn = NewConn
        End If
    End Sub

    ' Ends the transaction that Cmd began when the work in it failed, so that the next one can begin.
    Public Sub RollBack(ByVal Cmd As OleDbCommand)
        If Cmd Is Nothing Then Exit Sub
        Cmd.Parameters.Clear()
        Cmd.CommandText = "rollback transaction"
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub

    ' What the user typed, without the spaces around it.
    Public Function RsP(ByVal Text As String) As String
        Return Trim(Text)
    End Function

    ' What was stored, as the user typed it.
    Public Function RsP2(ByVal Text As String) As String
        Return Text
    End Function

    Private Function Cipher() As TripleDESCryptoServiceProvider
        Dim Alg As New TripleDESCryptoServiceProvider
        Alg.Key = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes("passrem"))
        Alg.IV = New Byte(7) {}
        Return Alg
    End Function

    ' The same printable form each time for the same text, so it can be compared in SQL.
    Public Function EncryptIT(ByVal Text As String) As String
        Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Text)
        Return Convert.ToBase64String(Cipher().CreateEncryptor().TransformFinalBlock(Bytes, 0, Bytes.Length))
    End Function

    Public Function DecryptIT(ByVal Text As String) As String
        If Text = "" Then Return ""
        Dim Bytes As Byte() = Convert.FromBase64String(Text)
        Return Encoding.UTF8.GetString(Cipher().CreateDecryptor().TransformFinalBlock(Bytes, 0, Bytes.Length))
    End Function

    ' Opens a page of the program's folder in the desktop's viewer.
    Public Sub GoToURL(ByVal URL As String)
        Dim Page As String = Path.Combine(AppPath, URL)
        Try
            If Not File.Exists(Page) Then Throw New FileNotFoundException(Page)
            If Path.DirectorySeparatorChar = "/"c Then Process.Start("xdg-open", """" & Page & """") Else Process.Start(Page)
        Catch ex As Exception
            MsgBox("Unable to open " & URL & ": " & ex.Message, MsgBoxStyle.Information, "Help:")
        End Try
    End Sub

End Module
