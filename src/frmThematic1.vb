''' <summary>The legend of the 5-band thematic map (Utilities.Create_Marker_Theme): each band's limits beside its colour.</summary>
Public Class frmThematic1
    Inherits Form

    Friend lbl1, lbl2, lbl3, lbl4, lbl5 As Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(220, 130)
        Dim bands = {Color.Red, Color.Orange, Color.Yellow, Color.Green, Color.Blue}
        Dim labels(4) As Label
        For i = 0 To 4
            Controls.Add(New Panel With {.BackColor = bands(i), .Location = New Point(8, 8 + i * 24), .Size = New Size(16, 16)})
            labels(i) = New Label With {.Location = New Point(32, 8 + i * 24), .AutoSize = True}
            Controls.Add(labels(i))
        Next
        lbl1 = labels(0) : lbl2 = labels(1) : lbl3 = labels(2) : lbl4 = labels(3) : lbl5 = labels(4)
    End Sub

End Class
