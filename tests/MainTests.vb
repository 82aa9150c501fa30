''' <summary>
''' Drives the editor's main window through its menu items and toolbar buttons, then checks tabs,
''' editor text, files in the working directory and the messages the program showed. Each test runs
''' inside Run, gets the window from Start, and queues dialog replies with Answer before the click
''' that opens those dialogs, so the replies must follow the order in which the dialogs appear.
''' Several asserts index into Messages, so one extra or missing dialog shifts those indexes. The
''' last test calls the crypto helpers directly and opens no window.
''' </summary>
Public Class MainTests

    ''' <summary>Writes a local file and opens it through Datei > Lokale Datei öffnen.</summary>
    Private Shared Sub OpenLocal(ByVal main As TecEdit.frmMain, ByVal content As String)
        ' Writes under a fixed name in the working directory; SaveLocalTabWritesItsFile later
        ' reads that same name back to see its save.
        File.WriteAllText("test.lua", content)
        ' The reply is queued before the click because the click shows the open dialog;
        ' Path.GetFullPath makes the chosen path absolute.
        Answer(Choosing(main.localopen, Path.GetFullPath("test.lua")))
        main.LokaleDateiMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub StartWithLoginFileShowsUserAndNewTab()
        Run(Sub()
                Dim main = Start()
                ' A signed-in start names the user in the status bar and opens one empty tab with
                ' the default title.
                Assert.Equal("Angemeldet als " & User, main.ToolStripStatusLabel.Text)
                Assert.Equal("Neues Script", main.TabControl1.SelectedTab.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewScriptOpensATab()
        Run(Sub()
                Dim main = Start()
                main.NeueDateiMenuItem.PerformClick()
                ' The start tab plus the new one gives 2, and the new tab is selected with the
                ' same default title.
                Assert.Equal(2, main.TabControl1.TabCount)
                Assert.Equal("Neues Script", main.TabControl1.SelectedTab.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksWhenUnsaved()
        Run(Sub()
                Dim main = Start()
                ' Changing the text makes the tab unsaved, which makes Beenden ask before closing.
                Editor(main).Text = "print(1)"
                Answer(Press(DialogResult.No))
                main.BeendenMenuItem.PerformClick()
                ' Answering No keeps the window open, and the only message names the unsaved tab
                ' by its title.
                Assert.Contains("Neues Script", Messages.Single())
                Assert.False(main.IsDisposed)
                ' Answering Yes to the same question lets the window close and be disposed.
                Answer(Press(DialogResult.Yes))
                main.BeendenMenuItem.PerformClick()
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLocalFile()
        Run(Sub()
                Dim main = Start()
                OpenLocal(main, "print(""hallo"")")
                ' Single proves that only one tab remains after opening, titled with the file name
                ' without its folder.
                Assert.Equal("test.lua", main.TabControl1.TabPages.Cast(Of TabPage).Single().Text)
                Assert.Equal("print(""hallo"")", Editor(main).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveLocalTabWritesItsFile()
        Run(Sub()
                Dim main = Start()
                OpenLocal(main, "x = 1")
                Editor(main).Text = "x = 2"
                ' No reply is queued, so the toolbar save must write to the tab's own file without
                ' a dialog and set the saved flag.
                main.SaveToolStripButton.PerformClick()
                Assert.Equal("x = 2", File.ReadAllText("test.lua"))
                Assert.True(CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).saved)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveNewTabAsksForFileName()
        Run(Sub()
                Dim main = Start()
                Editor(main).Text = "x = 3"
                Dim tag = CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData)
                ' Cancelling the save dialog must leave the flag false.
                Answer(Press(DialogResult.Cancel))
                main.SpeichernMenuItem.PerformClick()
                Assert.False(tag.saved)
                ' A path in a folder that does not exist is chosen twice, each time followed by OK
                ' on the message that refuses it, and the third dialog is cancelled.
                Answer(Choosing(main.SaveFileDialog1, Path.GetFullPath("fehlt/neu.lua")), Press(DialogResult.OK),
                       Choosing(main.SaveFileDialog1, Path.GetFullPath("fehlt/neu.lua")), Press(DialogResult.OK), Press(DialogResult.Cancel))
                main.SpeichernMenuItem.PerformClick()
                ' Some messages arrive after the click returns, so WaitFor polls until all six are
                ' there; the two refusals sit at indexes 2 and 4.
                WaitFor(Function() Messages.Count = 6)
                Assert.StartsWith("Der angewählte Pfad existiert nicht!", Messages(2))
                Assert.StartsWith("Der angewählte Pfad existiert nicht!", Messages(4))
                Assert.False(tag.saved)
                ' The tab now names the missing folder: saving again tells so first.
                Answer(Press(DialogResult.OK), Choosing(main.SaveFileDialog1, Path.GetFullPath("neu.lua")))
                ' The first reply acknowledges the message about the missing folder, then the
                ' dialog gets a path in the working directory.
                main.SpeichernMenuItem.PerformClick()
                WaitFor(Function() File.Exists("neu.lua"))
                Assert.Equal("x = 3", File.ReadAllText("neu.lua"))
                ' The tab takes the new file's name, and the TagData read before the first save is
                ' the same object that is now marked saved.
                Assert.Equal("neu.lua", main.TabControl1.SelectedTab.Text)
                Assert.True(tag.saved)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveLocallyAndToMissingFolder()
        Run(Sub()
                Dim main = Start()
                Editor(main).Text = "x = 4"
                ' With an existing folder, the local save writes the copy and shows no message.
                Answer(Choosing(main.localsave, Path.GetFullPath("kopie.lua")))
                main.LokalSpeichernMenuItem.PerformClick()
                Assert.Equal("x = 4", File.ReadAllText("kopie.lua"))
                ' After the message the same dialog lets the user choose again.
                Answer(Sub(dialog)
                           ' Both paths go to the same dialog within one reply: first the missing
                           ' folder, then a valid file, with the OK queued next answering the
                           ' refusal in between.
                           Choosing(main.localsave, Path.GetFullPath("fehlt/kopie.lua"))(dialog)
                           Choosing(main.localsave, Path.GetFullPath("zweite.lua"))(dialog)
                       End Sub, Press(DialogResult.OK))
                main.LokalSpeichernMenuItem.PerformClick()
                ' Messages(2) is the refusal, and the copy then lands in zweite.lua with the
                ' unchanged editor text.
                Assert.StartsWith("Der angewählte Pfad existiert nicht!", Messages(2))
                Assert.Equal("x = 4", File.ReadAllText("zweite.lua"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveUnderRefusedNameShowsError()
        Run(Sub()
                Dim main = Start()
                OpenLocal(main, "x = 1")
                ' OK answers the error dialog that this save raises.
                Answer(Press(DialogResult.OK))
                ' The file dialog itself refuses the one character that Linux refuses in a name.
                CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).filename = "a" & vbNullChar & "b.lua"
                ' The save uses the tab's stored filename, so the invalid name reaches the write
                ' and the caption of the resulting error dialog is Messages(1).
                main.SpeichernMenuItem.PerformClick()
                Assert.Equal("TecEdit - Fehler!", Messages(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ViewHidesAndShowsBars()
        Run(Sub()
                Dim main = Start()
                main.SymbolleisteMenuItem.PerformClick()
                main.StatusleisteMenuItem.PerformClick()
                ' One click on each item hides both bars and unchecks the item; with Or, the
                ' assert fails if any one of them stays on.
                Assert.False(main.ToolStrip.Visible Or main.StatusStrip.Visible Or main.SymbolleisteMenuItem.Checked)
                main.SymbolleisteMenuItem.PerformClick()
                main.StatusleisteMenuItem.PerformClick()
                ' A second click restores both, and And needs every one of them on.
                Assert.True(main.ToolStrip.Visible And main.StatusStrip.Visible And main.StatusleisteMenuItem.Checked)
            End Sub)
    End Sub

    ''' <summary>Right-clicks the header of the tab at index and clicks "Beenden" in the menu that shows.</summary>
    Private Shared Sub CloseFromTabMenu(ByVal main As TecEdit.frmMain, ByVal index As Integer)
        ' Menu and MenuItem keep their window, bounds and tracker in non-public instance fields,
        ' which are read through reflection.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The right-click below shows the menu and does not return while it is open, so the click
        ' on its item is queued with BeginInvoke to run once the menu is up.
        main.BeginInvoke(Sub()
                             Dim shown = CType(GetType(Menu).GetField("Wnd", flags).GetValue(main.ContextMenu1), Control)
                             Dim item = CType(GetType(MenuItem).GetField("bounds", flags).GetValue(main.MenuItem1), Drawing.Rectangle)
                             ' The item bounds are relative to the menu window, so a point 5
                             ' pixels inside the item's top-left corner is turned into screen
                             ' coordinates.
                             Dim click = shown.PointToScreen(item.Location + New Drawing.Size(5, 5))
                             Dim tracker = GetType(Menu).GetField("tracker", flags).GetValue(main.ContextMenu1)
                             ' A press followed by a release on the tracker chooses the item.
                             For Each handler In {"OnMouseDown", "OnMouseUp"}
                                 tracker.GetType().GetMethod(handler).Invoke(tracker, {New MouseEventArgs(MouseButtons.Left, 1, click.X, click.Y, 0)})
                             Next
                         End Sub)
        ' OnMouseUp is protected, so a right-button release 5 pixels inside the tab's header
        ' rectangle is raised through reflection.
        Dim header = main.TabControl1.GetTabRect(index)
        GetType(Control).GetMethod("OnMouseUp", flags).Invoke(main.TabControl1, {New MouseEventArgs(MouseButtons.Right, 1, header.X + 5, header.Y + 5, 0)})
    End Sub

    <Fact>
    Public Sub CloseTabFromItsMenuAndLastOneEnds()
        Run(Sub()
                Dim main = Start()
                main.NeueDateiMenuItem.PerformClick()
                main.NeueDateiMenuItem.PerformClick()
                ' Renaming the first tab lets the next assert tell it apart from the two others
                ' that share the default title.
                main.TabControl1.TabPages(0).Text = "erstes"
                CloseFromTabMenu(main, 0)
                Assert.DoesNotContain("erstes", main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(tab) tab.Text))
                Assert.Equal(2, main.TabControl1.TabCount)
                ' After the first close the indexes shift, so index 1 is now the last of the two
                ' remaining tabs.
                CloseFromTabMenu(main, 1)
                Assert.Equal(1, main.TabControl1.TabCount)
                ' Closing the only tab left warns that the program ends, and after OK the window
                ' is disposed.
                Answer(Press(DialogResult.OK))
                CloseFromTabMenu(main, 0)
                Assert.StartsWith("Achtung! TecEdit wird beendet", Messages.Single())
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Run(Sub()
                Dim main = Start()
                ' The reply gets the about dialog itself, so its labels are read before its OK
                ' button closes it.
                Answer(Sub(dialog)
                           Dim about = CType(dialog, TecEdit.diaAbout)
                           Assert.Equal("TecEdit", about.lblProductName.Text)
                           Assert.Equal("Version 1.0.0.0", about.lblVersion.Text)
                           about.btnOK.PerformClick()
                       End Sub)
                main.InfoMenuItem.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub CryptoHelpers()
        ' The invariant culture gives a decimal point, so sizes come out as 1.50 and not with a
        ' comma.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Assert.Equal("e8636ea013e682faf61f56ce1cb1ab5c", TecEdit.clsCrypto.MD5StringHash("geheim"))
        Assert.Equal("0cc175b9c0f1b6a831c399e269772661", TecEdit.clsCrypto.MD5StringHash("a"))
        ' Worked sizes: 1536 / 1024 = 1.5 gives 1.50 KB, 1572864 / 1024^2 = 1.5 gives 1.50 MB,
        ' 2147483648 / 1024^3 = 2 gives 2.00 GB, 512 stays in bytes, and the negative size gives 0
        ' bytes.
        Assert.Equal({"512 Bytes", "1.50 KB", "1.50 MB", "2.00 GB", "0 bytes"},
                     {512, 1536, 1572864, 2147483648.0, -1}.Select(Function(size) TecEdit.clsCrypto.GetFileSize(CSng(size))))
        ' A non-ASCII letter checks which text encoding is used before the Base64 step.
        Assert.Equal("w6Q=", TecEdit.clsCrypto.ToBase64("ä"))
    End Sub
End Class
