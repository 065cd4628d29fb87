''' <summary>Access-style helpers the program calls as AccessFunctions.X or bare.</summary>
Public Module AccessFunctions

    ''' <summary>ifNull when value is Nothing or DBNull, else value.</summary>
    Public Function NZ(ByVal value As Object, ByVal ifNull As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return ifNull
        Return value
    End Function

End Module
