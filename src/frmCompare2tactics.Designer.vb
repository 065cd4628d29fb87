<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompare2tactics
    Inherits TacticReportForm

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TS_LBL_TacticA = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_TacticA = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_LBL_TacticB = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_TacticB = New System.Windows.Forms.ToolStripComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_TacticA, Me.TS_cbo_TacticA, Me.TS_LBL_TacticB, Me.TS_cbo_TacticB})
        '
        'TS_LBL_TacticA
        '
        Me.TS_LBL_TacticA.Name = "TS_LBL_TacticA"
        Me.TS_LBL_TacticA.Text = "Tactic A"
        '
        'TS_cbo_TacticA
        '
        Me.TS_cbo_TacticA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TS_cbo_TacticA.Name = "TS_cbo_TacticA"
        Me.TS_cbo_TacticA.Size = New System.Drawing.Size(200, 25)
        '
        'TS_LBL_TacticB
        '
        Me.TS_LBL_TacticB.Name = "TS_LBL_TacticB"
        Me.TS_LBL_TacticB.Text = "Tactic B"
        '
        'TS_cbo_TacticB
        '
        Me.TS_cbo_TacticB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TS_cbo_TacticB.Name = "TS_cbo_TacticB"
        Me.TS_cbo_TacticB.Size = New System.Drawing.Size(200, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        '
        'frmCompare2tactics
        '
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.SetChildIndex(Me.ToolStrip1, 1)
        Me.Name = "frmCompare2tactics"
        Me.Text = "Compare two tactics"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS_LBL_TacticA As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_TacticA As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_LBL_TacticB As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_TacticB As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
