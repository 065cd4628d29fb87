Namespace DORVANEX_TREEVIEW

    ''' <summary>The tree-view helper Frm_Overlay_Control declares (TreeViewColumns1) and never uses: no members.</summary>
    Public Class DORVANEX_TREEVIEW
    End Class

End Namespace
