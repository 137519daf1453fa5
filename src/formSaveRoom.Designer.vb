<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSaveRoom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSaveRoom))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnScriptFilesOnly = New System.Windows.Forms.Button()
        Me.btnComplete = New System.Windows.Forms.Button()
        Me.btnExcludeMovies = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 11)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(193, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Choose how to export the room ZIP file:"
        '
        'btnScriptFilesOnly
        '
        Me.btnScriptFilesOnly.Image = My.Resources.Resources.engineering_24
        Me.btnScriptFilesOnly.Location = New System.Drawing.Point(220, 32)
        Me.btnScriptFilesOnly.Margin = New System.Windows.Forms.Padding(2)
        Me.btnScriptFilesOnly.Name = "btnScriptFilesOnly"
        Me.btnScriptFilesOnly.Size = New System.Drawing.Size(99, 34)
        Me.btnScriptFilesOnly.TabIndex = 0
        Me.btnScriptFilesOnly.Tag = "1"
        Me.btnScriptFilesOnly.Text = "&Scripts && settings only"
        Me.btnScriptFilesOnly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScriptFilesOnly.UseVisualStyleBackColor = True
        '
        'btnComplete
        '
        Me.btnComplete.Image = My.Resources.Resources.export_24
        Me.btnComplete.Location = New System.Drawing.Point(11, 32)
        Me.btnComplete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(102, 34)
        Me.btnComplete.TabIndex = 2
        Me.btnComplete.Tag = "1"
        Me.btnComplete.Text = "&Full (all files)"
        Me.btnComplete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnComplete.UseVisualStyleBackColor = True
        '
        'btnExcludeMovies
        '
        Me.btnExcludeMovies.Image = My.Resources.Resources.film_reel_24
        Me.btnExcludeMovies.Location = New System.Drawing.Point(117, 32)
        Me.btnExcludeMovies.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExcludeMovies.Name = "btnExcludeMovies"
        Me.btnExcludeMovies.Size = New System.Drawing.Size(99, 34)
        Me.btnExcludeMovies.TabIndex = 1
        Me.btnExcludeMovies.Tag = "1"
        Me.btnExcludeMovies.Text = "&Exclude movie files"
        Me.btnExcludeMovies.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcludeMovies.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Image = My.Resources.Resources.cancel_24
        Me.btnCancel.Location = New System.Drawing.Point(220, 78)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(99, 34)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Tag = "1"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'formSaveRoom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 123)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnScriptFilesOnly)
        Me.Controls.Add(Me.btnComplete)
        Me.Controls.Add(Me.btnExcludeMovies)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formSaveRoom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export room"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnScriptFilesOnly As System.Windows.Forms.Button
    Friend WithEvents btnComplete As System.Windows.Forms.Button
    Friend WithEvents btnExcludeMovies As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
