Imports Janus.Windows.GridEX

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class newRoomWizard3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares, in the designer-generated part of a form class, the form's controls: buttons, text
    ''' boxes, labels, numeric volume fields, a hint context menu, a Janus grid, color buttons and
    ''' tab pages. Each is a Friend WithEvents field, so handlers in the class that use Handles bind
    ''' to it, and assigning another control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents btnAddScript As Button
    Friend WithEvents bLoseVideoClear As Button
    Friend WithEvents bWinVideoClear As Button
    Friend WithEvents bBackgroundStartClear As Button
    Friend WithEvents bMusicStartClear As Button
    Friend WithEvents btnIngameVideoClear As Button
    Friend WithEvents bIntroVideoClear As Button
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach this menu and its items, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents cmHint As ContextMenuStrip
    Friend WithEvents tsmAddHint As ToolStripMenuItem
    Friend WithEvents tsmEditHint As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmDeleteHint As ToolStripMenuItem
    Friend WithEvents bAlertSoundClear As Button
    Friend WithEvents bAlertSound As Button
    Friend WithEvents Label22 As Label
    Friend WithEvents eAlertSound As TextBox
    Friend WithEvents bBackgroundIntroClear As Button
    Friend WithEvents eBackgroundIntro As TextBox
    Friend WithEvents bBackgroundIntro As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents lHAMStatus As Label
    ''' <summary>
    ''' Written with its full namespace, although the Imports of Janus.Windows.GridEX at the top
    ''' would allow the short name GridEX.
    ''' </summary>
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents pbPreviewImage2 As PictureBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uFontColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents uBackColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents btnConfig As Button
    Friend WithEvents cbStartTimerAfterIntro As CheckBox
    Friend WithEvents Label8 As Label
    ''' <summary>
    ''' The volume controls follow the same Decimal and range rule as nNumberOfHints. Clamp any
    ''' stored volume to the control's range before restoring it.
    ''' </summary>
    Friend WithEvents nMusicStartVolume As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents nMusicWaitingVolume As NumericUpDown
    Friend WithEvents bMusicWaitingClear As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents eMusicWaiting As TextBox
    Friend WithEvents bMusicWaiting As Button
    Friend WithEvents Label14 As Label
    ''' <summary>
    ''' A WithEvents field stays Nothing until a control is assigned to it, so any handler that
    ''' reads this volume must run only after the form's controls exist.
    ''' </summary>
    Friend WithEvents nAlertSoundVolume As NumericUpDown
    Friend WithEvents btnPlayAlertAudio As Button
    Friend WithEvents btnPlayIngameAudio As Button
    Friend WithEvents btnPlayWaitingAudio As Button
    Friend WithEvents btnMainMenu As Button

End Class
