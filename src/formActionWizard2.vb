' Declares part of a Windows Forms dialog: designer-managed control fields raised WithEvents, a
' public roomHint slot, and five preset FastColoredTextBox text styles, each pairing a colour
' brush with a font style.
Imports ActionName = Brisazo.RoomGlobals.ActionName
Imports FastColoredTextBoxNS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formActionWizard2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls through Handles clauses; each
    ''' field stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents btnFollowUpSubtimerLocation As System.Windows.Forms.Button
    Friend WithEvents cpFollowUpSubtimerFontcolor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents cbFollowUpSubtimer As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaSetVariables As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnFollowUpActionAddEdit As System.Windows.Forms.Button
    Friend WithEvents cbChangeLocations As System.Windows.Forms.CheckBox
    Friend WithEvents tbEmAPICall As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbClueCounterChange As System.Windows.Forms.ComboBox
    Friend WithEvents nSaChangeTimerSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Nothing here initialises this public field, so it starts as Nothing until a caller sets it.
    ''' </summary>
    Public rh As roomHint

    ''' <summary>
    ''' Passing Nothing as the background brush leaves the background unpainted; only the green and
    ''' gray styles below are italic.
    ''' </summary>
    Private PurpleStyle As New TextStyle(Brushes.Purple, Nothing, FontStyle.Regular)
    Private MaroonStyle As New TextStyle(Brushes.Maroon, Nothing, FontStyle.Regular)
    Private GreenStyle As New TextStyle(Brushes.Green, Nothing, FontStyle.Italic)
    Private GrayStyle As New TextStyle(Brushes.Gray, Nothing, FontStyle.Italic)
    Private BlueStyle As New TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)
End Class
