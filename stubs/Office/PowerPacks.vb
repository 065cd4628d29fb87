' Stand-in for Microsoft.VisualBasic.PowerPacks.ShapeContainer (Visual Basic Power Packs), which
' FRMintemedio.Designer.vb creates and sets Location, Margin, Name, Size, TabIndex and TabStop on.
' The designer never adds it to the form's Controls, so a plain Control is all it needs.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
    End Class

End Namespace
