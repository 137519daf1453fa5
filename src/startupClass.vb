Imports ERS_Common_Code

Public Class startupClass


    <STAThread>
    Public Shared Sub Main()

        Application.EnableVisualStyles()

        ' Argument 0 is the program path, so a count above 1 means the user passed at least one
        ' switch.
        If Environment.GetCommandLineArgs.Count > 1 Then

            'Load startup parameters
            Dim su As startupParametersObject = startupParametersSingleton.Current

            Dim s As String
            ' The loop walks every argument, including the program path, and records each flag it
            ' knows in the shared startup parameters. The order of the flags does not matter here.
            For Each s In Environment.GetCommandLineArgs
                If s.Contains(";") Then
                    ' For "/slot;2" the parameter is "/slot", which upper-cases to /SLOT, and Slot
                    ' becomes 2. Any other name;value pair falls through to the flag checks below,
                    ' where it matches nothing.
                    Dim parameter As String = (s.Split(";"c))(0)
                    Dim subparameter As String = (s.Split(";"c))(1)
                    Select Case parameter.ToUpper()
                        Case "/SLOT"
                            su.Slot = CType(subparameter, Integer)
                            GoTo nextloop
                    End Select
                End If
                Select Case s.ToUpper
                    Case "/MUTE"
                        su.Mute = True
                        GoTo nextloop
                    Case "/MULTI"
                        su.Multi = True
                        GoTo nextloop
                    Case "/SAME"
                        su.Same = True
                        GoTo nextloop
                    Case "/EDITOR", "/ROOMEDITOR", "/ROOMEDITORNEWSCRIPT", "/SCRIPTEDITOR"
                        ' StartupType is recorded from any position in the argument list. The form
                        ' that opens, however, is chosen below from argument 1 alone.
                        su.StartupType = StartupTypes.Editor
                        GoTo nextloop
                    Case "/SERVER", "/DEBUG"
                        su.StartupType = StartupTypes.Server
                        GoTo nextloop
                    Case "/CLIENT"
                        su.StartupType = StartupTypes.Client
                        GoTo nextloop
                End Select
nextloop:
            Next

            ' The conversions run only when arguments were given, and they finish before any form
            ' opens.
            convertAll()

            Select Case Environment.GetCommandLineArgs(1).ToUpper
                Case "/EDITOR"
                    ' The plain /EDITOR switch opens the script editor when the saved version is
                    ' vUnknown, and the room wizard otherwise.
                    If localRoomSingleton.Current.SavedVersion = ERSVersions.vUnknown Then
                        Application.Run(New formScriptEditor)
                    Else
                        su.isEditorWizard = True
                        Application.Run(New newRoomWizard4)
                    End If
                Case "/ROOMEDITOR"
                    su.isEditorWizard = True
                    Application.Run(New newRoomWizard4)
                Case "/ROOMEDITORNEWSCRIPT"
                    su.isEditorWizard = True
                    su.isEditorWizardNewScript = True
                    Application.Run(New newRoomWizard4)
                Case "/SCRIPTEDITOR"
                    Application.Run(New formScriptEditor)
                Case "/SERVER"
                    Application.Run(New formServer(False))
                Case "/DEBUG"
                    Application.Run(New formServer(True))
                Case "/CLIENT"
                    Application.Run(clientFormSingleton.Current)
                ' When the first argument is a flag such as /MUTE, the same settings-based choice
                ' applies as with no arguments.
                Case Else
                    If generalSettingsSingleton.Current.StartInAdvancedMode Then
                        Application.Run(New formMainMenu)
                    Else
                        Application.Run(New formFirstRun)
                    End If
            End Select

        Else
            If generalSettingsSingleton.Current.StartInAdvancedMode Then
                Application.Run(New formMainMenu)
            Else
                Application.Run(New formFirstRun)
            End If
        End If

    End Sub 'Main


    ''' <summary>
    ''' Calls the ten converters one after another in the fixed order listed, on the startup thread.
    ''' </summary>
    Public Shared Sub convertAll()

        convert1to2.Convert()
        convert2to25.Convert()
        convert25to27.Convert()
        convert27to30.Convert()
        convert30to31.Convert()
        convert31to32.Convert()
        convert32to34.Convert()
        convert34to40.Convert()
        convert40to41.Convert()
        convert41to47.Convert()
    End Sub
End Class
