<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formConfigurationRoom
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents numPort As NumericUpDown
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnImportRoom As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents nServerHeight As NumericUpDown
    Friend WithEvents nServerWidth As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents nServerY As NumericUpDown
    Friend WithEvents nServerX As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents nServerScreen As NumericUpDown
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents bsl1a As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents bsl6f As Button
    Friend WithEvents bsl6c As Button
    Friend WithEvents bsl6e As Button
    Friend WithEvents bsl6d As Button
    Friend WithEvents bsl6b As Button
    Friend WithEvents bsl6a As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents bsl4d As Button
    Friend WithEvents bsl4c As Button
    Friend WithEvents bsl4b As Button
    Friend WithEvents bsl4a As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents cbClientSameComputer As CheckBox
    Friend WithEvents Label20 As Label
    Friend WithEvents nClientScreen As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents cbRunOnStartAllRooms As CheckBox
    Friend WithEvents cbImages As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tbRoomName As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cbResolution As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents nResolutionHeight As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents nResolutionWidth As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents btnAutoStart As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbCustomLocation As CheckBox
    Friend WithEvents pnlCustom As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents tbServerIP As TextBox
    Friend WithEvents cbConnectionType As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents lblAutodiscover As Label
    Friend WithEvents cbAlertAfterEachMessage As CheckBox
    Friend WithEvents gbAdvanced As GroupBox
    Friend WithEvents tbHamPort As TextBox
    Friend WithEvents cbEnableHAM As CheckBox
    Friend WithEvents cbclientMouseCursorHidden As CheckBox
    Friend WithEvents cbAutostartServer As CheckBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbClientForceFocus As System.Windows.Forms.CheckBox
    Friend WithEvents uFontColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents UiTabPage5 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnRemoveLanguage As Button
    Friend WithEvents btnAddLanguage As Button
    Friend WithEvents cmLanguage As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents btnExportRoom As Button
    Friend WithEvents btnRemoveExternalController As Button
    Friend WithEvents btnAddExternalController As Button
    Friend WithEvents gExternalControllers As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents cmExternalController As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents cbEnableSnapshots As CheckBox
    Friend WithEvents cbEnableAPI As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbAPIPort As TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim gExternalControllers_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formConfigurationRoom))
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.numPort = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbServerIP = New System.Windows.Forms.TextBox()
        Me.cbConnectionType = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAutodiscover = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnExportRoom = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnImportRoom = New System.Windows.Forms.Button()
        Me.cbImages = New Janus.Windows.EditControls.UIComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbRoomName = New System.Windows.Forms.TextBox()
        Me.cbRunOnStartAllRooms = New System.Windows.Forms.CheckBox()
        Me.cbAlertAfterEachMessage = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.uFontColor = New Janus.Windows.EditControls.UIColorButton()
        Me.cbCustomLocation = New System.Windows.Forms.CheckBox()
        Me.pnlCustom = New System.Windows.Forms.Panel()
        Me.nServerX = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nServerY = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nServerWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nServerHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.bsl1a = New System.Windows.Forms.Button()
        Me.nServerScreen = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bsl6f = New System.Windows.Forms.Button()
        Me.bsl6c = New System.Windows.Forms.Button()
        Me.bsl6e = New System.Windows.Forms.Button()
        Me.bsl6d = New System.Windows.Forms.Button()
        Me.bsl6b = New System.Windows.Forms.Button()
        Me.bsl6a = New System.Windows.Forms.Button()
        Me.bsl4d = New System.Windows.Forms.Button()
        Me.bsl4c = New System.Windows.Forms.Button()
        Me.bsl4b = New System.Windows.Forms.Button()
        Me.bsl4a = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cbClientForceFocus = New System.Windows.Forms.CheckBox()
        Me.cbclientMouseCursorHidden = New System.Windows.Forms.CheckBox()
        Me.btnAutoStart = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbResolution = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nResolutionHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.nResolutionWidth = New System.Windows.Forms.NumericUpDown()
        Me.cbClientSameComputer = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nClientScreen = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbAutostartServer = New System.Windows.Forms.CheckBox()
        Me.gbAdvanced = New System.Windows.Forms.GroupBox()
        Me.cbEnableSnapshots = New System.Windows.Forms.CheckBox()
        Me.cbEnableHAM = New System.Windows.Forms.CheckBox()
        Me.tbHamPort = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnRemoveExternalController = New System.Windows.Forms.Button()
        Me.btnAddExternalController = New System.Windows.Forms.Button()
        Me.gExternalControllers = New Janus.Windows.GridEX.GridEX()
        Me.cmExternalController = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmLanguage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbAPIPort = New System.Windows.Forms.TextBox()
        Me.cbEnableAPI = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.btnRemoveLanguage = New System.Windows.Forms.Button()
        Me.btnAddLanguage = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        CType(Me.numPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlCustom.SuspendLayout()
        CType(Me.nServerX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nServerY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nServerWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nServerHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nServerScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nResolutionHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nResolutionWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nClientScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAdvanced.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.gExternalControllers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmExternalController.SuspendLayout()
        Me.cmLanguage.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        Me.UiTabPage4.SuspendLayout()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numPort
        '
        Me.numPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPort.Location = New System.Drawing.Point(103, 72)
        Me.numPort.Margin = New System.Windows.Forms.Padding(2)
        Me.numPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPort.Name = "numPort"
        Me.numPort.Size = New System.Drawing.Size(102, 20)
        Me.numPort.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.tbServerIP)
        Me.GroupBox2.Controls.Add(Me.cbConnectionType)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.numPort)
        Me.GroupBox2.Controls.Add(Me.lblAutodiscover)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(549, 101)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Main connection"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Firebrick
        Me.Label10.Location = New System.Drawing.Point(222, 75)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(323, 17)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Each room must run on a different port."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 50)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Server IP addr.:"
        '
        'tbServerIP
        '
        Me.tbServerIP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tbServerIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbServerIP.ForeColor = System.Drawing.Color.DimGray
        Me.tbServerIP.Location = New System.Drawing.Point(103, 47)
        Me.tbServerIP.Margin = New System.Windows.Forms.Padding(2)
        Me.tbServerIP.Name = "tbServerIP"
        Me.tbServerIP.Size = New System.Drawing.Size(188, 20)
        Me.tbServerIP.TabIndex = 1
        '
        'cbConnectionType
        '
        Me.cbConnectionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConnectionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbConnectionType.FormattingEnabled = True
        Me.cbConnectionType.Items.AddRange(New Object() {"TCP", "UDP (experimental)"})
        Me.cbConnectionType.Location = New System.Drawing.Point(103, 21)
        Me.cbConnectionType.Name = "cbConnectionType"
        Me.cbConnectionType.Size = New System.Drawing.Size(188, 21)
        Me.cbConnectionType.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 24)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Protocol:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Port:"
        '
        'lblAutodiscover
        '
        Me.lblAutodiscover.BackColor = System.Drawing.Color.Transparent
        Me.lblAutodiscover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutodiscover.ForeColor = System.Drawing.Color.DarkGray
        Me.lblAutodiscover.Location = New System.Drawing.Point(307, 50)
        Me.lblAutodiscover.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAutodiscover.Name = "lblAutodiscover"
        Me.lblAutodiscover.Size = New System.Drawing.Size(191, 16)
        Me.lblAutodiscover.TabIndex = 2
        Me.lblAutodiscover.Text = "Leave blank to autodiscover server IP."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnExportRoom)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.btnImportRoom)
        Me.GroupBox1.Controls.Add(Me.cbImages)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tbRoomName)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(549, 111)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General settings"
        '
        'btnExportRoom
        '
        Me.btnExportRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportRoom.Image = My.Resources.Resources.export_24
        Me.btnExportRoom.Location = New System.Drawing.Point(403, 55)
        Me.btnExportRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExportRoom.Name = "btnExportRoom"
        Me.btnExportRoom.Size = New System.Drawing.Size(133, 34)
        Me.btnExportRoom.TabIndex = 1
        Me.btnExportRoom.Text = "   &Export room"
        Me.btnExportRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportRoom.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 47)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "Menu image:"
        '
        'btnImportRoom
        '
        Me.btnImportRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportRoom.Image = My.Resources.Resources.folder_24
        Me.btnImportRoom.Location = New System.Drawing.Point(403, 17)
        Me.btnImportRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnImportRoom.Name = "btnImportRoom"
        Me.btnImportRoom.Size = New System.Drawing.Size(133, 34)
        Me.btnImportRoom.TabIndex = 0
        Me.btnImportRoom.Text = "   &Import room"
        Me.btnImportRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImportRoom.UseVisualStyleBackColor = True
        '
        'cbImages
        '
        Me.cbImages.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cbImages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbImages.Location = New System.Drawing.Point(105, 43)
        Me.cbImages.Margin = New System.Windows.Forms.Padding(2)
        Me.cbImages.Name = "cbImages"
        Me.cbImages.Size = New System.Drawing.Size(149, 20)
        Me.cbImages.TabIndex = 3
        Me.cbImages.Text = "UiComboBox1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 21)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Room name:"
        '
        'tbRoomName
        '
        Me.tbRoomName.Location = New System.Drawing.Point(105, 19)
        Me.tbRoomName.Margin = New System.Windows.Forms.Padding(2)
        Me.tbRoomName.Name = "tbRoomName"
        Me.tbRoomName.Size = New System.Drawing.Size(150, 20)
        Me.tbRoomName.TabIndex = 2
        '
        'cbRunOnStartAllRooms
        '
        Me.cbRunOnStartAllRooms.AutoSize = True
        Me.cbRunOnStartAllRooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRunOnStartAllRooms.Location = New System.Drawing.Point(15, 20)
        Me.cbRunOnStartAllRooms.Margin = New System.Windows.Forms.Padding(2)
        Me.cbRunOnStartAllRooms.Name = "cbRunOnStartAllRooms"
        Me.cbRunOnStartAllRooms.Size = New System.Drawing.Size(235, 17)
        Me.cbRunOnStartAllRooms.TabIndex = 0
        Me.cbRunOnStartAllRooms.Text = "Run when pressing ""Start all servers"" button"
        Me.cbRunOnStartAllRooms.UseVisualStyleBackColor = True
        '
        'cbAlertAfterEachMessage
        '
        Me.cbAlertAfterEachMessage.AutoSize = True
        Me.cbAlertAfterEachMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAlertAfterEachMessage.Location = New System.Drawing.Point(15, 62)
        Me.cbAlertAfterEachMessage.Margin = New System.Windows.Forms.Padding(2)
        Me.cbAlertAfterEachMessage.Name = "cbAlertAfterEachMessage"
        Me.cbAlertAfterEachMessage.Size = New System.Drawing.Size(236, 17)
        Me.cbAlertAfterEachMessage.TabIndex = 2
        Me.cbAlertAfterEachMessage.Text = "Sound alert after each manual message sent"
        Me.cbAlertAfterEachMessage.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.uFontColor)
        Me.GroupBox3.Controls.Add(Me.cbCustomLocation)
        Me.GroupBox3.Controls.Add(Me.pnlCustom)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.bsl1a)
        Me.GroupBox3.Controls.Add(Me.nServerScreen)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.bsl6f)
        Me.GroupBox3.Controls.Add(Me.bsl6c)
        Me.GroupBox3.Controls.Add(Me.bsl6e)
        Me.GroupBox3.Controls.Add(Me.bsl6d)
        Me.GroupBox3.Controls.Add(Me.bsl6b)
        Me.GroupBox3.Controls.Add(Me.bsl6a)
        Me.GroupBox3.Controls.Add(Me.bsl4d)
        Me.GroupBox3.Controls.Add(Me.bsl4c)
        Me.GroupBox3.Controls.Add(Me.bsl4b)
        Me.GroupBox3.Controls.Add(Me.bsl4a)
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(549, 205)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GM (server) screen settings"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.search_16
        Me.Button1.Location = New System.Drawing.Point(172, 21)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button1, "Identify screens")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'uFontColor
        '
        Me.uFontColor.Appearance = Janus.Windows.UI.Appearance.Flat
        '
        'uFontColor.ColorPicker
        '
        Me.uFontColor.ColorPicker.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uFontColor.ColorPicker.Location = New System.Drawing.Point(0, 0)
        Me.uFontColor.ColorPicker.Name = ""
        Me.uFontColor.ColorPicker.Size = New System.Drawing.Size(100, 100)
        Me.uFontColor.ColorPicker.TabIndex = 0
        Me.uFontColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uFontColor.Location = New System.Drawing.Point(144, 173)
        Me.uFontColor.Name = "uFontColor"
        Me.uFontColor.Size = New System.Drawing.Size(103, 23)
        Me.uFontColor.TabIndex = 3
        '
        'cbCustomLocation
        '
        Me.cbCustomLocation.AutoSize = True
        Me.cbCustomLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCustomLocation.Location = New System.Drawing.Point(303, 49)
        Me.cbCustomLocation.Margin = New System.Windows.Forms.Padding(2)
        Me.cbCustomLocation.Name = "cbCustomLocation"
        Me.cbCustomLocation.Size = New System.Drawing.Size(101, 17)
        Me.cbCustomLocation.TabIndex = 2
        Me.cbCustomLocation.Text = "Custom location"
        Me.cbCustomLocation.UseVisualStyleBackColor = True
        '
        'pnlCustom
        '
        Me.pnlCustom.Controls.Add(Me.nServerX)
        Me.pnlCustom.Controls.Add(Me.Label5)
        Me.pnlCustom.Controls.Add(Me.nServerY)
        Me.pnlCustom.Controls.Add(Me.Label6)
        Me.pnlCustom.Controls.Add(Me.nServerWidth)
        Me.pnlCustom.Controls.Add(Me.Label7)
        Me.pnlCustom.Controls.Add(Me.Label8)
        Me.pnlCustom.Controls.Add(Me.nServerHeight)
        Me.pnlCustom.Location = New System.Drawing.Point(10, 69)
        Me.pnlCustom.Name = "pnlCustom"
        Me.pnlCustom.Size = New System.Drawing.Size(394, 97)
        Me.pnlCustom.TabIndex = 2
        Me.pnlCustom.Visible = False
        '
        'nServerX
        '
        Me.nServerX.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nServerX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nServerX.Location = New System.Drawing.Point(100, 6)
        Me.nServerX.Margin = New System.Windows.Forms.Padding(2)
        Me.nServerX.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nServerX.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nServerX.Name = "nServerX"
        Me.nServerX.Size = New System.Drawing.Size(61, 20)
        Me.nServerX.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 27)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Location Y:"
        '
        'nServerY
        '
        Me.nServerY.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nServerY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nServerY.Location = New System.Drawing.Point(100, 28)
        Me.nServerY.Margin = New System.Windows.Forms.Padding(2)
        Me.nServerY.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nServerY.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.nServerY.Name = "nServerY"
        Me.nServerY.Size = New System.Drawing.Size(61, 20)
        Me.nServerY.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Location X:"
        '
        'nServerWidth
        '
        Me.nServerWidth.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nServerWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nServerWidth.Location = New System.Drawing.Point(100, 50)
        Me.nServerWidth.Margin = New System.Windows.Forms.Padding(2)
        Me.nServerWidth.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nServerWidth.Name = "nServerWidth"
        Me.nServerWidth.Size = New System.Drawing.Size(61, 20)
        Me.nServerWidth.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 71)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Height:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 51)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Width:"
        '
        'nServerHeight
        '
        Me.nServerHeight.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nServerHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nServerHeight.Location = New System.Drawing.Point(100, 72)
        Me.nServerHeight.Margin = New System.Windows.Forms.Padding(2)
        Me.nServerHeight.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nServerHeight.Name = "nServerHeight"
        Me.nServerHeight.Size = New System.Drawing.Size(61, 20)
        Me.nServerHeight.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 178)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Game master panel color:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(48, 149)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "1 room"
        '
        'bsl1a
        '
        Me.bsl1a.BackColor = System.Drawing.Color.SlateGray
        Me.bsl1a.FlatAppearance.BorderSize = 0
        Me.bsl1a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl1a.ForeColor = System.Drawing.Color.White
        Me.bsl1a.Location = New System.Drawing.Point(27, 82)
        Me.bsl1a.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl1a.Name = "bsl1a"
        Me.bsl1a.Size = New System.Drawing.Size(82, 53)
        Me.bsl1a.TabIndex = 1
        Me.bsl1a.Tag = "0"
        Me.bsl1a.Text = "A"
        Me.bsl1a.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl1a.UseVisualStyleBackColor = False
        '
        'nServerScreen
        '
        Me.nServerScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nServerScreen.Location = New System.Drawing.Point(110, 22)
        Me.nServerScreen.Margin = New System.Windows.Forms.Padding(2)
        Me.nServerScreen.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nServerScreen.Name = "nServerScreen"
        Me.nServerScreen.Size = New System.Drawing.Size(61, 20)
        Me.nServerScreen.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nServerScreen, "Use the value 0 to not specify a specific screen.")
        Me.nServerScreen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Screen number:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 51)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Screen location:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(267, 149)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "6 rooms (wide-screen)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(164, 149)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "4 rooms"
        '
        'bsl6f
        '
        Me.bsl6f.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6f.FlatAppearance.BorderSize = 0
        Me.bsl6f.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6f.ForeColor = System.Drawing.Color.White
        Me.bsl6f.Location = New System.Drawing.Point(347, 110)
        Me.bsl6f.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6f.Name = "bsl6f"
        Me.bsl6f.Size = New System.Drawing.Size(40, 25)
        Me.bsl6f.TabIndex = 11
        Me.bsl6f.Tag = "0"
        Me.bsl6f.Text = "F"
        Me.bsl6f.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6f.UseVisualStyleBackColor = False
        '
        'bsl6c
        '
        Me.bsl6c.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6c.FlatAppearance.BorderSize = 0
        Me.bsl6c.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6c.ForeColor = System.Drawing.Color.White
        Me.bsl6c.Location = New System.Drawing.Point(347, 82)
        Me.bsl6c.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6c.Name = "bsl6c"
        Me.bsl6c.Size = New System.Drawing.Size(40, 25)
        Me.bsl6c.TabIndex = 8
        Me.bsl6c.Tag = "0"
        Me.bsl6c.Text = "C"
        Me.bsl6c.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6c.UseVisualStyleBackColor = False
        '
        'bsl6e
        '
        Me.bsl6e.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6e.FlatAppearance.BorderSize = 0
        Me.bsl6e.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6e.ForeColor = System.Drawing.Color.White
        Me.bsl6e.Location = New System.Drawing.Point(303, 110)
        Me.bsl6e.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6e.Name = "bsl6e"
        Me.bsl6e.Size = New System.Drawing.Size(40, 25)
        Me.bsl6e.TabIndex = 10
        Me.bsl6e.Tag = "0"
        Me.bsl6e.Text = "E"
        Me.bsl6e.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6e.UseVisualStyleBackColor = False
        '
        'bsl6d
        '
        Me.bsl6d.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6d.FlatAppearance.BorderSize = 0
        Me.bsl6d.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6d.ForeColor = System.Drawing.Color.White
        Me.bsl6d.Location = New System.Drawing.Point(260, 110)
        Me.bsl6d.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6d.Name = "bsl6d"
        Me.bsl6d.Size = New System.Drawing.Size(40, 25)
        Me.bsl6d.TabIndex = 9
        Me.bsl6d.Tag = "0"
        Me.bsl6d.Text = "D"
        Me.bsl6d.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6d.UseVisualStyleBackColor = False
        '
        'bsl6b
        '
        Me.bsl6b.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6b.FlatAppearance.BorderSize = 0
        Me.bsl6b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6b.ForeColor = System.Drawing.Color.White
        Me.bsl6b.Location = New System.Drawing.Point(303, 82)
        Me.bsl6b.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6b.Name = "bsl6b"
        Me.bsl6b.Size = New System.Drawing.Size(40, 25)
        Me.bsl6b.TabIndex = 7
        Me.bsl6b.Tag = "0"
        Me.bsl6b.Text = "B"
        Me.bsl6b.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6b.UseVisualStyleBackColor = False
        '
        'bsl6a
        '
        Me.bsl6a.BackColor = System.Drawing.Color.SlateGray
        Me.bsl6a.FlatAppearance.BorderSize = 0
        Me.bsl6a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl6a.ForeColor = System.Drawing.Color.White
        Me.bsl6a.Location = New System.Drawing.Point(260, 82)
        Me.bsl6a.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl6a.Name = "bsl6a"
        Me.bsl6a.Size = New System.Drawing.Size(40, 25)
        Me.bsl6a.TabIndex = 6
        Me.bsl6a.Tag = "0"
        Me.bsl6a.Text = "A"
        Me.bsl6a.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl6a.UseVisualStyleBackColor = False
        '
        'bsl4d
        '
        Me.bsl4d.BackColor = System.Drawing.Color.SlateGray
        Me.bsl4d.FlatAppearance.BorderSize = 0
        Me.bsl4d.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl4d.ForeColor = System.Drawing.Color.White
        Me.bsl4d.Location = New System.Drawing.Point(185, 110)
        Me.bsl4d.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl4d.Name = "bsl4d"
        Me.bsl4d.Size = New System.Drawing.Size(40, 25)
        Me.bsl4d.TabIndex = 5
        Me.bsl4d.Tag = "0"
        Me.bsl4d.Text = "D"
        Me.bsl4d.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl4d.UseVisualStyleBackColor = False
        '
        'bsl4c
        '
        Me.bsl4c.BackColor = System.Drawing.Color.SlateGray
        Me.bsl4c.FlatAppearance.BorderSize = 0
        Me.bsl4c.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl4c.ForeColor = System.Drawing.Color.White
        Me.bsl4c.Location = New System.Drawing.Point(142, 110)
        Me.bsl4c.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl4c.Name = "bsl4c"
        Me.bsl4c.Size = New System.Drawing.Size(40, 25)
        Me.bsl4c.TabIndex = 4
        Me.bsl4c.Tag = "0"
        Me.bsl4c.Text = "C"
        Me.bsl4c.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl4c.UseVisualStyleBackColor = False
        '
        'bsl4b
        '
        Me.bsl4b.BackColor = System.Drawing.Color.SlateGray
        Me.bsl4b.FlatAppearance.BorderSize = 0
        Me.bsl4b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl4b.ForeColor = System.Drawing.Color.White
        Me.bsl4b.Location = New System.Drawing.Point(185, 82)
        Me.bsl4b.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl4b.Name = "bsl4b"
        Me.bsl4b.Size = New System.Drawing.Size(40, 25)
        Me.bsl4b.TabIndex = 3
        Me.bsl4b.Tag = "0"
        Me.bsl4b.Text = "B"
        Me.bsl4b.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl4b.UseVisualStyleBackColor = False
        '
        'bsl4a
        '
        Me.bsl4a.BackColor = System.Drawing.Color.SlateGray
        Me.bsl4a.FlatAppearance.BorderSize = 0
        Me.bsl4a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bsl4a.ForeColor = System.Drawing.Color.White
        Me.bsl4a.Location = New System.Drawing.Point(142, 82)
        Me.bsl4a.Margin = New System.Windows.Forms.Padding(2)
        Me.bsl4a.Name = "bsl4a"
        Me.bsl4a.Size = New System.Drawing.Size(40, 25)
        Me.bsl4a.TabIndex = 2
        Me.bsl4a.Tag = "0"
        Me.bsl4a.Text = "A"
        Me.bsl4a.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.bsl4a.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.Emptyscreen2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(13, 69)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(109, 77)
        Me.PictureBox3.TabIndex = 44
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Emptyscreen2
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(245, 70)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(156, 77)
        Me.PictureBox2.TabIndex = 34
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Emptyscreen2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(129, 70)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(109, 77)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.cbClientForceFocus)
        Me.GroupBox4.Controls.Add(Me.cbclientMouseCursorHidden)
        Me.GroupBox4.Controls.Add(Me.btnAutoStart)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.cbResolution)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.nResolutionHeight)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.nResolutionWidth)
        Me.GroupBox4.Controls.Add(Me.cbClientSameComputer)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.nClientScreen)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(549, 228)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Player (client) screen settings"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.search_16
        Me.Button2.Location = New System.Drawing.Point(165, 48)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 22)
        Me.Button2.TabIndex = 3
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Button2, "Identify screens")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cbClientForceFocus
        '
        Me.cbClientForceFocus.AutoSize = True
        Me.cbClientForceFocus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClientForceFocus.Location = New System.Drawing.Point(14, 122)
        Me.cbClientForceFocus.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClientForceFocus.Name = "cbClientForceFocus"
        Me.cbClientForceFocus.Size = New System.Drawing.Size(164, 17)
        Me.cbClientForceFocus.TabIndex = 9
        Me.cbClientForceFocus.Text = "Force focus on client window"
        Me.ToolTip1.SetToolTip(Me.cbClientForceFocus, "Turn this feature on when using USB keypad or barcode input")
        Me.cbClientForceFocus.UseVisualStyleBackColor = True
        '
        'cbclientMouseCursorHidden
        '
        Me.cbclientMouseCursorHidden.AutoSize = True
        Me.cbclientMouseCursorHidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbclientMouseCursorHidden.Location = New System.Drawing.Point(14, 99)
        Me.cbclientMouseCursorHidden.Margin = New System.Windows.Forms.Padding(2)
        Me.cbclientMouseCursorHidden.Name = "cbclientMouseCursorHidden"
        Me.cbclientMouseCursorHidden.Size = New System.Drawing.Size(157, 17)
        Me.cbclientMouseCursorHidden.TabIndex = 8
        Me.cbclientMouseCursorHidden.Text = "Hide mouse cursor on client"
        Me.cbclientMouseCursorHidden.UseVisualStyleBackColor = True
        '
        'btnAutoStart
        '
        Me.btnAutoStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoStart.Location = New System.Drawing.Point(270, 23)
        Me.btnAutoStart.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAutoStart.Name = "btnAutoStart"
        Me.btnAutoStart.Size = New System.Drawing.Size(133, 37)
        Me.btnAutoStart.TabIndex = 1
        Me.btnAutoStart.Text = "&Toggle autostart when Windows starts"
        Me.btnAutoStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnAutoStart, "A registry key will be added to SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
        Me.btnAutoStart.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkGray
        Me.Label19.Location = New System.Drawing.Point(11, 157)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(390, 60)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "TIP: Set the client resolution for more accurate display results." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please" &
    " keep the client resolution in mind when using advanced scripting to place button" &
    "s or text labels."
        '
        'cbResolution
        '
        Me.cbResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbResolution.FormattingEnabled = True
        Me.cbResolution.Items.AddRange(New Object() {"Custom", "800x600 (4:3, SVGA)", "1024x600 (~17:10, WSVGA)", "1024x768 (4:3, XGA)", "1152x864 (4:3, XGA+)", "1280x720 (16:9, WXGA)", "1280x768 (5:3, WXGA)", "1280x800 (16:10, WXGA)", "1280x1024 (5:4, SXGA)", "1360x768 (~16:9, HD)", "1366x768 (~16:9, HD)", "1440x900 (16:10, WXGA+)", "1600x900 (16:9, HD+)", "1600x1200 (4:3, UXGA)", "1680x1050 (16:10, WSXGA+)", "1920x1080 (16:9, FHD)", "1920x1200 (16:10, WUXGA)", "2560x1440 (16:9, WQHD)", "2560x1600 (16:10, WQXGA)", "3840x2160 (16:9, 4K UHD)"})
        Me.cbResolution.Location = New System.Drawing.Point(103, 72)
        Me.cbResolution.Name = "cbResolution"
        Me.cbResolution.Size = New System.Drawing.Size(151, 21)
        Me.cbResolution.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(326, 75)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "x"
        '
        'nResolutionHeight
        '
        Me.nResolutionHeight.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nResolutionHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nResolutionHeight.Location = New System.Drawing.Point(342, 73)
        Me.nResolutionHeight.Margin = New System.Windows.Forms.Padding(2)
        Me.nResolutionHeight.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nResolutionHeight.Name = "nResolutionHeight"
        Me.nResolutionHeight.Size = New System.Drawing.Size(61, 20)
        Me.nResolutionHeight.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 75)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Resolution:"
        '
        'nResolutionWidth
        '
        Me.nResolutionWidth.BackColor = System.Drawing.Color.LightSteelBlue
        Me.nResolutionWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nResolutionWidth.Location = New System.Drawing.Point(260, 73)
        Me.nResolutionWidth.Margin = New System.Windows.Forms.Padding(2)
        Me.nResolutionWidth.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nResolutionWidth.Name = "nResolutionWidth"
        Me.nResolutionWidth.Size = New System.Drawing.Size(61, 20)
        Me.nResolutionWidth.TabIndex = 5
        '
        'cbClientSameComputer
        '
        Me.cbClientSameComputer.AutoSize = True
        Me.cbClientSameComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClientSameComputer.Location = New System.Drawing.Point(15, 24)
        Me.cbClientSameComputer.Margin = New System.Windows.Forms.Padding(2)
        Me.cbClientSameComputer.Name = "cbClientSameComputer"
        Me.cbClientSameComputer.Size = New System.Drawing.Size(212, 17)
        Me.cbClientSameComputer.TabIndex = 0
        Me.cbClientSameComputer.Text = "Start client on same computer as server"
        Me.cbClientSameComputer.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 51)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Screen number:"
        '
        'nClientScreen
        '
        Me.nClientScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nClientScreen.Location = New System.Drawing.Point(103, 49)
        Me.nClientScreen.Margin = New System.Windows.Forms.Padding(2)
        Me.nClientScreen.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.nClientScreen.Name = "nClientScreen"
        Me.nClientScreen.Size = New System.Drawing.Size(61, 20)
        Me.nClientScreen.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.nClientScreen, "Use the value 0 to not specify a specific screen.")
        Me.nClientScreen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbAutostartServer
        '
        Me.cbAutostartServer.AutoSize = True
        Me.cbAutostartServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAutostartServer.Location = New System.Drawing.Point(15, 41)
        Me.cbAutostartServer.Margin = New System.Windows.Forms.Padding(2)
        Me.cbAutostartServer.Name = "cbAutostartServer"
        Me.cbAutostartServer.Size = New System.Drawing.Size(189, 17)
        Me.cbAutostartServer.TabIndex = 1
        Me.cbAutostartServer.Text = "Autostart room timer on server start"
        Me.ToolTip1.SetToolTip(Me.cbAutostartServer, "Causes the room (timer) to start immediately when running SERVER mode.")
        Me.cbAutostartServer.UseVisualStyleBackColor = True
        '
        'gbAdvanced
        '
        Me.gbAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.gbAdvanced.Controls.Add(Me.cbEnableSnapshots)
        Me.gbAdvanced.Controls.Add(Me.cbAutostartServer)
        Me.gbAdvanced.Controls.Add(Me.cbAlertAfterEachMessage)
        Me.gbAdvanced.Controls.Add(Me.cbRunOnStartAllRooms)
        Me.gbAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAdvanced.Location = New System.Drawing.Point(7, 120)
        Me.gbAdvanced.Margin = New System.Windows.Forms.Padding(2)
        Me.gbAdvanced.Name = "gbAdvanced"
        Me.gbAdvanced.Padding = New System.Windows.Forms.Padding(2)
        Me.gbAdvanced.Size = New System.Drawing.Size(549, 142)
        Me.gbAdvanced.TabIndex = 1
        Me.gbAdvanced.TabStop = False
        Me.gbAdvanced.Text = "Other settings"
        '
        'cbEnableSnapshots
        '
        Me.cbEnableSnapshots.AutoSize = True
        Me.cbEnableSnapshots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableSnapshots.Location = New System.Drawing.Point(15, 83)
        Me.cbEnableSnapshots.Margin = New System.Windows.Forms.Padding(2)
        Me.cbEnableSnapshots.Name = "cbEnableSnapshots"
        Me.cbEnableSnapshots.Size = New System.Drawing.Size(325, 17)
        Me.cbEnableSnapshots.TabIndex = 5
        Me.cbEnableSnapshots.Text = "Take automatic snapshots every minute (allows game recovery)"
        Me.cbEnableSnapshots.UseVisualStyleBackColor = True
        '
        'cbEnableHAM
        '
        Me.cbEnableHAM.AutoSize = True
        Me.cbEnableHAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableHAM.Location = New System.Drawing.Point(14, 46)
        Me.cbEnableHAM.Margin = New System.Windows.Forms.Padding(2)
        Me.cbEnableHAM.Name = "cbEnableHAM"
        Me.cbEnableHAM.Size = New System.Drawing.Size(191, 17)
        Me.cbEnableHAM.TabIndex = 2
        Me.cbEnableHAM.Text = "Enable home automation (Z-Wave)"
        Me.cbEnableHAM.UseVisualStyleBackColor = True
        '
        'tbHamPort
        '
        Me.tbHamPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHamPort.Location = New System.Drawing.Point(465, 45)
        Me.tbHamPort.Margin = New System.Windows.Forms.Padding(2)
        Me.tbHamPort.Name = "tbHamPort"
        Me.tbHamPort.Size = New System.Drawing.Size(61, 20)
        Me.tbHamPort.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.btnRemoveExternalController)
        Me.GroupBox6.Controls.Add(Me.btnAddExternalController)
        Me.GroupBox6.Controls.Add(Me.gExternalControllers)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(7, 208)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(549, 155)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "External controllers"
        '
        'btnRemoveExternalController
        '
        Me.btnRemoveExternalController.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveExternalController.Image = My.Resources.Resources.electronics_24_delete
        Me.btnRemoveExternalController.Location = New System.Drawing.Point(351, 113)
        Me.btnRemoveExternalController.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveExternalController.Name = "btnRemoveExternalController"
        Me.btnRemoveExternalController.Size = New System.Drawing.Size(90, 34)
        Me.btnRemoveExternalController.TabIndex = 4
        Me.btnRemoveExternalController.Tag = "0"
        Me.btnRemoveExternalController.Text = "&Remove controller"
        Me.btnRemoveExternalController.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveExternalController.UseVisualStyleBackColor = True
        '
        'btnAddExternalController
        '
        Me.btnAddExternalController.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddExternalController.Image = My.Resources.Resources.electronics_24
        Me.btnAddExternalController.Location = New System.Drawing.Point(445, 113)
        Me.btnAddExternalController.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddExternalController.Name = "btnAddExternalController"
        Me.btnAddExternalController.Size = New System.Drawing.Size(90, 34)
        Me.btnAddExternalController.TabIndex = 3
        Me.btnAddExternalController.Tag = "0"
        Me.btnAddExternalController.Text = "&Add controller"
        Me.btnAddExternalController.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddExternalController.UseVisualStyleBackColor = True
        '
        'gExternalControllers
        '
        Me.gExternalControllers.AllowCardSizing = False
        Me.gExternalControllers.AllowColumnDrag = False
        Me.gExternalControllers.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gExternalControllers.AlternatingColors = True
        Me.gExternalControllers.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gExternalControllers.BackColor = System.Drawing.SystemColors.Control
        Me.gExternalControllers.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gExternalControllers.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.gExternalControllers.ColumnAutoResize = True
        Me.gExternalControllers.ContextMenuStrip = Me.cmExternalController
        gExternalControllers_DesignTimeLayout.LayoutString = resources.GetString("gExternalControllers_DesignTimeLayout.LayoutString")
        Me.gExternalControllers.DesignTimeLayout = gExternalControllers_DesignTimeLayout
        Me.gExternalControllers.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.UseSelectedFormatStyle
        Me.gExternalControllers.FocusStyle = Janus.Windows.GridEX.FocusStyle.Dotted
        Me.gExternalControllers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gExternalControllers.GridLineColor = System.Drawing.Color.White
        Me.gExternalControllers.GroupByBoxVisible = False
        Me.gExternalControllers.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.gExternalControllers.Location = New System.Drawing.Point(14, 18)
        Me.gExternalControllers.Name = "gExternalControllers"
        Me.gExternalControllers.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gExternalControllers.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.gExternalControllers.SelectedFormatStyle.Alpha = 0
        Me.gExternalControllers.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.gExternalControllers.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Opaque
        Me.gExternalControllers.Size = New System.Drawing.Size(520, 90)
        Me.gExternalControllers.TabIndex = 1
        Me.gExternalControllers.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.gExternalControllers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmExternalController
        '
        Me.cmExternalController.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmExternalController.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripSeparator2, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.cmExternalController.Name = "cmLanguage"
        Me.cmExternalController.Size = New System.Drawing.Size(180, 160)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.electronics_24
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(179, 30)
        Me.ToolStripMenuItem6.Text = "&Add controller"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.support_24
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(179, 30)
        Me.ToolStripMenuItem7.Text = "&Edit controller"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.electronics_24_delete
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(179, 30)
        Me.ToolStripMenuItem8.Text = "&Remove controller"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(176, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.collapse_24
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(179, 30)
        Me.ToolStripMenuItem9.Text = "Move &up"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = My.Resources.Resources.expand_24
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(179, 30)
        Me.ToolStripMenuItem10.Text = "Move &down"
        '
        'cmLanguage
        '
        Me.cmLanguage.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmLanguage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem5, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.cmLanguage.Name = "cmLanguage"
        Me.cmLanguage.Size = New System.Drawing.Size(178, 160)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.globe_24
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 30)
        Me.ToolStripMenuItem1.Text = "&Add language"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.support_24
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(177, 30)
        Me.ToolStripMenuItem5.Text = "Language &editor"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.globe_24_delete
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 30)
        Me.ToolStripMenuItem2.Text = "&Remove language"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(174, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.collapse_24
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 30)
        Me.ToolStripMenuItem3.Text = "Move &up"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.expand_24
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(177, 30)
        Me.ToolStripMenuItem4.Text = "Move &down"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.tbAPIPort)
        Me.GroupBox5.Controls.Add(Me.cbEnableAPI)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.tbHamPort)
        Me.GroupBox5.Controls.Add(Me.cbEnableHAM)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(7, 110)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(549, 94)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Other connections"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(413, 23)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "API port:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbAPIPort
        '
        Me.tbAPIPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAPIPort.Location = New System.Drawing.Point(465, 21)
        Me.tbAPIPort.Margin = New System.Windows.Forms.Padding(2)
        Me.tbAPIPort.Name = "tbAPIPort"
        Me.tbAPIPort.Size = New System.Drawing.Size(61, 20)
        Me.tbAPIPort.TabIndex = 1
        '
        'cbEnableAPI
        '
        Me.cbEnableAPI.AutoSize = True
        Me.cbEnableAPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnableAPI.Location = New System.Drawing.Point(14, 22)
        Me.cbEnableAPI.Margin = New System.Windows.Forms.Padding(2)
        Me.cbEnableAPI.Name = "cbEnableAPI"
        Me.cbEnableAPI.Size = New System.Drawing.Size(350, 17)
        Me.cbEnableAPI.TabIndex = 0
        Me.cbEnableAPI.Text = "Enable self-hosted webservice API on server (run as admin required!)"
        Me.cbEnableAPI.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(320, 48)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(141, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Home automation COM port:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "support-24.png")
        Me.ImageList1.Images.SetKeyName(1, "cable_release-24.png")
        Me.ImageList1.Images.SetKeyName(2, "SERVER.png")
        Me.ImageList1.Images.SetKeyName(3, "CLIENT.png")
        Me.ImageList1.Images.SetKeyName(4, "globe-24.png")
        '
        'UiTab1
        '
        Me.UiTab1.ImageList = Me.ImageList1
        Me.UiTab1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiTab1.Location = New System.Drawing.Point(12, 12)
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Size = New System.Drawing.Size(566, 399)
        Me.UiTab1.TabIndex = 0
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5})
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GroupBox1)
        Me.UiTabPage1.Controls.Add(Me.gbAdvanced)
        Me.UiTabPage1.ImageIndex = 0
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(562, 365)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "General"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.GroupBox6)
        Me.UiTabPage2.Controls.Add(Me.GroupBox2)
        Me.UiTabPage2.Controls.Add(Me.GroupBox5)
        Me.UiTabPage2.ImageIndex = 1
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(562, 365)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Connections"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.GroupBox3)
        Me.UiTabPage3.ImageIndex = 2
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(562, 365)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Game Master (GM) screen"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.GroupBox4)
        Me.UiTabPage4.ImageIndex = 3
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(562, 365)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Player screen"
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.GridEX1)
        Me.UiTabPage5.Controls.Add(Me.btnRemoveLanguage)
        Me.UiTabPage5.Controls.Add(Me.btnAddLanguage)
        Me.UiTabPage5.ImageIndex = 4
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(562, 365)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "Languages"
        '
        'GridEX1
        '
        Me.GridEX1.AllowCardSizing = False
        Me.GridEX1.AllowColumnDrag = False
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX1.BackColor = System.Drawing.SystemColors.Control
        Me.GridEX1.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.GridEX1.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.ContextMenuStrip = Me.cmLanguage
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.UseSelectedFormatStyle
        Me.GridEX1.FocusStyle = Janus.Windows.GridEX.FocusStyle.Dotted
        Me.GridEX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEX1.GridLineColor = System.Drawing.Color.White
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.GridEX1.Location = New System.Drawing.Point(6, 19)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridEX1.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX1.SelectedFormatStyle.Alpha = 0
        Me.GridEX1.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.GridEX1.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Opaque
        Me.GridEX1.Size = New System.Drawing.Size(549, 305)
        Me.GridEX1.TabIndex = 0
        Me.GridEX1.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'btnRemoveLanguage
        '
        Me.btnRemoveLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveLanguage.Image = My.Resources.Resources.globe_24_delete
        Me.btnRemoveLanguage.Location = New System.Drawing.Point(371, 329)
        Me.btnRemoveLanguage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRemoveLanguage.Name = "btnRemoveLanguage"
        Me.btnRemoveLanguage.Size = New System.Drawing.Size(90, 34)
        Me.btnRemoveLanguage.TabIndex = 2
        Me.btnRemoveLanguage.Tag = "0"
        Me.btnRemoveLanguage.Text = "&Remove language"
        Me.btnRemoveLanguage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveLanguage.UseVisualStyleBackColor = True
        '
        'btnAddLanguage
        '
        Me.btnAddLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLanguage.Image = My.Resources.Resources.globe_24
        Me.btnAddLanguage.Location = New System.Drawing.Point(465, 329)
        Me.btnAddLanguage.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddLanguage.Name = "btnAddLanguage"
        Me.btnAddLanguage.Size = New System.Drawing.Size(90, 34)
        Me.btnAddLanguage.TabIndex = 1
        Me.btnAddLanguage.Tag = "0"
        Me.btnAddLanguage.Text = "&Add language"
        Me.btnAddLanguage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddLanguage.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(12, 424)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(173, 26)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "(c) Sample Vendor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "www.vendor.example"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(391, 416)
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
        Me.btnSave.Image = My.Resources.Resources.checkmark_24
        Me.btnSave.Location = New System.Drawing.Point(485, 416)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'formConfigurationRoom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(590, 461)
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "formConfigurationRoom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room settings"
        CType(Me.numPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlCustom.ResumeLayout(False)
        Me.pnlCustom.PerformLayout()
        CType(Me.nServerX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nServerY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nServerWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nServerHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nServerScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nResolutionHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nResolutionWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nClientScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAdvanced.ResumeLayout(False)
        Me.gbAdvanced.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.gExternalControllers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmExternalController.ResumeLayout(False)
        Me.cmLanguage.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage4.ResumeLayout(False)
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
