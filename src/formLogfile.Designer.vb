<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLogfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLogfile))
        Me.btnClearLog = New System.Windows.Forms.Button()
        Me.btnLogFileRefresh = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.tbEditor2 = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.refreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.cbAutoScroll = New System.Windows.Forms.CheckBox()
        CType(Me.tbEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClearLog
        '
        Me.btnClearLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearLog.Image = My.Resources.Resources.deletedocument_24
        Me.btnClearLog.Location = New System.Drawing.Point(11, 303)
        Me.btnClearLog.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClearLog.Name = "btnClearLog"
        Me.btnClearLog.Size = New System.Drawing.Size(90, 34)
        Me.btnClearLog.TabIndex = 2
        Me.btnClearLog.Tag = "1"
        Me.btnClearLog.Text = "&Clear log"
        Me.btnClearLog.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearLog.UseVisualStyleBackColor = True
        '
        'btnLogFileRefresh
        '
        Me.btnLogFileRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogFileRefresh.Image = My.Resources.Resources.synchronize_24
        Me.btnLogFileRefresh.Location = New System.Drawing.Point(456, 303)
        Me.btnLogFileRefresh.Margin = New System.Windows.Forms.Padding(2)
        Me.btnLogFileRefresh.Name = "btnLogFileRefresh"
        Me.btnLogFileRefresh.Size = New System.Drawing.Size(90, 34)
        Me.btnLogFileRefresh.TabIndex = 0
        Me.btnLogFileRefresh.Tag = "1"
        Me.btnLogFileRefresh.Text = "&Manual refresh"
        Me.btnLogFileRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLogFileRefresh.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Image = My.Resources.Resources.folder_24
        Me.btnBrowse.Location = New System.Drawing.Point(362, 303)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(90, 34)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Tag = "1"
        Me.btnBrowse.Text = "&Browse logfiles"
        Me.btnBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'tbEditor2
        '
        Me.tbEditor2.AllowMacroRecording = False
        Me.tbEditor2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbEditor2.AutoCompleteBracketsList = New Char(9) {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.tbEditor2.AutoIndent = False
        Me.tbEditor2.AutoIndentChars = False
        Me.tbEditor2.AutoIndentCharsPatterns = Global.Microsoft.VisualBasic.ChrW(10) & "^\s*[\w\.\(\)]+\s*(?<range>=)\s*(?<range>.+)" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.tbEditor2.AutoScrollMinSize = New System.Drawing.Size(2, 15)
        Me.tbEditor2.BackBrush = Nothing
        Me.tbEditor2.BackColor = System.Drawing.Color.Gainsboro
        Me.tbEditor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEditor2.CaretBlinking = False
        Me.tbEditor2.CharHeight = 15
        Me.tbEditor2.CharWidth = 7
        Me.tbEditor2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbEditor2.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.tbEditor2.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.tbEditor2.IsReplaceMode = False
        Me.tbEditor2.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.tbEditor2.Location = New System.Drawing.Point(0, 0)
        Me.tbEditor2.Name = "tbEditor2"
        Me.tbEditor2.Paddings = New System.Windows.Forms.Padding(0)
        Me.tbEditor2.ReadOnly = True
        Me.tbEditor2.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.tbEditor2.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbEditor2.ServiceColors = CType(resources.GetObject("tbEditor2.ServiceColors"), FastColoredTextBoxNS.ServiceColors)
        Me.tbEditor2.ShowLineNumbers = False
        Me.tbEditor2.Size = New System.Drawing.Size(554, 296)
        Me.tbEditor2.TabIndex = 3
        Me.tbEditor2.Zoom = 100
        '
        'refreshTimer
        '
        Me.refreshTimer.Interval = 1000
        '
        'cbAutoScroll
        '
        Me.cbAutoScroll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbAutoScroll.AutoSize = True
        Me.cbAutoScroll.Location = New System.Drawing.Point(106, 313)
        Me.cbAutoScroll.Name = "cbAutoScroll"
        Me.cbAutoScroll.Size = New System.Drawing.Size(128, 17)
        Me.cbAutoScroll.TabIndex = 4
        Me.cbAutoScroll.Text = "Pause logging refresh"
        Me.cbAutoScroll.UseVisualStyleBackColor = True
        '
        'formLogfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 344)
        Me.Controls.Add(Me.cbAutoScroll)
        Me.Controls.Add(Me.tbEditor2)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnClearLog)
        Me.Controls.Add(Me.btnLogFileRefresh)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "formLogfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Logfile"
        Me.TopMost = True
        CType(Me.tbEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLogFileRefresh As Button
    Friend WithEvents btnClearLog As Button
    Friend WithEvents btnBrowse As Button
    Friend WithEvents tbEditor2 As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents refreshTimer As Timer
    Friend WithEvents cbAutoScroll As CheckBox
End Class
