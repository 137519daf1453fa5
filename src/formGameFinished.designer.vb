<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formGameFinished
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGameFinished))
        Me.pnlAdvanced = New System.Windows.Forms.Panel()
        Me.btnStartServer = New System.Windows.Forms.Button()
        Me.lblTimeRemaining = New System.Windows.Forms.Label()
        Me.pnlScripts = New System.Windows.Forms.Panel()
        Me.pnlAdvanced.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAdvanced
        '
        Me.pnlAdvanced.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlAdvanced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAdvanced.Controls.Add(Me.btnStartServer)
        Me.pnlAdvanced.Location = New System.Drawing.Point(12, 246)
        Me.pnlAdvanced.Name = "pnlAdvanced"
        Me.pnlAdvanced.Size = New System.Drawing.Size(303, 47)
        Me.pnlAdvanced.TabIndex = 9
        '
        'btnStartServer
        '
        Me.btnStartServer.FlatAppearance.BorderSize = 0
        Me.btnStartServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartServer.ForeColor = System.Drawing.Color.White
        Me.btnStartServer.Image = My.Resources.Resources.flash_on_24
        Me.btnStartServer.Location = New System.Drawing.Point(173, 5)
        Me.btnStartServer.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartServer.Name = "btnStartServer"
        Me.btnStartServer.Size = New System.Drawing.Size(125, 35)
        Me.btnStartServer.TabIndex = 5
        Me.btnStartServer.Tag = "1"
        Me.btnStartServer.Text = "Finish"
        Me.btnStartServer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartServer.UseVisualStyleBackColor = True
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.AutoSize = True
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeRemaining.ForeColor = System.Drawing.Color.White
        Me.lblTimeRemaining.Location = New System.Drawing.Point(11, 9)
        Me.lblTimeRemaining.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(156, 29)
        Me.lblTimeRemaining.TabIndex = 10
        Me.lblTimeRemaining.Text = "Finish game"
        '
        'pnlScripts
        '
        Me.pnlScripts.BackColor = System.Drawing.Color.LightSlateGray
        Me.pnlScripts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlScripts.Location = New System.Drawing.Point(12, 53)
        Me.pnlScripts.Name = "pnlScripts"
        Me.pnlScripts.Size = New System.Drawing.Size(303, 187)
        Me.pnlScripts.TabIndex = 8
        '
        'formGameFinished
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(326, 312)
        Me.Controls.Add(Me.pnlAdvanced)
        Me.Controls.Add(Me.pnlScripts)
        Me.Controls.Add(Me.lblTimeRemaining)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formGameFinished"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brisazo server (v1.0)"
        Me.pnlAdvanced.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlAdvanced As Panel
    Friend WithEvents lblTimeRemaining As Label
    Friend WithEvents btnStartServer As Button
    Friend WithEvents pnlScripts As Panel
End Class
