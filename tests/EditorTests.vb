''' <summary>
''' Drives the editor as a user does. Each test runs through Harness.Run with a fresh, logged-in
''' working folder, opens the main form with Start, clicks menu items and toolbar buttons with
''' PerformClick, and checks the Scintilla control of the selected tab. Dialogs are answered from
''' the queue that Answer fills, in the order they open, such as the two replace prompts. OnPopup is
''' invoked by reflection because the edit menu is never really opened. The comment test expects the
''' line-comment prefix --, and the undo test checks that a new edit after an undo clears the redo
''' history.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub EditCommandsFromMenuToolbarAndContextMenu()
        Run(Sub()
                Dim main = Start()
                Dim text = Editor(main)
                Dim lines = "zeile eins" & vbCrLf & "zeile zwei" & vbCrLf & "zeile drei"
                text.Text = lines
                main.AlleauswaehlenMenuItem.PerformClick()
                main.ToolStripButton2.PerformClick()
                main.AusschneidenMenuItem.PerformClick()
                Assert.Equal("", text.Text)
                main.RueckgaengigMenuItem.PerformClick()
                Assert.Equal(lines, text.Text)
                main.WiederholenMenuItem.PerformClick()
                Assert.Equal("", text.Text)
                main.EinfuegenMenuItem.PerformClick()
                main.EinfügenToolStripMenuItem.PerformClick()
                Assert.Equal(lines & lines, text.Text)
                main.RueckgaengigMenuItem.PerformClick()
                Assert.Equal(lines, text.Text)
                text.SelectedText = "x"
                main.WiederholenMenuItem.PerformClick()
                Assert.StartsWith("x", text.Text)
                Assert.False(text.UndoRedo.CanRedo)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditMenuEnablesWhatApplies()
        Run(Sub()
                Dim main = Start()
                Dim popup = GetType(MenuItem).GetMethod("OnPopup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Editor(main).Text = "x = 1"
                Editor(main).Select(0, 0)
                popup.Invoke(main.BearbeitenMenuItem, {EventArgs.Empty})
                Assert.False(main.AusschneidenMenuItem.Enabled)
                Assert.False(main.KopierenMenuItem.Enabled)
                Editor(main).Select(0, 1)
                popup.Invoke(main.BearbeitenMenuItem, {EventArgs.Empty})
                Assert.True(main.AusschneidenMenuItem.Enabled)
                Assert.True(main.KopierenMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommentAndUncommentSelectedLines()
        Run(Sub()
                Dim main = Start()
                Dim text = Editor(main)
                text.Text = "a = 1" & vbCrLf & "b = 2" & vbCrLf & "c = 3"
                text.Select(2, 6)
                main.ToolStripButton4.PerformClick()
                Assert.Equal("--a = 1" & vbCrLf & "--b = 2" & vbCrLf & "c = 3", text.Text)
                text.SelectAll()
                main.ToolStripButton5.PerformClick()
                Assert.Equal("a = 1" & vbCrLf & "b = 2" & vbCrLf & "c = 3", text.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceEveryOccurrence()
        Run(Sub()
                Dim main = Start()
                Editor(main).Text = "x = x + 1"
                Answer(Typing("x"), Typing("zahl"))
                main.ErsetzenMenuItem.PerformClick()
                Assert.Equal("zahl = zahl + 1", Editor(main).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangedTabIsUnsavedAndMarginWidens()
        Run(Sub()
                Dim main = Start()
                Assert.True(CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).saved)
                Editor(main).Text = String.Join(vbCrLf, Enumerable.Repeat("print(1)", 100))
                Assert.False(CType(main.TabControl1.SelectedTab.Tag, TecEdit.TagData).saved)
                Assert.Equal(40, Editor(main).Margins(0).Width)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateSearchWithoutServerSaysItFailed()
        Run(Sub()
                Dim main = Start()
                Answer(Press(DialogResult.OK))
                main.UpdateSucheMenuItem.PerformClick()
                Assert.Equal("Die Suche nach Updates ist fehlgeschlagen.", Messages.Single())
            End Sub)
    End Sub
End Class
