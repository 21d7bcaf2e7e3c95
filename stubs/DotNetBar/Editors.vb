' Stand-in for the DevComponents DotNetBar control library: its IntegerInput editor, a NumericUpDown
' whose Value is an Integer the user can type or spin.
Namespace Editors
    Public Class IntegerInput
        Inherits NumericUpDown
        Public Property BackgroundStyle As New DotNetBar.ElementStyle
        Public Property ButtonFreeText As New DotNetBar.InputButton
        Public Property ShowUpDown As Boolean

        Public Sub New()
            Maximum = Integer.MaxValue
        End Sub

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(ByVal value As Integer)
                MyBase.Value = value
            End Set
        End Property
    End Class
End Namespace
