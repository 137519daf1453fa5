<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newRoomWizard2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newRoomWizard2))
        Me.nMinutes1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        Me.cBackColor = New System.Windows.Forms.ComboBox()
        Me.cFontColor = New System.Windows.Forms.ComboBox()
        Me.eIntroVideo = New System.Windows.Forms.TextBox()
        Me.bIntroVideo = New System.Windows.Forms.Button()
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
        Me.bMusicStart = New System.Windows.Forms.Button()
        Me.eBackgroundStart = New System.Windows.Forms.TextBox()
        Me.bBackgroundStart = New System.Windows.Forms.Button()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.ofdMusic = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bLoseVideoClear = New System.Windows.Forms.Button()
        Me.bWinVideoClear = New System.Windows.Forms.Button()
        Me.eLoseVideo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.eWinVideo = New System.Windows.Forms.TextBox()
        Me.bLoseVideo = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.bWinVideo = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.eLoseMessage = New System.Windows.Forms.TextBox()
        Me.eWinMessage = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.bBackgroundStartClear = New System.Windows.Forms.Button()
        Me.bMusicStartClear = New System.Windows.Forms.Button()
        Me.btnIngameVideoClear = New System.Windows.Forms.Button()
        Me.cbLinkWithIngameVideo = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbIngameVideo = New System.Windows.Forms.TextBox()
        Me.btnIngameVideo = New System.Windows.Forms.Button()
        Me.ofdVideo = New System.Windows.Forms.OpenFileDialog()
        Me.lStart1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.pbPreviewImage = New System.Windows.Forms.PictureBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.pStart = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.bBackgroundIntroClear = New System.Windows.Forms.Button()
        Me.eBackgroundIntro = New System.Windows.Forms.TextBox()
        Me.bBackgroundIntro = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.bIntroVideoClear = New System.Windows.Forms.Button()
        Me.lDemoMode = New System.Windows.Forms.Label()
        Me.demoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnRemoveScript = New System.Windows.Forms.Button()
        Me.btnAddScript = New System.Windows.Forms.Button()
        Me.tvHints = New System.Windows.Forms.TreeView()
        Me.cmHint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAddHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDeleteHint = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExportRoom = New System.Windows.Forms.Button()
        Me.btnPlayRoom = New System.Windows.Forms.Button()
        Me.btnScriptEditor = New System.Windows.Forms.Button()
        Me.lHAMStatus = New System.Windows.Forms.Label()
        CType(Me.nMinutes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nNumberOfHints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.cmHint.SuspendLayout()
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
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 151)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General settings:"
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
        Me.Label16.Location = New System.Drawing.Point(16, 118)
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
        Me.nNumberOfHints.Location = New System.Drawing.Point(121, 116)
        Me.nNumberOfHints.Name = "nNumberOfHints"
        Me.nNumberOfHints.Size = New System.Drawing.Size(73, 20)
        Me.nNumberOfHints.TabIndex = 7
        Me.nNumberOfHints.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbHint
        '
        Me.cbHint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHint.FormattingEnabled = True
        Me.cbHint.Items.AddRange(New Object() {"None", "Button only", "Button with counter"})
        Me.cbHint.Location = New System.Drawing.Point(121, 89)
        Me.cbHint.Name = "cbHint"
        Me.cbHint.Size = New System.Drawing.Size(171, 21)
        Me.cbHint.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 93)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Hint style:"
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
        'cBackColor
        '
        Me.cBackColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cBackColor.FormattingEnabled = True
        Me.cBackColor.Location = New System.Drawing.Point(121, 116)
        Me.cBackColor.Name = "cBackColor"
        Me.cBackColor.Size = New System.Drawing.Size(205, 21)
        Me.cBackColor.Sorted = True
        Me.cBackColor.TabIndex = 3
        '
        'cFontColor
        '
        Me.cFontColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFontColor.FormattingEnabled = True
        Me.cFontColor.Location = New System.Drawing.Point(121, 89)
        Me.cFontColor.Name = "cFontColor"
        Me.cFontColor.Size = New System.Drawing.Size(205, 21)
        Me.cFontColor.Sorted = True
        Me.cFontColor.TabIndex = 2
        '
        'eIntroVideo
        '
        Me.eIntroVideo.AllowDrop = True
        Me.eIntroVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.eIntroVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.eIntroVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eIntroVideo.Location = New System.Drawing.Point(122, 66)
        Me.eIntroVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.eIntroVideo.Name = "eIntroVideo"
        Me.eIntroVideo.ReadOnly = True
        Me.eIntroVideo.Size = New System.Drawing.Size(171, 20)
        Me.eIntroVideo.TabIndex = 4
        '
        'bIntroVideo
        '
        Me.bIntroVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bIntroVideo.Image = CType(resources.GetObject("bIntroVideo.Image"), System.Drawing.Image)
        Me.bIntroVideo.Location = New System.Drawing.Point(294, 65)
        Me.bIntroVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.bIntroVideo.Name = "bIntroVideo"
        Me.bIntroVideo.Size = New System.Drawing.Size(27, 21)
        Me.bIntroVideo.TabIndex = 5
        Me.bIntroVideo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 69)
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
        Me.pFont.Size = New System.Drawing.Size(205, 22)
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
        'ofdImage
        '
        Me.ofdImage.Filter = "Image files|*.jpg;*.png;*.bmp|All files|*.*"
        '
        'ofdMusic
        '
        Me.ofdMusic.Filter = "Audio files|*.mp3;*.wav|All files|*.*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bLoseVideoClear)
        Me.GroupBox3.Controls.Add(Me.bWinVideoClear)
        Me.GroupBox3.Controls.Add(Me.eLoseVideo)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.eWinVideo)
        Me.GroupBox3.Controls.Add(Me.bLoseVideo)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.bWinVideo)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.eLoseMessage)
        Me.GroupBox3.Controls.Add(Me.eWinMessage)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 437)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 122)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "End of the game:"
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.bBackgroundStartClear)
        Me.GroupBox4.Controls.Add(Me.bMusicStartClear)
        Me.GroupBox4.Controls.Add(Me.btnIngameVideoClear)
        Me.GroupBox4.Controls.Add(Me.cbLinkWithIngameVideo)
        Me.GroupBox4.Controls.Add(Me.eBackgroundStart)
        Me.GroupBox4.Controls.Add(Me.bBackgroundStart)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.bMusicStart)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.tbIngameVideo)
        Me.GroupBox4.Controls.Add(Me.btnIngameVideo)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.eHeaderLabel)
        Me.GroupBox4.Controls.Add(Me.eMusicStart)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 273)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(352, 158)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "During the game:"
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
        Me.btnIngameVideoClear.Location = New System.Drawing.Point(320, 99)
        Me.btnIngameVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.btnIngameVideoClear.Name = "btnIngameVideoClear"
        Me.btnIngameVideoClear.Size = New System.Drawing.Size(27, 21)
        Me.btnIngameVideoClear.TabIndex = 9
        Me.btnIngameVideoClear.UseVisualStyleBackColor = True
        '
        'cbLinkWithIngameVideo
        '
        Me.cbLinkWithIngameVideo.AutoSize = True
        Me.cbLinkWithIngameVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLinkWithIngameVideo.Location = New System.Drawing.Point(121, 124)
        Me.cbLinkWithIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.cbLinkWithIngameVideo.Name = "cbLinkWithIngameVideo"
        Me.cbLinkWithIngameVideo.Size = New System.Drawing.Size(188, 17)
        Me.cbLinkWithIngameVideo.TabIndex = 10
        Me.cbLinkWithIngameVideo.Text = "Link in-game video with room-timer"
        Me.cbLinkWithIngameVideo.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 103)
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
        Me.tbIngameVideo.Location = New System.Drawing.Point(121, 100)
        Me.tbIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.tbIngameVideo.Name = "tbIngameVideo"
        Me.tbIngameVideo.ReadOnly = True
        Me.tbIngameVideo.Size = New System.Drawing.Size(171, 20)
        Me.tbIngameVideo.TabIndex = 7
        '
        'btnIngameVideo
        '
        Me.btnIngameVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIngameVideo.Image = CType(resources.GetObject("btnIngameVideo.Image"), System.Drawing.Image)
        Me.btnIngameVideo.Location = New System.Drawing.Point(294, 99)
        Me.btnIngameVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnIngameVideo.Name = "btnIngameVideo"
        Me.btnIngameVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnIngameVideo.TabIndex = 8
        Me.btnIngameVideo.UseVisualStyleBackColor = True
        '
        'ofdVideo
        '
        Me.ofdVideo.Filter = "Video files|*.mp4;*.avi;*.mov|All files|*.*"
        '
        'lStart1
        '
        Me.lStart1.AllowDrop = True
        Me.lStart1.BackColor = System.Drawing.Color.Transparent
        Me.lStart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStart1.Location = New System.Drawing.Point(21, 22)
        Me.lStart1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lStart1.Name = "lStart1"
        Me.lStart1.Size = New System.Drawing.Size(302, 28)
        Me.lStart1.TabIndex = 0
        Me.lStart1.Text = "Sample text"
        Me.lStart1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.pbPreviewImage)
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
        Me.GroupBox5.Controls.Add(Me.cFontColor)
        Me.GroupBox5.Controls.Add(Me.cBackColor)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(370, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(332, 219)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Basic room layout"
        '
        'pbPreviewImage
        '
        Me.pbPreviewImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreviewImage.Location = New System.Drawing.Point(1, 103)
        Me.pbPreviewImage.Name = "pbPreviewImage"
        Me.pbPreviewImage.Size = New System.Drawing.Size(168, 115)
        Me.pbPreviewImage.TabIndex = 9
        Me.pbPreviewImage.TabStop = False
        Me.pbPreviewImage.Visible = False
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Image = My.Resources.Resources.list_24
        Me.btnPreview.Location = New System.Drawing.Point(228, 175)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(98, 34)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Tag = "0"
        Me.btnPreview.Text = "Preview room layout"
        Me.btnPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'pStart
        '
        Me.pStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pStart.Location = New System.Drawing.Point(18, 19)
        Me.pStart.Name = "pStart"
        Me.pStart.Size = New System.Drawing.Size(308, 34)
        Me.pStart.TabIndex = 6
        Me.pStart.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.bBackgroundIntroClear)
        Me.GroupBox6.Controls.Add(Me.eBackgroundIntro)
        Me.GroupBox6.Controls.Add(Me.bBackgroundIntro)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.bIntroVideoClear)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.eWelcomeLabel)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.eIntroVideo)
        Me.GroupBox6.Controls.Add(Me.bIntroVideo)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 169)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(352, 98)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Waiting room:"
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
        'bIntroVideoClear
        '
        Me.bIntroVideoClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bIntroVideoClear.ForeColor = System.Drawing.Color.Red
        Me.bIntroVideoClear.Image = CType(resources.GetObject("bIntroVideoClear.Image"), System.Drawing.Image)
        Me.bIntroVideoClear.Location = New System.Drawing.Point(320, 65)
        Me.bIntroVideoClear.Margin = New System.Windows.Forms.Padding(2)
        Me.bIntroVideoClear.Name = "bIntroVideoClear"
        Me.bIntroVideoClear.Size = New System.Drawing.Size(27, 21)
        Me.bIntroVideoClear.TabIndex = 6
        Me.bIntroVideoClear.UseVisualStyleBackColor = True
        '
        'lDemoMode
        '
        Me.lDemoMode.BackColor = System.Drawing.Color.Red
        Me.lDemoMode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lDemoMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDemoMode.ForeColor = System.Drawing.Color.White
        Me.lDemoMode.Location = New System.Drawing.Point(0, 563)
        Me.lDemoMode.Name = "lDemoMode"
        Me.lDemoMode.Size = New System.Drawing.Size(710, 13)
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
        Me.GroupBox7.Controls.Add(Me.btnRemoveScript)
        Me.GroupBox7.Controls.Add(Me.btnAddScript)
        Me.GroupBox7.Controls.Add(Me.tvHints)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(370, 237)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(332, 283)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Actions"
        '
        'btnRemoveScript
        '
        Me.btnRemoveScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveScript.Image = My.Resources.Resources.engineering_delete24
        Me.btnRemoveScript.Location = New System.Drawing.Point(248, 242)
        Me.btnRemoveScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveScript.Name = "btnRemoveScript"
        Me.btnRemoveScript.Size = New System.Drawing.Size(78, 34)
        Me.btnRemoveScript.TabIndex = 1
        Me.btnRemoveScript.Tag = "0"
        Me.btnRemoveScript.Text = "Delete action"
        Me.btnRemoveScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveScript.UseVisualStyleBackColor = True
        '
        'btnAddScript
        '
        Me.btnAddScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddScript.Image = My.Resources.Resources.engineering_24
        Me.btnAddScript.Location = New System.Drawing.Point(166, 242)
        Me.btnAddScript.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddScript.Name = "btnAddScript"
        Me.btnAddScript.Size = New System.Drawing.Size(78, 34)
        Me.btnAddScript.TabIndex = 0
        Me.btnAddScript.Tag = "0"
        Me.btnAddScript.Text = "Add action"
        Me.btnAddScript.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddScript.UseVisualStyleBackColor = True
        '
        'tvHints
        '
        Me.tvHints.ContextMenuStrip = Me.cmHint
        Me.tvHints.Dock = System.Windows.Forms.DockStyle.Top
        Me.tvHints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvHints.Location = New System.Drawing.Point(3, 16)
        Me.tvHints.Margin = New System.Windows.Forms.Padding(2)
        Me.tvHints.Name = "tvHints"
        Me.tvHints.Size = New System.Drawing.Size(326, 222)
        Me.tvHints.TabIndex = 1
        '
        'cmHint
        '
        Me.cmHint.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmHint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddHint, Me.tsmEditHint, Me.ToolStripSeparator1, Me.tsmDeleteHint})
        Me.cmHint.Name = "cm"
        Me.cmHint.Size = New System.Drawing.Size(140, 100)
        '
        'tsmAddHint
        '
        Me.tsmAddHint.Image = My.Resources.Resources.engineering_24
        Me.tsmAddHint.Name = "tsmAddHint"
        Me.tsmAddHint.Size = New System.Drawing.Size(139, 30)
        Me.tsmAddHint.Text = "Add hint"
        '
        'tsmEditHint
        '
        Me.tsmEditHint.Image = My.Resources.Resources.search_24
        Me.tsmEditHint.Name = "tsmEditHint"
        Me.tsmEditHint.Size = New System.Drawing.Size(139, 30)
        Me.tsmEditHint.Text = "Edit hint"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(136, 6)
        '
        'tsmDeleteHint
        '
        Me.tsmDeleteHint.Image = My.Resources.Resources.engineering_delete24
        Me.tsmDeleteHint.Name = "tsmDeleteHint"
        Me.tsmDeleteHint.Size = New System.Drawing.Size(139, 30)
        Me.tsmDeleteHint.Text = "Delete hint"
        '
        'btnExportRoom
        '
        Me.btnExportRoom.Image = My.Resources.Resources.export_24
        Me.btnExportRoom.Location = New System.Drawing.Point(508, 525)
        Me.btnExportRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExportRoom.Name = "btnExportRoom"
        Me.btnExportRoom.Size = New System.Drawing.Size(95, 34)
        Me.btnExportRoom.TabIndex = 7
        Me.btnExportRoom.Tag = "0"
        Me.btnExportRoom.Text = "Export room"
        Me.btnExportRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportRoom.UseVisualStyleBackColor = True
        '
        'btnPlayRoom
        '
        Me.btnPlayRoom.Image = My.Resources.Resources.flash_on_24
        Me.btnPlayRoom.Location = New System.Drawing.Point(607, 525)
        Me.btnPlayRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayRoom.Name = "btnPlayRoom"
        Me.btnPlayRoom.Size = New System.Drawing.Size(95, 34)
        Me.btnPlayRoom.TabIndex = 6
        Me.btnPlayRoom.Tag = "0"
        Me.btnPlayRoom.Text = "&Play room"
        Me.btnPlayRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlayRoom.UseVisualStyleBackColor = True
        '
        'btnScriptEditor
        '
        Me.btnScriptEditor.Image = My.Resources.Resources.workflow_24
        Me.btnScriptEditor.Location = New System.Drawing.Point(409, 525)
        Me.btnScriptEditor.Margin = New System.Windows.Forms.Padding(2)
        Me.btnScriptEditor.Name = "btnScriptEditor"
        Me.btnScriptEditor.Size = New System.Drawing.Size(95, 34)
        Me.btnScriptEditor.TabIndex = 8
        Me.btnScriptEditor.Tag = "0"
        Me.btnScriptEditor.Text = "&Advanced script editor"
        Me.btnScriptEditor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScriptEditor.UseVisualStyleBackColor = True
        '
        'lHAMStatus
        '
        Me.lHAMStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lHAMStatus.BackColor = System.Drawing.Color.SteelBlue
        Me.lHAMStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lHAMStatus.ForeColor = System.Drawing.Color.White
        Me.lHAMStatus.Location = New System.Drawing.Point(590, 5)
        Me.lHAMStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lHAMStatus.Name = "lHAMStatus"
        Me.lHAMStatus.Size = New System.Drawing.Size(112, 22)
        Me.lHAMStatus.TabIndex = 21
        Me.lHAMStatus.Tag = "1"
        Me.lHAMStatus.Text = "Initialize Z-Wave..."
        Me.lHAMStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lHAMStatus.Visible = False
        '
        'newRoomWizard2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(710, 576)
        Me.Controls.Add(Me.lHAMStatus)
        Me.Controls.Add(Me.btnExportRoom)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.lDemoMode)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnPlayRoom)
        Me.Controls.Add(Me.btnScriptEditor)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "newRoomWizard2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room editor"
        CType(Me.nMinutes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nNumberOfHints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.cmHint.ResumeLayout(False)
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents eLoseMessage As System.Windows.Forms.TextBox
    Friend WithEvents eWinMessage As System.Windows.Forms.TextBox
    Friend WithEvents eIntroVideo As System.Windows.Forms.TextBox
    Friend WithEvents bIntroVideo As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ofdVideo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cBackColor As System.Windows.Forms.ComboBox
    Friend WithEvents cFontColor As System.Windows.Forms.ComboBox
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
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lDemoMode As System.Windows.Forms.Label
    Friend WithEvents demoTimer As System.Windows.Forms.Timer
    Friend WithEvents pbPreviewImage As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents tvHints As System.Windows.Forms.TreeView
    Friend WithEvents btnRemoveScript As System.Windows.Forms.Button
    Friend WithEvents btnAddScript As System.Windows.Forms.Button
    Friend WithEvents bLoseVideoClear As System.Windows.Forms.Button
    Friend WithEvents bWinVideoClear As System.Windows.Forms.Button
    Friend WithEvents bBackgroundStartClear As System.Windows.Forms.Button
    Friend WithEvents bMusicStartClear As System.Windows.Forms.Button
    Friend WithEvents btnIngameVideoClear As System.Windows.Forms.Button
    Friend WithEvents bIntroVideoClear As System.Windows.Forms.Button
    Friend WithEvents cmHint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAddHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmDeleteHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bAlertSoundClear As System.Windows.Forms.Button
    Friend WithEvents bAlertSound As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents eAlertSound As System.Windows.Forms.TextBox
    Friend WithEvents bBackgroundIntroClear As System.Windows.Forms.Button
    Friend WithEvents eBackgroundIntro As System.Windows.Forms.TextBox
    Friend WithEvents bBackgroundIntro As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnExportRoom As System.Windows.Forms.Button
    Friend WithEvents lHAMStatus As System.Windows.Forms.Label
End Class
