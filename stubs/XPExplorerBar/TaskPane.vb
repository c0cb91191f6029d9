' Stand-in for XPExplorerBar's TaskPane (the library is not served and runs on Windows only).
' Only what MainMenu uses: a scrolling panel that stacks its Expandos from top to bottom in the
' order they were added, 12 px apart, across the width left beside the scroll bar, and stacks them
' again when one collapses or expands.

Public Class TaskPane
    Inherits Panel
    Implements ISupportInitialize

    Private Const Gap As Integer = 12
    Private initializing As Boolean
    Private stacking As Boolean

    Public Sub New()
        AutoScroll = True
        BackColor = Color.FromArgb(123, 162, 231)
    End Sub

    ''' <summary>The pane's Expandos; AddRange puts them into Controls in the given order.</summary>
    Public ReadOnly Property Expandos As ControlCollection
        Get
            Return Controls
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        initializing = False
        PerformLayout()
    End Sub

    Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
        Stack()
        MyBase.OnLayout(levent)
        ' the base layout shows or hides the scroll bar (and moves the anchored groups): stack again
        ' in the width that is left
        Stack()
    End Sub

    Private Sub Stack()
        If initializing OrElse stacking Then Return
        stacking = True
        Try
            Dim y As Integer = Gap + AutoScrollPosition.Y
            Dim w As Integer = Math.Max(0, Math.Min(ClientSize.Width, DisplayRectangle.Width) - 2 * Gap)
            For Each c As Control In Controls
                Dim ex As Expando = TryCast(c, Expando)
                If ex IsNot Nothing AndAlso ex.Visible Then
                    ex.SetBounds(Gap + AutoScrollPosition.X, y, w, ex.CurrentHeight)
                    y += ex.Height + Gap
                End If
            Next
        Finally
            stacking = False
        End Try
    End Sub

End Class
