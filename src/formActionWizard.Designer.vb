Partial Class formActionWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formActionWizard))
        Me.tbMessage = New System.Windows.Forms.TextBox()
        Me.tbAudioFile = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbVideoFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbImageFile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nHideAfterSeconds = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbDecreaseHintCounter = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.ofdVideo = New System.Windows.Forms.OpenFileDialog()
        Me.ofdMusic = New System.Windows.Forms.OpenFileDialog()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.gbGeneral = New System.Windows.Forms.GroupBox()
        Me.cbClueCategory = New System.Windows.Forms.ComboBox()
        Me.cbClueCategoryImages = New Janus.Windows.EditControls.UIComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.gAfterAction = New System.Windows.Forms.GroupBox()
        Me.cFollowUpAction = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbClearMediaObjects = New System.Windows.Forms.CheckBox()
        Me.cbClearNonMediaObjects = New System.Windows.Forms.CheckBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.bClearFollowUpAction = New System.Windows.Forms.Button()
        Me.gbTrigger = New System.Windows.Forms.GroupBox()
        Me.cHAMSensorType = New System.Windows.Forms.ComboBox()
        Me.bClearHAMSensor = New System.Windows.Forms.Button()
        Me.cHAMSensor = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nTimedAfter = New System.Windows.Forms.NumericUpDown()
        Me.pbTriggerType = New System.Windows.Forms.PictureBox()
        Me.rbManual = New System.Windows.Forms.RadioButton()
        Me.rbHAM = New System.Windows.Forms.RadioButton()
        Me.rbKeypad = New System.Windows.Forms.RadioButton()
        Me.rbTimed = New System.Windows.Forms.RadioButton()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.gAction = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cbPrintOn = New System.Windows.Forms.ComboBox()
        Me.cEndGameAction = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbPrintFile = New System.Windows.Forms.TextBox()
        Me.btnClearPrintFile = New System.Windows.Forms.Button()
        Me.btnBrowsePrintFile = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nJumpToTimer = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nChangeTimer = New System.Windows.Forms.NumericUpDown()
        Me.cbFullScreenImage = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nAudioVolume = New System.Windows.Forms.NumericUpDown()
        Me.cbTrackStatistics = New System.Windows.Forms.CheckBox()
        Me.cbAudioLoop = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nFlickerInterval = New System.Windows.Forms.NumericUpDown()
        Me.uFontColor = New Janus.Windows.EditControls.UIColorButton()
        Me.cbFlickeringImage = New System.Windows.Forms.CheckBox()
        Me.cbRemoveAllButtons = New System.Windows.Forms.CheckBox()
        Me.cbBackgroundImage = New System.Windows.Forms.CheckBox()
        Me.btnPlayAudio = New System.Windows.Forms.Button()
        Me.pbPreviewImage = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.btnBrowseAudio = New System.Windows.Forms.Button()
        Me.btnClearImage = New System.Windows.Forms.Button()
        Me.btnClearVideo = New System.Windows.Forms.Button()
        Me.btnClearAudio = New System.Windows.Forms.Button()
        Me.btnBrowseVideo = New System.Windows.Forms.Button()
        Me.btnBrowseImage = New System.Windows.Forms.Button()
        Me.tbGMMessage = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbBroadcastMessage = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cHAMActionType = New System.Windows.Forms.ComboBox()
        Me.cHAMAction = New System.Windows.Forms.ComboBox()
        Me.lHam1 = New System.Windows.Forms.Label()
        Me.gbKeypad = New System.Windows.Forms.GroupBox()
        Me.cKeypadRemoveKeyAfterCorrectEntry = New System.Windows.Forms.CheckBox()
        Me.tbKeypadCode = New System.Windows.Forms.TextBox()
        Me.cKeyPadFalse = New System.Windows.Forms.ComboBox()
        Me.bClearKeyPadFalse = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tvFunctions = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbEmailAddress = New System.Windows.Forms.TextBox()
        Me.tbEmailMessage = New System.Windows.Forms.TextBox()
        Me.tbEmailSubject = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cExternalMessageDevice = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bClearHAMAction = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.tbEditor = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.cbAutogenerateActionScript = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.tbSummary = New System.Windows.Forms.RichTextBox()
        Me.lblFunction = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.odfPrintFile = New System.Windows.Forms.OpenFileDialog()
        CType(Me.nHideAfterSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGeneral.SuspendLayout()
        Me.gAfterAction.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrigger.SuspendLayout()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTriggerType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gAction.SuspendLayout()
        CType(Me.nJumpToTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nChangeTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nAudioVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nFlickerInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKeypad.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbMessage
        '
        Me.tbMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMessage.Location = New System.Drawing.Point(155, 20)
        Me.tbMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbMessage.Name = "tbMessage"
        Me.tbMessage.Size = New System.Drawing.Size(171, 20)
        Me.tbMessage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMessage, "Use # as return character")
        '
        'tbAudioFile
        '
        Me.tbAudioFile.AllowDrop = True
        Me.tbAudioFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbAudioFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAudioFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAudioFile.Location = New System.Drawing.Point(155, 113)
        Me.tbAudioFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbAudioFile.Name = "tbAudioFile"
        Me.tbAudioFile.ReadOnly = True
        Me.tbAudioFile.Size = New System.Drawing.Size(171, 20)
        Me.tbAudioFile.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 161)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Play video file:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 115)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Play audio file:"
        '
        'tbVideoFile
        '
        Me.tbVideoFile.AllowDrop = True
        Me.tbVideoFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbVideoFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbVideoFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbVideoFile.Location = New System.Drawing.Point(155, 158)
        Me.tbVideoFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbVideoFile.Name = "tbVideoFile"
        Me.tbVideoFile.ReadOnly = True
        Me.tbVideoFile.Size = New System.Drawing.Size(171, 20)
        Me.tbVideoFile.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(59, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Show image:"
        '
        'tbImageFile
        '
        Me.tbImageFile.AllowDrop = True
        Me.tbImageFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbImageFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbImageFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbImageFile.Location = New System.Drawing.Point(155, 44)
        Me.tbImageFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbImageFile.Name = "tbImageFile"
        Me.tbImageFile.ReadOnly = True
        Me.tbImageFile.Size = New System.Drawing.Size(171, 20)
        Me.tbImageFile.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(59, 23)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Show message:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(59, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Stop action after:"
        '
        'nHideAfterSeconds
        '
        Me.nHideAfterSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nHideAfterSeconds.Location = New System.Drawing.Point(155, 20)
        Me.nHideAfterSeconds.Name = "nHideAfterSeconds"
        Me.nHideAfterSeconds.Size = New System.Drawing.Size(55, 20)
        Me.nHideAfterSeconds.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(216, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "seconds"
        '
        'cbDecreaseHintCounter
        '
        Me.cbDecreaseHintCounter.AutoSize = True
        Me.cbDecreaseHintCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDecreaseHintCounter.Location = New System.Drawing.Point(153, 253)
        Me.cbDecreaseHintCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.cbDecreaseHintCounter.Name = "cbDecreaseHintCounter"
        Me.cbDecreaseHintCounter.Size = New System.Drawing.Size(131, 17)
        Me.cbDecreaseHintCounter.TabIndex = 30
        Me.cbDecreaseHintCounter.Text = "Decrease hint counter"
        Me.cbDecreaseHintCounter.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(59, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Action name:"
        '
        'tbName
        '
        Me.tbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbName.Location = New System.Drawing.Point(166, 18)
        Me.tbName.Margin = New System.Windows.Forms.Padding(2)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(226, 20)
        Me.tbName.TabIndex = 0
        '
        'ofdVideo
        '
        Me.ofdVideo.Filter = "Video files|*.mp4;*.avi;*.mov|All files|*.*"
        '
        'ofdMusic
        '
        Me.ofdMusic.Filter = "Audio files|*.mp3;*.wav|All files|*.*"
        '
        'ofdImage
        '
        Me.ofdImage.Filter = "Image files|*.jpg;*.jpeg;*.png;*.bmp|All files|*.*"
        '
        'gbGeneral
        '
        Me.gbGeneral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGeneral.BackColor = System.Drawing.Color.Transparent
        Me.gbGeneral.Controls.Add(Me.cbClueCategory)
        Me.gbGeneral.Controls.Add(Me.cbClueCategoryImages)
        Me.gbGeneral.Controls.Add(Me.tbName)
        Me.gbGeneral.Controls.Add(Me.Label16)
        Me.gbGeneral.Controls.Add(Me.Label6)
        Me.gbGeneral.Controls.Add(Me.Label17)
        Me.gbGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGeneral.Location = New System.Drawing.Point(7, 5)
        Me.gbGeneral.Name = "gbGeneral"
        Me.gbGeneral.Size = New System.Drawing.Size(458, 111)
        Me.gbGeneral.TabIndex = 0
        Me.gbGeneral.TabStop = False
        Me.gbGeneral.Text = "General"
        '
        'cbClueCategory
        '
        Me.cbClueCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClueCategory.Location = New System.Drawing.Point(166, 41)
        Me.cbClueCategory.Name = "cbClueCategory"
        Me.cbClueCategory.Size = New System.Drawing.Size(226, 21)
        Me.cbClueCategory.Sorted = True
        Me.cbClueCategory.TabIndex = 1
        '
        'cbClueCategoryImages
        '
        Me.cbClueCategoryImages.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cbClueCategoryImages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClueCategoryImages.Location = New System.Drawing.Point(166, 65)
        Me.cbClueCategoryImages.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClueCategoryImages.Name = "cbClueCategoryImages"
        Me.cbClueCategoryImages.Size = New System.Drawing.Size(137, 20)
        Me.cbClueCategoryImages.TabIndex = 2
        Me.cbClueCategoryImages.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(59, 69)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Category image:"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 45)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Category:"
        '
        'gAfterAction
        '
        Me.gAfterAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gAfterAction.BackColor = System.Drawing.Color.Transparent
        Me.gAfterAction.Controls.Add(Me.cFollowUpAction)
        Me.gAfterAction.Controls.Add(Me.Label11)
        Me.gAfterAction.Controls.Add(Me.Label4)
        Me.gAfterAction.Controls.Add(Me.nHideAfterSeconds)
        Me.gAfterAction.Controls.Add(Me.Label5)
        Me.gAfterAction.Controls.Add(Me.cbClearMediaObjects)
        Me.gAfterAction.Controls.Add(Me.cbClearNonMediaObjects)
        Me.gAfterAction.Controls.Add(Me.PictureBox9)
        Me.gAfterAction.Controls.Add(Me.bClearFollowUpAction)
        Me.gAfterAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gAfterAction.Location = New System.Drawing.Point(7, 467)
        Me.gAfterAction.Name = "gAfterAction"
        Me.gAfterAction.Size = New System.Drawing.Size(458, 97)
        Me.gAfterAction.TabIndex = 2
        Me.gAfterAction.TabStop = False
        Me.gAfterAction.Text = "After action"
        '
        'cFollowUpAction
        '
        Me.cFollowUpAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cFollowUpAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFollowUpAction.FormattingEnabled = True
        Me.cFollowUpAction.Location = New System.Drawing.Point(155, 67)
        Me.cFollowUpAction.Name = "cFollowUpAction"
        Me.cFollowUpAction.Size = New System.Drawing.Size(198, 21)
        Me.cFollowUpAction.Sorted = True
        Me.cFollowUpAction.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(59, 70)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Follow-up action:"
        '
        'cbClearMediaObjects
        '
        Me.cbClearMediaObjects.AutoSize = True
        Me.cbClearMediaObjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClearMediaObjects.Location = New System.Drawing.Point(305, 45)
        Me.cbClearMediaObjects.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClearMediaObjects.Name = "cbClearMediaObjects"
        Me.cbClearMediaObjects.Size = New System.Drawing.Size(115, 17)
        Me.cbClearMediaObjects.TabIndex = 3
        Me.cbClearMediaObjects.Text = "Stop audio && video"
        Me.cbClearMediaObjects.UseVisualStyleBackColor = True
        '
        'cbClearNonMediaObjects
        '
        Me.cbClearNonMediaObjects.AutoSize = True
        Me.cbClearNonMediaObjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClearNonMediaObjects.Location = New System.Drawing.Point(155, 45)
        Me.cbClearNonMediaObjects.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClearNonMediaObjects.Name = "cbClearNonMediaObjects"
        Me.cbClearNonMediaObjects.Size = New System.Drawing.Size(135, 17)
        Me.cbClearNonMediaObjects.TabIndex = 2
        Me.cbClearNonMediaObjects.Text = "Clear message && image"
        Me.cbClearNonMediaObjects.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.advance_48
        Me.PictureBox9.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox9.TabIndex = 36
        Me.PictureBox9.TabStop = False
        '
        'bClearFollowUpAction
        '
        Me.bClearFollowUpAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearFollowUpAction.ForeColor = System.Drawing.Color.Red
        Me.bClearFollowUpAction.Image = CType(resources.GetObject("bClearFollowUpAction.Image"), System.Drawing.Image)
        Me.bClearFollowUpAction.Location = New System.Drawing.Point(354, 66)
        Me.bClearFollowUpAction.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearFollowUpAction.Name = "bClearFollowUpAction"
        Me.bClearFollowUpAction.Size = New System.Drawing.Size(27, 23)
        Me.bClearFollowUpAction.TabIndex = 5
        Me.bClearFollowUpAction.UseVisualStyleBackColor = True
        '
        'gbTrigger
        '
        Me.gbTrigger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTrigger.BackColor = System.Drawing.Color.Transparent
        Me.gbTrigger.Controls.Add(Me.cHAMSensorType)
        Me.gbTrigger.Controls.Add(Me.bClearHAMSensor)
        Me.gbTrigger.Controls.Add(Me.cHAMSensor)
        Me.gbTrigger.Controls.Add(Me.Label10)
        Me.gbTrigger.Controls.Add(Me.nTimedAfter)
        Me.gbTrigger.Controls.Add(Me.pbTriggerType)
        Me.gbTrigger.Controls.Add(Me.rbManual)
        Me.gbTrigger.Controls.Add(Me.rbHAM)
        Me.gbTrigger.Controls.Add(Me.rbKeypad)
        Me.gbTrigger.Controls.Add(Me.rbTimed)
        Me.gbTrigger.Controls.Add(Me.rbNone)
        Me.gbTrigger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTrigger.Location = New System.Drawing.Point(7, 122)
        Me.gbTrigger.Name = "gbTrigger"
        Me.gbTrigger.Size = New System.Drawing.Size(458, 140)
        Me.gbTrigger.TabIndex = 1
        Me.gbTrigger.TabStop = False
        Me.gbTrigger.Text = "Cause"
        '
        'cHAMSensorType
        '
        Me.cHAMSensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cHAMSensorType.Enabled = False
        Me.cHAMSensorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMSensorType.FormattingEnabled = True
        Me.cHAMSensorType.Items.AddRange(New Object() {"(no action)", "AfterOpen", "AfterClose"})
        Me.cHAMSensorType.Location = New System.Drawing.Point(329, 102)
        Me.cHAMSensorType.Name = "cHAMSensorType"
        Me.cHAMSensorType.Size = New System.Drawing.Size(93, 21)
        Me.cHAMSensorType.TabIndex = 8
        '
        'bClearHAMSensor
        '
        Me.bClearHAMSensor.Enabled = False
        Me.bClearHAMSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearHAMSensor.ForeColor = System.Drawing.Color.Red
        Me.bClearHAMSensor.Image = CType(resources.GetObject("bClearHAMSensor.Image"), System.Drawing.Image)
        Me.bClearHAMSensor.Location = New System.Drawing.Point(422, 101)
        Me.bClearHAMSensor.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearHAMSensor.Name = "bClearHAMSensor"
        Me.bClearHAMSensor.Size = New System.Drawing.Size(27, 23)
        Me.bClearHAMSensor.TabIndex = 9
        Me.bClearHAMSensor.UseVisualStyleBackColor = True
        '
        'cHAMSensor
        '
        Me.cHAMSensor.Enabled = False
        Me.cHAMSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMSensor.Location = New System.Drawing.Point(272, 102)
        Me.cHAMSensor.Name = "cHAMSensor"
        Me.cHAMSensor.Size = New System.Drawing.Size(55, 21)
        Me.cHAMSensor.Sorted = True
        Me.cHAMSensor.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(332, 63)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "minutes"
        '
        'nTimedAfter
        '
        Me.nTimedAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nTimedAfter.Location = New System.Drawing.Point(272, 61)
        Me.nTimedAfter.Name = "nTimedAfter"
        Me.nTimedAfter.Size = New System.Drawing.Size(55, 20)
        Me.nTimedAfter.TabIndex = 3
        '
        'pbTriggerType
        '
        Me.pbTriggerType.Image = My.Resources.Resources.workflow_48
        Me.pbTriggerType.Location = New System.Drawing.Point(11, 19)
        Me.pbTriggerType.Name = "pbTriggerType"
        Me.pbTriggerType.Size = New System.Drawing.Size(48, 48)
        Me.pbTriggerType.TabIndex = 26
        Me.pbTriggerType.TabStop = False
        '
        'rbManual
        '
        Me.rbManual.AutoSize = True
        Me.rbManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbManual.Location = New System.Drawing.Point(67, 40)
        Me.rbManual.Name = "rbManual"
        Me.rbManual.Size = New System.Drawing.Size(270, 17)
        Me.rbManual.TabIndex = 1
        Me.rbManual.Text = "Clue (manually click on game master panel)"
        Me.rbManual.UseVisualStyleBackColor = True
        '
        'rbHAM
        '
        Me.rbHAM.AutoSize = True
        Me.rbHAM.Enabled = False
        Me.rbHAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbHAM.Location = New System.Drawing.Point(67, 103)
        Me.rbHAM.Name = "rbHAM"
        Me.rbHAM.Size = New System.Drawing.Size(142, 17)
        Me.rbHAM.TabIndex = 6
        Me.rbHAM.Text = "Home automation sensor"
        Me.rbHAM.UseVisualStyleBackColor = True
        '
        'rbKeypad
        '
        Me.rbKeypad.AutoSize = True
        Me.rbKeypad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKeypad.Location = New System.Drawing.Point(67, 82)
        Me.rbKeypad.Name = "rbKeypad"
        Me.rbKeypad.Size = New System.Drawing.Size(87, 17)
        Me.rbKeypad.TabIndex = 5
        Me.rbKeypad.Text = "Keypad entry"
        Me.rbKeypad.UseVisualStyleBackColor = True
        '
        'rbTimed
        '
        Me.rbTimed.AutoSize = True
        Me.rbTimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTimed.Location = New System.Drawing.Point(67, 61)
        Me.rbTimed.Name = "rbTimed"
        Me.rbTimed.Size = New System.Drawing.Size(132, 17)
        Me.rbTimed.TabIndex = 2
        Me.rbTimed.Text = "Timed (after n minutes)"
        Me.rbTimed.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNone.Location = New System.Drawing.Point(67, 19)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(272, 17)
        Me.rbNone.TabIndex = 0
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None (stand-alone action, triggered by other actions)"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'gAction
        '
        Me.gAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gAction.BackColor = System.Drawing.Color.Transparent
        Me.gAction.Controls.Add(Me.Label28)
        Me.gAction.Controls.Add(Me.cbPrintOn)
        Me.gAction.Controls.Add(Me.cEndGameAction)
        Me.gAction.Controls.Add(Me.Label24)
        Me.gAction.Controls.Add(Me.tbPrintFile)
        Me.gAction.Controls.Add(Me.btnClearPrintFile)
        Me.gAction.Controls.Add(Me.btnBrowsePrintFile)
        Me.gAction.Controls.Add(Me.Label23)
        Me.gAction.Controls.Add(Me.Label22)
        Me.gAction.Controls.Add(Me.nJumpToTimer)
        Me.gAction.Controls.Add(Me.Label21)
        Me.gAction.Controls.Add(Me.Label20)
        Me.gAction.Controls.Add(Me.nChangeTimer)
        Me.gAction.Controls.Add(Me.cbFullScreenImage)
        Me.gAction.Controls.Add(Me.Label18)
        Me.gAction.Controls.Add(Me.nAudioVolume)
        Me.gAction.Controls.Add(Me.cbTrackStatistics)
        Me.gAction.Controls.Add(Me.cbAudioLoop)
        Me.gAction.Controls.Add(Me.Label14)
        Me.gAction.Controls.Add(Me.nFlickerInterval)
        Me.gAction.Controls.Add(Me.uFontColor)
        Me.gAction.Controls.Add(Me.cbFlickeringImage)
        Me.gAction.Controls.Add(Me.cbRemoveAllButtons)
        Me.gAction.Controls.Add(Me.cbDecreaseHintCounter)
        Me.gAction.Controls.Add(Me.cbBackgroundImage)
        Me.gAction.Controls.Add(Me.tbMessage)
        Me.gAction.Controls.Add(Me.tbAudioFile)
        Me.gAction.Controls.Add(Me.Label7)
        Me.gAction.Controls.Add(Me.tbVideoFile)
        Me.gAction.Controls.Add(Me.Label1)
        Me.gAction.Controls.Add(Me.Label3)
        Me.gAction.Controls.Add(Me.tbImageFile)
        Me.gAction.Controls.Add(Me.Label2)
        Me.gAction.Controls.Add(Me.btnPlayAudio)
        Me.gAction.Controls.Add(Me.pbPreviewImage)
        Me.gAction.Controls.Add(Me.PictureBox6)
        Me.gAction.Controls.Add(Me.btnBrowseAudio)
        Me.gAction.Controls.Add(Me.btnClearImage)
        Me.gAction.Controls.Add(Me.btnClearVideo)
        Me.gAction.Controls.Add(Me.btnClearAudio)
        Me.gAction.Controls.Add(Me.btnBrowseVideo)
        Me.gAction.Controls.Add(Me.btnBrowseImage)
        Me.gAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gAction.Location = New System.Drawing.Point(7, 5)
        Me.gAction.Name = "gAction"
        Me.gAction.Size = New System.Drawing.Size(458, 307)
        Me.gAction.TabIndex = 0
        Me.gAction.TabStop = False
        Me.gAction.Text = "Action"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(44, 278)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 13)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "End-game action:"
        '
        'cbPrintOn
        '
        Me.cbPrintOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrintOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPrintOn.Items.AddRange(New Object() {"Client", "Server", "Both"})
        Me.cbPrintOn.Location = New System.Drawing.Point(382, 181)
        Me.cbPrintOn.Name = "cbPrintOn"
        Me.cbPrintOn.Size = New System.Drawing.Size(70, 21)
        Me.cbPrintOn.TabIndex = 23
        '
        'cEndGameAction
        '
        Me.cEndGameAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cEndGameAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cEndGameAction.FormattingEnabled = True
        Me.cEndGameAction.Items.AddRange(New Object() {"None", "Win room", "Lose room (InstaLose)"})
        Me.cEndGameAction.Location = New System.Drawing.Point(153, 275)
        Me.cEndGameAction.Name = "cEndGameAction"
        Me.cEndGameAction.Size = New System.Drawing.Size(198, 21)
        Me.cEndGameAction.TabIndex = 32
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(87, 185)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 13)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Print file:"
        '
        'tbPrintFile
        '
        Me.tbPrintFile.AllowDrop = True
        Me.tbPrintFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbPrintFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPrintFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPrintFile.Location = New System.Drawing.Point(155, 182)
        Me.tbPrintFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbPrintFile.Name = "tbPrintFile"
        Me.tbPrintFile.ReadOnly = True
        Me.tbPrintFile.Size = New System.Drawing.Size(171, 20)
        Me.tbPrintFile.TabIndex = 20
        '
        'btnClearPrintFile
        '
        Me.btnClearPrintFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPrintFile.ForeColor = System.Drawing.Color.Red
        Me.btnClearPrintFile.Image = CType(resources.GetObject("btnClearPrintFile.Image"), System.Drawing.Image)
        Me.btnClearPrintFile.Location = New System.Drawing.Point(354, 181)
        Me.btnClearPrintFile.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearPrintFile.Name = "btnClearPrintFile"
        Me.btnClearPrintFile.Size = New System.Drawing.Size(27, 21)
        Me.btnClearPrintFile.TabIndex = 22
        Me.btnClearPrintFile.UseVisualStyleBackColor = True
        '
        'btnBrowsePrintFile
        '
        Me.btnBrowsePrintFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowsePrintFile.Image = CType(resources.GetObject("btnBrowsePrintFile.Image"), System.Drawing.Image)
        Me.btnBrowsePrintFile.Location = New System.Drawing.Point(328, 181)
        Me.btnBrowsePrintFile.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowsePrintFile.Name = "btnBrowsePrintFile"
        Me.btnBrowsePrintFile.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowsePrintFile.TabIndex = 21
        Me.btnBrowsePrintFile.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(248, 209)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Jump timer to:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(383, 209)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "min."
        '
        'nJumpToTimer
        '
        Me.nJumpToTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nJumpToTimer.Location = New System.Drawing.Point(325, 207)
        Me.nJumpToTimer.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nJumpToTimer.Name = "nJumpToTimer"
        Me.nJumpToTimer.Size = New System.Drawing.Size(55, 20)
        Me.nJumpToTimer.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.nJumpToTimer, "Jump to a specific point in time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0=no action.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(26, 209)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(108, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Incr./decr. timer (+/-):"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(213, 209)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "min."
        '
        'nChangeTimer
        '
        Me.nChangeTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nChangeTimer.Location = New System.Drawing.Point(155, 207)
        Me.nChangeTimer.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nChangeTimer.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nChangeTimer.Name = "nChangeTimer"
        Me.nChangeTimer.Size = New System.Drawing.Size(55, 20)
        Me.nChangeTimer.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.nChangeTimer, "Add/remove a number of minutes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0=no action.")
        '
        'cbFullScreenImage
        '
        Me.cbFullScreenImage.AutoSize = True
        Me.cbFullScreenImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFullScreenImage.Location = New System.Drawing.Point(155, 68)
        Me.cbFullScreenImage.Margin = New System.Windows.Forms.Padding(2)
        Me.cbFullScreenImage.Name = "cbFullScreenImage"
        Me.cbFullScreenImage.Size = New System.Drawing.Size(108, 17)
        Me.cbFullScreenImage.TabIndex = 5
        Me.cbFullScreenImage.Text = "Full-screen image"
        Me.cbFullScreenImage.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(253, 139)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Volume:"
        '
        'nAudioVolume
        '
        Me.nAudioVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nAudioVolume.Location = New System.Drawing.Point(301, 136)
        Me.nAudioVolume.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nAudioVolume.Name = "nAudioVolume"
        Me.nAudioVolume.Size = New System.Drawing.Size(53, 20)
        Me.nAudioVolume.TabIndex = 15
        '
        'cbTrackStatistics
        '
        Me.cbTrackStatistics.AutoSize = True
        Me.cbTrackStatistics.BackColor = System.Drawing.Color.Transparent
        Me.cbTrackStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTrackStatistics.Location = New System.Drawing.Point(325, 253)
        Me.cbTrackStatistics.Margin = New System.Windows.Forms.Padding(2)
        Me.cbTrackStatistics.Name = "cbTrackStatistics"
        Me.cbTrackStatistics.Size = New System.Drawing.Size(97, 17)
        Me.cbTrackStatistics.TabIndex = 31
        Me.cbTrackStatistics.Text = "Track statistics"
        Me.ToolTip1.SetToolTip(Me.cbTrackStatistics, "The number of times this action is executed will be counted in the statistics over" & _
        "view")
        Me.cbTrackStatistics.UseVisualStyleBackColor = False
        '
        'cbAudioLoop
        '
        Me.cbAudioLoop.AutoSize = True
        Me.cbAudioLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAudioLoop.Location = New System.Drawing.Point(155, 137)
        Me.cbAudioLoop.Margin = New System.Windows.Forms.Padding(2)
        Me.cbAudioLoop.Name = "cbAudioLoop"
        Me.cbAudioLoop.Size = New System.Drawing.Size(92, 17)
        Me.cbAudioLoop.TabIndex = 13
        Me.cbAudioLoop.Text = "Looped music"
        Me.cbAudioLoop.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(279, 90)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Flickers:"
        '
        'nFlickerInterval
        '
        Me.nFlickerInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nFlickerInterval.Location = New System.Drawing.Point(327, 87)
        Me.nFlickerInterval.Name = "nFlickerInterval"
        Me.nFlickerInterval.Size = New System.Drawing.Size(53, 20)
        Me.nFlickerInterval.TabIndex = 9
        '
        'uFontColor
        '
        Me.uFontColor.Appearance = Janus.Windows.UI.Appearance.Flat
        '
        '
        '
        Me.uFontColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uFontColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uFontColor.ColorPicker.Name = ""
        Me.uFontColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uFontColor.ColorPicker.TabIndex = 0
        Me.uFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uFontColor.Location = New System.Drawing.Point(328, 19)
        Me.uFontColor.Name = "uFontColor"
        Me.uFontColor.Size = New System.Drawing.Size(53, 23)
        Me.uFontColor.TabIndex = 1
        Me.uFontColor.UseColorName = False
        '
        'cbFlickeringImage
        '
        Me.cbFlickeringImage.AutoSize = True
        Me.cbFlickeringImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFlickeringImage.Location = New System.Drawing.Point(282, 68)
        Me.cbFlickeringImage.Margin = New System.Windows.Forms.Padding(2)
        Me.cbFlickeringImage.Name = "cbFlickeringImage"
        Me.cbFlickeringImage.Size = New System.Drawing.Size(102, 17)
        Me.cbFlickeringImage.TabIndex = 6
        Me.cbFlickeringImage.Text = "Flickering image"
        Me.cbFlickeringImage.UseVisualStyleBackColor = True
        '
        'cbRemoveAllButtons
        '
        Me.cbRemoveAllButtons.AutoSize = True
        Me.cbRemoveAllButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRemoveAllButtons.Location = New System.Drawing.Point(153, 232)
        Me.cbRemoveAllButtons.Margin = New System.Windows.Forms.Padding(2)
        Me.cbRemoveAllButtons.Name = "cbRemoveAllButtons"
        Me.cbRemoveAllButtons.Size = New System.Drawing.Size(117, 17)
        Me.cbRemoveAllButtons.TabIndex = 29
        Me.cbRemoveAllButtons.Text = "Remove all buttons"
        Me.cbRemoveAllButtons.UseVisualStyleBackColor = True
        '
        'cbBackgroundImage
        '
        Me.cbBackgroundImage.AutoSize = True
        Me.cbBackgroundImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBackgroundImage.Location = New System.Drawing.Point(155, 88)
        Me.cbBackgroundImage.Margin = New System.Windows.Forms.Padding(2)
        Me.cbBackgroundImage.Name = "cbBackgroundImage"
        Me.cbBackgroundImage.Size = New System.Drawing.Size(115, 17)
        Me.cbBackgroundImage.TabIndex = 7
        Me.cbBackgroundImage.Text = "Background image"
        Me.cbBackgroundImage.UseVisualStyleBackColor = True
        '
        'btnPlayAudio
        '
        Me.btnPlayAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayAudio.Image = CType(resources.GetObject("btnPlayAudio.Image"), System.Drawing.Image)
        Me.btnPlayAudio.Location = New System.Drawing.Point(354, 135)
        Me.btnPlayAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPlayAudio.Name = "btnPlayAudio"
        Me.btnPlayAudio.Size = New System.Drawing.Size(27, 21)
        Me.btnPlayAudio.TabIndex = 16
        Me.btnPlayAudio.UseVisualStyleBackColor = True
        '
        'pbPreviewImage
        '
        Me.pbPreviewImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreviewImage.Location = New System.Drawing.Point(382, 20)
        Me.pbPreviewImage.Name = "pbPreviewImage"
        Me.pbPreviewImage.Size = New System.Drawing.Size(73, 47)
        Me.pbPreviewImage.TabIndex = 30
        Me.pbPreviewImage.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.engineering_48
        Me.PictureBox6.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        '
        'btnBrowseAudio
        '
        Me.btnBrowseAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseAudio.Image = CType(resources.GetObject("btnBrowseAudio.Image"), System.Drawing.Image)
        Me.btnBrowseAudio.Location = New System.Drawing.Point(328, 112)
        Me.btnBrowseAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseAudio.Name = "btnBrowseAudio"
        Me.btnBrowseAudio.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseAudio.TabIndex = 11
        Me.btnBrowseAudio.UseVisualStyleBackColor = True
        '
        'btnClearImage
        '
        Me.btnClearImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearImage.ForeColor = System.Drawing.Color.Red
        Me.btnClearImage.Image = CType(resources.GetObject("btnClearImage.Image"), System.Drawing.Image)
        Me.btnClearImage.Location = New System.Drawing.Point(354, 43)
        Me.btnClearImage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearImage.Name = "btnClearImage"
        Me.btnClearImage.Size = New System.Drawing.Size(27, 21)
        Me.btnClearImage.TabIndex = 4
        Me.btnClearImage.UseVisualStyleBackColor = True
        '
        'btnClearVideo
        '
        Me.btnClearVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearVideo.ForeColor = System.Drawing.Color.Red
        Me.btnClearVideo.Image = CType(resources.GetObject("btnClearVideo.Image"), System.Drawing.Image)
        Me.btnClearVideo.Location = New System.Drawing.Point(354, 157)
        Me.btnClearVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearVideo.Name = "btnClearVideo"
        Me.btnClearVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnClearVideo.TabIndex = 19
        Me.btnClearVideo.UseVisualStyleBackColor = True
        '
        'btnClearAudio
        '
        Me.btnClearAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAudio.ForeColor = System.Drawing.Color.Red
        Me.btnClearAudio.Image = CType(resources.GetObject("btnClearAudio.Image"), System.Drawing.Image)
        Me.btnClearAudio.Location = New System.Drawing.Point(354, 112)
        Me.btnClearAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearAudio.Name = "btnClearAudio"
        Me.btnClearAudio.Size = New System.Drawing.Size(27, 21)
        Me.btnClearAudio.TabIndex = 12
        Me.btnClearAudio.UseVisualStyleBackColor = True
        '
        'btnBrowseVideo
        '
        Me.btnBrowseVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseVideo.Image = CType(resources.GetObject("btnBrowseVideo.Image"), System.Drawing.Image)
        Me.btnBrowseVideo.Location = New System.Drawing.Point(328, 157)
        Me.btnBrowseVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseVideo.Name = "btnBrowseVideo"
        Me.btnBrowseVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseVideo.TabIndex = 18
        Me.btnBrowseVideo.UseVisualStyleBackColor = True
        '
        'btnBrowseImage
        '
        Me.btnBrowseImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseImage.Image = CType(resources.GetObject("btnBrowseImage.Image"), System.Drawing.Image)
        Me.btnBrowseImage.Location = New System.Drawing.Point(328, 43)
        Me.btnBrowseImage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseImage.Name = "btnBrowseImage"
        Me.btnBrowseImage.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseImage.TabIndex = 3
        Me.btnBrowseImage.UseVisualStyleBackColor = True
        '
        'tbGMMessage
        '
        Me.tbGMMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGMMessage.Location = New System.Drawing.Point(155, 18)
        Me.tbGMMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbGMMessage.Name = "tbGMMessage"
        Me.tbGMMessage.Size = New System.Drawing.Size(225, 20)
        Me.tbGMMessage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbGMMessage, "Show a warning message to the Game Master (GM) ony, with an accompanying ALERT so" & _
        "und." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use # as return character")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(74, 21)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "GM message:"
        '
        'tbBroadcastMessage
        '
        Me.tbBroadcastMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBroadcastMessage.Location = New System.Drawing.Point(261, 86)
        Me.tbBroadcastMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbBroadcastMessage.Name = "tbBroadcastMessage"
        Me.tbBroadcastMessage.Size = New System.Drawing.Size(120, 20)
        Me.tbBroadcastMessage.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbBroadcastMessage, "Sent to microcontrollers (such as Arduino or Raspberry Pi)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 89)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "External device message:"
        '
        'cHAMActionType
        '
        Me.cHAMActionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cHAMActionType.Enabled = False
        Me.cHAMActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMActionType.FormattingEnabled = True
        Me.cHAMActionType.Items.AddRange(New Object() {"(no action)", "Turn on", "Turn off"})
        Me.cHAMActionType.Location = New System.Drawing.Point(261, 113)
        Me.cHAMActionType.Name = "cHAMActionType"
        Me.cHAMActionType.Size = New System.Drawing.Size(93, 21)
        Me.cHAMActionType.TabIndex = 8
        '
        'cHAMAction
        '
        Me.cHAMAction.Enabled = False
        Me.cHAMAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMAction.Location = New System.Drawing.Point(155, 113)
        Me.cHAMAction.Name = "cHAMAction"
        Me.cHAMAction.Size = New System.Drawing.Size(104, 21)
        Me.cHAMAction.Sorted = True
        Me.cHAMAction.TabIndex = 7
        '
        'lHam1
        '
        Me.lHam1.AutoSize = True
        Me.lHam1.Enabled = False
        Me.lHam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHam1.Location = New System.Drawing.Point(53, 116)
        Me.lHam1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lHam1.Name = "lHam1"
        Me.lHam1.Size = New System.Drawing.Size(93, 13)
        Me.lHam1.TabIndex = 34
        Me.lHam1.Text = "Home automation:"
        '
        'gbKeypad
        '
        Me.gbKeypad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKeypad.BackColor = System.Drawing.Color.Transparent
        Me.gbKeypad.Controls.Add(Me.cKeypadRemoveKeyAfterCorrectEntry)
        Me.gbKeypad.Controls.Add(Me.tbKeypadCode)
        Me.gbKeypad.Controls.Add(Me.cKeyPadFalse)
        Me.gbKeypad.Controls.Add(Me.bClearKeyPadFalse)
        Me.gbKeypad.Controls.Add(Me.Label12)
        Me.gbKeypad.Controls.Add(Me.Label13)
        Me.gbKeypad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbKeypad.Location = New System.Drawing.Point(7, 268)
        Me.gbKeypad.Name = "gbKeypad"
        Me.gbKeypad.Size = New System.Drawing.Size(458, 111)
        Me.gbKeypad.TabIndex = 2
        Me.gbKeypad.TabStop = False
        Me.gbKeypad.Text = "Keypad settings"
        Me.gbKeypad.Visible = False
        '
        'cKeypadRemoveKeyAfterCorrectEntry
        '
        Me.cKeypadRemoveKeyAfterCorrectEntry.AutoSize = True
        Me.cKeypadRemoveKeyAfterCorrectEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cKeypadRemoveKeyAfterCorrectEntry.Location = New System.Drawing.Point(170, 51)
        Me.cKeypadRemoveKeyAfterCorrectEntry.Margin = New System.Windows.Forms.Padding(2)
        Me.cKeypadRemoveKeyAfterCorrectEntry.Name = "cKeypadRemoveKeyAfterCorrectEntry"
        Me.cKeypadRemoveKeyAfterCorrectEntry.Size = New System.Drawing.Size(152, 17)
        Me.cKeypadRemoveKeyAfterCorrectEntry.TabIndex = 1
        Me.cKeypadRemoveKeyAfterCorrectEntry.Text = "Remove after correct entry"
        Me.cKeypadRemoveKeyAfterCorrectEntry.UseVisualStyleBackColor = True
        '
        'tbKeypadCode
        '
        Me.tbKeypadCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbKeypadCode.Location = New System.Drawing.Point(170, 26)
        Me.tbKeypadCode.Margin = New System.Windows.Forms.Padding(2)
        Me.tbKeypadCode.Name = "tbKeypadCode"
        Me.tbKeypadCode.Size = New System.Drawing.Size(137, 20)
        Me.tbKeypadCode.TabIndex = 0
        '
        'cKeyPadFalse
        '
        Me.cKeyPadFalse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cKeyPadFalse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cKeyPadFalse.FormattingEnabled = True
        Me.cKeyPadFalse.Location = New System.Drawing.Point(170, 73)
        Me.cKeyPadFalse.Name = "cKeyPadFalse"
        Me.cKeyPadFalse.Size = New System.Drawing.Size(137, 21)
        Me.cKeyPadFalse.Sorted = True
        Me.cKeyPadFalse.TabIndex = 2
        '
        'bClearKeyPadFalse
        '
        Me.bClearKeyPadFalse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearKeyPadFalse.ForeColor = System.Drawing.Color.Red
        Me.bClearKeyPadFalse.Image = CType(resources.GetObject("bClearKeyPadFalse.Image"), System.Drawing.Image)
        Me.bClearKeyPadFalse.Location = New System.Drawing.Point(308, 72)
        Me.bClearKeyPadFalse.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearKeyPadFalse.Name = "bClearKeyPadFalse"
        Me.bClearKeyPadFalse.Size = New System.Drawing.Size(27, 23)
        Me.bClearKeyPadFalse.TabIndex = 3
        Me.bClearKeyPadFalse.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(59, 76)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Wrong entry action:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(59, 29)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Keypad code:"
        '
        'tvFunctions
        '
        Me.tvFunctions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFunctions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFunctions.ImageIndex = 0
        Me.tvFunctions.ImageList = Me.ImageList2
        Me.tvFunctions.Location = New System.Drawing.Point(0, 0)
        Me.tvFunctions.Margin = New System.Windows.Forms.Padding(2)
        Me.tvFunctions.Name = "tvFunctions"
        Me.tvFunctions.SelectedImageIndex = 0
        Me.tvFunctions.Size = New System.Drawing.Size(277, 477)
        Me.tvFunctions.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tvFunctions, "Double-click to write function in script editor.")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "sms-24.png")
        Me.ImageList2.Images.SetKeyName(1, "clock-24.png")
        Me.ImageList2.Images.SetKeyName(2, "picture-24.png")
        Me.ImageList2.Images.SetKeyName(3, "speaker-24.png")
        Me.ImageList2.Images.SetKeyName(4, "clapperboard-24.png")
        Me.ImageList2.Images.SetKeyName(5, "template-24.png")
        Me.ImageList2.Images.SetKeyName(6, "menu-24.png")
        Me.ImageList2.Images.SetKeyName(7, "about-24.png")
        Me.ImageList2.Images.SetKeyName(8, "workflow-24.png")
        Me.ImageList2.Images.SetKeyName(9, "link-24.png")
        Me.ImageList2.Images.SetKeyName(10, "home-24.png")
        Me.ImageList2.Images.SetKeyName(11, "display-24.png")
        '
        'tbEmailAddress
        '
        Me.tbEmailAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailAddress.Location = New System.Drawing.Point(155, 42)
        Me.tbEmailAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmailAddress.Name = "tbEmailAddress"
        Me.tbEmailAddress.Size = New System.Drawing.Size(104, 20)
        Me.tbEmailAddress.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbEmailAddress, "Please note that e-mail settings must be properly configured on the SERVER for th" & _
        "is function to work.")
        '
        'tbEmailMessage
        '
        Me.tbEmailMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailMessage.Location = New System.Drawing.Point(155, 61)
        Me.tbEmailMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmailMessage.Name = "tbEmailMessage"
        Me.tbEmailMessage.Size = New System.Drawing.Size(297, 20)
        Me.tbEmailMessage.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbEmailMessage, "Please note that e-mail settings must be properly configured on the SERVER for th" & _
        "is function to work.")
        '
        'tbEmailSubject
        '
        Me.tbEmailSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmailSubject.Location = New System.Drawing.Point(313, 42)
        Me.tbEmailSubject.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmailSubject.Name = "tbEmailSubject"
        Me.tbEmailSubject.Size = New System.Drawing.Size(139, 20)
        Me.tbEmailSubject.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbEmailSubject, "Please note that e-mail settings must be properly configured on the SERVER for th" & _
        "is function to work.")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "electrical_sensor-48.png")
        Me.ImageList1.Images.SetKeyName(1, "engineering-24.png")
        Me.ImageList1.Images.SetKeyName(2, "workflow-24.png")
        '
        'UiTab1
        '
        Me.UiTab1.ImageList = Me.ImageList1
        Me.UiTab1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiTab1.Location = New System.Drawing.Point(12, 12)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(476, 602)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.Label9)
        Me.UiTabPage1.Controls.Add(Me.gbGeneral)
        Me.UiTabPage1.Controls.Add(Me.gbKeypad)
        Me.UiTabPage1.Controls.Add(Me.gbTrigger)
        Me.UiTabPage1.ImageIndex = 0
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(472, 568)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Cause"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(210, 543)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 16)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Please configure an effect on the next tabpage >> "
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.GroupBox1)
        Me.UiTabPage2.Controls.Add(Me.gAction)
        Me.UiTabPage2.Controls.Add(Me.gAfterAction)
        Me.UiTabPage2.ImageIndex = 1
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(472, 568)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Effect"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.tbEmailSubject)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.tbEmailMessage)
        Me.GroupBox1.Controls.Add(Me.tbEmailAddress)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cExternalMessageDevice)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.tbGMMessage)
        Me.GroupBox1.Controls.Add(Me.lHam1)
        Me.GroupBox1.Controls.Add(Me.cHAMAction)
        Me.GroupBox1.Controls.Add(Me.cHAMActionType)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.tbBroadcastMessage)
        Me.GroupBox1.Controls.Add(Me.bClearHAMAction)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 318)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 143)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "External messages"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(64, 64)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "E-mail message:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(69, 45)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "E-mail address:"
        '
        'cExternalMessageDevice
        '
        Me.cExternalMessageDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cExternalMessageDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cExternalMessageDevice.Location = New System.Drawing.Point(155, 86)
        Me.cExternalMessageDevice.Name = "cExternalMessageDevice"
        Me.cExternalMessageDevice.Size = New System.Drawing.Size(104, 21)
        Me.cExternalMessageDevice.Sorted = True
        Me.cExternalMessageDevice.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.electronics_48
        Me.PictureBox1.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'bClearHAMAction
        '
        Me.bClearHAMAction.Enabled = False
        Me.bClearHAMAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearHAMAction.ForeColor = System.Drawing.Color.Red
        Me.bClearHAMAction.Image = CType(resources.GetObject("bClearHAMAction.Image"), System.Drawing.Image)
        Me.bClearHAMAction.Location = New System.Drawing.Point(354, 112)
        Me.bClearHAMAction.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearHAMAction.Name = "bClearHAMAction"
        Me.bClearHAMAction.Size = New System.Drawing.Size(27, 23)
        Me.bClearHAMAction.TabIndex = 9
        Me.bClearHAMAction.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(263, 45)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Subject:"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.tbEditor)
        Me.UiTabPage3.Controls.Add(Me.cbAutogenerateActionScript)
        Me.UiTabPage3.ImageKey = "workflow-24.png"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(472, 568)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Advanced"
        '
        'tbEditor
        '
        Me.tbEditor.AllowMacroRecording = False
        Me.tbEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbEditor.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.tbEditor.AutoIndent = False
        Me.tbEditor.AutoIndentChars = False
        Me.tbEditor.AutoIndentCharsPatterns = "" & Global.Microsoft.VisualBasic.ChrW(10) & "^\s*[\w\.\(\)]+\s*(?<range>=)\s*(?<range>.+)" & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.tbEditor.AutoScrollMinSize = New System.Drawing.Size(2, 15)
        Me.tbEditor.BackBrush = Nothing
        Me.tbEditor.BackColor = System.Drawing.SystemColors.Control
        Me.tbEditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEditor.CharHeight = 15
        Me.tbEditor.CharWidth = 7
        Me.tbEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbEditor.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.tbEditor.Enabled = False
        Me.tbEditor.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.tbEditor.IsReplaceMode = False
        Me.tbEditor.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.tbEditor.Location = New System.Drawing.Point(15, 35)
        Me.tbEditor.Name = "tbEditor"
        Me.tbEditor.Paddings = New System.Windows.Forms.Padding(0)
        Me.tbEditor.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.tbEditor.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbEditor.ServiceColors = CType(resources.GetObject("tbEditor.ServiceColors"), FastColoredTextBoxNS.ServiceColors)
        Me.tbEditor.Size = New System.Drawing.Size(445, 519)
        Me.tbEditor.TabIndex = 1
        Me.tbEditor.Zoom = 100
        '
        'cbAutogenerateActionScript
        '
        Me.cbAutogenerateActionScript.AutoSize = True
        Me.cbAutogenerateActionScript.BackColor = System.Drawing.Color.Transparent
        Me.cbAutogenerateActionScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAutogenerateActionScript.ForeColor = System.Drawing.Color.Black
        Me.cbAutogenerateActionScript.Location = New System.Drawing.Point(15, 13)
        Me.cbAutogenerateActionScript.Margin = New System.Windows.Forms.Padding(2)
        Me.cbAutogenerateActionScript.Name = "cbAutogenerateActionScript"
        Me.cbAutogenerateActionScript.Size = New System.Drawing.Size(193, 17)
        Me.cbAutogenerateActionScript.TabIndex = 0
        Me.cbAutogenerateActionScript.Text = "Automatically generate action script"
        Me.cbAutogenerateActionScript.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(498, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(279, 664)
        Me.Panel3.TabIndex = 8
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Splitter4)
        Me.Panel7.Controls.Add(Me.tvFunctions)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 19)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(277, 477)
        Me.Panel7.TabIndex = 12
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter4.Location = New System.Drawing.Point(0, 475)
        Me.Splitter4.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(277, 2)
        Me.Splitter4.TabIndex = 1
        Me.Splitter4.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.tbSummary)
        Me.Panel6.Controls.Add(Me.lblFunction)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(0, 496)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(277, 166)
        Me.Panel6.TabIndex = 2
        '
        'tbSummary
        '
        Me.tbSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSummary.BackColor = System.Drawing.SystemColors.Control
        Me.tbSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbSummary.Font = New System.Drawing.Font("Consolas", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSummary.ForeColor = System.Drawing.Color.Gray
        Me.tbSummary.Location = New System.Drawing.Point(8, 33)
        Me.tbSummary.Margin = New System.Windows.Forms.Padding(5, 2, 2, 2)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.ReadOnly = True
        Me.tbSummary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.tbSummary.Size = New System.Drawing.Size(269, 133)
        Me.tbSummary.TabIndex = 0
        Me.tbSummary.Text = ""
        '
        'lblFunction
        '
        Me.lblFunction.AutoSize = True
        Me.lblFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunction.ForeColor = System.Drawing.Color.DimGray
        Me.lblFunction.Location = New System.Drawing.Point(5, 9)
        Me.lblFunction.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFunction.Name = "lblFunction"
        Me.lblFunction.Size = New System.Drawing.Size(0, 13)
        Me.lblFunction.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(277, 19)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Function glossary"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(301, 619)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Tag = "0"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Image = My.Resources.Resources.checkmark_24
        Me.btnSave.Location = New System.Drawing.Point(395, 619)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'odfPrintFile
        '
        Me.odfPrintFile.Filter = "All supported document files|*.pdf;*.doc;*.docx"
        '
        'formActionWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 664)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formActionWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add action"
        CType(Me.nHideAfterSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGeneral.ResumeLayout(False)
        Me.gbGeneral.PerformLayout()
        Me.gAfterAction.ResumeLayout(False)
        Me.gAfterAction.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrigger.ResumeLayout(False)
        Me.gbTrigger.PerformLayout()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTriggerType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gAction.ResumeLayout(False)
        Me.gAction.PerformLayout()
        CType(Me.nJumpToTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nChangeTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nAudioVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nFlickerInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKeypad.ResumeLayout(False)
        Me.gbKeypad.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage3.PerformLayout()
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents tbMessage As System.Windows.Forms.TextBox
    Friend WithEvents tbAudioFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseAudio As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbVideoFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseVideo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbImageFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseImage As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nHideAfterSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbDecreaseHintCounter As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents btnClearImage As System.Windows.Forms.Button
    Friend WithEvents btnClearVideo As System.Windows.Forms.Button
    Friend WithEvents btnClearAudio As System.Windows.Forms.Button
    Friend WithEvents ofdVideo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdMusic As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pbPreviewImage As System.Windows.Forms.PictureBox
    Friend WithEvents gbGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents gAfterAction As System.Windows.Forms.GroupBox
    Friend WithEvents gbTrigger As System.Windows.Forms.GroupBox
    Friend WithEvents rbManual As System.Windows.Forms.RadioButton
    Friend WithEvents rbHAM As System.Windows.Forms.RadioButton
    Friend WithEvents rbKeypad As System.Windows.Forms.RadioButton
    Friend WithEvents rbTimed As System.Windows.Forms.RadioButton
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents gAction As System.Windows.Forms.GroupBox
    Friend WithEvents bClearHAMAction As System.Windows.Forms.Button
    Friend WithEvents lHam1 As System.Windows.Forms.Label
    Friend WithEvents cbBackgroundImage As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nTimedAfter As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbTriggerType As System.Windows.Forms.PictureBox
    Friend WithEvents cHAMSensor As System.Windows.Forms.ComboBox
    Friend WithEvents cHAMAction As System.Windows.Forms.ComboBox
    Friend WithEvents bClearHAMSensor As System.Windows.Forms.Button
    Friend WithEvents cFollowUpAction As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents bClearFollowUpAction As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents gbKeypad As System.Windows.Forms.GroupBox
    Friend WithEvents tbKeypadCode As System.Windows.Forms.TextBox
    Friend WithEvents cKeyPadFalse As System.Windows.Forms.ComboBox
    Friend WithEvents bClearKeyPadFalse As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbRemoveAllButtons As System.Windows.Forms.CheckBox
    Friend WithEvents cbClearMediaObjects As System.Windows.Forms.CheckBox
    Friend WithEvents cbClearNonMediaObjects As System.Windows.Forms.CheckBox
    Friend WithEvents cHAMActionType As System.Windows.Forms.ComboBox
    Friend WithEvents cHAMSensorType As System.Windows.Forms.ComboBox
    Friend WithEvents tbBroadcastMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbFlickeringImage As System.Windows.Forms.CheckBox
    Friend WithEvents cKeypadRemoveKeyAfterCorrectEntry As System.Windows.Forms.CheckBox
End Class
