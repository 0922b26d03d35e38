Partial Class Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.mainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpeedTypeSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.PulsSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPSSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditPulseCycle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenOptionSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.showVersionDialog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlVideo = New System.Windows.Forms.Panel()
        Me.pnlMovie = New System.Windows.Forms.Panel()
        Me.pnlPlayerController = New System.Windows.Forms.Panel()
        Me.btnMovieChange = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnPlayPrev = New System.Windows.Forms.Button()
        Me.trkBarPlayProgress = New System.Windows.Forms.TrackBar()
        Me.btnPlayFast = New System.Windows.Forms.Button()
        Me.btnPrevPlay = New System.Windows.Forms.Button()
        Me.btnNextPlay = New System.Windows.Forms.Button()
        Me.lblPlayTime = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.imgLstPlayButton = New System.Windows.Forms.ImageList(Me.components)
        Me.lblPlayRate = New System.Windows.Forms.Label()
        Me.pnlMap = New System.Windows.Forms.Panel()
        Me.btnMinusScale = New System.Windows.Forms.Button()
        Me.btnPlusScale = New System.Windows.Forms.Button()
        Me.wbMaps = New System.Windows.Forms.WebBrowser()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.pnlSpeedGrid = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.label = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pnlGSensorGrid = New System.Windows.Forms.Panel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblGSensor = New System.Windows.Forms.Label()
        Me.ImgLstGSensor = New System.Windows.Forms.ImageList(Me.components)
        Me.lblEvent = New System.Windows.Forms.Label()
        Me.imgLstEvent = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSpeedType = New System.Windows.Forms.Label()
        Me.lblPulse = New System.Windows.Forms.Label()
        Me.label12 = New System.Windows.Forms.Label()
        Me.lblSpeedPulsBase = New System.Windows.Forms.Label()
        Me.lblPulsTitle = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblGps = New System.Windows.Forms.Label()
        Me.imgLstGps = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRightWinkers = New System.Windows.Forms.Label()
        Me.imgLstRightWinkers = New System.Windows.Forms.ImageList(Me.components)
        Me.lblBrake = New System.Windows.Forms.Label()
        Me.imgLstBrake = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLeftWinkers = New System.Windows.Forms.Label()
        Me.imgLstLeftWinkers = New System.Windows.Forms.ImageList(Me.components)
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.pnlFileList = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gridFileList = New System.Windows.Forms.DataGridView()
        Me.clmStartTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEndTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.gridSpeedGapEventList = New System.Windows.Forms.DataGridView()
        Me.clmEventTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmGPSSpeed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEventDirection = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRiskLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEventFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.gridGSensorEventList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.gridSpeedOverEventList = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlFolder = New System.Windows.Forms.Panel()
        Me.btnOpenFolder = New System.Windows.Forms.Button()
        Me.cmbOpenFileName = New System.Windows.Forms.ComboBox()
        Me.lblDirPath = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.pnlTime = New System.Windows.Forms.Panel()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.PlayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.pnlGSensor = New System.Windows.Forms.Panel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblGSensorZ = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblGSensorY = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblGSensorX = New System.Windows.Forms.Label()
        Me.lblCompanyName2 = New System.Windows.Forms.Label()
        Me.btnMinusGoogleScale = New System.Windows.Forms.Button()
        Me.ctxMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.mainMenu.SuspendLayout()
        Me.pnlVideo.SuspendLayout()
        Me.pnlPlayerController.SuspendLayout()
        CType(Me.trkBarPlayProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMap.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.pnlSpeedGrid.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlGSensorGrid.SuspendLayout()
        Me.pnlFileList.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.gridSpeedGapEventList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.gridGSensorEventList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.gridSpeedOverEventList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFolder.SuspendLayout()
        Me.pnlTime.SuspendLayout()
        Me.pnlGSensor.SuspendLayout()
        Me.ctxMenuGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu
        '
        Me.mainMenu.BackColor = System.Drawing.Color.Transparent
        Me.mainMenu.BackgroundImage = CType(resources.GetObject("mainMenu.BackgroundImage"), System.Drawing.Image)
        Me.mainMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu})
        Me.mainMenu.Location = New System.Drawing.Point(0, 0)
        Me.mainMenu.Name = "mainMenu"
        Me.mainMenu.Size = New System.Drawing.Size(1009, 26)
        Me.mainMenu.TabIndex = 0
        Me.mainMenu.Text = "MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(6, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.FileMenu.BackgroundImage = CType(resources.GetObject("FileMenu.BackgroundImage"), System.Drawing.Image)
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFolder, Me.ToolStripMenuItem1, Me.SpeedTypeSettings, Me.EditPulseCycle, Me.ToolStripMenuItem3, Me.OpenOptionSettings, Me.EventConfig, Me.showVersionDialog, Me.ToolStripMenuItem2, Me.CloseMenu})
        Me.FileMenu.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FileMenu.ForeColor = System.Drawing.Color.White
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(68, 22)
        Me.FileMenu.Text = "メニュー"
        '
        'OpenFolder
        '
        Me.OpenFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.OpenFolder.Name = "OpenFolder"
        Me.OpenFolder.Size = New System.Drawing.Size(196, 22)
        Me.OpenFolder.Text = "フォルダを開く"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'SpeedTypeSettings
        '
        Me.SpeedTypeSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PulsSpeed, Me.GPSSpeed})
        Me.SpeedTypeSettings.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SpeedTypeSettings.Name = "SpeedTypeSettings"
        Me.SpeedTypeSettings.Size = New System.Drawing.Size(196, 22)
        Me.SpeedTypeSettings.Text = "表示速度"
        '
        'PulsSpeed
        '
        Me.PulsSpeed.Name = "PulsSpeed"
        Me.PulsSpeed.Size = New System.Drawing.Size(136, 22)
        Me.PulsSpeed.Text = "パルス速度"
        '
        'GPSSpeed
        '
        Me.GPSSpeed.Name = "GPSSpeed"
        Me.GPSSpeed.Size = New System.Drawing.Size(136, 22)
        Me.GPSSpeed.Text = "ＧＰＳ速度"
        '
        'EditPulseCycle
        '
        Me.EditPulseCycle.Enabled = False
        Me.EditPulseCycle.Name = "EditPulseCycle"
        Me.EditPulseCycle.Size = New System.Drawing.Size(196, 22)
        Me.EditPulseCycle.Text = "パルス周期の変更"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(193, 6)
        '
        'OpenOptionSettings
        '
        Me.OpenOptionSettings.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.OpenOptionSettings.Name = "OpenOptionSettings"
        Me.OpenOptionSettings.Size = New System.Drawing.Size(196, 22)
        Me.OpenOptionSettings.Text = "オプション設定"
        '
        'EventConfig
        '
        Me.EventConfig.Name = "EventConfig"
        Me.EventConfig.Size = New System.Drawing.Size(196, 22)
        Me.EventConfig.Text = "イベント判定閾値設定"
        '
        'showVersionDialog
        '
        Me.showVersionDialog.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.showVersionDialog.Name = "showVersionDialog"
        Me.showVersionDialog.Size = New System.Drawing.Size(196, 22)
        Me.showVersionDialog.Text = "バージョン情報"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(193, 6)
        '
        'CloseMenu
        '
        Me.CloseMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.CloseMenu.Name = "CloseMenu"
        Me.CloseMenu.Size = New System.Drawing.Size(196, 22)
        Me.CloseMenu.Text = "終了"
        '
        'pnlVideo
        '
        Me.pnlVideo.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlVideo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVideo.Controls.Add(Me.pnlMovie)
        Me.pnlVideo.Controls.Add(Me.pnlPlayerController)
        Me.pnlVideo.Location = New System.Drawing.Point(1, 57)
        Me.pnlVideo.Name = "pnlVideo"
        Me.pnlVideo.Size = New System.Drawing.Size(581, 482)
        Me.pnlVideo.TabIndex = 3
        '
        'pnlMovie
        '
        Me.pnlMovie.BackColor = System.Drawing.SystemColors.WindowText
        Me.pnlMovie.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMovie.Location = New System.Drawing.Point(0, 0)
        Me.pnlMovie.Name = "pnlMovie"
        Me.pnlMovie.Size = New System.Drawing.Size(577, 436)
        Me.pnlMovie.TabIndex = 8
        '
        'pnlPlayerController
        '
        Me.pnlPlayerController.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.pnlPlayerController.Controls.Add(Me.btnMovieChange)
        Me.pnlPlayerController.Controls.Add(Me.Label13)
        Me.pnlPlayerController.Controls.Add(Me.btnPlayPrev)
        Me.pnlPlayerController.Controls.Add(Me.trkBarPlayProgress)
        Me.pnlPlayerController.Controls.Add(Me.btnPlayFast)
        Me.pnlPlayerController.Controls.Add(Me.btnPrevPlay)
        Me.pnlPlayerController.Controls.Add(Me.btnNextPlay)
        Me.pnlPlayerController.Controls.Add(Me.lblPlayTime)
        Me.pnlPlayerController.Controls.Add(Me.Label3)
        Me.pnlPlayerController.Controls.Add(Me.btnStart)
        Me.pnlPlayerController.Controls.Add(Me.lblPlayRate)
        Me.pnlPlayerController.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPlayerController.Location = New System.Drawing.Point(0, 436)
        Me.pnlPlayerController.Name = "pnlPlayerController"
        Me.pnlPlayerController.Size = New System.Drawing.Size(577, 42)
        Me.pnlPlayerController.TabIndex = 7
        '
        'btnMovieChange
        '
        Me.btnMovieChange.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMovieChange.Enabled = False
        Me.btnMovieChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!)
        Me.btnMovieChange.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnMovieChange.Location = New System.Drawing.Point(305, 4)
        Me.btnMovieChange.Name = "btnMovieChange"
        Me.btnMovieChange.Padding = New System.Windows.Forms.Padding(4, 3, 0, 0)
        Me.btnMovieChange.Size = New System.Drawing.Size(46, 35)
        Me.btnMovieChange.TabIndex = 17
        Me.btnMovieChange.Text = "映像切替"
        Me.btnMovieChange.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(397, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 11)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "再生速度： x"
        '
        'btnPlayPrev
        '
        Me.btnPlayPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlayPrev.Image = CType(resources.GetObject("btnPlayPrev.Image"), System.Drawing.Image)
        Me.btnPlayPrev.Location = New System.Drawing.Point(58, 4)
        Me.btnPlayPrev.Name = "btnPlayPrev"
        Me.btnPlayPrev.Size = New System.Drawing.Size(46, 35)
        Me.btnPlayPrev.TabIndex = 14
        Me.btnPlayPrev.UseVisualStyleBackColor = True
        '
        'trkBarPlayProgress
        '
        Me.trkBarPlayProgress.AutoSize = False
        Me.trkBarPlayProgress.Location = New System.Drawing.Point(357, 4)
        Me.trkBarPlayProgress.Maximum = 100
        Me.trkBarPlayProgress.Name = "trkBarPlayProgress"
        Me.trkBarPlayProgress.Size = New System.Drawing.Size(218, 21)
        Me.trkBarPlayProgress.TabIndex = 13
        Me.trkBarPlayProgress.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'btnPlayFast
        '
        Me.btnPlayFast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlayFast.Image = CType(resources.GetObject("btnPlayFast.Image"), System.Drawing.Image)
        Me.btnPlayFast.Location = New System.Drawing.Point(201, 4)
        Me.btnPlayFast.Name = "btnPlayFast"
        Me.btnPlayFast.Size = New System.Drawing.Size(46, 35)
        Me.btnPlayFast.TabIndex = 12
        Me.btnPlayFast.UseVisualStyleBackColor = True
        '
        'btnPrevPlay
        '
        Me.btnPrevPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevPlay.Image = CType(resources.GetObject("btnPrevPlay.Image"), System.Drawing.Image)
        Me.btnPrevPlay.Location = New System.Drawing.Point(6, 4)
        Me.btnPrevPlay.Name = "btnPrevPlay"
        Me.btnPrevPlay.Size = New System.Drawing.Size(46, 35)
        Me.btnPrevPlay.TabIndex = 11
        Me.btnPrevPlay.UseVisualStyleBackColor = True
        '
        'btnNextPlay
        '
        Me.btnNextPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNextPlay.Image = CType(resources.GetObject("btnNextPlay.Image"), System.Drawing.Image)
        Me.btnNextPlay.Location = New System.Drawing.Point(253, 4)
        Me.btnNextPlay.Name = "btnNextPlay"
        Me.btnNextPlay.Size = New System.Drawing.Size(46, 35)
        Me.btnNextPlay.TabIndex = 10
        Me.btnNextPlay.UseVisualStyleBackColor = True
        '
        'lblPlayTime
        '
        Me.lblPlayTime.AutoSize = True
        Me.lblPlayTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPlayTime.Location = New System.Drawing.Point(539, 26)
        Me.lblPlayTime.Name = "lblPlayTime"
        Me.lblPlayTime.Size = New System.Drawing.Size(31, 12)
        Me.lblPlayTime.TabIndex = 9
        Me.lblPlayTime.Text = "--:--"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(488, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 11)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "再生位置："
        '
        'btnStart
        '
        Me.btnStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStart.ImageIndex = 0
        Me.btnStart.ImageList = Me.imgLstPlayButton
        Me.btnStart.Location = New System.Drawing.Point(110, 4)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(85, 35)
        Me.btnStart.TabIndex = 7
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'imgLstPlayButton
        '
        Me.imgLstPlayButton.ImageStream = CType(resources.GetObject("imgLstPlayButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstPlayButton.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstPlayButton.Images.SetKeyName(0, "playu.bmp")
        Me.imgLstPlayButton.Images.SetKeyName(1, "plays.bmp")
        '
        'lblPlayRate
        '
        Me.lblPlayRate.AutoSize = True
        Me.lblPlayRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPlayRate.Location = New System.Drawing.Point(457, 25)
        Me.lblPlayRate.Name = "lblPlayRate"
        Me.lblPlayRate.Size = New System.Drawing.Size(MaxMapSize, 12)
        Me.lblPlayRate.TabIndex = 16
        Me.lblPlayRate.Text = "1.0"
        Me.lblPlayRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMap
        '
        Me.pnlMap.BackColor = System.Drawing.Color.White
        Me.pnlMap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMap.Controls.Add(Me.btnMinusScale)
        Me.pnlMap.Controls.Add(Me.btnPlusScale)
        Me.pnlMap.Controls.Add(Me.wbMaps)
        Me.pnlMap.Location = New System.Drawing.Point(1, 540)
        Me.pnlMap.Name = "pnlMap"
        Me.pnlMap.Size = New System.Drawing.Size(1011, 170)
        Me.pnlMap.TabIndex = 4
        '
        'btnMinusScale
        '
        Me.btnMinusScale.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMinusScale.ForeColor = System.Drawing.Color.Black
        Me.btnMinusScale.Location = New System.Drawing.Point(945, 3)
        Me.btnMinusScale.Name = "btnMinusScale"
        Me.btnMinusScale.Size = New System.Drawing.Size(27, 24)
        Me.btnMinusScale.TabIndex = 9
        Me.btnMinusScale.Text = "－"
        Me.btnMinusScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinusScale.UseVisualStyleBackColor = True
        '
        'btnPlusScale
        '
        Me.btnPlusScale.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPlusScale.ForeColor = System.Drawing.Color.Black
        Me.btnPlusScale.Location = New System.Drawing.Point(973, 3)
        Me.btnPlusScale.Name = "btnPlusScale"
        Me.btnPlusScale.Size = New System.Drawing.Size(27, 24)
        Me.btnPlusScale.TabIndex = 8
        Me.btnPlusScale.Text = "＋"
        Me.btnPlusScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlusScale.UseVisualStyleBackColor = True
        '
        'wbMaps
        '
        Me.wbMaps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbMaps.Location = New System.Drawing.Point(0, 0)
        Me.wbMaps.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbMaps.Name = "wbMaps"
        Me.wbMaps.ScrollBarsEnabled = False
        Me.wbMaps.Size = New System.Drawing.Size(1007, 166)
        Me.wbMaps.TabIndex = 7
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatus.Controls.Add(Me.TabControl2)
        Me.pnlStatus.Controls.Add(Me.lblGSensor)
        Me.pnlStatus.Controls.Add(Me.lblEvent)
        Me.pnlStatus.Controls.Add(Me.lblSpeedType)
        Me.pnlStatus.Controls.Add(Me.lblPulse)
        Me.pnlStatus.Controls.Add(Me.label12)
        Me.pnlStatus.Controls.Add(Me.lblSpeedPulsBase)
        Me.pnlStatus.Controls.Add(Me.lblPulsTitle)
        Me.pnlStatus.Controls.Add(Me.Label15)
        Me.pnlStatus.Controls.Add(Me.Label4)
        Me.pnlStatus.Controls.Add(Me.lblGps)
        Me.pnlStatus.Controls.Add(Me.Label1)
        Me.pnlStatus.Controls.Add(Me.lblRightWinkers)
        Me.pnlStatus.Controls.Add(Me.lblBrake)
        Me.pnlStatus.Controls.Add(Me.lblLeftWinkers)
        Me.pnlStatus.Controls.Add(Me.lblSpeed)
        Me.pnlStatus.Location = New System.Drawing.Point(581, 275)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(430, 218)
        Me.pnlStatus.TabIndex = 5
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(156, 15)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(272, 200)
        Me.TabControl2.TabIndex = 63
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.pnlSpeedGrid)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.Label49)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.label)
        Me.TabPage5.Location = New System.Drawing.Point(4, MaxMapSize)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabPage5.Size = New System.Drawing.Size(264, 177)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "スピードグラフ"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'pnlSpeedGrid
        '
        Me.pnlSpeedGrid.BackColor = System.Drawing.Color.White
        Me.pnlSpeedGrid.BackgroundImage = CType(resources.GetObject("pnlSpeedGrid.BackgroundImage"), System.Drawing.Image)
        Me.pnlSpeedGrid.Controls.Add(Me.ShapeContainer1)
        Me.pnlSpeedGrid.Location = New System.Drawing.Point(MaxMapSize, 4)
        Me.pnlSpeedGrid.Name = "pnlSpeedGrid"
        Me.pnlSpeedGrid.Size = New System.Drawing.Size(241, 161)
        Me.pnlSpeedGrid.TabIndex = 75
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(241, 161)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(3, 159)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 9)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "0"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(-8, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 12)
        Me.Label44.TabIndex = 67
        Me.Label44.Text = "140"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(-8, 29)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(28, 12)
        Me.Label51.TabIndex = 74
        Me.Label51.Text = "130"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(-8, 39)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(28, 12)
        Me.Label50.TabIndex = 73
        Me.Label50.Text = "120"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(-8, 49)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(28, 12)
        Me.Label49.TabIndex = 72
        Me.Label49.Text = "110"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(-8, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(28, 12)
        Me.Label48.TabIndex = 71
        Me.Label48.Text = "100"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(3, 71)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(17, 9)
        Me.Label47.TabIndex = 70
        Me.Label47.Text = "90"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(3, 81)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 9)
        Me.Label46.TabIndex = 69
        Me.Label46.Text = "80"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(3, 91)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(17, 9)
        Me.Label45.TabIndex = 68
        Me.Label45.Text = "70"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(3, 101)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(17, 9)
        Me.Label43.TabIndex = 66
        Me.Label43.Text = "60"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(3, 110)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 9)
        Me.Label42.TabIndex = 65
        Me.Label42.Text = "50"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(3, 121)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 9)
        Me.Label41.TabIndex = 64
        Me.Label41.Text = "40"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(3, 131)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 9)
        Me.Label40.TabIndex = 63
        Me.Label40.Text = "30"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(3, 141)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(17, 9)
        Me.Label39.TabIndex = 62
        Me.Label39.Text = "20"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(3, 150)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 9)
        Me.Label38.TabIndex = 61
        Me.Label38.Text = "10"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(245, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 9)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "-15"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(208, 165)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 9)
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "-10"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(171, 165)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 9)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "-5"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(13, 165)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 9)
        Me.Label33.TabIndex = 56
        Me.Label33.Text = "15"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(51, 165)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(15, 9)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "10"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(94, 165)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(10, 9)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "5"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(134, 165)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 9)
        Me.Label36.TabIndex = 53
        Me.Label36.Text = "0"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(-8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 12)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "150"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label
        '
        Me.label.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label.ForeColor = System.Drawing.Color.Black
        Me.label.Location = New System.Drawing.Point(-8, -2)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(28, 12)
        Me.label.TabIndex = 77
        Me.label.Text = "160"
        Me.label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pnlGSensorGrid)
        Me.TabPage6.Controls.Add(Me.Label14)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label27)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Controls.Add(Me.Label29)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.Label52)
        Me.TabPage6.Location = New System.Drawing.Point(4, MaxMapSize)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabPage6.Size = New System.Drawing.Size(264, 177)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "加速度グラフ"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'pnlGSensorGrid
        '
        Me.pnlGSensorGrid.BackgroundImage = CType(resources.GetObject("pnlGSensorGrid.BackgroundImage"), System.Drawing.Image)
        Me.pnlGSensorGrid.Controls.Add(Me.ShapeContainer2)
        Me.pnlGSensorGrid.Location = New System.Drawing.Point(MaxMapSize, 4)
        Me.pnlGSensorGrid.Name = "pnlGSensorGrid"
        Me.pnlGSensorGrid.Size = New System.Drawing.Size(241, 161)
        Me.pnlGSensorGrid.TabIndex = 67
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Size = New System.Drawing.Size(241, 161)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(245, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 9)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "-15"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(208, 165)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 9)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "-10"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(171, 165)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 9)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = "-5"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(13, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 9)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "15"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(51, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 9)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "10"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(94, 165)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 9)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "5"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(134, 165)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 9)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "0"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(-3, 135)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 17)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "-1.5"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(-3, 115)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 17)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "-1.0"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(-3, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 17)
        Me.Label24.TabIndex = 73
        Me.Label24.Text = "-0.5"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(-3, 76)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 17)
        Me.Label25.TabIndex = 72
        Me.Label25.Text = "0"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(-3, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 17)
        Me.Label27.TabIndex = 71
        Me.Label27.Text = "0.5"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(-3, 36)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 17)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "1.0"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(-3, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 17)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "1.5"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(-3, -4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 17)
        Me.Label30.TabIndex = 68
        Me.Label30.Text = "2.0"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label52.Location = New System.Drawing.Point(-2, 157)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 8)
        Me.Label52.TabIndex = 66
        Me.Label52.Text = "-2.0"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGSensor
        '
        Me.lblGSensor.BackColor = System.Drawing.Color.Transparent
        Me.lblGSensor.ImageIndex = 0
        Me.lblGSensor.ImageList = Me.ImgLstGSensor
        Me.lblGSensor.Location = New System.Drawing.Point(53, 189)
        Me.lblGSensor.Name = "lblGSensor"
        Me.lblGSensor.Size = New System.Drawing.Size(48, 23)
        Me.lblGSensor.TabIndex = 62
        '
        'ImgLstGSensor
        '
        Me.ImgLstGSensor.ImageStream = CType(resources.GetObject("ImgLstGSensor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstGSensor.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstGSensor.Images.SetKeyName(0, "G_2.png")
        Me.ImgLstGSensor.Images.SetKeyName(1, "G_1.png")
        '
        'lblEvent
        '
        Me.lblEvent.BackColor = System.Drawing.Color.Transparent
        Me.lblEvent.ImageIndex = 0
        Me.lblEvent.ImageList = Me.imgLstEvent
        Me.lblEvent.Location = New System.Drawing.Point(104, 189)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(48, 23)
        Me.lblEvent.TabIndex = 61
        '
        'imgLstEvent
        '
        Me.imgLstEvent.ImageStream = CType(resources.GetObject("imgLstEvent.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstEvent.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstEvent.Images.SetKeyName(0, "100px_gensoku2.png")
        Me.imgLstEvent.Images.SetKeyName(1, "100px_gensoku1.png")
        '
        'lblSpeedType
        '
        Me.lblSpeedType.AutoSize = True
        Me.lblSpeedType.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedType.ForeColor = System.Drawing.Color.Black
        Me.lblSpeedType.Location = New System.Drawing.Point(67, 36)
        Me.lblSpeedType.Name = "lblSpeedType"
        Me.lblSpeedType.Size = New System.Drawing.Size(63, 11)
        Me.lblSpeedType.TabIndex = 60
        Me.lblSpeedType.Text = "GPSSpeed"
        '
        'lblPulse
        '
        Me.lblPulse.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPulse.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulse.ForeColor = System.Drawing.Color.Black
        Me.lblPulse.Location = New System.Drawing.Point(127, MaxMapSize)
        Me.lblPulse.Name = "lblPulse"
        Me.lblPulse.Size = New System.Drawing.Size(29, 15)
        Me.lblPulse.TabIndex = 59
        Me.lblPulse.Text = "0"
        Me.lblPulse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label12.ForeColor = System.Drawing.Color.Black
        Me.label12.Location = New System.Drawing.Point(79, 20)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(53, 11)
        Me.label12.TabIndex = 58
        Me.label12.Text = "パルス数値"
        '
        'lblSpeedPulsBase
        '
        Me.lblSpeedPulsBase.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedPulsBase.ForeColor = System.Drawing.Color.Black
        Me.lblSpeedPulsBase.Location = New System.Drawing.Point(52, 15)
        Me.lblSpeedPulsBase.Name = "lblSpeedPulsBase"
        Me.lblSpeedPulsBase.Size = New System.Drawing.Size(32, MaxMapSize)
        Me.lblSpeedPulsBase.TabIndex = 57
        Me.lblSpeedPulsBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPulsTitle
        '
        Me.lblPulsTitle.AutoSize = True
        Me.lblPulsTitle.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulsTitle.ForeColor = System.Drawing.Color.Black
        Me.lblPulsTitle.Location = New System.Drawing.Point(2, 20)
        Me.lblPulsTitle.Name = "lblPulsTitle"
        Me.lblPulsTitle.Size = New System.Drawing.Size(53, 11)
        Me.lblPulsTitle.TabIndex = 56
        Me.lblPulsTitle.Text = "パルス周期"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(4, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 11)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "表示速度"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(118, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "km/h"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblGps
        '
        Me.lblGps.BackColor = System.Drawing.Color.Transparent
        Me.lblGps.ImageIndex = 0
        Me.lblGps.ImageList = Me.imgLstGps
        Me.lblGps.Location = New System.Drawing.Point(2, 189)
        Me.lblGps.Name = "lblGps"
        Me.lblGps.Size = New System.Drawing.Size(48, 23)
        Me.lblGps.TabIndex = 5
        '
        'imgLstGps
        '
        Me.imgLstGps.ImageStream = CType(resources.GetObject("imgLstGps.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstGps.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstGps.Images.SetKeyName(0, "100px_gps2.png")
        Me.imgLstGps.Images.SetKeyName(1, "100px_gps1.png")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(441, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "走行ステータス"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRightWinkers
        '
        Me.lblRightWinkers.BackColor = System.Drawing.Color.Transparent
        Me.lblRightWinkers.ImageIndex = 0
        Me.lblRightWinkers.ImageList = Me.imgLstRightWinkers
        Me.lblRightWinkers.Location = New System.Drawing.Point(104, 143)
        Me.lblRightWinkers.Name = "lblRightWinkers"
        Me.lblRightWinkers.Size = New System.Drawing.Size(40, 29)
        Me.lblRightWinkers.TabIndex = 4
        '
        'imgLstRightWinkers
        '
        Me.imgLstRightWinkers.ImageStream = CType(resources.GetObject("imgLstRightWinkers.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstRightWinkers.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstRightWinkers.Images.SetKeyName(0, "100px_right2.png")
        Me.imgLstRightWinkers.Images.SetKeyName(1, "100px_right1.png")
        '
        'lblBrake
        '
        Me.lblBrake.ImageIndex = 0
        Me.lblBrake.ImageList = Me.imgLstBrake
        Me.lblBrake.Location = New System.Drawing.Point(61, 142)
        Me.lblBrake.Name = "lblBrake"
        Me.lblBrake.Size = New System.Drawing.Size(30, 30)
        Me.lblBrake.TabIndex = 3
        '
        'imgLstBrake
        '
        Me.imgLstBrake.ImageStream = CType(resources.GetObject("imgLstBrake.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstBrake.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstBrake.Images.SetKeyName(0, "100px_lamp2.png")
        Me.imgLstBrake.Images.SetKeyName(1, "100px_lamp1.png")
        '
        'lblLeftWinkers
        '
        Me.lblLeftWinkers.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftWinkers.ImageIndex = 0
        Me.lblLeftWinkers.ImageList = Me.imgLstLeftWinkers
        Me.lblLeftWinkers.Location = New System.Drawing.Point(8, 143)
        Me.lblLeftWinkers.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLeftWinkers.Name = "lblLeftWinkers"
        Me.lblLeftWinkers.Size = New System.Drawing.Size(40, 29)
        Me.lblLeftWinkers.TabIndex = 2
        '
        'imgLstLeftWinkers
        '
        Me.imgLstLeftWinkers.ImageStream = CType(resources.GetObject("imgLstLeftWinkers.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstLeftWinkers.TransparentColor = System.Drawing.Color.Transparent
        Me.imgLstLeftWinkers.Images.SetKeyName(0, "100px_left2.png")
        Me.imgLstLeftWinkers.Images.SetKeyName(1, "100px_left1_.png")
        '
        'lblSpeed
        '
        Me.lblSpeed.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 62.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeed.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSpeed.Location = New System.Drawing.Point(-44, 32)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(192, 112)
        Me.lblSpeed.TabIndex = 48
        Me.lblSpeed.Text = "0"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pnlFileList
        '
        Me.pnlFileList.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlFileList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFileList.Controls.Add(Me.TabControl1)
        Me.pnlFileList.Location = New System.Drawing.Point(581, 57)
        Me.pnlFileList.Name = "pnlFileList"
        Me.pnlFileList.Size = New System.Drawing.Size(430, 219)
        Me.pnlFileList.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(426, 215)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gridFileList)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(418, 189)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ファイルリスト"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gridFileList
        '
        Me.gridFileList.AllowUserToAddRows = False
        Me.gridFileList.AllowUserToDeleteRows = False
        Me.gridFileList.AllowUserToResizeColumns = False
        Me.gridFileList.AllowUserToResizeRows = False
        Me.gridFileList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(241, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridFileList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.gridFileList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridFileList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStartTime, Me.clmEndTime, Me.clmFileName})
        Me.gridFileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridFileList.Location = New System.Drawing.Point(3, 3)
        Me.gridFileList.MultiSelect = False
        Me.gridFileList.Name = "gridFileList"
        Me.gridFileList.ReadOnly = True
        Me.gridFileList.RowHeadersWidth = 21
        Me.gridFileList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle38.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.Black
        Me.gridFileList.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.gridFileList.RowTemplate.Height = MaxMapSize
        Me.gridFileList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridFileList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridFileList.Size = New System.Drawing.Size(412, 183)
        Me.gridFileList.TabIndex = 2
        '
        'clmStartTime
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmStartTime.DefaultCellStyle = DataGridViewCellStyle33
        Me.clmStartTime.HeaderText = "開始日時"
        Me.clmStartTime.Name = "clmStartTime"
        Me.clmStartTime.ReadOnly = True
        Me.clmStartTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmStartTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmStartTime.Width = 135
        '
        'clmEndTime
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmEndTime.DefaultCellStyle = DataGridViewCellStyle34
        Me.clmEndTime.HeaderText = "終了日時"
        Me.clmEndTime.Name = "clmEndTime"
        Me.clmEndTime.ReadOnly = True
        Me.clmEndTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmEndTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmEndTime.Width = 135
        '
        'clmFileName
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmFileName.DefaultCellStyle = DataGridViewCellStyle35
        Me.clmFileName.HeaderText = "ファイル名"
        Me.clmFileName.Name = "clmFileName"
        Me.clmFileName.ReadOnly = True
        Me.clmFileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gridSpeedGapEventList)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(418, 189)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "急加減速"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'gridSpeedGapEventList
        '
        Me.gridSpeedGapEventList.AllowUserToAddRows = False
        Me.gridSpeedGapEventList.AllowUserToDeleteRows = False
        Me.gridSpeedGapEventList.AllowUserToResizeColumns = False
        Me.gridSpeedGapEventList.AllowUserToResizeRows = False
        Me.gridSpeedGapEventList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSpeedGapEventList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.gridSpeedGapEventList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSpeedGapEventList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmEventTime, Me.clmGPSSpeed, Me.clmEventDirection, Me.clmRiskLevel, Me.clmEventFileName})
        Me.gridSpeedGapEventList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSpeedGapEventList.Location = New System.Drawing.Point(3, 3)
        Me.gridSpeedGapEventList.MultiSelect = False
        Me.gridSpeedGapEventList.Name = "gridSpeedGapEventList"
        Me.gridSpeedGapEventList.ReadOnly = True
        Me.gridSpeedGapEventList.RowHeadersWidth = 21
        Me.gridSpeedGapEventList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle42.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.gridSpeedGapEventList.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.gridSpeedGapEventList.RowTemplate.Height = MaxMapSize
        Me.gridSpeedGapEventList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSpeedGapEventList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSpeedGapEventList.Size = New System.Drawing.Size(412, 183)
        Me.gridSpeedGapEventList.TabIndex = 3
        '
        'clmEventTime
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmEventTime.DefaultCellStyle = DataGridViewCellStyle37
        Me.clmEventTime.HeaderText = "日　時"
        Me.clmEventTime.Name = "clmEventTime"
        Me.clmEventTime.ReadOnly = True
        Me.clmEventTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmEventTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmEventTime.Width = 135
        '
        'clmGPSSpeed
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmGPSSpeed.DefaultCellStyle = DataGridViewCellStyle39
        Me.clmGPSSpeed.HeaderText = "速度差"
        Me.clmGPSSpeed.Name = "clmGPSSpeed"
        Me.clmGPSSpeed.ReadOnly = True
        Me.clmGPSSpeed.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmGPSSpeed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmGPSSpeed.Width = 70
        '
        'clmEventDirection
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmEventDirection.DefaultCellStyle = DataGridViewCellStyle40
        Me.clmEventDirection.FillWeight = 80.0!
        Me.clmEventDirection.HeaderText = "ｲﾍﾞﾝﾄ"
        Me.clmEventDirection.Name = "clmEventDirection"
        Me.clmEventDirection.ReadOnly = True
        Me.clmEventDirection.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmEventDirection.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmEventDirection.Width = 80
        '
        'clmRiskLevel
        '
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmRiskLevel.DefaultCellStyle = DataGridViewCellStyle41
        Me.clmRiskLevel.HeaderText = "危険度"
        Me.clmRiskLevel.Name = "clmRiskLevel"
        Me.clmRiskLevel.ReadOnly = True
        Me.clmRiskLevel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmRiskLevel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmRiskLevel.Width = 85
        '
        'clmEventFileName
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmEventFileName.DefaultCellStyle = DataGridViewCellStyle46
        Me.clmEventFileName.HeaderText = "ファイル名"
        Me.clmEventFileName.Name = "clmEventFileName"
        Me.clmEventFileName.ReadOnly = True
        Me.clmEventFileName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmEventFileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmEventFileName.Visible = False
        Me.clmEventFileName.Width = 85
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.gridGSensorEventList)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(418, 189)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Gセンサー"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'gridGSensorEventList
        '
        Me.gridGSensorEventList.AllowUserToAddRows = False
        Me.gridGSensorEventList.AllowUserToDeleteRows = False
        Me.gridGSensorEventList.AllowUserToResizeColumns = False
        Me.gridGSensorEventList.AllowUserToResizeRows = False
        Me.gridGSensorEventList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridGSensorEventList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.gridGSensorEventList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridGSensorEventList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.gridGSensorEventList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridGSensorEventList.Location = New System.Drawing.Point(3, 3)
        Me.gridGSensorEventList.MultiSelect = False
        Me.gridGSensorEventList.Name = "gridGSensorEventList"
        Me.gridGSensorEventList.ReadOnly = True
        Me.gridGSensorEventList.RowHeadersWidth = 21
        Me.gridGSensorEventList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle48.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.gridGSensorEventList.RowsDefaultCellStyle = DataGridViewCellStyle48
        Me.gridGSensorEventList.RowTemplate.Height = MaxMapSize
        Me.gridGSensorEventList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridGSensorEventList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridGSensorEventList.Size = New System.Drawing.Size(412, 183)
        Me.gridGSensorEventList.TabIndex = 4
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn1.HeaderText = "日　時"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 135
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn2.HeaderText = "変化量"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn3.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "方向"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn4.HeaderText = "危険度"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 85
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.gridSpeedOverEventList)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(418, 189)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "速度オーバー"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'gridSpeedOverEventList
        '
        Me.gridSpeedOverEventList.AllowUserToAddRows = False
        Me.gridSpeedOverEventList.AllowUserToDeleteRows = False
        Me.gridSpeedOverEventList.AllowUserToResizeColumns = False
        Me.gridSpeedOverEventList.AllowUserToResizeRows = False
        Me.gridSpeedOverEventList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSpeedOverEventList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.gridSpeedOverEventList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSpeedOverEventList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.gridSpeedOverEventList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSpeedOverEventList.Location = New System.Drawing.Point(0, 0)
        Me.gridSpeedOverEventList.MultiSelect = False
        Me.gridSpeedOverEventList.Name = "gridSpeedOverEventList"
        Me.gridSpeedOverEventList.ReadOnly = True
        Me.gridSpeedOverEventList.RowHeadersWidth = 21
        Me.gridSpeedOverEventList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle44.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.gridSpeedOverEventList.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.gridSpeedOverEventList.RowTemplate.Height = MaxMapSize
        Me.gridSpeedOverEventList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSpeedOverEventList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSpeedOverEventList.Size = New System.Drawing.Size(418, 189)
        Me.gridSpeedOverEventList.TabIndex = 5
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn5.HeaderText = "日　時"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 135
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridViewTextBoxColumn6.HeaderText = "最高速度"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridViewTextBoxColumn7.FillWeight = 80.0!
        Me.DataGridViewTextBoxColumn7.HeaderText = "継続時間"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridViewTextBoxColumn8.HeaderText = "危険度"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 85
        '
        'pnlFolder
        '
        Me.pnlFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.pnlFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFolder.Controls.Add(Me.btnOpenFolder)
        Me.pnlFolder.Controls.Add(Me.cmbOpenFileName)
        Me.pnlFolder.Controls.Add(Me.lblDirPath)
        Me.pnlFolder.Controls.Add(Me.lblFileName)
        Me.pnlFolder.Location = New System.Drawing.Point(0, 26)
        Me.pnlFolder.Name = "pnlFolder"
        Me.pnlFolder.Size = New System.Drawing.Size(827, 32)
        Me.pnlFolder.TabIndex = 9
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenFolder.ForeColor = System.Drawing.Color.Black
        Me.btnOpenFolder.Image = CType(resources.GetObject("btnOpenFolder.Image"), System.Drawing.Image)
        Me.btnOpenFolder.Location = New System.Drawing.Point(780, 3)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(39, 25)
        Me.btnOpenFolder.TabIndex = 5
        Me.btnOpenFolder.UseVisualStyleBackColor = True
        '
        'cmbOpenFileName
        '
        Me.cmbOpenFileName.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOpenFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpenFileName.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbOpenFileName.FormattingEnabled = True
        Me.cmbOpenFileName.Location = New System.Drawing.Point(82, 4)
        Me.cmbOpenFileName.Name = "cmbOpenFileName"
        Me.cmbOpenFileName.Size = New System.Drawing.Size(694, 23)
        Me.cmbOpenFileName.TabIndex = 4
        '
        'lblDirPath
        '
        Me.lblDirPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDirPath.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDirPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDirPath.Location = New System.Drawing.Point(82, 3)
        Me.lblDirPath.Name = "lblDirPath"
        Me.lblDirPath.Size = New System.Drawing.Size(737, 23)
        Me.lblDirPath.TabIndex = 6
        Me.lblDirPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDirPath.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFileName.ForeColor = System.Drawing.Color.Black
        Me.lblFileName.Location = New System.Drawing.Point(4, 7)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(79, 16)
        Me.lblFileName.TabIndex = 3
        Me.lblFileName.Text = "フォルダ名："
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTime
        '
        Me.pnlTime.BackColor = System.Drawing.Color.Black
        Me.pnlTime.BackgroundImage = CType(resources.GetObject("pnlTime.BackgroundImage"), System.Drawing.Image)
        Me.pnlTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTime.Controls.Add(Me.lblDateTime)
        Me.pnlTime.Location = New System.Drawing.Point(827, 26)
        Me.pnlTime.Name = "pnlTime"
        Me.pnlTime.Size = New System.Drawing.Size(183, 32)
        Me.pnlTime.TabIndex = 10
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.Color.Transparent
        Me.lblDateTime.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.Color.Black
        Me.lblDateTime.Location = New System.Drawing.Point(5, 2)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(173, 26)
        Me.lblDateTime.TabIndex = 2
        Me.lblDateTime.Text = "---- -- -- --:--:--"
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'PlayTimer
        '
        Me.PlayTimer.Interval = 200
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(708, 9)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(0, 12)
        Me.lblAddress.TabIndex = 11
        '
        'pnlGSensor
        '
        Me.pnlGSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlGSensor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlGSensor.Controls.Add(Me.Label53)
        Me.pnlGSensor.Controls.Add(Me.Label54)
        Me.pnlGSensor.Controls.Add(Me.Label55)
        Me.pnlGSensor.Controls.Add(Me.Label10)
        Me.pnlGSensor.Controls.Add(Me.Label11)
        Me.pnlGSensor.Controls.Add(Me.lblGSensorZ)
        Me.pnlGSensor.Controls.Add(Me.Label5)
        Me.pnlGSensor.Controls.Add(Me.Label8)
        Me.pnlGSensor.Controls.Add(Me.lblGSensorY)
        Me.pnlGSensor.Controls.Add(Me.Label2)
        Me.pnlGSensor.Controls.Add(Me.Label7)
        Me.pnlGSensor.Controls.Add(Me.Label6)
        Me.pnlGSensor.Controls.Add(Me.lblGSensorX)
        Me.pnlGSensor.Location = New System.Drawing.Point(582, 494)
        Me.pnlGSensor.Name = "pnlGSensor"
        Me.pnlGSensor.Size = New System.Drawing.Size(430, 45)
        Me.pnlGSensor.TabIndex = 12
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(290, 25)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(12, 12)
        Me.Label53.TabIndex = 64
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Red
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(161, 25)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(12, 12)
        Me.Label54.TabIndex = 63
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Blue
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(31, 25)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(12, 12)
        Me.Label55.TabIndex = 62
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(393, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, MaxMapSize)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "G"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(303, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, MaxMapSize)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "上下："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSensorZ
        '
        Me.lblGSensorZ.BackColor = System.Drawing.Color.Transparent
        Me.lblGSensorZ.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGSensorZ.ForeColor = System.Drawing.Color.Black
        Me.lblGSensorZ.Location = New System.Drawing.Point(330, 20)
        Me.lblGSensorZ.Name = "lblGSensorZ"
        Me.lblGSensorZ.Size = New System.Drawing.Size(57, 22)
        Me.lblGSensorZ.TabIndex = 56
        Me.lblGSensorZ.Text = "-.--"
        Me.lblGSensorZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(263, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, MaxMapSize)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "G"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(174, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, MaxMapSize)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "前後："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSensorY
        '
        Me.lblGSensorY.BackColor = System.Drawing.Color.Transparent
        Me.lblGSensorY.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGSensorY.ForeColor = System.Drawing.Color.Black
        Me.lblGSensorY.Location = New System.Drawing.Point(201, MaxMapSize)
        Me.lblGSensorY.Name = "lblGSensorY"
        Me.lblGSensorY.Size = New System.Drawing.Size(57, 22)
        Me.lblGSensorY.TabIndex = 53
        Me.lblGSensorY.Text = "-.--"
        Me.lblGSensorY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(434, MaxMapSize)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Ｇセンサー値"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(131, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, MaxMapSize)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "G"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(45, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, MaxMapSize)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "左右："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSensorX
        '
        Me.lblGSensorX.BackColor = System.Drawing.Color.Transparent
        Me.lblGSensorX.Font = New System.Drawing.Font("HGｺﾞｼｯｸM", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGSensorX.ForeColor = System.Drawing.Color.Black
        Me.lblGSensorX.Location = New System.Drawing.Point(70, MaxMapSize)
        Me.lblGSensorX.Name = "lblGSensorX"
        Me.lblGSensorX.Size = New System.Drawing.Size(57, 22)
        Me.lblGSensorX.TabIndex = 30
        Me.lblGSensorX.Text = "-.--"
        Me.lblGSensorX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompanyName2
        '
        Me.lblCompanyName2.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName2.Font = New System.Drawing.Font("HGSｺﾞｼｯｸM", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCompanyName2.ForeColor = System.Drawing.Color.White
        Me.lblCompanyName2.Image = CType(resources.GetObject("lblCompanyName2.Image"), System.Drawing.Image)
        Me.lblCompanyName2.Location = New System.Drawing.Point(835, 7)
        Me.lblCompanyName2.Name = "lblCompanyName2"
        Me.lblCompanyName2.Size = New System.Drawing.Size(170, 16)
        Me.lblCompanyName2.TabIndex = 16
        Me.lblCompanyName2.Text = "iRECO FREE VIEWER"
        Me.lblCompanyName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMinusGoogleScale
        '
        Me.btnMinusGoogleScale.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMinusGoogleScale.ForeColor = System.Drawing.Color.Black
        Me.btnMinusGoogleScale.Location = New System.Drawing.Point(945, 3)
        Me.btnMinusGoogleScale.Name = "btnMinusGoogleScale"
        Me.btnMinusGoogleScale.Size = New System.Drawing.Size(27, 24)
        Me.btnMinusGoogleScale.TabIndex = 9
        Me.btnMinusGoogleScale.Text = "－"
        Me.btnMinusGoogleScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinusGoogleScale.UseVisualStyleBackColor = True
        '
        'ctxMenuGrid
        '
        Me.ctxMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGrid})
        Me.ctxMenuGrid.Name = "ContextMenuStrip1"
        Me.ctxMenuGrid.Size = New System.Drawing.Size(185, 26)
        Me.ctxMenuGrid.Text = "対象をファイルに保存"
        '
        'menuGrid
        '
        Me.menuGrid.Name = "menuGrid"
        Me.menuGrid.Size = New System.Drawing.Size(184, 22)
        Me.menuGrid.Text = "指定ファイルを保存"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1009, 710)
        Me.Controls.Add(Me.lblCompanyName2)
        Me.Controls.Add(Me.pnlGSensor)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.pnlFolder)
        Me.Controls.Add(Me.pnlTime)
        Me.Controls.Add(Me.pnlMap)
        Me.Controls.Add(Me.pnlFileList)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.pnlVideo)
        Me.Controls.Add(Me.mainMenu)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mainMenu
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "ノルダアイレコ 運行解析ビューアーソフト"
        Me.mainMenu.ResumeLayout(False)
        Me.mainMenu.PerformLayout()
        Me.pnlVideo.ResumeLayout(False)
        Me.pnlPlayerController.ResumeLayout(False)
        Me.pnlPlayerController.PerformLayout()
        CType(Me.trkBarPlayProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMap.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.pnlSpeedGrid.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.pnlGSensorGrid.ResumeLayout(False)
        Me.pnlFileList.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.gridSpeedGapEventList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.gridGSensorEventList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.gridSpeedOverEventList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFolder.ResumeLayout(False)
        Me.pnlFolder.PerformLayout()
        Me.pnlTime.ResumeLayout(False)
        Me.pnlGSensor.ResumeLayout(False)
        Me.ctxMenuGrid.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
