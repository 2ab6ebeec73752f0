''' <summary>
''' Main form of the tool. FifaPath holds the game's "Game" folder with a trailing backslash, and
''' every write and every helper call is built on it. LocalPath holds this program's own folder,
''' where the bundled datafile assets are read from. The intended order is: Load finds the folder
''' (or Browse sets it), Prepare runs once, the user picks a coverage, then Apply copies the
''' textures.
''' </summary>
Public Class MainWindow
    'Topic Var
    Dim Titolo As String = "FIFA11 Snow Switcher by snowfan42"
    ''' <summary>
    ''' Joined with Titolo into the window caption at load.
    ''' </summary>
    Dim Ver As String = "1.2.2b"

    'Global var
    Public FifaPath As String
    ''' <summary>
    ''' Application.StartupPath has no trailing backslash, so every asset path built from LocalPath
    ''' starts with "\datafile\...".
    ''' </summary>
    Public LocalPath As String

    ' Switcher's Code
    Private Sub MainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the caption "FIFA11 Snow Switcher" that the designer sets.
        Me.Text = Titolo & " v" & Ver

        'Prelievo dati Path
        LocalPath = Application.StartupPath
        ' These three pictures are fixed at load. Only After changes later, when a coverage is
        ' picked.
        After.ImageLocation = LocalPath & "\datafile\img\presentation.png"
        PitchImageModel1.ImageLocation = LocalPath & "\datafile\img\modello1.png"
        PitchImageModel2.ImageLocation = LocalPath & "\datafile\img\modello2.png"
        ' On a 64-bit OS, a 32-bit program's registry keys live under Wow6432Node, so the key path
        ' changes. "Game\" is appended directly, so Install Dir must already end with a backslash:
        ' "C:\Games\X\" becomes "C:\Games\X\Game\".
        If Environment.Is64BitOperatingSystem Then
            FifaPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Sports\FIFA 11", "Install Dir", Nothing) & "Game\"
            ' Both branches call ReadyToGo before the check below, so the Prepare and coverage
            ' groups are enabled even if the lookup found nothing.
            ReadyToGo()
        Else
            FifaPath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\EA Sports\FIFA 11", "Install Dir", Nothing) & "Game\"
            ReadyToGo()
        End If
        ' GetValue returns the given default Nothing when the value is missing, and VB
        ' concatenation treats Nothing as an empty string. A failed lookup therefore shows up here
        ' as FifaPath being exactly "Game\". This is the only place the Browse button is ever
        ' enabled.
        If FifaPath = Nothing Or FifaPath = "Game\" Then
            Browse.Enabled = True
            Status.Text = "Can't find ""Game"" folder path automatically. Please set manually."
        End If
        CopyHelper()
    End Sub

    Private Sub CopyHelper()
        ' Copies the bundled helper into the game folder once. Prepare_Click and Applica_Click
        ' later start it from FifaPath rather than from LocalPath.
        If My.Computer.FileSystem.FileExists(FifaPath & "fifafs-win.exe") = False Then
            Try
                My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\fifafs-win.exe", FifaPath & "fifafs-win.exe")
            Catch ex As System.IO.FileNotFoundException
                Status.Text = "Can't Find some file or ""datafile"" Folder!"
                Status.ForeColor = Color.Red
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the Game folder by hand when the registry lookup failed.
    ''' </summary>
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        If GameFolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            FifaPath = GameFolderBrowserDialog.SelectedPath
            ' SelectedPath normally lacks a trailing backslash. Adding one keeps paths like
            ' FifaPath & "data\..." valid.
            If Not FifaPath.EndsWith("\") Then FifaPath &= "\"
        End If
        ' Runs even when the dialog is cancelled. FifaPath then keeps its old value and is simply
        ' shown again.
        ReadyToGo()
        CopyHelper()
    End Sub

    ''' <summary>
    ''' Resets the progress bar, shows FifaPath in the text box, and enables the Prepare group and
    ''' the coverage list. It does not re-enable the Prepare button once Prepare_Click has disabled
    ''' it.
    ''' </summary>
    Private Sub ReadyToGo()
        Progress.Value = 0
        PathTB.Text = FifaPath
        Status.Text = "Ready"
        FirstBh.Enabled = True
        CovGB.Enabled = True
    End Sub

    ''' <summary>
    ''' Indices follow the order of the CovList items set in the designer: 0 Original EA, 1
    ''' Slightly, 2 Very, 3 Heavy, 4 Full Covered, 5 Full Cleaned. Applica_Click uses the same
    ''' indices, so reordering the items means changing both Select blocks. This handler enables
    ''' Apply whatever the pitch-model boxes show.
    ''' </summary>
    Private Sub CovList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CovList.SelectedIndexChanged
        Applica.Enabled = True
        Progress.Value = 0
        'Cambio immagine a video
        Select Case CovList.SelectedIndex
            Case 0
                After.ImageLocation = LocalPath & "\datafile\img\mantoea.png"
            Case 1
                After.ImageLocation = LocalPath & "\datafile\img\slightly.png"
            Case 2
                After.ImageLocation = LocalPath & "\datafile\img\very.png"
            Case 3
                After.ImageLocation = LocalPath & "\datafile\img\heavy.png"
            Case 4
                After.ImageLocation = LocalPath & "\datafile\img\full.png"
            Case 5
                After.ImageLocation = LocalPath & "\datafile\img\cleaned.png"
        End Select
        Status.Text = "Ready to Apply selected Coverage."
    End Sub

    ''' <summary>
    ''' Copies the chosen texture into the game's loose-file folder data\sceneassets\pitch,
    ''' overwriting any earlier copy. Progress goes 20, then 50 if Model 1 is applied, then 70, then
    ''' 100.
    ''' </summary>
    Private Sub Applica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Applica.Click
        Progress.Value = 20
        ' Picks the bundled subfolder from the quality radio buttons. For example, 2GK checked
        ' with index 3 reads datafile\rx3\2gk\heavy.rx3.
        Dim QualityFolder As String
        If Q_2gk.Checked = True Then
            QualityFolder = "2gk"
        Else
            QualityFolder = "1gk"
        End If
        ' Pitch Model 1 uses wear patterns 3 and 4. For indices 1 to 5, one source texture is
        ' copied to both slots. Index 0 instead restores the separate per-slot files from
        ' datafile\rx3\ea.
        If PModel1.Checked = True Then
            Try
                Select Case CovList.SelectedIndex
                    Case 0
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_3_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_4_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                    Case 1
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\slightly.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\slightly.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                    Case 2
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\very.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\very.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                    Case 3
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\heavy.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\heavy.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                    Case 4
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\full.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\full.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                    Case 5
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\clean.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\clean.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
                End Select
            Catch ex As System.IO.FileNotFoundException
                Status.Text = "Can't Find rx3 file!"
                Exit Sub
            End Try
            Progress.Value = 50
        End If

        ' Pitch Model 2 uses wear patterns 6, 7 and 8, with the same per-index source rules as
        ' Model 1.
        If PModel2.Checked = True Then
            Try
                Select Case CovList.SelectedIndex
                    Case 0
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_6_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_7_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_8_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                    Case 1
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\slightly.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\slightly.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\slightly.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                    Case 2
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\very.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\very.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\very.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                    Case 3
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\heavy.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\heavy.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\heavy.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                    Case 4
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\full.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\full.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\full.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                    Case 5
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\clean.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\clean.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
                        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\" & QualityFolder & "\clean.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
                End Select
            Catch ex As System.IO.FileNotFoundException
                Status.Text = "Can't Find rx3 file!"
                Exit Sub
            End Try
        End If
        Progress.Value = 70
        ' The turf step runs only while pitchcolor_1 is absent as a loose file, so after one
        ' successful run later applies skip it. VB's And does not short-circuit, so FileExists is
        ' called even when the box is unchecked.
        If HQTurf.Checked = True And My.Computer.FileSystem.FileExists(FifaPath & "data\sceneassets\pitch\pitchcolor_1_textures.rx3") = False Then
            ' For each of pitchcolor_1 to 5, the helper first runs -delfrombh on data3.big for
            ' that entry, and only after it exits is hqturf.rx3 copied to the matching loose file.
            ' The same source texture fills all five slots.
            Dim myProcess As Process = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchcolor_1_textures.rx3")
            ' Polls every 50 ms until the helper exits, so each removal finishes before the copy
            ' that depends on it. The UI thread is blocked while it waits.
            While myProcess.HasExited = False
                System.Threading.Thread.Sleep(50)
            End While
            My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\turf\hqturf.rx3", FifaPath & "data\sceneassets\pitch\pitchcolor_1_textures.rx3", True)
            myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchcolor_2_textures.rx3")
            While myProcess.HasExited = False
                System.Threading.Thread.Sleep(50)
            End While
            My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\turf\hqturf.rx3", FifaPath & "data\sceneassets\pitch\pitchcolor_2_textures.rx3", True)
            myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchcolor_3_textures.rx3")
            While myProcess.HasExited = False
                System.Threading.Thread.Sleep(50)
            End While
            My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\turf\hqturf.rx3", FifaPath & "data\sceneassets\pitch\pitchcolor_3_textures.rx3", True)
            myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchcolor_4_textures.rx3")
            While myProcess.HasExited = False
                System.Threading.Thread.Sleep(50)
            End While
            My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\turf\hqturf.rx3", FifaPath & "data\sceneassets\pitch\pitchcolor_4_textures.rx3", True)
            myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchcolor_5_textures.rx3")
            While myProcess.HasExited = False
                System.Threading.Thread.Sleep(50)
            End While
            My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\turf\hqturf.rx3", FifaPath & "data\sceneassets\pitch\pitchcolor_5_textures.rx3", True)
        End If
        Status.Text = "Selected field succesfully Applied!"
        Progress.Value = 100
    End Sub

    ''' <summary>
    ''' First-time step. It removes the five wear-pattern entries from data3's index with the
    ''' helper, then writes the bundled originals as loose files. Applica_Click then works only by
    ''' overwriting those loose files.
    ''' </summary>
    Private Sub Prepare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prepare.Click
        Status.Text = "Preparing data3.bh..."
        Progress.Value = 10
        ' The helper is called as fifafs-win.exe -delfrombh "<archive>" <entry>. Process.Start
        ' returns the started process, which the loop polls. Each call waits for the previous one,
        ' and progress rises by 10 per entry, from 10 to 50.
        Dim myProcess As Process = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchwearpattern_3_textures.rx3")
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(50)
        End While
        Progress.Value = 20
        myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchwearpattern_4_textures.rx3")
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(50)
        End While
        Progress.Value = 30
        myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchwearpattern_6_textures.rx3")
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(50)
        End While
        Progress.Value = 40
        myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchwearpattern_7_textures.rx3")
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(50)
        End While
        Progress.Value = 50
        myProcess = System.Diagnostics.Process.Start(FifaPath & "fifafs-win.exe", "-delfrombh """ & FifaPath & "\data3.big"" /data/sceneassets/pitch/pitchwearpattern_8_textures.rx3")
        While myProcess.HasExited = False
            System.Threading.Thread.Sleep(50)
        End While
        Progress.Value = 60
        ' The loose files start as the original textures, so choosing index 0 later matches this
        ' state.
        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_3_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_3_textures.rx3", True)
        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_4_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_4_textures.rx3", True)
        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_6_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_6_textures.rx3", True)
        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_7_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_7_textures.rx3", True)
        My.Computer.FileSystem.CopyFile(LocalPath & "\datafile\rx3\ea\pitchwearpattern_8_textures.rx3", FifaPath & "data\sceneassets\pitch\pitchwearpattern_8_textures.rx3", True)
        Progress.Value = 100
        System.Threading.Thread.Sleep(100)
        Status.Text = "data3.bh Sucessfully Prepared."
        ' The button stays disabled for the rest of the session, because ReadyToGo enables only
        ' the group around it.
        Prepare.Enabled = False
    End Sub

    ''' <summary>
    ''' Shared by both pitch-model check boxes. Apply is disabled only when neither box is checked,
    ''' since Applica_Click would otherwise copy wear patterns to no model.
    ''' </summary>
    Private Sub PModel1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PModel1.CheckedChanged, PModel2.CheckedChanged

        If PModel1.Checked = False And PModel2.Checked = False Then
            Applica.Enabled = False
        Else
            Applica.Enabled = True
        End If

    End Sub

    Private Sub BallSelector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BallSelector.Click
        ' The selector is expected beside this program's own executable. It is started without
        ' waiting, and this form stays usable.
        If My.Computer.FileSystem.FileExists(LocalPath & "\ballselector.exe") = True Then
            System.Diagnostics.Process.Start(LocalPath & "\ballselector.exe")
        Else
            Status.Text = "Can't File ballselector.exe"
        End If
    End Sub
End Class
