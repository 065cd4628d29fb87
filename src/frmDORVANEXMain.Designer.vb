<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Tactics = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OutletReview = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TradeArea = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OutletData = New System.Windows.Forms.ToolStripButton()
        Me.TSB_StreetView = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Quad = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ExecSummary = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Layers = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Gaps = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_CBO_EDS = New System.Windows.Forms.ToolStripComboBox()
        Me.TS_TXT_ACTIVE_CASE = New System.Windows.Forms.ToolStripTextBox()
        Me.GMapControl1 = New GMap.NET.WindowsForms.GMapControl()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Tactics, Me.TSB_OutletReview, Me.TSB_TradeArea, Me.TSB_OutletData, Me.TSB_StreetView, Me.TSB_Quad, Me.TSB_ExecSummary, Me.TSB_Layers, Me.TSB_Gaps, Me.ToolStripSeparator1, Me.TS_CBO_EDS, Me.TS_TXT_ACTIVE_CASE})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1184, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'TSB_Tactics
        '
        Me.TSB_Tactics.Name = "TSB_Tactics"
        Me.TSB_Tactics.Text = "Tactics"
        '
        'TSB_OutletReview
        '
        Me.TSB_OutletReview.Name = "TSB_OutletReview"
        Me.TSB_OutletReview.Text = "Outlet review"
        '
        'TSB_TradeArea
        '
        Me.TSB_TradeArea.Name = "TSB_TradeArea"
        Me.TSB_TradeArea.Text = "Trade area"
        '
        'TSB_OutletData
        '
        Me.TSB_OutletData.Name = "TSB_OutletData"
        Me.TSB_OutletData.Text = "Outlet data"
        '
        'TSB_StreetView
        '
        Me.TSB_StreetView.Name = "TSB_StreetView"
        Me.TSB_StreetView.Text = "Street View"
        '
        'TSB_Quad
        '
        Me.TSB_Quad.Name = "TSB_Quad"
        Me.TSB_Quad.Text = "Quad analysis"
        '
        'TSB_ExecSummary
        '
        Me.TSB_ExecSummary.Name = "TSB_ExecSummary"
        Me.TSB_ExecSummary.Text = "Executive summary"
        '
        'TSB_Layers
        '
        Me.TSB_Layers.Name = "TSB_Layers"
        Me.TSB_Layers.Text = "Layers"
        '
        'TSB_Gaps
        '
        Me.TSB_Gaps.Name = "TSB_Gaps"
        Me.TSB_Gaps.Text = "Gap analysis"
        '
        'TS_CBO_EDS
        '
        Me.TS_CBO_EDS.Name = "TS_CBO_EDS"
        Me.TS_CBO_EDS.Size = New System.Drawing.Size(220, 25)
        '
        'TS_TXT_ACTIVE_CASE
        '
        Me.TS_TXT_ACTIVE_CASE.Name = "TS_TXT_ACTIVE_CASE"
        Me.TS_TXT_ACTIVE_CASE.ReadOnly = True
        Me.TS_TXT_ACTIVE_CASE.Size = New System.Drawing.Size(180, 25)
        Me.TS_TXT_ACTIVE_CASE.TextBox.MinimumSize = New System.Drawing.Size(180, 0)
        Me.TS_TXT_ACTIVE_CASE.TextBox.MaximumSize = New System.Drawing.Size(180, 0)
        '
        'GMapControl1
        '
        Me.GMapControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GMapControl1.Location = New System.Drawing.Point(0, 25)
        Me.GMapControl1.Name = "GMapControl1"
        Me.GMapControl1.Size = New System.Drawing.Size(1184, 736)
        Me.GMapControl1.TabIndex = 1
        '
        'frmDORVANEXMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 761)
        Me.Controls.Add(Me.GMapControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmDORVANEXMain"
        Me.Text = "DRANENIX"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Tactics As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OutletReview As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TradeArea As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OutletData As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_StreetView As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Quad As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ExecSummary As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Layers As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Gaps As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_CBO_EDS As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TS_TXT_ACTIVE_CASE As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GMapControl1 As GMap.NET.WindowsForms.GMapControl
End Class
