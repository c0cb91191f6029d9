' Stand-in for XPExplorerBar's Expando (the library is not served and runs on Windows only).
' Only what MainMenu uses: a group with a title bar (TitleImage and Text) over its items. A left
' click on the title bar raises Click and MouseClick first and toggles Collapsed after them, as the
' menu's handlers expect; collapsed, only the title bar shows, expanded the group is ExpandedHeight
' high. ExpandedHeight scales with the form's AutoScale, as the items' places do, so the last item
' stays inside the group under another font. Animate, AutoLayout and SpecialGroup are kept;
' SpecialGroup only colours the title bar.

Public Class Expando
    Inherits Control
    Implements ISupportInitialize

    Private Const TitleHeight As Integer = 23
    Private _collapsed As Boolean
    Private _expandedHeight As Integer = 100
    Private _titleImage As Image
    Private initializing As Boolean

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        BackColor = Color.FromArgb(214, 223, 247)
    End Sub

    Public Property Animate As Boolean
    Public Property AutoLayout As Boolean
    Public Property SpecialGroup As Boolean

    Public Property Collapsed As Boolean
        Get
            Return _collapsed
        End Get
        Set(ByVal value As Boolean)
            If value = _collapsed Then Return
            _collapsed = value
            If Not initializing Then Height = CurrentHeight
        End Set
    End Property

    Public Property ExpandedHeight As Integer
        Get
            Return _expandedHeight
        End Get
        Set(ByVal value As Integer)
            _expandedHeight = value
            If Not initializing AndAlso Not _collapsed Then Height = value
        End Set
    End Property

    Public Property TitleImage As Image
        Get
            Return _titleImage
        End Get
        Set(ByVal value As Image)
            _titleImage = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The group's items; AddRange puts them into Controls.</summary>
    Public ReadOnly Property Items As ControlCollection
        Get
            Return Controls
        End Get
    End Property

    ''' <summary>The title bar's height when collapsed, else ExpandedHeight.</summary>
    Friend ReadOnly Property CurrentHeight As Integer
        Get
            Return If(_collapsed, TitleHeight, _expandedHeight)
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        initializing = False
        Height = CurrentHeight
    End Sub

    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        If (specified And BoundsSpecified.Height) <> 0 Then _expandedHeight = CInt(Math.Round(_expandedHeight * factor.Height))
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = MouseButtons.Left AndAlso e.Y < TitleHeight Then Collapsed = Not Collapsed
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim bar As New Rectangle(0, 0, Width, TitleHeight)
        Dim barColor As Color = If(SpecialGroup, Color.FromArgb(33, 93, 198), Color.White)
        Dim textColor As Color = If(SpecialGroup, Color.White, Color.FromArgb(33, 93, 198))
        Using b As New SolidBrush(barColor)
            g.FillRectangle(b, bar)
        End Using
        Dim x As Integer = 4
        If _titleImage IsNot Nothing Then
            g.DrawImage(_titleImage, New Rectangle(x, 2, TitleHeight - 4, TitleHeight - 4))
            x += TitleHeight
        End If
        Using f As New Font(Font, FontStyle.Bold)
            TextRenderer.DrawText(g, Text, f, New Rectangle(x, 0, Width - x - TitleHeight, TitleHeight), textColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Using
        ' the chevron: pointing down when collapsed, up when expanded
        Dim cx As Integer = Width - TitleHeight \ 2 - 2, cy As Integer = TitleHeight \ 2
        Dim pts As Point() = If(_collapsed,
            New Point() {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 3)},
            New Point() {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 3)})
        Using b As New SolidBrush(textColor)
            g.FillPolygon(b, pts)
        End Using
    End Sub

End Class
