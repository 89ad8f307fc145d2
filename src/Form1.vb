''' <summary>
''' Form that keeps the UT3 install and home folder paths, finds mods in the home folder by their
''' launcher metadata folders, and starts UT3.exe with the selected mod's options. RefreshModList
''' scans for UT3MLConfig.ini files and fills lstMods. Selecting a row runs ModSelected, which loads
''' that folder's description, launch options and splash, and enables the buttons. Launch then
''' builds the command line from those options plus the check boxes. AutoGenModFiles builds missing
''' metadata from a mod's DefaultEngine.ini. Paths, the selected mod and the flags are saved to
''' UT3ModLauncherConfig.ini on close and restored on load.
''' </summary>
Public Class Form1

    Private Sub ClearSpashImage()
        picSplash.Image = Nothing 'just in case I ever set this image from anything that was allocated
    End Sub

    ''' <summary>
    ''' Opens a folder picker seeded with the first likely install folder that exists. A cancelled
    ''' dialog leaves txtUT3Path unchanged.
    ''' </summary>
    Private Sub SetInstallDirectory()
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog()
        Dim res As DialogResult
        Dim path As String
        fbd.ShowNewFolderButton = False
        fbd.Description = "Select you UT3 installation directory, where UT3 was installed."

        ' Checked first is the default folder under Program Files, then the Steam library folder,
        ' then Program Files itself.
        path = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Unreal Tournament 3"
        If IO.Directory.Exists(path) = True Then
            fbd.SelectedPath = path
            res = fbd.ShowDialog(Me)
            If res = DialogResult.OK Then
                txtUT3Path.Text = fbd.SelectedPath
            End If
        Else
            path = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\Steam\SteamApps\common\unreal tournament 3"
            If IO.Directory.Exists(path) = True Then
                fbd.SelectedPath = path
                res = fbd.ShowDialog(Me)
                If res = DialogResult.OK Then
                    txtUT3Path.Text = fbd.SelectedPath
                End If
            Else
                fbd.SelectedPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
                res = fbd.ShowDialog(Me)
                If res = DialogResult.OK Then
                    txtUT3Path.Text = fbd.SelectedPath
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as SetInstallDirectory, for the per-user folder that RefreshModList and
    ''' auto-generation search.
    ''' </summary>
    Private Sub SetHomeDirectory()
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog()
        Dim res As DialogResult
        Dim path As String
        fbd.ShowNewFolderButton = False
        fbd.Description = "Select your UT3 home directory, where your mods should be installed."

        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Games\unreal tournament 3"
        If IO.Directory.Exists(path) = True Then
            fbd.SelectedPath = path
            res = fbd.ShowDialog(Me)
            If res = DialogResult.OK Then
                txtUT3Home.Text = fbd.SelectedPath
            End If
        Else
            fbd.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            res = fbd.ShowDialog(Me)
            If res = DialogResult.OK Then
                txtUT3Home.Text = fbd.SelectedPath
            End If
        End If
        ' Runs even when the dialog was cancelled, so an existing path already in the box is
        ' rescanned.
        If IO.Directory.Exists(txtUT3Home.Text) Then
            RefreshModList()
        End If
    End Sub

    ''' <summary>
    ''' Sub-item layout is set by RefreshModList: 0 name, 1 developer, 2 version, 3 metadata folder,
    ''' 4 date, 5 website.
    ''' </summary>
    Private Function GetModName(ByVal item As ListViewItem) As String
        If item.SubItems.Count >= 1 Then
            Return item.SubItems(0).Text
        Else
            Return Nothing
        End If
    End Function

    Private Function GetModConfigPath(ByVal item As ListViewItem) As String
        If item.SubItems.Count >= 3 Then
            Return item.SubItems(3).Text
        Else
            Return Nothing
        End If
    End Function

    Private Function GetModWebsite(ByVal item As ListViewItem) As String
        If item.SubItems.Count >= 5 Then
            Return item.SubItems(5).Text
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns without launching if UT3.exe is still missing after the user is asked to pick the
    ''' folder again.
    ''' </summary>
    Private Sub Launch(ByVal commandlet As String, ByVal modoptions As String, ByVal useroptions As String)

        Dim ut3 As String
        Dim ut3options As String
        Dim commandline As String

        ' The executable is expected under Binaries inside the chosen install folder.
        ut3 = txtUT3Path.Text & "\Binaries\UT3.exe"
        If IO.File.Exists(ut3) = False Then
            MsgBox("Cannot find UT3.exe, please specify correct path to the installation directory")
            SetInstallDirectory()
            ut3 = txtUT3Path.Text & "\Binaries\UT3.exe"
            If IO.File.Exists(ut3) = False Then
                Return
            End If
        End If

        ' In VB a String compared with Nothing also matches the empty string, so both Nothing and
        ' "" skip the commandlet.
        If commandlet <> Nothing Then
            ut3 = ut3 & " " & commandlet
        End If

        ut3options = ""
        If chkWindowed.Checked = True Then
            ut3options = ut3options & " -windowed"
        End If
        If chkLogged.Checked = True Then
            ut3options = ut3options & " -log"
        End If
        If chkUnpublished.Checked = True Then
            ut3options = ut3options & " -useunpublished"
        End If

        ' Play with Windowed checked and mod options "-mod=..\Mods\Foo" gives
        ' "<install>\Binaries\UT3.exe -mod=..\Mods\Foo  -windowed". The editor button inserts
        ' "editor" after the exe path.
        commandline = ut3 & " " & modoptions & " " & useroptions & ut3options

        'launch
        Shell(commandline, vbNormalFocus)

    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        Launch(Nothing, lblPlayOptions.Text, txtPlayExtraOptions.Text)
    End Sub

    Private Sub btnEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor.Click
        Launch("editor", lblEditorOptions.Text, txtEditorExtraOptions.Text)
    End Sub

    Private Sub btnUT3Path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUT3Path.Click
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog()
        Dim res As DialogResult
        fbd.ShowNewFolderButton = False
        ' Starts the picker at the current text, unlike SetInstallDirectory, which guesses a start
        ' folder.
        fbd.SelectedPath = txtUT3Path.Text
        res = fbd.ShowDialog()
        If res = DialogResult.OK Then
            txtUT3Path.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub btnUT3Home_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUT3Home.Click
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog()
        Dim res As DialogResult
        fbd.ShowNewFolderButton = False
        fbd.SelectedPath = txtUT3Home.Text
        res = fbd.ShowDialog()
        If res = DialogResult.OK Then
            ' A new home folder means a different set of mods, so the list is rebuilt at once.
            txtUT3Home.Text = fbd.SelectedPath
            RefreshModList()
        End If
    End Sub

    ''' <summary>
    ''' Saves settings as six lines in a fixed order that Form1_Load reads back line by line. The
    ''' order must stay in step.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim configpath As String

        ' Relative file name, so it lands in the process's current working directory.
        Using sw As IO.StreamWriter = New IO.StreamWriter("UT3ModLauncherConfig.ini")
            sw.WriteLine(txtUT3Path.Text)
            sw.WriteLine(txtUT3Home.Text)
            If lstMods.SelectedItems.Count > 0 Then
                ' Saves the selected mod's metadata folder so the same row can be selected again
                ' on the next start.
                configpath = GetModConfigPath(lstMods.SelectedItems(0))
            Else
                configpath = ""
            End If
            sw.WriteLine(configpath)
            If chkWindowed.Checked Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If (chkLogged.Checked) Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            If (chkUnpublished.Checked) Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Rebuilds lstMods from every UT3MLConfig.ini under the home folder. Each file's lines are
    ''' name, developer, version, date, website.
    ''' </summary>
    Private Sub RefreshModList()
        Dim DirPath As String
        Dim ModDir As String
        Dim ModName As String
        Dim ModDev As String
        Dim ModVer As String
        Dim ModDate As String
        Dim index As Integer
        Dim ModSite As String

        lstMods.Items.Clear()
        ' An empty box counts as unset, because of VB's Nothing comparison. The user is asked for
        ' the folder before scanning.
        If txtUT3Home.Text = Nothing Then
            MsgBox("The UT3 Home directory has not been set, please set the path to your UT3 home directory.")
            SetHomeDirectory()
        End If
        If IO.Directory.Exists(txtUT3Home.Text) = False Then
            Exit Sub
        End If

        For Each DirPath In My.Computer.FileSystem.GetFiles(txtUT3Home.Text, FileIO.SearchOption.SearchAllSubDirectories, "UT3MLConfig.ini")

            'retrieve contents
            Using sr As IO.StreamReader = New IO.StreamReader(DirPath)
                ModName = sr.ReadLine()
                ModDev = sr.ReadLine()
                ModVer = sr.ReadLine()
                ModDate = sr.ReadLine()
                ModSite = sr.ReadLine()
                sr.Close()
            End Using

            'put contents into list
            ModDir = DirPath
            ' Name, developer and version must be non-empty. A missing or blank line is read as
            ' Nothing or "" and both fail, so the file is reported instead of listed.
            If ModName <> Nothing And ModDev <> Nothing And ModVer <> Nothing Then
                ' Strips the 16 characters of "\UT3MLConfig.ini", leaving the metadata folder that
                ' ModSelected and btnRemove use.
                ModDir = ModDir.Remove(ModDir.Length - 16)
                lstMods.Items.Add(ModName)
                index = lstMods.Items.Count - 1
                ' Added sub-items follow the layout the Get* helpers index into.
                lstMods.Items(index).SubItems.Add(ModDev)
                lstMods.Items(index).SubItems.Add(ModVer)
                lstMods.Items(index).SubItems.Add(ModDir)
                lstMods.Items(index).SubItems.Add(ModDate)
                lstMods.Items(index).SubItems.Add(ModSite)
            Else
                MsgBox("Invalid file format for " & ModDir)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The play, editor, edit and remove buttons start disabled. Only ModSelected enables them once
    ''' a row is selected.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim item As String
        Dim configpath As String

        configpath = ""

        'description tab
        btnPlay.Enabled = False
        btnEditor.Enabled = False
        btnEditDetails.Enabled = False
        btnRemove.Enabled = False
        txtDescription.Text = "Select a mod from the list to run."

        ' Lines are read in the order FormClosing writes them. A missing line reads as Nothing,
        ' which is not "True", so that check box stays unchecked.
        If IO.File.Exists("UT3ModLauncherConfig.ini") Then
            Using sr As IO.StreamReader = New IO.StreamReader("UT3ModLauncherConfig.ini")
                txtUT3Path.Text = sr.ReadLine()
                txtUT3Home.Text = sr.ReadLine()
                configpath = sr.ReadLine()
                item = sr.ReadLine()
                If item = "True" Then
                    chkWindowed.Checked = True
                End If
                item = sr.ReadLine()
                If item = "True" Then
                    chkLogged.Checked = True
                End If
                item = sr.ReadLine()
                If item = "True" Then
                    chkUnpublished.Checked = True
                End If

                sr.Close()
            End Using

            ' The list must be rebuilt before the saved folder can be matched against rows.
            RefreshModList()
            If configpath <> Nothing Then
                For index As Integer = 0 To lstMods.Items.Count - 1
                    item = GetModConfigPath(lstMods.Items(index))
                    If configpath = item Then
                        ' Setting Selected raises SelectedIndexChanged, which runs ModSelected and
                        ' fills the details panel.
                        lstMods.Items(index).Selected = True
                    End If
                Next
            End If

        Else
            ' With no settings file, both folders are requested. SetHomeDirectory then scans if
            ' the home folder exists.
            MsgBox("Welcome to the UT3 Mod Launcher, please set the paths for UT3.")
            SetInstallDirectory()
            SetHomeDirectory()
        End If

    End Sub

    Private Sub btnRefreshMods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshMods.Click
        RefreshModList()
    End Sub

    ''' <summary>
    ''' Syncs the details panel and buttons with the current selection. Only the first selected row
    ''' is used.
    ''' </summary>
    Private Sub ModSelected()
        Dim item As ListViewItem
        Dim selected As Boolean
        Dim configpath As String
        Dim descriptionpath As String
        Dim launchingpath As String
        Dim splashpath As String
        Dim site As String

        ' Nothing selected resets every field and disables all four buttons.
        If lstMods.SelectedItems.Count = 0 Then
            txtDescription.Text = "Select a mod from the list to run."
            lblPlayOptions.Text = ""
            lblEditorOptions.Text = ""
            txtWebsite.Text = ""
            lblConfigPath.Text = ""
            ClearSpashImage()
            btnPlay.Enabled = False
            btnEditor.Enabled = False
            btnEditDetails.Enabled = False
            btnRemove.Enabled = False
            Exit Sub
        End If

        selected = True 'set true if we want to try to enable everything

        item = lstMods.SelectedItems(0)
        configpath = GetModConfigPath(item)
        lblConfigPath.Text = configpath
        ' Without a metadata folder nothing further can be loaded, so the panel keeps its current
        ' state.
        If configpath = Nothing Then
            Exit Sub
        End If

        site = GetModWebsite(item)
        ' Empty text is allowed.
        txtWebsite.Text = site 'always set to allow removal or correction

        'description
        descriptionpath = configpath & "\UT3MLDescription.txt"
        If IO.File.Exists(descriptionpath) = True Then
            Using sr As IO.StreamReader = New IO.StreamReader(descriptionpath)
                txtDescription.Text = sr.ReadToEnd()
            End Using
        Else
            txtDescription.Text = "<Failed to find a description>"
        End If

        'launching options
        launchingpath = configpath & "\UT3MLLaunching.txt"
        If IO.File.Exists(launchingpath) = True Then
            Using sr As IO.StreamReader = New IO.StreamReader(launchingpath)
                lblPlayOptions.Text = sr.ReadLine
                lblEditorOptions.Text = sr.ReadLine
            End Using
        Else
            lblPlayOptions.Text = ""
            lblEditorOptions.Text = ""
            MsgBox("Failed to find launching options for the mod, unable to launch")
            ' Without launch options, play and editor stay disabled. Edit and remove are still
            ' enabled below, so the mod can be repaired or removed.
            selected = False
        End If

        'splash
        splashpath = configpath & "\UT3MLSplash.bmp"
        If IO.File.Exists(splashpath) = True Then
            ClearSpashImage() 'just in case it was loaded
            ' Loading from the file's bytes means the picture holds no open handle on the bmp
            ' file.
            picSplash.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(splashpath)))
        Else
            ClearSpashImage()
        End If
        If selected Then
            btnPlay.Enabled = True
            btnEditor.Enabled = True
        Else
            btnPlay.Enabled = False
            btnEditor.Enabled = False
        End If
        btnEditDetails.Enabled = True
        btnRemove.Enabled = True
    End Sub

    Private Sub lstMods_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMods.SelectedIndexChanged
        ModSelected()
    End Sub

    ''' <summary>
    ''' Accepts only an absolute http or https address.
    ''' </summary>
    Private Sub btnLaunchWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaunchWebsite.Click
        Dim site As String

        site = txtWebsite.Text
        If site <> Nothing Then
            Dim siteUri As Uri = Nothing
            If Not Uri.TryCreate(site.Trim(), UriKind.Absolute, siteUri) OrElse (siteUri.Scheme <> Uri.UriSchemeHttp AndAlso siteUri.Scheme <> Uri.UriSchemeHttps) Then
                If Not Uri.TryCreate("http://" & site.Trim(), UriKind.Absolute, siteUri) OrElse (siteUri.Scheme <> Uri.UriSchemeHttp AndAlso siteUri.Scheme <> Uri.UriSchemeHttps) Then
                    Exit Sub
                End If
            End If
            ' The normalized absolute URI is quoted and handed to explorer to open.
            Shell("explorer """ & siteUri.AbsoluteUri & """", vbMinimizedFocus)
        End If

    End Sub

    ''' <summary>
    ''' Creates the ModLauncher metadata folder for a mod root. rootdir must end with a backslash,
    ''' because the file names are appended directly.
    ''' </summary>
    Private Sub AutoGenModFiles(ByVal rootdir As String)
        Dim configfile As String
        Dim modname As String
        Dim modnotesfile As String
        Dim launchfile As String
        Dim splashfile As String
        Dim configfilepath As String
        Dim launchingstring As String

        configfile = rootdir & "ModLauncher\UT3MLConfig.ini"
        ' Existing metadata is left untouched, so edited details are never overwritten by a later
        ' auto-generation.
        If IO.File.Exists(configfile) Then
            Exit Sub
        End If

        modname = "UNKNOWN NAME"

        'figure out a good name
        configfilepath = rootdir & "Config\DefaultEngine.ini"
        Using sr As IO.StreamReader = New IO.StreamReader(configfilepath)
            Dim item As String

            item = sr.ReadLine()
            ' Reads until a line starts with "GameName=" or the file ends. If no such line exists,
            ' the name stays "UNKNOWN NAME".
            While Not sr.EndOfStream AndAlso Not item.StartsWith("GameName=")
                item = sr.ReadLine()
            End While

            If item IsNot Nothing AndAlso item.StartsWith("GameName=") Then
                ' Skips the 9 characters of "GameName=", leaving its value.
                modname = item.Substring(9)
            End If

            sr.Close()
        End Using

        'figure out launching options
        Dim homelen As Integer
        ' Makes the mod path relative to the home folder. With home "D:\UT3" and rootdir
        ' "D:\UT3\Mods\Foo\", the tail "\Mods\Foo\" loses its trailing backslash and becomes
        ' "-mod=..\Mods\Foo".
        homelen = txtUT3Home.Text.Length
        launchingstring = rootdir.Substring(homelen)
        launchingstring = launchingstring.Remove(launchingstring.Length - 1)
        launchingstring = "-mod=.." & launchingstring

        'create ModLauncher folder if it doesn't exist
        IO.Directory.CreateDirectory(rootdir & "ModLauncher")

        'write config
        Using sw As IO.StreamWriter = New IO.StreamWriter(configfile)
            ' Placeholder values keep the first three lines non-empty, so RefreshModList accepts
            ' the file.
            sw.WriteLine(modname)
            sw.WriteLine(modname & " Dev Team")
            sw.WriteLine("0.0")
            sw.WriteLine("00-00-00")
            sw.WriteLine("")
        End Using

        'write launching file
        launchfile = rootdir & "ModLauncher\UT3MLLaunching.txt"
        Using sw As IO.StreamWriter = New IO.StreamWriter(launchfile)
            ' The same -mod option serves as both the play and the editor options.
            sw.WriteLine(launchingstring)
            sw.WriteLine(launchingstring)
        End Using

        'write description
        modnotesfile = rootdir & "ModLauncher\UT3MLDescription.txt"
        Using sw As IO.StreamWriter = New IO.StreamWriter(modnotesfile)
            sw.WriteLine("This was auto generated, therefore some information can't be gotten.")
        End Using

        'copy splash
        splashfile = rootdir & "Splash\Splash.bmp"
        ' Splash\Splash.bmp is preferred, then Splash.bmp in the mod root. An existing copy is
        ' overwritten, and with neither file there is no splash.
        If IO.File.Exists(splashfile) Then
            Dim Splash As String = rootdir & "ModLauncher\UT3MLSplash.bmp"
            IO.File.Copy(splashfile, Splash, True)
        Else
            splashfile = rootdir & "Splash.bmp"
            If IO.File.Exists(splashfile) Then
                Dim Splash As String = rootdir & "ModLauncher\UT3MLSplash.bmp"
                IO.File.Copy(splashfile, Splash, True)
            End If
        End If

    End Sub

    Private Sub btnAutoGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoGen.Click
        If txtUT3Home.Text = Nothing Then
            MsgBox("The UT3 Home directory has not been set, please set the path to your UT3 home directory.")
            SetHomeDirectory()
        End If
        If IO.Directory.Exists(txtUT3Home.Text) = False Then
            Exit Sub
        End If

        ' For a file at "<root>\Config\DefaultEngine.ini", removing its last 24 characters leaves
        ' "<root>\" with the trailing backslash AutoGenModFiles expects.
        For Each File As String In IO.Directory.GetFiles(txtUT3Home.Text, "DefaultEngine.ini", IO.SearchOption.AllDirectories)

            'Path is obtained from GetFiles, so automatically correct
            'change path to the mod folder
            Dim Path As String = File.Remove(File.Length - 24)

            'process file
            AutoGenModFiles(Path)

        Next

        ' The list is rebuilt so that newly generated metadata appears.
        RefreshModList()

    End Sub

    Private Sub btnEditDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDetails.Click
        If lblConfigPath.Text = Nothing Then
            Exit Sub
        End If

        Dim index As Integer
        Dim ed As EditDetails

        ' The row index is kept, so the same position can be reselected after the list is rebuilt
        ' from disk.
        index = lstMods.SelectedItems(0).Index

        ed = New EditDetails
        ed.SetupFor(lblConfigPath.Text)


        If ed.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshModList()
            ' This assumes the rescan returns rows in the same order as before the edit.
            lstMods.Items(index).Selected = True
            ModSelected()
        End If

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim config As String
        Dim modname As String
        Dim res As MsgBoxResult

        ' lblConfigPath holds the selected mod's metadata folder, which ModSelected sets.
        config = lblConfigPath.Text
        If config = Nothing Then
            Exit Sub
        End If

        modname = GetModName(lstMods.SelectedItems(0))

        res = MsgBox("Are you sure you wish to remove the mod, " & modname & ", from the list.  Note that this does not uninstall it.", vbYesNo, "Remove " & modname)
        If res = MsgBoxResult.Yes Then
            ClearSpashImage() 'just in case it is being used
            ' Deletes only the metadata folder and its files, which drops the mod from the next
            ' scan. The mod's own files stay in place.
            IO.Directory.Delete(config, True)
            RefreshModList()
            ' After the rebuild nothing is selected, so ModSelected resets the panel and disables
            ' the buttons.
            ModSelected()
        End If

    End Sub
End Class
