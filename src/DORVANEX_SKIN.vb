''' <summary>The company skin of the program's forms.</summary>
Public Module DORVANEX_SKIN

    Public Sub DORVANEX_background(ByVal frm As Form, ByVal s As String)
        frm.BackColor = Color.WhiteSmoke
    End Sub

End Module
