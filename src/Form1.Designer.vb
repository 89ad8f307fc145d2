<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnPlay = New System.Windows.Forms.Button
        Me.btnEditor = New System.Windows.Forms.Button
        Me.tbcList = New System.Windows.Forms.TabControl
        Me.tbpMods = New System.Windows.Forms.TabPage
        Me.lstMods = New System.Windows.Forms.ListView
        Me.Title = New System.Windows.Forms.ColumnHeader
        Me.Developer = New System.Windows.Forms.ColumnHeader
        Me.Version = New System.Windows.Forms.ColumnHeader
        Me.btnRefreshMods = New System.Windows.Forms.Button
        Me.tbpUT3 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnUT3Home = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUT3Home = New System.Windows.Forms.TextBox
        Me.btnUT3Path = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUT3Path = New System.Windows.Forms.TextBox
        Me.tbpOptions = New System.Windows.Forms.TabPage
        Me.chkUnpublished = New System.Windows.Forms.CheckBox
        Me.chkLogged = New System.Windows.Forms.CheckBox
        Me.chkWindowed = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtEditorExtraOptions = New System.Windows.Forms.TextBox
        Me.txtPlayExtraOptions = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblPlayOptions = New System.Windows.Forms.Label
        Me.lblEditorOptions = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnLaunchWebsite = New System.Windows.Forms.Button
        Me.picSplash = New System.Windows.Forms.PictureBox
        Me.btnAutoGen = New System.Windows.Forms.Button
        Me.btnEditDetails = New System.Windows.Forms.Button
        Me.lblConfigPath = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.tbcList.SuspendLayout()
        Me.tbpMods.SuspendLayout()
        Me.tbpUT3.SuspendLayout()
        Me.tbpOptions.SuspendLayout()
        CType(Me.picSplash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPlay
        '
        Me.btnPlay.Location = New System.Drawing.Point(11, 373)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(250, 30)
        Me.btnPlay.TabIndex = 3
        Me.btnPlay.Text = "PLAY"
        Me.btnPlay.UseVisualStyleBackColor = True
        '
        'btnEditor
        '
        Me.btnEditor.Location = New System.Drawing.Point(273, 373)
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Size = New System.Drawing.Size(250, 30)
        Me.btnEditor.TabIndex = 5
        Me.btnEditor.Text = "EDITOR"
        Me.btnEditor.UseVisualStyleBackColor = True
        '
        'tbcList
        '
        Me.tbcList.Controls.Add(Me.tbpMods)
        Me.tbcList.Controls.Add(Me.tbpUT3)
        Me.tbcList.Controls.Add(Me.tbpOptions)
        Me.tbcList.Location = New System.Drawing.Point(12, 409)
        Me.tbcList.Name = "tbcList"
        Me.tbcList.SelectedIndex = 0
        Me.tbcList.Size = New System.Drawing.Size(511, 187)
        Me.tbcList.TabIndex = 6
        '
        'tbpMods
        '
        Me.tbpMods.Controls.Add(Me.btnRemove)
        Me.tbpMods.Controls.Add(Me.btnEditDetails)
        Me.tbpMods.Controls.Add(Me.btnAutoGen)
        Me.tbpMods.Controls.Add(Me.lstMods)
        Me.tbpMods.Controls.Add(Me.btnRefreshMods)
        Me.tbpMods.Location = New System.Drawing.Point(4, 22)
        Me.tbpMods.Name = "tbpMods"
        Me.tbpMods.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpMods.Size = New System.Drawing.Size(503, 161)
        Me.tbpMods.TabIndex = 0
        Me.tbpMods.Text = "Mods"
        Me.tbpMods.UseVisualStyleBackColor = True
        '
        'lstMods
        '
        Me.lstMods.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Title, Me.Developer, Me.Version})
        Me.lstMods.FullRowSelect = True
        Me.lstMods.HideSelection = False
        Me.lstMods.LabelWrap = False
        Me.lstMods.Location = New System.Drawing.Point(6, 6)
        Me.lstMods.MultiSelect = False
        Me.lstMods.Name = "lstMods"
        Me.lstMods.Size = New System.Drawing.Size(491, 126)
        Me.lstMods.TabIndex = 2
        Me.lstMods.UseCompatibleStateImageBehavior = False
        Me.lstMods.View = System.Windows.Forms.View.Details
        '
        'Title
        '
        Me.Title.Text = "Title"
        Me.Title.Width = 214
        '
        'Developer
        '
        Me.Developer.Text = "Developer"
        Me.Developer.Width = 170
        '
        'Version
        '
        Me.Version.Text = "Version"
        Me.Version.Width = 83
        '
        'btnRefreshMods
        '
        Me.btnRefreshMods.Location = New System.Drawing.Point(402, 136)
        Me.btnRefreshMods.Name = "btnRefreshMods"
        Me.btnRefreshMods.Size = New System.Drawing.Size(95, 22)
        Me.btnRefreshMods.TabIndex = 1
        Me.btnRefreshMods.Text = "Refresh"
        Me.btnRefreshMods.UseVisualStyleBackColor = True
        '
        'tbpUT3
        '
        Me.tbpUT3.Controls.Add(Me.Label6)
        Me.tbpUT3.Controls.Add(Me.Label5)
        Me.tbpUT3.Controls.Add(Me.Label4)
        Me.tbpUT3.Controls.Add(Me.Label3)
        Me.tbpUT3.Controls.Add(Me.btnUT3Home)
        Me.tbpUT3.Controls.Add(Me.Label2)
        Me.tbpUT3.Controls.Add(Me.txtUT3Home)
        Me.tbpUT3.Controls.Add(Me.btnUT3Path)
        Me.tbpUT3.Controls.Add(Me.Label1)
        Me.tbpUT3.Controls.Add(Me.txtUT3Path)
        Me.tbpUT3.Location = New System.Drawing.Point(4, 22)
        Me.tbpUT3.Name = "tbpUT3"
        Me.tbpUT3.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpUT3.Size = New System.Drawing.Size(503, 161)
        Me.tbpUT3.TabIndex = 1
        Me.tbpUT3.Text = "UT3"
        Me.tbpUT3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(65, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "This is where you installed UT3."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(65, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(287, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "This is where you place the mod folders, where UTGame is."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(65, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(332, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "i.e. C:\Users\MyName\Documents\My Games\Unreal Tournament 3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(207, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "i.e. C:\Program Files\Unreal Tournament 3"
        '
        'btnUT3Home
        '
        Me.btnUT3Home.Location = New System.Drawing.Point(469, 69)
        Me.btnUT3Home.Name = "btnUT3Home"
        Me.btnUT3Home.Size = New System.Drawing.Size(28, 20)
        Me.btnUT3Home.TabIndex = 15
        Me.btnUT3Home.Text = "..."
        Me.btnUT3Home.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "UT3 Home:"
        '
        'txtUT3Home
        '
        Me.txtUT3Home.Location = New System.Drawing.Point(67, 70)
        Me.txtUT3Home.Name = "txtUT3Home"
        Me.txtUT3Home.Size = New System.Drawing.Size(396, 20)
        Me.txtUT3Home.TabIndex = 13
        '
        'btnUT3Path
        '
        Me.btnUT3Path.Location = New System.Drawing.Point(469, 6)
        Me.btnUT3Path.Name = "btnUT3Path"
        Me.btnUT3Path.Size = New System.Drawing.Size(28, 20)
        Me.btnUT3Path.TabIndex = 12
        Me.btnUT3Path.Text = "..."
        Me.btnUT3Path.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "UT3 Path:"
        '
        'txtUT3Path
        '
        Me.txtUT3Path.Location = New System.Drawing.Point(68, 7)
        Me.txtUT3Path.Name = "txtUT3Path"
        Me.txtUT3Path.Size = New System.Drawing.Size(395, 20)
        Me.txtUT3Path.TabIndex = 10
        '
        'tbpOptions
        '
        Me.tbpOptions.Controls.Add(Me.chkUnpublished)
        Me.tbpOptions.Controls.Add(Me.chkLogged)
        Me.tbpOptions.Controls.Add(Me.chkWindowed)
        Me.tbpOptions.Controls.Add(Me.Label8)
        Me.tbpOptions.Controls.Add(Me.Label7)
        Me.tbpOptions.Controls.Add(Me.txtEditorExtraOptions)
        Me.tbpOptions.Controls.Add(Me.txtPlayExtraOptions)
        Me.tbpOptions.Location = New System.Drawing.Point(4, 22)
        Me.tbpOptions.Name = "tbpOptions"
        Me.tbpOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpOptions.Size = New System.Drawing.Size(503, 161)
        Me.tbpOptions.TabIndex = 2
        Me.tbpOptions.Text = "Options"
        Me.tbpOptions.UseVisualStyleBackColor = True
        '
        'chkUnpublished
        '
        Me.chkUnpublished.AutoSize = True
        Me.chkUnpublished.Location = New System.Drawing.Point(200, 13)
        Me.chkUnpublished.Name = "chkUnpublished"
        Me.chkUnpublished.Size = New System.Drawing.Size(85, 17)
        Me.chkUnpublished.TabIndex = 6
        Me.chkUnpublished.Text = "Unpublished"
        Me.chkUnpublished.UseVisualStyleBackColor = True
        '
        'chkLogged
        '
        Me.chkLogged.AutoSize = True
        Me.chkLogged.Location = New System.Drawing.Point(113, 12)
        Me.chkLogged.Name = "chkLogged"
        Me.chkLogged.Size = New System.Drawing.Size(62, 17)
        Me.chkLogged.TabIndex = 5
        Me.chkLogged.Text = "Logged"
        Me.chkLogged.UseVisualStyleBackColor = True
        '
        'chkWindowed
        '
        Me.chkWindowed.AutoSize = True
        Me.chkWindowed.Location = New System.Drawing.Point(12, 13)
        Me.chkWindowed.Name = "chkWindowed"
        Me.chkWindowed.Size = New System.Drawing.Size(77, 17)
        Me.chkWindowed.TabIndex = 4
        Me.chkWindowed.Text = "Windowed"
        Me.chkWindowed.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Editor:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Play:"
        '
        'txtEditorExtraOptions
        '
        Me.txtEditorExtraOptions.Location = New System.Drawing.Point(6, 115)
        Me.txtEditorExtraOptions.Multiline = True
        Me.txtEditorExtraOptions.Name = "txtEditorExtraOptions"
        Me.txtEditorExtraOptions.Size = New System.Drawing.Size(491, 40)
        Me.txtEditorExtraOptions.TabIndex = 1
        '
        'txtPlayExtraOptions
        '
        Me.txtPlayExtraOptions.Location = New System.Drawing.Point(6, 56)
        Me.txtPlayExtraOptions.Multiline = True
        Me.txtPlayExtraOptions.Name = "txtPlayExtraOptions"
        Me.txtPlayExtraOptions.Size = New System.Drawing.Size(491, 40)
        Me.txtPlayExtraOptions.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Location = New System.Drawing.Point(11, 295)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(512, 73)
        Me.txtDescription.TabIndex = 10
        '
        'lblPlayOptions
        '
        Me.lblPlayOptions.AutoSize = True
        Me.lblPlayOptions.Location = New System.Drawing.Point(19, 27)
        Me.lblPlayOptions.Name = "lblPlayOptions"
        Me.lblPlayOptions.Size = New System.Drawing.Size(39, 13)
        Me.lblPlayOptions.TabIndex = 11
        Me.lblPlayOptions.Text = "Label7"
        Me.lblPlayOptions.Visible = False
        '
        'lblEditorOptions
        '
        Me.lblEditorOptions.AutoSize = True
        Me.lblEditorOptions.Location = New System.Drawing.Point(19, 40)
        Me.lblEditorOptions.Name = "lblEditorOptions"
        Me.lblEditorOptions.Size = New System.Drawing.Size(39, 13)
        Me.lblEditorOptions.TabIndex = 12
        Me.lblEditorOptions.Text = "Label7"
        Me.lblEditorOptions.Visible = False
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(63, 272)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(416, 20)
        Me.txtWebsite.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 275)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Website:"
        '
        'btnLaunchWebsite
        '
        Me.btnLaunchWebsite.Location = New System.Drawing.Point(485, 270)
        Me.btnLaunchWebsite.Name = "btnLaunchWebsite"
        Me.btnLaunchWebsite.Size = New System.Drawing.Size(38, 23)
        Me.btnLaunchWebsite.TabIndex = 15
        Me.btnLaunchWebsite.Text = "Go"
        Me.btnLaunchWebsite.UseVisualStyleBackColor = True
        '
        'picSplash
        '
        Me.picSplash.BackColor = System.Drawing.SystemColors.Window
        Me.picSplash.BackgroundImage = CType(resources.GetObject("picSplash.BackgroundImage"), System.Drawing.Image)
        Me.picSplash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSplash.Location = New System.Drawing.Point(11, 12)
        Me.picSplash.Name = "picSplash"
        Me.picSplash.Size = New System.Drawing.Size(512, 256)
        Me.picSplash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSplash.TabIndex = 4
        Me.picSplash.TabStop = False
        '
        'btnAutoGen
        '
        Me.btnAutoGen.Location = New System.Drawing.Point(301, 136)
        Me.btnAutoGen.Name = "btnAutoGen"
        Me.btnAutoGen.Size = New System.Drawing.Size(95, 22)
        Me.btnAutoGen.TabIndex = 3
        Me.btnAutoGen.Text = "Auto-Gen"
        Me.btnAutoGen.UseVisualStyleBackColor = True
        '
        'btnEditDetails
        '
        Me.btnEditDetails.Location = New System.Drawing.Point(6, 136)
        Me.btnEditDetails.Name = "btnEditDetails"
        Me.btnEditDetails.Size = New System.Drawing.Size(95, 22)
        Me.btnEditDetails.TabIndex = 4
        Me.btnEditDetails.Text = "Edit Details"
        Me.btnEditDetails.UseVisualStyleBackColor = True
        '
        'lblConfigPath
        '
        Me.lblConfigPath.AutoSize = True
        Me.lblConfigPath.Location = New System.Drawing.Point(19, 53)
        Me.lblConfigPath.Name = "lblConfigPath"
        Me.lblConfigPath.Size = New System.Drawing.Size(0, 13)
        Me.lblConfigPath.TabIndex = 16
        Me.lblConfigPath.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(107, 136)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(95, 22)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 605)
        Me.Controls.Add(Me.lblConfigPath)
        Me.Controls.Add(Me.btnLaunchWebsite)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.lblEditorOptions)
        Me.Controls.Add(Me.lblPlayOptions)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.tbcList)
        Me.Controls.Add(Me.btnEditor)
        Me.Controls.Add(Me.picSplash)
        Me.Controls.Add(Me.btnPlay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "UT3 Mod Launcher"
        Me.tbcList.ResumeLayout(False)
        Me.tbpMods.ResumeLayout(False)
        Me.tbpUT3.ResumeLayout(False)
        Me.tbpUT3.PerformLayout()
        Me.tbpOptions.ResumeLayout(False)
        Me.tbpOptions.PerformLayout()
        CType(Me.picSplash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents picSplash As System.Windows.Forms.PictureBox
    Friend WithEvents btnEditor As System.Windows.Forms.Button
    Friend WithEvents tbcList As System.Windows.Forms.TabControl
    Friend WithEvents tbpMods As System.Windows.Forms.TabPage
    Friend WithEvents tbpUT3 As System.Windows.Forms.TabPage
    Friend WithEvents btnUT3Home As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUT3Home As System.Windows.Forms.TextBox
    Friend WithEvents btnUT3Path As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUT3Path As System.Windows.Forms.TextBox
    Friend WithEvents tbpOptions As System.Windows.Forms.TabPage
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnRefreshMods As System.Windows.Forms.Button
    Friend WithEvents lstMods As System.Windows.Forms.ListView
    Friend WithEvents Title As System.Windows.Forms.ColumnHeader
    Friend WithEvents Developer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Version As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblPlayOptions As System.Windows.Forms.Label
    Friend WithEvents lblEditorOptions As System.Windows.Forms.Label
    Friend WithEvents txtPlayExtraOptions As System.Windows.Forms.TextBox
    Friend WithEvents chkUnpublished As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogged As System.Windows.Forms.CheckBox
    Friend WithEvents chkWindowed As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEditorExtraOptions As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnLaunchWebsite As System.Windows.Forms.Button
    Friend WithEvents btnAutoGen As System.Windows.Forms.Button
    Friend WithEvents btnEditDetails As System.Windows.Forms.Button
    Friend WithEvents lblConfigPath As System.Windows.Forms.Label
    Friend WithEvents btnRemove As System.Windows.Forms.Button

End Class
