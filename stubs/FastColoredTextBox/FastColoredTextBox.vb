' Stand-in for the outside library FastColoredTextBox (not served by any registry here): only the members Brisazo calls.
' A RichTextBox that colours text through TextStyle and Range, and asks for tooltips when the mouse rests over a word.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.FastColoredTextBoxNS

    Public Class FastColoredTextBox
        Inherits RichTextBox
        Implements ISupportInitialize

        ' Cosmetic settings that the designer files assign; they change nothing here.
        Public Property AllowMacroRecording As Boolean
        Public Property AutoCompleteBracketsList As Char()
        Public Property AutoIndent As Boolean
        Public Property AutoIndentChars As Boolean
        Public Property AutoIndentCharsPatterns As String
        Public Property AutoScrollMinSize As Size
        Public Property BackBrush As Brush
        Public Property CaretBlinking As Boolean
        Public Property CharHeight As Integer
        Public Property CharWidth As Integer
        Public Property DisabledColor As Color
        Public Property IsReplaceMode As Boolean
        Public Property LeftBracket As Char
        Public Property RightBracket As Char
        Public Property Paddings As Padding
        ''' <summary>Colour of the selection highlight in the real editor; kept apart from RichTextBox.SelectionColor, which colours text.</summary>
        Public Shadows Property SelectionColor As Color
        Public Property ServiceColors As ServiceColors
        Public Property ShowLineNumbers As Boolean
        Public Property Zoom As Integer = 100

        ''' <summary>Raised after every change of the text, with the lines that changed.</summary>
        Public Shadows Event TextChanged As EventHandler(Of TextChangedEventArgs)
        ''' <summary>Raised when the mouse rests over a word; a non-empty ToolTipText is shown.</summary>
        Public Event ToolTipNeeded As EventHandler(Of ToolTipNeededEventArgs)

        ''' <summary>The style of each character of the text (Nothing for plain text); Range.SetStyle and ClearStyle change it.</summary>
        Friend charStyles As New List(Of TextStyle)
        ''' <summary>Styles in the order of their first use: where two match, the one used first shows (the editors set comments and strings first).</summary>
        Friend styleOrder As New List(Of TextStyle)
        Private lastText As String = ""
        Private wholeTextReplaced As Boolean
        Private raisingTextChanged As Boolean
        Private ReadOnly hoverTimer As New Timer With {.Interval = 500}
        Private ReadOnly wordToolTip As New ToolTip
        Private hoverPoint As Point

        Public Sub New()
            AddHandler hoverTimer.Tick, AddressOf hoverTimer_Tick
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Setting the whole text drops all colouring, so the next TextChanged covers the whole text.
        ''' Each line break is kept as one line feed, as the rich text box on Windows does.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                ' Mono's rich text box fails to paint when its text is replaced while some text is selected.
                [Select](0, 0)
                wholeTextReplaced = True
                MyBase.Text = If(value, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                wholeTextReplaced = False
            End Set
        End Property

        ''' <summary>Empties the text through Text, for the same reason.</summary>
        Public Shadows Sub Clear()
            Text = ""
        End Sub

        Public ReadOnly Property LinesCount As Integer
            Get
                Return Lines.Length
            End Get
        End Property

        Public Function GetLineText(iLine As Integer) As String
            Return Lines(iLine)
        End Function

        Public Sub OpenFile(fileName As String, enc As Encoding)
            Text = File.ReadAllText(fileName, enc)
        End Sub

        Public Sub SaveToFile(fileName As String, enc As Encoding)
            File.WriteAllText(fileName, String.Join(vbCrLf, Lines), enc)
        End Sub

        ''' <summary>Puts the caret at the end of the text and scrolls it into view.</summary>
        Public Sub GoEnd()
            [Select](TextLength, 0)
            ScrollToCaret()
        End Sub

        ''' <summary>Puts the caret at the start of line iLine and scrolls it into view.</summary>
        Public Sub Navigate(iLine As Integer)
            If iLine < 0 OrElse iLine >= LinesCount Then Return
            [Select](GetFirstCharIndexFromLine(iLine), 0)
            ScrollToCaret()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ' Formatting done after the handlers must not count as a new change.
            If raisingTextChanged Then Return
            Dim newText As String = MyBase.Text
            Dim startIndex As Integer = 0
            Dim endIndex As Integer = newText.Length
            If wholeTextReplaced Then
                charStyles = New List(Of TextStyle)(New TextStyle(newText.Length - 1) {})
            Else
                ' Only the characters between the first and the last difference are new; they start unstyled.
                Dim maxCommon As Integer = Math.Min(newText.Length, lastText.Length)
                While startIndex < maxCommon AndAlso newText(startIndex) = lastText(startIndex)
                    startIndex += 1
                End While
                Dim commonSuffix As Integer = 0
                While commonSuffix < maxCommon - startIndex AndAlso newText(newText.Length - 1 - commonSuffix) = lastText(lastText.Length - 1 - commonSuffix)
                    commonSuffix += 1
                End While
                endIndex = newText.Length - commonSuffix
                charStyles.RemoveRange(startIndex, lastText.Length - commonSuffix - startIndex)
                charStyles.InsertRange(startIndex, New TextStyle(endIndex - startIndex - 1) {})
                ' The changed range covers whole lines.
                startIndex = If(startIndex = 0, 0, newText.LastIndexOf(ControlChars.Lf, startIndex - 1) + 1)
                Dim lineEnd As Integer = newText.IndexOf(ControlChars.Lf, endIndex)
                endIndex = If(lineEnd < 0, newText.Length, lineEnd)
            End If
            lastText = newText
            raisingTextChanged = True
            Try
                RaiseEvent TextChanged(Me, New TextChangedEventArgs(New Range(Me, newText.Substring(startIndex, endIndex - startIndex), startIndex)))
                ShowStyles(startIndex, endIndex, wholeTextReplaced)
            Finally
                raisingTextChanged = False
            End Try
        End Sub

        ''' <summary>Mono paints colours given before the window exists as plain text, so they are given again then.</summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            raisingTextChanged = True
            ShowStyles(0, TextLength, True)
            raisingTextChanged = False
        End Sub

        ''' <summary>Formats the characters from startIndex to endIndex as charStyles says, keeping the caret and selection.
        ''' A new whole text is written at once as rich text, because formatting piece by piece is slow under mono;
        ''' backgrounds are still set piece by piece, as mono's rich text reader skips them.</summary>
        Private Sub ShowStyles(startIndex As Integer, endIndex As Integer, wholeText As Boolean)
            If wholeText AndAlso charStyles.All(Function(style) style Is Nothing) Then Return
            Dim oldStart As Integer = SelectionStart
            Dim oldLength As Integer = SelectionLength
            If wholeText Then Rtf = StylesAsRtf()
            Dim runStart As Integer = startIndex
            For i As Integer = startIndex + 1 To endIndex
                If i = endIndex OrElse charStyles(i) IsNot charStyles(runStart) Then
                    Dim style As TextStyle = charStyles(runStart)
                    Dim hasBackground As Boolean = style IsNot Nothing AndAlso style.BackgroundBrush IsNot Nothing
                    If hasBackground OrElse Not wholeText Then
                        [Select](runStart, i - runStart)
                        If hasBackground Then SelectionBackColor = BrushColor(style.BackgroundBrush, BackColor)
                        If Not wholeText Then
                            MyBase.SelectionColor = If(style Is Nothing, ForeColor, BrushColor(style.ForeBrush, ForeColor))
                            SelectionFont = New Font(Font, If(style Is Nothing, FontStyle.Regular, style.FontStyle))
                        End If
                    End If
                    runStart = i
                End If
            Next
            [Select](oldStart, oldLength)
        End Sub

        ''' <summary>The whole text as rich text, coloured as charStyles says.</summary>
        Private Function StylesAsRtf() As String
            Dim colors As New List(Of Integer) From {ForeColor.ToArgb()}
            Dim colorNumber As Func(Of Color, Integer) =
                Function(c)
                    If Not colors.Contains(c.ToArgb()) Then colors.Add(c.ToArgb())
                    Return colors.IndexOf(c.ToArgb()) + 1
                End Function
            Dim body As New StringBuilder
            For i As Integer = 0 To lastText.Length - 1
                Dim style As TextStyle = charStyles(i)
                If i = 0 OrElse style IsNot charStyles(i - 1) Then
                    Dim fontStyle As FontStyle = If(style Is Nothing, FontStyle.Regular, style.FontStyle)
                    body.Append("\cf").Append(colorNumber(If(style Is Nothing, ForeColor, BrushColor(style.ForeBrush, ForeColor))))
                    body.Append(If(fontStyle.HasFlag(FontStyle.Bold), "\b", "\b0")).Append(If(fontStyle.HasFlag(FontStyle.Italic), "\i", "\i0"))
                    body.Append(If(fontStyle.HasFlag(FontStyle.Underline), "\ul ", "\ulnone "))
                End If
                Dim c As Char = lastText(i)
                Select Case c
                    Case ControlChars.Lf : body.Append("\par" & vbLf)
                    Case ControlChars.Tab : body.Append("\tab ")
                    Case "\"c, "{"c, "}"c : body.Append("\"c).Append(c)
                    Case Else
                        ' Rich text writes a character above 127 as its code, a signed 16-bit number.
                        Dim code As Integer = AscW(c)
                        If code > 127 Then body.Append("\u").Append(If(code > 32767, code - 65536, code)).Append("?"c) Else body.Append(c)
                End Select
            Next
            Dim colorTable As String = String.Concat(colors.Select(Function(argb) String.Format("\red{0}\green{1}\blue{2};", (argb >> 16) And 255, (argb >> 8) And 255, argb And 255)))
            Return "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil " & Font.Name & ";}}{\colortbl ;" & colorTable & "}\f0\fs" & CInt(Font.SizeInPoints * 2) & " " & body.ToString() & "}"
        End Function

        Friend Shared Function BrushColor(brush As Brush, defaultColor As Color) As Color
            Dim solid As SolidBrush = TryCast(brush, SolidBrush)
            Return If(solid Is Nothing, defaultColor, solid.Color)
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Location = hoverPoint Then Return
            hoverPoint = e.Location
            wordToolTip.Hide(Me)
            hoverTimer.Stop()
            hoverTimer.Start()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            hoverTimer.Stop()
            wordToolTip.Hide(Me)
        End Sub

        Private Sub hoverTimer_Tick(sender As Object, e As EventArgs)
            hoverTimer.Stop()
            If TextLength = 0 Then Return
            Dim charIndex As Integer = GetCharIndexFromPosition(hoverPoint)
            If charIndex < 0 OrElse charIndex >= TextLength Then Return
            ' Only a letter, digit or underscore counts as resting over a word.
            Dim c As Char = MyBase.Text(charIndex)
            If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return
            Dim iLine As Integer = GetLineFromCharIndex(charIndex)
            Dim args As New ToolTipNeededEventArgs(New Place(charIndex - GetFirstCharIndexFromLine(iLine), iLine))
            RaiseEvent ToolTipNeeded(Me, args)
            If Not String.IsNullOrEmpty(args.ToolTipText) Then
                wordToolTip.Show(args.ToolTipText, Me, hoverPoint.X, hoverPoint.Y + 20)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                hoverTimer.Dispose()
                wordToolTip.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Colours of the editor's own parts; the designer files only assign it.</summary>
    Public Class ServiceColors
    End Class

    ''' <summary>Text colour, background and font style given to matched text.</summary>
    Public Class TextStyle
        Public ReadOnly Property ForeBrush As Brush
        Public ReadOnly Property BackgroundBrush As Brush
        Public ReadOnly Property FontStyle As FontStyle

        Public Sub New(foreBrush As Brush, backgroundBrush As Brush, fontStyle As FontStyle)
            Me.ForeBrush = foreBrush
            Me.BackgroundBrush = backgroundBrush
            Me.FontStyle = fontStyle
        End Sub
    End Class

    ''' <summary>A stretch of the editor's text: rangeText, starting at character startIndex.</summary>
    Public Class Range
        Private ReadOnly textBox As FastColoredTextBox
        Private ReadOnly rangeText As String
        Private ReadOnly startIndex As Integer

        Friend Sub New(textBox As FastColoredTextBox, rangeText As String, startIndex As Integer)
            Me.textBox = textBox
            Me.rangeText = rangeText
            Me.startIndex = startIndex
        End Sub

        ''' <summary>Gives every match of the pattern inside this range the style, where no style used before it holds the character.</summary>
        Public Sub SetStyle(style As TextStyle, regexPattern As String, Optional options As RegexOptions = RegexOptions.None)
            If Not textBox.styleOrder.Contains(style) Then textBox.styleOrder.Add(style)
            For Each m As Match In Regex.Matches(rangeText, regexPattern, options)
                For i As Integer = startIndex + m.Index To startIndex + m.Index + m.Length - 1
                    If textBox.charStyles(i) Is Nothing OrElse textBox.styleOrder.IndexOf(textBox.charStyles(i)) > textBox.styleOrder.IndexOf(style) Then textBox.charStyles(i) = style
                Next
            Next
        End Sub

        ''' <summary>Takes the given styles off the characters of this range.</summary>
        Public Sub ClearStyle(ParamArray styles As TextStyle())
            For i As Integer = startIndex To startIndex + rangeText.Length - 1
                If styles.Contains(textBox.charStyles(i)) Then textBox.charStyles(i) = Nothing
            Next
        End Sub
    End Class

    ''' <summary>A character position: iChar within line iLine (both from 0).</summary>
    Public Structure Place
        Public iChar As Integer
        Public iLine As Integer

        Public Sub New(iChar As Integer, iLine As Integer)
            Me.iChar = iChar
            Me.iLine = iLine
        End Sub
    End Structure

    Public Class TextChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property ChangedRange As Range

        Public Sub New(changedRange As Range)
            Me.ChangedRange = changedRange
        End Sub
    End Class

    Public Class ToolTipNeededEventArgs
        Inherits EventArgs

        Public ReadOnly Property Place As Place
        Public Property ToolTipText As String

        Public Sub New(place As Place)
            Me.Place = place
        End Sub
    End Class

End Namespace
