Imports System.Drawing.Text
Public Class formLabelObjectProperties
    Private Sub formLabelObjectProperties_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Loads two groups of controls: the p-prefixed checkboxes, pFont and the Base color pickers
    ''' come from defaultFont, and the c-prefixed and plain u color controls come from lho. Nothing
    ''' is read back here, so values left unset keep whatever the controls already held.
    ''' </summary>
    Sub refreshControls(lho As localRoomLayoutLabelObject, defaultFont As localRoomLayoutLabelObject)

        pBold.Checked = defaultFont.IsBold
        pItalic.Checked = defaultFont.IsItalic
        pShadow.Checked = defaultFont.dropShadow

        ' An empty color string skips the assignment, so the picker keeps its previous color
        ' rather than being cleared.
        If defaultFont.ForeColor <> "" Then
            uFontColorBase.SelectedColor = utils.ConvertStringToColor(defaultFont.ForeColor)
        End If
        If defaultFont.BackColor <> "" Then
            uBackColorBase.SelectedColor = utils.ConvertStringToColor(defaultFont.BackColor)
        End If
        Dim sFontFamily = defaultFont.FontFamily


        Try
            ' The FontFamily constructor throws when the family is not installed. The catch shows
            ' a warning, leaves pFont's selection unchanged and lets the rest of the load
            ' continue.
            pFont.SelectedValue = New FontFamily(sFontFamily)

        Catch
            MessageBox.Show(String.Format("Font not installed on this computer ({0})", sFontFamily), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' A label with no FontFamily of its own leaves cFont untouched. The same missing-font
        ' warning applies to the label's font.
        If lho.FontFamily <> "" Then
            Dim sCustomFontFamily = lho.FontFamily
            Try
                cFont.SelectedValue = New FontFamily(sCustomFontFamily)

            Catch
                MessageBox.Show(String.Format("Font not installed on this computer ({0})", sCustomFontFamily), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If

        ' Set straight from lho. Assigning values in code does not raise the Click handlers below,
        ' so loading does not force the override on.
        cOverride.Checked = lho.OverrideDefaultSettings
        cBold.Checked = lho.IsBold
        cItalic.Checked = lho.IsItalic
        cShadow.Checked = lho.dropShadow

        If lho.ForeColor <> "" Then
            uFontColor.SelectedColor = utils.ConvertStringToColor(lho.ForeColor)
        End If
        If lho.BackColor <> "" Then
            uBackColor.SelectedColor = utils.ConvertStringToColor(lho.BackColor)
        End If

        cSize.Value = lho.FontSize
        ' FindString does a case-insensitive prefix match and returns -1 when nothing matches,
        ' which leaves no alignment selected.
        cAlignment.SelectedIndex = cAlignment.FindString(lho.Alignment)


    End Sub
    ''' <summary>
    ''' Returns the family name chosen in pFont, falling back to "Times New Roman" only when pFont
    ''' has no selection.
    ''' </summary>
    Private Function getSelectedFontName() As String
        Dim iResultFont = "Times New Roman"
        If pFont.SelectedValue IsNot Nothing Then
            iResultFont = pFont.SelectedValue.Name
        End If
        Return iResultFont
    End Function

    ''' <summary>
    ''' Only sets DialogResult and closes. No settings are copied out here, so the caller must read
    ''' the controls after an OK result.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click


        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' The dialog opens on the current color, and Cancel leaves the picker unchanged.
    ''' </summary>
    Private Sub uFontColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uFontColor.MoreColorsButtonClick
        Dim a As New ColorDialog
        a.Color = uFontColor.SelectedColor
        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
            uFontColor.SelectedColor = a.Color
        End If
    End Sub
    Private Sub uBackColor_MoreColorsButtonClick(sender As Object, e As EventArgs) Handles uBackColor.MoreColorsButtonClick
        Dim a As New ColorDialog
        a.Color = uBackColor.SelectedColor
        If a.ShowDialog = Windows.Forms.DialogResult.OK Then
            uBackColor.SelectedColor = a.Color
        End If
    End Sub

    ''' <summary>
    ''' Each per-label control ticks cOverride when clicked, so any user edit to the label's own
    ''' settings marks the override as on.
    ''' </summary>
    Private Sub cFont_Click(sender As Object, e As EventArgs) Handles cFont.Click
        cOverride.Checked = True
    End Sub

    Private Sub cBold_Click(sender As Object, e As EventArgs) Handles cBold.Click
        cOverride.Checked = True
    End Sub

    Private Sub cItalic_Click(sender As Object, e As EventArgs) Handles cItalic.Click
        cOverride.Checked = True
    End Sub

    Private Sub cShadow_Click(sender As Object, e As EventArgs) Handles cShadow.Click
        cOverride.Checked = True
    End Sub

    Private Sub cSize_Click(sender As Object, e As EventArgs) Handles cSize.Click
        cOverride.Checked = True
    End Sub

    Private Sub cAlignment_Click(sender As Object, e As EventArgs) Handles cAlignment.Click
        cOverride.Checked = True
    End Sub

    Private Sub uFontColor_Click(sender As Object, e As EventArgs) Handles uFontColor.Click
        cOverride.Checked = True
    End Sub
    Private Sub uBackColor_Click(sender As Object, e As EventArgs) Handles uBackColor.Click
        cOverride.Checked = True
    End Sub

    ''' <summary>
    ''' Enter also ticks the override, so reaching the picker by keyboard counts as an edit too.
    ''' </summary>
    Private Sub uFontColor_Enter(sender As Object, e As EventArgs) Handles uFontColor.Enter
        cOverride.Checked = True

    End Sub

    Private Sub uBackColor_Enter(sender As Object, e As EventArgs) Handles uBackColor.Enter
        cOverride.Checked = True

    End Sub

    Private Sub btnClearFontColor_Click(sender As Object, e As EventArgs) Handles btnClearFontColor.Click
        ' Assigning Nothing resets the picker to its type's default value. Clearing a color also
        ' counts as an override edit.
        uFontColor.SelectedColor = Nothing
        cOverride.Checked = True
    End Sub

    Private Sub btnClearBackColor_Click(sender As Object, e As EventArgs) Handles btnClearBackColor.Click
        uBackColor.SelectedColor = Nothing
        cOverride.Checked = True
    End Sub
End Class
