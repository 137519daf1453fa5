Imports System.Drawing.Text

''' <summary>
''' Installs the font files that a room brings: each is copied into the Fonts folder and named in
''' the Fonts registry key, where FileUtils.FontFileNameFinder looks for it.
''' </summary>
Public Class fontUtils
    Private Shared ReadOnly fontExtensions As String() = {".TTF", ".OTF", ".FON"}

    Public Shared Sub IsItAFontProcessorPath(folder As String)
        For Each f As String In IO.Directory.GetFiles(folder)
            IsItAFontProcessor(f)
        Next
    End Sub

    ''' <summary>
    ''' Returns True when the file is a font and was installed; any other file is left alone.
    ''' </summary>
    Public Shared Function IsItAFontProcessor(filename As String) As Boolean
        If Not fontExtensions.Contains(IO.Path.GetExtension(filename).ToUpper) Then Return False
        Try
            Dim familyName As String
            Using pfc As New PrivateFontCollection
                pfc.AddFontFile(filename)
                familyName = pfc.Families(0).Name
            End Using
            Dim fontFolder As String = FileUtils.Slash(Environment.GetFolderPath(Environment.SpecialFolder.Fonts))
            IO.Directory.CreateDirectory(fontFolder)
            IO.File.Copy(filename, fontFolder & IO.Path.GetFileName(filename), True)
            Using reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows NT\CurrentVersion\Fonts")
                reg.SetValue(familyName & " (TrueType)", IO.Path.GetFileName(filename))
            End Using
            Return True
        Catch ex As Exception
            logUtils.Current.log(String.Format("Font {0} could not be installed: {1}", filename, ex.Message))
            Return False
        End Try
    End Function
End Class
