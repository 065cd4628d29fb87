' Stand-in for Syncfusion.Windows.Forms (Syncfusion.Shared.Base): MetroForm is a plain Form that keeps
' its caption and colour settings; CaptionImage is kept only; ColorPickerButton is a Button with a
' ColorDialog behind it.
Namespace Syncfusion.Windows.Forms

    Public Class MetroForm
        Inherits Form

        Public Property BorderColor As Color
        Public Property BorderThickness As Integer
        Public Property CaptionBarColor As Color
        Public Property CaptionBarHeight As Integer
        Public Property CaptionFont As Font
        Public Property CaptionForeColor As Color
        Public Property MetroColor As Color
        Public ReadOnly Property CaptionImages As New List(Of CaptionImage)

        Public Property ShowMaximizeBox As Boolean
            Get
                Return MaximizeBox
            End Get
            Set(ByVal value As Boolean)
                MaximizeBox = value
            End Set
        End Property
    End Class

    Public Class CaptionImage
        Public Property Image As Image
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
    End Class

    Public Class ColorPickerButton
        Inherits Button

        Private _selected As Color = Color.Empty

        Public Property BeforeTouchSize As Size
        Public Property MetroColor As Color
        Public Property SelectedAsBackcolor As Boolean

        Public Property SelectedColor As Color
            Get
                Return _selected
            End Get
            Set(ByVal value As Color)
                _selected = value
                If SelectedAsBackcolor Then BackColor = value
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog()
                dlg.Color = _selected
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub
    End Class

    Public Enum GridVisualStyles
        SystemTheme
    End Enum

End Namespace
