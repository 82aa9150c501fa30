''' <summary>
''' Runs the editor against a server whose data sits on disk under DataFolder, so tests can lay out
''' computers and scripts beforehand and read back what the program sent. ServerFile builds a
''' computer as a folder under the user plus a description file beside it, and Choose picks a row by
''' its text in the ListView dialog that appears next. The tests log in, open and save scripts
''' through the computer and file lists, log out, change a computer's description and send a bug
''' report. Where results arrive after the click returns, WaitFor polls for them.
''' </summary>
Public Class ServerTests

    ''' <summary>Puts a file on a computer of the test user in the server stand-in's data folder.</summary>
    Private Shared Sub ServerFile(ByVal id As Integer, ByVal description As String, ByVal name As String, ByVal content As String)
        ' For id 7 this is DataFolder/User/7; the description goes into 7.txt next to that folder
        ' and the script inside it.
        Dim computer As String = Path.Combine(DataFolder, User, id.ToString())
        Directory.CreateDirectory(computer)
        File.WriteAllText(computer & ".txt", description)
        File.WriteAllText(Path.Combine(computer, name), content)
    End Sub

    Private Shared Function Choose(ByVal text As String) As Action(Of Form)
        Return Sub(dialog)
                   ' Single fails the test unless the dialog has exactly one list and exactly one
                   ' row with that text.
                   Dim list = dialog.Controls.OfType(Of ListView)().Single()
                   list.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = text).Selected = True
                   ' The accept button confirms the selection as OK would.
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub WrongPasswordInLoginFileDeletesItAndRestarts()
        Run(Sub()
                ' The login file holds host, user and password hash on three CRLF-separated lines,
                ' and the hash of a wrong password gets the login refused.
                File.WriteAllText("login", Hostname & vbCrLf & User & vbCrLf & TecEdit.clsCrypto.MD5StringHash("falsch"))
                ' The test host refuses Application.Restart, so the program then asks about its login file.
                Answer(Press(DialogResult.OK), Press(DialogResult.Yes))
                Start()
                Assert.StartsWith("Deine Benutzerdaten stimmen nicht überein!", Messages(0))
                Assert.StartsWith("Fehler in der Authentifikationsdatei!", Messages(1))
                ' The refused login file is deleted.
                Assert.False(File.Exists("login"))
            End Sub, loggedIn:=False)
    End Sub

    <Fact>
    Public Sub OpenScriptFromComputer()
        ' The description Turtle of computer 7 later forms the tab title together with the file
        ' name.
        ServerFile(7, "Turtle", "hallo.lua", "print(""hallo"")")
        Run(Sub()
                Dim main = Start()
                Answer(Choose("7"), Choose("hallo.lua"))
                main.LUAScriptoeffenenMenuItem.PerformClick()
                ' The ?. keeps the check from throwing while no tab is selected.
                WaitFor(Function() main.TabControl1.SelectedTab?.Text = "Turtle - hallo.lua")
                Assert.Equal("print(""hallo"")", Editor(main).Text)
                ' The opened script takes the place of the empty start tab, so one tab remains.
                Assert.Equal(1, main.TabControl1.TabCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartLogsInAfterRefusingEmptyFieldsAndWrongData()
        Run(Sub()
                Answer(Sub(dialog)
                           Dim login = CType(dialog, TecEdit.diaLogin)
                           ' The slash is trimmed here, yet the login file checked at the end
                           ' holds Hostname unchanged.
                           login.txtHostname.Text = Hostname.TrimEnd("/"c)
                           login.txtUsername.Text = User
                           ' The password is still empty here, so this OK is refused with the
                           ' fill-all-fields message.
                           login.btnOK.PerformClick()
                           login.txtPassword.Text = "falsch"
                           ' The wrong password is refused and the dialog stays visible for
                           ' another try.
                           login.btnOK.PerformClick()
                           Assert.True(login.Visible)
                           login.txtPassword.Text = Password
                           login.btnOK.PerformClick()
                       End Sub, Press(DialogResult.OK), Press(DialogResult.OK))
                Dim main = Start()
                Assert.Equal({"TecEdit - Anmelden", "Bitte fülle alle Felder aus!", "Deine Benutzerdaten stimmen nicht überein! Bitte versuche es erneut."}, Messages)
                Assert.Equal("Angemeldet als " & User, main.ToolStripStatusLabel.Text)
                ' The third stored line is the MD5 hash, not the password typed in.
                Assert.Equal({Hostname, User, TecEdit.clsCrypto.MD5StringHash(Password)}, File.ReadAllText("login").Split({vbCrLf}, StringSplitOptions.None))
            End Sub, loggedIn:=False)
    End Sub

    <Fact>
    Public Sub SaveOnlineTabGoesBackToServer()
        ' With an empty description the tab title below starts with the id instead, 8 - start.lua.
        ServerFile(8, "", "start.lua", "x = 1")
        Run(Sub()
                Dim main = Start()
                Answer(Choose("8"), Choose("start.lua"))
                main.LUAScriptoeffenenMenuItem.PerformClick()
                WaitFor(Function() main.TabControl1.SelectedTab?.Text = "8 - start.lua")
                Editor(main).Text = "x = 2"
                Dim tag = CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData)
                ' The server refuses the request: the tab stays unsaved.
                main.password = "falsch"
                main.SpeichernMenuItem.PerformClick()
                Assert.False(tag.saved)
                ' main.password holds the hash, not the plain password.
                main.password = TecEdit.clsCrypto.MD5StringHash(Password)
                main.SpeichernMenuItem.PerformClick()
                ' The upload finishes after the click returns, so the flag and the server file are
                ' both polled.
                WaitFor(Function() tag.saved AndAlso File.ReadAllText(Path.Combine(DataFolder, User, "8", "start.lua")) = "x = 2")
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveOnlineKeepsUmlautsAndMakesTabOnline()
        ServerFile(9, "", "alt.lua", "")
        Run(Sub()
                Dim main = Start()
                Editor(main).Text = "print(""Grüße"")"
                ' Replies in order: computer 9, then the name dialog, where the first OK has no
                ' name and is refused, then OK for that refusal.
                Answer(Choose("9"), Sub(dialog)
                                        Dim name = CType(dialog, TecEdit.diaChooseFilename)
                                        name.btnOK.PerformClick()
                                        name.txtFilename.Text = "neu.lua"
                                        name.btnOK.PerformClick()
                                    End Sub, Press(DialogResult.OK))
                main.OnlineSpeichernMenuItem.PerformClick()
                ' Messages(2) is the empty-name refusal.
                Assert.Equal("Bitte gib einen Dateinamen ein!", Messages(2))
                Assert.Equal("9 - neu.lua", main.TabControl1.SelectedTab.Text)
                ' After an online save the tab is marked online and titled with the computer id
                ' and the new name.
                Assert.True(CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).online)
                Dim saved = Path.Combine(DataFolder, User, "9", "neu.lua")
                ' The umlauts must come through unchanged in the file stored on the server.
                WaitFor(Function() File.Exists(saved) AndAlso File.ReadAllText(saved) = "print(""Grüße"")" AndAlso CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).saved)
            End Sub)
    End Sub

    <Fact>
    Public Sub LogoutDeletesLoginFileAndRestarts()
        Run(Sub()
                Dim main = Start()
                ' Both replies are queued at once: the first logout gets No and keeps the file,
                ' the second gets Yes.
                Answer(Press(DialogResult.No), Press(DialogResult.Yes))
                main.AbmeldenMenuItem.PerformClick()
                Assert.True(File.Exists("login"))
                ' The test host refuses Application.Restart: that it is reached is what shows here.
                Assert.Throws(Of NotSupportedException)(Sub() main.AbmeldenMenuItem.PerformClick())
                ' The login file is already gone when the restart is attempted.
                Assert.False(File.Exists("login"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ComputerManagementChangesDescription()
        ' Computer 10 starts with the description Alt, which the settings dialog must show.
        ServerFile(10, "Alt", "a.lua", "")
        Run(Sub()
                Dim main = Start()
                Answer(Choose("10"), Sub(dialog)
                                         Dim settings = CType(dialog, TecEdit.diaChangeComputerSettings)
                                         Assert.Equal("Alt", settings.txtDescription.Text)
                                         settings.txtDescription.Text = "Mine"
                                         settings.btnOK.PerformClick()
                                     End Sub)
                ' MenuItem5 shows the computer list first, then the settings dialog for the chosen
                ' computer.
                main.MenuItem5.PerformClick()
                ' The new description is kept in choosendesc and written to 10.txt.
                Assert.Equal("Mine", main.choosendesc)
                Assert.Equal("Mine", File.ReadAllText(Path.Combine(DataFolder, User, "10.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReportBugReachesServer()
        Run(Sub()
                Dim main = Start()
                Answer(Sub(dialog)
                           CType(dialog, TecEdit.diaReportBug).txtReport.Text = "Absturz beim Speichern"
                           CType(dialog, TecEdit.diaReportBug).btnSend.PerformClick()
                       End Sub, Press(DialogResult.OK))
                main.FehlermeldenMenuItem.PerformClick()
                Assert.Equal("Der Fehlerbericht wurde gesendet. Vielen Dank!", Messages(1))
                ' Reports are collected in bugs.txt directly under DataFolder, and Contains allows
                ' other text around the report.
                Assert.Contains("Absturz beim Speichern", File.ReadAllText(Path.Combine(DataFolder, "bugs.txt")))
            End Sub)
    End Sub
End Class
