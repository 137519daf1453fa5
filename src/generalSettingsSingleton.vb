' Provides lazily created shared instances. clientFormSingleton builds one formClient on first
' access. generalSettingsSingleton loads settings from the XML config file on the first Current
' call, and saveConfig writes _Current back to that file, so Current has to have run first.
Imports System.IO
Imports System.Xml.Serialization

Public Class clientFormSingleton
    Private Shared _Current As formClient
    Public Shared ReadOnly Property Current() As formClient
        Get
            ' Built on first access with radPreviewMode.None, and the same form is returned
            ' afterwards.
            If _Current Is Nothing Then _Current = New formClient(radPreviewMode.None)
            Return _Current
        End Get
    End Property
End Class
Public Class generalSettingsSingleton
    Private Shared _Current As generalSettingsObject

    Public Shared Function Current() As generalSettingsObject
        If _Current Is Nothing Then
            ' The defaults are created first. If the file is missing or cannot be deserialised,
            ' these defaults remain as the settings.
            _Current = New generalSettingsObject()

            Dim filename As String = GetConfigFilePath()
            If File.Exists(filename) Then
                Dim reader As New StreamReader(filename)
                Try
                    Dim mySerializer As XmlSerializer = New XmlSerializer(_Current.GetType())
                    _Current = mySerializer.Deserialize(reader)
                Catch ex As Exception
                    logUtils.Current.log($"An error occured while reading from file ({filename})" + Environment.NewLine & "Please make sure you have sufficient rights to access this folder." + Environment.NewLine & ex.Message, True)
                Finally
                    reader.Close()
                End Try
            End If
        End If
        Return _Current
    End Function

    Public Shared Sub saveConfig()
        Dim filename As String = GetConfigFilePath()
        ' This StreamWriter constructor creates the file or overwrites an existing one.
        Dim writer As New StreamWriter(filename)
        Try
            Dim mySerializer As XmlSerializer = New XmlSerializer(_Current.GetType())
            mySerializer.Serialize(writer, _Current)
            writer.Close()
        Catch ex As Exception
            logUtils.Current.log($"An error occured while writing to file ({filename})" + Environment.NewLine & "Please make sure you have sufficient rights to access this folder." + Environment.NewLine & ex.Message, True)
        Finally
            ' On success the writer is already closed, and calling Close again has no further
            ' effect.
            writer.Close()
        End Try
    End Sub

End Class
