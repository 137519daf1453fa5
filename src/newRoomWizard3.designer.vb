Partial Class newRoomWizard3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newRoomWizard3))
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.nMinutes1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPlayAlertAudio = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nAlertSoundVolume = New System.Windows.Forms.NumericUpDown()
        Me.bAlertSoundClear = New System.Windows.Forms.Button()
        Me.bAlertSound = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.eAlertSound = New System.Windows.Forms.TextBox()
        Me.cbShowHours = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nNumberOfHints = New System.Windows.Forms.NumericUpDown()
        Me.cbHint = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbShadow = New System.Windows.Forms.CheckBox()
        Me.cbItalic = New System.Windows.Forms.CheckBox()
        Me.cbBold = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.eWelcomeLabel = New System.Windows.Forms.TextBox()
        Me.eIntroVideo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pFont = New Janus.Windows.EditControls.UIFontPicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.eHeaderLabel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.eMusicStart = New System.Windows.Forms.TextBox()
        Me.eBackgroundStart = New System.Windows.Forms.TextBox()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.ofdMusic = New System.Windows.Forms.OpenFileDialog()
        Me.gEndGame = New System.Windows.Forms.GroupBox()
        Me.bLoseVideoClear = New System.Windows.Forms.Button()
        Me.bWinVideoClear = New System.Windows.Forms.Button()
        Me.eLoseVideo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.eWinVideo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.eLoseMessage = New System.Windows.Forms.TextBox()
        Me.eWinMessage = New System.Windows.Forms.TextBox()
        Me.bLoseVideo = New System.Windows.Forms.Button()
        Me.bWinVideo = New System.Windows.Forms.Button()
        Me.gDuringGame = New System.Windows.Forms.GroupBox()
        Me.btnPlayIngameAudio = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nMusicStartVolume = New System.Windows.Forms.NumericUpDown()
        Me.cbLinkWithIngameVideo = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbIngameVideo = New System.Windows.Forms.TextBox()
        Me.pbPreviewImage2 = New System.Windows.Forms.PictureBox()
        Me.bBackgroundStartClear = New System.Windows.Forms.Button()
        Me.bMusicStartClear = New System.Windows.Forms.Button()
        Me.btnIngameVideoClear = New System.Windows.Forms.Button()
        Me.bBackgroundStart = New System.Windows.Forms.Button()
        Me.bMusicStart = New System.Windows.Forms.Button()
        Me.btnIngameVideo = New System.Windows.Forms.Button()
        Me.ofdVideo = New System.Windows.Forms.OpenFileDialog()
        Me.lStart1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.uBackColor = New Janus.Windows.EditControls.UIColorButton()
        Me.uFontColor = New Janus.Windows.EditControls.UIColorButton()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.pStart = New System.Windows.Forms.PictureBox()
        Me.gWaitingRoom = New System.Windows.Forms.GroupBox()
        Me.btnPlayWaitingAudio = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbStartTimerAfterIntro = New System.Windows.Forms.CheckBox()
        Me.nMusicWaitingVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.eBackgroundIntro = New System.Windows.Forms.TextBox()
        Me.eMusicWaiting = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.pbPreviewImage1 = New System.Windows.Forms.PictureBox()
        Me.bMusicWaitingClear = New System.Windows.Forms.Button()
        Me.bBackgroundIntroClear = New System.Windows.Forms.Button()
        Me.bMusicWaiting = New System.Windows.Forms.Button()
        Me.bBackgroundIntro = New System.Windows.Forms.Button()
        Me.bIntroVideoClear = New System.Windows.Forms.Button()
        Me.bIntroVideo = New System.Windows.Forms.Button()
        Me.lDemoMode = New System.Windows.Forms.Label()
        Me.demoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.cmHint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAddHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDeleteHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRemoveScript = New System.Windows.Forms.Button()
        Me.btnAddScript = New System.Windows.Forms.Button()
        Me.lHAMStatus = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnPlayRoom = New System.Windows.Forms.Button()
        Me.btnScriptEditor = New System.Windows.Forms.Button()
        CType(Me.nMinutes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nAlertSoundVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nNumberOfHints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gEndGame.SuspendLayout()
        Me.gDuringGame.SuspendLayout()
        CType(Me.nMusicStartVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreviewImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gWaitingRoom.SuspendLayout()
        CType(Me.nMusicWaitingVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreviewImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmHint.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'nMinutes1
        '
        Me.nMinutes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nMinutes1.Location = New System.Drawing.Point(122, 19)
        Me.nMinutes1.Name = "nMinutes1"
        Me.nMinutes1.Size = New System.Drawing.Size(73, 20)
        Me.nMinutes1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnPlayAlertAudio)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.nAlertSoundVolume)
        Me.GroupBox1.Controls.Add(Me.bAlertSoundClear)
        Me.GroupBox1.Controls.Add(Me.bAlertSound)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.eAlertSound)
        Me.GroupBox1.Controls.Add(Me.cbShowHours)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.nNumberOfHints)
        Me.GroupBox1.Controls.Add(Me.nMinutes1)
        Me.GroupBox1.Controls.Add(Me.cbHint)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 174)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General settings:"
        '
        'btnPlayAlertAudio
        '
        Me.btnPlayAlertAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayAlertAudio.Image = CType(resources.GetObject("btnPlayAlertAudio.Image"), System.Drawing.Image)
        Me.btnPlayAlertAudio.Location = New System.Drawing.Point(293, 88)
        Me.btnPlayAlertAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayAlertAudio.Name = "btnPlayAlertAudio"
        Me.btnPlayAlertAudio.Size = New System.Drawing.Size(27, 20)
        Me.btnPlayAlertAudio.TabIndex = 8
        Me.btnPlayAlertAudio.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(191, 91)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Volume:"
        '
        'nAlertSoundVolume
        '
        Me.nAlertSoundVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nAlertSoundVolume.Location = New System.Drawing.Point(239, 88)
        Me.nAlertSoundVolume.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nAlertSoundVolume.Name = "nAlertSoundVolume"
        Me.nAlertSoundVolume.Size = New System.Drawing.Size(53, 20)
        Me.nAlertSoundVolume.TabIndex = 7
        '
        'bAlertSoundClear
        '
        Me.bAlertSoundClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAlertSoundClear.ForeColor = System.Drawing.Color.Red
        Me.bAlertSoundClear.Image = My.Resources.Resources.del
        Me.bAlertSoundClear.Location = New System.Drawing.Point(319, 63)
        Me.bAlertSoundClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bAlertSoundClear.Name = "bAlertSoundClear"
        Me.bAlertSoundClear.Size = New System.Drawing.Size(27, 20)
        Me.bAlertSoundClear.TabIndex = 5
        Me.bAlertSoundClear.UseVisualStyleBackColor = True
        '
        'bAlertSound
        '
        Me.bAlertSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bAlertSound.Image = CType(resources.GetObject("bAlertSound.Image"), System.Drawing.Image)
        Me.bAlertSound.Location = New System.Drawing.Point(293, 63)
        Me.bAlertSound.Margin = New System.Windows.Forms.Padding(2)
        Me.bAlertSound.Name = "bAlertSound"
        Me.bAlertSound.Size = New System.Drawing.Size(27, 20)
        Me.bAlertSound.TabIndex = 4
        Me.bAlertSound.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 67)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Alert sound:"
        '
        'eAlertSound
        '
        Me.eAlertSound.AllowDrop = True
        Me.eAlertSound.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eAlertSound.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eAlertSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eAlertSound.Location = New System.Drawing.Point(121, 63)
        Me.eAlertSound.Margin = New System.Windows.Forms.Padding(2)
        Me.eAlertSound.Name = "eAlertSound"
        Me.eAlertSound.ReadOnly = True
        Me.eAlertSound.Size = New System.Drawing.Size(171, 20)
        Me.eAlertSound.TabIndex = 3
        '
        'cbShowHours
        '
        Me.cbShowHours.AutoSize = True
        Me.cbShowHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowHours.Location = New System.Drawing.Point(122, 43)
        Me.cbShowHours.Margin = New System.Windows.Forms.Padding(2)
        Me.cbShowHours.Name = "cbShowHours"
        Me.cbShowHours.Size = New System.Drawing.Size(82, 17)
        Me.cbShowHours.TabIndex = 2
        Me.cbShowHours.Text = "Show hours"
        Me.cbShowHours.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 143)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Number of hints:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(200, 21)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "minutes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Remaining time:"
        '
        'nNumberOfHints
        '
        Me.nNumberOfHints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nNumberOfHints.Location = New System.Drawing.Point(121, 141)
        Me.nNumberOfHints.Name = "nNumberOfHints"
        Me.nNumberOfHints.Size = New System.Drawing.Size(73, 20)
        Me.nNumberOfHints.TabIndex = 10
        Me.nNumberOfHints.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbHint
        '
        Me.cbHint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHint.FormattingEnabled = True
        Me.cbHint.Items.AddRange(New Object() {"None", "Button only", "Button with counter"})
        Me.cbHint.Location = New System.Drawing.Point(121, 114)
        Me.cbHint.Name = "cbHint"
        Me.cbHint.Size = New System.Drawing.Size(171, 21)
        Me.cbHint.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 118)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Clue style:"
        '
        'cbShadow
        '
        Me.cbShadow.AutoSize = True
        Me.cbShadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShadow.Location = New System.Drawing.Point(228, 142)
        Me.cbShadow.Margin = New System.Windows.Forms.Padding(2)
        Me.cbShadow.Name = "cbShadow"
        Me.cbShadow.Size = New System.Drawing.Size(65, 17)
        Me.cbShadow.TabIndex = 6
        Me.cbShadow.Text = "Shadow"
        Me.cbShadow.UseVisualStyleBackColor = True
        '
        'cbItalic
        '
        Me.cbItalic.AutoSize = True
        Me.cbItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbItalic.Location = New System.Drawing.Point(178, 142)
        Me.cbItalic.Margin = New System.Windows.Forms.Padding(2)
        Me.cbItalic.Name = "cbItalic"
        Me.cbItalic.Size = New System.Drawing.Size(48, 17)
        Me.cbItalic.TabIndex = 5
        Me.cbItalic.Text = "Italic"
        Me.cbItalic.UseVisualStyleBackColor = True
        '
        'cbBold
        '
        Me.cbBold.AutoSize = True
        Me.cbBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBold.Location = New System.Drawing.Point(121, 142)
        Me.cbBold.Margin = New System.Windows.Forms.Padding(2)
        Me.cbBold.Name = "cbBold"
        Me.cbBold.Size = New System.Drawing.Size(47, 17)
        Me.cbBold.TabIndex = 4
        Me.cbBold.Text = "Bold"
        Me.cbBold.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 20)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Header label:"
        '
        'eWelcomeLabel
        '
        Me.eWelcomeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eWelcomeLabel.Location = New System.Drawing.Point(122, 18)
        Me.eWelcomeLabel.Margin = New System.Windows.Forms.Padding(2)
        Me.eWelcomeLabel.Name = "eWelcomeLabel"
        Me.eWelcomeLabel.Size = New System.Drawing.Size(171, 20)
        Me.eWelcomeLabel.TabIndex = 0
        '
        'eIntroVideo
        '
        Me.eIntroVideo.AllowDrop = True
        Me.eIntroVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eIntroVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eIntroVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eIntroVideo.Location = New System.Drawing.Point(122, 113)
        Me.eIntroVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.eIntroVideo.Name = "eIntroVideo"
        Me.eIntroVideo.ReadOnly = True
        Me.eIntroVideo.Size = New System.Drawing.Size(171, 20)
        Me.eIntroVideo.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 116)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Intro video button:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 117)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Backcolor:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 91)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Font color:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 63)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Font:"
        '
        'pFont
        '
        Me.pFont.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.pFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pFont.Location = New System.Drawing.Point(121, 61)
        Me.pFont.Name = "pFont"
        Me.pFont.Size = New System.Drawing.Size(170, 22)
        Me.pFont.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 21)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Header label:"
        '
        'eHeaderLabel
        '
        Me.eHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eHeaderLabel.Location = New System.Drawing.Point(122, 18)
        Me.eHeaderLabel.Margin = New System.Windows.Forms.Padding(2)
        Me.eHeaderLabel.Name = "eHeaderLabel"
        Me.eHeaderLabel.Size = New System.Drawing.Size(171, 20)
        Me.eHeaderLabel.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 70)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Looped music:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 46)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Background image:"
        '
        'eMusicStart
        '
        Me.eMusicStart.AllowDrop = True
        Me.eMusicStart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eMusicStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eMusicStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eMusicStart.Location = New System.Drawing.Point(122, 66)
        Me.eMusicStart.Margin = New System.Windows.Forms.Padding(2)
        Me.eMusicStart.Name = "eMusicStart"
        Me.eMusicStart.ReadOnly = True
        Me.eMusicStart.Size = New System.Drawing.Size(171, 20)
        Me.eMusicStart.TabIndex = 4
        '
        'eBackgroundStart
        '
        Me.eBackgroundStart.AllowDrop = True
        Me.eBackgroundStart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eBackgroundStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eBackgroundStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eBackgroundStart.Location = New System.Drawing.Point(122, 42)
        Me.eBackgroundStart.Margin = New System.Windows.Forms.Padding(2)
        Me.eBackgroundStart.Name = "eBackgroundStart"
        Me.eBackgroundStart.ReadOnly = True
        Me.eBackgroundStart.Size = New System.Drawing.Size(171, 20)
        Me.eBackgroundStart.TabIndex = 1
        '
        'ofdImage
        '
        Me.ofdImage.Filter = "Image files|*.jpg;*.jpeg;*.png;*.bmp|All files|*.*"
        '
        'ofdMusic
        '
        Me.ofdMusic.Filter = "Audio files|*.mp3;*.wav|All files|*.*"
        '
        'gEndGame
        '
        Me.gEndGame.BackColor = System.Drawing.Color.Transparent
        Me.gEndGame.Controls.Add(Me.bLoseVideoClear)
        Me.gEndGame.Controls.Add(Me.bWinVideoClear)
        Me.gEndGame.Controls.Add(Me.eLoseVideo)
        Me.gEndGame.Controls.Add(Me.Label19)
        Me.gEndGame.Controls.Add(Me.eWinVideo)
        Me.gEndGame.Controls.Add(Me.Label18)
        Me.gEndGame.Controls.Add(Me.Label10)
        Me.gEndGame.Controls.Add(Me.Label11)
        Me.gEndGame.Controls.Add(Me.eLoseMessage)
        Me.gEndGame.Controls.Add(Me.eWinMessage)
        Me.gEndGame.Controls.Add(Me.bLoseVideo)
        Me.gEndGame.Controls.Add(Me.bWinVideo)
        Me.gEndGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gEndGame.Location = New System.Drawing.Point(7, 342)
        Me.gEndGame.Name = "gEndGame"
        Me.gEndGame.Size = New System.Drawing.Size(431, 125)
        Me.gEndGame.TabIndex = 2
        Me.gEndGame.TabStop = False
        Me.gEndGame.Text = "End of the game:"
        '
        'bLoseVideoClear
        '
        Me.bLoseVideoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bLoseVideoClear.ForeColor = System.Drawing.Color.Red
        Me.bLoseVideoClear.Image = CType(resources.GetObject("bLoseVideoClear.Image"), System.Drawing.Image)
        Me.bLoseVideoClear.Location = New System.Drawing.Point(320, 90)
        Me.bLoseVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bLoseVideoClear.Name = "bLoseVideoClear"
        Me.bLoseVideoClear.Size = New System.Drawing.Size(27, 21)
        Me.bLoseVideoClear.TabIndex = 7
        Me.bLoseVideoClear.UseVisualStyleBackColor = True
        '
        'bWinVideoClear
        '
        Me.bWinVideoClear.AllowDrop = True
        Me.bWinVideoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bWinVideoClear.ForeColor = System.Drawing.Color.Red
        Me.bWinVideoClear.Image = CType(resources.GetObject("bWinVideoClear.Image"), System.Drawing.Image)
        Me.bWinVideoClear.Location = New System.Drawing.Point(320, 42)
        Me.bWinVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bWinVideoClear.Name = "bWinVideoClear"
        Me.bWinVideoClear.Size = New System.Drawing.Size(27, 20)
        Me.bWinVideoClear.TabIndex = 3
        Me.bWinVideoClear.UseVisualStyleBackColor = True
        '
        'eLoseVideo
        '
        Me.eLoseVideo.AllowDrop = True
        Me.eLoseVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eLoseVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eLoseVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eLoseVideo.Location = New System.Drawing.Point(121, 91)
        Me.eLoseVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.eLoseVideo.Name = "eLoseVideo"
        Me.eLoseVideo.ReadOnly = True
        Me.eLoseVideo.Size = New System.Drawing.Size(171, 20)
        Me.eLoseVideo.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(16, 93)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Lose video:"
        '
        'eWinVideo
        '
        Me.eWinVideo.AllowDrop = True
        Me.eWinVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eWinVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eWinVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eWinVideo.Location = New System.Drawing.Point(121, 42)
        Me.eWinVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.eWinVideo.Name = "eWinVideo"
        Me.eWinVideo.ReadOnly = True
        Me.eWinVideo.Size = New System.Drawing.Size(171, 20)
        Me.eWinVideo.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 44)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Win video:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 68)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Lose message:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Win message:"
        '
        'eLoseMessage
        '
        Me.eLoseMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eLoseMessage.Location = New System.Drawing.Point(121, 66)
        Me.eLoseMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.eLoseMessage.Name = "eLoseMessage"
        Me.eLoseMessage.Size = New System.Drawing.Size(171, 20)
        Me.eLoseMessage.TabIndex = 4
        '
        'eWinMessage
        '
        Me.eWinMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eWinMessage.Location = New System.Drawing.Point(121, 18)
        Me.eWinMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.eWinMessage.Name = "eWinMessage"
        Me.eWinMessage.Size = New System.Drawing.Size(171, 20)
        Me.eWinMessage.TabIndex = 0
        '
        'bLoseVideo
        '
        Me.bLoseVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bLoseVideo.Image = CType(resources.GetObject("bLoseVideo.Image"), System.Drawing.Image)
        Me.bLoseVideo.Location = New System.Drawing.Point(294, 90)
        Me.bLoseVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.bLoseVideo.Name = "bLoseVideo"
        Me.bLoseVideo.Size = New System.Drawing.Size(27, 21)
        Me.bLoseVideo.TabIndex = 6
        Me.bLoseVideo.UseVisualStyleBackColor = True
        '
        'bWinVideo
        '
        Me.bWinVideo.AllowDrop = True
        Me.bWinVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bWinVideo.Image = CType(resources.GetObject("bWinVideo.Image"), System.Drawing.Image)
        Me.bWinVideo.Location = New System.Drawing.Point(294, 42)
        Me.bWinVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.bWinVideo.Name = "bWinVideo"
        Me.bWinVideo.Size = New System.Drawing.Size(27, 20)
        Me.bWinVideo.TabIndex = 2
        Me.bWinVideo.UseVisualStyleBackColor = True
        '
        'gDuringGame
        '
        Me.gDuringGame.BackColor = System.Drawing.Color.Transparent
        Me.gDuringGame.Controls.Add(Me.btnPlayIngameAudio)
        Me.gDuringGame.Controls.Add(Me.Label8)
        Me.gDuringGame.Controls.Add(Me.nMusicStartVolume)
        Me.gDuringGame.Controls.Add(Me.cbLinkWithIngameVideo)
        Me.gDuringGame.Controls.Add(Me.eBackgroundStart)
        Me.gDuringGame.Controls.Add(Me.Label21)
        Me.gDuringGame.Controls.Add(Me.Label17)
        Me.gDuringGame.Controls.Add(Me.tbIngameVideo)
        Me.gDuringGame.Controls.Add(Me.Label5)
        Me.gDuringGame.Controls.Add(Me.eHeaderLabel)
        Me.gDuringGame.Controls.Add(Me.eMusicStart)
        Me.gDuringGame.Controls.Add(Me.Label4)
        Me.gDuringGame.Controls.Add(Me.pbPreviewImage2)
        Me.gDuringGame.Controls.Add(Me.bBackgroundStartClear)
        Me.gDuringGame.Controls.Add(Me.bMusicStartClear)
        Me.gDuringGame.Controls.Add(Me.btnIngameVideoClear)
        Me.gDuringGame.Controls.Add(Me.bBackgroundStart)
        Me.gDuringGame.Controls.Add(Me.bMusicStart)
        Me.gDuringGame.Controls.Add(Me.btnIngameVideo)
        Me.gDuringGame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gDuringGame.Location = New System.Drawing.Point(7, 176)
        Me.gDuringGame.Name = "gDuringGame"
        Me.gDuringGame.Size = New System.Drawing.Size(431, 160)
        Me.gDuringGame.TabIndex = 1
        Me.gDuringGame.TabStop = False
        Me.gDuringGame.Text = "During the game:"
        '
        'btnPlayIngameAudio
        '
        Me.btnPlayIngameAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayIngameAudio.Image = CType(resources.GetObject("btnPlayIngameAudio.Image"), System.Drawing.Image)
        Me.btnPlayIngameAudio.Location = New System.Drawing.Point(295, 89)
        Me.btnPlayIngameAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayIngameAudio.Name = "btnPlayIngameAudio"
        Me.btnPlayIngameAudio.Size = New System.Drawing.Size(27, 20)
        Me.btnPlayIngameAudio.TabIndex = 54
        Me.btnPlayIngameAudio.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(192, 92)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Volume:"
        '
        'nMusicStartVolume
        '
        Me.nMusicStartVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nMusicStartVolume.Location = New System.Drawing.Point(240, 89)
        Me.nMusicStartVolume.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nMusicStartVolume.Name = "nMusicStartVolume"
        Me.nMusicStartVolume.Size = New System.Drawing.Size(53, 20)
        Me.nMusicStartVolume.TabIndex = 8
        '
        'cbLinkWithIngameVideo
        '
        Me.cbLinkWithIngameVideo.AutoSize = True
        Me.cbLinkWithIngameVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLinkWithIngameVideo.Location = New System.Drawing.Point(121, 138)
        Me.cbLinkWithIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.cbLinkWithIngameVideo.Name = "cbLinkWithIngameVideo"
        Me.cbLinkWithIngameVideo.Size = New System.Drawing.Size(162, 17)
        Me.cbLinkWithIngameVideo.TabIndex = 12
        Me.cbLinkWithIngameVideo.Text = "Link in-game video with timer"
        Me.cbLinkWithIngameVideo.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 117)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "In-game video:"
        '
        'tbIngameVideo
        '
        Me.tbIngameVideo.AllowDrop = True
        Me.tbIngameVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbIngameVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbIngameVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbIngameVideo.Location = New System.Drawing.Point(121, 114)
        Me.tbIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.tbIngameVideo.Name = "tbIngameVideo"
        Me.tbIngameVideo.ReadOnly = True
        Me.tbIngameVideo.Size = New System.Drawing.Size(171, 20)
        Me.tbIngameVideo.TabIndex = 9
        '
        'pbPreviewImage2
        '
        Me.pbPreviewImage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreviewImage2.Location = New System.Drawing.Point(352, 15)
        Me.pbPreviewImage2.Name = "pbPreviewImage2"
        Me.pbPreviewImage2.Size = New System.Drawing.Size(73, 47)
        Me.pbPreviewImage2.TabIndex = 18
        Me.pbPreviewImage2.TabStop = False
        '
        'bBackgroundStartClear
        '
        Me.bBackgroundStartClear.AllowDrop = True
        Me.bBackgroundStartClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBackgroundStartClear.ForeColor = System.Drawing.Color.Red
        Me.bBackgroundStartClear.Image = CType(resources.GetObject("bBackgroundStartClear.Image"), System.Drawing.Image)
        Me.bBackgroundStartClear.Location = New System.Drawing.Point(320, 42)
        Me.bBackgroundStartClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bBackgroundStartClear.Name = "bBackgroundStartClear"
        Me.bBackgroundStartClear.Size = New System.Drawing.Size(27, 20)
        Me.bBackgroundStartClear.TabIndex = 3
        Me.bBackgroundStartClear.UseVisualStyleBackColor = True
        '
        'bMusicStartClear
        '
        Me.bMusicStartClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMusicStartClear.ForeColor = System.Drawing.Color.Red
        Me.bMusicStartClear.Image = CType(resources.GetObject("bMusicStartClear.Image"), System.Drawing.Image)
        Me.bMusicStartClear.Location = New System.Drawing.Point(320, 66)
        Me.bMusicStartClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bMusicStartClear.Name = "bMusicStartClear"
        Me.bMusicStartClear.Size = New System.Drawing.Size(27, 20)
        Me.bMusicStartClear.TabIndex = 6
        Me.bMusicStartClear.UseVisualStyleBackColor = True
        '
        'btnIngameVideoClear
        '
        Me.btnIngameVideoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIngameVideoClear.ForeColor = System.Drawing.Color.Red
        Me.btnIngameVideoClear.Image = CType(resources.GetObject("btnIngameVideoClear.Image"), System.Drawing.Image)
        Me.btnIngameVideoClear.Location = New System.Drawing.Point(320, 113)
        Me.btnIngameVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.btnIngameVideoClear.Name = "btnIngameVideoClear"
        Me.btnIngameVideoClear.Size = New System.Drawing.Size(27, 21)
        Me.btnIngameVideoClear.TabIndex = 11
        Me.btnIngameVideoClear.UseVisualStyleBackColor = True
        '
        'bBackgroundStart
        '
        Me.bBackgroundStart.AllowDrop = True
        Me.bBackgroundStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBackgroundStart.Image = CType(resources.GetObject("bBackgroundStart.Image"), System.Drawing.Image)
        Me.bBackgroundStart.Location = New System.Drawing.Point(294, 42)
        Me.bBackgroundStart.Margin = New System.Windows.Forms.Padding(2)
        Me.bBackgroundStart.Name = "bBackgroundStart"
        Me.bBackgroundStart.Size = New System.Drawing.Size(27, 20)
        Me.bBackgroundStart.TabIndex = 2
        Me.bBackgroundStart.UseVisualStyleBackColor = True
        '
        'bMusicStart
        '
        Me.bMusicStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMusicStart.Image = CType(resources.GetObject("bMusicStart.Image"), System.Drawing.Image)
        Me.bMusicStart.Location = New System.Drawing.Point(294, 66)
        Me.bMusicStart.Margin = New System.Windows.Forms.Padding(2)
        Me.bMusicStart.Name = "bMusicStart"
        Me.bMusicStart.Size = New System.Drawing.Size(27, 20)
        Me.bMusicStart.TabIndex = 5
        Me.bMusicStart.UseVisualStyleBackColor = True
        '
        'btnIngameVideo
        '
        Me.btnIngameVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIngameVideo.Image = CType(resources.GetObject("btnIngameVideo.Image"), System.Drawing.Image)
        Me.btnIngameVideo.Location = New System.Drawing.Point(294, 113)
        Me.btnIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnIngameVideo.Name = "btnIngameVideo"
        Me.btnIngameVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnIngameVideo.TabIndex = 10
        Me.btnIngameVideo.UseVisualStyleBackColor = True
        '
        'ofdVideo
        '
        Me.ofdVideo.Filter = "Video files|*.mp4;*.avi;*.mov|All files|*.*"
        '
        'lStart1
        '
        Me.lStart1.BackColor = System.Drawing.Color.Transparent
        Me.lStart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStart1.Location = New System.Drawing.Point(20, 22)
        Me.lStart1.Margin = New System.Windows.Forms.Padding(0)
        Me.lStart1.Name = "lStart1"
        Me.lStart1.Size = New System.Drawing.Size(271, 28)
        Me.lStart1.TabIndex = 0
        Me.lStart1.Text = "Sample text"
        Me.lStart1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.uBackColor)
        Me.GroupBox5.Controls.Add(Me.uFontColor)
        Me.GroupBox5.Controls.Add(Me.cbShadow)
        Me.GroupBox5.Controls.Add(Me.btnPreview)
        Me.GroupBox5.Controls.Add(Me.cbBold)
        Me.GroupBox5.Controls.Add(Me.cbItalic)
        Me.GroupBox5.Controls.Add(Me.pFont)
        Me.GroupBox5.Controls.Add(Me.lStart1)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.pStart)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(7, 185)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(431, 282)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Basic room layout"
        '
        'uBackColor
        '
        Me.uBackColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.uBackColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uBackColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uBackColor.ColorPicker.Name = ""
        Me.uBackColor.ColorPicker.SelectedColor = System.Drawing.Color.Empty
        Me.uBackColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uBackColor.ColorPicker.TabIndex = 0
        Me.uBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uBackColor.Location = New System.Drawing.Point(122, 115)
        Me.uBackColor.Name = "uBackColor"
        Me.uBackColor.Size = New System.Drawing.Size(169, 23)
        Me.uBackColor.TabIndex = 3
        '
        'uFontColor
        '
        Me.uFontColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.uFontColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uFontColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uFontColor.ColorPicker.Name = ""
        Me.uFontColor.ColorPicker.SelectedColor = System.Drawing.Color.Empty
        Me.uFontColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uFontColor.ColorPicker.TabIndex = 0
        Me.uFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uFontColor.Location = New System.Drawing.Point(121, 89)
        Me.uFontColor.Name = "uFontColor"
        Me.uFontColor.Size = New System.Drawing.Size(170, 23)
        Me.uFontColor.TabIndex = 2
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Image = My.Resources.Resources.list_24
        Me.btnPreview.Location = New System.Drawing.Point(197, 172)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(95, 34)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Tag = "0"
        Me.btnPreview.Text = "Preview room &layout"
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'pStart
        '
        Me.pStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pStart.Location = New System.Drawing.Point(18, 19)
        Me.pStart.Name = "pStart"
        Me.pStart.Size = New System.Drawing.Size(275, 34)
        Me.pStart.TabIndex = 6
        Me.pStart.TabStop = False
        '
        'gWaitingRoom
        '
        Me.gWaitingRoom.BackColor = System.Drawing.Color.Transparent
        Me.gWaitingRoom.Controls.Add(Me.btnPlayWaitingAudio)
        Me.gWaitingRoom.Controls.Add(Me.Label9)
        Me.gWaitingRoom.Controls.Add(Me.cbStartTimerAfterIntro)
        Me.gWaitingRoom.Controls.Add(Me.nMusicWaitingVolume)
        Me.gWaitingRoom.Controls.Add(Me.Label12)
        Me.gWaitingRoom.Controls.Add(Me.eBackgroundIntro)
        Me.gWaitingRoom.Controls.Add(Me.eMusicWaiting)
        Me.gWaitingRoom.Controls.Add(Me.Label23)
        Me.gWaitingRoom.Controls.Add(Me.Label15)
        Me.gWaitingRoom.Controls.Add(Me.eWelcomeLabel)
        Me.gWaitingRoom.Controls.Add(Me.Label7)
        Me.gWaitingRoom.Controls.Add(Me.eIntroVideo)
        Me.gWaitingRoom.Controls.Add(Me.pbPreviewImage1)
        Me.gWaitingRoom.Controls.Add(Me.bMusicWaitingClear)
        Me.gWaitingRoom.Controls.Add(Me.bBackgroundIntroClear)
        Me.gWaitingRoom.Controls.Add(Me.bMusicWaiting)
        Me.gWaitingRoom.Controls.Add(Me.bBackgroundIntro)
        Me.gWaitingRoom.Controls.Add(Me.bIntroVideoClear)
        Me.gWaitingRoom.Controls.Add(Me.bIntroVideo)
        Me.gWaitingRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gWaitingRoom.Location = New System.Drawing.Point(7, 5)
        Me.gWaitingRoom.Name = "gWaitingRoom"
        Me.gWaitingRoom.Size = New System.Drawing.Size(431, 165)
        Me.gWaitingRoom.TabIndex = 0
        Me.gWaitingRoom.TabStop = False
        Me.gWaitingRoom.Text = "Waiting room:"
        '
        'btnPlayWaitingAudio
        '
        Me.btnPlayWaitingAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayWaitingAudio.Image = CType(resources.GetObject("btnPlayWaitingAudio.Image"), System.Drawing.Image)
        Me.btnPlayWaitingAudio.Location = New System.Drawing.Point(294, 89)
        Me.btnPlayWaitingAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayWaitingAudio.Name = "btnPlayWaitingAudio"
        Me.btnPlayWaitingAudio.Size = New System.Drawing.Size(27, 20)
        Me.btnPlayWaitingAudio.TabIndex = 9
        Me.btnPlayWaitingAudio.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(192, 92)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Volume:"
        '
        'cbStartTimerAfterIntro
        '
        Me.cbStartTimerAfterIntro.AutoSize = True
        Me.cbStartTimerAfterIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStartTimerAfterIntro.Location = New System.Drawing.Point(122, 137)
        Me.cbStartTimerAfterIntro.Margin = New System.Windows.Forms.Padding(2)
        Me.cbStartTimerAfterIntro.Name = "cbStartTimerAfterIntro"
        Me.cbStartTimerAfterIntro.Size = New System.Drawing.Size(175, 17)
        Me.cbStartTimerAfterIntro.TabIndex = 13
        Me.cbStartTimerAfterIntro.Text = "Start timer after intro video ends"
        Me.cbStartTimerAfterIntro.UseVisualStyleBackColor = True
        '
        'nMusicWaitingVolume
        '
        Me.nMusicWaitingVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nMusicWaitingVolume.Location = New System.Drawing.Point(240, 89)
        Me.nMusicWaitingVolume.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nMusicWaitingVolume.Name = "nMusicWaitingVolume"
        Me.nMusicWaitingVolume.Size = New System.Drawing.Size(53, 20)
        Me.nMusicWaitingVolume.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 70)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Looped music:"
        '
        'eBackgroundIntro
        '
        Me.eBackgroundIntro.AllowDrop = True
        Me.eBackgroundIntro.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eBackgroundIntro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eBackgroundIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eBackgroundIntro.Location = New System.Drawing.Point(122, 42)
        Me.eBackgroundIntro.Margin = New System.Windows.Forms.Padding(2)
        Me.eBackgroundIntro.Name = "eBackgroundIntro"
        Me.eBackgroundIntro.ReadOnly = True
        Me.eBackgroundIntro.Size = New System.Drawing.Size(171, 20)
        Me.eBackgroundIntro.TabIndex = 1
        '
        'eMusicWaiting
        '
        Me.eMusicWaiting.AllowDrop = True
        Me.eMusicWaiting.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eMusicWaiting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eMusicWaiting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eMusicWaiting.Location = New System.Drawing.Point(122, 66)
        Me.eMusicWaiting.Margin = New System.Windows.Forms.Padding(2)
        Me.eMusicWaiting.Name = "eMusicWaiting"
        Me.eMusicWaiting.ReadOnly = True
        Me.eMusicWaiting.Size = New System.Drawing.Size(171, 20)
        Me.eMusicWaiting.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 46)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(99, 13)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Background image:"
        '
        'pbPreviewImage1
        '
        Me.pbPreviewImage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreviewImage1.Location = New System.Drawing.Point(352, 12)
        Me.pbPreviewImage1.Name = "pbPreviewImage1"
        Me.pbPreviewImage1.Size = New System.Drawing.Size(73, 47)
        Me.pbPreviewImage1.TabIndex = 9
        Me.pbPreviewImage1.TabStop = False
        '
        'bMusicWaitingClear
        '
        Me.bMusicWaitingClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMusicWaitingClear.ForeColor = System.Drawing.Color.Red
        Me.bMusicWaitingClear.Image = CType(resources.GetObject("bMusicWaitingClear.Image"), System.Drawing.Image)
        Me.bMusicWaitingClear.Location = New System.Drawing.Point(320, 66)
        Me.bMusicWaitingClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bMusicWaitingClear.Name = "bMusicWaitingClear"
        Me.bMusicWaitingClear.Size = New System.Drawing.Size(27, 20)
        Me.bMusicWaitingClear.TabIndex = 6
        Me.bMusicWaitingClear.UseVisualStyleBackColor = True
        '
        'bBackgroundIntroClear
        '
        Me.bBackgroundIntroClear.AllowDrop = True
        Me.bBackgroundIntroClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBackgroundIntroClear.ForeColor = System.Drawing.Color.Red
        Me.bBackgroundIntroClear.Image = CType(resources.GetObject("bBackgroundIntroClear.Image"), System.Drawing.Image)
        Me.bBackgroundIntroClear.Location = New System.Drawing.Point(320, 42)
        Me.bBackgroundIntroClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bBackgroundIntroClear.Name = "bBackgroundIntroClear"
        Me.bBackgroundIntroClear.Size = New System.Drawing.Size(27, 20)
        Me.bBackgroundIntroClear.TabIndex = 3
        Me.bBackgroundIntroClear.UseVisualStyleBackColor = True
        '
        'bMusicWaiting
        '
        Me.bMusicWaiting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMusicWaiting.Image = CType(resources.GetObject("bMusicWaiting.Image"), System.Drawing.Image)
        Me.bMusicWaiting.Location = New System.Drawing.Point(294, 66)
        Me.bMusicWaiting.Margin = New System.Windows.Forms.Padding(2)
        Me.bMusicWaiting.Name = "bMusicWaiting"
        Me.bMusicWaiting.Size = New System.Drawing.Size(27, 20)
        Me.bMusicWaiting.TabIndex = 5
        Me.bMusicWaiting.UseVisualStyleBackColor = True
        '
        'bBackgroundIntro
        '
        Me.bBackgroundIntro.AllowDrop = True
        Me.bBackgroundIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBackgroundIntro.Image = CType(resources.GetObject("bBackgroundIntro.Image"), System.Drawing.Image)
        Me.bBackgroundIntro.Location = New System.Drawing.Point(294, 42)
        Me.bBackgroundIntro.Margin = New System.Windows.Forms.Padding(2)
        Me.bBackgroundIntro.Name = "bBackgroundIntro"
        Me.bBackgroundIntro.Size = New System.Drawing.Size(27, 20)
        Me.bBackgroundIntro.TabIndex = 2
        Me.bBackgroundIntro.UseVisualStyleBackColor = True
        '
        'bIntroVideoClear
        '
        Me.bIntroVideoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bIntroVideoClear.ForeColor = System.Drawing.Color.Red
        Me.bIntroVideoClear.Image = CType(resources.GetObject("bIntroVideoClear.Image"), System.Drawing.Image)
        Me.bIntroVideoClear.Location = New System.Drawing.Point(320, 112)
        Me.bIntroVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bIntroVideoClear.Name = "bIntroVideoClear"
        Me.bIntroVideoClear.Size = New System.Drawing.Size(27, 21)
        Me.bIntroVideoClear.TabIndex = 12
        Me.bIntroVideoClear.UseVisualStyleBackColor = True
        '
        'bIntroVideo
        '
        Me.bIntroVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bIntroVideo.Image = CType(resources.GetObject("bIntroVideo.Image"), System.Drawing.Image)
        Me.bIntroVideo.Location = New System.Drawing.Point(294, 112)
        Me.bIntroVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.bIntroVideo.Name = "bIntroVideo"
        Me.bIntroVideo.Size = New System.Drawing.Size(27, 21)
        Me.bIntroVideo.TabIndex = 11
        Me.bIntroVideo.UseVisualStyleBackColor = True
        '
        'lDemoMode
        '
        Me.lDemoMode.BackColor = System.Drawing.Color.Red
        Me.lDemoMode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lDemoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDemoMode.ForeColor = System.Drawing.Color.White
        Me.lDemoMode.Location = New System.Drawing.Point(0, 561)
        Me.lDemoMode.Name = "lDemoMode"
        Me.lDemoMode.Size = New System.Drawing.Size(471, 13)
        Me.lDemoMode.TabIndex = 8
        Me.lDemoMode.Text = "Demo mode"
        Me.lDemoMode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lDemoMode.Visible = False
        '
        'demoTimer
        '
        Me.demoTimer.Interval = 60000
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.GridEX1)
        Me.GroupBox7.Controls.Add(Me.btnRemoveScript)
        Me.GroupBox7.Controls.Add(Me.btnAddScript)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(431, 462)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Actions"
        '
        'GridEX1
        '
        Me.GridEX1.AllowCardSizing = False
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridEX1.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX1.BackColor = System.Drawing.SystemColors.Control
        Me.GridEX1.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.GridEX1.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.ContextMenuStrip = Me.cmHint
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.UseSolidStyle
        Me.GridEX1.FocusStyle = Janus.Windows.GridEX.FocusStyle.ContinuousCell
        Me.GridEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEX1.GridLineColor = System.Drawing.Color.White
        Me.GridEX1.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.GridEX1.Location = New System.Drawing.Point(6, 19)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX1.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX1.SelectedFormatStyle.Alpha = 0
        Me.GridEX1.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.GridEX1.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Translucent
        Me.GridEX1.Size = New System.Drawing.Size(420, 399)
        Me.GridEX1.TabIndex = 0
        Me.GridEX1.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmHint
        '
        Me.cmHint.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmHint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddHint, Me.tsmEditHint, Me.ToolStripSeparator1, Me.tsmDeleteHint})
        Me.cmHint.Name = "cm"
        Me.cmHint.Size = New System.Drawing.Size(152, 100)
        '
        'tsmAddHint
        '
        Me.tsmAddHint.Image = My.Resources.Resources.engineering_24
        Me.tsmAddHint.Name = "tsmAddHint"
        Me.tsmAddHint.Size = New System.Drawing.Size(151, 30)
        Me.tsmAddHint.Text = "Add action"
        '
        'tsmEditHint
        '
        Me.tsmEditHint.Image = My.Resources.Resources.support_24
        Me.tsmEditHint.Name = "tsmEditHint"
        Me.tsmEditHint.Size = New System.Drawing.Size(151, 30)
        Me.tsmEditHint.Text = "Edit action"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(148, 6)
        '
        'tsmDeleteHint
        '
        Me.tsmDeleteHint.Image = My.Resources.Resources.engineering_delete24
        Me.tsmDeleteHint.Name = "tsmDeleteHint"
        Me.tsmDeleteHint.Size = New System.Drawing.Size(151, 30)
        Me.tsmDeleteHint.Text = "Delete action"
        '
        'btnRemoveScript
        '
        Me.btnRemoveScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveScript.Image = My.Resources.Resources.engineering_delete24
        Me.btnRemoveScript.Location = New System.Drawing.Point(232, 423)
        Me.btnRemoveScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveScript.Name = "btnRemoveScript"
        Me.btnRemoveScript.Size = New System.Drawing.Size(95, 34)
        Me.btnRemoveScript.TabIndex = 2
        Me.btnRemoveScript.Tag = "0"
        Me.btnRemoveScript.Text = "Delete action"
        Me.btnRemoveScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveScript.UseVisualStyleBackColor = True
        '
        'btnAddScript
        '
        Me.btnAddScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddScript.Image = My.Resources.Resources.engineering_24
        Me.btnAddScript.Location = New System.Drawing.Point(331, 423)
        Me.btnAddScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddScript.Name = "btnAddScript"
        Me.btnAddScript.Size = New System.Drawing.Size(95, 34)
        Me.btnAddScript.TabIndex = 1
        Me.btnAddScript.Tag = "0"
        Me.btnAddScript.Text = "Add action"
        Me.btnAddScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddScript.UseVisualStyleBackColor = True
        '
        'lHAMStatus
        '
        Me.lHAMStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lHAMStatus.BackColor = System.Drawing.Color.SteelBlue
        Me.lHAMStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lHAMStatus.ForeColor = System.Drawing.Color.White
        Me.lHAMStatus.Location = New System.Drawing.Point(351, 5)
        Me.lHAMStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lHAMStatus.Name = "lHAMStatus"
        Me.lHAMStatus.Size = New System.Drawing.Size(112, 22)
        Me.lHAMStatus.TabIndex = 21
        Me.lHAMStatus.Tag = "1"
        Me.lHAMStatus.Text = "Initialize Z-Wave..."
        Me.lHAMStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lHAMStatus.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "workflow-24.png")
        Me.ImageList1.Images.SetKeyName(1, "picture-24.png")
        Me.ImageList1.Images.SetKeyName(2, "engineering-24.png")
        '
        'UiTab1
        '
        Me.UiTab1.ImageList = Me.ImageList1
        Me.UiTab1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiTab1.Location = New System.Drawing.Point(12, 12)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(449, 504)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GroupBox1)
        Me.UiTabPage1.Controls.Add(Me.GroupBox5)
        Me.UiTabPage1.ImageIndex = 0
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(445, 470)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "General"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.gWaitingRoom)
        Me.UiTabPage2.Controls.Add(Me.gDuringGame)
        Me.UiTabPage2.Controls.Add(Me.gEndGame)
        Me.UiTabPage2.ImageIndex = 1
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(445, 470)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Atmosphere"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.GroupBox7)
        Me.UiTabPage3.ImageIndex = 2
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(445, 470)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Actions"
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu.Image = My.Resources.Resources.previous_24
        Me.btnMainMenu.Location = New System.Drawing.Point(13, 521)
        Me.btnMainMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(95, 34)
        Me.btnMainMenu.TabIndex = 22
        Me.btnMainMenu.Tag = "0"
        Me.btnMainMenu.Text = "Return to &main menu"
        Me.btnMainMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMainMenu.UseVisualStyleBackColor = True
        '
        'btnConfig
        '
        Me.btnConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfig.Image = My.Resources.Resources.support_24
        Me.btnConfig.Location = New System.Drawing.Point(170, 521)
        Me.btnConfig.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(95, 34)
        Me.btnConfig.TabIndex = 4
        Me.btnConfig.Tag = "0"
        Me.btnConfig.Text = "&Room settings"
        Me.btnConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'btnPlayRoom
        '
        Me.btnPlayRoom.Image = My.Resources.Resources.flash_on_24
        Me.btnPlayRoom.Location = New System.Drawing.Point(368, 521)
        Me.btnPlayRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayRoom.Name = "btnPlayRoom"
        Me.btnPlayRoom.Size = New System.Drawing.Size(95, 34)
        Me.btnPlayRoom.TabIndex = 1
        Me.btnPlayRoom.Tag = "0"
        Me.btnPlayRoom.Text = "&Play room"
        Me.btnPlayRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlayRoom.UseVisualStyleBackColor = True
        '
        'btnScriptEditor
        '
        Me.btnScriptEditor.Image = My.Resources.Resources.workflow_24
        Me.btnScriptEditor.Location = New System.Drawing.Point(269, 521)
        Me.btnScriptEditor.Margin = New System.Windows.Forms.Padding(2)
        Me.btnScriptEditor.Name = "btnScriptEditor"
        Me.btnScriptEditor.Size = New System.Drawing.Size(95, 34)
        Me.btnScriptEditor.TabIndex = 3
        Me.btnScriptEditor.Tag = "0"
        Me.btnScriptEditor.Text = "&Advanced script editor"
        Me.btnScriptEditor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScriptEditor.UseVisualStyleBackColor = True
        '
        'newRoomWizard3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(471, 574)
        Me.Controls.Add(Me.btnMainMenu)
        Me.Controls.Add(Me.btnConfig)
        Me.Controls.Add(Me.lHAMStatus)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.lDemoMode)
        Me.Controls.Add(Me.btnPlayRoom)
        Me.Controls.Add(Me.btnScriptEditor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "newRoomWizard3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room editor"
        CType(Me.nMinutes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nAlertSoundVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nNumberOfHints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gEndGame.ResumeLayout(False)
        Me.gEndGame.PerformLayout()
        Me.gDuringGame.ResumeLayout(False)
        Me.gDuringGame.PerformLayout()
        CType(Me.nMusicStartVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreviewImage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gWaitingRoom.ResumeLayout(False)
        Me.gWaitingRoom.PerformLayout()
        CType(Me.nMusicWaitingVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreviewImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmHint.ResumeLayout(False)
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nMinutes1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pFont As Janus.Windows.EditControls.UIFontPicker
    Friend WithEvents ofdImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents eMusicStart As System.Windows.Forms.TextBox
    Friend WithEvents bMusicStart As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eBackgroundStart As System.Windows.Forms.TextBox
    Friend WithEvents bBackgroundStart As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ofdMusic As System.Windows.Forms.OpenFileDialog
    Friend WithEvents gEndGame As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents eLoseMessage As System.Windows.Forms.TextBox
    Friend WithEvents eWinMessage As System.Windows.Forms.TextBox
    Friend WithEvents eIntroVideo As System.Windows.Forms.TextBox
    Friend WithEvents bIntroVideo As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents gDuringGame As System.Windows.Forms.GroupBox
    Friend WithEvents ofdVideo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents eWelcomeLabel As System.Windows.Forms.TextBox
    Friend WithEvents pStart As System.Windows.Forms.PictureBox
    Friend WithEvents lStart1 As System.Windows.Forms.Label
    Friend WithEvents cbShadow As System.Windows.Forms.CheckBox
    Friend WithEvents cbItalic As System.Windows.Forms.CheckBox
    Friend WithEvents cbBold As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents eHeaderLabel As System.Windows.Forms.TextBox
    Friend WithEvents eLoseVideo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents eWinVideo As System.Windows.Forms.TextBox
    Friend WithEvents bLoseVideo As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents bWinVideo As System.Windows.Forms.Button
    Friend WithEvents btnPlayRoom As System.Windows.Forms.Button
    Friend WithEvents btnScriptEditor As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents cbShowHours As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nNumberOfHints As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbHint As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbLinkWithIngameVideo As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbIngameVideo As System.Windows.Forms.TextBox
    Friend WithEvents btnIngameVideo As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents gWaitingRoom As System.Windows.Forms.GroupBox
    Friend WithEvents lDemoMode As System.Windows.Forms.Label
    Friend WithEvents demoTimer As System.Windows.Forms.Timer
    Friend WithEvents pbPreviewImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRemoveScript As System.Windows.Forms.Button
End Class
