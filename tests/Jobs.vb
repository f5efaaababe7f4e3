<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' One test a job of shared/JOBS.md, each on a new database, through the program's own windows.
Public Class Jobs
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new Jobs for each test, so every test starts on a database that sqlite3
    ''' builds from passrem.sql in the program's folder.
    ''' </summary>
    Public Sub New()
        ' Deleting the file first makes the script build into an empty file rather than on top of
        ' the previous test's rows.
        File.Delete(Path.Combine(Folder, "passrem.mdb"))
        Sql(".read passrem.sql")
        ' Mdl_Main keeps one connection for the whole process, so clearing it makes the next
        ' OpenConnection open the newly built file instead of the old one.
        Conn = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, because disposing a form removes it from
        ' Application.OpenForms while the loop walks it.
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            F.Dispose()
        Next
        Forms.Frm_login = Nothing
        Forms.Frm_pwd_find = Nothing
    End Sub

    ''' <summary>
    ''' Fills the entry screen's four boxes and clicks Save; NtS defaults to empty, so most callers
    ''' leave the notes blank.
    ''' </summary>
    Private Sub Save(ByVal App As String, ByVal LgN As String, ByVal PwD As String, Optional ByVal NtS As String = "")
        Forms.Frm_pwd.TxT_App.Text = App
        Forms.Frm_pwd.TxT_LgN.Text = LgN
        Forms.Frm_pwd.TxT_PwD.Text = PwD
        Forms.Frm_pwd.TxT_NtS.Text = NtS
        ' With no Answer, Run closes the message box with OK; any other message, or a second one,
        ' fails the assertion.
        Assert.Equal({"Record saved."}, Run(Sub() Forms.Frm_pwd.Cmd_Save.PerformClick()))
    End Sub

    ' Makes each update of Table fail, as a broken constraint does, until "drop trigger refuse".
    Private Sub RefuseUpdates(ByVal Table As String)
        ' raise(abort) in a before-update trigger aborts the statement with the message 'refused';
        ' inserts still go through, so only saves that update a row fail.
        Sql("create trigger refuse before update on " & Table & " begin select raise(abort, 'refused'); end")
    End Sub

    ' Logs in and opens the entry screen.
    Private Sub OpenEntries()
        ' superuser is the first-time password of a new database, so the entry screen is then
        ' shown with no main window behind it.
        LogIn("superuser")
        Forms.Frm_pwd.Show()
    End Sub

    ''' <summary>
    ''' The boxes come in the same order that Save takes them, so a test can compare a whole screen
    ''' in one assertion.
    ''' </summary>
    Private Function Fields() As String()
        With Forms.Frm_pwd
            Return {.TxT_App.Text, .TxT_LgN.Text, .TxT_PwD.Text, .TxT_NtS.Text}
        End With
    End Function

    <Fact>
    Public Sub Start_ShowsTheLoginWindowAndEndsWhenItCloses()
        ' Answer returns Cancel for the login dialog, so ShowDialog is not OK and Application.Run
        ' is never reached; the only window seen is the login.
        Dim Said As List(Of String) = Run(AddressOf Mdl_Main.Main, Function(F) DialogResult.Cancel)
        ' The title carries the version read from the same assembly that holds Frm_login.
        Assert.Equal({"Password Reminder Login: Version " & GetType(Frm_login).Assembly.GetName().Version.ToString()}, Said)
    End Sub

    <Fact>
    Public Sub LogIn_RefusesEmptyAndWrongPasswordsAndTakesTheRightOne()
        ' The three-space password is refused like the empty one, "wrong" gets the invalid
        ' message, and the Enter key then logs in without saying anything more.
        Assert.Equal({"Password Reminder Login: Version 1.0.0.0", "Password Required. ", "Password Required. ", "Invalid Password entered."},
                     Run(Sub() Forms.Frm_login.ShowDialog(),
                         Function(F)
                             ' The same Answer also receives each message box that the clicks
                             ' open; those get OK below, while the login window answers None.
                             If TypeOf F Is Frm_login Then
                                 For Each PwD As String In {"", "   ", "wrong"}
                                     Forms.Frm_login.TxT_PwD.Text = PwD
                                     Forms.Frm_login.cmd_login.PerformClick()
                                 Next
                                 ' Enter in the password box logs in as the Login button does.
                                 Forms.Frm_login.TxT_PwD.Text = "superuser"
                                 ' OnKeyPress is protected, so reflection raises TxT_PwD's
                                 ' KeyPress with a carriage return, as pressing Enter does.
                                 GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.Frm_login.TxT_PwD, {New KeyPressEventArgs(ControlChars.Cr)})
                                 ' None stops Run from overwriting the DialogResult that the login
                                 ' handler set.
                                 Return DialogResult.None
                             End If
                             Return DialogResult.OK
                         End Function))
        Assert.Equal(DialogResult.OK, Forms.Frm_login.DialogResult)
    End Sub

    <Fact>
    Public Sub LoginInfo_TellsFirstTimeReminderOrPlainText()
        ' Each call shows the login window and clicks its info picture; Answer reads the info
        ' dialog's title and text before closing it with OK, so the result reflects the database
        ' at that moment.
        Dim Info As Func(Of String) = Function()
                                          Dim Text As String = ""
                                          Forms.Frm_login.Show()
                                          Run(Sub() Click(Forms.Frm_login.Pic_Info), Function(F) As DialogResult
                                                                                        Text = F.Text & Forms.Dlg_Info.RtB_Info.Text
                                                                                        Return DialogResult.OK
                                                                                    End Function)
                                          Return Text
                                      End Function
        Assert.Contains("For first time users enter superuser", Info())
        ' Once an entry exists while the access password is still the first-time one, the info
        ' turns into a reminder to change it.
        Sql("insert into pwdrem (app, lgn, pwd, nts, dlf) values ('a', 'b', 'c', '', 0)")
        Assert.Contains("PLEASE REMEMBER TO CHANGE", Info())
        ' Any other stored access password removes both hints.
        Sql("update config set pwd = 'x'")
        Dim Plain As String = Info()
        Assert.StartsWith("Password:Enter your config. password.", Plain)
        Assert.DoesNotContain("superuser", Plain)
        Assert.DoesNotContain("PLEASE", Plain)
    End Sub

    <Fact>
    Public Sub MainWindow_OpensTheEntryAndAccessPasswordScreensAndEndsWhenClosed()
        ' Answer logs in through Enter; when the main window appears, it clicks both buttons,
        ' checks that both screens are visible and closes the window, which ends Application.Run
        ' and with it Main.
        Dim Said As List(Of String) = Run(AddressOf Mdl_Main.Main,
            Function(F)
                If TypeOf F Is Frm_main Then
                    CType(F, Frm_main).Cmd_Pwd.PerformClick()
                    CType(F, Frm_main).Cmd_Config.PerformClick()
                    Assert.True(Forms.Frm_pwd.Visible AndAlso Forms.Frm_config_pwd.Visible)
                    F.Close()
                End If
                ' For the main window Enter returns OK, but Run does not apply it, since that
                ' window is not modal and is already closed.
                Return Enter(F, "superuser")
            End Function)
        ' Skip(1) drops the login window's title.
        Assert.Equal({"Password Reminder"}, Said.Skip(1))
    End Sub

    <Fact>
    Public Sub SaveEntry_NeedsAppLoginAndPasswordAndUpdatesAStoredApp()
        OpenEntries()
        With Forms.Frm_pwd
            ' Each case leaves one required field blank, with spaces counting as blank, and
            ' expects exactly that one message.
            For Each Case_ In {({" ", "l", "p", "URL/Application Required "}), ({"a", "", "p", "Login Required"}), ({"a", "l", "  ", "Password Required"})}
                .TxT_App.Text = Case_(0) : .TxT_LgN.Text = Case_(1) : .TxT_PwD.Text = Case_(2)
                Assert.Equal({Case_(3)}, Run(Sub() .Cmd_Save.PerformClick()))
            Next
            ' The app is stored trimmed as mail's, so the later save of mail's updates this row
            ' instead of adding one, as the single row in the final select shows.
            Save("  mail's  ", " me ", "pw", "n")
            ' A successful save clears all four boxes.
            Assert.Equal({"", "", "", ""}, Fields())
            ' A save whose update fails is rolled back, so the next one goes through.
            RefuseUpdates("pwdrem")
            .TxT_App.Text = "mail's" : .TxT_LgN.Text = "you" : .TxT_PwD.Text = "pw2"
            Assert.StartsWith("Unanticipated Error", Run(Sub() .Cmd_Save.PerformClick()).Single())
            Sql("drop trigger refuse")
            ' It replaces login and password, and with notes left empty it clears the stored n;
            ' dlf stays 0.
            Save("mail's", "you", "pw2")
        End With
        Assert.Equal("mail's|you|pw2||0", Sql("select app, lgn, pwd, nts, dlf from pwdrem"))
    End Sub

    <Fact>
    Public Sub FindEntry_ListsMatchingEntriesAndOpensTheChosenOne()
        OpenEntries()
        Save("mail", "me", "pw1", "notes")
        Save("bank", "you", "pw2")
        Save("email", "him", "pw3")
        ' Only undeleted entries whose app contains "mai" are listed, ordered by app, so email
        ' comes before mail and bank is left out; Find then chooses email.
        Assert.Equal({"email|him", "mail|me"}, Find("mai"))
        ' Choosing an entry fills all four boxes from its row and enables Delete.
        Assert.Equal({"email", "him", "pw3", ""}, Fields())
        Assert.True(Forms.Frm_pwd.Cmd_Delete.Enabled)
        ' An empty part gives like '%%', which matches every undeleted entry.
        Assert.Equal({"bank|you", "email|him", "mail|me"}, Find(""))
    End Sub

    <Fact>
    Public Sub EditEntry_UpdatesTheOpenedRow()
        OpenEntries()
        Save("mail", "me", "pw1")
        Find("mail")
        ' Once Find has opened the row, Save updates it by its idn even though the app changes
        ' from mail to post, so the table still holds one row with idn 1.
        Save("post", "me2", "pw2", "n")
        Assert.Equal("1|post|me2|pw2|n", Sql("select idn, app, lgn, pwd, nts from pwdrem"))
    End Sub

    <Fact>
    Public Sub DeleteEntry_AsksThenMarksItDeletedAndASaveBringsItBack()
        OpenEntries()
        Save("mail", "me", "pw1")
        Find("mail")
        ' The confirmation is a message box; answering No says nothing more and leaves the row
        ' untouched.
        Assert.Equal({"Are you sure you wish to delete this record?"}, Run(Sub() Forms.Frm_pwd.Cmd_Delete.PerformClick(), Function(F) DialogResult.No))
        Assert.Equal("0", Sql("select dlf from pwdrem"))
        RefuseUpdates("pwdrem")
        ' Yes leads to an update that the trigger refuses; Last takes the error that follows the
        ' confirmation.
        Assert.StartsWith("Unanticipated Error", Run(Sub() Forms.Frm_pwd.Cmd_Delete.PerformClick(), Function(F) DialogResult.Yes).Last())
        Sql("drop trigger refuse")
        ' The screen still holds the entry after the failure, so a second Yes marks it.
        Assert.Equal({"Are you sure you wish to delete this record?", "Record deleted."}, Run(Sub() Forms.Frm_pwd.Cmd_Delete.PerformClick(), Function(F) DialogResult.Yes))
        ' Deleting only sets dlf to 1; the row stays in the table, which is why Find no longer
        ' lists it.
        Assert.Equal("1", Sql("select dlf from pwdrem"))
        Assert.Equal({"", "", "", ""}, Fields())
        Assert.Empty(Find(""))
        Save("mail", "me", "pw1")
        ' Saving the same app again reuses row 1 and sets dlf back to 0 instead of inserting a
        ' second row.
        Assert.Equal("1|0", Sql("select idn, dlf from pwdrem"))
    End Sub

    <Fact>
    Public Sub Refresh_ClearsTheScreenAndTheNextSaveIsANewEntry()
        OpenEntries()
        Save("mail", "me", "pw1")
        Find("mail")
        ' Refresh drops the opened row along with the boxes, so Delete is disabled and the next
        ' save inserts.
        Forms.Frm_pwd.Cmd_Refresh.PerformClick()
        Assert.Equal({"", "", "", ""}, Fields())
        Assert.False(Forms.Frm_pwd.Cmd_Delete.Enabled)
        Save("bank", "you", "pw2")
        ' sqlite3 prints one row per line; mail keeps its idn and bank gets the next one.
        Assert.Equal("mail" & vbLf & "bank", Sql("select app from pwdrem order by idn"))
    End Sub

    <Fact>
    Public Sub InfoPictures_OpenTheInfoDialogWithTheirTitles()
        OpenEntries()
        ' Each picture opens Dlg_Info modally; Run closes it with OK, and its text is read
        ' afterwards from the same default instance.
        Forms.Frm_config_pwd.Show()
        Assert.Equal({"URL/Application Information:"}, Run(Sub() Click(Forms.Frm_pwd.Pic_Info)))
        Assert.StartsWith("Enter the name of the application", Forms.Dlg_Info.RtB_Info.Text)
        Assert.Equal({"Configuration Password:"}, Run(Sub() Click(Forms.Frm_config_pwd.Pic_Info)))
        Assert.StartsWith("Configuration Password is main password", Forms.Dlg_Info.RtB_Info.Text)
    End Sub

    <Fact>
    Public Sub Help_OpensEachScreensPageFromTheProgramsFolder()
        Dim Bin As String = Path.Combine(Folder, "viewer")
        Directory.CreateDirectory(Bin)
        ' The script appends its first argument to the file opened; placed first on PATH, it is
        ' the xdg-open that GoToURL starts on a system whose separator is '/'.
        File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Path.Combine(Bin, "opened") & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Bin, "xdg-open") & """").WaitForExit()
        ' The script appends, so lines left by an earlier run are removed first.
        File.Delete(Path.Combine(Bin, "opened"))
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
        Try
            OpenEntries()
            Forms.Frm_config_pwd.Show()
            ' GoToURL shows a message only on failure, so help that opens its page says nothing.
            Assert.Empty(Run(Sub() Forms.Frm_pwd.Cmd_Help.PerformClick()))
            Assert.Empty(Run(Sub() Forms.Frm_config_pwd.Cmd_Help.PerformClick()))
            ' Process.Start returns without waiting, so the pause gives both scripts time to write
            ' before the file is read.
            Threading.Thread.Sleep(500)
        Finally
            ' Restored in Finally, so a failure does not leave PATH changed for later tests.
            Environment.SetEnvironmentVariable("PATH", OldPath)
        End Try
        Dim Opened As String() = File.ReadAllLines(Path.Combine(Bin, "opened"))
        ' Each page is the program's folder combined with the screen's relative path, and the
        ' quotes that GoToURL adds make it arrive as one argument; the lines are sorted because
        ' the two scripts may finish in either order.
        Assert.Equal({Path.Combine(Folder, "help/config.mht"), Path.Combine(Folder, "help/passwordreminder.mht")}, Opened.OrderBy(Function(P) P))
        ' A missing page would have made GoToURL show a message instead of starting the viewer.
        Assert.True(Opened.All(AddressOf File.Exists))
    End Sub

    <Fact>
    Public Sub AccessPassword_IsCheckedStoredEncryptedAndLogsInInsteadOfTheOldOne()
        OpenEntries()
        With Forms.Frm_config_pwd
            .Show()
            ' The screen opens with the current access password in both boxes, which is superuser
            ' for a new database.
            Assert.Equal({"superuser", "superuser"}, {.TxT_PwD.Text, .TxT_PwD2.Text})
            .TxT_PwD.Text = " "
            ' A blank password is refused with the same message as at login.
            Assert.Equal({"Password Required. "}, Run(Sub() .Cmd_Save.PerformClick()))
            .TxT_PwD.Text = "new one" : .TxT_PwD2.Text = "new two"
            Assert.Equal({"Password and Retyped Password must match"}, Run(Sub() .Cmd_Save.PerformClick()))
            .TxT_PwD2.Text = "new one"
            RefuseUpdates("config")
            ' The refused update gives a single error and no save message.
            Assert.StartsWith("Unanticipated Error", Run(Sub() .Cmd_Save.PerformClick()).Single())
            Sql("drop trigger refuse")
            .TxT_PwD.Text = "new one" : .TxT_PwD2.Text = "new one"
            Assert.Equal({"Record saved."}, Run(Sub() .Cmd_Save.PerformClick()))
            ' A successful save clears both boxes, as Refresh does below.
            Assert.Equal({"", ""}, {.TxT_PwD.Text, .TxT_PwD2.Text})
            .TxT_PwD.Text = "x" : .TxT_PwD2.Text = "y"
            .Cmd_Refresh.PerformClick()
            Assert.Equal({"", ""}, {.TxT_PwD.Text, .TxT_PwD2.Text})
        End With
        Dim Stored As String = Sql("select pwd from config")
        ' The stored value does not contain the typed text, so the password is not kept as plain
        ' text.
        Assert.DoesNotContain("new", Stored)
        ' Clearing the default instance gives each login attempt a new window.
        Forms.Frm_login = Nothing
        ' After the change, the first-time password no longer logs in, and Enter then cancels the
        ' dialog.
        Assert.Contains("Invalid Password entered.", LogIn("superuser"))
        Forms.Frm_login = Nothing
        Assert.DoesNotContain("Invalid Password entered.", LogIn("new one"))
        Assert.Equal(DialogResult.OK, Forms.Frm_login.DialogResult)
        ' Saved again unchanged, it still logs in.
        Forms.Frm_config_pwd = Nothing
        ' A new config window is loaded from the stored password, and saving it unchanged must
        ' leave the stored text identical; EncryptIT gives the same output each time for the same
        ' input.
        Forms.Frm_config_pwd.Show()
        Assert.Equal({"Record saved."}, Run(Sub() Forms.Frm_config_pwd.Cmd_Save.PerformClick()))
        Assert.Equal(Stored, Sql("select pwd from config"))
    End Sub

End Class
