<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMainMenu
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
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMainMenu))
        Me.lClose = New System.Windows.Forms.Label()
        Me.pnlScripts = New System.Windows.Forms.Panel()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.cmGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tmStartServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmStartClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmRoomSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmEditRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmDeleteRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmMoveUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmMoveDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmNewRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlAdvanced = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnStats = New System.Windows.Forms.Button()
        Me.btnStartAllServers = New System.Windows.Forms.Button()
        Me.btnConfiguration = New System.Windows.Forms.Button()
        Me.lblTimeRemaining = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnStartClient = New System.Windows.Forms.Button()
        Me.btnEditRoom = New System.Windows.Forms.Button()
        Me.btnNewRoom = New System.Windows.Forms.Button()
        Me.btnStartServer = New System.Windows.Forms.Button()
        Me.btnRoomSettings = New System.Windows.Forms.Button()
        Me.pnlScripts.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmGrid.SuspendLayout()
        Me.pnlAdvanced.SuspendLayout()
        Me.SuspendLayout()
        '
        'lClose
        '
        Me.lClose.AutoSize = True
        Me.lClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lClose.ForeColor = System.Drawing.Color.White
        Me.lClose.Location = New System.Drawing.Point(549, 0)
        Me.lClose.Name = "lClose"
        Me.lClose.Size = New System.Drawing.Size(17, 17)
        Me.lClose.TabIndex = 7
        Me.lClose.Text = "X"
        Me.lClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlScripts
        '
        Me.pnlScripts.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlScripts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlScripts.Controls.Add(Me.GridEX1)
        Me.pnlScripts.Location = New System.Drawing.Point(12, 53)
        Me.pnlScripts.Name = "pnlScripts"
        Me.pnlScripts.Size = New System.Drawing.Size(542, 260)
        Me.pnlScripts.TabIndex = 0
        '
        'GridEX1
        '
        Me.GridEX1.AllowCardSizing = False
        Me.GridEX1.AllowColumnDrag = False
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.SlateGray
        Me.GridEX1.AlternatingRowFormatStyle.ForeColor = System.Drawing.Color.White
        Me.GridEX1.AutomaticSort = False
        Me.GridEX1.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX1.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.GridEX1.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.ContextMenuStrip = Me.cmGrid
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEX1.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.HideAlways
        Me.GridEX1.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.GridEX1.GridLineColor = System.Drawing.Color.White
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.HeaderFormatStyle.BackColor = System.Drawing.Color.SlateGray
        Me.GridEX1.HeaderFormatStyle.BackColorGradient = System.Drawing.Color.SlateGray
        Me.GridEX1.HeaderFormatStyle.ForeColor = System.Drawing.Color.White
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.RowFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX1.RowFormatStyle.ForeColor = System.Drawing.Color.White
        Me.GridEX1.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.GridEX1.SelectedFormatStyle.Alpha = 0
        Me.GridEX1.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.GridEX1.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Opaque
        Me.GridEX1.Size = New System.Drawing.Size(540, 258)
        Me.GridEX1.TabIndex = 0
        Me.GridEX1.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.ToolTip1.SetToolTip(Me.GridEX1, "Click the right-mousebutton for advanced actions.")
        Me.GridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'cmGrid
        '
        Me.cmGrid.BackColor = System.Drawing.SystemColors.Window
        Me.cmGrid.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmStartServer, Me.tmStartClient, Me.ToolStripSeparator1, Me.tmRoomSettings, Me.tmEditRoom, Me.tmDeleteRoom, Me.ToolStripSeparator4, Me.tmMoveUp, Me.tmMoveDown, Me.ToolStripSeparator2, Me.tmNewRoom})
        Me.cmGrid.Name = "ContextMenuStrip1"
        Me.cmGrid.Size = New System.Drawing.Size(174, 262)
        '
        'tmStartServer
        '
        Me.tmStartServer.Image = My.Resources.Resources.flash_on_24
        Me.tmStartServer.Name = "tmStartServer"
        Me.tmStartServer.Size = New System.Drawing.Size(173, 30)
        Me.tmStartServer.Text = "&Start server"
        '
        'tmStartClient
        '
        Me.tmStartClient.Image = My.Resources.Resources.client24
        Me.tmStartClient.Name = "tmStartClient"
        Me.tmStartClient.Size = New System.Drawing.Size(173, 30)
        Me.tmStartClient.Text = "Start &client"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'tmRoomSettings
        '
        Me.tmRoomSettings.Image = My.Resources.Resources.support_24
        Me.tmRoomSettings.Name = "tmRoomSettings"
        Me.tmRoomSettings.Size = New System.Drawing.Size(173, 30)
        Me.tmRoomSettings.Text = "Room settings"
        '
        'tmEditRoom
        '
        Me.tmEditRoom.Image = My.Resources.Resources.workflow_24
        Me.tmEditRoom.Name = "tmEditRoom"
        Me.tmEditRoom.Size = New System.Drawing.Size(173, 30)
        Me.tmEditRoom.Text = "&Room editor"
        '
        'tmDeleteRoom
        '
        Me.tmDeleteRoom.Image = My.Resources.Resources.folder_delete24
        Me.tmDeleteRoom.Name = "tmDeleteRoom"
        Me.tmDeleteRoom.Size = New System.Drawing.Size(173, 30)
        Me.tmDeleteRoom.Text = "Delete room"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(170, 6)
        '
        'tmMoveUp
        '
        Me.tmMoveUp.Image = My.Resources.Resources.collapse_24
        Me.tmMoveUp.Name = "tmMoveUp"
        Me.tmMoveUp.Size = New System.Drawing.Size(173, 30)
        Me.tmMoveUp.Text = "Move &up"
        '
        'tmMoveDown
        '
        Me.tmMoveDown.Image = My.Resources.Resources.expand_24
        Me.tmMoveDown.Name = "tmMoveDown"
        Me.tmMoveDown.Size = New System.Drawing.Size(173, 30)
        Me.tmMoveDown.Text = "Move &down"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(170, 6)
        '
        'tmNewRoom
        '
        Me.tmNewRoom.Image = My.Resources.Resources.folder_24
        Me.tmNewRoom.Name = "tmNewRoom"
        Me.tmNewRoom.Size = New System.Drawing.Size(173, 30)
        Me.tmNewRoom.Text = "Create &new room"
        '
        'pnlAdvanced
        '
        Me.pnlAdvanced.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlAdvanced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAdvanced.Controls.Add(Me.Button1)
        Me.pnlAdvanced.Controls.Add(Me.btnStats)
        Me.pnlAdvanced.Controls.Add(Me.btnStartAllServers)
        Me.pnlAdvanced.Controls.Add(Me.btnConfiguration)
        Me.pnlAdvanced.Location = New System.Drawing.Point(12, 360)
        Me.pnlAdvanced.Name = "pnlAdvanced"
        Me.pnlAdvanced.Size = New System.Drawing.Size(542, 74)
        Me.pnlAdvanced.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.idea_24
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(151, 4)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 29)
        Me.Button1.TabIndex = 3
        Me.Button1.Tag = "1"
        Me.Button1.Text = "Manual"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnStats
        '
        Me.btnStats.FlatAppearance.BorderSize = 0
        Me.btnStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStats.ForeColor = System.Drawing.Color.White
        Me.btnStats.Image = My.Resources.Resources.combo_chart_24
        Me.btnStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStats.Location = New System.Drawing.Point(3, 38)
        Me.btnStats.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStats.Name = "btnStats"
        Me.btnStats.Size = New System.Drawing.Size(144, 29)
        Me.btnStats.TabIndex = 1
        Me.btnStats.Tag = "1"
        Me.btnStats.Text = "Statistics"
        Me.btnStats.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStats.UseVisualStyleBackColor = True
        '
        'btnStartAllServers
        '
        Me.btnStartAllServers.FlatAppearance.BorderSize = 0
        Me.btnStartAllServers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartAllServers.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartAllServers.ForeColor = System.Drawing.Color.White
        Me.btnStartAllServers.Image = My.Resources.Resources.flash_on_48
        Me.btnStartAllServers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartAllServers.Location = New System.Drawing.Point(404, 9)
        Me.btnStartAllServers.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartAllServers.Name = "btnStartAllServers"
        Me.btnStartAllServers.Size = New System.Drawing.Size(125, 56)
        Me.btnStartAllServers.TabIndex = 2
        Me.btnStartAllServers.Tag = "1"
        Me.btnStartAllServers.Text = "Start all servers"
        Me.btnStartAllServers.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnStartAllServers, "Starts all rooms where the ""Autostart"" checkbox is enabled.")
        Me.btnStartAllServers.UseVisualStyleBackColor = True
        '
        'btnConfiguration
        '
        Me.btnConfiguration.FlatAppearance.BorderSize = 0
        Me.btnConfiguration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguration.ForeColor = System.Drawing.Color.White
        Me.btnConfiguration.Image = My.Resources.Resources.settings_24
        Me.btnConfiguration.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfiguration.Location = New System.Drawing.Point(3, 4)
        Me.btnConfiguration.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConfiguration.Name = "btnConfiguration"
        Me.btnConfiguration.Size = New System.Drawing.Size(144, 29)
        Me.btnConfiguration.TabIndex = 0
        Me.btnConfiguration.Tag = "1"
        Me.btnConfiguration.Text = "General settings"
        Me.btnConfiguration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfiguration.UseVisualStyleBackColor = True
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.AutoSize = True
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemaining.ForeColor = System.Drawing.Color.White
        Me.lblTimeRemaining.Location = New System.Drawing.Point(11, 9)
        Me.lblTimeRemaining.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(270, 29)
        Me.lblTimeRemaining.TabIndex = 10
        Me.lblTimeRemaining.Text = "Brisazo Software"
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(530, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(16, 17)
        Me.lblHelp.TabIndex = 15
        Me.lblHelp.Text = "?"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblHelp, "Open the user guide PDF.")
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.SlateGray
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(12, 437)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(542, 16)
        Me.lblVersion.TabIndex = 16
        Me.lblVersion.Text = "Version 1.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnStartClient
        '
        Me.btnStartClient.FlatAppearance.BorderSize = 0
        Me.btnStartClient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartClient.ForeColor = System.Drawing.Color.White
        Me.btnStartClient.Image = My.Resources.Resources.client24
        Me.btnStartClient.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartClient.Location = New System.Drawing.Point(141, 314)
        Me.btnStartClient.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartClient.Name = "btnStartClient"
        Me.btnStartClient.Size = New System.Drawing.Size(125, 35)
        Me.btnStartClient.TabIndex = 3
        Me.btnStartClient.Tag = "1"
        Me.btnStartClient.Text = "Start client"
        Me.btnStartClient.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartClient.UseVisualStyleBackColor = True
        '
        'btnEditRoom
        '
        Me.btnEditRoom.FlatAppearance.BorderSize = 0
        Me.btnEditRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditRoom.ForeColor = System.Drawing.Color.White
        Me.btnEditRoom.Image = My.Resources.Resources.workflow_24
        Me.btnEditRoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditRoom.Location = New System.Drawing.Point(427, 314)
        Me.btnEditRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEditRoom.Name = "btnEditRoom"
        Me.btnEditRoom.Size = New System.Drawing.Size(125, 35)
        Me.btnEditRoom.TabIndex = 4
        Me.btnEditRoom.Tag = "1"
        Me.btnEditRoom.Text = "Room editor"
        Me.btnEditRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEditRoom.UseVisualStyleBackColor = True
        '
        'btnNewRoom
        '
        Me.btnNewRoom.FlatAppearance.BorderSize = 0
        Me.btnNewRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewRoom.ForeColor = System.Drawing.Color.White
        Me.btnNewRoom.Image = My.Resources.Resources.folder_24
        Me.btnNewRoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewRoom.Location = New System.Drawing.Point(428, 19)
        Me.btnNewRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNewRoom.Name = "btnNewRoom"
        Me.btnNewRoom.Size = New System.Drawing.Size(125, 32)
        Me.btnNewRoom.TabIndex = 1
        Me.btnNewRoom.Tag = "1"
        Me.btnNewRoom.Text = "New room"
        Me.btnNewRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewRoom.UseVisualStyleBackColor = True
        '
        'btnStartServer
        '
        Me.btnStartServer.FlatAppearance.BorderSize = 0
        Me.btnStartServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartServer.ForeColor = System.Drawing.Color.White
        Me.btnStartServer.Image = My.Resources.Resources.flash_on_24
        Me.btnStartServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartServer.Location = New System.Drawing.Point(12, 314)
        Me.btnStartServer.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartServer.Name = "btnStartServer"
        Me.btnStartServer.Size = New System.Drawing.Size(125, 35)
        Me.btnStartServer.TabIndex = 2
        Me.btnStartServer.Tag = "1"
        Me.btnStartServer.Text = "Start server"
        Me.btnStartServer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartServer.UseVisualStyleBackColor = True
        '
        'btnRoomSettings
        '
        Me.btnRoomSettings.FlatAppearance.BorderSize = 0
        Me.btnRoomSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRoomSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRoomSettings.ForeColor = System.Drawing.Color.White
        Me.btnRoomSettings.Image = My.Resources.Resources.support_24
        Me.btnRoomSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRoomSettings.Location = New System.Drawing.Point(298, 314)
        Me.btnRoomSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRoomSettings.Name = "btnRoomSettings"
        Me.btnRoomSettings.Size = New System.Drawing.Size(125, 35)
        Me.btnRoomSettings.TabIndex = 19
        Me.btnRoomSettings.Tag = "1"
        Me.btnRoomSettings.Text = "Room settings"
        Me.btnRoomSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRoomSettings.UseVisualStyleBackColor = True
        '
        'formMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(566, 451)
        Me.Controls.Add(Me.btnRoomSettings)
        Me.Controls.Add(Me.btnStartClient)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnEditRoom)
        Me.Controls.Add(Me.btnNewRoom)
        Me.Controls.Add(Me.btnStartServer)
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.Controls.Add(Me.pnlAdvanced)
        Me.Controls.Add(Me.pnlScripts)
        Me.Controls.Add(Me.lClose)
        Me.Controls.Add(Me.lblHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brisazo server (v1.0)"
        Me.pnlScripts.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmGrid.ResumeLayout(False)
        Me.pnlAdvanced.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lClose As System.Windows.Forms.Label
    Friend WithEvents pnlScripts As System.Windows.Forms.Panel
    Friend WithEvents pnlAdvanced As System.Windows.Forms.Panel
    Friend WithEvents btnStartAllServers As System.Windows.Forms.Button
    Friend WithEvents btnConfiguration As System.Windows.Forms.Button
    Friend WithEvents lblTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnStartServer As System.Windows.Forms.Button
    Friend WithEvents btnNewRoom As System.Windows.Forms.Button
    Friend WithEvents btnEditRoom As System.Windows.Forms.Button
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents cmGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tmStartServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmEditRoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmRoomSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmMoveUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmDeleteRoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmNewRoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmMoveDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnStartClient As System.Windows.Forms.Button
    Friend WithEvents tmStartClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnStats As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnRoomSettings As System.Windows.Forms.Button

End Class
