' Drives the program's windows as a user does: a timer reads and answers each window that opens.
Module UI

    Private ReadOnly MsgBoxText As Reflection.FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", Reflection.BindingFlags.NonPublic).GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public Function Forms() As Global.passrem.My.MyProject.MyForms
        Return Global.passrem.My.MyProject.Forms
    End Function

    ' Runs Act; every window that it opens is read, handed to Answer (by default none) and, when
    ' modal and still open, closed with Answer's result (by default OK; None leaves it to the
    ' window). Returns what they said, in order: a message box its message, a window its title.
    Public Function Run(ByVal Act As Action, Optional ByVal Answer As Func(Of Form, DialogResult) = Nothing) As List(Of String)
        Dim Said As New List(Of String)
        Dim Seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim Tick As New Timer With {.Interval = 20}
        AddHandler Tick.Tick, Sub()
                                  For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                      If Seen.Contains(F) OrElse Not F.Visible Then Continue For
                                      Seen.Add(F)
                                      Said.Add(If(MsgBoxText.DeclaringType.IsInstanceOfType(F), CStr(MsgBoxText.GetValue(F)), F.Text))
                                      ' A timer does not tick inside its own handler: windows that the answer opens get a Run of their own.
                                      Dim Result As DialogResult = DialogResult.OK
                                      If Answer IsNot Nothing Then Said.AddRange(Run(Sub() Result = Answer(F), Answer))
                                      If F.Modal AndAlso F.Visible AndAlso Result <> DialogResult.None Then F.DialogResult = Result
                                  Next
                              End Sub
        Tick.Start()
        Try
            Act()
        Finally
            Tick.Dispose()
        End Try
        Return Said
    End Function

    ' A click on a control that has no button of its own, such as an info picture.
    Public Sub Click(ByVal C As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {EventArgs.Empty})
    End Sub

    ' Logs in through the login window; returns what it said.
    Public Function LogIn(ByVal PwD As String) As List(Of String)
        Return Run(Sub() Forms.Frm_login.ShowDialog(), Function(F) Enter(F, PwD))
    End Function

    ' Types the password into the login window and clicks Login; closes any other window with OK.
    Public Function Enter(ByVal F As Form, ByVal PwD As String) As DialogResult
        If TypeOf F Is Frm_login Then
            Forms.Frm_login.TxT_PwD.Text = PwD
            Forms.Frm_login.cmd_login.PerformClick()
            Return If(Forms.Frm_login.DialogResult = DialogResult.OK, DialogResult.None, DialogResult.Cancel)
        End If
        Return DialogResult.OK
    End Function

    ' Finds Part in the find dialog; returns the listed entries and chooses the first.
    Public Function Find(ByVal Part As String) As List(Of String)
        Dim Listed As New List(Of String)
        Run(Sub() Forms.Frm_pwd.Cmd_Find.PerformClick(),
            Function(F)
                Dim D As Frm_pwd_find = CType(F, Frm_pwd_find)
                D.TxT_Find.Text = Part
                D.Cmd_Find.PerformClick()
                Listed.AddRange(D.LsV_Find.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text & "|" & I.SubItems(1).Text))
                If D.LsV_Find.Items.Count > 0 Then D.LsV_Find.Items(0).Selected = True
                D.Cmd_Select.PerformClick()
                Return DialogResult.Cancel
            End Function)
        Return Listed
    End Function

    ' Runs SQL on the database file beside the program; returns what sqlite3 prints.
    Public Function Sql(ByVal Statement As String) As String
        Dim P As Process = Process.Start(New ProcessStartInfo("sqlite3", "passrem.mdb """ & Statement & """") With {.WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output As String = P.StandardOutput.ReadToEnd().Trim()
        P.WaitForExit()
        Return Output
    End Function

End Module
