''' <summary>
''' Exercises how the launcher lists, shows, edits, generates and removes mods, by writing mod
''' folders under home and then clicking the form's controls. Each test gets its own current folder.
''' Dialogs opened by a click are answered by an Answerer created in the Using line, in the order
''' the dialogs open. Each test then checks both the files on disk and the state of the form.
''' </summary>
Public Class ModTests
    Private ReadOnly folder As String = NewCurrentFolder()
    Private ReadOnly home As String = Path.Combine(folder, "home")

    ''' <summary>
    ''' The picture is 4 by 3 pixels so that a loaded image can be recognised by its size, and it is
    ''' saved as .bmp because the launcher refuses other splash files.
    ''' </summary>
    Private Shared Sub WriteBitmap(file As String)
        Using picture As New Drawing.Bitmap(4, 3)
            picture.Save(file, Drawing.Imaging.ImageFormat.Bmp)
        End Using
    End Sub

    Private Function ShowLauncher() As Form1
        ' The third settings line is empty, so no mod is selected when the form opens and each
        ' test selects one itself.
        WriteSettings(folder, home, "", "False", "False", "False")
        Dim launcher As New Form1
        launcher.Show()
        Return launcher
    End Function

    <Fact>
    Public Sub SelectingModShowsItsDetails()
        ' The config lines are, in order, name, developer, version, date and website, as the
        ' EditDetails test reads them back.
        Dim configpath As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf & "a.example")
        WriteBitmap(Path.Combine(configpath, "UT3MLSplash.bmp"))
        ' Beta has no launching file, so selecting it must raise one message and disable Play and
        ' Editor.
        WriteMod(home, "Beta", "Beta" & vbLf & "Dev B" & vbLf & "2.0" & vbLf & "01-01-26" & vbLf, launching:=Nothing)
        Using answers As New Answerer("OK"), launcher As Form1 = ShowLauncher()
            launcher.lstMods.FindItemWithText("Alpha").Selected = True
            Assert.Equal("Alpha description", launcher.txtDescription.Text)
            Assert.Equal("a.example", launcher.txtWebsite.Text)
            Assert.Equal(New Drawing.Size(4, 3), launcher.picSplash.Image.Size)
            Assert.True(launcher.btnPlay.Enabled AndAlso launcher.btnEditor.Enabled AndAlso launcher.btnEditDetails.Enabled AndAlso launcher.btnRemove.Enabled)
            Assert.Empty(answers.Messages)

            launcher.lstMods.FindItemWithText("Beta").Selected = True
            Assert.StartsWith("Failed to find launching options", answers.Messages.Single())
            Assert.False(launcher.btnPlay.Enabled OrElse launcher.btnEditor.Enabled)
            Assert.Null(launcher.picSplash.Image)
        End Using
    End Sub

    <Fact>
    Public Sub EditDetailsLoadsAndSavesTheModsFiles()
        Dim configpath As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf & "a.example")
        ' The upper-case extension is still accepted as a bitmap, as the copied splash shows.
        Dim splash As String = Path.Combine(folder, "new.BMP")
        WriteBitmap(splash)
        Dim loaded As String() = Nothing
        ' Runs on the EditDetails dialog from the Answerer. It records what the dialog loaded
        ' before any change, then edits the fields and presses OK; loaded stays Nothing if the
        ' dialog never opened.
        Dim edit As Action(Of Form) =
            Sub(dialog)
                Dim ed As EditDetails = dialog
                loaded = {ed.txtName.Text, ed.txtDeveloper.Text, ed.txtVersion.Text, ed.txtDate.Text, ed.txtWebsite.Text, ed.txtDescription.Text, ed.txtPlay.Text, ed.txtEditor.Text}
                ed.txtName.Text = "Alpha II"
                ed.txtVersion.Text = "1.1"
                ed.txtWebsite.Text = "b.example"
                ed.txtDescription.Text = "New description"
                ed.txtPlay.Text = "-mod=..\p"
                ed.txtSplash.Text = splash
                ed.OK_Button.PerformClick()
            End Sub
        Using answers As New Answerer(edit), launcher As Form1 = ShowLauncher()
            launcher.lstMods.Items(0).Selected = True
            launcher.btnEditDetails.PerformClick()
            ' The two launching lines fill the play box and the editor box, in that order.
            Assert.Equal({"Alpha", "Dev A", "1.0", "01-01-26", "a.example", "Alpha description", "-mod=..\m", "-mod=..\e"}, loaded)
            Assert.Equal({"Alpha II", "Dev A", "1.1", "01-01-26", "b.example"}, File.ReadAllLines(Path.Combine(configpath, "UT3MLConfig.ini")))
            Assert.Equal("New description", File.ReadAllText(Path.Combine(configpath, "UT3MLDescription.txt")))
            ' Only the play line was changed, so the editor line written by WriteMod stays second.
            Assert.Equal({"-mod=..\p", "-mod=..\e"}, File.ReadAllLines(Path.Combine(configpath, "UT3MLLaunching.txt")))
            Assert.Equal(File.ReadAllBytes(splash), File.ReadAllBytes(Path.Combine(configpath, "UT3MLSplash.bmp")))
            Assert.Equal("Alpha II", launcher.lstMods.SelectedItems(0).Text)
            Assert.Equal("New description", launcher.txtDescription.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EditDetailsRefusesNonBitmapSplashAndCancelKeepsAll()
        Dim configpath As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf & "a.example")
        Dim splash As String = Path.Combine(folder, "new.png")
        File.WriteAllText(splash, "not a bitmap")
        Dim edit As Action(Of Form) =
            Sub(dialog)
                Dim ed As EditDetails = dialog
                ed.txtName.Text = "Alpha II"
                ed.txtSplash.Text = splash
                ed.OK_Button.PerformClick()
            End Sub
        Dim cancel As Action(Of Form) =
            Sub(dialog)
                Dim ed As EditDetails = dialog
                ed.txtName.Text = "Alpha III"
                ed.Cancel_Button.PerformClick()
            End Sub
        Dim clear As Action(Of Form) =
            Sub(dialog)
                Dim ed As EditDetails = dialog
                ed.txtName.Text = "Alpha IV"
                ed.txtSplash.Text = ""
                ed.btnSplash.PerformClick()
                ed.OK_Button.PerformClick()
            End Sub
        ' The answers follow the order in which dialogs open: edit saves with a non-bitmap splash,
        ' OK dismisses the refusal, then cancel, then clear, Nothing closes the dialog that
        ' btnSplash opens, and the last OK dismisses the second refusal.
        Using answers As New Answerer(edit, "OK", cancel, clear, Nothing, "OK"), launcher As Form1 = ShowLauncher()
            launcher.lstMods.Items(0).Selected = True
            launcher.btnEditDetails.PerformClick()
            Assert.StartsWith("Splash image is not a .bmp", answers.Messages.Single())
            ' A refused splash writes no splash file, yet the name change is still saved.
            Assert.False(File.Exists(Path.Combine(configpath, "UT3MLSplash.bmp")))
            Dim saved As String = File.ReadAllText(Path.Combine(configpath, "UT3MLConfig.ini"))
            Assert.StartsWith("Alpha II" & vbLf, saved.Replace(vbCr, ""))
            launcher.btnEditDetails.PerformClick()
            ' Cancel must leave the saved file and the listed name exactly as they were.
            Assert.Equal(saved, File.ReadAllText(Path.Combine(configpath, "UT3MLConfig.ini")))
            Assert.Equal("Alpha II", launcher.lstMods.SelectedItems(0).Text)
            launcher.btnEditDetails.PerformClick()
            ' With the splash box emptied and nothing chosen, OK still reports the splash, while
            ' the name Alpha IV is saved and listed.
            Assert.StartsWith("Splash image is not a .bmp", answers.Messages(1))
            Assert.Equal("Alpha IV", launcher.lstMods.SelectedItems(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutoGenWritesLauncherFilesForNewMods()
        ' Cool has a DefaultEngine.ini with a GameName but no launcher files, so auto-generation
        ' must create them; Beta already has its files and must keep them.
        Dim modfolder As String = Path.Combine(home, "Cool")
        Directory.CreateDirectory(Path.Combine(modfolder, "Config"))
        File.WriteAllText(Path.Combine(modfolder, "Config", "DefaultEngine.ini"), "[URL]" & vbLf & "GameName=Cool Mod" & vbLf & "Port=7777" & vbLf)
        Directory.CreateDirectory(Path.Combine(modfolder, "Splash"))
        WriteBitmap(Path.Combine(modfolder, "Splash", "Splash.bmp"))
        Dim existing As String = WriteMod(home, "Beta", "Beta" & vbLf & "Dev B" & vbLf & "2.0" & vbLf & "01-01-26" & vbLf)
        Directory.CreateDirectory(Path.Combine(home, "Beta", "Config"))
        File.WriteAllText(Path.Combine(home, "Beta", "Config", "DefaultEngine.ini"), "GameName=Other" & vbLf & "Port=7777" & vbLf)
        Using launcher As Form1 = ShowLauncher()
            launcher.btnAutoGen.PerformClick()
            Dim configpath As String = Path.Combine(modfolder, "ModLauncher")
            ' The name comes from GameName and the developer is that name plus Dev Team, followed
            ' by a zero version, a zero date and an empty website.
            Assert.Equal({"Cool Mod", "Cool Mod Dev Team", "0.0", "00-00-00", ""}, File.ReadAllLines(Path.Combine(configpath, "UT3MLConfig.ini")))
            ' The option is built with the platform's separator, and play and editor get the same
            ' option.
            Dim launching As String = "-mod=.." & Path.DirectorySeparatorChar & "Cool"
            Assert.Equal({launching, launching}, File.ReadAllLines(Path.Combine(configpath, "UT3MLLaunching.txt")))
            Assert.True(File.Exists(Path.Combine(configpath, "UT3MLDescription.txt")))
            Assert.Equal(File.ReadAllBytes(Path.Combine(modfolder, "Splash", "Splash.bmp")), File.ReadAllBytes(Path.Combine(configpath, "UT3MLSplash.bmp")))
            Assert.StartsWith("Beta" & vbLf & "Dev B", File.ReadAllText(Path.Combine(existing, "UT3MLConfig.ini")))
            ' The names are sorted because the order of the list is not what is tested.
            Assert.Equal({"Beta", "Cool Mod"}, launcher.lstMods.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveDeletesLauncherFilesOnlyWhenConfirmed()
        Dim configpath As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf)
        WriteBitmap(Path.Combine(configpath, "UT3MLSplash.bmp"))
        Dim ownfile As String = Path.Combine(home, "Alpha", "Alpha.u")
        File.WriteAllText(ownfile, "mod")
        ' No to the first confirmation keeps everything, and Yes to the second removes the mod.
        Using answers As New Answerer("No", "Yes"), launcher As Form1 = ShowLauncher()
            launcher.lstMods.Items(0).Selected = True
            launcher.btnRemove.PerformClick()
            Assert.True(Directory.Exists(configpath))
            Assert.Equal(1, launcher.lstMods.Items.Count)
            launcher.btnRemove.PerformClick()
            ' Only the ModLauncher folder is deleted; the mod's own file stays.
            Assert.False(Directory.Exists(configpath))
            Assert.True(File.Exists(ownfile))
            Assert.Equal(0, launcher.lstMods.Items.Count)
            Assert.False(launcher.btnRemove.Enabled)
            ' Messages(1) is the second confirmation, the one answered Yes.
            Assert.StartsWith("Are you sure you wish to remove the mod, Alpha,", answers.Messages(1))
        End Using
    End Sub
End Class
