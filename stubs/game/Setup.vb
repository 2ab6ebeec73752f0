''' <summary>
''' Stand-in for the game's installer (the game is a host program and is not rebuilt). It copies the
''' stand-in Game folder beside it into the folder named on the command line, and writes Install Dir
''' for that folder, with a trailing separator, where the program looks for it: in Mono's registry,
''' the machine store or the folder that MONO_REGISTRY_PATH names.
''' </summary>
Module Setup
    Sub Main(ByVal args() As String)
        Dim dir As String = IO.Path.GetFullPath(args(0)).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        FileIO.FileSystem.CopyDirectory(AppDomain.CurrentDomain.BaseDirectory & "Game", dir & "Game", True)
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\EA Sports\FIFA 11", "Install Dir", dir)
        Console.WriteLine("Installed the stand-in game in " & dir & "Game")
    End Sub
End Module
