Imports FastColoredTextBoxNS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formActionWizard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An ImageList stores every image at its ImageSize and color depth, so images added to it are
    ''' rescaled to that size.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Each control field here is declared WithEvents, so a Handles clause in this class follows
    ''' the field: assigning a new control moves the handler to it, and setting the field to Nothing
    ''' detaches it.
    ''' </summary>
    Friend WithEvents uFontColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked reads True for both the Checked and Indeterminate states of CheckState, so code that
    ''' must tell the two apart has to read CheckState instead.
    ''' </summary>
    Friend WithEvents cbAudioLoop As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown holds a Decimal Value bounded by Minimum and Maximum; assigning an
    ''' out-of-range Value in code throws ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents nFlickerInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cbAutogenerateActionScript As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is a FastColoredTextBox, not a TextBox. Colouring is applied to ranges of text through
    ''' TextStyle objects rather than through selection formatting.
    ''' </summary>
    Friend WithEvents tbEditor As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked just before it in docking order, so its Dock setting
    ''' and its position among the container's docked controls decide which neighbour changes size.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' SelectedNode is Nothing until a node is selected, so code reading the selection has to check
    ''' for Nothing first.
    ''' </summary>
    Friend WithEvents tvFunctions As System.Windows.Forms.TreeView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Assigning Text replaces the content without formatting, while Rtf must hold valid RTF or the
    ''' assignment throws ArgumentException.
    ''' </summary>
    Friend WithEvents tbSummary As System.Windows.Forms.RichTextBox
    Friend WithEvents lblFunction As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cbTrackStatistics As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen.
    ''' </summary>
    Friend WithEvents cbClueCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cbClueCategoryImages As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nAudioVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbFullScreenImage As System.Windows.Forms.CheckBox
    Friend WithEvents btnPlayAudio As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nJumpToTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents nChangeTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbGMMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' SizeMode decides whether an assigned Image is clipped, stretched or scaled to fit the box.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cExternalMessageDevice As System.Windows.Forms.ComboBox
    Friend WithEvents cbPrintOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbPrintFile As System.Windows.Forms.TextBox
    Friend WithEvents btnClearPrintFile As System.Windows.Forms.Button
    Friend WithEvents btnBrowsePrintFile As System.Windows.Forms.Button
    ''' <summary>
    ''' FileName holds a new path only when ShowDialog returns DialogResult.OK; after Cancel it
    ''' keeps its previous value.
    ''' </summary>
    Friend WithEvents odfPrintFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' An empty TextBox returns an empty string from Text, never Nothing.
    ''' </summary>
    Friend WithEvents tbEmailMessage As System.Windows.Forms.TextBox
    Friend WithEvents tbEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tbEmailSubject As System.Windows.Forms.TextBox
    Friend WithEvents cEndGameAction As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

End Class
