''' <summary>
''' Lists the available languages in a grid and returns the user's choice to the caller. The first
''' row is always a placeholder, followed by one row per entry in
''' localRoomSingleton.Current.SupportedLanguages. A double-click or the start button copies the
''' current row's ISO and name into public fields and closes with OK, so the caller reads
''' selectedISO and selectedLanguage after the dialog returns.
''' </summary>
Public Class formGameStart
    ''' <summary>
    ''' Stays empty unless a row was picked; choosing the placeholder row gives "...".
    ''' </summary>
    Public selectedISO As String = ""
    Public selectedLanguage As String = ""
    Private Sub formGameStart_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = String.Format("Brisazo Software (v{0})", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString())
        refreshLanguageGrid()
    End Sub
    Public Sub setMineColor(value As String)
        If value.ToUpper = "SlateGray".ToUpper Then Exit Sub
        Dim itemColor As Color = utils.ConvertStringToColor(value, Color.SlateGray)
        ' The panels and grid body get this lighter shade, while the grid header keeps the full
        ' color.
        Dim mainFormScriptColor As Color = ControlPaint.Light(itemColor)
        Me.BackColor = itemColor
        pnlAdvanced.BackColor = mainFormScriptColor
        pnlScripts.BackColor = mainFormScriptColor
        GridEX1.BackColor = mainFormScriptColor
        GridEX1.AlternatingRowFormatStyle.BackColor = mainFormScriptColor
        GridEX1.HeaderFormatStyle.BackColor = itemColor
        GridEX1.HeaderFormatStyle.BackColorGradient = itemColor
    End Sub
    Private Sub refreshLanguageGrid()
        ' The grid is cleared first, so calling this again rebuilds the list instead of appending
        ' duplicate rows.
        GridEX1.ClearItems()
        Dim rowEmpty As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem
        With rowEmpty
            .BeginEdit()
            .Cells("ISO").Value = "..."
            .Cells("Language").Value = "ORIGINAL LANGUAGE"
            .Cells("SortOrder").Value = 0
            .EndEdit()
        End With
        For Each itemLanguage As roomLanguage In localRoomSingleton.Current.SupportedLanguages
            Dim row1 As Janus.Windows.GridEX.GridEXRow = GridEX1.AddItem
            With row1
                .BeginEdit()
                .Cells("ISO").Value = itemLanguage.lang.ISO
                .Cells("Language").Value = itemLanguage.lang.languageName
                .Cells("SortOrder").Value = itemLanguage.sortOrder
                .EndEdit()
            End With
        Next

    End Sub
    Private Sub btnStartServer_Click(sender As Object, e As EventArgs) Handles btnStartServer.Click
        serverStart()
    End Sub
    Private Sub GridEX1_DoubleClick(sender As Object, e As EventArgs) Handles GridEX1.DoubleClick
        serverStart()
    End Sub
    Private Sub serverStart()
        ' With no current row nothing is stored, and the dialog stays open.
        If GridEX1.CurrentRow Is Nothing Then Exit Sub
        selectedISO = GridEX1.CurrentRow.Cells("ISO").Value
        selectedLanguage = GridEX1.CurrentRow.Cells("Language").Value
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
