''' <summary>
''' Shows a dialog titled with the running assembly's version and can recolor itself from a color
''' name. Clicking the start button closes it with an OK result for the caller.
''' </summary>
Public Class formGameFinished
    Private Sub formGameFinished_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = String.Format("Brisazo Software (v{0})", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString())
    End Sub
    Public Sub setMineColor(value As String)
        ' A SlateGray value, in any letter case, returns early and leaves the designer colors
        ' untouched.
        If value.ToUpper = "SlateGray".ToUpper Then Exit Sub
        Dim itemColor As Color = utils.ConvertStringToColor(value, Color.SlateGray)
        Dim mainFormScriptColor As Color = ControlPaint.Light(itemColor)
        Me.BackColor = itemColor
        pnlAdvanced.BackColor = mainFormScriptColor
        pnlScripts.BackColor = mainFormScriptColor

    End Sub
    Private Sub btnStartServer_Click(sender As Object, e As EventArgs) Handles btnStartServer.Click
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
