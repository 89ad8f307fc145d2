''' <summary>
''' Drives the launcher's Play, Editor and website buttons and checks what they started through
''' stubs.log in the current folder. Each test instance gets a fresh current folder, and the
''' constructor puts the stubs folder first on PATH so that programs started by name are found there
''' first. ShowLauncher writes the mod and the settings before the form is created. Started polls
''' the log because the started processes write it in their own time.
''' </summary>
Public Class LaunchTests
    Private ReadOnly folder As String = NewCurrentFolder()
    Private ReadOnly home As String = Path.Combine(folder, "home")
    Private Shared ReadOnly stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    Public Sub New()
        ' The check stops PATH from gaining one more entry for each test instance, since the
        ' process environment lasts across tests.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(stubs) Then
            Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End If
    End Sub

    ' Shows the launcher with the UT3 Path at the game's stand-in and the mod "Alpha", with the given website, selected.
    Private Function ShowLauncher(website As String, Optional ut3 As String = Nothing) As Form1
        Dim saved As String = WriteMod(home, "Alpha", "Alpha" & vbLf & "Dev A" & vbLf & "1.0" & vbLf & "01-01-26" & vbLf & website)
        ' The ut3 argument replaces the first settings line, so a test can point it at a folder
        ' where the launcher cannot find the game.
        WriteSettings(If(ut3, Path.Combine(stubs, "ut3")), home, saved, "False", "False", "False")
        Dim launcher As New Form1
        launcher.Show()
        Return launcher
    End Function

    ' The lines that the stand-ins wrote, once the expected number of them is there or five seconds have passed.
    Private Shared Function Started(expected As Integer) As String()
        Dim lines As String() = {}
        For wait As Integer = 1 To 50
            If File.Exists("stubs.log") Then lines = File.ReadAllLines("stubs.log")
            If lines.Length >= expected Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return lines
    End Function

    <Fact>
    Public Sub PlayStartsGameWithModAndChosenOptions()
        Using launcher As Form1 = ShowLauncher("")
            launcher.tbcList.SelectedTab = launcher.tbpOptions
            launcher.chkWindowed.Checked = True
            launcher.chkLogged.Checked = True
            launcher.chkUnpublished.Checked = True
            launcher.txtPlayExtraOptions.Text = "-nosound"
            launcher.btnPlay.PerformClick()
        End Using
        ' Without this wait, Started(1) could return as soon as one line exists and miss a second
        ' line written later.
        Threading.Thread.Sleep(500)
        Assert.Equal({"UT3.exe -mod=..\m -nosound -windowed -log -useunpublished"}, Started(1))
    End Sub

    <Fact>
    Public Sub EditorStartsGameEditorWithModOptions()
        Using launcher As Form1 = ShowLauncher("")
            launcher.txtEditorExtraOptions.Text = "-silent"
            launcher.btnEditor.PerformClick()
        End Using
        Assert.Equal({"UT3.exe editor -mod=..\e -silent"}, Started(1))
    End Sub

    <Fact>
    Public Sub MissingGameAsksForFolderAndStartsNothing()
        ' OK dismisses the missing-game message, and folder is then chosen in the folder dialog
        ' that follows.
        Using answers As New Answerer("OK", folder), launcher As Form1 = ShowLauncher("", folder)
            launcher.btnPlay.PerformClick()
            Assert.StartsWith("Cannot find UT3.exe", answers.Messages.Single())
            Assert.Equal(folder, launcher.txtUT3Path.Text)
        End Using
        Threading.Thread.Sleep(500)
        Assert.False(File.Exists("stubs.log"))
    End Sub

    <Fact>
    Public Sub GoOpensWebsiteAddress()
        Using launcher As Form1 = ShowLauncher("example.org/x")
            launcher.btnLaunchWebsite.PerformClick()
            Assert.Equal({"explorer http://example.org/x"}, Started(1))
            launcher.txtWebsite.Text = "https://example.org/y?a=1"
            launcher.btnLaunchWebsite.PerformClick()
            Assert.Equal("explorer https://example.org/y?a=1", Started(2).Last())
            launcher.txtWebsite.Text = ""
            launcher.btnLaunchWebsite.PerformClick()
        End Using
        ' The empty address must start nothing, so after the wait the log must still hold just the
        ' two earlier lines.
        Threading.Thread.Sleep(500)
        Assert.Equal(2, Started(2).Length)
    End Sub
End Class
