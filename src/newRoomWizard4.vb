<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class newRoomWizard4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbAlertAfterGMTimerChange As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Unlike the fields above, these types omit the leading System, so they depend on name lookup
    ''' reaching System.Windows. A type or namespace named Windows nearer in scope, such as one
    ''' under Brisazo, would change what they bind to or stop them compiling.
    ''' </summary>
    Friend WithEvents Label26 As Windows.Forms.Label
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents cbLoseAction As Windows.Forms.ComboBox
    Friend WithEvents cbWinAction As Windows.Forms.ComboBox

End Class
