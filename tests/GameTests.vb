''' <summary>Finding the game folder, choosing it by hand and preparing the archive's index.</summary>
Public Class GameTests
    <Fact>
    Sub LoadFindsTheInstalledGameAndHandsItTheHelper()
        Dim game = Install()
        Using w = Open()
            ' Install returns a path ending in Game/, while the window adds Game and a backslash
            ' to Install Dir, so only that last separator is swapped.
            Assert.Equal(game.Replace("Game/", "Game\"), w.PathTB.Text)
            Assert.True(w.FirstBh.Enabled And w.CovGB.Enabled)
            Assert.False(w.Browse.Enabled)
            Assert.Equal("Ready", w.Status.Text)
            ' Loading copies the bundled helper into the game folder.
            Assert.Equal(Bundled("fifafs-win.exe"), File.ReadAllText(game & "fifafs-win.exe"))
        End Using
    End Sub

    <Fact>
    Sub LoadWithoutTheGameAsksForItsFolder()
        Uninstall()
        Using w = Open()
            Assert.True(w.Browse.Enabled)
            Assert.Equal("Can't find ""Game"" folder path automatically. Please set manually.", w.Status.Text)
        End Using
    End Sub

    ''' <summary>Clicks Browse and, once its dialog is up, closes the dialog with the given answer.</summary>
    Sub Browse(w As MainWindow, answer As DialogResult)
        ' Browse shows a modal dialog, so PerformClick blocks until it closes. This WinForms timer
        ' ticks on the same thread inside the dialog's message loop every 200 ms. It takes the
        ' newest open form other than w as the dialog and sets its DialogResult, which closes it.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot w)
                                   If dialog IsNot Nothing Then
                                       timer.Stop()
                                       dialog.DialogResult = answer
                                   End If
                               End Sub
        timer.Start()
        w.Browse.PerformClick()
        timer.Dispose()
    End Sub

    <Fact>
    Sub BrowseSetsTheChosenFolderAndHandsItTheHelper()
        ' The trailing slash is trimmed to match a folder chosen in the dialog. Uninstall keeps
        ' Load from finding the game, so only Browse supplies it.
        Dim game = Install().TrimEnd("/"c)
        Uninstall()
        Using w = Open()
            w.GameFolderBrowserDialog.SelectedPath = game
            Browse(w, DialogResult.OK)
            Assert.Equal(game & "\", w.PathTB.Text)
            Assert.True(File.Exists(game & "/fifafs-win.exe"))
            ' Cancel leaves the chosen path as it was.
            Browse(w, DialogResult.Cancel)
            Assert.Equal(game & "\", w.PathTB.Text)
        End Using
    End Sub

    <Fact>
    Sub AMissingBundledHelperIsReportedInRed()
        Uninstall()
        Using w = Open()
            ' With LocalPath an empty folder, the datafile folder and its helper can't be found,
            ' so the choice ends in the red error.
            w.LocalPath = NewFolder()
            w.GameFolderBrowserDialog.SelectedPath = Install().TrimEnd("/"c)
            Browse(w, DialogResult.OK)
            Assert.Equal("Can't Find some file or ""datafile"" Folder!", w.Status.Text)
            Assert.Equal(Drawing.Color.Red, w.Status.ForeColor)
        End Using
    End Sub

    <Fact>
    Sub PrepareUnlocksTheWearPatternsAndWritesTheOriginals()
        Dim game = Install()
        Using w = Open()
            ' Keeps every index line that names no wear pattern, in order. Equality afterwards
            ' shows that Prepare removes exactly those entries.
            Dim others = File.ReadAllLines(game & "data3.bh").Where(Function(entry) Not entry.Contains("pitchwearpattern"))
            w.Prepare.PerformClick()
            Assert.Equal(others, File.ReadAllLines(game & "data3.bh"))
            For Each n In {3, 4, 6, 7, 8}
                Dim name = "pitchwearpattern_" & n & "_textures.rx3"
                Assert.Equal(Bundled("rx3/ea/" & name), Loose(game, name))
            Next
            Assert.Equal(100, w.Progress.Value)
            Assert.Equal("data3.bh Sucessfully Prepared.", w.Status.Text)
            ' A successful Prepare disables its own button.
            Assert.False(w.Prepare.Enabled)
        End Using
    End Sub
End Class
