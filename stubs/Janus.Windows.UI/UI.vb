' Stand-in for Janus.Windows.UI: only what the application uses.
Imports System.ComponentModel

Namespace Global.Janus.Windows.UI
    Public Enum BorderStyle
        [Default]
        None
    End Enum

    Public Enum Appearance
        Normal
        Flat
        FlatBorderless
    End Enum
End Namespace

Namespace Global.Janus.Windows.UI.Tab
    Public Class TabCancelEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Page As UITabPage
        Public Sub New(page As UITabPage)
            Me.Page = page
        End Sub
    End Class

    ''' <summary>A TabControl that raises ChangingSelectedTab (cancellable) before a page is selected.</summary>
    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize

        Public Event ChangingSelectedTab As EventHandler(Of TabCancelEventArgs)
        Public Property ImageSize As Size

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            Dim page As UITabPage = TryCast(e.TabPage, UITabPage)
            If page IsNot Nothing AndAlso ChangingCancelled(page) Then e.Cancel = True
        End Sub

        ''' <summary>Raises ChangingSelectedTab for a page, also one selected while this has no window (TabControl skips OnSelecting then); True when cancelled.</summary>
        Friend Function ChangingCancelled(page As UITabPage) As Boolean
            Dim a As New TabCancelEventArgs(page)
            RaiseEvent ChangingSelectedTab(Me, a)
            Return a.Cancel
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UITabPage
        Inherits TabPage

        ''' <summary>True when this is the selected page of its UITab; setting True selects it.</summary>
        Public Property Selected As Boolean
            Get
                Dim t As TabControl = TryCast(Parent, TabControl)
                Return t IsNot Nothing AndAlso t.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                Dim t As TabControl = TryCast(Parent, TabControl)
                If value AndAlso TypeOf t Is UITab AndAlso Not t.IsHandleCreated AndAlso t.SelectedTab IsNot Me AndAlso CType(t, UITab).ChangingCancelled(Me) Then Return
                If value AndAlso t IsNot Nothing Then t.SelectedTab = Me
            End Set
        End Property
    End Class
End Namespace
