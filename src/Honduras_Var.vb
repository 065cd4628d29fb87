''' <summary>Helpers the market code calls as Honduras_Var.X.</summary>
Public Module Honduras_Var

    Public Function IIf(ByVal condition As Boolean, ByVal truePart As Object, ByVal falsePart As Object) As Object
        Return Interaction.IIf(condition, truePart, falsePart)
    End Function

End Module
