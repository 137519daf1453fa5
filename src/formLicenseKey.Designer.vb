<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formLicenseKey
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
        Me.lblLicenseKey = New System.Windows.Forms.Label()
        Me.tbLicenseKey = New System.Windows.Forms.TextBox()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLicenseKey
        '
        Me.lblLicenseKey.AutoSize = True
        Me.lblLicenseKey.Location = New System.Drawing.Point(12, 12)
        Me.lblLicenseKey.Name = "lblLicenseKey"
        Me.lblLicenseKey.TabIndex = 0
        Me.lblLicenseKey.Text = "License key:"
        '
        'tbLicenseKey
        '
        Me.tbLicenseKey.Location = New System.Drawing.Point(12, 32)
        Me.tbLicenseKey.Name = "tbLicenseKey"
        Me.tbLicenseKey.Size = New System.Drawing.Size(360, 20)
        Me.tbLicenseKey.TabIndex = 1
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(216, 64)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(75, 23)
        Me.btnActivate.TabIndex = 2
        Me.btnActivate.Text = "Activate"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 64)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'formLicenseKey
        '
        Me.AcceptButton = Me.btnActivate
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 100)
        Me.Controls.Add(Me.lblLicenseKey)
        Me.Controls.Add(Me.tbLicenseKey)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "formLicenseKey"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Activate license"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLicenseKey As Label
    Friend WithEvents tbLicenseKey As TextBox
    Friend WithEvents btnActivate As Button
    Friend WithEvents btnCancel As Button
End Class
