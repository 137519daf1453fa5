''' <summary>
''' Lets the user pick one language of languageUtils' catalogue; the choice is in selectedLanguage.
''' </summary>
Public Class formChooseLanguage

    Public Property selectedLanguage As String = ""

    Public Sub New()
        InitializeComponent()
        lbLanguages.Items.AddRange(languageUtils.getLanguageList.Select(Function(l) l.languageName).ToArray)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lbLanguages.DoubleClick
        If lbLanguages.SelectedItem IsNot Nothing Then selectedLanguage = CStr(lbLanguages.SelectedItem)
        DialogResult = DialogResult.OK
    End Sub
End Class
