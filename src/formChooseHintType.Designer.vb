<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formChooseHintType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formChooseHintType))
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cFollowUpAction = New System.Windows.Forms.ComboBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.bClearFollowUpAction = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.gbTrigger = New System.Windows.Forms.GroupBox()
        Me.bClearHAMSensor = New System.Windows.Forms.Button()
        Me.cHAMSensor = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nTimedAfter = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.rbManual = New System.Windows.Forms.RadioButton()
        Me.rbHAM = New System.Windows.Forms.RadioButton()
        Me.rbKeypad = New System.Windows.Forms.RadioButton()
        Me.rbTimed = New System.Windows.Forms.RadioButton()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cHAMActionType = New System.Windows.Forms.ComboBox()
        Me.pbPreviewImage = New System.Windows.Forms.PictureBox()
        Me.cbRemoveAllButtons = New System.Windows.Forms.CheckBox()
        Me.cbClearMediaObjects = New System.Windows.Forms.CheckBox()
        Me.cbClearNonMediaObjects = New System.Windows.Forms.CheckBox()
        Me.cHAMAction = New System.Windows.Forms.ComboBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.bClearHAMAction = New System.Windows.Forms.Button()
        Me.lHam1 = New System.Windows.Forms.Label()
        Me.cbBackgroundImage = New System.Windows.Forms.CheckBox()
        Me.btnBrowseAudio = New System.Windows.Forms.Button()
        Me.btnClearImage = New System.Windows.Forms.Button()
        Me.btnClearVideo = New System.Windows.Forms.Button()
        Me.btnClearAudio = New System.Windows.Forms.Button()
        Me.btnBrowseVideo = New System.Windows.Forms.Button()
        Me.btnBrowseImage = New System.Windows.Forms.Button()
        Me.gbKeypad = New System.Windows.Forms.GroupBox()
        Me.tbKeypadCode = New System.Windows.Forms.TextBox()
        Me.cKeyPadTrue = New System.Windows.Forms.ComboBox()
        Me.bClearKeyPadTrue = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cKeyPadFalse = New System.Windows.Forms.ComboBox()
        Me.bClearKeyPadFalse = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cHAMSensorType = New System.Windows.Forms.ComboBox()
        CType(Me.nHideAfterSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrigger.SuspendLayout()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKeypad.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbMessage
        '
        Me.tbMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMessage.Location = New System.Drawing.Point(166, 20)
        Me.tbMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.tbMessage.Name = "tbMessage"
        Me.tbMessage.Size = New System.Drawing.Size(226, 20)
        Me.tbMessage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMessage, "Use # as return character")
        '
        'tbAudioFile
        '
        Me.tbAudioFile.AllowDrop = True
        Me.tbAudioFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbAudioFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAudioFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAudioFile.Location = New System.Drawing.Point(166, 89)
        Me.tbAudioFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbAudioFile.Name = "tbAudioFile"
        Me.tbAudioFile.ReadOnly = True
        Me.tbAudioFile.Size = New System.Drawing.Size(171, 20)
        Me.tbAudioFile.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 116)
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
        Me.Label1.Location = New System.Drawing.Point(59, 92)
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
        Me.tbVideoFile.Location = New System.Drawing.Point(166, 113)
        Me.tbVideoFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbVideoFile.Name = "tbVideoFile"
        Me.tbVideoFile.ReadOnly = True
        Me.tbVideoFile.Size = New System.Drawing.Size(171, 20)
        Me.tbVideoFile.TabIndex = 8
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
        Me.tbImageFile.Location = New System.Drawing.Point(166, 44)
        Me.tbImageFile.Margin = New System.Windows.Forms.Padding(2)
        Me.tbImageFile.Name = "tbImageFile"
        Me.tbImageFile.ReadOnly = True
        Me.tbImageFile.Size = New System.Drawing.Size(171, 20)
        Me.tbImageFile.TabIndex = 1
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
        Me.Label4.Location = New System.Drawing.Point(59, 35)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Stop action after:"
        '
        'nHideAfterSeconds
        '
        Me.nHideAfterSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nHideAfterSeconds.Location = New System.Drawing.Point(166, 33)
        Me.nHideAfterSeconds.Name = "nHideAfterSeconds"
        Me.nHideAfterSeconds.Size = New System.Drawing.Size(73, 20)
        Me.nHideAfterSeconds.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(244, 35)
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
        Me.cbDecreaseHintCounter.Location = New System.Drawing.Point(166, 164)
        Me.cbDecreaseHintCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.cbDecreaseHintCounter.Name = "cbDecreaseHintCounter"
        Me.cbDecreaseHintCounter.Size = New System.Drawing.Size(131, 17)
        Me.cbDecreaseHintCounter.TabIndex = 14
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
        Me.ofdImage.Filter = "Image files|*.jpg;*.png;*.bmp|All files|*.*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cFollowUpAction)
        Me.GroupBox2.Controls.Add(Me.PictureBox9)
        Me.GroupBox2.Controls.Add(Me.bClearFollowUpAction)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.nHideAfterSeconds)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 475)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(415, 95)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "After action"
        '
        'cFollowUpAction
        '
        Me.cFollowUpAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cFollowUpAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cFollowUpAction.FormattingEnabled = True
        Me.cFollowUpAction.Location = New System.Drawing.Point(166, 59)
        Me.cFollowUpAction.Name = "cFollowUpAction"
        Me.cFollowUpAction.Size = New System.Drawing.Size(198, 21)
        Me.cFollowUpAction.Sorted = True
        Me.cFollowUpAction.TabIndex = 2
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
        Me.bClearFollowUpAction.Location = New System.Drawing.Point(365, 58)
        Me.bClearFollowUpAction.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearFollowUpAction.Name = "bClearFollowUpAction"
        Me.bClearFollowUpAction.Size = New System.Drawing.Size(27, 23)
        Me.bClearFollowUpAction.TabIndex = 3
        Me.bClearFollowUpAction.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(59, 62)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Follow-up action:"
        '
        'gbTrigger
        '
        Me.gbTrigger.Controls.Add(Me.cHAMSensorType)
        Me.gbTrigger.Controls.Add(Me.bClearHAMSensor)
        Me.gbTrigger.Controls.Add(Me.cHAMSensor)
        Me.gbTrigger.Controls.Add(Me.Label10)
        Me.gbTrigger.Controls.Add(Me.nTimedAfter)
        Me.gbTrigger.Controls.Add(Me.PictureBox8)
        Me.gbTrigger.Controls.Add(Me.rbManual)
        Me.gbTrigger.Controls.Add(Me.rbHAM)
        Me.gbTrigger.Controls.Add(Me.rbKeypad)
        Me.gbTrigger.Controls.Add(Me.rbTimed)
        Me.gbTrigger.Controls.Add(Me.rbNone)
        Me.gbTrigger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbTrigger.Location = New System.Drawing.Point(12, 70)
        Me.gbTrigger.Name = "gbTrigger"
        Me.gbTrigger.Size = New System.Drawing.Size(415, 134)
        Me.gbTrigger.TabIndex = 1
        Me.gbTrigger.TabStop = False
        Me.gbTrigger.Text = "Trigger"
        '
        'bClearHAMSensor
        '
        Me.bClearHAMSensor.Enabled = False
        Me.bClearHAMSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearHAMSensor.ForeColor = System.Drawing.Color.Red
        Me.bClearHAMSensor.Image = CType(resources.GetObject("bClearHAMSensor.Image"), System.Drawing.Image)
        Me.bClearHAMSensor.Location = New System.Drawing.Point(365, 101)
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
        Me.cHAMSensor.Location = New System.Drawing.Point(215, 102)
        Me.cHAMSensor.Name = "cHAMSensor"
        Me.cHAMSensor.Size = New System.Drawing.Size(55, 21)
        Me.cHAMSensor.Sorted = True
        Me.cHAMSensor.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(369, 63)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "minutes"
        '
        'nTimedAfter
        '
        Me.nTimedAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nTimedAfter.Location = New System.Drawing.Point(291, 61)
        Me.nTimedAfter.Name = "nTimedAfter"
        Me.nTimedAfter.Size = New System.Drawing.Size(73, 20)
        Me.nTimedAfter.TabIndex = 3
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.workflow_48
        Me.PictureBox8.Location = New System.Drawing.Point(11, 19)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox8.TabIndex = 26
        Me.PictureBox8.TabStop = False
        '
        'rbManual
        '
        Me.rbManual.AutoSize = True
        Me.rbManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbManual.Location = New System.Drawing.Point(67, 40)
        Me.rbManual.Name = "rbManual"
        Me.rbManual.Size = New System.Drawing.Size(199, 17)
        Me.rbManual.TabIndex = 1
        Me.rbManual.Text = "Manual hint (game master must click)"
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
        Me.rbNone.Size = New System.Drawing.Size(230, 17)
        Me.rbNone.TabIndex = 0
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None (stand-alone action, use for follow-up)"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cHAMActionType)
        Me.GroupBox4.Controls.Add(Me.pbPreviewImage)
        Me.GroupBox4.Controls.Add(Me.cbRemoveAllButtons)
        Me.GroupBox4.Controls.Add(Me.cbClearMediaObjects)
        Me.GroupBox4.Controls.Add(Me.cbClearNonMediaObjects)
        Me.GroupBox4.Controls.Add(Me.cHAMAction)
        Me.GroupBox4.Controls.Add(Me.PictureBox6)
        Me.GroupBox4.Controls.Add(Me.bClearHAMAction)
        Me.GroupBox4.Controls.Add(Me.cbDecreaseHintCounter)
        Me.GroupBox4.Controls.Add(Me.lHam1)
        Me.GroupBox4.Controls.Add(Me.cbBackgroundImage)
        Me.GroupBox4.Controls.Add(Me.tbMessage)
        Me.GroupBox4.Controls.Add(Me.btnBrowseAudio)
        Me.GroupBox4.Controls.Add(Me.btnClearImage)
        Me.GroupBox4.Controls.Add(Me.tbAudioFile)
        Me.GroupBox4.Controls.Add(Me.btnClearVideo)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.btnClearAudio)
        Me.GroupBox4.Controls.Add(Me.btnBrowseVideo)
        Me.GroupBox4.Controls.Add(Me.tbVideoFile)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.btnBrowseImage)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.tbImageFile)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(415, 259)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Action"
        '
        'cHAMActionType
        '
        Me.cHAMActionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cHAMActionType.Enabled = False
        Me.cHAMActionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMActionType.FormattingEnabled = True
        Me.cHAMActionType.Items.AddRange(New Object() {"(no action)", "Turn on", "Turn off"})
        Me.cHAMActionType.Location = New System.Drawing.Point(272, 138)
        Me.cHAMActionType.Name = "cHAMActionType"
        Me.cHAMActionType.Size = New System.Drawing.Size(93, 21)
        Me.cHAMActionType.TabIndex = 12
        '
        'pbPreviewImage
        '
        Me.pbPreviewImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreviewImage.Location = New System.Drawing.Point(0, 164)
        Me.pbPreviewImage.Name = "pbPreviewImage"
        Me.pbPreviewImage.Size = New System.Drawing.Size(139, 80)
        Me.pbPreviewImage.TabIndex = 30
        Me.pbPreviewImage.TabStop = False
        Me.pbPreviewImage.Visible = False
        '
        'cbRemoveAllButtons
        '
        Me.cbRemoveAllButtons.AutoSize = True
        Me.cbRemoveAllButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRemoveAllButtons.Location = New System.Drawing.Point(166, 227)
        Me.cbRemoveAllButtons.Margin = New System.Windows.Forms.Padding(2)
        Me.cbRemoveAllButtons.Name = "cbRemoveAllButtons"
        Me.cbRemoveAllButtons.Size = New System.Drawing.Size(117, 17)
        Me.cbRemoveAllButtons.TabIndex = 17
        Me.cbRemoveAllButtons.Text = "Remove all buttons"
        Me.cbRemoveAllButtons.UseVisualStyleBackColor = True
        '
        'cbClearMediaObjects
        '
        Me.cbClearMediaObjects.AutoSize = True
        Me.cbClearMediaObjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClearMediaObjects.Location = New System.Drawing.Point(166, 206)
        Me.cbClearMediaObjects.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClearMediaObjects.Name = "cbClearMediaObjects"
        Me.cbClearMediaObjects.Size = New System.Drawing.Size(151, 17)
        Me.cbClearMediaObjects.TabIndex = 16
        Me.cbClearMediaObjects.Text = "Stop playing audio && video"
        Me.cbClearMediaObjects.UseVisualStyleBackColor = True
        '
        'cbClearNonMediaObjects
        '
        Me.cbClearNonMediaObjects.AutoSize = True
        Me.cbClearNonMediaObjects.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClearNonMediaObjects.Location = New System.Drawing.Point(166, 185)
        Me.cbClearNonMediaObjects.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClearNonMediaObjects.Name = "cbClearNonMediaObjects"
        Me.cbClearNonMediaObjects.Size = New System.Drawing.Size(135, 17)
        Me.cbClearNonMediaObjects.TabIndex = 15
        Me.cbClearNonMediaObjects.Text = "Clear message && image"
        Me.cbClearNonMediaObjects.UseVisualStyleBackColor = True
        '
        'cHAMAction
        '
        Me.cHAMAction.Enabled = False
        Me.cHAMAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMAction.Location = New System.Drawing.Point(166, 138)
        Me.cHAMAction.Name = "cHAMAction"
        Me.cHAMAction.Size = New System.Drawing.Size(104, 21)
        Me.cHAMAction.Sorted = True
        Me.cHAMAction.TabIndex = 11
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
        'bClearHAMAction
        '
        Me.bClearHAMAction.Enabled = False
        Me.bClearHAMAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearHAMAction.ForeColor = System.Drawing.Color.Red
        Me.bClearHAMAction.Image = CType(resources.GetObject("bClearHAMAction.Image"), System.Drawing.Image)
        Me.bClearHAMAction.Location = New System.Drawing.Point(365, 137)
        Me.bClearHAMAction.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearHAMAction.Name = "bClearHAMAction"
        Me.bClearHAMAction.Size = New System.Drawing.Size(27, 23)
        Me.bClearHAMAction.TabIndex = 13
        Me.bClearHAMAction.UseVisualStyleBackColor = True
        '
        'lHam1
        '
        Me.lHam1.AutoSize = True
        Me.lHam1.Enabled = False
        Me.lHam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHam1.Location = New System.Drawing.Point(59, 141)
        Me.lHam1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lHam1.Name = "lHam1"
        Me.lHam1.Size = New System.Drawing.Size(93, 13)
        Me.lHam1.TabIndex = 34
        Me.lHam1.Text = "Home automation:"
        '
        'cbBackgroundImage
        '
        Me.cbBackgroundImage.AutoSize = True
        Me.cbBackgroundImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBackgroundImage.Location = New System.Drawing.Point(166, 68)
        Me.cbBackgroundImage.Margin = New System.Windows.Forms.Padding(2)
        Me.cbBackgroundImage.Name = "cbBackgroundImage"
        Me.cbBackgroundImage.Size = New System.Drawing.Size(115, 17)
        Me.cbBackgroundImage.TabIndex = 4
        Me.cbBackgroundImage.Text = "Background image"
        Me.cbBackgroundImage.UseVisualStyleBackColor = True
        '
        'btnBrowseAudio
        '
        Me.btnBrowseAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseAudio.Image = CType(resources.GetObject("btnBrowseAudio.Image"), System.Drawing.Image)
        Me.btnBrowseAudio.Location = New System.Drawing.Point(339, 88)
        Me.btnBrowseAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseAudio.Name = "btnBrowseAudio"
        Me.btnBrowseAudio.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseAudio.TabIndex = 6
        Me.btnBrowseAudio.UseVisualStyleBackColor = True
        '
        'btnClearImage
        '
        Me.btnClearImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearImage.ForeColor = System.Drawing.Color.Red
        Me.btnClearImage.Image = CType(resources.GetObject("btnClearImage.Image"), System.Drawing.Image)
        Me.btnClearImage.Location = New System.Drawing.Point(365, 43)
        Me.btnClearImage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearImage.Name = "btnClearImage"
        Me.btnClearImage.Size = New System.Drawing.Size(27, 21)
        Me.btnClearImage.TabIndex = 3
        Me.btnClearImage.UseVisualStyleBackColor = True
        '
        'btnClearVideo
        '
        Me.btnClearVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearVideo.ForeColor = System.Drawing.Color.Red
        Me.btnClearVideo.Image = CType(resources.GetObject("btnClearVideo.Image"), System.Drawing.Image)
        Me.btnClearVideo.Location = New System.Drawing.Point(365, 112)
        Me.btnClearVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearVideo.Name = "btnClearVideo"
        Me.btnClearVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnClearVideo.TabIndex = 10
        Me.btnClearVideo.UseVisualStyleBackColor = True
        '
        'btnClearAudio
        '
        Me.btnClearAudio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAudio.ForeColor = System.Drawing.Color.Red
        Me.btnClearAudio.Image = CType(resources.GetObject("btnClearAudio.Image"), System.Drawing.Image)
        Me.btnClearAudio.Location = New System.Drawing.Point(365, 88)
        Me.btnClearAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearAudio.Name = "btnClearAudio"
        Me.btnClearAudio.Size = New System.Drawing.Size(27, 21)
        Me.btnClearAudio.TabIndex = 7
        Me.btnClearAudio.UseVisualStyleBackColor = True
        '
        'btnBrowseVideo
        '
        Me.btnBrowseVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseVideo.Image = CType(resources.GetObject("btnBrowseVideo.Image"), System.Drawing.Image)
        Me.btnBrowseVideo.Location = New System.Drawing.Point(339, 112)
        Me.btnBrowseVideo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseVideo.Name = "btnBrowseVideo"
        Me.btnBrowseVideo.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseVideo.TabIndex = 9
        Me.btnBrowseVideo.UseVisualStyleBackColor = True
        '
        'btnBrowseImage
        '
        Me.btnBrowseImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseImage.Image = CType(resources.GetObject("btnBrowseImage.Image"), System.Drawing.Image)
        Me.btnBrowseImage.Location = New System.Drawing.Point(339, 43)
        Me.btnBrowseImage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseImage.Name = "btnBrowseImage"
        Me.btnBrowseImage.Size = New System.Drawing.Size(27, 21)
        Me.btnBrowseImage.TabIndex = 2
        Me.btnBrowseImage.UseVisualStyleBackColor = True
        '
        'gbKeypad
        '
        Me.gbKeypad.Controls.Add(Me.tbKeypadCode)
        Me.gbKeypad.Controls.Add(Me.cKeyPadTrue)
        Me.gbKeypad.Controls.Add(Me.bClearKeyPadTrue)
        Me.gbKeypad.Controls.Add(Me.Label15)
        Me.gbKeypad.Controls.Add(Me.cKeyPadFalse)
        Me.gbKeypad.Controls.Add(Me.bClearKeyPadFalse)
        Me.gbKeypad.Controls.Add(Me.Label12)
        Me.gbKeypad.Controls.Add(Me.PictureBox11)
        Me.gbKeypad.Controls.Add(Me.Label13)
        Me.gbKeypad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbKeypad.Location = New System.Drawing.Point(439, 70)
        Me.gbKeypad.Name = "gbKeypad"
        Me.gbKeypad.Size = New System.Drawing.Size(348, 134)
        Me.gbKeypad.TabIndex = 2
        Me.gbKeypad.TabStop = False
        Me.gbKeypad.Text = "Keypad settings"
        Me.gbKeypad.Visible = False
        '
        'tbKeypadCode
        '
        Me.tbKeypadCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbKeypadCode.Location = New System.Drawing.Point(170, 32)
        Me.tbKeypadCode.Margin = New System.Windows.Forms.Padding(2)
        Me.tbKeypadCode.Name = "tbKeypadCode"
        Me.tbKeypadCode.Size = New System.Drawing.Size(137, 20)
        Me.tbKeypadCode.TabIndex = 1
        '
        'cKeyPadTrue
        '
        Me.cKeyPadTrue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cKeyPadTrue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cKeyPadTrue.FormattingEnabled = True
        Me.cKeyPadTrue.Location = New System.Drawing.Point(170, 73)
        Me.cKeyPadTrue.Name = "cKeyPadTrue"
        Me.cKeyPadTrue.Size = New System.Drawing.Size(137, 21)
        Me.cKeyPadTrue.Sorted = True
        Me.cKeyPadTrue.TabIndex = 3
        '
        'bClearKeyPadTrue
        '
        Me.bClearKeyPadTrue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearKeyPadTrue.ForeColor = System.Drawing.Color.Red
        Me.bClearKeyPadTrue.Image = CType(resources.GetObject("bClearKeyPadTrue.Image"), System.Drawing.Image)
        Me.bClearKeyPadTrue.Location = New System.Drawing.Point(308, 72)
        Me.bClearKeyPadTrue.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearKeyPadTrue.Name = "bClearKeyPadTrue"
        Me.bClearKeyPadTrue.Size = New System.Drawing.Size(27, 23)
        Me.bClearKeyPadTrue.TabIndex = 4
        Me.bClearKeyPadTrue.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(59, 76)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Correct entry action:"
        '
        'cKeyPadFalse
        '
        Me.cKeyPadFalse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cKeyPadFalse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cKeyPadFalse.FormattingEnabled = True
        Me.cKeyPadFalse.Location = New System.Drawing.Point(170, 100)
        Me.cKeyPadFalse.Name = "cKeyPadFalse"
        Me.cKeyPadFalse.Size = New System.Drawing.Size(137, 21)
        Me.cKeyPadFalse.Sorted = True
        Me.cKeyPadFalse.TabIndex = 5
        '
        'bClearKeyPadFalse
        '
        Me.bClearKeyPadFalse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bClearKeyPadFalse.ForeColor = System.Drawing.Color.Red
        Me.bClearKeyPadFalse.Image = CType(resources.GetObject("bClearKeyPadFalse.Image"), System.Drawing.Image)
        Me.bClearKeyPadFalse.Location = New System.Drawing.Point(308, 99)
        Me.bClearKeyPadFalse.Margin = New System.Windows.Forms.Padding(2)
        Me.bClearKeyPadFalse.Name = "bClearKeyPadFalse"
        Me.bClearKeyPadFalse.Size = New System.Drawing.Size(27, 23)
        Me.bClearKeyPadFalse.TabIndex = 6
        Me.bClearKeyPadFalse.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(59, 103)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Wrong entry action:"
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.calculator_48
        Me.PictureBox11.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox11.TabIndex = 9
        Me.PictureBox11.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(59, 35)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Keypad code:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(243, 575)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Tag = "0"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Image = My.Resources.Resources.checkmark_24
        Me.btnSave.Location = New System.Drawing.Point(337, 575)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cHAMSensorType
        '
        Me.cHAMSensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cHAMSensorType.Enabled = False
        Me.cHAMSensorType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cHAMSensorType.FormattingEnabled = True
        Me.cHAMSensorType.Items.AddRange(New Object() {"(no action)", "AfterOpen", "AfterClose"})
        Me.cHAMSensorType.Location = New System.Drawing.Point(272, 102)
        Me.cHAMSensorType.Name = "cHAMSensorType"
        Me.cHAMSensorType.Size = New System.Drawing.Size(93, 21)
        Me.cHAMSensorType.TabIndex = 8
        '
        'formChooseHintType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbKeypad)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbTrigger)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formChooseHintType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add action"
        CType(Me.nHideAfterSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrigger.ResumeLayout(False)
        Me.gbTrigger.PerformLayout()
        CType(Me.nTimedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.pbPreviewImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKeypad.ResumeLayout(False)
        Me.gbKeypad.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents tbMessage As TextBox
    Friend WithEvents tbAudioFile As TextBox
    Friend WithEvents btnBrowseAudio As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tbVideoFile As TextBox
    Friend WithEvents btnBrowseVideo As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tbImageFile As TextBox
    Friend WithEvents btnBrowseImage As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents nHideAfterSeconds As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents cbDecreaseHintCounter As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tbName As TextBox
    Friend WithEvents btnClearImage As Button
    Friend WithEvents btnClearVideo As Button
    Friend WithEvents btnClearAudio As Button
    Friend WithEvents ofdVideo As OpenFileDialog
    Friend WithEvents ofdMusic As OpenFileDialog
    Friend WithEvents ofdImage As OpenFileDialog
    Friend WithEvents pbPreviewImage As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents gbTrigger As GroupBox
    Friend WithEvents rbManual As RadioButton
    Friend WithEvents rbHAM As RadioButton
    Friend WithEvents rbKeypad As RadioButton
    Friend WithEvents rbTimed As RadioButton
    Friend WithEvents rbNone As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents bClearHAMAction As Button
    Friend WithEvents lHam1 As Label
    Friend WithEvents cbBackgroundImage As CheckBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents nTimedAfter As NumericUpDown
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents cHAMSensor As ComboBox
    Friend WithEvents cHAMAction As ComboBox
    Friend WithEvents bClearHAMSensor As Button
    Friend WithEvents cFollowUpAction As ComboBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents bClearFollowUpAction As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents gbKeypad As GroupBox
    Friend WithEvents tbKeypadCode As TextBox
    Friend WithEvents cKeyPadTrue As ComboBox
    Friend WithEvents bClearKeyPadTrue As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents cKeyPadFalse As ComboBox
    Friend WithEvents bClearKeyPadFalse As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents PictureBox11 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cbRemoveAllButtons As CheckBox
    Friend WithEvents cbClearMediaObjects As CheckBox
    Friend WithEvents cbClearNonMediaObjects As CheckBox
    Friend WithEvents cHAMActionType As ComboBox
    Friend WithEvents cHAMSensorType As ComboBox
End Class
