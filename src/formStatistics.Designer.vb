<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formStatistics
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
        Dim geStatistics_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formStatistics))
        Dim geSessions_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim geScripts_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.geStatistics = New Janus.Windows.GridEX.GridEX()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TAB1 = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.geSessions = New Janus.Windows.GridEX.GridEX()
        Me.btnStatsExportToExcel = New System.Windows.Forms.Button()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.btnExportScriptDetails = New System.Windows.Forms.Button()
        Me.geScripts = New Janus.Windows.GridEX.GridEX()
        Me.btnClearStatistics = New System.Windows.Forms.Button()
        Me.btnStatsTrends = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        CType(Me.geStatistics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB1.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.geSessions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.geScripts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'geStatistics
        '
        Me.geStatistics.AllowCardSizing = False
        Me.geStatistics.AllowColumnDrag = False
        Me.geStatistics.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.geStatistics.AlternatingColors = True
        Me.geStatistics.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geStatistics.AutomaticSort = False
        Me.geStatistics.BackColor = System.Drawing.SystemColors.Control
        Me.geStatistics.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.geStatistics.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.geStatistics.ColumnAutoResize = True
        geStatistics_DesignTimeLayout.LayoutString = resources.GetString("geStatistics_DesignTimeLayout.LayoutString")
        Me.geStatistics.DesignTimeLayout = geStatistics_DesignTimeLayout
        Me.geStatistics.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.RowFocus
        Me.geStatistics.FocusStyle = Janus.Windows.GridEX.FocusStyle.YellowHighlight
        Me.geStatistics.GridLineColor = System.Drawing.Color.White
        Me.geStatistics.GroupByBoxVisible = False
        Me.geStatistics.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.geStatistics.Location = New System.Drawing.Point(7, 5)
        Me.geStatistics.Name = "geStatistics"
        Me.geStatistics.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geStatistics.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.geStatistics.SelectedFormatStyle.Alpha = 0
        Me.geStatistics.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.geStatistics.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Transparent
        Me.geStatistics.Size = New System.Drawing.Size(431, 286)
        Me.geStatistics.TabIndex = 0
        Me.geStatistics.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.geStatistics.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "combo_chart-24.png")
        Me.ImageList1.Images.SetKeyName(1, "clock-24.png")
        Me.ImageList1.Images.SetKeyName(2, "display-24.png")
        '
        'TAB1
        '
        Me.TAB1.ImageList = Me.ImageList1
        Me.TAB1.ImageSize = New System.Drawing.Size(24, 24)
        Me.TAB1.Location = New System.Drawing.Point(12, 12)
        Me.TAB1.Name = "TAB1"
        Me.TAB1.Size = New System.Drawing.Size(449, 334)
        Me.TAB1.TabIndex = 0
        Me.TAB1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage3, Me.UiTabPage1, Me.UiTabPage2})
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.geStatistics)
        Me.UiTabPage3.ImageIndex = 0
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(445, 300)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Statistics"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.geSessions)
        Me.UiTabPage1.Controls.Add(Me.btnStatsExportToExcel)
        Me.UiTabPage1.ImageIndex = 1
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(445, 300)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Sessions"
        '
        'geSessions
        '
        Me.geSessions.AllowCardSizing = False
        Me.geSessions.AllowColumnDrag = False
        Me.geSessions.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.geSessions.AlternatingColors = True
        Me.geSessions.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geSessions.BackColor = System.Drawing.SystemColors.Control
        Me.geSessions.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.geSessions.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        geSessions_DesignTimeLayout.LayoutString = resources.GetString("geSessions_DesignTimeLayout.LayoutString")
        Me.geSessions.DesignTimeLayout = geSessions_DesignTimeLayout
        Me.geSessions.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.RowFocus
        Me.geSessions.FocusStyle = Janus.Windows.GridEX.FocusStyle.YellowHighlight
        Me.geSessions.GridLineColor = System.Drawing.Color.White
        Me.geSessions.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.geSessions.Location = New System.Drawing.Point(7, 5)
        Me.geSessions.Name = "geSessions"
        Me.geSessions.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geSessions.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.geSessions.SelectedFormatStyle.Alpha = 0
        Me.geSessions.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.geSessions.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Transparent
        Me.geSessions.Size = New System.Drawing.Size(431, 252)
        Me.geSessions.TabIndex = 0
        Me.geSessions.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.geSessions.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'btnStatsExportToExcel
        '
        Me.btnStatsExportToExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatsExportToExcel.Image = My.Resources.Resources.data_sheet_24
        Me.btnStatsExportToExcel.Location = New System.Drawing.Point(349, 262)
        Me.btnStatsExportToExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStatsExportToExcel.Name = "btnStatsExportToExcel"
        Me.btnStatsExportToExcel.Size = New System.Drawing.Size(90, 34)
        Me.btnStatsExportToExcel.TabIndex = 1
        Me.btnStatsExportToExcel.Text = "Export to &CSV"
        Me.btnStatsExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStatsExportToExcel.UseVisualStyleBackColor = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.btnExportScriptDetails)
        Me.UiTabPage2.Controls.Add(Me.geScripts)
        Me.UiTabPage2.ImageIndex = 2
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 31)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(445, 300)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Action counters"
        '
        'btnExportScriptDetails
        '
        Me.btnExportScriptDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportScriptDetails.Image = My.Resources.Resources.data_sheet_24
        Me.btnExportScriptDetails.Location = New System.Drawing.Point(349, 262)
        Me.btnExportScriptDetails.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExportScriptDetails.Name = "btnExportScriptDetails"
        Me.btnExportScriptDetails.Size = New System.Drawing.Size(90, 34)
        Me.btnExportScriptDetails.TabIndex = 1
        Me.btnExportScriptDetails.Text = "Export to &CSV"
        Me.btnExportScriptDetails.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportScriptDetails.UseVisualStyleBackColor = True
        '
        'geScripts
        '
        Me.geScripts.AllowCardSizing = False
        Me.geScripts.AllowColumnDrag = False
        Me.geScripts.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.geScripts.AlternatingColors = True
        Me.geScripts.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geScripts.BackColor = System.Drawing.SystemColors.Control
        Me.geScripts.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.geScripts.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.geScripts.ColumnAutoResize = True
        geScripts_DesignTimeLayout.LayoutString = resources.GetString("geScripts_DesignTimeLayout.LayoutString")
        Me.geScripts.DesignTimeLayout = geScripts_DesignTimeLayout
        Me.geScripts.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.RowFocus
        Me.geScripts.FocusStyle = Janus.Windows.GridEX.FocusStyle.YellowHighlight
        Me.geScripts.GridLineColor = System.Drawing.Color.White
        Me.geScripts.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.geScripts.Location = New System.Drawing.Point(7, 5)
        Me.geScripts.Name = "geScripts"
        Me.geScripts.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geScripts.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.geScripts.SelectedFormatStyle.Alpha = 0
        Me.geScripts.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.geScripts.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Transparent
        Me.geScripts.Size = New System.Drawing.Size(431, 252)
        Me.geScripts.TabIndex = 0
        Me.geScripts.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.geScripts.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'btnClearStatistics
        '
        Me.btnClearStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearStatistics.Image = My.Resources.Resources.high_priority_24
        Me.btnClearStatistics.Location = New System.Drawing.Point(13, 351)
        Me.btnClearStatistics.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearStatistics.Name = "btnClearStatistics"
        Me.btnClearStatistics.Size = New System.Drawing.Size(90, 34)
        Me.btnClearStatistics.TabIndex = 4
        Me.btnClearStatistics.Text = "Clear statistics"
        Me.btnClearStatistics.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearStatistics.UseVisualStyleBackColor = True
        '
        'btnStatsTrends
        '
        Me.btnStatsTrends.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatsTrends.Image = My.Resources.Resources.combo_chart_24
        Me.btnStatsTrends.Location = New System.Drawing.Point(107, 351)
        Me.btnStatsTrends.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStatsTrends.Name = "btnStatsTrends"
        Me.btnStatsTrends.Size = New System.Drawing.Size(90, 34)
        Me.btnStatsTrends.TabIndex = 3
        Me.btnStatsTrends.Text = "Discover &trends"
        Me.btnStatsTrends.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStatsTrends.UseVisualStyleBackColor = True
        Me.btnStatsTrends.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(277, 351)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Tag = "0"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Image = My.Resources.Resources.checkmark_24
        Me.btnSave.Location = New System.Drawing.Point(371, 351)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Close"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'formStatistics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 396)
        Me.Controls.Add(Me.btnClearStatistics)
        Me.Controls.Add(Me.btnStatsTrends)
        Me.Controls.Add(Me.TAB1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formStatistics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Statistics"
        CType(Me.geStatistics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB1.ResumeLayout(False)
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.geSessions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.geScripts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnStatsExportToExcel As System.Windows.Forms.Button
    Friend WithEvents btnStatsTrends As System.Windows.Forms.Button
    Friend WithEvents geStatistics As Janus.Windows.GridEX.GridEX
    Friend WithEvents TAB1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents btnClearStatistics As System.Windows.Forms.Button
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents geSessions As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnExportScriptDetails As System.Windows.Forms.Button
    Friend WithEvents geScripts As Janus.Windows.GridEX.GridEX
End Class
