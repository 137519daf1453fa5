''' <summary>
''' Stores the user's script category choice in a public field and then closes the form. Each of the
''' four buttons sets that field before closing, so the code that opened the form can read it
''' afterwards.
''' </summary>
Public Class formChooseScriptType
    ''' <summary>
    ''' Starts as None, so closing the form without a button reads the same as Cancel.
    ''' </summary>
    Public chosenScriptCategory As scriptCategories = scriptCategories.None

    Private Sub btnAction_Click(sender As Object, e As EventArgs) Handles btnAction.Click
        chosenScriptCategory = scriptCategories.ActionScript
        Me.Close()
    End Sub

    Private Sub btnEvent_Click(sender As Object, e As EventArgs) Handles btnEvent.Click
        chosenScriptCategory = scriptCategories.EventScript
        Me.Close()
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs) Handles btnManual.Click
        chosenScriptCategory = scriptCategories.ManualScript
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        chosenScriptCategory = scriptCategories.None
        Me.Close()
    End Sub

End Class
