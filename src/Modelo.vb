''' <summary>The volume model's driver: runs a tactic through the scoring and share stages.</summary>
Public Module Modelo

    ''' <summary>Saves the changed VVSR_PROCESSING rows (key OUTL_ID, Ref_Prod, TACTIC_ID).</summary>
    Public Function BatchUpdate_VVSR_PROCESSING(ByVal table As DataTable, ByVal mode As Integer) As Boolean
        Return BD.SaveChanges(table, "VVSR_PROCESSING")
    End Function

End Module
