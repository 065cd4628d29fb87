Partial Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSelected_TS_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllEmptyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintBlankFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.gbTipoOperacion = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.RadioButtonDORVANEX30 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX31 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX32 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX1 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX3 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX6 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX21 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX22 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX23 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX7 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX19 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX20 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX24 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX25 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX26 = New DRANENIX.RadioButtonDORVANEX()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.RadioButtonDORVANEX10 = New DRANENIX.RadioButtonDORVANEX()
        Me.lblLayout3 = New System.Windows.Forms.Label()
        Me.lblLayout2 = New System.Windows.Forms.Label()
        Me.lblLayout1 = New System.Windows.Forms.Label()
        Me.lblLayout0 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.RadioButtonDORVANEX52 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX44 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX45 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX46 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX51 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX53 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX81 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX82 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX2 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX4 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX5 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX14 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX15 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX16 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX17 = New DRANENIX.RadioButtonDORVANEX()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.RadioButtonDORVANEX18 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX62 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX63 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX64 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX65 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX66 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX67 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX42 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX36 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX37 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX38 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX39 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX40 = New DRANENIX.RadioButtonDORVANEX()
        Me.RadioButtonDORVANEX41 = New DRANENIX.RadioButtonDORVANEX()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.gbTipoOperacion.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1120, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.CopyClipboardToolStripMenuItem, Me.PrintAllToolStripMenuItem, Me.PrintSelected_TS_MenuItem, Me.PrintAllEmptyToolStripMenuItem, Me.PrintBlankFormToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        '
        'CopyClipboardToolStripMenuItem
        '
        Me.CopyClipboardToolStripMenuItem.Name = "CopyClipboardToolStripMenuItem"
        Me.CopyClipboardToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CopyClipboardToolStripMenuItem.Text = "Copy to Clipboard"
        '
        'PrintAllToolStripMenuItem
        '
        Me.PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        Me.PrintAllToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintAllToolStripMenuItem.Text = "Print All"
        '
        'PrintSelected_TS_MenuItem
        '
        Me.PrintSelected_TS_MenuItem.Name = "PrintSelected_TS_MenuItem"
        Me.PrintSelected_TS_MenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintSelected_TS_MenuItem.Text = "Print Selected"
        '
        'PrintAllEmptyToolStripMenuItem
        '
        Me.PrintAllEmptyToolStripMenuItem.Name = "PrintAllEmptyToolStripMenuItem"
        Me.PrintAllEmptyToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintAllEmptyToolStripMenuItem.Text = "Print All Empty"
        '
        'PrintBlankFormToolStripMenuItem
        '
        Me.PrintBlankFormToolStripMenuItem.Name = "PrintBlankFormToolStripMenuItem"
        Me.PrintBlankFormToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrintBlankFormToolStripMenuItem.Text = "Print Blank Form"
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 301)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument2
        '
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'PageSetupDialog2
        '
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 301)
        Me.PrintPreviewDialog2.Document = Me.PrintDocument2
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'ToolTip1
        '
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label111)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Label112)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Label113)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Label114)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1120, 1515)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel4.Controls.Add(Me.Label102)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Label101)
        Me.Panel4.Controls.Add(Me.TextBox51)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label98)
        Me.Panel4.Controls.Add(Me.TextBox13)
        Me.Panel4.Controls.Add(Me.CheckBox46)
        Me.Panel4.Controls.Add(Me.TextBox14)
        Me.Panel4.Controls.Add(Me.CheckBox45)
        Me.Panel4.Controls.Add(Me.TextBox15)
        Me.Panel4.Controls.Add(Me.TextBox16)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.TextBox26)
        Me.Panel4.Controls.Add(Me.TextBox25)
        Me.Panel4.Controls.Add(Me.Label97)
        Me.Panel4.Controls.Add(Me.TextBox24)
        Me.Panel4.Controls.Add(Me.TextBox23)
        Me.Panel4.Controls.Add(Me.CheckBox18)
        Me.Panel4.Controls.Add(Me.Label104)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.TextBox3)
        Me.Panel4.Controls.Add(Me.TextBox5)
        Me.Panel4.Controls.Add(Me.TextBox6)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.CheckBox2)
        Me.Panel4.Controls.Add(Me.CheckBox4)
        Me.Panel4.Controls.Add(Me.CheckBox3)
        Me.Panel4.Controls.Add(Me.Label56)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label110)
        Me.Panel4.Controls.Add(Me.Label95)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label94)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.TextBox19)
        Me.Panel4.Controls.Add(Me.Label108)
        Me.Panel4.Controls.Add(Me.TextBox18)
        Me.Panel4.Controls.Add(Me.TextBox4)
        Me.Panel4.Controls.Add(Me.TextBox17)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.Label107)
        Me.Panel4.Controls.Add(Me.Label106)
        Me.Panel4.Controls.Add(Me.TextBox9)
        Me.Panel4.Controls.Add(Me.TextBox8)
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.CheckBox24)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(0, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(774, 515)
        Me.Panel4.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBox73)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.Label79)
        Me.Panel5.Controls.Add(Me.Label77)
        Me.Panel5.Controls.Add(Me.Label74)
        Me.Panel5.Controls.Add(Me.TextBox70)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.TextBox69)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.TextBox61)
        Me.Panel5.Controls.Add(Me.CheckBox10)
        Me.Panel5.Controls.Add(Me.CheckBox16)
        Me.Panel5.Controls.Add(Me.CheckBox17)
        Me.Panel5.Controls.Add(Me.CheckBox31)
        Me.Panel5.Controls.Add(Me.Label60)
        Me.Panel5.Controls.Add(Me.TextBox83)
        Me.Panel5.Controls.Add(Me.CheckBox21)
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Controls.Add(Me.Label83)
        Me.Panel5.Controls.Add(Me.Label82)
        Me.Panel5.Controls.Add(Me.Label81)
        Me.Panel5.Controls.Add(Me.TextBox78)
        Me.Panel5.Controls.Add(Me.TextBox76)
        Me.Panel5.Controls.Add(Me.TextBox75)
        Me.Panel5.Controls.Add(Me.Label80)
        Me.Panel5.Controls.Add(Me.TextBox52)
        Me.Panel5.Controls.Add(Me.TextBox53)
        Me.Panel5.Controls.Add(Me.TextBox54)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label89)
        Me.Panel5.Controls.Add(Me.Label90)
        Me.Panel5.Controls.Add(Me.Label91)
        Me.Panel5.Controls.Add(Me.Label70)
        Me.Panel5.Controls.Add(Me.CheckBox20)
        Me.Panel5.Controls.Add(Me.Label86)
        Me.Panel5.Controls.Add(Me.CheckBox41)
        Me.Panel5.Controls.Add(Me.CheckBox42)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(0, 560)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(774, 425)
        Me.Panel5.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label75)
        Me.Panel6.Controls.Add(Me.CheckBox9)
        Me.Panel6.Controls.Add(Me.CheckBox19)
        Me.Panel6.Controls.Add(Me.Label96)
        Me.Panel6.Controls.Add(Me.Label116)
        Me.Panel6.Controls.Add(Me.CheckBox32)
        Me.Panel6.Controls.Add(Me.CheckBox33)
        Me.Panel6.Controls.Add(Me.TextBox63)
        Me.Panel6.Controls.Add(Me.CheckBox34)
        Me.Panel6.Controls.Add(Me.TextBox62)
        Me.Panel6.Controls.Add(Me.CheckBox35)
        Me.Panel6.Controls.Add(Me.Label64)
        Me.Panel6.Controls.Add(Me.Label72)
        Me.Panel6.Controls.Add(Me.CheckBox36)
        Me.Panel6.Controls.Add(Me.TextBox68)
        Me.Panel6.Controls.Add(Me.CheckBox37)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.CheckBox38)
        Me.Panel6.Controls.Add(Me.CheckBox39)
        Me.Panel6.Controls.Add(Me.CheckBox40)
        Me.Panel6.Controls.Add(Me.Label65)
        Me.Panel6.Controls.Add(Me.TextBox64)
        Me.Panel6.Controls.Add(Me.Label67)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(0, 1010)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(774, 500)
        Me.Panel6.TabIndex = 6
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.gbTipoOperacion)
        Me.Panel8.Controls.Add(Me.GroupBox14)
        Me.Panel8.Controls.Add(Me.GroupBox1)
        Me.Panel8.Controls.Add(Me.GroupBox10)
        Me.Panel8.Controls.Add(Me.GroupBox5)
        Me.Panel8.Controls.Add(Me.GroupBox3)
        Me.Panel8.Controls.Add(Me.GroupBox16)
        Me.Panel8.Controls.Add(Me.GroupBox9)
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Controls.Add(Me.GroupBox2)
        Me.Panel8.Controls.Add(Me.GroupBox11)
        Me.Panel8.Controls.Add(Me.GroupBox7)
        Me.Panel8.Controls.Add(Me.Label115)
        Me.Panel8.Controls.Add(Me.Label117)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(780, 20)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(337, 932)
        Me.Panel8.TabIndex = 23
        '
        'gbTipoOperacion
        '
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX36)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX37)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX38)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX39)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX40)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX41)
        Me.gbTipoOperacion.Controls.Add(Me.RadioButtonDORVANEX42)
        Me.gbTipoOperacion.Location = New System.Drawing.Point(5, 5)
        Me.gbTipoOperacion.Name = "gbTipoOperacion"
        Me.gbTipoOperacion.Size = New System.Drawing.Size(160, 166)
        Me.gbTipoOperacion.TabIndex = 9
        Me.gbTipoOperacion.TabStop = False
        Me.gbTipoOperacion.Text = "Tipo Operación"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX30)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX31)
        Me.GroupBox14.Controls.Add(Me.RadioButtonDORVANEX32)
        Me.GroupBox14.Location = New System.Drawing.Point(170, 5)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox14.TabIndex = 10
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "T Ubicación"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX1)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX3)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDORVANEX6)
        Me.GroupBox1.Location = New System.Drawing.Point(170, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ubicación"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX24)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX25)
        Me.GroupBox10.Controls.Add(Me.RadioButtonDORVANEX26)
        Me.GroupBox10.Location = New System.Drawing.Point(5, 176)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Esquina"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX21)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX22)
        Me.GroupBox5.Controls.Add(Me.RadioButtonDORVANEX23)
        Me.GroupBox5.Location = New System.Drawing.Point(170, 187)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Separador C. Principal"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX7)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX19)
        Me.GroupBox3.Controls.Add(Me.RadioButtonDORVANEX20)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 267)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Separador C. Secund."
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX53)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX81)
        Me.GroupBox16.Controls.Add(Me.RadioButtonDORVANEX82)
        Me.GroupBox16.Location = New System.Drawing.Point(170, 278)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox16.TabIndex = 15
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Frente"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX15)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX16)
        Me.GroupBox9.Controls.Add(Me.RadioButtonDORVANEX17)
        Me.GroupBox9.Location = New System.Drawing.Point(5, 358)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Fondo"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX2)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX4)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX5)
        Me.GroupBox4.Controls.Add(Me.RadioButtonDORVANEX14)
        Me.GroupBox4.Controls.Add(Me.lblLayout0)
        Me.GroupBox4.Controls.Add(Me.lblLayout1)
        Me.GroupBox4.Controls.Add(Me.lblLayout2)
        Me.GroupBox4.Controls.Add(Me.lblLayout3)
        Me.GroupBox4.Location = New System.Drawing.Point(170, 369)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 106)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Disposición de Islas"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX52)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX44)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX45)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX46)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDORVANEX51)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 449)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 126)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Apariencia"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX18)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX62)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX63)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX64)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX65)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX66)
        Me.GroupBox11.Controls.Add(Me.RadioButtonDORVANEX67)
        Me.GroupBox11.Location = New System.Drawing.Point(170, 480)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(160, 126)
        Me.GroupBox11.TabIndex = 19
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Accesibilidad"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PictureBox3)
        Me.GroupBox7.Controls.Add(Me.RadioButtonDORVANEX10)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 611)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(325, 276)
        Me.GroupBox7.TabIndex = 20
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Foto"
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox73.Location = New System.Drawing.Point(318, 67)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(37, 21)
        Me.TextBox73.TabIndex = 429
        Me.TextBox73.Tag = "#NORMAL_OIL_CHANGE_BAYS"
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Document = Me.PrintDocument1
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(500, 403)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(50, 39)
        Me.PrintPreviewControl1.TabIndex = 424
        Me.PrintPreviewControl1.Visible = False
        Me.PrintPreviewControl1.Zoom = 0.02181818181818182R
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(7, 43)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(89, 18)
        Me.Label61.TabIndex = 293
        Me.Label61.Text = "Tipo"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(243, 16)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(111, 18)
        Me.Label79.TabIndex = 352
        Me.Label79.Text = "Cambio Aceites"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label77.Location = New System.Drawing.Point(244, 69)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(68, 18)
        Me.Label77.TabIndex = 349
        Me.Label77.Text = "C. Aceite"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(244, 93)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(69, 18)
        Me.Label74.TabIndex = 341
        Me.Label74.Text = "#CA/M"
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox70.Location = New System.Drawing.Point(318, 93)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(37, 21)
        Me.TextBox70.TabIndex = 340
        Me.TextBox70.Tag = "#OIL_CHANGE_VOL"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(11, 99)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(89, 18)
        Me.Label73.TabIndex = 339
        Me.Label73.Text = "#Lavados/Mes"
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox69.Location = New System.Drawing.Point(107, 99)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(50, 21)
        Me.TextBox69.TabIndex = 338
        Me.TextBox69.Tag = "#WSH_VOL"
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(6, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(209, 18)
        Me.Label59.TabIndex = 272
        Me.Label59.Text = "Lavado"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox61.Location = New System.Drawing.Point(110, 67)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(30, 21)
        Me.TextBox61.TabIndex = 279
        Me.TextBox61.Tag = "#WSH_BAYS"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox10.Location = New System.Drawing.Point(8, 228)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox10.TabIndex = 282
        Me.CheckBox10.Tag = "WSH_WAX"
        Me.CheckBox10.Text = "Cera"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox16.Location = New System.Drawing.Point(8, 158)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox16.TabIndex = 284
        Me.CheckBox16.Tag = "WSH_UNDERBODY"
        Me.CheckBox16.Text = "Chasis"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox17.Location = New System.Drawing.Point(8, 272)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox17.TabIndex = 286
        Me.CheckBox17.Tag = "WSH_BRUSH"
        Me.CheckBox17.Text = "Autom. Cepillo"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox31
        '
        Me.CheckBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox31.Location = New System.Drawing.Point(8, 136)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox31.TabIndex = 290
        Me.CheckBox31.Tag = "WSH_BY_HAND"
        Me.CheckBox31.Text = "A Mano"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(7, 69)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(89, 18)
        Me.Label60.TabIndex = 292
        Me.Label60.Text = "Garajes"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(621, 382)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(48, 20)
        Me.Label102.TabIndex = 400
        Me.Label102.Text = "Liquidos"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(621, 305)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(134, 16)
        Me.Label39.TabIndex = 344
        Me.Label39.Text = "Tipo Surtidor"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(621, 463)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(53, 20)
        Me.Label101.TabIndex = 398
        Me.Label101.Text = "P4"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox51.Location = New System.Drawing.Point(731, 417)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(24, 21)
        Me.TextBox51.TabIndex = 328
        Me.TextBox51.Tag = "#BYPASS_LANES"
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.Location = New System.Drawing.Point(712, 76)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(32, 21)
        Me.TextBox83.TabIndex = 381
        Me.TextBox83.Tag = "#DSL_BSNS_CREDIT_DAYS"
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(621, 356)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(134, 16)
        Me.Label40.TabIndex = 345
        Me.Label40.Text = "Disposición de Islas"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox21.Location = New System.Drawing.Point(648, 214)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(78, 21)
        Me.CheckBox21.TabIndex = 354
        Me.CheckBox21.Tag = "CREDIT_CARD_BANK"
        Me.CheckBox21.Text = "Crédito"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(597, 77)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 16)
        Me.Label84.TabIndex = 385
        Me.Label84.Text = "DIESEL "
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(621, 419)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(104, 16)
        Me.Label45.TabIndex = 360
        Me.Label45.Text = "Carriles de Paso"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(597, 55)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(67, 16)
        Me.Label83.TabIndex = 384
        Me.Label83.Text = "GASOLINA"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(713, 38)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(28, 15)
        Me.Label82.TabIndex = 383
        Me.Label82.Text = "Dias"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(673, 38)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(27, 15)
        Me.Label81.TabIndex = 382
        Me.Label81.Text = "%"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.Location = New System.Drawing.Point(668, 75)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(32, 21)
        Me.TextBox78.TabIndex = 380
        Me.TextBox78.Tag = "#DSL_BSNS_CREDIT_PCT"
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox76.Location = New System.Drawing.Point(712, 54)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(32, 21)
        Me.TextBox76.TabIndex = 379
        Me.TextBox76.Tag = "#GAS_CREDIT_DAYS"
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox75.Location = New System.Drawing.Point(668, 54)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(32, 21)
        Me.TextBox75.TabIndex = 378
        Me.TextBox75.Tag = "#GAS_CREDIT_PCT"
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(598, 16)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(144, 18)
        Me.Label80.TabIndex = 377
        Me.Label80.Text = "Ventas a Crédito"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(13, 326)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 20)
        Me.Label98.TabIndex = 388
        Me.Label98.Text = "Producto"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(135, 345)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(32, 21)
        Me.TextBox13.TabIndex = 166
        Me.TextBox13.Tag = "#GAS_ATTD_PUMPS"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox46.Location = New System.Drawing.Point(467, 448)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox46.TabIndex = 403
        Me.CheckBox46.Tag = "DSL_SELF_GRD2_PRICE_POST"
        Me.CheckBox46.UseVisualStyleBackColor = False
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(241, 345)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(32, 21)
        Me.TextBox14.TabIndex = 168
        Me.TextBox14.Tag = "#GAS_ATTD_CANOPY_FP"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox45.Location = New System.Drawing.Point(467, 422)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox45.TabIndex = 402
        Me.CheckBox45.Tag = "DSL_ATTD_GRD2_PRICE_POST"
        Me.CheckBox45.UseVisualStyleBackColor = False
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(288, 344)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(30, 21)
        Me.TextBox15.TabIndex = 169
        Me.TextBox15.Tag = "#GAS_ATTD_NO_CANOPY_FP"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(187, 345)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(32, 21)
        Me.TextBox16.TabIndex = 174
        Me.TextBox16.Tag = "#GAS_ATTD_NOZZLES"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(124, 326)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 20)
        Me.Label24.TabIndex = 183
        Me.Label24.Text = "Surtidor"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(176, 326)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 20)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Manguer"
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(135, 371)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(32, 21)
        Me.TextBox26.TabIndex = 192
        Me.TextBox26.Tag = "#GAS_SELF_PUMPS"
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(241, 371)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(32, 21)
        Me.TextBox25.TabIndex = 194
        Me.TextBox25.Tag = "#GAS_SELF_CANOPY_FP"
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label97.ForeColor = System.Drawing.Color.Black
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(69, 326)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(54, 20)
        Me.Label97.TabIndex = 386
        Me.Label97.Text = "Servicio"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(288, 370)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(32, 21)
        Me.TextBox24.TabIndex = 196
        Me.TextBox24.Tag = "#GAS_SELF_NO_CANOPY_FP"
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(187, 371)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(32, 21)
        Me.TextBox23.TabIndex = 197
        Me.TextBox23.Tag = "#GAS_SELF_NOZZLES"
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(395, 474)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 295
        Me.CheckBox18.Tag = "CNG_PRICE_POST"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(681, 109)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 20)
        Me.Label104.TabIndex = 420
        Me.Label104.Text = "Esquina:"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(-2, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "C .Principal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(-2, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "C. Secund."
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox3.Location = New System.Drawing.Point(61, 157)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 24)
        Me.TextBox3.TabIndex = 18
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(522, 132)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(33, 21)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(522, 157)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 21)
        Me.TextBox6.TabIndex = 23
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(673, 207)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 18)
        Me.Label47.TabIndex = 294
        Me.Label47.Text = "Fondo"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(594, 207)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 18)
        Me.Label46.TabIndex = 291
        Me.Label46.Text = "Frente"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(600, 134)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.Tag = "ACCESS_2_PRIMARY_ST"
        Me.CheckBox2.Text = "2 Calles P"
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(568, 135)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 16
        Me.CheckBox4.Tag = "ADDRESS1_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(568, 160)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 24
        Me.CheckBox3.Tag = "ADDRESS2_NEAR_TRAFFIC_CONTROL"
        Me.CheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(300, 103)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(154, 14)
        Me.Label56.TabIndex = 268
        Me.Label56.Text = "Promedio Flujo V. Diario (000) "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(460, 115)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 16)
        Me.Label20.TabIndex = 271
        Me.Label20.Text = "Separador"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(360, 117)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 16)
        Me.Label18.TabIndex = 265
        Me.Label18.Text = "GNV"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(305, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 16)
        Me.Label16.TabIndex = 261
        Me.Label16.Text = "GAS"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(414, 117)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 16)
        Me.Label17.TabIndex = 264
        Me.Label17.Text = "DSL"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Symbol", 80.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label12.Location = New System.Drawing.Point(536, 292)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 163)
        Me.Label12.TabIndex = 425
        Me.Label12.Text = "}"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(54, 396)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 78)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "{"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(54, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 88)
        Me.Label14.TabIndex = 426
        Me.Label14.Text = "{"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label110.Location = New System.Drawing.Point(107, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(65, 16)
        Me.Label110.TabIndex = 100094
        Me.Label110.Text = "Cliente ID"
        '
        'Label95
        '
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(497, 39)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(42, 19)
        Me.Label95.TabIndex = 100093
        Me.Label95.Text = "Ciudad"
        '
        'Label10
        '
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(365, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(60, 21)
        Me.Label10.TabIndex = 100085
        Me.Label10.Text = "Accesos"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(186, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 21)
        Me.Label9.TabIndex = 100084
        Me.Label9.Text = "Tipo Operación"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(532, 81)
        Me.Label94.Name = "Label94"
        Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label94.Size = New System.Drawing.Size(56, 21)
        Me.Label94.TabIndex = 100089
        Me.Label94.Text = "T. Hiper"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(11, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 100083
        Me.Label4.Text = "T Ubicación"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(543, 12)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(155, 21)
        Me.TextBox19.TabIndex = 100068
        Me.TextBox19.Tag = "SUBURB"
        '
        'Label108
        '
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(495, 15)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(42, 19)
        Me.Label108.TabIndex = 100082
        Me.Label108.Text = "Barrio"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(18, 165)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(61, 21)
        Me.TextBox18.TabIndex = 475
        Me.TextBox18.Tag = "#LONX_NUM"
        Me.TextBox18.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(22, 183)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(61, 21)
        Me.TextBox4.TabIndex = 474
        Me.TextBox4.Tag = "#LATY_NUM"
        Me.TextBox4.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox17.Location = New System.Drawing.Point(61, 106)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(233, 24)
        Me.TextBox17.TabIndex = 471
        Me.TextBox17.Tag = "ADDRESS"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(7, 292)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 21)
        Me.Label36.TabIndex = 459
        Me.Label36.Text = "Modelo"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(621, 444)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(134, 16)
        Me.Label107.TabIndex = 448
        Me.Label107.Text = "Disposición de Islas"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(351, 292)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(181, 13)
        Me.Label106.TabIndex = 447
        Me.Label106.Text = "P. S. A. por Producto"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(404, 157)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50, 21)
        Me.TextBox9.TabIndex = 21
        Me.TextBox9.Tag = "#DSL_ADR2_AADT_TRAFF"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(298, 157)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50, 21)
        Me.TextBox8.TabIndex = 19
        Me.TextBox8.Tag = "#ADDRESS2_TRAFFIC"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(558, 99)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 31)
        Me.PictureBox1.TabIndex = 421
        Me.PictureBox1.TabStop = False
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(708, 308)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(36, 21)
        Me.TextBox52.TabIndex = 602
        Me.TextBox52.Tag = "#HOURS_OPEN_MON_FRI"
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.Location = New System.Drawing.Point(708, 329)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(36, 21)
        Me.TextBox53.TabIndex = 603
        Me.TextBox53.Tag = "#HOURS_OPEN_SAT"
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.Location = New System.Drawing.Point(708, 350)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(36, 21)
        Me.TextBox54.TabIndex = 604
        Me.TextBox54.Tag = "#HOURS_OPEN_SUN"
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(557, 330)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(102, 21)
        Me.Label41.TabIndex = 605
        Me.Label41.Text = "Horas de Oper.:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(670, 309)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(36, 18)
        Me.Label89.TabIndex = 606
        Me.Label89.Text = "L-V"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(670, 330)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(36, 18)
        Me.Label90.TabIndex = 607
        Me.Label90.Text = "Sab"
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(670, 351)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(36, 18)
        Me.Label91.TabIndex = 608
        Me.Label91.Text = "Dom"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(571, 136)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(93, 17)
        Me.Label70.TabIndex = 601
        Me.Label70.Text = "Lugar de Pago"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox20.Location = New System.Drawing.Point(146, 69)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(88, 20)
        Me.CheckBox20.TabIndex = 594
        Me.CheckBox20.Tag = "WSH_en_carpa"
        Me.CheckBox20.Text = "en carpa"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label86.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(3, 401)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(768, 18)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox41
        '
        Me.CheckBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox41.Location = New System.Drawing.Point(8, 250)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox41.TabIndex = 438
        Me.CheckBox41.Tag = "WSH_BRUSHLESS"
        Me.CheckBox41.Text = "Auto. s/Cepillo"
        Me.CheckBox41.UseVisualStyleBackColor = False
        '
        'CheckBox42
        '
        Me.CheckBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox42.Location = New System.Drawing.Point(8, 202)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox42.TabIndex = 437
        Me.CheckBox42.Tag = "WSH_DRYER"
        Me.CheckBox42.Text = "Secado Autom."
        Me.CheckBox42.UseVisualStyleBackColor = False
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(21, 474)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(74, 18)
        Me.Label75.TabIndex = 100181
        Me.Label75.Text = "Cafe"
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox9.Location = New System.Drawing.Point(152, 406)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox9.TabIndex = 100178
        Me.CheckBox9.Tag = "CST_LOTO"
        Me.CheckBox9.Text = "Loto"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox19.Location = New System.Drawing.Point(19, 409)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(137, 17)
        Me.CheckBox19.TabIndex = 100174
        Me.CheckBox19.Tag = "CST_HEALTHY_FOODS"
        Me.CheckBox19.Text = "Comidas Saludable"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(506, 30)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(35, 20)
        Me.Label96.TabIndex = 100166
        Me.Label96.Text = "TM"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label116.Location = New System.Drawing.Point(282, 254)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(113, 18)
        Me.Label116.TabIndex = 100165
        Me.Label116.Text = "Tipo de Comidas"
        '
        'CheckBox32
        '
        Me.CheckBox32.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox32.Location = New System.Drawing.Point(282, 189)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox32.TabIndex = 100150
        Me.CheckBox32.Tag = "QSR_BREAKFAST_SERVED"
        Me.CheckBox32.Text = "Desayuno"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'CheckBox33
        '
        Me.CheckBox33.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox33.Location = New System.Drawing.Point(282, 212)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox33.TabIndex = 100151
        Me.CheckBox33.Tag = "QSR_LUNCH_SERVED"
        Me.CheckBox33.Text = "Almuerzo"
        Me.CheckBox33.UseVisualStyleBackColor = False
        '
        'TextBox63
        '
        Me.TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox63.Location = New System.Drawing.Point(348, 62)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(128, 21)
        Me.TextBox63.TabIndex = 100149
        Me.TextBox63.Tag = "QSR_CHAIN2"
        '
        'CheckBox34
        '
        Me.CheckBox34.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox34.Location = New System.Drawing.Point(282, 234)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox34.TabIndex = 100152
        Me.CheckBox34.Tag = "QSR_DINNER_SERVED"
        Me.CheckBox34.Text = "Cena      "
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TextBox62
        '
        Me.TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(348, 37)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(128, 21)
        Me.TextBox62.TabIndex = 100148
        Me.TextBox62.Tag = "QSR_CHAIN1"
        '
        'CheckBox35
        '
        Me.CheckBox35.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox35.Location = New System.Drawing.Point(282, 279)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox35.TabIndex = 100153
        Me.CheckBox35.Tag = "QSR_DONUTS"
        Me.CheckBox35.Text = "Donuts  "
        Me.CheckBox35.UseVisualStyleBackColor = False
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(282, 65)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(58, 18)
        Me.Label64.TabIndex = 100147
        Me.Label64.Text = "Cadena 2"
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(282, 91)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(58, 18)
        Me.Label72.TabIndex = 100163
        Me.Label72.Tag = " "
        Me.Label72.Text = "Ventas"
        '
        'CheckBox36
        '
        Me.CheckBox36.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox36.Location = New System.Drawing.Point(282, 302)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox36.TabIndex = 100154
        Me.CheckBox36.Tag = "QSR_HAMBURGER"
        Me.CheckBox36.Text = "Hamburg"
        Me.CheckBox36.UseVisualStyleBackColor = False
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox68.Location = New System.Drawing.Point(345, 91)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(50, 21)
        Me.TextBox68.TabIndex = 100162
        Me.TextBox68.Tag = "#QSR_SALES"
        '
        'CheckBox37
        '
        Me.CheckBox37.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox37.Location = New System.Drawing.Point(282, 324)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox37.TabIndex = 100155
        Me.CheckBox37.Tag = "QSR_SANDWICH"
        Me.CheckBox37.Text = "Sandwich"
        Me.CheckBox37.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(282, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(206, 18)
        Me.Label25.TabIndex = 100145
        Me.Label25.Text = "Cadena(s) de Comida Rápida"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox38
        '
        Me.CheckBox38.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox38.Location = New System.Drawing.Point(282, 347)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox38.TabIndex = 100156
        Me.CheckBox38.Tag = "QSR_CHICKEN"
        Me.CheckBox38.Text = "Pollo "
        Me.CheckBox38.UseVisualStyleBackColor = False
        '
        'CheckBox39
        '
        Me.CheckBox39.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox39.Location = New System.Drawing.Point(282, 369)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox39.TabIndex = 100157
        Me.CheckBox39.Tag = "QSR_PIZZA"
        Me.CheckBox39.Text = "Pizza"
        Me.CheckBox39.UseVisualStyleBackColor = False
        '
        'CheckBox40
        '
        Me.CheckBox40.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox40.Location = New System.Drawing.Point(282, 391)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox40.TabIndex = 100158
        Me.CheckBox40.Tag = "QSR_OTHER"
        Me.CheckBox40.Text = "Otro "
        Me.CheckBox40.UseVisualStyleBackColor = False
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(282, 167)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(113, 18)
        Me.Label65.TabIndex = 100159
        Me.Label65.Text = "Comidas"
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(349, 113)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(30, 21)
        Me.TextBox64.TabIndex = 100160
        Me.TextBox64.Tag = "#QSR_INSIDE_SEATS"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(282, 114)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(63, 20)
        Me.Label67.TabIndex = 100161
        Me.Label67.Text = "# de Sillas"
        '
        'RadioButtonDORVANEX30
        '
        Me.RadioButtonDORVANEX30.BCGfield = "TYPE_LOCATION"
        Me.RadioButtonDORVANEX30.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX30.Name = "RadioButtonDORVANEX30"
        Me.RadioButtonDORVANEX30.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX30.TabIndex = 0
        Me.RadioButtonDORVANEX30.Tag = "1"
        Me.RadioButtonDORVANEX30.Text = "Comercial"
        Me.RadioButtonDORVANEX30.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX31
        '
        Me.RadioButtonDORVANEX31.BCGfield = "TYPE_LOCATION"
        Me.RadioButtonDORVANEX31.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX31.Name = "RadioButtonDORVANEX31"
        Me.RadioButtonDORVANEX31.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX31.TabIndex = 1
        Me.RadioButtonDORVANEX31.Tag = "2"
        Me.RadioButtonDORVANEX31.Text = "Residencial"
        Me.RadioButtonDORVANEX31.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX32
        '
        Me.RadioButtonDORVANEX32.BCGfield = "TYPE_LOCATION"
        Me.RadioButtonDORVANEX32.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX32.Name = "RadioButtonDORVANEX32"
        Me.RadioButtonDORVANEX32.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX32.TabIndex = 2
        Me.RadioButtonDORVANEX32.Tag = "3"
        Me.RadioButtonDORVANEX32.Text = "Industrial"
        Me.RadioButtonDORVANEX32.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX1
        '
        Me.RadioButtonDORVANEX1.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX1.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX1.Name = "RadioButtonDORVANEX1"
        Me.RadioButtonDORVANEX1.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX1.TabIndex = 0
        Me.RadioButtonDORVANEX1.Tag = "1"
        Me.RadioButtonDORVANEX1.Text = "Urbana"
        Me.RadioButtonDORVANEX1.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX3
        '
        Me.RadioButtonDORVANEX3.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX3.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX3.Name = "RadioButtonDORVANEX3"
        Me.RadioButtonDORVANEX3.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX3.TabIndex = 1
        Me.RadioButtonDORVANEX3.Tag = "2"
        Me.RadioButtonDORVANEX3.Text = "Suburbana"
        Me.RadioButtonDORVANEX3.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX6
        '
        Me.RadioButtonDORVANEX6.BCGfield = "SITE_LOCATION"
        Me.RadioButtonDORVANEX6.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX6.Name = "RadioButtonDORVANEX6"
        Me.RadioButtonDORVANEX6.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX6.TabIndex = 2
        Me.RadioButtonDORVANEX6.Tag = "3"
        Me.RadioButtonDORVANEX6.Text = "Carretera"
        Me.RadioButtonDORVANEX6.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX21
        '
        Me.RadioButtonDORVANEX21.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX21.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX21.Name = "RadioButtonDORVANEX21"
        Me.RadioButtonDORVANEX21.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX21.TabIndex = 0
        Me.RadioButtonDORVANEX21.Tag = "0"
        Me.RadioButtonDORVANEX21.Text = "Sin separador"
        Me.RadioButtonDORVANEX21.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX22
        '
        Me.RadioButtonDORVANEX22.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX22.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX22.Name = "RadioButtonDORVANEX22"
        Me.RadioButtonDORVANEX22.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX22.TabIndex = 1
        Me.RadioButtonDORVANEX22.Tag = "1"
        Me.RadioButtonDORVANEX22.Text = "Separador"
        Me.RadioButtonDORVANEX22.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX23
        '
        Me.RadioButtonDORVANEX23.BCGfield = "ADDRESS1_BARRIER"
        Me.RadioButtonDORVANEX23.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX23.Name = "RadioButtonDORVANEX23"
        Me.RadioButtonDORVANEX23.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX23.TabIndex = 2
        Me.RadioButtonDORVANEX23.Tag = "2"
        Me.RadioButtonDORVANEX23.Text = "Muro"
        Me.RadioButtonDORVANEX23.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX7
        '
        Me.RadioButtonDORVANEX7.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX7.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX7.Name = "RadioButtonDORVANEX7"
        Me.RadioButtonDORVANEX7.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX7.TabIndex = 0
        Me.RadioButtonDORVANEX7.Tag = "0"
        Me.RadioButtonDORVANEX7.Text = "Sin separador"
        Me.RadioButtonDORVANEX7.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX19
        '
        Me.RadioButtonDORVANEX19.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX19.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX19.Name = "RadioButtonDORVANEX19"
        Me.RadioButtonDORVANEX19.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX19.TabIndex = 1
        Me.RadioButtonDORVANEX19.Tag = "1"
        Me.RadioButtonDORVANEX19.Text = "Separador"
        Me.RadioButtonDORVANEX19.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX20
        '
        Me.RadioButtonDORVANEX20.BCGfield = "ADDRESS2_BARRIER"
        Me.RadioButtonDORVANEX20.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX20.Name = "RadioButtonDORVANEX20"
        Me.RadioButtonDORVANEX20.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX20.TabIndex = 2
        Me.RadioButtonDORVANEX20.Tag = "2"
        Me.RadioButtonDORVANEX20.Text = "Muro"
        Me.RadioButtonDORVANEX20.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX24
        '
        Me.RadioButtonDORVANEX24.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX24.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX24.Name = "RadioButtonDORVANEX24"
        Me.RadioButtonDORVANEX24.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX24.TabIndex = 0
        Me.RadioButtonDORVANEX24.Tag = "1"
        Me.RadioButtonDORVANEX24.Text = "Esquina cercana"
        Me.RadioButtonDORVANEX24.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX25
        '
        Me.RadioButtonDORVANEX25.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX25.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX25.Name = "RadioButtonDORVANEX25"
        Me.RadioButtonDORVANEX25.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX25.TabIndex = 1
        Me.RadioButtonDORVANEX25.Tag = "2"
        Me.RadioButtonDORVANEX25.Text = "Esquina lejana"
        Me.RadioButtonDORVANEX25.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX26
        '
        Me.RadioButtonDORVANEX26.BCGfield = "NEAR_FAR_CORNER"
        Me.RadioButtonDORVANEX26.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX26.Name = "RadioButtonDORVANEX26"
        Me.RadioButtonDORVANEX26.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX26.TabIndex = 2
        Me.RadioButtonDORVANEX26.Tag = "3"
        Me.RadioButtonDORVANEX26.Text = "Mitad de cuadra"
        Me.RadioButtonDORVANEX26.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(313, 230)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'RadioButtonDORVANEX10
        '
        Me.RadioButtonDORVANEX10.Checked = True
        Me.RadioButtonDORVANEX10.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX10.Name = "RadioButtonDORVANEX10"
        Me.RadioButtonDORVANEX10.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX10.TabIndex = 0
        Me.RadioButtonDORVANEX10.TabStop = True
        Me.RadioButtonDORVANEX10.Text = "Foto A"
        Me.RadioButtonDORVANEX10.UseVisualStyleBackColor = True
        '
        'lblLayout3
        '
        Me.lblLayout3.Location = New System.Drawing.Point(26, 78)
        Me.lblLayout3.Name = "lblLayout3"
        Me.lblLayout3.Size = New System.Drawing.Size(125, 18)
        Me.lblLayout3.TabIndex = 7
        Me.lblLayout3.Text = "lblLayout3"
        '
        'lblLayout2
        '
        Me.lblLayout2.Location = New System.Drawing.Point(26, 58)
        Me.lblLayout2.Name = "lblLayout2"
        Me.lblLayout2.Size = New System.Drawing.Size(125, 18)
        Me.lblLayout2.TabIndex = 6
        Me.lblLayout2.Text = "lblLayout2"
        '
        'lblLayout1
        '
        Me.lblLayout1.Location = New System.Drawing.Point(26, 38)
        Me.lblLayout1.Name = "lblLayout1"
        Me.lblLayout1.Size = New System.Drawing.Size(125, 18)
        Me.lblLayout1.TabIndex = 5
        Me.lblLayout1.Text = "lblLayout1"
        '
        'lblLayout0
        '
        Me.lblLayout0.Location = New System.Drawing.Point(26, 18)
        Me.lblLayout0.Name = "lblLayout0"
        Me.lblLayout0.Size = New System.Drawing.Size(125, 18)
        Me.lblLayout0.TabIndex = 4
        Me.lblLayout0.Text = "lblLayout0"
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(0, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(774, 20)
        Me.Label111.TabIndex = 1
        Me.Label111.Text = "Forecourt"
        '
        'Label112
        '
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(0, 540)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(774, 20)
        Me.Label112.TabIndex = 3
        Me.Label112.Text = "Ancillaries/Merch"
        '
        'Label113
        '
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(0, 990)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(774, 20)
        Me.Label113.TabIndex = 5
        Me.Label113.Text = "C-Store"
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(5, 892)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(325, 18)
        Me.Label115.TabIndex = 21
        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(780, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(330, 20)
        Me.Label114.TabIndex = 8
        Me.Label114.Text = "Atributos"
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(5, 912)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(325, 18)
        Me.Label117.TabIndex = 22
        '
        'RadioButtonDORVANEX52
        '
        Me.RadioButtonDORVANEX52.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX52.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX52.Name = "RadioButtonDORVANEX52"
        Me.RadioButtonDORVANEX52.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX52.TabIndex = 0
        Me.RadioButtonDORVANEX52.Tag = "1"
        Me.RadioButtonDORVANEX52.Text = "Muy malo"
        Me.RadioButtonDORVANEX52.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX44
        '
        Me.RadioButtonDORVANEX44.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX44.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX44.Name = "RadioButtonDORVANEX44"
        Me.RadioButtonDORVANEX44.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX44.TabIndex = 1
        Me.RadioButtonDORVANEX44.Tag = "2"
        Me.RadioButtonDORVANEX44.Text = "Malo"
        Me.RadioButtonDORVANEX44.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX45
        '
        Me.RadioButtonDORVANEX45.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX45.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX45.Name = "RadioButtonDORVANEX45"
        Me.RadioButtonDORVANEX45.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX45.TabIndex = 2
        Me.RadioButtonDORVANEX45.Tag = "3"
        Me.RadioButtonDORVANEX45.Text = "Regular"
        Me.RadioButtonDORVANEX45.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX46
        '
        Me.RadioButtonDORVANEX46.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX46.Location = New System.Drawing.Point(8, 78)
        Me.RadioButtonDORVANEX46.Name = "RadioButtonDORVANEX46"
        Me.RadioButtonDORVANEX46.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX46.TabIndex = 3
        Me.RadioButtonDORVANEX46.Tag = "4"
        Me.RadioButtonDORVANEX46.Text = "Bueno"
        Me.RadioButtonDORVANEX46.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX51
        '
        Me.RadioButtonDORVANEX51.BCGfield = "APPEARANCE_RATING"
        Me.RadioButtonDORVANEX51.Location = New System.Drawing.Point(8, 98)
        Me.RadioButtonDORVANEX51.Name = "RadioButtonDORVANEX51"
        Me.RadioButtonDORVANEX51.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX51.TabIndex = 4
        Me.RadioButtonDORVANEX51.Tag = "5"
        Me.RadioButtonDORVANEX51.Text = "Excelente"
        Me.RadioButtonDORVANEX51.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX53
        '
        Me.RadioButtonDORVANEX53.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX53.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX53.Name = "RadioButtonDORVANEX53"
        Me.RadioButtonDORVANEX53.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX53.TabIndex = 0
        Me.RadioButtonDORVANEX53.Tag = "1"
        Me.RadioButtonDORVANEX53.Text = "Pequeño"
        Me.RadioButtonDORVANEX53.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX81
        '
        Me.RadioButtonDORVANEX81.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX81.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX81.Name = "RadioButtonDORVANEX81"
        Me.RadioButtonDORVANEX81.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX81.TabIndex = 1
        Me.RadioButtonDORVANEX81.Tag = "2"
        Me.RadioButtonDORVANEX81.Text = "Mediano"
        Me.RadioButtonDORVANEX81.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX82
        '
        Me.RadioButtonDORVANEX82.BCGfield = "LOTFRONT"
        Me.RadioButtonDORVANEX82.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX82.Name = "RadioButtonDORVANEX82"
        Me.RadioButtonDORVANEX82.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX82.TabIndex = 2
        Me.RadioButtonDORVANEX82.Tag = "3"
        Me.RadioButtonDORVANEX82.Text = "Grande"
        Me.RadioButtonDORVANEX82.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX2
        '
        Me.RadioButtonDORVANEX2.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX2.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX2.Name = "RadioButtonDORVANEX2"
        Me.RadioButtonDORVANEX2.Size = New System.Drawing.Size(17, 18)
        Me.RadioButtonDORVANEX2.TabIndex = 0
        Me.RadioButtonDORVANEX2.Tag = "0"
        Me.RadioButtonDORVANEX2.Text = ""
        Me.RadioButtonDORVANEX2.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX4
        '
        Me.RadioButtonDORVANEX4.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX4.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX4.Name = "RadioButtonDORVANEX4"
        Me.RadioButtonDORVANEX4.Size = New System.Drawing.Size(17, 18)
        Me.RadioButtonDORVANEX4.TabIndex = 1
        Me.RadioButtonDORVANEX4.Tag = "1"
        Me.RadioButtonDORVANEX4.Text = ""
        Me.RadioButtonDORVANEX4.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX5
        '
        Me.RadioButtonDORVANEX5.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX5.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX5.Name = "RadioButtonDORVANEX5"
        Me.RadioButtonDORVANEX5.Size = New System.Drawing.Size(17, 18)
        Me.RadioButtonDORVANEX5.TabIndex = 2
        Me.RadioButtonDORVANEX5.Tag = "2"
        Me.RadioButtonDORVANEX5.Text = ""
        Me.RadioButtonDORVANEX5.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX14
        '
        Me.RadioButtonDORVANEX14.BCGfield = "FORECOURT_LAYOUT"
        Me.RadioButtonDORVANEX14.Location = New System.Drawing.Point(8, 78)
        Me.RadioButtonDORVANEX14.Name = "RadioButtonDORVANEX14"
        Me.RadioButtonDORVANEX14.Size = New System.Drawing.Size(17, 18)
        Me.RadioButtonDORVANEX14.TabIndex = 3
        Me.RadioButtonDORVANEX14.Tag = "3"
        Me.RadioButtonDORVANEX14.Text = ""
        Me.RadioButtonDORVANEX14.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX15
        '
        Me.RadioButtonDORVANEX15.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX15.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX15.Name = "RadioButtonDORVANEX15"
        Me.RadioButtonDORVANEX15.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX15.TabIndex = 0
        Me.RadioButtonDORVANEX15.Tag = "1"
        Me.RadioButtonDORVANEX15.Text = "Pequeño"
        Me.RadioButtonDORVANEX15.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX16
        '
        Me.RadioButtonDORVANEX16.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX16.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX16.Name = "RadioButtonDORVANEX16"
        Me.RadioButtonDORVANEX16.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX16.TabIndex = 1
        Me.RadioButtonDORVANEX16.Tag = "2"
        Me.RadioButtonDORVANEX16.Text = "Mediano"
        Me.RadioButtonDORVANEX16.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX17
        '
        Me.RadioButtonDORVANEX17.BCGfield = "LOTDEPTH"
        Me.RadioButtonDORVANEX17.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX17.Name = "RadioButtonDORVANEX17"
        Me.RadioButtonDORVANEX17.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX17.TabIndex = 2
        Me.RadioButtonDORVANEX17.Tag = "3"
        Me.RadioButtonDORVANEX17.Text = "Grande"
        Me.RadioButtonDORVANEX17.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.LightGreen
        Me.CheckBox24.Location = New System.Drawing.Point(600, 159)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox24.TabIndex = 7
        Me.CheckBox24.Tag = "ACCESS_TO_3RD_STREET"
        Me.CheckBox24.Text = "3ra Calle"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'RadioButtonDORVANEX18
        '
        Me.RadioButtonDORVANEX18.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX18.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX18.Name = "RadioButtonDORVANEX18"
        Me.RadioButtonDORVANEX18.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX18.TabIndex = 0
        Me.RadioButtonDORVANEX18.Tag = "1"
        Me.RadioButtonDORVANEX18.Text = "Muy malo"
        Me.RadioButtonDORVANEX18.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX62
        '
        Me.RadioButtonDORVANEX62.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX62.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX62.Name = "RadioButtonDORVANEX62"
        Me.RadioButtonDORVANEX62.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX62.TabIndex = 1
        Me.RadioButtonDORVANEX62.Tag = "2"
        Me.RadioButtonDORVANEX62.Text = "Malo"
        Me.RadioButtonDORVANEX62.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX63
        '
        Me.RadioButtonDORVANEX63.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX63.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX63.Name = "RadioButtonDORVANEX63"
        Me.RadioButtonDORVANEX63.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX63.TabIndex = 2
        Me.RadioButtonDORVANEX63.Tag = "3"
        Me.RadioButtonDORVANEX63.Text = "Regular"
        Me.RadioButtonDORVANEX63.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX64
        '
        Me.RadioButtonDORVANEX64.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX64.Location = New System.Drawing.Point(8, 78)
        Me.RadioButtonDORVANEX64.Name = "RadioButtonDORVANEX64"
        Me.RadioButtonDORVANEX64.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX64.TabIndex = 3
        Me.RadioButtonDORVANEX64.Tag = "4"
        Me.RadioButtonDORVANEX64.Text = "Bueno"
        Me.RadioButtonDORVANEX64.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX65
        '
        Me.RadioButtonDORVANEX65.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX65.Location = New System.Drawing.Point(8, 98)
        Me.RadioButtonDORVANEX65.Name = "RadioButtonDORVANEX65"
        Me.RadioButtonDORVANEX65.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX65.TabIndex = 4
        Me.RadioButtonDORVANEX65.Tag = "5"
        Me.RadioButtonDORVANEX65.Text = "Excelente"
        Me.RadioButtonDORVANEX65.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX66
        '
        Me.RadioButtonDORVANEX66.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX66.Location = New System.Drawing.Point(8, 118)
        Me.RadioButtonDORVANEX66.Name = "RadioButtonDORVANEX66"
        Me.RadioButtonDORVANEX66.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX66.TabIndex = 5
        Me.RadioButtonDORVANEX66.Tag = "6"
        Me.RadioButtonDORVANEX66.Text = ""
        Me.RadioButtonDORVANEX66.UseVisualStyleBackColor = True
        Me.RadioButtonDORVANEX66.Visible = False
        '
        'RadioButtonDORVANEX67
        '
        Me.RadioButtonDORVANEX67.BCGfield = "ACCESSIBILITY_RATING"
        Me.RadioButtonDORVANEX67.Location = New System.Drawing.Point(8, 138)
        Me.RadioButtonDORVANEX67.Name = "RadioButtonDORVANEX67"
        Me.RadioButtonDORVANEX67.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX67.TabIndex = 6
        Me.RadioButtonDORVANEX67.Tag = "7"
        Me.RadioButtonDORVANEX67.Text = ""
        Me.RadioButtonDORVANEX67.UseVisualStyleBackColor = True
        Me.RadioButtonDORVANEX67.Visible = False
        '
        'RadioButtonDORVANEX42
        '
        Me.RadioButtonDORVANEX42.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX42.Location = New System.Drawing.Point(8, 138)
        Me.RadioButtonDORVANEX42.Name = "RadioButtonDORVANEX42"
        Me.RadioButtonDORVANEX42.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX42.TabIndex = 6
        Me.RadioButtonDORVANEX42.Tag = "7"
        Me.RadioButtonDORVANEX42.Text = "No incluida"
        Me.RadioButtonDORVANEX42.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX36
        '
        Me.RadioButtonDORVANEX36.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX36.Location = New System.Drawing.Point(8, 18)
        Me.RadioButtonDORVANEX36.Name = "RadioButtonDORVANEX36"
        Me.RadioButtonDORVANEX36.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX36.TabIndex = 0
        Me.RadioButtonDORVANEX36.Tag = "1"
        Me.RadioButtonDORVANEX36.Text = "COCO"
        Me.RadioButtonDORVANEX36.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX37
        '
        Me.RadioButtonDORVANEX37.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX37.Location = New System.Drawing.Point(8, 38)
        Me.RadioButtonDORVANEX37.Name = "RadioButtonDORVANEX37"
        Me.RadioButtonDORVANEX37.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX37.TabIndex = 1
        Me.RadioButtonDORVANEX37.Tag = "2"
        Me.RadioButtonDORVANEX37.Text = "CODO"
        Me.RadioButtonDORVANEX37.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX38
        '
        Me.RadioButtonDORVANEX38.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX38.Location = New System.Drawing.Point(8, 58)
        Me.RadioButtonDORVANEX38.Name = "RadioButtonDORVANEX38"
        Me.RadioButtonDORVANEX38.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX38.TabIndex = 2
        Me.RadioButtonDORVANEX38.Tag = "3"
        Me.RadioButtonDORVANEX38.Text = "DODO"
        Me.RadioButtonDORVANEX38.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX39
        '
        Me.RadioButtonDORVANEX39.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX39.Location = New System.Drawing.Point(8, 78)
        Me.RadioButtonDORVANEX39.Name = "RadioButtonDORVANEX39"
        Me.RadioButtonDORVANEX39.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX39.TabIndex = 3
        Me.RadioButtonDORVANEX39.Tag = "4"
        Me.RadioButtonDORVANEX39.Text = "Otro"
        Me.RadioButtonDORVANEX39.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX40
        '
        Me.RadioButtonDORVANEX40.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX40.Location = New System.Drawing.Point(8, 98)
        Me.RadioButtonDORVANEX40.Name = "RadioButtonDORVANEX40"
        Me.RadioButtonDORVANEX40.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX40.TabIndex = 4
        Me.RadioButtonDORVANEX40.Tag = "5"
        Me.RadioButtonDORVANEX40.Text = "Cerrada"
        Me.RadioButtonDORVANEX40.UseVisualStyleBackColor = True
        '
        'RadioButtonDORVANEX41
        '
        Me.RadioButtonDORVANEX41.BCGfield = "TYPE_OF_OPERATION"
        Me.RadioButtonDORVANEX41.Location = New System.Drawing.Point(8, 118)
        Me.RadioButtonDORVANEX41.Name = "RadioButtonDORVANEX41"
        Me.RadioButtonDORVANEX41.Size = New System.Drawing.Size(140, 18)
        Me.RadioButtonDORVANEX41.TabIndex = 5
        Me.RadioButtonDORVANEX41.Tag = "6"
        Me.RadioButtonDORVANEX41.Text = "En construcción"
        Me.RadioButtonDORVANEX41.UseVisualStyleBackColor = True
        '
        'frm1P_SinGNV_PR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1120, 760)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm1P_SinGNV_PR"
        Me.Text = "Atributos de la Estación"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.gbTipoOperacion.ResumeLayout(False)
        Me.gbTipoOperacion.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSelected_TS_MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllEmptyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
