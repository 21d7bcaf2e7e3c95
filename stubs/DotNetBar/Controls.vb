' Stand-in for the DevComponents DotNetBar control library: the controls of DotNetBar.Controls that
' src/ uses, each a plain Windows Forms control.
Namespace DotNetBar.Controls
    ''' <summary>Draws Value against Maximum in ChunkColor, and Text over it when TextVisible.</summary>
    Public Class ProgressBarX
        Inherits Control
        Private ValueNow As Integer
        Private MaximumNow As Integer = 100
        Private TextShown As Boolean
        Public Property BackgroundStyle As New ElementStyle
        Public Property ChunkColor As Color = SystemColors.Highlight
        Public Property ChunkColor2 As Color
        ''' <summary>
        ''' ColorTable is stored but never read in this stub. The bar is always drawn from
        ''' ChunkColor and ChunkColor2, whereas in DotNetBar ColorTable selects the bar's colour
        ''' scheme.
        ''' </summary>
        Public Property ColorTable As eProgressBarItemColor

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property Value As Integer
            Get
                Return ValueNow
            End Get
            Set(ByVal value As Integer)
                ValueNow = value
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return MaximumNow
            End Get
            Set(ByVal value As Integer)
                MaximumNow = value
                Invalidate()
            End Set
        End Property

        Public Property TextVisible As Boolean
            Get
                Return TextShown
            End Get
            Set(ByVal value As Boolean)
                TextShown = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            BackgroundStyle.Paint(e.Graphics, ClientRectangle)
            Dim Chunk As Integer = If(MaximumNow > 0, CInt(CLng(Width - 4) * Math.Max(0, Math.Min(ValueNow, MaximumNow)) \ MaximumNow), 0)
            PaintGradient(e.Graphics, New Rectangle(2, 2, Chunk, Height - 4), ChunkColor, ChunkColor2, 90, Color.Empty)
            If TextShown Then TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor)
        End Sub
    End Class

    Public Class GroupPanel
        Inherits Panel
        Public Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Style, CanvasColor and ColorSchemeStyle are kept but unused. Only BackgroundStyle is
        ''' painted, and the panel's Text is not drawn as a caption, unlike DotNetBar's GroupPanel.
        ''' </summary>
        Public Property Style As New ElementStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            BackgroundStyle.Paint(e.Graphics, ClientRectangle)
        End Sub
    End Class

    ''' <summary>Checks on click (AutoCheckOnClick) and raises CheckedChanged.</summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Public Property FocusCuesEnabled As Boolean

        Public Sub New()
            BackColor = Color.Transparent
        End Sub

        Public Property AutoCheckOnClick As Boolean
            Get
                Return AutoCheck
            End Get
            Set(ByVal value As Boolean)
                AutoCheck = value
            End Set
        End Property
    End Class

    ''' <summary>A text box that raises ButtonCustomClick when ButtonCustom's shortcut key is pressed in it.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Public Property Border As New ElementStyle
        Public Property ButtonCustom As New InputButton
        Public Event ButtonCustomClick As EventHandler

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyData <> CType(ButtonCustom.Shortcut, Keys) Then Exit Sub
            e.Handled = True
            RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
