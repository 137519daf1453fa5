Imports System.IO
Imports System.Xml.Serialization
Public Class ersCommand
    ''' <summary>
    ''' This is filled only by the typed constructor. The parameterless and script-line constructors
    ''' leave it Nothing unless deserialization sets it.
    ''' </summary>
    Public ersCommandGUID As String
    Public RoomID As String
    Public MessageType As ersMessageTypes = ersMessageTypes.umtUnknown
    Public Value As String = ""
    Public transferSequence As Long = 0
    Public roomGUID As Guid

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Gives each command a fresh GUID string, so two commands with identical content can still be
    ''' told apart.
    ''' </summary>
    Public Sub New(ByVal vRoomID As String, ByVal vMessageType As ersMessageTypes, ByVal vValue As String, ByVal vRoomGUID As Guid)
        ersCommandGUID = System.Guid.NewGuid.ToString
        RoomID = vRoomID
        MessageType = vMessageType
        Value = vValue
        roomGUID = vRoomGUID
    End Sub

    ''' <summary>
    ''' Turns one script line into a command. An empty line or a line starting with // returns
    ''' early, leaving MessageType umtUnknown and Value empty.
    ''' </summary>
    Public Sub New(ByVal vRoomID As String, ByVal scriptLine As String, ByVal vRoomGUID As Guid)
        roomGUID = vRoomGUID

        If scriptLine = "" Then
            Exit Sub
        End If

        If scriptLine.ToUpper.StartsWith("//") Then
            Exit Sub
        End If

        If scriptLine.Contains("//") Then
            If Not scriptLine.Contains("://") Then
                scriptLine = scriptLine.Substring(0, scriptLine.IndexOf("//")).TrimEnd
            End If
        End If

        If scriptLine.ToUpper.StartsWith(":autogen:".ToUpper) Then
            scriptLine = scriptLine.Replace(":autogen:", "")
        End If

        RoomID = vRoomID
        If scriptLine.Contains("(") And scriptLine.Contains(")") Then
            ' The code reads item 0 as the message name and item 1 as its argument text. For
            ' example, PlaySound("a.wav") gives "PlaySound" and "a.wav" once the quotes are
            ' stripped.
            Dim substrings As List(Of String) = formatUtils.getBetweenBrackets(scriptLine, "(", ")")
            Dim MessageText As String = substrings.Item(0)
            Dim ParameterText As String = substrings.Item(1)
            'remove quotes unless it is a setmessage
            If MessageText.ToUpper <> "SETMESSAGE" Then
                ParameterText = ParameterText.Replace("""", "")
            End If

            If Not MessageText.ToUpper.StartsWith("UMT") Then
                ' The umt prefix is added in lower case, and Enum.Parse without an ignoreCase flag
                ' is case-sensitive. So PlaySound becomes umtPlaySound and must match an enum
                ' member spelled that way.
                MessageText = String.Format("umt{0}", MessageText)
            End If

            Try
                Dim umtType As ersMessageTypes = CType([Enum].Parse(GetType(ersMessageTypes), MessageText), ersMessageTypes)
                Me.MessageType = umtType
                Me.Value = ParameterText
            Catch ex As Exception
                ' An unrecognised name does not fail the line. The command becomes umtUnknown and
                ' carries the whole script line as its Value.
                Me.MessageType = ersMessageTypes.umtUnknown
                Me.Value = scriptLine
            End Try
        Else
            ' Without brackets, the whole line is taken as the message name and the command has no
            ' argument.
            Dim MessageText2 As String = scriptLine
            If Not MessageText2.ToUpper.StartsWith("UMT") Then
                MessageText2 = String.Format("umt{0}", scriptLine)
            End If
            Try
                Dim umtType As ersMessageTypes = CType([Enum].Parse(GetType(ersMessageTypes), MessageText2), ersMessageTypes)
                Me.MessageType = umtType
                Me.Value = ""
            Catch ex As Exception
                Me.MessageType = ersMessageTypes.umtUnknown
                Me.Value = scriptLine
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns the XML text. If serialization fails, it logs the error and returns an empty string.
    ''' </summary>
    Shared Function serializeErsCommandToString(ByVal c As ersCommand) As String


        Dim xml As String = ""
        Try
            Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(ersCommand))
            Dim StringWriter As New StringWriter

            xmlSerializer.Serialize(StringWriter, c)

            xml = StringWriter.ToString()
            StringWriter.Close()
        Catch ex As Exception
            logUtils.Current.log(String.Format("Serialization error: {0}, {1}", ex.Message, ex.InnerException.Message), False)
        End Try
        Return xml

    End Function

    Shared Function deserializeErsCommandFromString(ByVal s As String) As ersCommand

        Dim dsR As ersCommand = Nothing

        ' Only text that starts with an XML declaration, in any case, is treated as a serialized
        ' command. Any other text is wrapped as an umtUnknown command whose Value is the raw
        ' string and whose room GUID is the local room's.
        If s.ToUpper.StartsWith("<?XML") Then
            Try
                Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(ersCommand))

                Dim StringReader As StringReader = New StringReader(s)
                dsR = CType(xmlSerializer.Deserialize(StringReader), ersCommand)
                StringReader.Close()
            Catch ex As Exception
                logUtils.Current.log(String.Format("Deserialization error: {0}, {1}", ex.Message, ex.InnerException.Message), False)
                ' A parse failure returns Nothing, so callers must check for it before use.
                Return Nothing

            End Try
        Else
            dsR = New ersCommand("", ersMessageTypes.umtUnknown, s, localRoomSingleton.Current.GUID)
        End If
        Return dsR

    End Function

End Class
