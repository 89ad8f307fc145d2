''' <summary>
''' Checks the launcher at start and at close: settings restored from the settings file, a first
''' start without that file asking for both folders, settings saved on close, the refresh button and
''' the two folder buttons. Each test writes its mods and settings into its own current folder
''' before the form is created, because the form reads them when shown.
''' </summary>
Public Class StartTests
    Private ReadOnly folder As String = NewCurrentFolder()
    Private ReadOnly home As String = Path.Combine(folder, "home")

    <Fact>
    Public Sub StartRestoresSavedSettingsAndMod()
        WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf & "a.example")
        Dim saved As String = WriteMod(home, "Beta", "Beta" & vbLf & "Dev B" & vbLf & "2.0" & vbLf & "01-01-26" & vbLf & "b.example")
        ' Beta's config folder as the third line makes Beta the selected mod, and the three flags
        ' map in order to Windowed, Logged and Unpublished.
        WriteSettings(folder, home, saved, "True", "False", "True")
        Using launcher As New Form1
            launcher.Show()
            Assert.Equal(folder, launcher.txtUT3Path.Text)
            Assert.Equal(home, launcher.txtUT3Home.Text)
            Assert.Equal({True, False, True}, {launcher.chkWindowed.Checked, launcher.chkLogged.Checked, launcher.chkUnpublished.Checked})
            Assert.Equal(2, launcher.lstMods.Items.Count)
            Assert.Equal("Beta", launcher.lstMods.SelectedItems(0).Text)
            Assert.Equal("Beta description", launcher.txtDescription.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartAsksForFoldersAndListsMods()
        WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf)
        ' With no settings file, OK dismisses the welcome message, and the next two folder dialogs
        ' take folder and then home.
        Using answers As New Answerer("OK", folder, home), launcher As New Form1
            launcher.Show()
            Assert.StartsWith("Welcome", answers.Messages.Single())
            Assert.Equal(folder, launcher.txtUT3Path.Text)
            Assert.Equal(home, launcher.txtUT3Home.Text)
            Assert.Equal("Alpha", launcher.lstMods.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingSavesSettingsInOrder()
        Dim saved As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf)
        WriteSettings(folder, home, "", "False", "False", "False")
        Using launcher As New Form1
            launcher.Show()
            launcher.lstMods.Items(0).Selected = True
            launcher.chkLogged.Checked = True
            ' Close must write the same six lines in the order WriteSettings uses, now with the
            ' selected mod's folder third and the Logged flag fifth.
            launcher.Close()
        End Using
        Assert.Equal({folder, home, saved, "False", "True", "False"}, File.ReadAllLines("UT3ModLauncherConfig.ini"))
    End Sub

    <Fact>
    Public Sub RefreshListsModsAndRejectsFileWithoutVersion()
        WriteSettings(folder, home, "", "False", "False", "False")
        Using answers As New Answerer("OK"), launcher As New Form1
            launcher.Show()
            Assert.Equal(0, launcher.lstMods.Items.Count)
            WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf)
            ' This config has two lines and no version, so refresh lists only Alpha and reports
            ' this file in a message that the single OK dismisses.
            Dim broken As String = WriteMod(home, "Broken", "Broken" & vbLf & "Dev B" & vbLf)
            launcher.btnRefreshMods.PerformClick()
            Dim item As ListViewItem = launcher.lstMods.Items.Cast(Of ListViewItem).Single()
            Assert.Equal({"Alpha", "Dev A", "1.0"}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))
            Assert.Equal("Invalid file format for " & Path.Combine(broken, "UT3MLConfig.ini"), answers.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub UT3TabButtonsTakeChosenFolders()
        Dim other As String = Path.Combine(folder, "other")
        WriteMod(other, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf)
        WriteSettings(folder, home, "", "False", "False", "False")
        ' Both answers go to folder dialogs, the first for the path button and the second for the
        ' home button.
        Using answers As New Answerer(home, other), launcher As New Form1
            launcher.Show()
            launcher.tbcList.SelectedTab = launcher.tbpUT3
            launcher.btnUT3Path.PerformClick()
            Assert.Equal(home, launcher.txtUT3Path.Text)
            ' Changing the path alone lists nothing, since no mods are under home; the list fills
            ' only once home points at other.
            Assert.Equal(0, launcher.lstMods.Items.Count)
            launcher.btnUT3Home.PerformClick()
            Assert.Equal(other, launcher.txtUT3Home.Text)
            Assert.Equal("Alpha", launcher.lstMods.Items(0).Text)
        End Using
    End Sub
End Class
