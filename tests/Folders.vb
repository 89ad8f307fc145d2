' Each test's own temporary folder, made the current folder, with a home folder for its mods.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Folders
    Friend Function NewCurrentFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "home"))
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ' Writes a mod's ModLauncher files under home, leaving out the launching file when it is Nothing,
    ' and returns the mod's config folder as the launcher lists it.
    Friend Function WriteMod(home As String, name As String, config As String, Optional launching As String = "-mod=..\m" & vbCrLf & "-mod=..\e") As String
        Dim configpath As String = Path.Combine(home, name, "ModLauncher")
        Directory.CreateDirectory(configpath)
        File.WriteAllText(Path.Combine(configpath, "UT3MLConfig.ini"), config)
        File.WriteAllText(Path.Combine(configpath, "UT3MLDescription.txt"), name & " description")
        If launching IsNot Nothing Then File.WriteAllText(Path.Combine(configpath, "UT3MLLaunching.txt"), launching)
        Return configpath
    End Function

    Friend Sub WriteSettings(ParamArray lines As String())
        File.WriteAllLines("UT3ModLauncherConfig.ini", lines)
    End Sub
End Module
