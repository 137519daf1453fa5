Partial Class formActionWizard2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formActionWizard2))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.tbSceneMessageText = New System.Windows.Forms.TextBox()
        Me.tbSceneAudio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbSceneVideo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbSceneImage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nFollowUpAfterSeconds = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.ofdVideo = New System.Windows.Forms.OpenFileDialog()
        Me.ofdMusic = New System.Windows.Forms.OpenFileDialog()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.gbGeneral = New System.Windows.Forms.GroupBox()
        Me.lblPuzzleAdvice = New System.Windows.Forms.Label()
        Me.cbClueCategory = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.gAfterAction = New System.Windows.Forms.GroupBox()
        Me.btnFollowUpActionAddEdit = New System.Windows.Forms.Button()
        Me.cpFollowUpSubtimerFontcolor = New Janus.Windows.EditControls.UIColorButton()
        Me.cbFollowUpSubtimer = New System.Windows.Forms.CheckBox()
        Me.cbFollowUpAction = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.btnFollowUpActionDelete = New System.Windows.Forms.Button()
        Me.cbFollowUpEndgameAction = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnFollowUpSubtimerLocation = New System.Windows.Forms.Button()
        Me.gbTrigger = New System.Windows.Forms.GroupBox()
        Me.rbTimedSchedule = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nTimedAfterSeconds = New System.Windows.Forms.NumericUpDown()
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
        Me.cbChangeLocations = New System.Windows.Forms.CheckBox()
        Me.btnSceneAudioLevels = New System.Windows.Forms.Button()
        Me.cbSceneStopAudioVideo = New System.Windows.Forms.CheckBox()
        Me.cbSceneFont = New System.Windows.Forms.CheckBox()
        Me.lSceneFontSample = New System.Windows.Forms.Label()
        Me.cbSceneFontShadow = New System.Windows.Forms.CheckBox()
        Me.cpSceneFontBackColor = New Janus.Windows.EditControls.UIColorButton()
        Me.cbSceneVideoFullscreen = New System.Windows.Forms.CheckBox()
        Me.cpSceneFontForecolor = New Janus.Windows.EditControls.UIColorButton()
        Me.cbSceneFontBold = New System.Windows.Forms.CheckBox()
        Me.cbSceneFontItalic = New System.Windows.Forms.CheckBox()
        Me.cbSceneVideoLoop = New System.Windows.Forms.CheckBox()
        Me.tbSceneHeaderText = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.fpSceneFont = New Janus.Windows.EditControls.UIFontPicker()
        Me.cpSceneHeaderColor = New Janus.Windows.EditControls.UIColorButton()
        Me.btnSceneImageFlicker = New System.Windows.Forms.CheckBox()
        Me.cbSceneImageFullscreen = New System.Windows.Forms.CheckBox()
        Me.nSceneImageFlickerDuration = New System.Windows.Forms.NumericUpDown()
        Me.cpSceneMessageColor = New Janus.Windows.EditControls.UIColorButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cbSceneClearScreen = New System.Windows.Forms.ComboBox()
        Me.tbSceneBackground = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.nSceneAudioChannel = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nSceneAudioVolume = New System.Windows.Forms.NumericUpDown()
        Me.cbSceneAudioLoop = New System.Windows.Forms.CheckBox()
        Me.btnSceneVideoBrowse = New System.Windows.Forms.Button()
        Me.pStart = New System.Windows.Forms.PictureBox()
        Me.btnSceneVideoDelete = New System.Windows.Forms.Button()
        Me.pbSceneImagePreview = New System.Windows.Forms.PictureBox()
        Me.btnSceneImageBrowse = New System.Windows.Forms.Button()
        Me.btnSceneImageDelete = New System.Windows.Forms.Button()
        Me.btnSceneBackgroundBrowse = New System.Windows.Forms.Button()
        Me.btnSceneBackgroundDelete = New System.Windows.Forms.Button()
        Me.btnSceneAudioDelete = New System.Windows.Forms.Button()
        Me.btnSceneAudioPreview = New System.Windows.Forms.Button()
        Me.pbSceneBackgroundPreview = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.btnSceneAudioBrowse = New System.Windows.Forms.Button()
        Me.cbEmPrintLocation = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbEmPrint = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nSaJumpToTimer = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nSaChangeTimer = New System.Windows.Forms.NumericUpDown()
        Me.cbSaTrackStatistics = New System.Windows.Forms.CheckBox()
        Me.tbEmGMMessage = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbEmExternalMessage = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbEmHomeAutomationActionType = New System.Windows.Forms.ComboBox()
        Me.cbEmHomeAutomationAction = New System.Windows.Forms.ComboBox()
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
        Me.tbEmEmailAddress = New System.Windows.Forms.TextBox()
        Me.tbEmEmailMessage = New System.Windows.Forms.TextBox()
        Me.tbEmEmailSubject = New System.Windows.Forms.TextBox()
        Me.lblGUID = New System.Windows.Forms.Label()
        Me.cbSaStrikeThroughClues = New System.Windows.Forms.CheckBox()
        Me.btnCopyGUID = New System.Windows.Forms.Button()
        Me.tbEmAPICall = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gbConditions = New System.Windows.Forms.GroupBox()
        Me.btnAddCondition = New System.Windows.Forms.Button()
        Me.btnDeleteCondition = New System.Windows.Forms.Button()
        Me.geConditions = New Janus.Windows.GridEX.GridEX()
        Me.gbTimedSchedule = New System.Windows.Forms.GroupBox()
        Me.cbScheduleRepeatEveryHour = New System.Windows.Forms.CheckBox()
        Me.dtScheduleEndTime = New System.Windows.Forms.DateTimePicker()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.dtScheduleStartTime = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cbScheduleDailyWed = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailySat = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailyTue = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailyFri = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailyMon = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailyThu = New System.Windows.Forms.CheckBox()
        Me.cbScheduleDailySun = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyDec = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyAug = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyApr = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyNov = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyJul = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyMar = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyOct = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyJun = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyFeb = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlySep = New System.Windows.Forms.CheckBox()
        Me.cbScheduleMonthlyMay = New System.Windows.Forms.CheckBox()
        Me.rbScheduleMonthly = New System.Windows.Forms.RadioButton()
        Me.rbScheduleDateRange = New System.Windows.Forms.RadioButton()
        Me.rbScheduleOneTime = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtScheduleEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbScheduleMonthlyJan = New System.Windows.Forms.CheckBox()
        Me.dtScheduleStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.gExternalMessages = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cbEmExternalMessageDevice = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.btnEmPrintBrowse = New System.Windows.Forms.Button()
        Me.btnEmPrintDelete = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnEmHomeAutomationDelete = New System.Windows.Forms.Button()
        Me.gSpecialActions = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSaSetVariables = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.tbEditor = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.cmEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cbAutogenerateActionScript = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.tbSummary = New System.Windows.Forms.RichTextBox()
        Me.lblFunction = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.odfPrintFile = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.cbClueCounterChange = New System.Windows.Forms.ComboBox()
        Me.nSaChangeTimerSeconds = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        CType(Me.nFollowUpAfterSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGeneral.SuspendLayout()
        Me.gAfterAction.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrigger.SuspendLayout()
        CType(Me.nTimedAfterSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTriggerType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gAction.SuspendLayout()
        CType(Me.nSceneImageFlickerDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSceneAudioChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSceneAudioVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSceneImagePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSceneBackgroundPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSaJumpToTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nSaChangeTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKeypad.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.gbConditions.SuspendLayout()
        CType(Me.geConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTimedSchedule.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.gExternalMessages.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gSpecialActions.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.nSaChangeTimerSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbSceneMessageText
        '
        Me.tbSceneMessageText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneMessageText.Location = New System.Drawing.Point(155, 193)
        Me.tbSceneMessageText.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneMessageText.Name = "tbSceneMessageText"
        Me.tbSceneMessageText.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneMessageText.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.tbSceneMessageText, "Use # as return character" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use ^ to display time taken in" & _
        " minutes, based on timerformat (HH:MM:SS or MM:SS)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use [LastKeyCode] to display the latest" & _
        " keycode entered by players")
        '
        'tbSceneAudio
        '
        Me.tbSceneAudio.AllowDrop = True
        Me.tbSceneAudio.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbSceneAudio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSceneAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneAudio.Location = New System.Drawing.Point(155, 71)
        Me.tbSceneAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneAudio.Name = "tbSceneAudio"
        Me.tbSceneAudio.ReadOnly = True
        Me.tbSceneAudio.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneAudio.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 267)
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
        Me.Label1.Location = New System.Drawing.Point(59, 73)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Play audio file:"
        '
        'tbSceneVideo
        '
        Me.tbSceneVideo.AllowDrop = True
        Me.tbSceneVideo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbSceneVideo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSceneVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneVideo.Location = New System.Drawing.Point(155, 264)
        Me.tbSceneVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneVideo.Name = "tbSceneVideo"
        Me.tbSceneVideo.ReadOnly = True
        Me.tbSceneVideo.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneVideo.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(66, 220)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Show image:"
        '
        'tbSceneImage
        '
        Me.tbSceneImage.AllowDrop = True
        Me.tbSceneImage.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbSceneImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSceneImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneImage.Location = New System.Drawing.Point(155, 217)
        Me.tbSceneImage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneImage.Name = "tbSceneImage"
        Me.tbSceneImage.ReadOnly = True
        Me.tbSceneImage.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneImage.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(61, 196)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Message text:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(57, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Follow-up after:"
        '
        'nFollowUpAfterSeconds
        '
        Me.nFollowUpAfterSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nFollowUpAfterSeconds.Location = New System.Drawing.Point(155, 19)
        Me.nFollowUpAfterSeconds.Name = "nFollowUpAfterSeconds"
        Me.nFollowUpAfterSeconds.Size = New System.Drawing.Size(50, 20)
        Me.nFollowUpAfterSeconds.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.nFollowUpAfterSeconds, resources.GetString("nFollowUpAfterSeconds.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(208, 22)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "sec."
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
        Me.tbName.Size = New System.Drawing.Size(205, 20)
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
        Me.gbGeneral.Controls.Add(Me.lblPuzzleAdvice)
        Me.gbGeneral.Controls.Add(Me.cbClueCategory)
        Me.gbGeneral.Controls.Add(Me.tbName)
        Me.gbGeneral.Controls.Add(Me.Label6)
        Me.gbGeneral.Controls.Add(Me.lblCategory)
        Me.gbGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbGeneral.Location = New System.Drawing.Point(7, 5)
        Me.gbGeneral.Name = "gbGeneral"
        Me.gbGeneral.Size = New System.Drawing.Size(458, 111)
        Me.gbGeneral.TabIndex = 0
        Me.gbGeneral.TabStop = False
        Me.gbGeneral.Text = "General"
        '
        'lblPuzzleAdvice
        '
        Me.lblPuzzleAdvice.BackColor = System.Drawing.Color.Transparent
        Me.lblPuzzleAdvice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPuzzleAdvice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPuzzleAdvice.ForeColor = System.Drawing.Color.DarkGray
        Me.lblPuzzleAdvice.Location = New System.Drawing.Point(163, 65)
        Me.lblPuzzleAdvice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPuzzleAdvice.Name = "lblPuzzleAdvice"
        Me.lblPuzzleAdvice.Size = New System.Drawing.Size(229, 38)
        Me.lblPuzzleAdvice.TabIndex = 39
        Me.lblPuzzleAdvice.Text = "Categories/puzzles and actions are shown in alphabetical order on the Game Master" & _
    " panel." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblPuzzleAdvice.Visible = False
        '
        'cbClueCategory
        '
        Me.cbClueCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClueCategory.Location = New System.Drawing.Point(166, 41)
        Me.cbClueCategory.Name = "cbClueCategory"
        Me.cbClueCategory.Size = New System.Drawing.Size(141, 21)
        Me.cbClueCategory.Sorted = True
        Me.cbClueCategory.TabIndex = 1
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(59, 45)
        Me.lblCategory.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(52, 13)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "Category:"
        '
        'gAfterAction
        '
        Me.gAfterAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gAfterAction.BackColor = System.Drawing.Color.Transparent
        Me.gAfterAction.Controls.Add(Me.btnFollowUpActionAddEdit)
        Me.gAfterAction.Controls.Add(Me.cpFollowUpSubtimerFontcolor)
        Me.gAfterAction.Controls.Add(Me.cbFollowUpSubtimer)
        Me.gAfterAction.Controls.Add(Me.cbFollowUpAction)
        Me.gAfterAction.Controls.Add(Me.Label11)
        Me.gAfterAction.Controls.Add(Me.Label4)
        Me.gAfterAction.Controls.Add(Me.nFollowUpAfterSeconds)
        Me.gAfterAction.Controls.Add(Me.Label5)
        Me.gAfterAction.Controls.Add(Me.PictureBox9)
        Me.gAfterAction.Controls.Add(Me.btnFollowUpActionDelete)
        Me.gAfterAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gAfterAction.Location = New System.Drawing.Point(7, 624)
        Me.gAfterAction.Name = "gAfterAction"
        Me.gAfterAction.Size = New System.Drawing.Size(458, 81)
        Me.gAfterAction.TabIndex = 3
        Me.gAfterAction.TabStop = False
        Me.gAfterAction.Text = "Follow-up actions"
        '
        'btnFollowUpActionAddEdit
        '
        Me.btnFollowUpActionAddEdit.Enabled = False
        Me.btnFollowUpActionAddEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFollowUpActionAddEdit.ForeColor = System.Drawing.Color.Red
        Me.btnFollowUpActionAddEdit.Image = CType(resources.GetObject("btnFollowUpActionAddEdit.Image"), System.Drawing.Image)
        Me.btnFollowUpActionAddEdit.Location = New System.Drawing.Point(354, 44)
        Me.btnFollowUpActionAddEdit.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFollowUpActionAddEdit.Name = "btnFollowUpActionAddEdit"
        Me.btnFollowUpActionAddEdit.Size = New System.Drawing.Size(27, 23)
        Me.btnFollowUpActionAddEdit.TabIndex = 39
        Me.btnFollowUpActionAddEdit.UseVisualStyleBackColor = True
        '
        'cpFollowUpSubtimerFontcolor
        '
        Me.cpFollowUpSubtimerFontcolor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.Name = ""
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.cpFollowUpSubtimerFontcolor.ColorPicker.TabIndex = 0
        Me.cpFollowUpSubtimerFontcolor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpFollowUpSubtimerFontcolor.Location = New System.Drawing.Point(354, 17)
        Me.cpFollowUpSubtimerFontcolor.Name = "cpFollowUpSubtimerFontcolor"
        Me.cpFollowUpSubtimerFontcolor.SelectedColor = System.Drawing.Color.Transparent
        Me.cpFollowUpSubtimerFontcolor.Size = New System.Drawing.Size(53, 23)
        Me.cpFollowUpSubtimerFontcolor.TabIndex = 30
        Me.cpFollowUpSubtimerFontcolor.UseColorName = False
        Me.cpFollowUpSubtimerFontcolor.Visible = False
        '
        'cbFollowUpSubtimer
        '
        Me.cbFollowUpSubtimer.AutoSize = True
        Me.cbFollowUpSubtimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFollowUpSubtimer.Location = New System.Drawing.Point(261, 21)
        Me.cbFollowUpSubtimer.Margin = New System.Windows.Forms.Padding(2)
        Me.cbFollowUpSubtimer.Name = "cbFollowUpSubtimer"
        Me.cbFollowUpSubtimer.Size = New System.Drawing.Size(95, 17)
        Me.cbFollowUpSubtimer.TabIndex = 26
        Me.cbFollowUpSubtimer.Text = "Show subtimer"
        Me.cbFollowUpSubtimer.UseVisualStyleBackColor = True
        Me.cbFollowUpSubtimer.Visible = False
        '
        'cbFollowUpAction
        '
        Me.cbFollowUpAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFollowUpAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFollowUpAction.FormattingEnabled = True
        Me.cbFollowUpAction.Location = New System.Drawing.Point(154, 45)
        Me.cbFollowUpAction.Name = "cbFollowUpAction"
        Me.cbFollowUpAction.Size = New System.Drawing.Size(200, 21)
        Me.cbFollowUpAction.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(49, 48)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Follow-up action:"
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
        'btnFollowUpActionDelete
        '
        Me.btnFollowUpActionDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFollowUpActionDelete.ForeColor = System.Drawing.Color.Red
        Me.btnFollowUpActionDelete.Image = CType(resources.GetObject("btnFollowUpActionDelete.Image"), System.Drawing.Image)
        Me.btnFollowUpActionDelete.Location = New System.Drawing.Point(380, 44)
        Me.btnFollowUpActionDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFollowUpActionDelete.Name = "btnFollowUpActionDelete"
        Me.btnFollowUpActionDelete.Size = New System.Drawing.Size(27, 23)
        Me.btnFollowUpActionDelete.TabIndex = 7
        Me.btnFollowUpActionDelete.UseVisualStyleBackColor = True
        '
        'cbFollowUpEndgameAction
        '
        Me.cbFollowUpEndgameAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFollowUpEndgameAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFollowUpEndgameAction.FormattingEnabled = True
        Me.cbFollowUpEndgameAction.Items.AddRange(New Object() {"None", "Win room", "Lose room (InstaLose)"})
        Me.cbFollowUpEndgameAction.Location = New System.Drawing.Point(163, 91)
        Me.cbFollowUpEndgameAction.Name = "cbFollowUpEndgameAction"
        Me.cbFollowUpEndgameAction.Size = New System.Drawing.Size(105, 21)
        Me.cbFollowUpEndgameAction.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(68, 94)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "End-game action:"
        '
        'btnFollowUpSubtimerLocation
        '
        Me.btnFollowUpSubtimerLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFollowUpSubtimerLocation.Image = CType(resources.GetObject("btnFollowUpSubtimerLocation.Image"), System.Drawing.Image)
        Me.btnFollowUpSubtimerLocation.Location = New System.Drawing.Point(154, 286)
        Me.btnFollowUpSubtimerLocation.Margin = New System.Windows.Forms.Padding(2)
        Me.btnFollowUpSubtimerLocation.Name = "btnFollowUpSubtimerLocation"
        Me.btnFollowUpSubtimerLocation.Size = New System.Drawing.Size(94, 23)
        Me.btnFollowUpSubtimerLocation.TabIndex = 35
        Me.btnFollowUpSubtimerLocation.Text = "Set locations"
        Me.btnFollowUpSubtimerLocation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFollowUpSubtimerLocation.UseVisualStyleBackColor = True
        '
        'gbTrigger
        '
        Me.gbTrigger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTrigger.BackColor = System.Drawing.Color.Transparent
        Me.gbTrigger.Controls.Add(Me.rbTimedSchedule)
        Me.gbTrigger.Controls.Add(Me.Label16)
        Me.gbTrigger.Controls.Add(Me.nTimedAfterSeconds)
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
        Me.gbTrigger.Size = New System.Drawing.Size(458, 185)
        Me.gbTrigger.TabIndex = 1
        Me.gbTrigger.TabStop = False
        Me.gbTrigger.Text = "Cause"
        '
        'rbTimedSchedule
        '
        Me.rbTimedSchedule.AutoSize = True
        Me.rbTimedSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTimedSchedule.Location = New System.Drawing.Point(67, 88)
        Me.rbTimedSchedule.Name = "rbTimedSchedule"
        Me.rbTimedSchedule.Size = New System.Drawing.Size(189, 17)
        Me.rbTimedSchedule.TabIndex = 7
        Me.rbTimedSchedule.Text = "Timed, based on PC time schedule"
        Me.rbTimedSchedule.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(423, 67)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "sec."
        '
        'nTimedAfterSeconds
        '
        Me.nTimedAfterSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nTimedAfterSeconds.Location = New System.Drawing.Point(363, 65)
        Me.nTimedAfterSeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nTimedAfterSeconds.Name = "nTimedAfterSeconds"
        Me.nTimedAfterSeconds.Size = New System.Drawing.Size(55, 20)
        Me.nTimedAfterSeconds.TabIndex = 5
        '
        'cHAMSensorType
        '
        Me.cHAMSensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cHAMSensorType.Enabled = False
        Me.cHAMSensorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMSensorType.FormattingEnabled = True
        Me.cHAMSensorType.Items.AddRange(New Object() {"(no action)", "AfterOpen", "AfterClose"})
        Me.cHAMSensorType.Location = New System.Drawing.Point(329, 133)
        Me.cHAMSensorType.Name = "cHAMSensorType"
        Me.cHAMSensorType.Size = New System.Drawing.Size(93, 21)
        Me.cHAMSensorType.TabIndex = 12
        '
        'bClearHAMSensor
        '
        Me.bClearHAMSensor.Enabled = False
        Me.bClearHAMSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearHAMSensor.ForeColor = System.Drawing.Color.Red
        Me.bClearHAMSensor.Image = CType(resources.GetObject("bClearHAMSensor.Image"), System.Drawing.Image)
        Me.bClearHAMSensor.Location = New System.Drawing.Point(422, 132)
        Me.bClearHAMSensor.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearHAMSensor.Name = "bClearHAMSensor"
        Me.bClearHAMSensor.Size = New System.Drawing.Size(27, 23)
        Me.bClearHAMSensor.TabIndex = 13
        Me.bClearHAMSensor.UseVisualStyleBackColor = True
        '
        'cHAMSensor
        '
        Me.cHAMSensor.Enabled = False
        Me.cHAMSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMSensor.Location = New System.Drawing.Point(272, 133)
        Me.cHAMSensor.Name = "cHAMSensor"
        Me.cHAMSensor.Size = New System.Drawing.Size(55, 21)
        Me.cHAMSensor.Sorted = True
        Me.cHAMSensor.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(332, 67)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "min."
        '
        'nTimedAfter
        '
        Me.nTimedAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nTimedAfter.Location = New System.Drawing.Point(272, 65)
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
        Me.rbManual.Location = New System.Drawing.Point(67, 42)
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
        Me.rbHAM.Location = New System.Drawing.Point(67, 134)
        Me.rbHAM.Name = "rbHAM"
        Me.rbHAM.Size = New System.Drawing.Size(142, 17)
        Me.rbHAM.TabIndex = 10
        Me.rbHAM.Text = "Home automation sensor"
        Me.rbHAM.UseVisualStyleBackColor = True
        '
        'rbKeypad
        '
        Me.rbKeypad.AutoSize = True
        Me.rbKeypad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKeypad.Location = New System.Drawing.Point(67, 111)
        Me.rbKeypad.Name = "rbKeypad"
        Me.rbKeypad.Size = New System.Drawing.Size(87, 17)
        Me.rbKeypad.TabIndex = 9
        Me.rbKeypad.Text = "Keypad entry"
        Me.rbKeypad.UseVisualStyleBackColor = True
        '
        'rbTimed
        '
        Me.rbTimed.AutoSize = True
        Me.rbTimed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTimed.Location = New System.Drawing.Point(67, 65)
        Me.rbTimed.Name = "rbTimed"
        Me.rbTimed.Size = New System.Drawing.Size(161, 17)
        Me.rbTimed.TabIndex = 2
        Me.rbTimed.Text = "Timed, when timer reaches..."
        Me.rbTimed.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNone.Location = New System.Drawing.Point(67, 19)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(268, 17)
        Me.rbNone.TabIndex = 0
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None (stand-alone script, triggered by other actions)"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'gAction
        '
        Me.gAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gAction.BackColor = System.Drawing.Color.Transparent
        Me.gAction.Controls.Add(Me.cbChangeLocations)
        Me.gAction.Controls.Add(Me.btnFollowUpSubtimerLocation)
        Me.gAction.Controls.Add(Me.btnSceneAudioLevels)
        Me.gAction.Controls.Add(Me.cbSceneStopAudioVideo)
        Me.gAction.Controls.Add(Me.cbSceneFont)
        Me.gAction.Controls.Add(Me.lSceneFontSample)
        Me.gAction.Controls.Add(Me.tbSceneVideo)
        Me.gAction.Controls.Add(Me.cbSceneFontShadow)
        Me.gAction.Controls.Add(Me.cpSceneFontBackColor)
        Me.gAction.Controls.Add(Me.cbSceneVideoFullscreen)
        Me.gAction.Controls.Add(Me.cpSceneFontForecolor)
        Me.gAction.Controls.Add(Me.cbSceneFontBold)
        Me.gAction.Controls.Add(Me.cbSceneFontItalic)
        Me.gAction.Controls.Add(Me.cbSceneVideoLoop)
        Me.gAction.Controls.Add(Me.Label7)
        Me.gAction.Controls.Add(Me.tbSceneHeaderText)
        Me.gAction.Controls.Add(Me.tbSceneImage)
        Me.gAction.Controls.Add(Me.Label36)
        Me.gAction.Controls.Add(Me.fpSceneFont)
        Me.gAction.Controls.Add(Me.cpSceneHeaderColor)
        Me.gAction.Controls.Add(Me.Label2)
        Me.gAction.Controls.Add(Me.btnSceneImageFlicker)
        Me.gAction.Controls.Add(Me.tbSceneMessageText)
        Me.gAction.Controls.Add(Me.cbSceneImageFullscreen)
        Me.gAction.Controls.Add(Me.Label3)
        Me.gAction.Controls.Add(Me.nSceneImageFlickerDuration)
        Me.gAction.Controls.Add(Me.cpSceneMessageColor)
        Me.gAction.Controls.Add(Me.Label34)
        Me.gAction.Controls.Add(Me.cbSceneClearScreen)
        Me.gAction.Controls.Add(Me.tbSceneBackground)
        Me.gAction.Controls.Add(Me.Label33)
        Me.gAction.Controls.Add(Me.Label29)
        Me.gAction.Controls.Add(Me.nSceneAudioChannel)
        Me.gAction.Controls.Add(Me.Label18)
        Me.gAction.Controls.Add(Me.nSceneAudioVolume)
        Me.gAction.Controls.Add(Me.cbSceneAudioLoop)
        Me.gAction.Controls.Add(Me.tbSceneAudio)
        Me.gAction.Controls.Add(Me.Label1)
        Me.gAction.Controls.Add(Me.btnSceneVideoBrowse)
        Me.gAction.Controls.Add(Me.pStart)
        Me.gAction.Controls.Add(Me.btnSceneVideoDelete)
        Me.gAction.Controls.Add(Me.pbSceneImagePreview)
        Me.gAction.Controls.Add(Me.btnSceneImageBrowse)
        Me.gAction.Controls.Add(Me.btnSceneImageDelete)
        Me.gAction.Controls.Add(Me.btnSceneBackgroundBrowse)
        Me.gAction.Controls.Add(Me.btnSceneBackgroundDelete)
        Me.gAction.Controls.Add(Me.btnSceneAudioDelete)
        Me.gAction.Controls.Add(Me.btnSceneAudioPreview)
        Me.gAction.Controls.Add(Me.pbSceneBackgroundPreview)
        Me.gAction.Controls.Add(Me.PictureBox6)
        Me.gAction.Controls.Add(Me.btnSceneAudioBrowse)
        Me.gAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gAction.Location = New System.Drawing.Point(7, 5)
        Me.gAction.Name = "gAction"
        Me.gAction.Size = New System.Drawing.Size(458, 312)
        Me.gAction.TabIndex = 0
        Me.gAction.TabStop = False
        Me.gAction.Text = "Scene atmosphere"
        '
        'cbChangeLocations
        '
        Me.cbChangeLocations.AutoSize = True
        Me.cbChangeLocations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbChangeLocations.Location = New System.Drawing.Point(252, 290)
        Me.cbChangeLocations.Margin = New System.Windows.Forms.Padding(2)
        Me.cbChangeLocations.Name = "cbChangeLocations"
        Me.cbChangeLocations.Size = New System.Drawing.Size(108, 17)
        Me.cbChangeLocations.TabIndex = 36
        Me.cbChangeLocations.Text = "Change locations"
        Me.cbChangeLocations.UseVisualStyleBackColor = True
        '
        'btnSceneAudioLevels
        '
        Me.btnSceneAudioLevels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneAudioLevels.Image = CType(resources.GetObject("btnSceneAudioLevels.Image"), System.Drawing.Image)
        Me.btnSceneAudioLevels.Location = New System.Drawing.Point(382, 92)
        Me.btnSceneAudioLevels.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneAudioLevels.Name = "btnSceneAudioLevels"
        Me.btnSceneAudioLevels.Size = New System.Drawing.Size(73, 23)
        Me.btnSceneAudioLevels.TabIndex = 14
        Me.btnSceneAudioLevels.Text = "Levels"
        Me.btnSceneAudioLevels.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSceneAudioLevels.UseVisualStyleBackColor = True
        Me.btnSceneAudioLevels.Visible = False
        '
        'cbSceneStopAudioVideo
        '
        Me.cbSceneStopAudioVideo.AutoSize = True
        Me.cbSceneStopAudioVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneStopAudioVideo.Location = New System.Drawing.Point(263, 24)
        Me.cbSceneStopAudioVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneStopAudioVideo.Name = "cbSceneStopAudioVideo"
        Me.cbSceneStopAudioVideo.Size = New System.Drawing.Size(115, 17)
        Me.cbSceneStopAudioVideo.TabIndex = 1
        Me.cbSceneStopAudioVideo.Text = "Stop audio && video"
        Me.cbSceneStopAudioVideo.UseVisualStyleBackColor = True
        '
        'cbSceneFont
        '
        Me.cbSceneFont.AutoSize = True
        Me.cbSceneFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneFont.Location = New System.Drawing.Point(47, 120)
        Me.cbSceneFont.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneFont.Name = "cbSceneFont"
        Me.cbSceneFont.Size = New System.Drawing.Size(87, 17)
        Me.cbSceneFont.TabIndex = 17
        Me.cbSceneFont.Text = "Change font:"
        Me.cbSceneFont.UseVisualStyleBackColor = True
        '
        'lSceneFontSample
        '
        Me.lSceneFontSample.BackColor = System.Drawing.Color.Transparent
        Me.lSceneFontSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSceneFontSample.Location = New System.Drawing.Point(329, 148)
        Me.lSceneFontSample.Margin = New System.Windows.Forms.Padding(0)
        Me.lSceneFontSample.Name = "lSceneFontSample"
        Me.lSceneFontSample.Size = New System.Drawing.Size(105, 15)
        Me.lSceneFontSample.TabIndex = 21
        Me.lSceneFontSample.Text = "Sample text"
        Me.lSceneFontSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbSceneFontShadow
        '
        Me.cbSceneFontShadow.AutoSize = True
        Me.cbSceneFontShadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneFontShadow.Location = New System.Drawing.Point(262, 147)
        Me.cbSceneFontShadow.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneFontShadow.Name = "cbSceneFontShadow"
        Me.cbSceneFontShadow.Size = New System.Drawing.Size(65, 17)
        Me.cbSceneFontShadow.TabIndex = 20
        Me.cbSceneFontShadow.Text = "Shadow"
        Me.cbSceneFontShadow.UseVisualStyleBackColor = True
        '
        'cpSceneFontBackColor
        '
        Me.cpSceneFontBackColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cpSceneFontBackColor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.cpSceneFontBackColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.cpSceneFontBackColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.cpSceneFontBackColor.ColorPicker.Name = ""
        Me.cpSceneFontBackColor.ColorPicker.SelectedColor = System.Drawing.Color.Empty
        Me.cpSceneFontBackColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.cpSceneFontBackColor.ColorPicker.TabIndex = 0
        Me.cpSceneFontBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpSceneFontBackColor.Location = New System.Drawing.Point(382, 120)
        Me.cpSceneFontBackColor.Name = "cpSceneFontBackColor"
        Me.cpSceneFontBackColor.Size = New System.Drawing.Size(53, 23)
        Me.cpSceneFontBackColor.TabIndex = 17
        Me.cpSceneFontBackColor.UseColorName = False
        '
        'cbSceneVideoFullscreen
        '
        Me.cbSceneVideoFullscreen.AutoSize = True
        Me.cbSceneVideoFullscreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneVideoFullscreen.Location = New System.Drawing.Point(386, 287)
        Me.cbSceneVideoFullscreen.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneVideoFullscreen.Name = "cbSceneVideoFullscreen"
        Me.cbSceneVideoFullscreen.Size = New System.Drawing.Size(74, 17)
        Me.cbSceneVideoFullscreen.TabIndex = 37
        Me.cbSceneVideoFullscreen.Text = "Fullscreen"
        Me.cbSceneVideoFullscreen.UseVisualStyleBackColor = True
        '
        'cpSceneFontForecolor
        '
        Me.cpSceneFontForecolor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cpSceneFontForecolor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.cpSceneFontForecolor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.cpSceneFontForecolor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.cpSceneFontForecolor.ColorPicker.Name = ""
        Me.cpSceneFontForecolor.ColorPicker.SelectedColor = System.Drawing.Color.Empty
        Me.cpSceneFontForecolor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.cpSceneFontForecolor.ColorPicker.TabIndex = 0
        Me.cpSceneFontForecolor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpSceneFontForecolor.Location = New System.Drawing.Point(328, 120)
        Me.cpSceneFontForecolor.Name = "cpSceneFontForecolor"
        Me.cpSceneFontForecolor.Size = New System.Drawing.Size(53, 23)
        Me.cpSceneFontForecolor.TabIndex = 16
        Me.cpSceneFontForecolor.UseColorName = False
        '
        'cbSceneFontBold
        '
        Me.cbSceneFontBold.AutoSize = True
        Me.cbSceneFontBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneFontBold.Location = New System.Drawing.Point(155, 147)
        Me.cbSceneFontBold.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneFontBold.Name = "cbSceneFontBold"
        Me.cbSceneFontBold.Size = New System.Drawing.Size(47, 17)
        Me.cbSceneFontBold.TabIndex = 18
        Me.cbSceneFontBold.Text = "Bold"
        Me.cbSceneFontBold.UseVisualStyleBackColor = True
        '
        'cbSceneFontItalic
        '
        Me.cbSceneFontItalic.AutoSize = True
        Me.cbSceneFontItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneFontItalic.Location = New System.Drawing.Point(212, 147)
        Me.cbSceneFontItalic.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneFontItalic.Name = "cbSceneFontItalic"
        Me.cbSceneFontItalic.Size = New System.Drawing.Size(48, 17)
        Me.cbSceneFontItalic.TabIndex = 19
        Me.cbSceneFontItalic.Text = "Italic"
        Me.cbSceneFontItalic.UseVisualStyleBackColor = True
        '
        'cbSceneVideoLoop
        '
        Me.cbSceneVideoLoop.AutoSize = True
        Me.cbSceneVideoLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneVideoLoop.Location = New System.Drawing.Point(386, 267)
        Me.cbSceneVideoLoop.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneVideoLoop.Name = "cbSceneVideoLoop"
        Me.cbSceneVideoLoop.Size = New System.Drawing.Size(62, 17)
        Me.cbSceneVideoLoop.TabIndex = 34
        Me.cbSceneVideoLoop.Text = "Looped"
        Me.cbSceneVideoLoop.UseVisualStyleBackColor = True
        '
        'tbSceneHeaderText
        '
        Me.tbSceneHeaderText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneHeaderText.Location = New System.Drawing.Point(155, 169)
        Me.tbSceneHeaderText.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneHeaderText.Name = "tbSceneHeaderText"
        Me.tbSceneHeaderText.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneHeaderText.TabIndex = 22
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(69, 172)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Header text:"
        '
        'fpSceneFont
        '
        Me.fpSceneFont.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.fpSceneFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fpSceneFont.Location = New System.Drawing.Point(155, 120)
        Me.fpSceneFont.Name = "fpSceneFont"
        Me.fpSceneFont.Size = New System.Drawing.Size(171, 22)
        Me.fpSceneFont.TabIndex = 15
        '
        'cpSceneHeaderColor
        '
        Me.cpSceneHeaderColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cpSceneHeaderColor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.cpSceneHeaderColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.cpSceneHeaderColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.cpSceneHeaderColor.ColorPicker.Name = ""
        Me.cpSceneHeaderColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.cpSceneHeaderColor.ColorPicker.TabIndex = 0
        Me.cpSceneHeaderColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpSceneHeaderColor.Location = New System.Drawing.Point(328, 168)
        Me.cpSceneHeaderColor.Name = "cpSceneHeaderColor"
        Me.cpSceneHeaderColor.SelectedColor = System.Drawing.Color.Transparent
        Me.cpSceneHeaderColor.Size = New System.Drawing.Size(53, 23)
        Me.cpSceneHeaderColor.TabIndex = 23
        Me.cpSceneHeaderColor.UseColorName = False
        Me.cpSceneHeaderColor.Visible = False
        '
        'btnSceneImageFlicker
        '
        Me.btnSceneImageFlicker.AutoSize = True
        Me.btnSceneImageFlicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneImageFlicker.Location = New System.Drawing.Point(229, 241)
        Me.btnSceneImageFlicker.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneImageFlicker.Name = "btnSceneImageFlicker"
        Me.btnSceneImageFlicker.Size = New System.Drawing.Size(98, 17)
        Me.btnSceneImageFlicker.TabIndex = 29
        Me.btnSceneImageFlicker.Text = "Flicker duration"
        Me.btnSceneImageFlicker.UseVisualStyleBackColor = True
        '
        'cbSceneImageFullscreen
        '
        Me.cbSceneImageFullscreen.AutoSize = True
        Me.cbSceneImageFullscreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneImageFullscreen.Location = New System.Drawing.Point(155, 241)
        Me.cbSceneImageFullscreen.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneImageFullscreen.Name = "cbSceneImageFullscreen"
        Me.cbSceneImageFullscreen.Size = New System.Drawing.Size(74, 17)
        Me.cbSceneImageFullscreen.TabIndex = 28
        Me.cbSceneImageFullscreen.Text = "Fullscreen"
        Me.cbSceneImageFullscreen.UseVisualStyleBackColor = True
        '
        'nSceneImageFlickerDuration
        '
        Me.nSceneImageFlickerDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSceneImageFlickerDuration.Location = New System.Drawing.Point(330, 239)
        Me.nSceneImageFlickerDuration.Name = "nSceneImageFlickerDuration"
        Me.nSceneImageFlickerDuration.Size = New System.Drawing.Size(50, 20)
        Me.nSceneImageFlickerDuration.TabIndex = 30
        '
        'cpSceneMessageColor
        '
        Me.cpSceneMessageColor.Appearance = Janus.Windows.UI.Appearance.FlatBorderless
        Me.cpSceneMessageColor.ColorPicker.AutomaticColor = System.Drawing.Color.Transparent
        Me.cpSceneMessageColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.cpSceneMessageColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.cpSceneMessageColor.ColorPicker.Name = ""
        Me.cpSceneMessageColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.cpSceneMessageColor.ColorPicker.TabIndex = 0
        Me.cpSceneMessageColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpSceneMessageColor.Location = New System.Drawing.Point(328, 192)
        Me.cpSceneMessageColor.Name = "cpSceneMessageColor"
        Me.cpSceneMessageColor.SelectedColor = System.Drawing.Color.Transparent
        Me.cpSceneMessageColor.Size = New System.Drawing.Size(53, 23)
        Me.cpSceneMessageColor.TabIndex = 25
        Me.cpSceneMessageColor.UseColorName = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(65, 25)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Clear screen:"
        '
        'cbSceneClearScreen
        '
        Me.cbSceneClearScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSceneClearScreen.DropDownWidth = 200
        Me.cbSceneClearScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneClearScreen.Items.AddRange(New Object() {"No action", "Clear all", "Clear message, image", "Clear message, image, all buttons"})
        Me.cbSceneClearScreen.Location = New System.Drawing.Point(155, 22)
        Me.cbSceneClearScreen.Name = "cbSceneClearScreen"
        Me.cbSceneClearScreen.Size = New System.Drawing.Size(104, 21)
        Me.cbSceneClearScreen.TabIndex = 0
        '
        'tbSceneBackground
        '
        Me.tbSceneBackground.AllowDrop = True
        Me.tbSceneBackground.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbSceneBackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSceneBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSceneBackground.Location = New System.Drawing.Point(155, 47)
        Me.tbSceneBackground.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSceneBackground.Name = "tbSceneBackground"
        Me.tbSceneBackground.ReadOnly = True
        Me.tbSceneBackground.Size = New System.Drawing.Size(171, 20)
        Me.tbSceneBackground.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(66, 49)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Background:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(148, 97)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Channel:"
        '
        'nSceneAudioChannel
        '
        Me.nSceneAudioChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSceneAudioChannel.Location = New System.Drawing.Point(200, 94)
        Me.nSceneAudioChannel.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nSceneAudioChannel.Name = "nSceneAudioChannel"
        Me.nSceneAudioChannel.Size = New System.Drawing.Size(50, 20)
        Me.nSceneAudioChannel.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(253, 97)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Volume:"
        '
        'nSceneAudioVolume
        '
        Me.nSceneAudioVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSceneAudioVolume.Location = New System.Drawing.Point(301, 94)
        Me.nSceneAudioVolume.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.nSceneAudioVolume.Name = "nSceneAudioVolume"
        Me.nSceneAudioVolume.Size = New System.Drawing.Size(50, 20)
        Me.nSceneAudioVolume.TabIndex = 12
        '
        'cbSceneAudioLoop
        '
        Me.cbSceneAudioLoop.AutoSize = True
        Me.cbSceneAudioLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSceneAudioLoop.Location = New System.Drawing.Point(386, 73)
        Me.cbSceneAudioLoop.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSceneAudioLoop.Name = "cbSceneAudioLoop"
        Me.cbSceneAudioLoop.Size = New System.Drawing.Size(62, 17)
        Me.cbSceneAudioLoop.TabIndex = 8
        Me.cbSceneAudioLoop.Text = "Looped"
        Me.cbSceneAudioLoop.UseVisualStyleBackColor = True
        '
        'btnSceneVideoBrowse
        '
        Me.btnSceneVideoBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneVideoBrowse.Image = CType(resources.GetObject("btnSceneVideoBrowse.Image"), System.Drawing.Image)
        Me.btnSceneVideoBrowse.Location = New System.Drawing.Point(328, 263)
        Me.btnSceneVideoBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneVideoBrowse.Name = "btnSceneVideoBrowse"
        Me.btnSceneVideoBrowse.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneVideoBrowse.TabIndex = 32
        Me.btnSceneVideoBrowse.UseVisualStyleBackColor = True
        '
        'pStart
        '
        Me.pStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pStart.Location = New System.Drawing.Point(328, 147)
        Me.pStart.Name = "pStart"
        Me.pStart.Size = New System.Drawing.Size(107, 17)
        Me.pStart.TabIndex = 17
        Me.pStart.TabStop = False
        '
        'btnSceneVideoDelete
        '
        Me.btnSceneVideoDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneVideoDelete.ForeColor = System.Drawing.Color.Red
        Me.btnSceneVideoDelete.Image = CType(resources.GetObject("btnSceneVideoDelete.Image"), System.Drawing.Image)
        Me.btnSceneVideoDelete.Location = New System.Drawing.Point(354, 263)
        Me.btnSceneVideoDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneVideoDelete.Name = "btnSceneVideoDelete"
        Me.btnSceneVideoDelete.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneVideoDelete.TabIndex = 33
        Me.btnSceneVideoDelete.UseVisualStyleBackColor = True
        '
        'pbSceneImagePreview
        '
        Me.pbSceneImagePreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbSceneImagePreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSceneImagePreview.Location = New System.Drawing.Point(383, 217)
        Me.pbSceneImagePreview.Name = "pbSceneImagePreview"
        Me.pbSceneImagePreview.Size = New System.Drawing.Size(71, 44)
        Me.pbSceneImagePreview.TabIndex = 48
        Me.pbSceneImagePreview.TabStop = False
        '
        'btnSceneImageBrowse
        '
        Me.btnSceneImageBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneImageBrowse.Image = CType(resources.GetObject("btnSceneImageBrowse.Image"), System.Drawing.Image)
        Me.btnSceneImageBrowse.Location = New System.Drawing.Point(328, 216)
        Me.btnSceneImageBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneImageBrowse.Name = "btnSceneImageBrowse"
        Me.btnSceneImageBrowse.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneImageBrowse.TabIndex = 27
        Me.btnSceneImageBrowse.UseVisualStyleBackColor = True
        '
        'btnSceneImageDelete
        '
        Me.btnSceneImageDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneImageDelete.ForeColor = System.Drawing.Color.Red
        Me.btnSceneImageDelete.Image = CType(resources.GetObject("btnSceneImageDelete.Image"), System.Drawing.Image)
        Me.btnSceneImageDelete.Location = New System.Drawing.Point(354, 216)
        Me.btnSceneImageDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneImageDelete.Name = "btnSceneImageDelete"
        Me.btnSceneImageDelete.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneImageDelete.TabIndex = 4
        Me.btnSceneImageDelete.UseVisualStyleBackColor = True
        '
        'btnSceneBackgroundBrowse
        '
        Me.btnSceneBackgroundBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneBackgroundBrowse.Image = CType(resources.GetObject("btnSceneBackgroundBrowse.Image"), System.Drawing.Image)
        Me.btnSceneBackgroundBrowse.Location = New System.Drawing.Point(328, 46)
        Me.btnSceneBackgroundBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneBackgroundBrowse.Name = "btnSceneBackgroundBrowse"
        Me.btnSceneBackgroundBrowse.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneBackgroundBrowse.TabIndex = 3
        Me.btnSceneBackgroundBrowse.UseVisualStyleBackColor = True
        '
        'btnSceneBackgroundDelete
        '
        Me.btnSceneBackgroundDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneBackgroundDelete.ForeColor = System.Drawing.Color.Red
        Me.btnSceneBackgroundDelete.Image = CType(resources.GetObject("btnSceneBackgroundDelete.Image"), System.Drawing.Image)
        Me.btnSceneBackgroundDelete.Location = New System.Drawing.Point(354, 46)
        Me.btnSceneBackgroundDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneBackgroundDelete.Name = "btnSceneBackgroundDelete"
        Me.btnSceneBackgroundDelete.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneBackgroundDelete.TabIndex = 4
        Me.btnSceneBackgroundDelete.UseVisualStyleBackColor = True
        '
        'btnSceneAudioDelete
        '
        Me.btnSceneAudioDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneAudioDelete.ForeColor = System.Drawing.Color.Red
        Me.btnSceneAudioDelete.Image = CType(resources.GetObject("btnSceneAudioDelete.Image"), System.Drawing.Image)
        Me.btnSceneAudioDelete.Location = New System.Drawing.Point(354, 70)
        Me.btnSceneAudioDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneAudioDelete.Name = "btnSceneAudioDelete"
        Me.btnSceneAudioDelete.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneAudioDelete.TabIndex = 7
        Me.btnSceneAudioDelete.UseVisualStyleBackColor = True
        '
        'btnSceneAudioPreview
        '
        Me.btnSceneAudioPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneAudioPreview.Image = CType(resources.GetObject("btnSceneAudioPreview.Image"), System.Drawing.Image)
        Me.btnSceneAudioPreview.Location = New System.Drawing.Point(354, 93)
        Me.btnSceneAudioPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneAudioPreview.Name = "btnSceneAudioPreview"
        Me.btnSceneAudioPreview.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneAudioPreview.TabIndex = 13
        Me.btnSceneAudioPreview.UseVisualStyleBackColor = True
        '
        'pbSceneBackgroundPreview
        '
        Me.pbSceneBackgroundPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbSceneBackgroundPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSceneBackgroundPreview.Location = New System.Drawing.Point(383, 22)
        Me.pbSceneBackgroundPreview.Name = "pbSceneBackgroundPreview"
        Me.pbSceneBackgroundPreview.Size = New System.Drawing.Size(71, 44)
        Me.pbSceneBackgroundPreview.TabIndex = 30
        Me.pbSceneBackgroundPreview.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.picture_48
        Me.PictureBox6.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        '
        'btnSceneAudioBrowse
        '
        Me.btnSceneAudioBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSceneAudioBrowse.Image = CType(resources.GetObject("btnSceneAudioBrowse.Image"), System.Drawing.Image)
        Me.btnSceneAudioBrowse.Location = New System.Drawing.Point(328, 70)
        Me.btnSceneAudioBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSceneAudioBrowse.Name = "btnSceneAudioBrowse"
        Me.btnSceneAudioBrowse.Size = New System.Drawing.Size(27, 21)
        Me.btnSceneAudioBrowse.TabIndex = 6
        Me.btnSceneAudioBrowse.UseVisualStyleBackColor = True
        '
        'cbEmPrintLocation
        '
        Me.cbEmPrintLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmPrintLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmPrintLocation.Items.AddRange(New Object() {"Client", "Server", "Both"})
        Me.cbEmPrintLocation.Location = New System.Drawing.Point(382, 41)
        Me.cbEmPrintLocation.Name = "cbEmPrintLocation"
        Me.cbEmPrintLocation.Size = New System.Drawing.Size(70, 21)
        Me.cbEmPrintLocation.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(87, 45)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 13)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Print file:"
        '
        'tbEmPrint
        '
        Me.tbEmPrint.AllowDrop = True
        Me.tbEmPrint.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbEmPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmPrint.Location = New System.Drawing.Point(155, 42)
        Me.tbEmPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmPrint.Name = "tbEmPrint"
        Me.tbEmPrint.ReadOnly = True
        Me.tbEmPrint.Size = New System.Drawing.Size(171, 20)
        Me.tbEmPrint.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(302, 21)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Jump timer to:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(433, 21)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "min."
        '
        'nSaJumpToTimer
        '
        Me.nSaJumpToTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSaJumpToTimer.Location = New System.Drawing.Point(380, 18)
        Me.nSaJumpToTimer.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nSaJumpToTimer.Name = "nSaJumpToTimer"
        Me.nSaJumpToTimer.Size = New System.Drawing.Size(50, 20)
        Me.nSaJumpToTimer.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.nSaJumpToTimer, "Jump to a specific point in time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0=no action.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(66, 20)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Timer (+/-):"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(181, 21)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "min."
        '
        'nSaChangeTimer
        '
        Me.nSaChangeTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSaChangeTimer.Location = New System.Drawing.Point(128, 18)
        Me.nSaChangeTimer.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nSaChangeTimer.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nSaChangeTimer.Name = "nSaChangeTimer"
        Me.nSaChangeTimer.Size = New System.Drawing.Size(50, 20)
        Me.nSaChangeTimer.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.nSaChangeTimer, "Add/remove a number of minutes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0=no action.")
        '
        'cbSaTrackStatistics
        '
        Me.cbSaTrackStatistics.AutoSize = True
        Me.cbSaTrackStatistics.BackColor = System.Drawing.Color.Transparent
        Me.cbSaTrackStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaTrackStatistics.Location = New System.Drawing.Point(354, 45)
        Me.cbSaTrackStatistics.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSaTrackStatistics.Name = "cbSaTrackStatistics"
        Me.cbSaTrackStatistics.Size = New System.Drawing.Size(97, 17)
        Me.cbSaTrackStatistics.TabIndex = 10
        Me.cbSaTrackStatistics.Text = "Track statistics"
        Me.ToolTip1.SetToolTip(Me.cbSaTrackStatistics, "The number of times this action is executed will be counted in the statistics over" & _
        "view")
        Me.cbSaTrackStatistics.UseVisualStyleBackColor = False
        '
        'tbEmGMMessage
        '
        Me.tbEmGMMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmGMMessage.Location = New System.Drawing.Point(155, 18)
        Me.tbEmGMMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmGMMessage.Name = "tbEmGMMessage"
        Me.tbEmGMMessage.Size = New System.Drawing.Size(225, 20)
        Me.tbEmGMMessage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbEmGMMessage, "Show a warning message to the Game Master (GM) ony, with an accompanying ALERT so" & _
        "und." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use # as return character")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(62, 21)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "GM message:"
        '
        'tbEmExternalMessage
        '
        Me.tbEmExternalMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmExternalMessage.Location = New System.Drawing.Point(261, 111)
        Me.tbEmExternalMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmExternalMessage.Name = "tbEmExternalMessage"
        Me.tbEmExternalMessage.Size = New System.Drawing.Size(120, 20)
        Me.tbEmExternalMessage.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbEmExternalMessage, "Sent to microcontrollers (such as Arduino or Raspberry Pi)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 114)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "External device message:"
        '
        'cbEmHomeAutomationActionType
        '
        Me.cbEmHomeAutomationActionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmHomeAutomationActionType.Enabled = False
        Me.cbEmHomeAutomationActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmHomeAutomationActionType.FormattingEnabled = True
        Me.cbEmHomeAutomationActionType.Items.AddRange(New Object() {"(no action)", "Turn on", "Turn off"})
        Me.cbEmHomeAutomationActionType.Location = New System.Drawing.Point(261, 136)
        Me.cbEmHomeAutomationActionType.Name = "cbEmHomeAutomationActionType"
        Me.cbEmHomeAutomationActionType.Size = New System.Drawing.Size(93, 21)
        Me.cbEmHomeAutomationActionType.TabIndex = 12
        '
        'cbEmHomeAutomationAction
        '
        Me.cbEmHomeAutomationAction.Enabled = False
        Me.cbEmHomeAutomationAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmHomeAutomationAction.Location = New System.Drawing.Point(155, 136)
        Me.cbEmHomeAutomationAction.Name = "cbEmHomeAutomationAction"
        Me.cbEmHomeAutomationAction.Size = New System.Drawing.Size(104, 21)
        Me.cbEmHomeAutomationAction.Sorted = True
        Me.cbEmHomeAutomationAction.TabIndex = 11
        '
        'lHam1
        '
        Me.lHam1.AutoSize = True
        Me.lHam1.Enabled = False
        Me.lHam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHam1.Location = New System.Drawing.Point(41, 139)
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
        Me.gbKeypad.Location = New System.Drawing.Point(7, 449)
        Me.gbKeypad.Name = "gbKeypad"
        Me.gbKeypad.Size = New System.Drawing.Size(458, 247)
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
        Me.tvFunctions.Size = New System.Drawing.Size(277, 614)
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
        'tbEmEmailAddress
        '
        Me.tbEmEmailAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmEmailAddress.Location = New System.Drawing.Point(155, 65)
        Me.tbEmEmailAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmEmailAddress.Name = "tbEmEmailAddress"
        Me.tbEmEmailAddress.Size = New System.Drawing.Size(59, 20)
        Me.tbEmEmailAddress.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbEmEmailAddress, "Please note that e-mail settings must be properly configured on the SERVER for thi" & _
        "s function to work.")
        '
        'tbEmEmailMessage
        '
        Me.tbEmEmailMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmEmailMessage.Location = New System.Drawing.Point(392, 66)
        Me.tbEmEmailMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmEmailMessage.Name = "tbEmEmailMessage"
        Me.tbEmEmailMessage.Size = New System.Drawing.Size(59, 20)
        Me.tbEmEmailMessage.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbEmEmailMessage, "Please note that e-mail settings must be properly configured on the SERVER for thi" & _
        "s function to work.")
        '
        'tbEmEmailSubject
        '
        Me.tbEmEmailSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmEmailSubject.Location = New System.Drawing.Point(261, 65)
        Me.tbEmEmailSubject.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmEmailSubject.Name = "tbEmEmailSubject"
        Me.tbEmEmailSubject.Size = New System.Drawing.Size(60, 20)
        Me.tbEmEmailSubject.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbEmEmailSubject, "Please note that e-mail settings must be properly configured on the SERVER for thi" & _
        "s function to work.")
        '
        'lblGUID
        '
        Me.lblGUID.AutoSize = True
        Me.lblGUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGUID.ForeColor = System.Drawing.Color.DimGray
        Me.lblGUID.Location = New System.Drawing.Point(44, 783)
        Me.lblGUID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(27, 9)
        Me.lblGUID.TabIndex = 40
        Me.lblGUID.Text = "GUID:"
        Me.ToolTip1.SetToolTip(Me.lblGUID, "Each action has an unique ID (called a GUID) that never changes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this GUID when programming " & _
        "external devices (microcontrollers) to trigger this action.")
        '
        'cbSaStrikeThroughClues
        '
        Me.cbSaStrikeThroughClues.AutoSize = True
        Me.cbSaStrikeThroughClues.BackColor = System.Drawing.Color.Transparent
        Me.cbSaStrikeThroughClues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSaStrikeThroughClues.Location = New System.Drawing.Point(214, 45)
        Me.cbSaStrikeThroughClues.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSaStrikeThroughClues.Name = "cbSaStrikeThroughClues"
        Me.cbSaStrikeThroughClues.Size = New System.Drawing.Size(126, 17)
        Me.cbSaStrikeThroughClues.TabIndex = 9
        Me.cbSaStrikeThroughClues.Text = "Strike through clue(s)"
        Me.ToolTip1.SetToolTip(Me.cbSaStrikeThroughClues, "Strike through this clue and all earlier strike through-enabled clues in this cat" & _
        "egory/puzzle on the Game Master panel.")
        Me.cbSaStrikeThroughClues.UseVisualStyleBackColor = False
        '
        'btnCopyGUID
        '
        Me.btnCopyGUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyGUID.ForeColor = System.Drawing.Color.Red
        Me.btnCopyGUID.Image = My.Resources.Resources.copytoclipboard16
        Me.btnCopyGUID.Location = New System.Drawing.Point(13, 774)
        Me.btnCopyGUID.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCopyGUID.Name = "btnCopyGUID"
        Me.btnCopyGUID.Size = New System.Drawing.Size(27, 22)
        Me.btnCopyGUID.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.btnCopyGUID, "Copy GUID to clipboard." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Each action has a" & _
        "n unique ID (called a GUID) that never changes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this GUID when p" & _
        "rogramming external devices (microcontrollers) to trigger this action.")
        Me.btnCopyGUID.UseVisualStyleBackColor = True
        '
        'tbEmAPICall
        '
        Me.tbEmAPICall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmAPICall.Location = New System.Drawing.Point(155, 88)
        Me.tbEmAPICall.Margin = New System.Windows.Forms.Padding(2)
        Me.tbEmAPICall.Name = "tbEmAPICall"
        Me.tbEmAPICall.Size = New System.Drawing.Size(296, 20)
        Me.tbEmAPICall.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbEmAPICall, "Please note that e-mail settings must be properly configured on the SERVER for thi" & _
        "s function to work.")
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
        Me.UiTab1.Size = New System.Drawing.Size(476, 745)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3})
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.gbConditions)
        Me.UiTabPage1.Controls.Add(Me.gbTimedSchedule)
        Me.UiTabPage1.Controls.Add(Me.gbGeneral)
        Me.UiTabPage1.Controls.Add(Me.gbKeypad)
        Me.UiTabPage1.Controls.Add(Me.gbTrigger)
        Me.UiTabPage1.Controls.Add(Me.Label9)
        Me.UiTabPage1.ImageIndex = 0
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(472, 711)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Cause"
        '
        'gbConditions
        '
        Me.gbConditions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConditions.BackColor = System.Drawing.Color.Transparent
        Me.gbConditions.Controls.Add(Me.btnAddCondition)
        Me.gbConditions.Controls.Add(Me.btnDeleteCondition)
        Me.gbConditions.Controls.Add(Me.geConditions)
        Me.gbConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbConditions.Location = New System.Drawing.Point(7, 313)
        Me.gbConditions.Name = "gbConditions"
        Me.gbConditions.Size = New System.Drawing.Size(458, 130)
        Me.gbConditions.TabIndex = 2
        Me.gbConditions.TabStop = False
        Me.gbConditions.Text = "Conditions - Only run this action if..."
        Me.gbConditions.Visible = False
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Enabled = False
        Me.btnAddCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCondition.ForeColor = System.Drawing.Color.Red
        Me.btnAddCondition.Image = CType(resources.GetObject("btnAddCondition.Image"), System.Drawing.Image)
        Me.btnAddCondition.Location = New System.Drawing.Point(422, 80)
        Me.btnAddCondition.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(27, 23)
        Me.btnAddCondition.TabIndex = 15
        Me.btnAddCondition.UseVisualStyleBackColor = True
        '
        'btnDeleteCondition
        '
        Me.btnDeleteCondition.Enabled = False
        Me.btnDeleteCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteCondition.ForeColor = System.Drawing.Color.Red
        Me.btnDeleteCondition.Image = CType(resources.GetObject("btnDeleteCondition.Image"), System.Drawing.Image)
        Me.btnDeleteCondition.Location = New System.Drawing.Point(422, 102)
        Me.btnDeleteCondition.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteCondition.Name = "btnDeleteCondition"
        Me.btnDeleteCondition.Size = New System.Drawing.Size(27, 23)
        Me.btnDeleteCondition.TabIndex = 14
        Me.btnDeleteCondition.UseVisualStyleBackColor = True
        '
        'geConditions
        '
        Me.geConditions.AllowCardSizing = False
        Me.geConditions.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.geConditions.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geConditions.BackColor = System.Drawing.SystemColors.Control
        Me.geConditions.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.geConditions.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.geConditions.ColumnAutoResize = True
        GridEXLayout1.LayoutString = resources.GetString("geConditions_DesignTimeLayout.LayoutString")
        Me.geConditions.DesignTimeLayout = GridEXLayout1
        Me.geConditions.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.Project
        Me.geConditions.FocusStyle = Janus.Windows.GridEX.FocusStyle.ListWithLines
        Me.geConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.geConditions.GridLineColor = System.Drawing.Color.White
        Me.geConditions.GroupByBoxVisible = False
        Me.geConditions.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.geConditions.Location = New System.Drawing.Point(11, 19)
        Me.geConditions.Name = "geConditions"
        Me.geConditions.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geConditions.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.geConditions.SelectedFormatStyle.Alpha = 0
        Me.geConditions.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.geConditions.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Ignore
        Me.geConditions.Size = New System.Drawing.Size(411, 105)
        Me.geConditions.TabIndex = 1
        Me.geConditions.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.geConditions.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'gbTimedSchedule
        '
        Me.gbTimedSchedule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTimedSchedule.BackColor = System.Drawing.Color.Transparent
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleRepeatEveryHour)
        Me.gbTimedSchedule.Controls.Add(Me.dtScheduleEndTime)
        Me.gbTimedSchedule.Controls.Add(Me.Label32)
        Me.gbTimedSchedule.Controls.Add(Me.dtScheduleStartTime)
        Me.gbTimedSchedule.Controls.Add(Me.Label31)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailyWed)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailySat)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailyTue)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailyFri)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailyMon)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailyThu)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleDailySun)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyDec)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyAug)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyApr)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyNov)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyJul)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyMar)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyOct)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyJun)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyFeb)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlySep)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyMay)
        Me.gbTimedSchedule.Controls.Add(Me.rbScheduleMonthly)
        Me.gbTimedSchedule.Controls.Add(Me.rbScheduleDateRange)
        Me.gbTimedSchedule.Controls.Add(Me.rbScheduleOneTime)
        Me.gbTimedSchedule.Controls.Add(Me.Label30)
        Me.gbTimedSchedule.Controls.Add(Me.dtScheduleEndDate)
        Me.gbTimedSchedule.Controls.Add(Me.Label17)
        Me.gbTimedSchedule.Controls.Add(Me.cbScheduleMonthlyJan)
        Me.gbTimedSchedule.Controls.Add(Me.dtScheduleStartDate)
        Me.gbTimedSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTimedSchedule.Location = New System.Drawing.Point(7, 449)
        Me.gbTimedSchedule.Name = "gbTimedSchedule"
        Me.gbTimedSchedule.Size = New System.Drawing.Size(458, 253)
        Me.gbTimedSchedule.TabIndex = 3
        Me.gbTimedSchedule.TabStop = False
        Me.gbTimedSchedule.Text = "Timed, based on PC time schedule"
        Me.gbTimedSchedule.Visible = False
        '
        'cbScheduleRepeatEveryHour
        '
        Me.cbScheduleRepeatEveryHour.AutoSize = True
        Me.cbScheduleRepeatEveryHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleRepeatEveryHour.Location = New System.Drawing.Point(99, 223)
        Me.cbScheduleRepeatEveryHour.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleRepeatEveryHour.Name = "cbScheduleRepeatEveryHour"
        Me.cbScheduleRepeatEveryHour.Size = New System.Drawing.Size(139, 17)
        Me.cbScheduleRepeatEveryHour.TabIndex = 26
        Me.cbScheduleRepeatEveryHour.Text = "Repeat every hour until:"
        Me.cbScheduleRepeatEveryHour.UseVisualStyleBackColor = True
        '
        'dtScheduleEndTime
        '
        Me.dtScheduleEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScheduleEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtScheduleEndTime.Location = New System.Drawing.Point(242, 222)
        Me.dtScheduleEndTime.Name = "dtScheduleEndTime"
        Me.dtScheduleEndTime.ShowUpDown = True
        Me.dtScheduleEndTime.Size = New System.Drawing.Size(95, 20)
        Me.dtScheduleEndTime.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(181, 201)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 13)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "Start time:"
        '
        'dtScheduleStartTime
        '
        Me.dtScheduleStartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScheduleStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtScheduleStartTime.Location = New System.Drawing.Point(242, 199)
        Me.dtScheduleStartTime.Name = "dtScheduleStartTime"
        Me.dtScheduleStartTime.ShowUpDown = True
        Me.dtScheduleStartTime.Size = New System.Drawing.Size(95, 20)
        Me.dtScheduleStartTime.TabIndex = 25
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(64, 149)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 13)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "Daily recurrence:"
        '
        'cbScheduleDailyWed
        '
        Me.cbScheduleDailyWed.AutoSize = True
        Me.cbScheduleDailyWed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailyWed.Location = New System.Drawing.Point(362, 149)
        Me.cbScheduleDailyWed.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailyWed.Name = "cbScheduleDailyWed"
        Me.cbScheduleDailyWed.Size = New System.Drawing.Size(49, 17)
        Me.cbScheduleDailyWed.TabIndex = 20
        Me.cbScheduleDailyWed.Text = "Wed"
        Me.cbScheduleDailyWed.UseVisualStyleBackColor = True
        '
        'cbScheduleDailySat
        '
        Me.cbScheduleDailySat.AutoSize = True
        Me.cbScheduleDailySat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailySat.Location = New System.Drawing.Point(302, 170)
        Me.cbScheduleDailySat.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailySat.Name = "cbScheduleDailySat"
        Me.cbScheduleDailySat.Size = New System.Drawing.Size(42, 17)
        Me.cbScheduleDailySat.TabIndex = 23
        Me.cbScheduleDailySat.Text = "Sat"
        Me.cbScheduleDailySat.UseVisualStyleBackColor = True
        '
        'cbScheduleDailyTue
        '
        Me.cbScheduleDailyTue.AutoSize = True
        Me.cbScheduleDailyTue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailyTue.Location = New System.Drawing.Point(302, 149)
        Me.cbScheduleDailyTue.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailyTue.Name = "cbScheduleDailyTue"
        Me.cbScheduleDailyTue.Size = New System.Drawing.Size(45, 17)
        Me.cbScheduleDailyTue.TabIndex = 19
        Me.cbScheduleDailyTue.Text = "Tue"
        Me.cbScheduleDailyTue.UseVisualStyleBackColor = True
        '
        'cbScheduleDailyFri
        '
        Me.cbScheduleDailyFri.AutoSize = True
        Me.cbScheduleDailyFri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailyFri.Location = New System.Drawing.Point(242, 170)
        Me.cbScheduleDailyFri.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailyFri.Name = "cbScheduleDailyFri"
        Me.cbScheduleDailyFri.Size = New System.Drawing.Size(37, 17)
        Me.cbScheduleDailyFri.TabIndex = 22
        Me.cbScheduleDailyFri.Text = "Fri"
        Me.cbScheduleDailyFri.UseVisualStyleBackColor = True
        '
        'cbScheduleDailyMon
        '
        Me.cbScheduleDailyMon.AutoSize = True
        Me.cbScheduleDailyMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailyMon.Location = New System.Drawing.Point(242, 149)
        Me.cbScheduleDailyMon.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailyMon.Name = "cbScheduleDailyMon"
        Me.cbScheduleDailyMon.Size = New System.Drawing.Size(47, 17)
        Me.cbScheduleDailyMon.TabIndex = 18
        Me.cbScheduleDailyMon.Text = "Mon"
        Me.cbScheduleDailyMon.UseVisualStyleBackColor = True
        '
        'cbScheduleDailyThu
        '
        Me.cbScheduleDailyThu.AutoSize = True
        Me.cbScheduleDailyThu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailyThu.Location = New System.Drawing.Point(184, 170)
        Me.cbScheduleDailyThu.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailyThu.Name = "cbScheduleDailyThu"
        Me.cbScheduleDailyThu.Size = New System.Drawing.Size(45, 17)
        Me.cbScheduleDailyThu.TabIndex = 21
        Me.cbScheduleDailyThu.Text = "Thu"
        Me.cbScheduleDailyThu.UseVisualStyleBackColor = True
        '
        'cbScheduleDailySun
        '
        Me.cbScheduleDailySun.AutoSize = True
        Me.cbScheduleDailySun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleDailySun.Location = New System.Drawing.Point(184, 149)
        Me.cbScheduleDailySun.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleDailySun.Name = "cbScheduleDailySun"
        Me.cbScheduleDailySun.Size = New System.Drawing.Size(45, 17)
        Me.cbScheduleDailySun.TabIndex = 17
        Me.cbScheduleDailySun.Text = "Sun"
        Me.cbScheduleDailySun.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyDec
        '
        Me.cbScheduleMonthlyDec.AutoSize = True
        Me.cbScheduleMonthlyDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyDec.Location = New System.Drawing.Point(362, 113)
        Me.cbScheduleMonthlyDec.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyDec.Name = "cbScheduleMonthlyDec"
        Me.cbScheduleMonthlyDec.Size = New System.Drawing.Size(46, 17)
        Me.cbScheduleMonthlyDec.TabIndex = 15
        Me.cbScheduleMonthlyDec.Text = "Dec"
        Me.cbScheduleMonthlyDec.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyAug
        '
        Me.cbScheduleMonthlyAug.AutoSize = True
        Me.cbScheduleMonthlyAug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyAug.Location = New System.Drawing.Point(362, 92)
        Me.cbScheduleMonthlyAug.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyAug.Name = "cbScheduleMonthlyAug"
        Me.cbScheduleMonthlyAug.Size = New System.Drawing.Size(45, 17)
        Me.cbScheduleMonthlyAug.TabIndex = 11
        Me.cbScheduleMonthlyAug.Text = "Aug"
        Me.cbScheduleMonthlyAug.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyApr
        '
        Me.cbScheduleMonthlyApr.AutoSize = True
        Me.cbScheduleMonthlyApr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyApr.Location = New System.Drawing.Point(362, 71)
        Me.cbScheduleMonthlyApr.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyApr.Name = "cbScheduleMonthlyApr"
        Me.cbScheduleMonthlyApr.Size = New System.Drawing.Size(42, 17)
        Me.cbScheduleMonthlyApr.TabIndex = 7
        Me.cbScheduleMonthlyApr.Text = "Apr"
        Me.cbScheduleMonthlyApr.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyNov
        '
        Me.cbScheduleMonthlyNov.AutoSize = True
        Me.cbScheduleMonthlyNov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyNov.Location = New System.Drawing.Point(302, 113)
        Me.cbScheduleMonthlyNov.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyNov.Name = "cbScheduleMonthlyNov"
        Me.cbScheduleMonthlyNov.Size = New System.Drawing.Size(46, 17)
        Me.cbScheduleMonthlyNov.TabIndex = 14
        Me.cbScheduleMonthlyNov.Text = "Nov"
        Me.cbScheduleMonthlyNov.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyJul
        '
        Me.cbScheduleMonthlyJul.AutoSize = True
        Me.cbScheduleMonthlyJul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyJul.Location = New System.Drawing.Point(302, 92)
        Me.cbScheduleMonthlyJul.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyJul.Name = "cbScheduleMonthlyJul"
        Me.cbScheduleMonthlyJul.Size = New System.Drawing.Size(39, 17)
        Me.cbScheduleMonthlyJul.TabIndex = 10
        Me.cbScheduleMonthlyJul.Text = "Jul"
        Me.cbScheduleMonthlyJul.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyMar
        '
        Me.cbScheduleMonthlyMar.AutoSize = True
        Me.cbScheduleMonthlyMar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyMar.Location = New System.Drawing.Point(302, 71)
        Me.cbScheduleMonthlyMar.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyMar.Name = "cbScheduleMonthlyMar"
        Me.cbScheduleMonthlyMar.Size = New System.Drawing.Size(44, 17)
        Me.cbScheduleMonthlyMar.TabIndex = 6
        Me.cbScheduleMonthlyMar.Text = "Mar"
        Me.cbScheduleMonthlyMar.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyOct
        '
        Me.cbScheduleMonthlyOct.AutoSize = True
        Me.cbScheduleMonthlyOct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyOct.Location = New System.Drawing.Point(242, 113)
        Me.cbScheduleMonthlyOct.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyOct.Name = "cbScheduleMonthlyOct"
        Me.cbScheduleMonthlyOct.Size = New System.Drawing.Size(43, 17)
        Me.cbScheduleMonthlyOct.TabIndex = 13
        Me.cbScheduleMonthlyOct.Text = "Oct"
        Me.cbScheduleMonthlyOct.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyJun
        '
        Me.cbScheduleMonthlyJun.AutoSize = True
        Me.cbScheduleMonthlyJun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyJun.Location = New System.Drawing.Point(242, 92)
        Me.cbScheduleMonthlyJun.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyJun.Name = "cbScheduleMonthlyJun"
        Me.cbScheduleMonthlyJun.Size = New System.Drawing.Size(43, 17)
        Me.cbScheduleMonthlyJun.TabIndex = 9
        Me.cbScheduleMonthlyJun.Text = "Jun"
        Me.cbScheduleMonthlyJun.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyFeb
        '
        Me.cbScheduleMonthlyFeb.AutoSize = True
        Me.cbScheduleMonthlyFeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyFeb.Location = New System.Drawing.Point(242, 71)
        Me.cbScheduleMonthlyFeb.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyFeb.Name = "cbScheduleMonthlyFeb"
        Me.cbScheduleMonthlyFeb.Size = New System.Drawing.Size(44, 17)
        Me.cbScheduleMonthlyFeb.TabIndex = 5
        Me.cbScheduleMonthlyFeb.Text = "Feb"
        Me.cbScheduleMonthlyFeb.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlySep
        '
        Me.cbScheduleMonthlySep.AutoSize = True
        Me.cbScheduleMonthlySep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlySep.Location = New System.Drawing.Point(184, 113)
        Me.cbScheduleMonthlySep.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlySep.Name = "cbScheduleMonthlySep"
        Me.cbScheduleMonthlySep.Size = New System.Drawing.Size(45, 17)
        Me.cbScheduleMonthlySep.TabIndex = 12
        Me.cbScheduleMonthlySep.Text = "Sep"
        Me.cbScheduleMonthlySep.UseVisualStyleBackColor = True
        '
        'cbScheduleMonthlyMay
        '
        Me.cbScheduleMonthlyMay.AutoSize = True
        Me.cbScheduleMonthlyMay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyMay.Location = New System.Drawing.Point(184, 92)
        Me.cbScheduleMonthlyMay.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyMay.Name = "cbScheduleMonthlyMay"
        Me.cbScheduleMonthlyMay.Size = New System.Drawing.Size(46, 17)
        Me.cbScheduleMonthlyMay.TabIndex = 8
        Me.cbScheduleMonthlyMay.Text = "May"
        Me.cbScheduleMonthlyMay.UseVisualStyleBackColor = True
        '
        'rbScheduleMonthly
        '
        Me.rbScheduleMonthly.AutoSize = True
        Me.rbScheduleMonthly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbScheduleMonthly.Location = New System.Drawing.Point(67, 71)
        Me.rbScheduleMonthly.Name = "rbScheduleMonthly"
        Me.rbScheduleMonthly.Size = New System.Drawing.Size(62, 17)
        Me.rbScheduleMonthly.TabIndex = 40
        Me.rbScheduleMonthly.Text = "Monthly"
        Me.rbScheduleMonthly.UseVisualStyleBackColor = True
        '
        'rbScheduleDateRange
        '
        Me.rbScheduleDateRange.AutoSize = True
        Me.rbScheduleDateRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbScheduleDateRange.Location = New System.Drawing.Point(67, 48)
        Me.rbScheduleDateRange.Name = "rbScheduleDateRange"
        Me.rbScheduleDateRange.Size = New System.Drawing.Size(78, 17)
        Me.rbScheduleDateRange.TabIndex = 39
        Me.rbScheduleDateRange.Text = "Date range"
        Me.rbScheduleDateRange.UseVisualStyleBackColor = True
        '
        'rbScheduleOneTime
        '
        Me.rbScheduleOneTime.AutoSize = True
        Me.rbScheduleOneTime.Checked = True
        Me.rbScheduleOneTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbScheduleOneTime.Location = New System.Drawing.Point(67, 25)
        Me.rbScheduleOneTime.Name = "rbScheduleOneTime"
        Me.rbScheduleOneTime.Size = New System.Drawing.Size(67, 17)
        Me.rbScheduleOneTime.TabIndex = 38
        Me.rbScheduleOneTime.TabStop = True
        Me.rbScheduleOneTime.Text = "One time"
        Me.rbScheduleOneTime.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(181, 50)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "End date:"
        '
        'dtScheduleEndDate
        '
        Me.dtScheduleEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScheduleEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtScheduleEndDate.Location = New System.Drawing.Point(242, 48)
        Me.dtScheduleEndDate.Name = "dtScheduleEndDate"
        Me.dtScheduleEndDate.Size = New System.Drawing.Size(95, 20)
        Me.dtScheduleEndDate.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(181, 27)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Start date:"
        '
        'cbScheduleMonthlyJan
        '
        Me.cbScheduleMonthlyJan.AutoSize = True
        Me.cbScheduleMonthlyJan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbScheduleMonthlyJan.Location = New System.Drawing.Point(184, 71)
        Me.cbScheduleMonthlyJan.Margin = New System.Windows.Forms.Padding(2)
        Me.cbScheduleMonthlyJan.Name = "cbScheduleMonthlyJan"
        Me.cbScheduleMonthlyJan.Size = New System.Drawing.Size(43, 17)
        Me.cbScheduleMonthlyJan.TabIndex = 4
        Me.cbScheduleMonthlyJan.Text = "Jan"
        Me.cbScheduleMonthlyJan.UseVisualStyleBackColor = True
        '
        'dtScheduleStartDate
        '
        Me.dtScheduleStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtScheduleStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtScheduleStartDate.Location = New System.Drawing.Point(242, 25)
        Me.dtScheduleStartDate.Name = "dtScheduleStartDate"
        Me.dtScheduleStartDate.Size = New System.Drawing.Size(95, 20)
        Me.dtScheduleStartDate.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(210, 678)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 16)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Please configure an effect on the next tabpage >> "
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.gExternalMessages)
        Me.UiTabPage2.Controls.Add(Me.gSpecialActions)
        Me.UiTabPage2.Controls.Add(Me.gAction)
        Me.UiTabPage2.Controls.Add(Me.gAfterAction)
        Me.UiTabPage2.ImageIndex = 1
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(472, 711)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Effect"
        '
        'gExternalMessages
        '
        Me.gExternalMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gExternalMessages.BackColor = System.Drawing.Color.Transparent
        Me.gExternalMessages.Controls.Add(Me.tbEmAPICall)
        Me.gExternalMessages.Controls.Add(Me.Label14)
        Me.gExternalMessages.Controls.Add(Me.tbEmEmailSubject)
        Me.gExternalMessages.Controls.Add(Me.tbEmPrint)
        Me.gExternalMessages.Controls.Add(Me.Label26)
        Me.gExternalMessages.Controls.Add(Me.tbEmEmailMessage)
        Me.gExternalMessages.Controls.Add(Me.Label24)
        Me.gExternalMessages.Controls.Add(Me.tbEmEmailAddress)
        Me.gExternalMessages.Controls.Add(Me.cbEmPrintLocation)
        Me.gExternalMessages.Controls.Add(Me.Label25)
        Me.gExternalMessages.Controls.Add(Me.cbEmExternalMessageDevice)
        Me.gExternalMessages.Controls.Add(Me.tbEmGMMessage)
        Me.gExternalMessages.Controls.Add(Me.lHam1)
        Me.gExternalMessages.Controls.Add(Me.cbEmHomeAutomationAction)
        Me.gExternalMessages.Controls.Add(Me.cbEmHomeAutomationActionType)
        Me.gExternalMessages.Controls.Add(Me.Label8)
        Me.gExternalMessages.Controls.Add(Me.Label19)
        Me.gExternalMessages.Controls.Add(Me.tbEmExternalMessage)
        Me.gExternalMessages.Controls.Add(Me.Label27)
        Me.gExternalMessages.Controls.Add(Me.btnEmPrintBrowse)
        Me.gExternalMessages.Controls.Add(Me.btnEmPrintDelete)
        Me.gExternalMessages.Controls.Add(Me.PictureBox1)
        Me.gExternalMessages.Controls.Add(Me.btnEmHomeAutomationDelete)
        Me.gExternalMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gExternalMessages.Location = New System.Drawing.Point(7, 323)
        Me.gExternalMessages.Name = "gExternalMessages"
        Me.gExternalMessages.Size = New System.Drawing.Size(458, 163)
        Me.gExternalMessages.TabIndex = 1
        Me.gExternalMessages.TabStop = False
        Me.gExternalMessages.Text = "External messages"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(87, 91)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "API Call:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(335, 69)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 13)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "Message:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(56, 68)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 13)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "E-mail address:"
        '
        'cbEmExternalMessageDevice
        '
        Me.cbEmExternalMessageDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmExternalMessageDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmExternalMessageDevice.Location = New System.Drawing.Point(155, 111)
        Me.cbEmExternalMessageDevice.Name = "cbEmExternalMessageDevice"
        Me.cbEmExternalMessageDevice.Size = New System.Drawing.Size(104, 21)
        Me.cbEmExternalMessageDevice.TabIndex = 9
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(218, 68)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Subject:"
        '
        'btnEmPrintBrowse
        '
        Me.btnEmPrintBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmPrintBrowse.Image = CType(resources.GetObject("btnEmPrintBrowse.Image"), System.Drawing.Image)
        Me.btnEmPrintBrowse.Location = New System.Drawing.Point(328, 41)
        Me.btnEmPrintBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEmPrintBrowse.Name = "btnEmPrintBrowse"
        Me.btnEmPrintBrowse.Size = New System.Drawing.Size(27, 21)
        Me.btnEmPrintBrowse.TabIndex = 2
        Me.btnEmPrintBrowse.UseVisualStyleBackColor = True
        '
        'btnEmPrintDelete
        '
        Me.btnEmPrintDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmPrintDelete.ForeColor = System.Drawing.Color.Red
        Me.btnEmPrintDelete.Image = CType(resources.GetObject("btnEmPrintDelete.Image"), System.Drawing.Image)
        Me.btnEmPrintDelete.Location = New System.Drawing.Point(354, 41)
        Me.btnEmPrintDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEmPrintDelete.Name = "btnEmPrintDelete"
        Me.btnEmPrintDelete.Size = New System.Drawing.Size(27, 21)
        Me.btnEmPrintDelete.TabIndex = 24
        Me.btnEmPrintDelete.UseVisualStyleBackColor = True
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
        'btnEmHomeAutomationDelete
        '
        Me.btnEmHomeAutomationDelete.Enabled = False
        Me.btnEmHomeAutomationDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmHomeAutomationDelete.ForeColor = System.Drawing.Color.Red
        Me.btnEmHomeAutomationDelete.Image = CType(resources.GetObject("btnEmHomeAutomationDelete.Image"), System.Drawing.Image)
        Me.btnEmHomeAutomationDelete.Location = New System.Drawing.Point(354, 135)
        Me.btnEmHomeAutomationDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEmHomeAutomationDelete.Name = "btnEmHomeAutomationDelete"
        Me.btnEmHomeAutomationDelete.Size = New System.Drawing.Size(27, 23)
        Me.btnEmHomeAutomationDelete.TabIndex = 13
        Me.btnEmHomeAutomationDelete.UseVisualStyleBackColor = True
        '
        'gSpecialActions
        '
        Me.gSpecialActions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gSpecialActions.BackColor = System.Drawing.Color.Transparent
        Me.gSpecialActions.Controls.Add(Me.nSaChangeTimerSeconds)
        Me.gSpecialActions.Controls.Add(Me.Label35)
        Me.gSpecialActions.Controls.Add(Me.cbClueCounterChange)
        Me.gSpecialActions.Controls.Add(Me.Button1)
        Me.gSpecialActions.Controls.Add(Me.btnSaSetVariables)
        Me.gSpecialActions.Controls.Add(Me.cbFollowUpEndgameAction)
        Me.gSpecialActions.Controls.Add(Me.cbSaStrikeThroughClues)
        Me.gSpecialActions.Controls.Add(Me.Label28)
        Me.gSpecialActions.Controls.Add(Me.cbSaTrackStatistics)
        Me.gSpecialActions.Controls.Add(Me.nSaChangeTimer)
        Me.gSpecialActions.Controls.Add(Me.Label20)
        Me.gSpecialActions.Controls.Add(Me.Label23)
        Me.gSpecialActions.Controls.Add(Me.Label21)
        Me.gSpecialActions.Controls.Add(Me.Label22)
        Me.gSpecialActions.Controls.Add(Me.nSaJumpToTimer)
        Me.gSpecialActions.Controls.Add(Me.PictureBox8)
        Me.gSpecialActions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gSpecialActions.Location = New System.Drawing.Point(7, 492)
        Me.gSpecialActions.Name = "gSpecialActions"
        Me.gSpecialActions.Size = New System.Drawing.Size(458, 121)
        Me.gSpecialActions.TabIndex = 2
        Me.gSpecialActions.TabStop = False
        Me.gSpecialActions.Text = "Special actions"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(353, 84)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Set buttons"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnSaSetVariables
        '
        Me.btnSaSetVariables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaSetVariables.Image = CType(resources.GetObject("btnSaSetVariables.Image"), System.Drawing.Image)
        Me.btnSaSetVariables.Location = New System.Drawing.Point(66, 63)
        Me.btnSaSetVariables.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSaSetVariables.Name = "btnSaSetVariables"
        Me.btnSaSetVariables.Size = New System.Drawing.Size(94, 23)
        Me.btnSaSetVariables.TabIndex = 11
        Me.btnSaSetVariables.Text = "Set variables"
        Me.btnSaSetVariables.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaSetVariables.UseVisualStyleBackColor = True
        Me.btnSaSetVariables.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.engineering_48
        Me.PictureBox8.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox8.TabIndex = 25
        Me.PictureBox8.TabStop = False
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.tbEditor)
        Me.UiTabPage3.Controls.Add(Me.cbAutogenerateActionScript)
        Me.UiTabPage3.ImageKey = "workflow-24.png"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(472, 711)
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
        Me.tbEditor.AutoIndentCharsPatterns = "" & Global.Microsoft.VisualBasic.ChrW(10) & "^\s*[\w\.\(\)]+\s*(?<range>=)\s*(?<range>.+)" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.tbEditor.AutoScrollMinSize = New System.Drawing.Size(2, 15)
        Me.tbEditor.BackBrush = Nothing
        Me.tbEditor.BackColor = System.Drawing.SystemColors.Control
        Me.tbEditor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEditor.CharHeight = 15
        Me.tbEditor.CharWidth = 7
        Me.tbEditor.ContextMenuStrip = Me.cmEditor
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
        Me.tbEditor.Size = New System.Drawing.Size(445, 662)
        Me.tbEditor.TabIndex = 1
        Me.tbEditor.Zoom = 100
        '
        'cmEditor
        '
        Me.cmEditor.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmEditor.Name = "cm"
        Me.cmEditor.Size = New System.Drawing.Size(61, 4)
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
        Me.Panel3.Location = New System.Drawing.Point(495, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(279, 801)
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
        Me.Panel7.Size = New System.Drawing.Size(277, 614)
        Me.Panel7.TabIndex = 12
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter4.Location = New System.Drawing.Point(0, 612)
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
        Me.Panel6.Location = New System.Drawing.Point(0, 633)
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
        'odfPrintFile
        '
        Me.odfPrintFile.Filter = "All supported document files|*.pdf"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "ZIP files (*.zip)|*.zip"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(301, 762)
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
        Me.btnSave.Location = New System.Drawing.Point(395, 762)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cbClueCounterChange
        '
        Me.cbClueCounterChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClueCounterChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClueCounterChange.FormattingEnabled = True
        Me.cbClueCounterChange.Items.AddRange(New Object() {"No clue counter change", "Clue counter -1", "Clue counter +1"})
        Me.cbClueCounterChange.Location = New System.Drawing.Point(67, 41)
        Me.cbClueCounterChange.Name = "cbClueCounterChange"
        Me.cbClueCounterChange.Size = New System.Drawing.Size(130, 21)
        Me.cbClueCounterChange.TabIndex = 8
        '
        'nSaChangeTimerSeconds
        '
        Me.nSaChangeTimerSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nSaChangeTimerSeconds.Location = New System.Drawing.Point(212, 18)
        Me.nSaChangeTimerSeconds.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nSaChangeTimerSeconds.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nSaChangeTimerSeconds.Name = "nSaChangeTimerSeconds"
        Me.nSaChangeTimerSeconds.Size = New System.Drawing.Size(50, 20)
        Me.nSaChangeTimerSeconds.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.nSaChangeTimerSeconds, "Add/remove a number of minutes." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0=no action.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(265, 21)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(27, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "sec."
        '
        'formActionWizard2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(774, 801)
        Me.Controls.Add(Me.lblGUID)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.btnCopyGUID)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formActionWizard2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add action"
        CType(Me.nFollowUpAfterSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGeneral.ResumeLayout(False)
        Me.gbGeneral.PerformLayout()
        Me.gAfterAction.ResumeLayout(False)
        Me.gAfterAction.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrigger.ResumeLayout(False)
        Me.gbTrigger.PerformLayout()
        CType(Me.nTimedAfterSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTriggerType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gAction.ResumeLayout(False)
        Me.gAction.PerformLayout()
        CType(Me.nSceneImageFlickerDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSceneAudioChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSceneAudioVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSceneImagePreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSceneBackgroundPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSaJumpToTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nSaChangeTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKeypad.ResumeLayout(False)
        Me.gbKeypad.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.gbConditions.ResumeLayout(False)
        CType(Me.geConditions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTimedSchedule.ResumeLayout(False)
        Me.gbTimedSchedule.PerformLayout()
        Me.UiTabPage2.ResumeLayout(False)
        Me.gExternalMessages.ResumeLayout(False)
        Me.gExternalMessages.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gSpecialActions.ResumeLayout(False)
        Me.gSpecialActions.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage3.PerformLayout()
        CType(Me.tbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.nSaChangeTimerSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents tbSceneMessageText As TextBox
    Friend WithEvents tbSceneAudio As TextBox
    Friend WithEvents btnSceneAudioBrowse As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tbSceneVideo As TextBox
    Friend WithEvents btnSceneVideoBrowse As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tbSceneImage As TextBox
    Friend WithEvents btnSceneImageBrowse As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents nFollowUpAfterSeconds As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tbName As TextBox
    Friend WithEvents btnSceneImageDelete As Button
    Friend WithEvents btnSceneVideoDelete As Button
    Friend WithEvents btnSceneAudioDelete As Button
    Friend WithEvents ofdVideo As OpenFileDialog
    Friend WithEvents ofdMusic As OpenFileDialog
    Friend WithEvents ofdImage As OpenFileDialog
    Friend WithEvents pbSceneBackgroundPreview As PictureBox
    Friend WithEvents gbGeneral As GroupBox
    Friend WithEvents gAfterAction As GroupBox
    Friend WithEvents gbTrigger As GroupBox
    Friend WithEvents rbManual As RadioButton
    Friend WithEvents rbHAM As RadioButton
    Friend WithEvents rbKeypad As RadioButton
    Friend WithEvents rbTimed As RadioButton
    Friend WithEvents rbNone As RadioButton
    Friend WithEvents gAction As GroupBox
    Friend WithEvents btnEmHomeAutomationDelete As Button
    Friend WithEvents lHam1 As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents nTimedAfter As NumericUpDown
    Friend WithEvents pbTriggerType As PictureBox
    Friend WithEvents cHAMSensor As ComboBox
    Friend WithEvents cbEmHomeAutomationAction As ComboBox
    Friend WithEvents bClearHAMSensor As Button
    Friend WithEvents cbFollowUpAction As ComboBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents btnFollowUpActionDelete As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents gbKeypad As GroupBox
    Friend WithEvents tbKeypadCode As TextBox
    Friend WithEvents cKeyPadFalse As ComboBox
    Friend WithEvents bClearKeyPadFalse As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cbEmHomeAutomationActionType As ComboBox
    Friend WithEvents cHAMSensorType As ComboBox
    Friend WithEvents tbEmExternalMessage As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnSceneImageFlicker As CheckBox
    Friend WithEvents cKeypadRemoveKeyAfterCorrectEntry As CheckBox
    Friend WithEvents ImageList1 As ImageList

    Friend WithEvents cpSceneMessageColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbSceneAudioLoop As System.Windows.Forms.CheckBox
    Friend WithEvents nSceneImageFlickerDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cbAutogenerateActionScript As System.Windows.Forms.CheckBox
    Friend WithEvents tbEditor As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents tvFunctions As System.Windows.Forms.TreeView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents tbSummary As System.Windows.Forms.RichTextBox
    Friend WithEvents lblFunction As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cbSaTrackStatistics As System.Windows.Forms.CheckBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cbClueCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nSceneAudioVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbSceneImageFullscreen As System.Windows.Forms.CheckBox
    Friend WithEvents btnSceneAudioPreview As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nSaJumpToTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents nSaChangeTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbEmGMMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents gExternalMessages As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbEmExternalMessageDevice As System.Windows.Forms.ComboBox
    Friend WithEvents cbEmPrintLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbEmPrint As System.Windows.Forms.TextBox
    Friend WithEvents btnEmPrintDelete As System.Windows.Forms.Button
    Friend WithEvents btnEmPrintBrowse As System.Windows.Forms.Button
    Friend WithEvents odfPrintFile As OpenFileDialog
    Friend WithEvents Label26 As Label
    Friend WithEvents tbEmEmailMessage As TextBox
    Friend WithEvents tbEmEmailAddress As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents tbEmEmailSubject As TextBox
    Friend WithEvents cbFollowUpEndgameAction As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents nSceneAudioChannel As NumericUpDown
    Friend WithEvents lblPuzzleAdvice As Label
    Friend WithEvents lblGUID As Label
    Friend WithEvents btnCopyGUID As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents nTimedAfterSeconds As NumericUpDown
    Friend WithEvents rbTimedSchedule As RadioButton
    Friend WithEvents gbTimedSchedule As GroupBox
    Friend WithEvents cbScheduleRepeatEveryHour As CheckBox
    Friend WithEvents dtScheduleEndTime As DateTimePicker
    Friend WithEvents Label32 As Label
    Friend WithEvents dtScheduleStartTime As DateTimePicker

    Friend WithEvents Label31 As Label
    Friend WithEvents cbScheduleDailyWed As CheckBox
    Friend WithEvents cbScheduleDailySat As CheckBox
    Friend WithEvents cbScheduleDailyTue As CheckBox
    Friend WithEvents cbScheduleDailyFri As CheckBox
    Friend WithEvents cbScheduleDailyMon As CheckBox
    Friend WithEvents cbScheduleDailyThu As CheckBox
    Friend WithEvents cbScheduleDailySun As CheckBox
    Friend WithEvents cbScheduleMonthlyDec As CheckBox
    Friend WithEvents cbScheduleMonthlyAug As CheckBox
    Friend WithEvents cbScheduleMonthlyApr As CheckBox
    Friend WithEvents cbScheduleMonthlyNov As CheckBox
    Friend WithEvents cbScheduleMonthlyJul As CheckBox
    Friend WithEvents cbScheduleMonthlyMar As CheckBox
    Friend WithEvents cbScheduleMonthlyOct As CheckBox
    Friend WithEvents cbScheduleMonthlyJun As CheckBox
    Friend WithEvents cbScheduleMonthlyFeb As CheckBox
    Friend WithEvents cbScheduleMonthlySep As CheckBox
    Friend WithEvents cbScheduleMonthlyMay As CheckBox
    Friend WithEvents rbScheduleMonthly As RadioButton
    Friend WithEvents rbScheduleDateRange As RadioButton
    Friend WithEvents rbScheduleOneTime As RadioButton
    Friend WithEvents Label30 As Label
    Friend WithEvents dtScheduleEndDate As DateTimePicker
    Friend WithEvents Label17 As Label
    Friend WithEvents cbScheduleMonthlyJan As CheckBox
    Friend WithEvents dtScheduleStartDate As DateTimePicker
    Friend WithEvents cmEditor As ContextMenuStrip
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents tbSceneHeaderText As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents cpSceneHeaderColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents cbSceneVideoFullscreen As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents cbSceneClearScreen As ComboBox
    Friend WithEvents cbSceneVideoLoop As CheckBox
    Friend WithEvents tbSceneBackground As TextBox
    Friend WithEvents btnSceneBackgroundBrowse As Button
    Friend WithEvents btnSceneBackgroundDelete As Button
    Friend WithEvents Label33 As Label
    Friend WithEvents pbSceneImagePreview As PictureBox
    Friend WithEvents gSpecialActions As GroupBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents cbSceneFont As CheckBox
    Friend WithEvents lSceneFontSample As Label
    Friend WithEvents cbSceneFontShadow As CheckBox
    Friend WithEvents pStart As PictureBox
    Friend WithEvents cpSceneFontBackColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents cpSceneFontForecolor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents cbSceneFontBold As CheckBox
    Friend WithEvents cbSceneFontItalic As CheckBox
    Friend WithEvents fpSceneFont As Janus.Windows.EditControls.UIFontPicker
    Friend WithEvents cbSaStrikeThroughClues As CheckBox
    Friend WithEvents cbSceneStopAudioVideo As CheckBox
    Friend WithEvents gbConditions As GroupBox
    Friend WithEvents btnSceneAudioLevels As Button
    Friend WithEvents btnAddCondition As Button
    Friend WithEvents btnDeleteCondition As Button
    Friend WithEvents geConditions As Janus.Windows.GridEX.GridEX
End Class
