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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetaDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopulateMetaDataForCurrentTrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopulateMetaDataForAPlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HoeToPlayATrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToGetMetadataForOneOrMoreSongsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UpdatPlayListButton = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GetLyrics = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Grid_Artist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid_Album = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid_TrackName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid_Location = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Composer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.nameLabel = New System.Windows.Forms.Label()
        Me.locLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.MaxText = New System.Windows.Forms.Label()
        Me.BackupCheckBox = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PlayBut = New System.Windows.Forms.Button()
        Me.StopBut = New System.Windows.Forms.Button()
        Me.BackupDir = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MinL = New System.Windows.Forms.Label()
        Me.WaitBox = New System.Windows.Forms.PictureBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FreeSpace = New System.Windows.Forms.Label()
        Me.SpaceNeeded_Text = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SearchSongName = New System.Windows.Forms.CheckBox()
        Me.SearchArtist = New System.Windows.Forms.CheckBox()
        Me.logfile = New System.Windows.Forms.TextBox()
        Me.SearchComposer = New System.Windows.Forms.CheckBox()
        Me.SearchAlbum = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.errLabel = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.oName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tFetched = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.gName = New System.Windows.Forms.TextBox()
        Me.aName = New System.Windows.Forms.TextBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PlayList_ListBox = New System.Windows.Forms.ListBox()
        Me.Print_Button = New System.Windows.Forms.Button()
        Me.LyricsText = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaitBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MetaDataToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(635, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem2.Text = "Scan/Clean iTunes Library"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'MetaDataToolStripMenuItem
        '
        Me.MetaDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopulateMetaDataForCurrentTrackToolStripMenuItem, Me.PopulateMetaDataForAPlaylistToolStripMenuItem})
        Me.MetaDataToolStripMenuItem.Name = "MetaDataToolStripMenuItem"
        Me.MetaDataToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.MetaDataToolStripMenuItem.Text = "Meta Data"
        '
        'PopulateMetaDataForCurrentTrackToolStripMenuItem
        '
        Me.PopulateMetaDataForCurrentTrackToolStripMenuItem.Name = "PopulateMetaDataForCurrentTrackToolStripMenuItem"
        Me.PopulateMetaDataForCurrentTrackToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.PopulateMetaDataForCurrentTrackToolStripMenuItem.Text = "Populate Meta Data For Current Track"
        '
        'PopulateMetaDataForAPlaylistToolStripMenuItem
        '
        Me.PopulateMetaDataForAPlaylistToolStripMenuItem.Name = "PopulateMetaDataForAPlaylistToolStripMenuItem"
        Me.PopulateMetaDataForAPlaylistToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.PopulateMetaDataForAPlaylistToolStripMenuItem.Text = "Populate Meta Data for a Playlist"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HoeToPlayATrackToolStripMenuItem, Me.HowToGetMetadataForOneOrMoreSongsToolStripMenuItem, Me.AboutUsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(36, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HoeToPlayATrackToolStripMenuItem
        '
        Me.HoeToPlayATrackToolStripMenuItem.Name = "HoeToPlayATrackToolStripMenuItem"
        Me.HoeToPlayATrackToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.HoeToPlayATrackToolStripMenuItem.Text = "How to Play a track?"
        '
        'HowToGetMetadataForOneOrMoreSongsToolStripMenuItem
        '
        Me.HowToGetMetadataForOneOrMoreSongsToolStripMenuItem.Name = "HowToGetMetadataForOneOrMoreSongsToolStripMenuItem"
        Me.HowToGetMetadataForOneOrMoreSongsToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.HowToGetMetadataForOneOrMoreSongsToolStripMenuItem.Text = "How to get metadata for one or more song(s)"
        '
        'AboutUsToolStripMenuItem
        '
        Me.AboutUsToolStripMenuItem.Name = "AboutUsToolStripMenuItem"
        Me.AboutUsToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AboutUsToolStripMenuItem.Text = "About us"
        '
        'UpdatPlayListButton
        '
        Me.UpdatPlayListButton.Location = New System.Drawing.Point(98, 174)
        Me.UpdatPlayListButton.Name = "UpdatPlayListButton"
        Me.UpdatPlayListButton.Size = New System.Drawing.Size(136, 35)
        Me.UpdatPlayListButton.TabIndex = 38
        Me.UpdatPlayListButton.Text = "Get MetaData For PlayList"
        Me.ToolTip1.SetToolTip(Me.UpdatPlayListButton, "Select a Playlist from above and click to update all the songs in that playlist")
        Me.UpdatPlayListButton.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(406, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(139, 37)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "Get Metadata for current iTunes Track"
        Me.ToolTip1.SetToolTip(Me.Button2, "Play a song on iTunes and click here to update metadata of the selected song")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "itunesdr1-1 copy.jpg")
        Me.ImageList1.Images.SetKeyName(1, "itunesdr1.jpg")
        Me.ImageList1.Images.SetKeyName(2, "ajax-loader_Clock.gif")
        Me.ImageList1.Images.SetKeyName(3, "ajax-loader.gif")
        '
        'GetLyrics
        '
        Me.GetLyrics.Location = New System.Drawing.Point(406, 212)
        Me.GetLyrics.Name = "GetLyrics"
        Me.GetLyrics.Size = New System.Drawing.Size(137, 38)
        Me.GetLyrics.TabIndex = 53
        Me.GetLyrics.Text = "Get Lyrics For Current iTunes Track"
        Me.ToolTip1.SetToolTip(Me.GetLyrics, "Play a song in iTunes and click this button to get the lyrics")
        Me.GetLyrics.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(639, 456)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.nameLabel)
        Me.TabPage1.Controls.Add(Me.locLabel)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.RemoveButton)
        Me.TabPage1.Controls.Add(Me.MaxText)
        Me.TabPage1.Controls.Add(Me.BackupCheckBox)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.BackupDir)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.MinL)
        Me.TabPage1.Controls.Add(Me.WaitBox)
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.FreeSpace)
        Me.TabPage1.Controls.Add(Me.SpaceNeeded_Text)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.SearchSongName)
        Me.TabPage1.Controls.Add(Me.SearchArtist)
        Me.TabPage1.Controls.Add(Me.logfile)
        Me.TabPage1.Controls.Add(Me.SearchComposer)
        Me.TabPage1.Controls.Add(Me.SearchAlbum)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(631, 430)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Manage Duplicates"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Grid_Artist, Me.Grid_Album, Me.Grid_TrackName, Me.Grid_Location, Me.Composer})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 232)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(624, 152)
        Me.DataGridView1.TabIndex = 20
        '
        'Grid_Artist
        '
        Me.Grid_Artist.HeaderText = "Artist"
        Me.Grid_Artist.Name = "Grid_Artist"
        Me.Grid_Artist.ReadOnly = True
        '
        'Grid_Album
        '
        Me.Grid_Album.HeaderText = "Album"
        Me.Grid_Album.Name = "Grid_Album"
        Me.Grid_Album.ReadOnly = True
        '
        'Grid_TrackName
        '
        Me.Grid_TrackName.HeaderText = "Track Name"
        Me.Grid_TrackName.Name = "Grid_TrackName"
        Me.Grid_TrackName.ReadOnly = True
        Me.Grid_TrackName.Width = 180
        '
        'Grid_Location
        '
        Me.Grid_Location.HeaderText = "Location"
        Me.Grid_Location.Name = "Grid_Location"
        Me.Grid_Location.ReadOnly = True
        Me.Grid_Location.Width = 200
        '
        'Composer
        '
        Me.Composer.HeaderText = "Composer"
        Me.Composer.Name = "Composer"
        Me.Composer.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(301, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(189, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Scan/Clean iTunes Library"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'nameLabel
        '
        Me.nameLabel.AutoSize = True
        Me.nameLabel.BackColor = System.Drawing.Color.Transparent
        Me.nameLabel.Location = New System.Drawing.Point(8, 414)
        Me.nameLabel.Name = "nameLabel"
        Me.nameLabel.Size = New System.Drawing.Size(14, 13)
        Me.nameLabel.TabIndex = 30
        Me.nameLabel.Text = "X"
        '
        'locLabel
        '
        Me.locLabel.AutoSize = True
        Me.locLabel.BackColor = System.Drawing.Color.Transparent
        Me.locLabel.Location = New System.Drawing.Point(8, 387)
        Me.locLabel.Name = "locLabel"
        Me.locLabel.Size = New System.Drawing.Size(14, 13)
        Me.locLabel.TabIndex = 29
        Me.locLabel.Text = "X"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(471, 399)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "RensaLix All rights reserved 2010"
        '
        'RemoveButton
        '
        Me.RemoveButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RemoveButton.Location = New System.Drawing.Point(301, 40)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(189, 40)
        Me.RemoveButton.TabIndex = 22
        Me.RemoveButton.Text = "Remove Found Duplicates From Storage Device"
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'MaxText
        '
        Me.MaxText.AutoSize = True
        Me.MaxText.BackColor = System.Drawing.Color.Transparent
        Me.MaxText.Location = New System.Drawing.Point(412, 173)
        Me.MaxText.Name = "MaxText"
        Me.MaxText.Size = New System.Drawing.Size(13, 13)
        Me.MaxText.TabIndex = 35
        Me.MaxText.Text = "0"
        Me.MaxText.Visible = False
        '
        'BackupCheckBox
        '
        Me.BackupCheckBox.AutoSize = True
        Me.BackupCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.BackupCheckBox.Location = New System.Drawing.Point(301, 85)
        Me.BackupCheckBox.Name = "BackupCheckBox"
        Me.BackupCheckBox.Size = New System.Drawing.Size(173, 17)
        Me.BackupCheckBox.TabIndex = 23
        Me.BackupCheckBox.Text = "Backup my files before deletion"
        Me.BackupCheckBox.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.PlayBut)
        Me.Panel2.Controls.Add(Me.StopBut)
        Me.Panel2.Location = New System.Drawing.Point(575, 202)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(55, 27)
        Me.Panel2.TabIndex = 34
        '
        'PlayBut
        '
        Me.PlayBut.AutoSize = True
        Me.PlayBut.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PlayBut.BackColor = System.Drawing.Color.Transparent
        Me.PlayBut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PlayBut.Enabled = False
        Me.PlayBut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PlayBut.Image = CType(resources.GetObject("PlayBut.Image"), System.Drawing.Image)
        Me.PlayBut.Location = New System.Drawing.Point(3, 3)
        Me.PlayBut.Name = "PlayBut"
        Me.PlayBut.Size = New System.Drawing.Size(22, 22)
        Me.PlayBut.TabIndex = 32
        Me.PlayBut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.PlayBut.UseVisualStyleBackColor = False
        '
        'StopBut
        '
        Me.StopBut.AutoSize = True
        Me.StopBut.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StopBut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.StopBut.Enabled = False
        Me.StopBut.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.StopBut.FlatAppearance.BorderSize = 0
        Me.StopBut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.StopBut.Image = CType(resources.GetObject("StopBut.Image"), System.Drawing.Image)
        Me.StopBut.Location = New System.Drawing.Point(31, 3)
        Me.StopBut.Name = "StopBut"
        Me.StopBut.Size = New System.Drawing.Size(22, 22)
        Me.StopBut.TabIndex = 33
        Me.StopBut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.StopBut.UseVisualStyleBackColor = True
        '
        'BackupDir
        '
        Me.BackupDir.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BackupDir.Location = New System.Drawing.Point(301, 108)
        Me.BackupDir.Name = "BackupDir"
        Me.BackupDir.Size = New System.Drawing.Size(186, 13)
        Me.BackupDir.TabIndex = 24
        Me.BackupDir.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(298, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Space Needed"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(298, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Free Space"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(258, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "X"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 78)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'MinL
        '
        Me.MinL.AutoSize = True
        Me.MinL.BackColor = System.Drawing.Color.Transparent
        Me.MinL.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.MinL.Location = New System.Drawing.Point(3, 173)
        Me.MinL.Name = "MinL"
        Me.MinL.Size = New System.Drawing.Size(13, 13)
        Me.MinL.TabIndex = 13
        Me.MinL.Text = "0"
        Me.MinL.Visible = False
        '
        'WaitBox
        '
        Me.WaitBox.BackColor = System.Drawing.Color.Transparent
        Me.WaitBox.Image = CType(resources.GetObject("WaitBox.Image"), System.Drawing.Image)
        Me.WaitBox.Location = New System.Drawing.Point(193, 154)
        Me.WaitBox.Name = "WaitBox"
        Me.WaitBox.Size = New System.Drawing.Size(33, 29)
        Me.WaitBox.TabIndex = 15
        Me.WaitBox.TabStop = False
        Me.WaitBox.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 189)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(419, 24)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 11
        Me.ProgressBar1.UseWaitCursor = True
        Me.ProgressBar1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(3, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "X"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Search By:"
        '
        'FreeSpace
        '
        Me.FreeSpace.AutoSize = True
        Me.FreeSpace.BackColor = System.Drawing.Color.Transparent
        Me.FreeSpace.Location = New System.Drawing.Point(378, 138)
        Me.FreeSpace.Name = "FreeSpace"
        Me.FreeSpace.Size = New System.Drawing.Size(112, 13)
        Me.FreeSpace.TabIndex = 27
        Me.FreeSpace.Text = "###############"
        '
        'SpaceNeeded_Text
        '
        Me.SpaceNeeded_Text.AutoSize = True
        Me.SpaceNeeded_Text.BackColor = System.Drawing.Color.Transparent
        Me.SpaceNeeded_Text.Location = New System.Drawing.Point(378, 154)
        Me.SpaceNeeded_Text.Name = "SpaceNeeded_Text"
        Me.SpaceNeeded_Text.Size = New System.Drawing.Size(13, 13)
        Me.SpaceNeeded_Text.TabIndex = 28
        Me.SpaceNeeded_Text.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Create Audit File"
        '
        'SearchSongName
        '
        Me.SearchSongName.AutoSize = True
        Me.SearchSongName.BackColor = System.Drawing.Color.Transparent
        Me.SearchSongName.Location = New System.Drawing.Point(97, 95)
        Me.SearchSongName.Name = "SearchSongName"
        Me.SearchSongName.Size = New System.Drawing.Size(85, 17)
        Me.SearchSongName.TabIndex = 6
        Me.SearchSongName.Text = "Track Name"
        Me.SearchSongName.UseVisualStyleBackColor = False
        '
        'SearchArtist
        '
        Me.SearchArtist.AutoSize = True
        Me.SearchArtist.BackColor = System.Drawing.Color.Transparent
        Me.SearchArtist.Location = New System.Drawing.Point(97, 26)
        Me.SearchArtist.Name = "SearchArtist"
        Me.SearchArtist.Size = New System.Drawing.Size(49, 17)
        Me.SearchArtist.TabIndex = 3
        Me.SearchArtist.Text = "Artist"
        Me.SearchArtist.UseVisualStyleBackColor = False
        '
        'logfile
        '
        Me.logfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.logfile.Location = New System.Drawing.Point(6, 135)
        Me.logfile.Name = "logfile"
        Me.logfile.Size = New System.Drawing.Size(286, 13)
        Me.logfile.TabIndex = 8
        Me.logfile.Visible = False
        '
        'SearchComposer
        '
        Me.SearchComposer.AutoSize = True
        Me.SearchComposer.BackColor = System.Drawing.Color.Transparent
        Me.SearchComposer.Location = New System.Drawing.Point(97, 49)
        Me.SearchComposer.Name = "SearchComposer"
        Me.SearchComposer.Size = New System.Drawing.Size(73, 17)
        Me.SearchComposer.TabIndex = 5
        Me.SearchComposer.Text = "Composer"
        Me.SearchComposer.UseVisualStyleBackColor = False
        '
        'SearchAlbum
        '
        Me.SearchAlbum.AutoSize = True
        Me.SearchAlbum.BackColor = System.Drawing.Color.Transparent
        Me.SearchAlbum.Location = New System.Drawing.Point(97, 72)
        Me.SearchAlbum.Name = "SearchAlbum"
        Me.SearchAlbum.Size = New System.Drawing.Size(55, 17)
        Me.SearchAlbum.TabIndex = 4
        Me.SearchAlbum.Text = "Album"
        Me.SearchAlbum.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackgroundImage = My.Resources.Resources.songmetadata1
        Me.TabPage2.Controls.Add(Me.LyricsText)
        Me.TabPage2.Controls.Add(Me.Print_Button)
        Me.TabPage2.Controls.Add(Me.GetLyrics)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.errLabel)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.oName)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.tFetched)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.gName)
        Me.TabPage2.Controls.Add(Me.aName)
        Me.TabPage2.Controls.Add(Me.tName)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.UpdatPlayListButton)
        Me.TabPage2.Controls.Add(Me.PlayList_ListBox)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(631, 430)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Manage MetaData"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(95, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Playlists"
        '
        'errLabel
        '
        Me.errLabel.AutoSize = True
        Me.errLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.errLabel.ForeColor = System.Drawing.Color.Red
        Me.errLabel.Location = New System.Drawing.Point(76, 212)
        Me.errLabel.Name = "errLabel"
        Me.errLabel.Size = New System.Drawing.Size(182, 13)
        Me.errLabel.TabIndex = 50
        Me.errLabel.Text = "You must select a valid playlist"
        Me.errLabel.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = My.Resources.Resources.itunesdr1
        Me.PictureBox2.Location = New System.Drawing.Point(6, 22)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(76, 75)
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'oName
        '
        Me.oName.Enabled = False
        Me.oName.Location = New System.Drawing.Point(330, 67)
        Me.oName.Name = "oName"
        Me.oName.Size = New System.Drawing.Size(215, 20)
        Me.oName.TabIndex = 48
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(239, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Old Track Name:"
        '
        'tFetched
        '
        Me.tFetched.Enabled = False
        Me.tFetched.Location = New System.Drawing.Point(330, 36)
        Me.tFetched.Name = "tFetched"
        Me.tFetched.Size = New System.Drawing.Size(70, 20)
        Me.tFetched.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(239, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Tracks Fetched:"
        '
        'gName
        '
        Me.gName.Enabled = False
        Me.gName.Location = New System.Drawing.Point(330, 154)
        Me.gName.Name = "gName"
        Me.gName.Size = New System.Drawing.Size(215, 20)
        Me.gName.TabIndex = 44
        '
        'aName
        '
        Me.aName.Enabled = False
        Me.aName.Location = New System.Drawing.Point(330, 124)
        Me.aName.Name = "aName"
        Me.aName.Size = New System.Drawing.Size(215, 20)
        Me.aName.TabIndex = 43
        '
        'tName
        '
        Me.tName.Enabled = False
        Me.tName.Location = New System.Drawing.Point(330, 95)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(215, 20)
        Me.tName.TabIndex = 42
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(239, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Genre:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(239, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Track Name:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(239, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Artist:"
        '
        'PlayList_ListBox
        '
        Me.PlayList_ListBox.FormattingEnabled = True
        Me.PlayList_ListBox.Location = New System.Drawing.Point(98, 35)
        Me.PlayList_ListBox.Name = "PlayList_ListBox"
        Me.PlayList_ListBox.Size = New System.Drawing.Size(136, 134)
        Me.PlayList_ListBox.TabIndex = 37
        '
        'Print_Button
        '
        Me.Print_Button.Image = CType(resources.GetObject("Print_Button.Image"), System.Drawing.Image)
        Me.Print_Button.Location = New System.Drawing.Point(360, 212)
        Me.Print_Button.Name = "Print_Button"
        Me.Print_Button.Size = New System.Drawing.Size(40, 37)
        Me.Print_Button.TabIndex = 54
        Me.Print_Button.UseVisualStyleBackColor = True
        '
        'LyricsText
        '
        Me.LyricsText.BackColor = System.Drawing.Color.White
        Me.LyricsText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LyricsText.Location = New System.Drawing.Point(98, 263)
        Me.LyricsText.Name = "LyricsText"
        Me.LyricsText.Size = New System.Drawing.Size(444, 154)
        Me.LyricsText.TabIndex = 55
        Me.LyricsText.Text = ""
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(635, 481)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "iTunes D.R. Pro"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaitBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SearchArtist As System.Windows.Forms.CheckBox
    Friend WithEvents SearchAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents SearchComposer As System.Windows.Forms.CheckBox
    Friend WithEvents SearchSongName As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents logfile As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MinL As System.Windows.Forms.Label
    Friend WithEvents WaitBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents Grid_Artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid_Album As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid_TrackName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid_Location As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Composer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BackupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BackupDir As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FreeSpace As System.Windows.Forms.Label
    Friend WithEvents SpaceNeeded_Text As System.Windows.Forms.Label
    Friend WithEvents locLabel As System.Windows.Forms.Label
    Friend WithEvents nameLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PlayBut As System.Windows.Forms.Button
    Friend WithEvents StopBut As System.Windows.Forms.Button
    Friend WithEvents HoeToPlayATrackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MaxText As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MetaDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopulateMetaDataForCurrentTrackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopulateMetaDataForAPlaylistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PlayList_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents UpdatPlayListButton As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents gName As System.Windows.Forms.TextBox
    Friend WithEvents aName As System.Windows.Forms.TextBox
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents tFetched As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents oName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents errLabel As System.Windows.Forms.Label
    Friend WithEvents HowToGetMetadataForOneOrMoreSongsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GetLyrics As System.Windows.Forms.Button
    Friend WithEvents Print_Button As System.Windows.Forms.Button
    Friend WithEvents LyricsText As System.Windows.Forms.RichTextBox

End Class
