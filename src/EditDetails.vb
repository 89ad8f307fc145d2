' A dialog for editing a folder's metadata, which is kept in three text files and a splash bitmap
' inside that folder. SetupFor must be called first: it stores the folder in configpath and fills
' the boxes from whichever files exist. OK calls SaveDetails, which rewrites all three files and
' copies in a newly chosen bitmap, then closes the dialog. Cancel closes it without writing
' anything.
Imports System.IO

Public Class EditDetails
    Private configpath As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        SaveDetails()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Sub SetupFor(ByVal configpathx As String)
        configpath = configpathx
        ' With no folder path, nothing is loaded, and SaveDetails later writes nothing either.
        If configpath = Nothing Then Exit Sub

        Dim configfile As String
        Dim descriptionfile As String
        Dim launchfile As String
        Dim splashfile As String

        configfile = configpath + "\UT3MLConfig.ini"
        If File.Exists(configfile) Then
            Using sr As StreamReader = New StreamReader(configfile)
                ' Lines are read in a fixed order that must match the WriteLine order in
                ' SaveDetails. ReadLine returns Nothing past the end of the file, so a shorter
                ' file leaves the later boxes blank.
                txtName.Text = sr.ReadLine()
                txtDeveloper.Text = sr.ReadLine()
                txtVersion.Text = sr.ReadLine()
                txtDate.Text = sr.ReadLine()
                txtWebsite.Text = sr.ReadLine()
                sr.Close()
            End Using
        End If

        descriptionfile = configpath + "\UT3MLDescription.txt"
        If File.Exists(descriptionfile) Then
            Using sr As StreamReader = New StreamReader(descriptionfile)
                txtDescription.Text = sr.ReadToEnd()
            End Using
        End If

        launchfile = configpath + "\UT3MLLaunching.txt"
        If File.Exists(launchfile) Then
            Using sr As StreamReader = New StreamReader(launchfile)
                txtPlay.Text = sr.ReadLine()
                txtEditor.Text = sr.ReadLine()
            End Using
        End If
        splashfile = configpath + "\UT3MLSplash.bmp"
        ' The box always starts with the destination path, even if no bitmap exists there.
        ' SaveDetails compares against this path to tell whether the user picked a new image.
        txtSplash.Text = splashfile

    End Sub
    Private Sub SaveDetails()
        If configpath = Nothing Then Exit Sub

        Dim configfile As String
        Dim descriptionfile As String
        Dim launchfile As String
        Dim splashdest As String
        'config
        configfile = configpath + "\UT3MLConfig.ini"

        ' StreamWriter replaces the whole file, so fields left blank are saved as empty lines.
        Using sw As StreamWriter = New StreamWriter(configfile)
            sw.WriteLine(txtName.Text)
            sw.WriteLine(txtDeveloper.Text)
            sw.WriteLine(txtVersion.Text)
            sw.WriteLine(txtDate.Text)
            sw.WriteLine(txtWebsite.Text)
            sw.Close()
        End Using


        'description
        descriptionfile = configpath + "\UT3MLDescription.txt"

        Using sw As StreamWriter = New StreamWriter(descriptionfile)
            ' Write, not WriteLine, so the text reads back unchanged through ReadToEnd.
            sw.Write(txtDescription.Text)
        End Using

        'launch
        launchfile = configpath + "\UT3MLLaunching.txt"

        Using sw As StreamWriter = New StreamWriter(launchfile)
            sw.WriteLine(txtPlay.Text)
            sw.WriteLine(txtEditor.Text)
        End Using

        'splash
        splashdest = configpath + "\UT3MLSplash.bmp"
        ' This runs after all three files are written, so leaving here only skips the copy.
        If splashdest = txtSplash.Text Then Exit Sub
        ' The extension test ignores case, so "pic.BMP" passes.
        If txtSplash.Text.EndsWith(".bmp", StringComparison.OrdinalIgnoreCase) Then
            File.Copy(txtSplash.Text, splashdest, True)
        Else
            MsgBox("Splash image is not a .bmp, it will not be copied over")
        End If
    End Sub

    Private Sub btnSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplash.Click
        Dim dlgOpen As New OpenFileDialog()
        Dim initpath As String = txtSplash.Text
        ' Cuts off the file name to get its folder: "C:\a\b.bmp" becomes "C:\a". Text with no
        ' backslash is used as it is.
        If initpath.LastIndexOf("\") >= 0 Then initpath = initpath.Remove(initpath.LastIndexOf("\"))
        dlgOpen.InitialDirectory = initpath
        dlgOpen.Filter = "Bitmap files (*.bmp)|*.bmp"
        dlgOpen.FilterIndex = 2
        dlgOpen.RestoreDirectory = True
        If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtSplash.Text = dlgOpen.FileName
        End If


    End Sub
End Class
