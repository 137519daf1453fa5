<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSetVariables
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSetVariables))
        Me.geVariables = New Janus.Windows.GridEX.GridEX()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAddVariable = New System.Windows.Forms.Button()
        Me.btnDeleteVariable = New System.Windows.Forms.Button()
        CType(Me.geVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'geVariables
        '
        Me.geVariables.AllowCardSizing = False
        Me.geVariables.AllowColumnDrag = False
        Me.geVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.geVariables.AlternatingColors = True
        Me.geVariables.AlternatingRowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geVariables.AutomaticSort = False
        Me.geVariables.BackColor = System.Drawing.SystemColors.Control
        Me.geVariables.BorderStyle = Janus.Windows.GridEX.BorderStyle.FlatBorder
        Me.geVariables.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.geVariables.ColumnAutoResize = True
        GridEXLayout1.LayoutString = resources.GetString("geVariables_DesignTimeLayout.LayoutString")
        Me.geVariables.DesignTimeLayout = GridEXLayout1
        Me.geVariables.FocusCellDisplayMode = Janus.Windows.GridEX.FocusCellDisplayMode.AllowFromMouse
        Me.geVariables.FocusStyle = Janus.Windows.GridEX.FocusStyle.LightBorderNoFocusCell
        Me.geVariables.GridLineColor = System.Drawing.Color.White
        Me.geVariables.GroupByBoxVisible = False
        Me.geVariables.HeaderFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.geVariables.Location = New System.Drawing.Point(13, 12)
        Me.geVariables.Name = "geVariables"
        Me.geVariables.RowFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.geVariables.RowHeaderFormatStyle.BackColor = System.Drawing.Color.LightSlateGray
        Me.geVariables.SelectedFormatStyle.Alpha = 0
        Me.geVariables.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.geVariables.SelectedFormatStyle.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.Use8BitAlpha
        Me.geVariables.Size = New System.Drawing.Size(226, 286)
        Me.geVariables.TabIndex = 0
        Me.geVariables.ThemedAreas = Janus.Windows.GridEX.ThemedArea.None
        Me.geVariables.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "combo_chart-24.png")
        Me.ImageList1.Images.SetKeyName(1, "clock-24.png")
        Me.ImageList1.Images.SetKeyName(2, "display-24.png")
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(87, 303)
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
        Me.btnSave.Location = New System.Drawing.Point(181, 303)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 34)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = "0"
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnAddVariable
        '
        Me.btnAddVariable.Enabled = False
        Me.btnAddVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddVariable.ForeColor = System.Drawing.Color.Red
        Me.btnAddVariable.Image = CType(resources.GetObject("btnAddVariable.Image"), System.Drawing.Image)
        Me.btnAddVariable.Location = New System.Drawing.Point(244, 253)
        Me.btnAddVariable.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddVariable.Name = "btnAddVariable"
        Me.btnAddVariable.Size = New System.Drawing.Size(27, 23)
        Me.btnAddVariable.TabIndex = 17
        Me.btnAddVariable.UseVisualStyleBackColor = True
        '
        'btnDeleteVariable
        '
        Me.btnDeleteVariable.Enabled = False
        Me.btnDeleteVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteVariable.ForeColor = System.Drawing.Color.Red
        Me.btnDeleteVariable.Image = CType(resources.GetObject("btnDeleteVariable.Image"), System.Drawing.Image)
        Me.btnDeleteVariable.Location = New System.Drawing.Point(244, 275)
        Me.btnDeleteVariable.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteVariable.Name = "btnDeleteVariable"
        Me.btnDeleteVariable.Size = New System.Drawing.Size(27, 23)
        Me.btnDeleteVariable.TabIndex = 16
        Me.btnDeleteVariable.UseVisualStyleBackColor = True
        '
        'formSetVariables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(279, 345)
        Me.Controls.Add(Me.btnAddVariable)
        Me.Controls.Add(Me.btnDeleteVariable)
        Me.Controls.Add(Me.geVariables)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formSetVariables"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set variables"
        CType(Me.geVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents geVariables As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnAddVariable As System.Windows.Forms.Button
    Friend WithEvents btnDeleteVariable As System.Windows.Forms.Button
End Class
