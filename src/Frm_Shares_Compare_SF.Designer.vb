<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Shares_Compare_SF
    Inherits frmCompare2tactics

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Frm_Shares_Compare_SF
        '
        Me.Name = "Frm_Shares_Compare_SF"
        Me.Text = "Compare shares between 2 tactics"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
