Partial Class newRoomWizard4
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnAddScript As System.Windows.Forms.Button
    Friend WithEvents bLoseVideoClear As System.Windows.Forms.Button
    Friend WithEvents bWinVideoClear As System.Windows.Forms.Button
    Friend WithEvents bBackgroundStartClear As System.Windows.Forms.Button
    Friend WithEvents bMusicStartClear As System.Windows.Forms.Button
    Friend WithEvents btnIngameVideoClear As System.Windows.Forms.Button
    Friend WithEvents bIntroVideoClear As System.Windows.Forms.Button

    Friend WithEvents cmHint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmAddHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEditHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmDeleteHint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bAlertSoundClear As Windows.Forms.Button
    Friend WithEvents bAlertSound As Windows.Forms.Button
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents eAlertSound As Windows.Forms.TextBox
    Friend WithEvents bBackgroundIntroClear As Windows.Forms.Button
    Friend WithEvents eBackgroundIntro As Windows.Forms.TextBox
    Friend WithEvents bBackgroundIntro As Windows.Forms.Button
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents lHAMStatus As Windows.Forms.Label
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents pbPreviewImage2 As Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As Windows.Forms.ImageList
    Friend WithEvents uFontColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents uBackColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents btnConfig As Windows.Forms.Button
    Friend WithEvents cbStartTimerAfterIntro As Windows.Forms.CheckBox
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents nMusicStartVolume As Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents nMusicWaitingVolume As Windows.Forms.NumericUpDown
    Friend WithEvents bMusicWaitingClear As Windows.Forms.Button
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents eMusicWaiting As Windows.Forms.TextBox
    Friend WithEvents bMusicWaiting As Windows.Forms.Button
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents nAlertSoundVolume As Windows.Forms.NumericUpDown
    Friend WithEvents btnPlayAlertAudio As Windows.Forms.Button
    Friend WithEvents btnPlayIngameAudio As Windows.Forms.Button
    Friend WithEvents btnPlayWaitingAudio As Windows.Forms.Button
    Friend WithEvents btnMainMenu As Windows.Forms.Button
    Friend WithEvents cbLoopTimer As Windows.Forms.CheckBox
    Friend WithEvents rbAudio As Windows.Forms.RadioButton
    Friend WithEvents rbVideo As Windows.Forms.RadioButton
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents nMusicStartChannel As Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents nMusicWaitingChannel As Windows.Forms.NumericUpDown
End Class
