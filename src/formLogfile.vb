' Shows the application's log file in a FastColoredTextBox and keeps it current. Each load clears
' the editor, reopens the file as UTF-8 and jumps to its last line. Loads happen on form load, on
' the refresh button and on each timer tick while cbAutoScroll is unchecked. The TextChanged
' handler then colors the newly loaded text.
Imports FastColoredTextBoxNS
Imports System.Text.RegularExpressions
Imports System.IO

Public Class formLogfile

    Dim BlueStyle As TextStyle = New TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)
    Dim RedStyle As TextStyle = New TextStyle(Brushes.Red, Nothing, FontStyle.Regular)
    Dim PurpleStyle As TextStyle = New TextStyle(Brushes.Purple, Nothing, FontStyle.Regular)

    Private Sub formLogfile_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadLogFile()
        refreshTimer.Enabled = True
    End Sub

    Private Sub loadLogFile()
        tbEditor2.Clear()
        Dim sPath As String = logUtils.getLogfilePath()

        ' When the file is missing, the editor stays empty after Clear but the caption still shows
        ' the path.
        If File.Exists(sPath) Then
            tbEditor2.OpenFile(sPath, System.Text.Encoding.UTF8)
        End If

        tbEditor2.Navigate(tbEditor2.LinesCount - 1)
        tbEditor2.GoEnd()

        Me.Text = $"Logfile: {sPath}"
    End Sub

    Private Sub btnLogFileRefresh_Click(sender As Object, e As EventArgs) Handles btnLogFileRefresh.Click
        loadLogFile()
    End Sub

    Private Sub formLogfile_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            FileUtils.LoadHelpFile()
        End If
    End Sub

    Private Sub btnClearLog_Click(sender As Object, e As EventArgs) Handles btnClearLog.Click

        If MessageBox.Show("Clear logfile now?", "Clear logfile", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            System.IO.File.Delete(logUtils.getLogfilePath())
            tbEditor2.Clear()
        End If
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Process.Start(logUtils.getLogfileDir())
    End Sub

    Private Sub tbEditor2_TextChanged(sender As Object, e As TextChangedEventArgs) Handles tbEditor2.TextChanged
        Dim r As Range = e.ChangedRange
        ' Old styles are removed first so re-read text does not keep colors from an earlier match.
        r.ClearStyle(RedStyle)
        r.ClearStyle(BlueStyle)
        r.ClearStyle(PurpleStyle)
        ' Each pattern colors from its first case-insensitive match to the end of that line, so "x
        ' error y" is red only from "error" onward.
        r.SetStyle(RedStyle, "ERROR.*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
        r.SetStyle(BlueStyle, "HAM.*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
        r.SetStyle(PurpleStyle, "EXT.*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
        r = Nothing
    End Sub

    ''' <summary>
    ''' Each tick rereads the whole file rather than appending new lines.
    ''' </summary>
    Private Sub refreshTimer_Tick(sender As Object, e As EventArgs) Handles refreshTimer.Tick
        If (cbAutoScroll.Checked = False) Then
            loadLogFile()
        End If
    End Sub

End Class
