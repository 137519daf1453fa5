<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formServer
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
        Me.components = New System.ComponentModel.Container()
        Me.secondTimer = New System.Windows.Forms.Timer(Me.components)
        Me.receiveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.demoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnIntro = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.btnPlusMinute = New System.Windows.Forms.Button()
        Me.btnMinusMinute = New System.Windows.Forms.Button()
        Me.btnWin = New System.Windows.Forms.Button()
        Me.btnLose = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.pnlClues = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlMessage = New System.Windows.Forms.Panel()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.lblTimer = New System.Windows.Forms.Label()
        Me.lblClients = New System.Windows.Forms.Label()
        Me.lblAlertServerOnly = New System.Windows.Forms.Label()
        Me.pnlButtons.SuspendLayout()
        Me.pnlMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'secondTimer
        '
        Me.secondTimer.Interval = 1000
        '
        'receiveTimer
        '
        Me.receiveTimer.Interval = 100
        '
        'demoTimer
        '
        Me.demoTimer.Interval = 60000
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnReset)
        Me.pnlButtons.Controls.Add(Me.btnIntro)
        Me.pnlButtons.Controls.Add(Me.btnStart)
        Me.pnlButtons.Controls.Add(Me.btnPause)
        Me.pnlButtons.Controls.Add(Me.btnPlusMinute)
        Me.pnlButtons.Controls.Add(Me.btnMinusMinute)
        Me.pnlButtons.Controls.Add(Me.btnWin)
        Me.pnlButtons.Controls.Add(Me.btnLose)
        Me.pnlButtons.Controls.Add(Me.btnLog)
        Me.pnlButtons.Controls.Add(Me.lblClients)
        Me.pnlButtons.AutoSize = True
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnReset
        '
        Me.btnReset.AutoSize = True
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Text = "Reset"
        '
        'btnIntro
        '
        Me.btnIntro.AutoSize = True
        Me.btnIntro.Name = "btnIntro"
        Me.btnIntro.Text = "Intro"
        '
        'btnStart
        '
        Me.btnStart.AutoSize = True
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Text = "Start"
        '
        'btnPause
        '
        Me.btnPause.AutoSize = True
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Text = "Pause"
        '
        'btnPlusMinute
        '
        Me.btnPlusMinute.AutoSize = True
        Me.btnPlusMinute.Name = "btnPlusMinute"
        Me.btnPlusMinute.Text = "+1 min"
        '
        'btnMinusMinute
        '
        Me.btnMinusMinute.AutoSize = True
        Me.btnMinusMinute.Name = "btnMinusMinute"
        Me.btnMinusMinute.Text = "-1 min"
        '
        'btnWin
        '
        Me.btnWin.AutoSize = True
        Me.btnWin.Name = "btnWin"
        Me.btnWin.Text = "Win"
        '
        'btnLose
        '
        Me.btnLose.AutoSize = True
        Me.btnLose.Name = "btnLose"
        Me.btnLose.Text = "Lose"
        '
        'btnLog
        '
        Me.btnLog.AutoSize = True
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Text = "Log"
        '
        'pnlClues
        '
        Me.pnlClues.AutoScroll = True
        Me.pnlClues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClues.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlClues.Name = "pnlClues"
        Me.pnlClues.WrapContents = False
        '
        'pnlMessage
        '
        Me.pnlMessage.Controls.Add(Me.txtMessage)
        Me.pnlMessage.Controls.Add(Me.btnSend)
        Me.pnlMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMessage.Size = New System.Drawing.Size(760, 30)
        Me.pnlMessage.Name = "pnlMessage"
        '
        'txtMessage
        '
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.Name = "txtMessage"
        '
        'btnSend
        '
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Text = "Send"
        '
        'lblTimer
        '
        Me.lblTimer.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTimer.Font = New System.Drawing.Font(constants.defaultFont, 32.0!, System.Drawing.FontStyle.Bold)
        Me.lblTimer.Size = New System.Drawing.Size(760, 60)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClients
        '
        Me.lblClients.AutoSize = True
        Me.lblClients.Name = "lblClients"
        Me.lblClients.Padding = New System.Windows.Forms.Padding(8)
        '
        'lblAlertServerOnly
        '
        Me.lblAlertServerOnly.BackColor = System.Drawing.Color.Red
        Me.lblAlertServerOnly.Font = New System.Drawing.Font(constants.defaultFont, 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblAlertServerOnly.ForeColor = System.Drawing.Color.White
        Me.lblAlertServerOnly.Location = New System.Drawing.Point(130, 220)
        Me.lblAlertServerOnly.Name = "lblAlertServerOnly"
        Me.lblAlertServerOnly.Size = New System.Drawing.Size(500, 120)
        Me.lblAlertServerOnly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAlertServerOnly.Visible = False
        '
        'formServer
        '
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.lblAlertServerOnly)
        Me.Controls.Add(Me.pnlClues)
        Me.Controls.Add(Me.pnlMessage)
        Me.Controls.Add(Me.lblTimer)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "formServer"
        Me.Text = "Brisazo server"
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.pnlMessage.ResumeLayout(False)
        Me.pnlMessage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents secondTimer As System.Windows.Forms.Timer
    Friend WithEvents receiveTimer As System.Windows.Forms.Timer
    Friend WithEvents demoTimer As System.Windows.Forms.Timer
    Friend WithEvents pnlButtons As FlowLayoutPanel
    Friend WithEvents btnReset As Button
    Friend WithEvents btnIntro As Button
    Friend WithEvents btnStart As Button
    Friend WithEvents btnPause As Button
    Friend WithEvents btnPlusMinute As Button
    Friend WithEvents btnMinusMinute As Button
    Friend WithEvents btnWin As Button
    Friend WithEvents btnLose As Button
    Friend WithEvents btnLog As Button
    Friend WithEvents pnlClues As FlowLayoutPanel
    Friend WithEvents pnlMessage As Panel
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents btnSend As Button
    Friend WithEvents lblTimer As Label
    Friend WithEvents lblClients As Label
    Friend WithEvents lblAlertServerOnly As Label
End Class
