Public Class MainTests

    <Fact>
    Public Sub StartWithLoginFileShowsUserAndNewTab()
        Run(Sub()
                Dim main = Start()
                Assert.Equal("Angemeldet als " & User, main.ToolStripStatusLabel.Text)
                Assert.Equal("Neues Script", main.TabControl1.SelectedTab.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewScriptOpensATab()
        Run(Sub()
                Dim main = Start()
                main.NeueDateiMenuItem.PerformClick()
                Assert.Equal(2, main.TabControl1.TabCount)
                Assert.Equal("Neues Script", main.TabControl1.SelectedTab.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksWhenUnsaved()
        Run(Sub()
                Dim main = Start()
                Editor(main).Text = "print(1)"
                Answer(Press(DialogResult.No))
                main.BeendenMenuItem.PerformClick()
                Assert.Contains("Neues Script", Messages.Single())
                Assert.False(main.IsDisposed)
                Answer(Press(DialogResult.Yes))
                main.BeendenMenuItem.PerformClick()
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenLocalFile()
        Run(Sub()
                File.WriteAllText("test.lua", "print(""hallo"")")
                Dim main = Start()
                Answer(Choosing(main.localopen, Path.GetFullPath("test.lua")))
                main.LokaleDateiMenuItem.PerformClick()
                Assert.Equal("test.lua", main.TabControl1.TabPages.Cast(Of TabPage).Single().Text)
                Assert.Equal("print(""hallo"")", Editor(main).Text)
            End Sub)
    End Sub
End Class
