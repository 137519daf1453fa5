<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formChooseScriptType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formChooseScriptType))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnAction = New System.Windows.Forms.Button()
        Me.btnEvent = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 11)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Choose a script type:"
        '
        'btnManual
        '
        Me.btnManual.Image = My.Resources.Resources.idea_24
        Me.btnManual.Location = New System.Drawing.Point(199, 32)
        Me.btnManual.Margin = New System.Windows.Forms.Padding(2)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(90, 34)
        Me.btnManual.TabIndex = 2
        Me.btnManual.Tag = "1"
        Me.btnManual.Text = "&Manual (clue)"
        Me.btnManual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnAction
        '
        Me.btnAction.Image = My.Resources.Resources.engineering_24
        Me.btnAction.Location = New System.Drawing.Point(11, 32)
        Me.btnAction.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAction.Name = "btnAction"
        Me.btnAction.Size = New System.Drawing.Size(90, 34)
        Me.btnAction.TabIndex = 0
        Me.btnAction.Tag = "1"
        Me.btnAction.Text = "&Action"
        Me.btnAction.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAction.UseVisualStyleBackColor = True
        '
        'btnEvent
        '
        Me.btnEvent.Image = My.Resources.Resources.clock_24
        Me.btnEvent.Location = New System.Drawing.Point(105, 32)
        Me.btnEvent.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEvent.Name = "btnEvent"
        Me.btnEvent.Size = New System.Drawing.Size(90, 34)
        Me.btnEvent.TabIndex = 1
        Me.btnEvent.Tag = "1"
        Me.btnEvent.Text = "&Timed event"
        Me.btnEvent.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEvent.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(199, 81)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Tag = "1"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'formChooseScriptType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 126)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnAction)
        Me.Controls.Add(Me.btnEvent)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formChooseScriptType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add script"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents btnAction As System.Windows.Forms.Button
    Friend WithEvents btnEvent As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
