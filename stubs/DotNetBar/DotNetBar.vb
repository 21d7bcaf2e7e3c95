' Stand-in for the DevComponents DotNetBar control library: the types and members that src/ uses,
' each a plain Windows Forms control. Style settings are kept; the gradients and borders are drawn.
Namespace DotNetBar
    Public Enum eTabStripStyle
        Office2007Document
    End Enum
    Public Enum eTabLayoutType
        FixedWithNavigationBox
    End Enum
    Public Enum eBorderType
        SingleLine
    End Enum
    <Flags()> Public Enum eBorderSide
        Left = 1
        Top = 2
        Right = 4
        Bottom = 8
    End Enum
    Public Enum eCornerType
        Square
    End Enum
    Public Enum eShortcut
        F2 = Keys.F2
    End Enum
    Public Enum eTabItemColor
        Yellow
    End Enum
    Public Enum eStyleTextAlignment
        Center
    End Enum
    Public Enum eButtonColor
        GreenWithBackground
        Orange
        OrangeWithBackground
    End Enum
    Public Enum eDotNetBarStyle
        Office2007
    End Enum
    Public Enum eProgressBarItemColor
        Normal
    End Enum

    ''' <summary>Colours and borders of a control's background.</summary>
    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderTopWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextColor As Color

        ''' <summary>Fills the bounds with BackColor (to BackColor2, top down) and frames them in BorderColor.</summary>
        Friend Sub Paint(ByVal Graphics As Graphics, ByVal Bounds As Rectangle)
            PaintGradient(Graphics, Bounds, BackColor, BackColor2, 90, BorderColor)
        End Sub
    End Class

    Public Class ColorEx
        Public Property Color As Color
    End Class

    ''' <summary>The style of a tab's panel.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public Property BackColor1 As New ColorEx
        Public Property BackColor2 As New ColorEx
        Public Property BorderColor As New ColorEx
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide
        Public Property GradientAngle As Integer
    End Class

    ''' <summary>A button's shortcut key and tooltip.</summary>
    Public Class InputButton
        Public Property Shortcut As eShortcut
        Public Property Tooltip As String
    End Class

    Friend Module Painting
        Sub PaintGradient(ByVal Graphics As Graphics, ByVal Bounds As Rectangle, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Angle As Integer, ByVal Border As Color)
            If Bounds.Width <= 0 OrElse Bounds.Height <= 0 OrElse Color1.IsEmpty Then Exit Sub
            Using Brush As New LinearGradientBrush(Bounds, Color1, If(Color2.IsEmpty, Color1, Color2), Angle)
                Graphics.FillRectangle(Brush, Bounds)
            End Using
            If Border.IsEmpty Then Exit Sub
            Using Pen As New Pen(Border)
                Graphics.DrawRectangle(Pen, Bounds.X, Bounds.Y, Bounds.Width - 1, Bounds.Height - 1)
            End Using
        End Sub
    End Module

    Public Class Office2007Form
        Inherits Form
        ''' <summary>
        ''' CaptionFont is stored but unused, so the form keeps the standard Windows caption,
        ''' whereas DotNetBar's Office2007Form draws its own caption.
        ''' </summary>
        Public Property CaptionFont As Font
    End Class

    Public Class LabelX
        Inherits Label
        ''' <summary>
        ''' BackgroundStyle is kept but never painted in this stub, unlike DotNetBar's LabelX, which
        ''' draws it behind the text.
        ''' </summary>
        Public Property BackgroundStyle As New ElementStyle

        Public Sub New()
            BackColor = Color.Transparent
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        ''' <summary>
        ''' ColorTable is stored but ignored, so the button looks like a plain Windows Forms Button
        ''' rather than taking the chosen DotNetBar colour scheme.
        ''' </summary>
        Public Property ColorTable As eButtonColor
    End Class

    Public Class TabItem
        Inherits Component
        Public Property AttachedControl As Control
        Public Property Checked As Boolean
        Public Property Name As String
        Public Property PredefinedColor As eTabItemColor
        Public Property Text As String

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub
    End Class

    Public Class TabControlPanel
        Inherits Panel
        Public Property Style As New ItemStyle
        Public Property TabItem As TabItem

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            PaintGradient(e.Graphics, ClientRectangle, Style.BackColor1.Color, Style.BackColor2.Color, Style.GradientAngle, Style.BorderColor.Color)
        End Sub
    End Class

    ''' <summary>Tabs in a strip along the top; the selected tab's panel fills the rest.</summary>
    Public Class TabControl
        Inherits Panel
        Implements ISupportInitialize
        Private Const StripHeight As Integer = 26
        Private SelectedIndex As Integer
        ''' <summary>
        ''' CanReorderTabs, Style and TabLayoutType are kept but have no effect here: tabs cannot be
        ''' dragged into a new order and no navigation box is drawn, as they would be in DotNetBar.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType
        Public ReadOnly Property Tabs As New List(Of TabItem)

        Public Sub New()
            Padding = New Padding(0, StripHeight, 0, 0)
            DoubleBuffered = True
        End Sub

        Public Property SelectedTabIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(ByVal value As Integer)
                SelectedIndex = value
                For Index As Integer = 0 To Tabs.Count - 1
                    Tabs(Index).AttachedControl.Visible = Index = value
                Next
                Invalidate()
            End Set
        End Property

        Private Function TabFont(ByVal Index As Integer) As Font
            Return If(Index = SelectedIndex AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
        End Function

        Private Function TabBounds(ByVal Index As Integer) As Rectangle
            Dim Left As Integer = 0
            For Each Before As Integer In Enumerable.Range(0, Index)
                Left += TabWidth(Before)
            Next
            Return New Rectangle(Left, 2, TabWidth(Index), StripHeight - 2)
        End Function

        Private Function TabWidth(ByVal Index As Integer) As Integer
            Return TextRenderer.MeasureText(Tabs(Index).Text, TabFont(Index)).Width + 16
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Index As Integer = 0 To Tabs.Count - 1
                Dim Panel As TabControlPanel = TryCast(Tabs(Index).AttachedControl, TabControlPanel)
                Dim Fill As Color = If(Panel Is Nothing, SystemColors.Control, Panel.Style.BackColor1.Color)
                PaintGradient(e.Graphics, TabBounds(Index), If(Index = SelectedIndex, Fill, SystemColors.ControlLight), Color.Empty, 90, SystemColors.ControlDark)
                TextRenderer.DrawText(e.Graphics, Tabs(Index).Text, TabFont(Index), TabBounds(Index), ForeColor)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Index As Integer = 0 To Tabs.Count - 1
                If TabBounds(Index).Contains(e.Location) Then SelectedTabIndex = Index
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SelectedTabIndex = SelectedIndex
        End Sub
    End Class
End Namespace
