''' <summary>
''' Startup options. Slot, Mute, Multi and Same start at 0 or False, StartupType starts at
''' Undetermined, and both editor-wizard flags start False.
''' </summary>
Public Class startupParametersObject
    Public Property Slot As Integer
    Public Property Mute As Boolean
    Public Property Multi As Boolean
    Public Property Same As Boolean

    Public Property StartupType As StartupTypes = StartupTypes.Undetermined
    Public Property isEditorWizard As Boolean = False
    Public Property isEditorWizardNewScript As Boolean = False
End Class
