' Converts values to display text: GetTime splits seconds into hours, minutes and seconds for a
' chosen format, stripInvalidFilenameChars removes characters the platform forbids in file names,
' and getBetweenBrackets cuts a string into the parts before, inside and after a bracket pair.
Option Explicit On

Imports System.IO

Public Class formatUtils
    Public Shared Function GetTime(Time As Integer, TimeFomat As String) As String
        Dim h As Integer
        Dim m As Integer
        Dim s As Integer

        ' Splits the count by remainders: 3725 gives s = 5, m = 62 Mod 60 = 2 and h = 3600 / 3600
        ' = 1, hence "01:02:05".
        s = Time Mod 60
        m = CInt(((Time - s) / 60) Mod 60)
        h = CInt((Time - (s + m * 60)) / 3600)

        Dim T As String = Format(h, "00") & ":" & Format(m, "00") & ":" & Format(s, "00")
        ' The key is matched case-insensitively with colons removed, so "hh:mm" selects HHMM; an
        ' unknown key keeps the full HH:MM:SS text built above.
        Select Case TimeFomat.ToUpper.Replace(":", "")
            Case "HH"
                T = Format(h, "00")
            Case "HHMM"
                T = Format(h, "00") & ":" & Format(m, "00")
            Case "HHMMSS"
                T = Format(h, "00") & ":" & Format(m, "00") & ":" & Format(s, "00")
            Case "MMSS"
                ' Without an hours field the minutes carry the hours, so 3600 gives 60:00.
                T = Format(h * 60 + m, "00") & ":" & Format(s, "00")
            Case "SS"
                T = Format(s, "00")
        End Select
        Return T
    End Function

    Public Shared Function stripInvalidFilenameChars(v As String) As String
        For Each invalidChar As Char In Path.GetInvalidFileNameChars
            v = v.Replace(CStr(invalidChar), "")
        Next

        Return v
    End Function

    Public Shared Function easyGetBetweenBrackets(value As String, startBracket As String, stopBracket As String) As String
        Return getBetweenBrackets(value, startBracket, stopBracket)(1)
    End Function

    Public Shared Function getBetweenBrackets(value As String, startBracket As String, stopBracket As String) As List(Of String)
        Dim _Start As String = ""
        Dim _Text As String = ""
        Dim _End As String = ""
        If value.Contains(startBracket) And value.Contains(stopBracket) AndAlso value.LastIndexOf(stopBracket) > value.IndexOf(startBracket) Then
            Dim i As Integer = value.IndexOf(startBracket)
            Dim j As Integer = value.LastIndexOf(stopBracket)

            If i > 0 Then _Start = value.Substring(0, i)
            ' The length works out to j - i - 1, so "ab(cd)e" with "(" and ")" gives i = 2, j = 5
            ' and the parts "ab", "cd", "e".
            _Text = value.Substring(i + 1, value.Length - (i + 1 + (value.Length - j)))

            If j < value.Length - 1 Then _End = value.Substring(j + 1, value.Length - (j + 1))
        Else
            ' Without a stop bracket after a start bracket the whole value is the middle item, so
            ' the list always holds three items.
            _Text = value
        End If


        Dim l As New List(Of String)
        l.Add(_Start)
        l.Add(_Text)
        l.Add(_End)
        Return l
    End Function

End Class
