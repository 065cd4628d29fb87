<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Save_Merged_Tactics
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
        Me.Nueva_Táctica = New System.Windows.Forms.RadioButton()
        Me.Táctica_Existente = New System.Windows.Forms.RadioButton()
        Me.Exit_btn = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.cboSubfolder = New System.Windows.Forms.ComboBox()
        Me.cboFolder = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Save_Name_Box = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Nueva_Táctica
        '
        Me.Nueva_Táctica.AutoSize = True
        Me.Nueva_Táctica.BackColor = System.Drawing.Color.SkyBlue
        Me.Nueva_Táctica.Checked = True
        Me.Nueva_Táctica.Location = New System.Drawing.Point(84, 22)
        Me.Nueva_Táctica.Name = "Nueva_Táctica"
        Me.Nueva_Táctica.Size = New System.Drawing.Size(80, 17)
        Me.Nueva_Táctica.TabIndex = 12
        Me.Nueva_Táctica.TabStop = True
        Me.Nueva_Táctica.Text = "New Tactic"
        Me.Nueva_Táctica.UseVisualStyleBackColor = False
        '
        'Táctica_Existente
        '
        Me.Táctica_Existente.AutoSize = True
        Me.Táctica_Existente.BackColor = System.Drawing.Color.SkyBlue
        Me.Táctica_Existente.Location = New System.Drawing.Point(192, 22)
        Me.Táctica_Existente.Name = "Táctica_Existente"
        Me.Táctica_Existente.Size = New System.Drawing.Size(90, 17)
        Me.Táctica_Existente.TabIndex = 11
        Me.Táctica_Existente.Text = "Existing tactic"
        Me.Táctica_Existente.UseVisualStyleBackColor = False
        '
        'Exit_btn
        '
        Me.Exit_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Exit_btn.ForeColor = System.Drawing.Color.Black
        Me.Exit_btn.Location = New System.Drawing.Point(12, 307)
        Me.Exit_btn.Name = "Exit_btn"
        Me.Exit_btn.Size = New System.Drawing.Size(74, 28)
        Me.Exit_btn.TabIndex = 10
        Me.Exit_btn.Text = "Cancel"
        Me.Exit_btn.UseVisualStyleBackColor = True
        '
        'Save
        '
        Me.Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Save.ForeColor = System.Drawing.Color.Black
        Me.Save.Location = New System.Drawing.Point(303, 307)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(103, 30)
        Me.Save.TabIndex = 9
        Me.Save.Text = "Choose Tactic"
        Me.Save.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.cboSubfolder)
        Me.GroupBox1.Controls.Add(Me.cboFolder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Save_Name_Box)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 253)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(58, 74)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(330, 173)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'cboSubfolder
        '
        Me.cboSubfolder.FormattingEnabled = True
        Me.cboSubfolder.Location = New System.Drawing.Point(58, 48)
        Me.cboSubfolder.Name = "cboSubfolder"
        Me.cboSubfolder.Size = New System.Drawing.Size(327, 21)
        Me.cboSubfolder.TabIndex = 8
        '
        'cboFolder
        '
        Me.cboFolder.FormattingEnabled = True
        Me.cboFolder.Location = New System.Drawing.Point(58, 19)
        Me.cboFolder.Name = "cboFolder"
        Me.cboFolder.Size = New System.Drawing.Size(327, 21)
        Me.cboFolder.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Subfolder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Folder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name"
        '
        'Save_Name_Box
        '
        Me.Save_Name_Box.Location = New System.Drawing.Point(58, 76)
        Me.Save_Name_Box.Name = "Save_Name_Box"
        Me.Save_Name_Box.Size = New System.Drawing.Size(225, 20)
        Me.Save_Name_Box.TabIndex = 2
        '
        'Frm_Save_Merged_Tactics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 346)
        Me.Controls.Add(Me.Nueva_Táctica)
        Me.Controls.Add(Me.Táctica_Existente)
        Me.Controls.Add(Me.Exit_btn)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_Save_Merged_Tactics"
        Me.Text = "Choose where to migrate tactics:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Nueva_Táctica As System.Windows.Forms.RadioButton
    Friend WithEvents Táctica_Existente As System.Windows.Forms.RadioButton
    Friend WithEvents Exit_btn As System.Windows.Forms.Button
    Friend WithEvents Save As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Private WithEvents cboSubfolder As System.Windows.Forms.ComboBox
    Private WithEvents cboFolder As System.Windows.Forms.ComboBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Save_Name_Box As System.Windows.Forms.TextBox
End Class
