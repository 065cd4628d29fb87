' Stand-in for Syncfusion.Drawing (Syncfusion.Shared.Base): BrushInfo and GradientStyle keep the
' colours the forms give them; the tree and grid of this stub paint with them.
Imports System.Drawing.Drawing2D

Namespace Syncfusion.Drawing

    Public Enum GradientStyle
        None
        Vertical
        ForwardDiagonal
    End Enum

    Public Class BrushInfo
        Public Sub New(ByVal color As Color)
            BackColor = color
            ForeColor = color
            GradientStyle = GradientStyle.None
        End Sub

        Public Sub New(ByVal style As GradientStyle, ByVal color1 As Color, ByVal color2 As Color)
            GradientStyle = style
            BackColor = color1
            ForeColor = color2
        End Sub

        Public ReadOnly Property BackColor As Color
        Public ReadOnly Property ForeColor As Color
        Public ReadOnly Property GradientStyle As GradientStyle

        ''' <summary>Fills a rectangle with this brush (solid, or a two-colour gradient).</summary>
        Friend Sub Fill(ByVal g As Graphics, ByVal rect As Rectangle)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            If GradientStyle = GradientStyle.None OrElse BackColor = ForeColor Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, rect)
                End Using
            Else
                Dim mode As LinearGradientMode = If(GradientStyle = GradientStyle.Vertical, LinearGradientMode.Vertical, LinearGradientMode.ForwardDiagonal)
                Using b As New LinearGradientBrush(rect, BackColor, ForeColor, mode)
                    g.FillRectangle(b, rect)
                End Using
            End If
        End Sub
    End Class

End Namespace
