<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formFirstRun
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formFirstRun))
        Me.lClose = New System.Windows.Forms.Label()
        Me.cmGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tmStartServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmStartClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmEditRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmRoomSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmDeleteRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmMoveUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmMoveDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmNewRoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlAdvanced = New System.Windows.Forms.Panel()
        Me.btnStats = New System.Windows.Forms.Button()
        Me.btnAdvancedMode = New System.Windows.Forms.Button()
        Me.btnConfiguration = New System.Windows.Forms.Button()
        Me.lblTimeRemaining = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnEditRoom = New System.Windows.Forms.Button()
        Me.btnStartClient = New System.Windows.Forms.Button()
        Me.btnStartServer = New System.Windows.Forms.Button()
        Me.pnlScripts = New System.Windows.Forms.Panel()
        Me.cmGrid.SuspendLayout()
        Me.pnlAdvanced.SuspendLayout()
        Me.pnlScripts.SuspendLayout()
        Me.SuspendLayout()
        '
        'lClose
        '
        Me.lClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lClose.AutoSize = True
        Me.lClose.ForeColor = System.Drawing.Color.White
        Me.lClose.Location = New System.Drawing.Point(342, 0)
        Me.lClose.Name = "lClose"
        Me.lClose.Size = New System.Drawing.Size(12, 13)
        Me.lClose.TabIndex = 7
        Me.lClose.Text = "x"
        '
        'cmGrid
        '
        Me.cmGrid.BackColor = System.Drawing.SystemColors.Window
        Me.cmGrid.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmStartServer, Me.tmStartClient, Me.ToolStripSeparator1, Me.tmEditRoom, Me.tmRoomSettings, Me.tmDeleteRoom, Me.ToolStripSeparator4, Me.tmMoveUp, Me.tmMoveDown, Me.ToolStripSeparator2, Me.tmNewRoom})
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
        Me.tmStartClient.Image = My.Resources.Resources.lock_landscape_24
        Me.tmStartClient.Name = "tmStartClient"
        Me.tmStartClient.Size = New System.Drawing.Size(173, 30)
        Me.tmStartClient.Text = "Start &client"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'tmEditRoom
        '
        Me.tmEditRoom.Image = My.Resources.Resources.workflow_24
        Me.tmEditRoom.Name = "tmEditRoom"
        Me.tmEditRoom.Size = New System.Drawing.Size(173, 30)
        Me.tmEditRoom.Text = "&Edit room"
        '
        'tmRoomSettings
        '
        Me.tmRoomSettings.Image = My.Resources.Resources.engineering_24
        Me.tmRoomSettings.Name = "tmRoomSettings"
        Me.tmRoomSettings.Size = New System.Drawing.Size(173, 30)
        Me.tmRoomSettings.Text = "Room settings"
        '
        'tmDeleteRoom
        '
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
        Me.pnlAdvanced.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAdvanced.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlAdvanced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAdvanced.Controls.Add(Me.btnStats)
        Me.pnlAdvanced.Controls.Add(Me.btnAdvancedMode)
        Me.pnlAdvanced.Controls.Add(Me.btnConfiguration)
        Me.pnlAdvanced.Location = New System.Drawing.Point(12, 246)
        Me.pnlAdvanced.Name = "pnlAdvanced"
        Me.pnlAdvanced.Size = New System.Drawing.Size(331, 47)
        Me.pnlAdvanced.TabIndex = 1
        '
        'btnStats
        '
        Me.btnStats.FlatAppearance.BorderSize = 0
        Me.btnStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStats.ForeColor = System.Drawing.Color.White
        Me.btnStats.Image = My.Resources.Resources.idea_24
        Me.btnStats.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStats.Location = New System.Drawing.Point(112, 5)
        Me.btnStats.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStats.Name = "btnStats"
        Me.btnStats.Size = New System.Drawing.Size(105, 35)
        Me.btnStats.TabIndex = 1
        Me.btnStats.Tag = "1"
        Me.btnStats.Text = "Manual"
        Me.btnStats.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStats.UseVisualStyleBackColor = True
        '
        'btnAdvancedMode
        '
        Me.btnAdvancedMode.FlatAppearance.BorderSize = 0
        Me.btnAdvancedMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdvancedMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvancedMode.ForeColor = System.Drawing.Color.White
        Me.btnAdvancedMode.Image = My.Resources.Resources.view_details_24
        Me.btnAdvancedMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdvancedMode.Location = New System.Drawing.Point(221, 5)
        Me.btnAdvancedMode.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAdvancedMode.Name = "btnAdvancedMode"
        Me.btnAdvancedMode.Size = New System.Drawing.Size(105, 35)
        Me.btnAdvancedMode.TabIndex = 2
        Me.btnAdvancedMode.Tag = "1"
        Me.btnAdvancedMode.Text = "Advanced"
        Me.btnAdvancedMode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdvancedMode.UseVisualStyleBackColor = True
        '
        'btnConfiguration
        '
        Me.btnConfiguration.FlatAppearance.BorderSize = 0
        Me.btnConfiguration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguration.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfiguration.ForeColor = System.Drawing.Color.White
        Me.btnConfiguration.Image = My.Resources.Resources.settings_24
        Me.btnConfiguration.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfiguration.Location = New System.Drawing.Point(3, 5)
        Me.btnConfiguration.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConfiguration.Name = "btnConfiguration"
        Me.btnConfiguration.Size = New System.Drawing.Size(105, 35)
        Me.btnConfiguration.TabIndex = 0
        Me.btnConfiguration.Tag = "1"
        Me.btnConfiguration.Text = "Settings"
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
        Me.lblHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Cursor = System.Windows.Forms.Cursors.Help
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(328, 1)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(13, 13)
        Me.lblHelp.TabIndex = 15
        Me.lblHelp.Text = "?"
        Me.ToolTip1.SetToolTip(Me.lblHelp, "Open the user guide PDF.")
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.SlateGray
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(9, 296)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(331, 16)
        Me.lblVersion.TabIndex = 16
        Me.lblVersion.Text = "Version 1.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnEditRoom
        '
        Me.btnEditRoom.FlatAppearance.BorderSize = 0
        Me.btnEditRoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditRoom.ForeColor = System.Drawing.Color.White
        Me.btnEditRoom.Image = My.Resources.Resources.workflow_48
        Me.btnEditRoom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditRoom.Location = New System.Drawing.Point(88, 124)
        Me.btnEditRoom.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEditRoom.Name = "btnEditRoom"
        Me.btnEditRoom.Size = New System.Drawing.Size(157, 56)
        Me.btnEditRoom.TabIndex = 2
        Me.btnEditRoom.Tag = "1"
        Me.btnEditRoom.Text = "Edit room"
        Me.btnEditRoom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEditRoom.UseVisualStyleBackColor = True
        '
        'btnStartClient
        '
        Me.btnStartClient.FlatAppearance.BorderSize = 0
        Me.btnStartClient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartClient.ForeColor = System.Drawing.Color.White
        Me.btnStartClient.Image = My.Resources.Resources.client48
        Me.btnStartClient.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartClient.Location = New System.Drawing.Point(88, 64)
        Me.btnStartClient.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartClient.Name = "btnStartClient"
        Me.btnStartClient.Size = New System.Drawing.Size(157, 56)
        Me.btnStartClient.TabIndex = 1
        Me.btnStartClient.Tag = "1"
        Me.btnStartClient.Text = "Start client"
        Me.btnStartClient.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartClient.UseVisualStyleBackColor = True
        '
        'btnStartServer
        '
        Me.btnStartServer.FlatAppearance.BorderSize = 0
        Me.btnStartServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartServer.ForeColor = System.Drawing.Color.White
        Me.btnStartServer.Image = My.Resources.Resources.flash_on_48
        Me.btnStartServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartServer.Location = New System.Drawing.Point(88, 4)
        Me.btnStartServer.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartServer.Name = "btnStartServer"
        Me.btnStartServer.Size = New System.Drawing.Size(157, 56)
        Me.btnStartServer.TabIndex = 0
        Me.btnStartServer.Tag = "1"
        Me.btnStartServer.Text = "Start server"
        Me.btnStartServer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartServer.UseVisualStyleBackColor = True
        '
        'pnlScripts
        '
        Me.pnlScripts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScripts.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlScripts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlScripts.Controls.Add(Me.btnStartServer)
        Me.pnlScripts.Controls.Add(Me.btnStartClient)
        Me.pnlScripts.Controls.Add(Me.btnEditRoom)
        Me.pnlScripts.Location = New System.Drawing.Point(12, 53)
        Me.pnlScripts.Name = "pnlScripts"
        Me.pnlScripts.Size = New System.Drawing.Size(331, 187)
        Me.pnlScripts.TabIndex = 0
        '
        'formFirstRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(354, 312)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.pnlAdvanced)
        Me.Controls.Add(Me.pnlScripts)
        Me.Controls.Add(Me.lClose)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formFirstRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brisazo server (v1.0)"
        Me.cmGrid.ResumeLayout(False)
        Me.pnlAdvanced.ResumeLayout(False)
        Me.pnlScripts.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lClose As Label
    Friend WithEvents pnlAdvanced As Panel
    Friend WithEvents btnConfiguration As Button
    Friend WithEvents lblTimeRemaining As Label
    Friend WithEvents lblHelp As Label
    Friend WithEvents cmGrid As ContextMenuStrip
    Friend WithEvents tmStartServer As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tmEditRoom As ToolStripMenuItem
    Friend WithEvents tmRoomSettings As ToolStripMenuItem
    Friend WithEvents tmMoveUp As ToolStripMenuItem
    Friend WithEvents tmDeleteRoom As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tmNewRoom As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tmMoveDown As ToolStripMenuItem
    Friend WithEvents lblVersion As Label
    Friend WithEvents tmStartClient As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnAdvancedMode As Button
    Friend WithEvents btnStats As Button
    Friend WithEvents btnEditRoom As Button
    Friend WithEvents btnStartClient As Button
    Friend WithEvents btnStartServer As Button
    Friend WithEvents pnlScripts As Panel
End Class
