<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formConfiguration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formConfiguration))
        Dim GridEX2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tbRoomPath = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbZipPath = New System.Windows.Forms.TextBox()
        Me.btnBrowseZipFile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBrowseRoomsFolder = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbDisableVideosOnServer = New System.Windows.Forms.CheckBox()
        Me.cbUpdateNotifications = New System.Windows.Forms.CheckBox()
        Me.cbExtensiveLogging = New System.Windows.Forms.CheckBox()
        Me.cbAdvancedMode = New System.Windows.Forms.CheckBox()
        Me.gbEmailSettings = New System.Windows.Forms.GroupBox()
        Me.numSMTPport = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbSMTPFromAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbSMTPpassword = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbSMTPUsername = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbSMTPhost = New System.Windows.Forms.TextBox()
        Me.gbMicrophoneSettings = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbMicrophoneOutputDevice = New System.Windows.Forms.ComboBox()
        Me.cbMicrophoneInputDevice = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage()
        Me.btnActivateLicense = New System.Windows.Forms.Button()
        Me.GridEX2 = New Janus.Windows.GridEX.GridEX()
        Me.cmLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbEmailSettings.SuspendLayout()
        CType(Me.numSMTPport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMicrophoneSettings.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbRoomPath
        '
        Me.tbRoomPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRoomPath.Location = New System.Drawing.Point(123, 16)
        Me.tbRoomPath.Margin = New System.Windows.Forms.Padding(2)
        Me.tbRoomPath.Name = "tbRoomPath"
        Me.tbRoomPath.Size = New System.Drawing.Size(229, 20)
        Me.tbRoomPath.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tbZipPath)
        Me.GroupBox3.Controls.Add(Me.btnBrowseZipFile)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tbRoomPath)
        Me.GroupBox3.Controls.Add(Me.btnBrowseRoomsFolder)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 120)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(431, 156)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Directory settings"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(11, 70)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(371, 26)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "TIP: Set the import/export directory to a shared folder or a DropBox folder to ea" &
    "sily transfer room ZIP files to the clients."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Import/export dir.:"
        '
        'tbZipPath
        '
        Me.tbZipPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZipPath.Location = New System.Drawing.Point(123, 45)
        Me.tbZipPath.Margin = New System.Windows.Forms.Padding(2)
        Me.tbZipPath.Name = "tbZipPath"
        Me.tbZipPath.Size = New System.Drawing.Size(229, 20)
        Me.tbZipPath.TabIndex = 2
        '
        'btnBrowseZipFile
        '
        Me.btnBrowseZipFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseZipFile.Image = CType(resources.GetObject("btnBrowseZipFile.Image"), System.Drawing.Image)
        Me.btnBrowseZipFile.Location = New System.Drawing.Point(355, 42)
        Me.btnBrowseZipFile.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseZipFile.Name = "btnBrowseZipFile"
        Me.btnBrowseZipFile.Size = New System.Drawing.Size(27, 23)
        Me.btnBrowseZipFile.TabIndex = 3
        Me.btnBrowseZipFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Working directory:"
        '
        'btnBrowseRoomsFolder
        '
        Me.btnBrowseRoomsFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseRoomsFolder.Image = CType(resources.GetObject("btnBrowseRoomsFolder.Image"), System.Drawing.Image)
        Me.btnBrowseRoomsFolder.Location = New System.Drawing.Point(355, 14)
        Me.btnBrowseRoomsFolder.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowseRoomsFolder.Name = "btnBrowseRoomsFolder"
        Me.btnBrowseRoomsFolder.Size = New System.Drawing.Size(27, 23)
        Me.btnBrowseRoomsFolder.TabIndex = 1
        Me.btnBrowseRoomsFolder.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(11, 399)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(173, 26)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "(c) Northwind Labs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "www.northwind-labs.example"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "ZIP files (*.zip)|*.zip"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cbDisableVideosOnServer)
        Me.GroupBox2.Controls.Add(Me.cbUpdateNotifications)
        Me.GroupBox2.Controls.Add(Me.cbExtensiveLogging)
        Me.GroupBox2.Controls.Add(Me.cbAdvancedMode)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(431, 111)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General settings"
        '
        'cbDisableVideosOnServer
        '
        Me.cbDisableVideosOnServer.AutoSize = True
        Me.cbDisableVideosOnServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDisableVideosOnServer.Location = New System.Drawing.Point(18, 89)
        Me.cbDisableVideosOnServer.Name = "cbDisableVideosOnServer"
        Me.cbDisableVideosOnServer.Size = New System.Drawing.Size(327, 17)
        Me.cbDisableVideosOnServer.TabIndex = 3
        Me.cbDisableVideosOnServer.Text = "Disable playing videos in server preview (improves performance)"
        Me.cbDisableVideosOnServer.UseVisualStyleBackColor = True
        '
        'cbUpdateNotifications
        '
        Me.cbUpdateNotifications.AutoSize = True
        Me.cbUpdateNotifications.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUpdateNotifications.Location = New System.Drawing.Point(18, 43)
        Me.cbUpdateNotifications.Name = "cbUpdateNotifications"
        Me.cbUpdateNotifications.Size = New System.Drawing.Size(209, 17)
        Me.cbUpdateNotifications.TabIndex = 1
        Me.cbUpdateNotifications.Text = "Notify when new updates are available"
        Me.cbUpdateNotifications.UseVisualStyleBackColor = True
        '
        'cbExtensiveLogging
        '
        Me.cbExtensiveLogging.AutoSize = True
        Me.cbExtensiveLogging.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbExtensiveLogging.Location = New System.Drawing.Point(18, 66)
        Me.cbExtensiveLogging.Name = "cbExtensiveLogging"
        Me.cbExtensiveLogging.Size = New System.Drawing.Size(256, 17)
        Me.cbExtensiveLogging.TabIndex = 2
        Me.cbExtensiveLogging.Text = "Debug mode (log all network messages to logfile)"
        Me.cbExtensiveLogging.UseVisualStyleBackColor = True
        '
        'cbAdvancedMode
        '
        Me.cbAdvancedMode.AutoSize = True
        Me.cbAdvancedMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdvancedMode.Location = New System.Drawing.Point(18, 21)
        Me.cbAdvancedMode.Name = "cbAdvancedMode"
        Me.cbAdvancedMode.Size = New System.Drawing.Size(229, 17)
        Me.cbAdvancedMode.TabIndex = 0
        Me.cbAdvancedMode.Text = "Always start in advanced mode (multi-room)"
        Me.cbAdvancedMode.UseVisualStyleBackColor = True
        '
        'gbEmailSettings
        '
        Me.gbEmailSettings.BackColor = System.Drawing.Color.Transparent
        Me.gbEmailSettings.Controls.Add(Me.numSMTPport)
        Me.gbEmailSettings.Controls.Add(Me.Label12)
        Me.gbEmailSettings.Controls.Add(Me.tbSMTPFromAddress)
        Me.gbEmailSettings.Controls.Add(Me.Label10)
        Me.gbEmailSettings.Controls.Add(Me.tbSMTPpassword)
        Me.gbEmailSettings.Controls.Add(Me.Label11)
        Me.gbEmailSettings.Controls.Add(Me.tbSMTPUsername)
        Me.gbEmailSettings.Controls.Add(Me.Label2)
        Me.gbEmailSettings.Controls.Add(Me.Label3)
        Me.gbEmailSettings.Controls.Add(Me.tbSMTPhost)
        Me.gbEmailSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEmailSettings.Location = New System.Drawing.Point(8, 10)
        Me.gbEmailSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.gbEmailSettings.Name = "gbEmailSettings"
        Me.gbEmailSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.gbEmailSettings.Size = New System.Drawing.Size(431, 178)
        Me.gbEmailSettings.TabIndex = 1
        Me.gbEmailSettings.TabStop = False
        Me.gbEmailSettings.Text = "E-mail settings"
        '
        'numSMTPport
        '
        Me.numSMTPport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSMTPport.Location = New System.Drawing.Point(138, 54)
        Me.numSMTPport.Margin = New System.Windows.Forms.Padding(2)
        Me.numSMTPport.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numSMTPport.Name = "numSMTPport"
        Me.numSMTPport.Size = New System.Drawing.Size(61, 20)
        Me.numSMTPport.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 143)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "From address:"
        '
        'tbSMTPFromAddress
        '
        Me.tbSMTPFromAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSMTPFromAddress.Location = New System.Drawing.Point(138, 141)
        Me.tbSMTPFromAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSMTPFromAddress.Name = "tbSMTPFromAddress"
        Me.tbSMTPFromAddress.Size = New System.Drawing.Size(229, 20)
        Me.tbSMTPFromAddress.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 114)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Password:"
        '
        'tbSMTPpassword
        '
        Me.tbSMTPpassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSMTPpassword.Location = New System.Drawing.Point(138, 112)
        Me.tbSMTPpassword.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSMTPpassword.Name = "tbSMTPpassword"
        Me.tbSMTPpassword.Size = New System.Drawing.Size(229, 20)
        Me.tbSMTPpassword.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 85)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Username:"
        '
        'tbSMTPUsername
        '
        Me.tbSMTPUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSMTPUsername.Location = New System.Drawing.Point(138, 83)
        Me.tbSMTPUsername.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSMTPUsername.Name = "tbSMTPUsername"
        Me.tbSMTPUsername.Size = New System.Drawing.Size(229, 20)
        Me.tbSMTPUsername.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "SMTP port:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 27)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "SMTP host:"
        '
        'tbSMTPhost
        '
        Me.tbSMTPhost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSMTPhost.Location = New System.Drawing.Point(138, 25)
        Me.tbSMTPhost.Margin = New System.Windows.Forms.Padding(2)
        Me.tbSMTPhost.Name = "tbSMTPhost"
        Me.tbSMTPhost.Size = New System.Drawing.Size(229, 20)
        Me.tbSMTPhost.TabIndex = 0
        '
        'gbMicrophoneSettings
        '
        Me.gbMicrophoneSettings.BackColor = System.Drawing.Color.Transparent
        Me.gbMicrophoneSettings.Controls.Add(Me.Label6)
        Me.gbMicrophoneSettings.Controls.Add(Me.cbMicrophoneOutputDevice)
        Me.gbMicrophoneSettings.Controls.Add(Me.cbMicrophoneInputDevice)
        Me.gbMicrophoneSettings.Controls.Add(Me.Label16)
        Me.gbMicrophoneSettings.Controls.Add(Me.Label17)
        Me.gbMicrophoneSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMicrophoneSettings.Location = New System.Drawing.Point(8, 192)
        Me.gbMicrophoneSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.gbMicrophoneSettings.Name = "gbMicrophoneSettings"
        Me.gbMicrophoneSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.gbMicrophoneSettings.Size = New System.Drawing.Size(431, 111)
        Me.gbMicrophoneSettings.TabIndex = 0
        Me.gbMicrophoneSettings.TabStop = False
        Me.gbMicrophoneSettings.Text = "Intercom settings"
        Me.gbMicrophoneSettings.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGray
        Me.Label6.Location = New System.Drawing.Point(25, 85)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(351, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Please note that for intercom features, a multiple device setup is required."
        '
        'cbMicrophoneOutputDevice
        '
        Me.cbMicrophoneOutputDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMicrophoneOutputDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMicrophoneOutputDevice.FormattingEnabled = True
        Me.cbMicrophoneOutputDevice.Location = New System.Drawing.Point(138, 53)
        Me.cbMicrophoneOutputDevice.Name = "cbMicrophoneOutputDevice"
        Me.cbMicrophoneOutputDevice.Size = New System.Drawing.Size(229, 21)
        Me.cbMicrophoneOutputDevice.TabIndex = 1
        '
        'cbMicrophoneInputDevice
        '
        Me.cbMicrophoneInputDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMicrophoneInputDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMicrophoneInputDevice.FormattingEnabled = True
        Me.cbMicrophoneInputDevice.Location = New System.Drawing.Point(138, 25)
        Me.cbMicrophoneInputDevice.Name = "cbMicrophoneInputDevice"
        Me.cbMicrophoneInputDevice.Size = New System.Drawing.Size(229, 21)
        Me.cbMicrophoneInputDevice.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(24, 56)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Output device:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 27)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Input device:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "settings-24.png")
        Me.ImageList1.Images.SetKeyName(1, "electro_devices-24.png")
        Me.ImageList1.Images.SetKeyName(2, "combo_chart-24.png")
        Me.ImageList1.Images.SetKeyName(3, "key-24.png")
        '
        'UiTab1
        '
        Me.UiTab1.ImageList = Me.ImageList1
        Me.UiTab1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiTab1.Location = New System.Drawing.Point(12, 12)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(449, 374)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage4})
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GroupBox1)
        Me.UiTabPage1.Controls.Add(Me.GroupBox2)
        Me.UiTabPage1.Controls.Add(Me.GroupBox3)
        Me.UiTabPage1.ImageIndex = 0
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(445, 340)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "General"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 280)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(431, 58)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Support"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGray
        Me.Label7.Location = New System.Drawing.Point(98, 12)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(326, 39)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "This button exports your settings, room scripts and logfiles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send the resulting .ZIP file to " &
    "support@northwind-labs.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when in need of support."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.assistant_24
        Me.Button1.Location = New System.Drawing.Point(4, 17)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 34)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Save debug files"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.gbEmailSettings)
        Me.UiTabPage2.Controls.Add(Me.gbMicrophoneSettings)
        Me.UiTabPage2.ImageIndex = 1
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(445, 340)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Advanced"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.btnActivateLicense)
        Me.UiTabPage4.Controls.Add(Me.GridEX2)
        Me.UiTabPage4.ImageIndex = 3
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(445, 340)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "License"
        '
        'btnActivateLicense
        '
        Me.btnActivateLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivateLicense.Image = My.Resources.Resources.key_24
        Me.btnActivateLicense.Location = New System.Drawing.Point(343, 304)
        Me.btnActivateLicense.Margin = New System.Windows.Forms.Padding(2)
        Me.btnActivateLicense.Name = "btnActivateLicense"
        Me.btnActivateLicense.Size = New System.Drawing.Size(95, 34)
        Me.btnActivateLicense.TabIndex = 0
        Me.btnActivateLicense.Tag = "0"
        Me.btnActivateLicense.Text = "&Activate license"
        Me.btnActivateLicense.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActivateLicense.UseVisualStyleBackColor = True
        '
        'GridEX2
        '
        Me.GridEX2.AllowCardSizing = False
        Me.GridEX2.AllowColumnDrag = False
        Me.GridEX2.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX2.AlternatingColors = True
        Me.GridEX2.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX2.AutomaticSort = False
        Me.GridEX2.BackColor = System.Drawing.SystemColors.Control
        Me.GridEX2.BorderStyle = CType(1, Janus.Windows.GridEX.BorderStyle)
        Me.GridEX2.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.GridEX2.ColumnAutoResize = True
        Me.GridEX2.ContextMenuStrip = Me.cmLicense
        GridEX2_DesignTimeLayout.LayoutString = resources.GetString("GridEX2_DesignTimeLayout.LayoutString")
        Me.GridEX2.DesignTimeLayout = GridEX2_DesignTimeLayout
        Me.GridEX2.FocusCellDisplayMode = CType(1, Janus.Windows.GridEX.FocusCellDisplayMode)
        Me.GridEX2.FocusStyle = CType(2, Janus.Windows.GridEX.FocusStyle)
        Me.GridEX2.GridLineColor = System.Drawing.Color.White
        Me.GridEX2.GroupByBoxVisible = False
        Me.GridEX2.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.GridEX2.Location = New System.Drawing.Point(7, 5)
        Me.GridEX2.Name = "GridEX2"
        Me.GridEX2.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX2.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX2.SelectedFormatStyle.Alpha = 0
        Me.GridEX2.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.GridEX2.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.UseAlpha
        Me.GridEX2.Size = New System.Drawing.Size(431, 294)
        Me.GridEX2.TabIndex = 1
        Me.GridEX2.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.GridEX2.VisualStyle = CType(6, Janus.Windows.GridEX.VisualStyle)
        '
        'cmLicense
        '
        Me.cmLicense.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.cmLicense.Name = "cmLicense"
        Me.cmLicense.Size = New System.Drawing.Size(165, 34)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.key_24
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(164, 30)
        Me.ToolStripMenuItem1.Text = "&Activate license"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(276, 391)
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
        Me.btnSave.Location = New System.Drawing.Point(370, 391)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'formConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 434)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formConfiguration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbEmailSettings.ResumeLayout(False)
        Me.gbEmailSettings.PerformLayout()
        CType(Me.numSMTPport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMicrophoneSettings.ResumeLayout(False)
        Me.gbMicrophoneSettings.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage4.ResumeLayout(False)
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmLicense.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tbRoomPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseRoomsFolder As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbZipPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseZipFile As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAdvancedMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbExtensiveLogging As System.Windows.Forms.CheckBox
    Friend WithEvents cbUpdateNotifications As System.Windows.Forms.CheckBox
    Friend WithEvents gbEmailSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbSMTPFromAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbSMTPpassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbSMTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbSMTPhost As System.Windows.Forms.TextBox
    Friend WithEvents numSMTPport As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbMicrophoneSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbMicrophoneOutputDevice As System.Windows.Forms.ComboBox
    Friend WithEvents cbMicrophoneInputDevice As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridEX2 As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnActivateLicense As System.Windows.Forms.Button
    Friend WithEvents cmLicense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbDisableVideosOnServer As System.Windows.Forms.CheckBox
End Class
