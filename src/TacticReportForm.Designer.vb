<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TacticReportForm
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TS_LBL_Product = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_Products = New System.Windows.Forms.ToolStripComboBox()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_Product, Me.TS_cbo_Products})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TS_LBL_Product
        '
        Me.TS_LBL_Product.Name = "TS_LBL_Product"
        Me.TS_LBL_Product.Text = "Product"
        '
        'TS_cbo_Products
        '
        Me.TS_cbo_Products.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TS_cbo_Products.Name = "TS_cbo_Products"
        '
        'TacticReportForm
        '
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "TacticReportForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TS_LBL_Product As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_Products As System.Windows.Forms.ToolStripComboBox
End Class
