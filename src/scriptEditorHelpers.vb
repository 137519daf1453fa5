''' <summary>
''' Fills a tree view with the script functions flagged for the editor, grouped under category nodes
''' that carry icon indices. It also offers helpers to scroll to the top and to tell whether a
''' category or nothing is selected. fillSyntax only compares each function's group with the most
''' recent group node, so functions of one group that are not adjacent in the list produce repeated
''' group nodes.
''' </summary>
Public Class scriptEditorHelpers

    Public Shared Sub fillSyntax(ByVal tv As TreeView)
        tv.Nodes.Clear()

        Dim g As TreeNode = Nothing

        For Each sf As ScriptFunction In ScriptFunctions.GetScriptFunctions
            If sf.ShowInEditor Then
                Dim gName As String = System.Enum.GetName(GetType(ersMessageTypeGroups), sf.Group)
                Dim startNewGroup As Boolean = True

                ' The comparison ignores case and looks only at the previous group node, not at
                ' every node already added.
                If Not g Is Nothing Then 'Check if tvGroup has been selected yet
                    If g.Text.ToUpper = gName.ToUpper Then
                        startNewGroup = False
                    End If
                End If

                If startNewGroup Then
                    g = New TreeNode(gName)
                    ' Groups without a mapped image keep the node's default image index.
                    If getCatImageIndex(sf.Group) > -1 Then
                        g.ImageIndex = getCatImageIndex(sf.Group)
                    End If
                    g.SelectedImageIndex = g.ImageIndex
                    tv.Nodes.Add(g)

                End If

                Dim n As New TreeNode(sf.FunctionName)
                ' Function nodes reuse their group's icon.
                n.ImageIndex = g.ImageIndex
                n.SelectedImageIndex = n.ImageIndex
                ' The ScriptFunction is kept in Tag so it can be read back from the node.
                n.Tag = sf

                g.Nodes.Add(n)
            End If
        Next

        If tv.Nodes.Count > 0 Then
            tv.Nodes.Item(0).EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Maps the twelve known groups to image positions 0 to 11, with -1 meaning no image.
    ''' </summary>
    Private Shared Function getCatImageIndex(ByVal sfg As ersMessageTypeGroups) As Integer
        Select Case sfg
            Case ersMessageTypeGroups.MessageActions : Return 0
            Case ersMessageTypeGroups.TimerActions : Return 1
            Case ersMessageTypeGroups.ImageActions : Return 2
            Case ersMessageTypeGroups.AudioActions : Return 3
            Case ersMessageTypeGroups.VideoActions : Return 4
            Case ersMessageTypeGroups.BackgroundLayout : Return 5
            Case ersMessageTypeGroups.TextLayout : Return 6
            Case ersMessageTypeGroups.ClientInput : Return 7
            Case ersMessageTypeGroups.Scripting : Return 8
            Case ersMessageTypeGroups.Connectivity : Return 9
            Case ersMessageTypeGroups.HomeAutomation : Return 10
            Case ersMessageTypeGroups.Variables : Return 11
            Case Else : Return -1
        End Select
    End Function


    Public Shared Sub tvScrollToTop(ByVal tv As TreeView)
        If tv.Nodes.Count > 0 Then
            Dim t As TreeNode = tv.Nodes.Item(0)
            If Not t Is Nothing Then
                t.EnsureVisible()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when a function leaf is selected; no selection or a top-level group node
    ''' both count as a category.
    ''' </summary>
    Public Shared Function categorySelected(ByVal tv As TreeView) As Boolean
        If tv.SelectedNode Is Nothing Then
            Return True
        ElseIf tv.SelectedNode.Parent Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
