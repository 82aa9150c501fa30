Imports ScintillaNET
Imports HttpPostRequestLib.Net
''' <summary>
''' Main editor window. Each script lives in its own TabPage, which holds a Scintilla editor as
''' Controls(0) and a TagData object in Tag. Most handlers below rely on both of these being present
''' on the selected tab.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' The server base address and the credentials. They are read from the "login" file in
    ''' frmMain_Load and sent with every login, read and write POST request.
    ''' </summary>
    Public username As String
    Public hostname As String
    Public password As String
    ''' <summary>
    ''' A new request object is created for each remote read. Because the field is declared
    ''' WithEvents, HTTPFileRead_SubmitComplete follows whichever instance is currently assigned.
    ''' </summary>
    Private WithEvents HTTPFileRead As HTTPPostRequest
    ''' <summary>
    ''' A new request object is created for each remote save, so HTTPFileWrite_SubmitComplete
    ''' handles the reply of the most recent write.
    ''' </summary>
    Private WithEvents HTTPFileWrite As HTTPPostRequest
    Public choosentype As Integer
    ''' <summary>
    ''' This class only reads choosencomputer, choosenfile and choosendesc, right after
    ''' diaChooseComputer and diaChooseFile or diaChooseFilename return OK.
    ''' </summary>
    Public choosencomputer As Integer
    Public choosenfile As String
    Public choosendesc As String
    ''' <summary>
    ''' Index of the tab last right-clicked, set in tabControl_MouseUp. The close menu item removes
    ''' this tab, which is not necessarily the selected one.
    ''' </summary>
    Dim contexttab As Integer
    ''' <summary>
    ''' Tab whose online save is in flight. It is kept separately because the user may switch tabs
    ''' before the server replies, and the completion handler must mark the tab that was actually
    ''' sent.
    ''' </summary>
    Dim savetab As TabPage


    ''' <summary>
    ''' Scans every tab's TagData.saved flag and builds a newline-separated list of unsaved tab
    ''' titles. If any are unsaved, it asks for confirmation and cancels the close unless the user
    ''' answers Yes.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim currentTab As TabPage
        Dim allsaved As Boolean = True
        Dim unsavedtabs As String = ""


        For Each currentTab In TabControl1.TabPages
            ' This cast assumes every tab was created by newPage, so that Tag is always a TagData.
            If CType(currentTab.Tag, TagData).saved = False Then
                allsaved = False
                unsavedtabs &= currentTab.Text & vbNewLine
            End If
        Next
        If allsaved = False Then
            If (MessageBox.Show("Wollen sie TecEdit wirklich beenden?" & vbNewLine & "Es sind noch ungespeicherte Änderungen in folgenden Dateien vorhanden:" & vbNewLine & unsavedtabs, "TecEdit - Ungespeicherte Änderungen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Logs in from the stored "login" file, or shows the login dialog when the file is absent.
    ''' After that it sets the status texts and opens an empty script tab.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing the default proxy makes every web request in the process connect directly.
        System.Net.WebRequest.DefaultWebProxy = Nothing
        Dim LoginRequest As HTTPPostRequest
        Try
            If IO.File.Exists("login") Then
                ' The file holds three lines: host, user and password, split on carriage return.
                ' For "host/" CR LF "bob" CR LF "pw", the pieces are "host/", LF "bob" and LF
                ' "pw", and Trim strips the leftover LF. A file with fewer than three lines throws
                ' here and falls into the Catch below.
                hostname = IO.File.ReadAllText("login").Split(Chr(13))(0)
                username = IO.File.ReadAllText("login").Split(Chr(13))(1).Replace(vbCrLf, "").Trim()
                password = IO.File.ReadAllText("login").Split(Chr(13))(2).Replace(vbCrLf, "").Trim()
                ' The hostname is concatenated directly with script names, so it must end with a
                ' separator, for example "host/" giving "host/login.php".
                LoginRequest = New HTTPPostRequest(hostname & "login.php")
                LoginRequest.Post.Add("user", username)
                LoginRequest.Post.Add("pass", password)
                ' A blocking request. The server answers "1" for valid credentials, and only then
                ' does the update check start.
                If LoginRequest.Submit().Trim() = "1" Then
                    UpdateController1.checkForUpdatesAsync()
                Else
                    MessageBox.Show("Deine Benutzerdaten stimmen nicht überein! Bitte versuche es erneut.", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Wrong credentials remove the stored file, so the restarted program sees no
                    ' file and shows diaLogin instead.
                    If IO.File.Exists("login") Then
                        IO.File.Delete("login")
                    End If
                    Application.Restart()
                End If
            Else
                ' Modal, so the labels set below only run after the dialog has closed.
                diaLogin.ShowDialog()
            End If
        Catch ex As Exception
            ' Any failure while reading the file or talking to the server ends up here. Yes
            ' deletes the file and restarts; No exits the application.
            If MessageBox.Show("Fehler in der Authentifikationsdatei! " & vbNewLine & "Soll diese gelöscht werden, um neu erstellt werden zu können?", "TecEdit", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                If IO.File.Exists("login") Then
                    IO.File.Delete("login")
                    Application.Restart()
                End If
            Else
                Application.Exit()
            End If
        End Try

        ' Runs after whichever branch was taken, so it shows username as it stands after the file
        ' or the dialog.
        ToolStripStatusLabel.Text = "Angemeldet als " & username
        AbmeldenMenuItem.Text = username & " abmelden"
        ' The title "Neues Script" and the empty text are exactly what CloseInitPage checks before
        ' removing this placeholder tab.
        newPage("Neues Script", "", "new", 0, "", False)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenMenuItem.Click
        CloseProgram()
    End Sub

    Public Sub CloseProgram()
        Me.Close()
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RueckgaengigMenuItem.Click
        Try
            ' The exception is swallowed so that Undo does nothing when there is no selected tab.
            CType(TabControl1.SelectedTab.Controls(0), Scintilla).UndoRedo.Undo()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Before the Edit menu shows, each item is enabled from the current editor's undo, redo and
    ''' clipboard state. With no tab selected, the cast throws and the items keep their previous
    ''' state.
    ''' </summary>
    Private Sub EditMenu_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles BearbeitenMenuItem.Popup
        Try
            RueckgaengigMenuItem.Enabled = CType(TabControl1.SelectedTab.Controls(0), Scintilla).UndoRedo.CanUndo
            AusschneidenMenuItem.Enabled = CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.CanCut
            KopierenMenuItem.Enabled = CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.CanCopy
            EinfuegenMenuItem.Enabled = CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.CanPaste
            WiederholenMenuItem.Enabled = CType(TabControl1.SelectedTab.Controls(0), Scintilla).UndoRedo.CanRedo
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WiederholenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).UndoRedo.Redo()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoMenuItem.Click

        diaAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shared by the toolbar button, the context menu and the main menu. Like the other edit
    ''' commands, it always acts on the selected tab's editor.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, AusschneidenToolStripMenuItem.Click, AusschneidenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, KopierenToolStripMenuItem.Click, KopierenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, EinfügenToolStripMenuItem.Click, EinfuegenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Clipboard.Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleauswaehlenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Selection.SelectAll()
    End Sub

    ''' <summary>
    ''' Logging out deletes the stored credentials and restarts, so the next start shows the login
    ''' dialog. The restart only happens if the file existed.
    ''' </summary>
    Private Sub AbmeldenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbmeldenMenuItem.Click
        If MessageBox.Show("Möchtest du dich wirklich abmelden?", "TecEdit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, 0, False) = DialogResult.Yes Then
            If IO.File.Exists("login") Then
                IO.File.Delete("login")
                Application.Restart()
            End If
        End If
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click, NeueDateiMenuItem.Click
        newPage("Neues Script", "", "new", 0, "", False)
    End Sub

    ''' <summary>
    ''' Opening a remote script needs two modal steps, computer and then file. The content request
    ''' is sent asynchronously, and the reply is handled in HTTPFileRead_SubmitComplete.
    ''' </summary>
    Private Sub LUAScriptÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click, LUAScriptoeffenenMenuItem.Click
        If diaChooseComputer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If diaChooseFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A fresh object per request. Because the field is WithEvents, the completion
                ' handler becomes attached to this new instance.
                HTTPFileRead = New HTTPPostRequest(hostname & "getcontent.php")
                HTTPFileRead.Post.Clear()
                HTTPFileRead.Post.Add("user", username)
                HTTPFileRead.Post.Add("pass", password)
                HTTPFileRead.Post.Add("id", choosencomputer.ToString())
                HTTPFileRead.Post.Add("file", choosenfile)
                HTTPFileRead.SubmitASync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the tab title from the description, or from the numeric id when there is none. For
    ''' example, id 5 and file "startup" with no description give "5 - startup".
    ''' </summary>
    Private Sub HTTPFileRead_SubmitComplete(ByVal sender As System.Object, ByVal e As HttpPostRequestLib.Net.SubmitEventArgs) Handles HTTPFileRead.SubmitComplete
        Dim computername As String
        If choosendesc = "" Then
            computername = choosencomputer.ToString() & " - " & choosenfile
        Else
            computername = choosendesc & " - " & choosenfile
        End If
        ' The event comes from the asynchronous submit, so the tab changes are marshalled to the
        ' UI thread with Invoke. The untouched placeholder tab is closed first, so the remote file
        ' takes its place.
        Me.Invoke(Sub() Me.CloseInitPage())
        ' Passes an empty path and relies on the default online = True, so later saves of this tab
        ' go to the server.
        Me.Invoke(Sub() Me.newPage(computername, "", choosenfile, choosencomputer, e.Result))
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusleisteMenuItem.Click
        ' Flips the check mark first and then copies it to the bar's visibility, so the two never
        ' disagree.
        StatusleisteMenuItem.Checked = Not StatusleisteMenuItem.Checked
        StatusStrip.Visible = StatusleisteMenuItem.Checked
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SymbolleisteMenuItem.Click
        SymbolleisteMenuItem.Checked = Not SymbolleisteMenuItem.Checked
        ToolStrip.Visible = SymbolleisteMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Creates a tab with a Lua-configured editor, attaches its TagData, and selects it. It always
    ''' returns True.
    ''' </summary>
    Public Function newPage(ByVal title As String, ByVal path As String, ByVal filename As String, ByVal id As Integer, Optional ByVal content As String = "", Optional ByVal online As Boolean = True) As Boolean
        Dim TabPage As New TabPage
        Dim Scintilla As New Scintilla
        Scintilla.Dock = DockStyle.Fill
        ' Margin 0 is widened later by TextChange to fit the line count. Margin 1 is hidden.
        Scintilla.Margins(0).Width = 20
        Scintilla.Margins(1).Width = 0
        Scintilla.Margins(2).Width = 20
        Scintilla.ConfigurationManager.CustomLocation = "lua.xml"
        Scintilla.ConfigurationManager.Language = "lua"
        ' The built-in popup is turned off so that the form's TextEditContext menu is shown
        ' instead.
        Scintilla.NativeInterface.UsePopUp(False)
        Scintilla.ContextMenuStrip = Me.TextEditContext
        Scintilla.ConfigurationManager.Configure()
        Scintilla.Commands.AddBinding(Keys.X, Keys.Control, ScintillaNET.BindableCommand.Cut)
        ' The text is assigned before the TextChanged handler is attached, so loading the content
        ' does not mark the tab unsaved.
        Scintilla.Text = content
        TabPage.Text = title
        Dim TagDataTemp As New TagData
        TagDataTemp.online = online
        TagDataTemp.filename = filename
        ' InitContent is the baseline that TextChange compares against to detect edits.
        TagDataTemp.InitContent = content
        TagDataTemp.path = path
        If online = True Then
            TagDataTemp.saved = True
        Else
            TagDataTemp.saved = True
        End If
        TagDataTemp.id = id
        TabPage.Tag = TagDataTemp
        TabPage.Controls.Add(Scintilla)
        AddHandler Scintilla.TextChanged, AddressOf TextChange
        TabControl1.TabPages.Add(TabPage)
        TabControl1.SelectedTab = TabPage
        Return True
    End Function
    ''' <summary>
    ''' Marks the tab unsaved once the text is non-empty and differs from the content the tab was
    ''' opened with. The flag is not set back to True if the text later returns to the original;
    ''' only a successful save does that.
    ''' </summary>
    Public Sub TextChange(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Not CType(sender, Scintilla).Text = "" Then
                If Not CType(sender, Scintilla).Text = CType(CType(sender, Scintilla).Parent.Tag, TagData).InitContent Then
                    ' The flag is set on the selected tab, which is the one whose editor raised
                    ' the event while typing.
                    CType(TabControl1.SelectedTab.Tag, TagData).saved = False
                End If
            End If
            ' Width is (digits in the line count + 1) × 10. For example, 150 lines gives
            ' "150".Length = 3, so the margin is 40 pixels. Lines are counted by splitting on
            ' carriage return.
            CType(TabControl1.SelectedTab.Controls(0), Scintilla).Margins(0).Width = (CType(TabControl1.SelectedTab.Controls(0), Scintilla).Text.Split(Chr(13)).Length.ToString().Length + 1) * 10
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TabControl1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl1.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' A right-click does not select the tab. It only records which tab was hit and shows the tab
    ''' menu there.
    ''' </summary>
    Private Sub tabControl_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TabControl1.MouseUp
        ' when the mouse button is released check for the right mouse button
        ' and if the cursor was over a tab
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim rect As Rectangle

            For index As Integer = 0 To TabControl1.TabCount - 1
                rect = TabControl1.GetTabRect(index)
                If rect.Contains(e.Location) Then
                    contexttab = index
                    ContextMenu1.Show(TabControl1, e.Location)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Closes the tab that was right-clicked. Closing the last remaining tab requires confirmation
    ''' and then exits the application.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If TabControl1.TabPages.Count = 1 Then
            If MessageBox.Show("Achtung! TecEdit wird beendet, wenn sie das letzte Script schließen.", "TecEdit - Warnung", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                TabControl1.TabPages.RemoveAt(contexttab)
                Application.Exit()
            End If

        Else
            TabControl1.TabPages.RemoveAt(contexttab)
        End If
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub FehlerMeldenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FehlermeldenMenuItem.Click
        diaReportBug.ShowDialog()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click, SpeichernMenuItem.Click
        ' Online tabs are sent to the server. Local tabs are written to disk, either directly or
        ' through a save dialog when no folder is known yet.
        If CType(TabControl1.SelectedTab.Tag, TagData).online Then
            HTTPFileWrite = New HTTPPostRequest(hostname & "setcontent.php")
            HTTPFileWrite.Post.Clear()
            HTTPFileWrite.Post.Add("user", username)
            HTTPFileWrite.Post.Add("pass", password)
            HTTPFileWrite.Post.Add("id", CType(TabControl1.SelectedTab.Tag, TagData).id.ToString())
            HTTPFileWrite.Post.Add("file", CType(TabControl1.SelectedTab.Tag, TagData).filename)
            ' The editor text is sent encoded by clsCrypto.ToBase64. The id and filename come from
            ' the tab's TagData.
            HTTPFileWrite.Post.Add("content", clsCrypto.ToBase64(CType(TabControl1.SelectedTab.Controls(0), Scintilla).Text))
            ' Remembered so that the asynchronous reply marks this tab as saved even if another
            ' tab is selected by then.
            savetab = TabControl1.SelectedTab
            HTTPFileWrite.SubmitASync()
        Else

            ' New local tabs have an empty path, so the user must first pick a location. The
            ' dialog's FileOk handler then saves the file.
            If CType(TabControl1.SelectedTab.Tag, TagData).path = "" Then
                SaveFileDialog1.FileName = CType(TabControl1.SelectedTab.Tag, TagData).filename
                SaveFileDialog1.ShowDialog()
            Else
                SaveCurrentTabPage()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen folder and file name in the tab and renames the tab.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        CType(TabControl1.SelectedTab.Tag, TagData).filename = IO.Path.GetFileName(SaveFileDialog1.FileName)
        CType(TabControl1.SelectedTab.Tag, TagData).path = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
        TabControl1.SelectedTab.Text = IO.Path.GetFileName(SaveFileDialog1.FileName)
        ' The write is deferred with BeginInvoke so it runs after the dialog has closed. This lets
        ' SaveCurrentTabPage's error handlers reopen the same dialog.
        BeginInvoke(New MethodInvoker(AddressOf SaveCurrentTabPage))
    End Sub
    ''' <summary>
    ''' Writes the selected tab's text to path and filename combined, and marks the tab saved only
    ''' when the write succeeds.
    ''' </summary>
    Public Sub SaveCurrentTabPage()
        Try
            IO.File.WriteAllText(IO.Path.Combine(CType(TabControl1.SelectedTab.Tag, TagData).path, CType(TabControl1.SelectedTab.Tag, TagData).filename), CType(TabControl1.SelectedTab.Controls(0), Scintilla).Text)
            CType(TabControl1.SelectedTab.Tag, TagData).saved = True
        Catch e As ArgumentNullException
            diaException.ShowDialog()
        Catch e As ArgumentException
            diaException.ShowDialog()
        Catch e As System.IO.PathTooLongException
            ' For recoverable path and permission errors, the save dialog is shown again. Its
            ' FileOk handler stores the new choice and calls back into this method.
            MessageBox.Show("Der ausgewählte Pfad/Dateiname ist zu lang! Maximale Dateilänge auf Windows FAT32/NTFS Dateisystemen beträgt 260 Zeichen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFileDialog1.ShowDialog()
        Catch e As System.IO.DirectoryNotFoundException
            MessageBox.Show("Der angewählte Pfad existiert nicht! Bitte versuche es erneut.", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFileDialog1.ShowDialog()
        Catch e As System.IO.IOException
            MessageBox.Show("Beim Schreiben der Datei ist ein E/A Fehler aufgetreten! Dies kann z.B. passiert sein, weil der Speicherpfad während des Vorgangs entfernt wurde. (USB-Stick o.Ä.)", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFileDialog1.ShowDialog()
        Catch e As System.UnauthorizedAccessException
            MessageBox.Show("Es bestehen keine Schreibrechte auf die erforderliche Datei!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFileDialog1.ShowDialog()
        Catch e As System.NotSupportedException
            MessageBox.Show("Fehler im Dateinamen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SaveFileDialog1.ShowDialog()
        Catch e As Exception
            diaException.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Writes a copy to any local file without changing the tab's stored path, filename or online
    ''' flag. A later plain Save therefore still goes to the original target.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LokalSpeichernMenuItem.Click
        localsave.ShowDialog()
    End Sub

    Private Sub localsave_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles localsave.FileOk
        Try
            ' A successful copy still marks the tab as saved.
            IO.File.WriteAllText(localsave.FileName, CType(TabControl1.SelectedTab.Controls(0), Scintilla).Text)
            CType(TabControl1.SelectedTab.Tag, TagData).saved = True
        Catch ex As ArgumentNullException
            diaException.ShowDialog()
        Catch ex As ArgumentException
            diaException.ShowDialog()
        Catch ex As System.IO.PathTooLongException
            MessageBox.Show("Der ausgewählte Pfad/Dateiname ist zu lang! Maximale Dateilänge auf Windows FAT32/NTFS Dateisystemen beträgt 260 Zeichen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Setting Cancel keeps the dialog open so the user can choose another location after
            ' the error.
            e.Cancel = True
        Catch ex As System.IO.DirectoryNotFoundException
            MessageBox.Show("Der angewählte Pfad existiert nicht! Bitte versuche es erneut.", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        Catch ex As System.IO.IOException
            MessageBox.Show("Beim Schreiben der Datei ist ein E/A Fehler aufgetreten! Dies kann z.B. passiert sein, weil der Speicherpfad während des Vorgangs entfernt wurde. (USB-Stick o.Ä.)", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("Es bestehen keine Schreibrechte auf die erforderliche Datei!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        Catch ex As System.NotSupportedException
            MessageBox.Show("Fehler im Dateinamen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        Catch ex As Exception
            diaException.ShowDialog()
        End Try

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Comments out the current line or selection using the editor's configured Lua comment
        ' syntax.
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Commands.Execute(BindableCommand.LineComment)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Commands.Execute(BindableCommand.LineUncomment)
    End Sub

    Private Sub SucheMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErsetzenMenuItem.Click
        CType(TabControl1.SelectedTab.Controls(0), Scintilla).Commands.Execute(BindableCommand.ShowReplace)
    End Sub

    ''' <summary>
    ''' Opening a local file happens in localopen_FileOk while this dialog is shown. On known file
    ''' errors, the handlers show a message and offer the dialog again.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LokaleDateiMenuItem.Click
        Try
            localopen.ShowDialog()
        Catch ex As ArgumentNullException
            diaException.ShowDialog()
        Catch ex As ArgumentException
            diaException.ShowDialog()
        Catch ex As System.IO.PathTooLongException
            MessageBox.Show("Der ausgewählte Pfad/Dateiname ist zu lang! Maximale Dateilänge auf Windows FAT32/NTFS Dateisystemen beträgt 260 Zeichen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            localopen.ShowDialog()
        Catch ex As System.IO.DirectoryNotFoundException
            MessageBox.Show("Der angewählte Pfad existiert nicht! Bitte versuche es erneut.", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            localopen.ShowDialog()
        Catch ex As System.IO.IOException
            MessageBox.Show("Beim Schreiben der Datei ist ein E/A Fehler aufgetreten! Dies kann z.B. passiert sein, weil der Speicherpfad während des Vorgangs entfernt wurde. (USB-Stick o.Ä.)", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            localopen.ShowDialog()
        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("Es bestehen keine Schreibrechte auf die erforderliche Datei!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            localopen.ShowDialog()
        Catch ex As System.NotSupportedException
            MessageBox.Show("Fehler im Dateinamen!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            localopen.ShowDialog()
        Catch ex As Exception
            diaException.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Removes the start-up placeholder tab, so that an opened file replaces it instead of sitting
    ''' next to it. It only does so when that tab is the only one, still has the default title, and
    ''' is empty.
    ''' </summary>
    Public Sub CloseInitPage()
        Try
            If TabControl1.TabCount = 1 Then
                If TabControl1.TabPages(0).Text = "Neues Script" And CType(TabControl1.TabPages(0).Controls(0), Scintilla).Text = "" Then
                    TabControl1.TabPages.RemoveAt(0)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The tab gets the file name as its title, the folder as its path, id 0 and online False, so
    ''' plain Save writes back to the same file.
    ''' </summary>
    Private Sub localopen_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles localopen.FileOk
        CloseInitPage()
        newPage(IO.Path.GetFileName(localopen.FileName), IO.Path.GetDirectoryName(localopen.FileName), IO.Path.GetFileName(localopen.FileName), 0, System.IO.File.ReadAllText(localopen.FileName), False)

    End Sub

    ''' <summary>
    ''' Saves the current tab to a chosen computer and file name on the server. Afterwards the tab
    ''' is switched to online mode for that target.
    ''' </summary>
    Private Sub OnlineSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineSpeichernMenuItem.Click
        Dim computername As String
        Dim result As DialogResult

        If diaChooseComputer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            result = diaChooseFilename.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                ' Captured before the request starts, so the reply is applied to this tab.
                savetab = TabControl1.SelectedTab
                HTTPFileWrite = New HTTPPostRequest(hostname & "setcontent.php")
                HTTPFileWrite.Post.Clear()
                HTTPFileWrite.Post.Add("user", username)
                HTTPFileWrite.Post.Add("pass", password)
                HTTPFileWrite.Post.Add("id", choosencomputer.ToString())
                HTTPFileWrite.Post.Add("file", choosenfile)
                HTTPFileWrite.Post.Add("content", clsCrypto.ToBase64(CType(TabControl1.SelectedTab.Controls(0), Scintilla).Text))
                HTTPFileWrite.SubmitASync()
                ' The tab switches to the new online target right after sending, without waiting
                ' for the reply. Only the saved flag depends on the server's answer.
                CType(TabControl1.SelectedTab.Tag, TagData).online = True
                CType(TabControl1.SelectedTab.Tag, TagData).id = choosencomputer
                CType(TabControl1.SelectedTab.Tag, TagData).filename = choosenfile
                If choosendesc = "" Then
                    computername = choosencomputer.ToString() & " - " & choosenfile
                Else
                    computername = choosendesc & " - " & choosenfile
                End If
                TabControl1.SelectedTab.Text = computername
            End If

        End If


    End Sub

    ''' <summary>
    ''' The server answers "1" on success. Any other reply leaves the tab marked unsaved, so the
    ''' close prompt still lists it.
    ''' </summary>
    Private Sub HTTPFileWrite_SubmitComplete(ByVal sender As Object, ByVal e As HttpPostRequestLib.Net.SubmitEventArgs) Handles HTTPFileWrite.SubmitComplete
        If e.Result.Trim() = "1" Then CType(savetab.Tag, TagData).saved = True
    End Sub

    ''' <summary>
    ''' Started from frmMain_Load after a successful login. When an update is found, the interactive
    ''' update flow is shown. Any exception is swallowed so the editor keeps running.
    ''' </summary>
    Private Sub UpdateController1_checkForUpdatesCompleted(sender As Object, e As updateSystemDotNet.appEventArgs.checkForUpdatesCompletedEventArgs) Handles UpdateController1.checkForUpdatesCompleted
        Try

            If e.Result = True Then
                UpdateController1.updateInteractive()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts the interactive update flow directly, whatever the result of the start-up check.
    ''' </summary>
    Private Sub NachUpdatesSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateSucheMenuItem.Click
        UpdateController1.updateInteractive()
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        ' The settings dialog is only shown after a computer has been chosen, and a new instance
        ' is created each time.
        If diaChooseComputer.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim diaChangeComputerSettingsTemp As New diaChangeComputerSettings
            diaChangeComputerSettingsTemp.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all API help items. The page address is built from the clicked item's
    ''' text plus an "_(API)" suffix and opened with the system's default handler.
    ''' </summary>
    Private Sub APIHelp_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click, MenuItem18.Click, MenuItem17.Click, MenuItem16.Click, MenuItem15.Click, MenuItem37.Click, MenuItem36.Click, MenuItem35.Click, MenuItem34.Click, MenuItem33.Click, MenuItem32.Click, MenuItem31.Click, MenuItem30.Click, MenuItem29.Click, MenuItem28.Click, MenuItem27.Click, MenuItem26.Click, MenuItem25.Click, MenuItem24.Click, MenuItem23.Click, MenuItem22.Click, MenuItem21.Click, MenuItem20.Click
        Process.Start("http://computercraft.info/wiki/" & CType(sender, MenuItem).Text & "_(API)")
    End Sub

    ''' <summary>
    ''' Both forum menu items open the same fixed page in the default browser.
    ''' </summary>
    Private Sub CCForum_Click(sender As Object, e As EventArgs) Handles MenuItem38.Click, MenuItem39.Click
        Process.Start("http://www.computercraft.info/forums2/")
    End Sub
End Class
