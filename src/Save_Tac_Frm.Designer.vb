<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Save_Tac_Frm
    Inherits Syncfusion.Windows.Forms.MetroForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Save_Tac_Frm))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Save_Name_Box = New System.Windows.Forms.TextBox()
        Me.Táctica_Existente = New System.Windows.Forms.RadioButton()
        Me.Nueva_Táctica = New System.Windows.Forms.RadioButton()
        Me.Btn_SaveTac = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.cboSubfolder)
        Me.GroupBox1.Controls.Add(Me.cboFolder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Save_Name_Box)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(2, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 287)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(63, 75)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(455, 199)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'cboSubfolder
        '
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(63, 48)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(225, 21)
        Me.cboSubfolder.TabIndex = 8
        '
        'cboFolder
        '
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(63, 19)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(225, 21)
        Me.cboFolder.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Folder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name"
        '
        'Save_Name_Box
        '
        Me.Save_Name_Box.Location = New System.Drawing.Point(63, 76)
        Me.Save_Name_Box.Name = "Save_Name_Box"
        Me.Save_Name_Box.Size = New System.Drawing.Size(225, 20)
        Me.Save_Name_Box.TabIndex = 2
        '
        'Táctica_Existente
        '
        Me.Táctica_Existente.AutoSize = True
        Me.Táctica_Existente.Location = New System.Drawing.Point(112, 11)
        Me.Táctica_Existente.Name = "Táctica_Existente"
        Me.Táctica_Existente.Size = New System.Drawing.Size(90, 17)
        Me.Táctica_Existente.TabIndex = 6
        Me.Táctica_Existente.Text = "Existing tactic"
        Me.Táctica_Existente.UseVisualStyleBackColor = True
        '
        'Nueva_Táctica
        '
        Me.Nueva_Táctica.AutoSize = True
        Me.Nueva_Táctica.Checked = True
        Me.Nueva_Táctica.Location = New System.Drawing.Point(4, 11)
        Me.Nueva_Táctica.Name = "Nueva_Táctica"
        Me.Nueva_Táctica.Size = New System.Drawing.Size(80, 17)
        Me.Nueva_Táctica.TabIndex = 7
        Me.Nueva_Táctica.TabStop = True
        Me.Nueva_Táctica.Text = "New Tactic"
        Me.Nueva_Táctica.UseVisualStyleBackColor = True
        '
        'Btn_SaveTac
        '
        Me.Btn_SaveTac.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_SaveTac.Image = CType(resources.GetObject("Btn_SaveTac.Image"), System.Drawing.Image)
        Me.Btn_SaveTac.Location = New System.Drawing.Point(488, 326)
        Me.Btn_SaveTac.Name = "Btn_SaveTac"
        Me.Btn_SaveTac.Size = New System.Drawing.Size(32, 22)
        Me.Btn_SaveTac.TabIndex = 9
        Me.Btn_SaveTac.UseVisualStyleBackColor = True
        '
        'Save_Tac_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionBarHeight = 25
        Me.CaptionForeColor = System.Drawing.Color.White
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(34, 25)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(520, 347)
        Me.Controls.Add(Me.Btn_SaveTac)
        Me.Controls.Add(Me.Nueva_Táctica)
        Me.Controls.Add(Me.Táctica_Existente)
        Me.Controls.Add(Me.GroupBox1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Save_Tac_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save Tactic"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Private WithEvents cboSubfolder As System.Windows.Forms.ComboBox
    Private WithEvents cboFolder As System.Windows.Forms.ComboBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Save_Name_Box As System.Windows.Forms.TextBox
    Friend WithEvents Táctica_Existente As System.Windows.Forms.RadioButton
    Friend WithEvents Nueva_Táctica As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_SaveTac As System.Windows.Forms.Button
End Class
