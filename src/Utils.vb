''' <summary>
''' Shared helpers with no instance state besides one Random: a 0-or-1 picker, two-way conversion
''' between alignment names and System.Drawing.ContentAlignment, a one-shot SMTP send configured
''' from generalSettingsSingleton.Current, color parsing from stored text, room-result text and
''' version lookup. The converters fall back to a default instead of throwing on unmatched input,
''' and sendEmail reports failures only through logUtils.Current.
''' </summary>
Public Class utils
    ''' <summary>
    ''' One generator serves every call, so values come from a single sequence.
    ''' </summary>
    Private Shared ReadOnly vRandom As New Random()

    ''' <summary>
    ''' Get a random value of 0 or 1
    ''' </summary>
    Public Shared Function getRandomValue() As Integer
        ' The upper bound of Next is exclusive, so 2 yields only 0 or 1.
        Return vRandom.Next(2)
    End Function

    ''' <summary>
    ''' ToUpper makes matching case-insensitive; bare LEFT, CENTER and RIGHT map to the top row, so
    ''' "center" and "TopCenter" both give TopCenter. Unmatched text falls through to TopLeft, and
    ''' Nothing raises an exception at ToUpper.
    ''' </summary>
    Public Shared Function getAlignment(ByVal vAlignment As String) As Drawing.ContentAlignment
        ''translates alignment names to values of the ContentAlignment enum (System.Drawing)

        Select Case vAlignment.ToUpper
            Case "LEFT"
                Return Drawing.ContentAlignment.TopLeft
            Case "CENTER"
                Return Drawing.ContentAlignment.TopCenter
            Case "RIGHT"
                Return Drawing.ContentAlignment.TopRight
            Case "TOPLEFT"
                Return Drawing.ContentAlignment.TopLeft
            Case "TOPCENTER"
                Return Drawing.ContentAlignment.TopCenter
            Case "TOPRIGHT"
                Return Drawing.ContentAlignment.TopRight
            Case "MIDDLELEFT"
                Return Drawing.ContentAlignment.MiddleLeft
            Case "MIDDLECENTER"
                Return Drawing.ContentAlignment.MiddleCenter
            Case "MIDDLERIGHT"
                Return Drawing.ContentAlignment.MiddleRight
            Case "BOTTOMLEFT"
                Return Drawing.ContentAlignment.BottomLeft
            Case "BOTTOMCENTER"
                Return Drawing.ContentAlignment.BottomCenter
            Case "BOTTOMRIGHT"
                Return Drawing.ContentAlignment.BottomRight
        End Select

        'return the default
        Return Drawing.ContentAlignment.TopLeft

    End Function

    ''' <summary>
    ''' Inverse of getAlignment that always emits the full row-and-column name, so TopLeft
    ''' round-trips as "TOPLEFT"; any value outside the nine named members also returns "TOPLEFT".
    ''' </summary>
    Public Shared Function getAlignmentString(ByVal vAlignment As Drawing.ContentAlignment) As String

        Select Case vAlignment
            Case Drawing.ContentAlignment.TopLeft
                Return "TOPLEFT"
            Case Drawing.ContentAlignment.TopCenter
                Return "TOPCENTER"
            Case Drawing.ContentAlignment.TopRight
                Return "TOPRIGHT"
            Case Drawing.ContentAlignment.MiddleLeft
                Return "MIDDLELEFT"
            Case Drawing.ContentAlignment.MiddleCenter
                Return "MIDDLECENTER"
            Case Drawing.ContentAlignment.MiddleRight
                Return "MIDDLERIGHT"
            Case Drawing.ContentAlignment.BottomLeft
                Return "BOTTOMLEFT"
            Case Drawing.ContentAlignment.BottomCenter
                Return "BOTTOMCENTER"
            Case Drawing.ContentAlignment.BottomRight
                Return "BOTTOMRIGHT"
        End Select

        'return the default
        Return "TOPLEFT"

    End Function

    ''' <summary>
    ''' Sends one message synchronously; any failure, such as a bad address, an unreachable host or
    ''' a missing attachment file, is logged and swallowed, so the caller cannot tell whether
    ''' delivery happened.
    ''' </summary>
    Public Shared Sub sendEmail(ByVal vToAddress As String, ByVal vSubject As String,
                                ByVal vBody As String, ByVal vAttachmentFile As String)


        ' Settings are read on every call, so changed values apply to the next send.
        Dim vserver = generalSettingsSingleton.Current.SMTP_Host
        Dim vport = generalSettingsSingleton.Current.SMTP_Port
        Dim vfromaddress = generalSettingsSingleton.Current.SMTP_FromAddress
        Dim vusername = generalSettingsSingleton.Current.SMTP_Username
        Dim vpassword = generalSettingsSingleton.Current.SMTP_Password

        Dim vSMTPClient As New System.Net.Mail.SmtpClient
        Dim vMailMessage As New System.Net.Mail.MailMessage
        Try

            vSMTPClient.Credentials = New System.Net.NetworkCredential(vusername, vpassword)
            vSMTPClient.Port = vport
            vSMTPClient.Host = vserver
            ' A user name and password are sent only over TLS.
            vSMTPClient.EnableSsl = vusername <> ""

            vMailMessage = New System.Net.Mail.MailMessage()
            vMailMessage.From = New System.Net.Mail.MailAddress(vfromaddress)
            vMailMessage.To.Add(vToAddress)
            vMailMessage.Subject = vSubject
            vMailMessage.Body = vBody

            ' An empty path means no attachment; a non-empty path is opened as a file here.
            If vAttachmentFile <> "" Then
                vMailMessage.Attachments.Add(New System.Net.Mail.Attachment(vAttachmentFile))
            End If
            vSMTPClient.Send(vMailMessage)

        Catch ex As Exception
            logUtils.Current.log(ex.Message, False)
        Finally
            ' Disposing the message also releases any attachment's file handle.
            vMailMessage.Dispose()
            vSMTPClient.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Empty text returns defaultColor; non-numeric text such as "Red" goes to Color.FromName, and
    ''' numeric text is converted to Integer and read as packed ARGB, so "-16777216" gives opaque
    ''' black.
    ''' </summary>
    Public Shared Function ConvertStringToColor(ByVal s As String, ByVal defaultColor As Color) As Color

        Dim result As Color = defaultColor

        If s <> "" Then
            If Not IsNumeric(s) Then 'we may get Black or red or something (it is stored as the color name)
                'GetNamedColor
                result = Color.FromName(s)
            Else
                'we shouldnt'get these
                result = Color.FromArgb(s)
            End If
        End If
        Return result

    End Function

    ''' <summary>
    ''' Same parsing as the overload above, but empty text yields New Color, the empty color,
    ''' instead of a caller-chosen default.
    ''' </summary>
    Public Shared Function ConvertStringToColor(ByVal s As String) As Color

        Dim result As New Color

        If s <> "" Then
            If Not IsNumeric(s) Then 'we may get Black or red or something (it is stored as the color name)
                'GetNamedColor
                result = Color.FromName(s)
            Else
                'we shouldnt'get these
                result = Color.FromArgb(s)
            End If
        End If
        Return result

    End Function

    ''' <summary>
    ''' Unfinished and any unnamed value keep the initial "Unfinished".
    ''' </summary>
    Public Shared Function getRoomResult(ByVal srr As sessionRoomResult) As String

        Dim result = "Unfinished"

        Select Case srr

            Case sessionRoomResult.Win
                result = "Win"
            Case sessionRoomResult.Lose
                result = "Lose"
            Case sessionRoomResult.InstaLose
                result = "InstaLose"
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string, so callers can format possibly-missing values without a
    ''' null check.
    ''' </summary>
    Public Shared Function getStringFromObject(o As Object) As String

        Dim result As String = ""

        If o IsNot Nothing Then
            result = o.ToString
        End If

        Return result

    End Function

    Public Shared Function getApplicationVersion() As String
        Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
    End Function

End Class
