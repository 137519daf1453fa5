''' <summary>
''' Stores one script function's editor metadata through the constructor, and derives the function's
''' name from the name of its message-type enum member.
''' </summary>
Public Class ScriptFunction

    Public ShowInEditor As Boolean
    Public Group As ersMessageTypeGroups
    Public MessageType As ersMessageTypes
    Public Syntax As String
    Public SampleCode As String
    Public Summary As String

    Public Sub New(vShowInEditor As Boolean, vGroup As ersMessageTypeGroups, vMessageType As ersMessageTypes, vSyntax As String, vSampleCode As String, vSummary As String)
        ShowInEditor = vShowInEditor
        Group = vGroup
        MessageType = vMessageType
        Syntax = vSyntax
        SampleCode = vSampleCode
        Summary = vSummary
    End Sub

    Public Function FunctionName() As String
        ' Removes every "umt", not just a leading one, so a member named umtSay gives "Say"; an
        ' undefined MessageType value makes GetName return Nothing and Replace throw.
        Return ersMessageTypes.GetName(GetType(ersMessageTypes), MessageType).Replace("umt", "")
    End Function
End Class
