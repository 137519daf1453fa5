<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formLanguageEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvTranslations = New System.Windows.Forms.DataGridView()
        Me.Original = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Translation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        CType(Me.dgvTranslations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTranslations
        '
        Me.dgvTranslations.AllowUserToAddRows = False
        Me.dgvTranslations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTranslations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Original, Me.Translation})
        Me.dgvTranslations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTranslations.Name = "dgvTranslations"
        Me.dgvTranslations.TabIndex = 0
        '
        'Original
        '
        Me.Original.HeaderText = "Original"
        Me.Original.Name = "Original"
        Me.Original.ReadOnly = True
        '
        'Translation
        '
        Me.Translation.HeaderText = "Translation"
        Me.Translation.Name = "Translation"
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        '
        'formLanguageEditor
        '
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.dgvTranslations)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "formLanguageEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgvTranslations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvTranslations As DataGridView
    Friend WithEvents Original As DataGridViewTextBoxColumn
    Friend WithEvents Translation As DataGridViewTextBoxColumn
    Friend WithEvents btnSave As Button
End Class
