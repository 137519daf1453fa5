''' <summary>
''' Lets the user pick one language of languageUtils' catalogue; the choice is in selectedLanguage.
''' </summary>
Public Class formChooseLanguage
    Inherits Form

    Public Property selectedLanguage As String = ""
    Friend WithEvents lbLanguages As New ListBox With {.Location = New Point(12, 12), .Size = New Size(260, 300)}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(116, 320), .DialogResult = DialogResult.OK}
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .Location = New Point(197, 320), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Choose language"
        ClientSize = New Size(284, 355)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({lbLanguages, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        lbLanguages.Items.AddRange(languageUtils.getLanguageList.Select(Function(l) l.languageName).ToArray)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lbLanguages.DoubleClick
        If lbLanguages.SelectedItem IsNot Nothing Then selectedLanguage = CStr(lbLanguages.SelectedItem)
        DialogResult = DialogResult.OK
    End Sub
End Class
