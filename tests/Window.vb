''' <summary>
''' Opens the real MainWindow as the program does, with Mono's registry in a folder of the tests'
''' own and a working folder of its own, so that no run sees or leaves behind another's game.
''' </summary>
Module Window
    Public ReadOnly Scratch As String = NewFolder()
    Const GameKey As String = "SOFTWARE\Wow6432Node\EA Sports\FIFA 11"

    Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", NewFolder())
        Environment.CurrentDirectory = Scratch
    End Sub

    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' Copies the stand-in game into a new folder and writes its Install Dir, as its installer does;
    ''' returns its Game folder.
    ''' </summary>
    Function Install() As String
        Dim dir As String = NewFolder() & "/"
        FileIO.FileSystem.CopyDirectory(AppDomain.CurrentDomain.BaseDirectory & "Game", dir & "Game")
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(GameKey)
            key.SetValue("Install Dir", dir)
        End Using
        Return dir & "Game/"
    End Function

    Sub Uninstall()
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(GameKey)
            key.DeleteValue("Install Dir", False)
        End Using
    End Sub

    ''' <summary>A file the program bundles in its datafile folder.</summary>
    Function Bundled(name As String) As String
        Return File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "datafile/" & name)
    End Function

    ''' <summary>A loose file in the game's pitch folder.</summary>
    Function Loose(game As String, name As String) As String
        Return File.ReadAllText(game & "data/sceneassets/pitch/" & name)
    End Function

    ''' <summary>Shows the window and waits until its three pictures have loaded.</summary>
    Function Open() As MainWindow
        Dim w As New MainWindow()
        Pictures(AddressOf w.Show, w.After, w.PitchImageModel1, w.PitchImageModel2)
        Return w
    End Function

    ''' <summary>
    ''' Does what sets the pictures' locations, then handles the window's messages until each
    ''' picture has loaded (a picture loads in the background) and fails if one could not.
    ''' </summary>
    Sub Pictures(change As Action, ParamArray boxes As PictureBox())
        Dim results As New Dictionary(Of PictureBox, ComponentModel.AsyncCompletedEventArgs)
        Dim done As ComponentModel.AsyncCompletedEventHandler = Sub(box, e) results(box) = e
        For Each box In boxes
            AddHandler box.LoadCompleted, done
        Next
        change()
        Dim deadline = DateTime.Now.AddSeconds(10)
        While results.Count < boxes.Length AndAlso DateTime.Now < deadline
            Application.DoEvents()
        End While
        For Each box In boxes
            RemoveHandler box.LoadCompleted, done
            Assert.True(results.ContainsKey(box), box.ImageLocation)
            Assert.Null(results(box).Error)
        Next
    End Sub
End Module
