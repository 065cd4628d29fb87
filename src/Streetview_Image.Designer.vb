<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Streetview_Image
    Inherits System.Windows.Forms.Form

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WidthRotation = New System.Windows.Forms.TextBox()
        Me.Redraw = New System.Windows.Forms.Button()
        Me.RotateLeft = New System.Windows.Forms.Button()
        Me.RotateRight = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Pitch = New System.Windows.Forms.TextBox()
        Me.butImport = New System.Windows.Forms.Button()
        Me.txtfile = New System.Windows.Forms.TextBox()
        Me.ImageControl2 = New DRANENIX.ImageControl()
        Me.butMoveUp = New System.Windows.Forms.Button()
        Me.butMoveDown = New System.Windows.Forms.Button()
        Me.butMoveLeft = New System.Windows.Forms.Button()
        Me.butMoveRight = New System.Windows.Forms.Button()
        Me.txtlon = New System.Windows.Forms.TextBox()
        Me.txtLat = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Coordinates:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Zoom:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(48, 35)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(48, 20)
        Me.TextBox2.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(115, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Width Rotation:"
        '
        'WidthRotation
        '
        Me.WidthRotation.Location = New System.Drawing.Point(200, 35)
        Me.WidthRotation.Name = "WidthRotation"
        Me.WidthRotation.Size = New System.Drawing.Size(48, 20)
        Me.WidthRotation.TabIndex = 22
        '
        'Redraw
        '
        Me.Redraw.Location = New System.Drawing.Point(535, 12)
        Me.Redraw.Name = "Redraw"
        Me.Redraw.Size = New System.Drawing.Size(69, 39)
        Me.Redraw.TabIndex = 24
        Me.Redraw.Text = "Re-Draw"
        Me.Redraw.UseVisualStyleBackColor = True
        '
        'RotateLeft
        '
        Me.RotateLeft.Image = Global.DRANENIX.My.Resources.Resources.Back212
        Me.RotateLeft.Location = New System.Drawing.Point(270, 5)
        Me.RotateLeft.Name = "RotateLeft"
        Me.RotateLeft.Size = New System.Drawing.Size(38, 24)
        Me.RotateLeft.TabIndex = 25
        Me.RotateLeft.UseVisualStyleBackColor = True
        '
        'RotateRight
        '
        Me.RotateRight.Image = Global.DRANENIX.My.Resources.Resources.FORWARD212
        Me.RotateRight.Location = New System.Drawing.Point(314, 5)
        Me.RotateRight.Name = "RotateRight"
        Me.RotateRight.Size = New System.Drawing.Size(38, 24)
        Me.RotateRight.TabIndex = 26
        Me.RotateRight.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(263, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Pitch:"
        '
        'Pitch
        '
        Me.Pitch.Location = New System.Drawing.Point(304, 36)
        Me.Pitch.Name = "Pitch"
        Me.Pitch.Size = New System.Drawing.Size(48, 20)
        Me.Pitch.TabIndex = 27
        '
        'butImport
        '
        Me.butImport.Location = New System.Drawing.Point(710, 5)
        Me.butImport.Name = "butImport"
        Me.butImport.Size = New System.Drawing.Size(75, 23)
        Me.butImport.TabIndex = 29
        Me.butImport.Text = "Import"
        Me.butImport.UseVisualStyleBackColor = True
        '
        'txtfile
        '
        Me.txtfile.Location = New System.Drawing.Point(624, 6)
        Me.txtfile.Name = "txtfile"
        Me.txtfile.Size = New System.Drawing.Size(82, 20)
        Me.txtfile.TabIndex = 30
        '
        'ImageControl2
        '
        Me.ImageControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageControl2.Image = Nothing
        Me.ImageControl2.initialimage = Nothing
        Me.ImageControl2.Location = New System.Drawing.Point(0, 59)
        Me.ImageControl2.Name = "ImageControl2"
        Me.ImageControl2.Origin = New System.Drawing.Point(0, 0)
        Me.ImageControl2.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.ImageControl2.PanMode = True
        Me.ImageControl2.ScrollbarsVisible = True
        Me.ImageControl2.Size = New System.Drawing.Size(805, 538)
        Me.ImageControl2.StretchImageToFit = False
        Me.ImageControl2.TabIndex = 17
        Me.ImageControl2.ZoomFactor = 1.0R
        Me.ImageControl2.ZoomOnMouseWheel = True
        '
        'butMoveUp
        '
        Me.butMoveUp.Location = New System.Drawing.Point(431, 6)
        Me.butMoveUp.Name = "butMoveUp"
        Me.butMoveUp.Size = New System.Drawing.Size(46, 23)
        Me.butMoveUp.TabIndex = 31
        Me.butMoveUp.Text = "Up"
        Me.butMoveUp.UseVisualStyleBackColor = True
        '
        'butMoveDown
        '
        Me.butMoveDown.Location = New System.Drawing.Point(431, 34)
        Me.butMoveDown.Name = "butMoveDown"
        Me.butMoveDown.Size = New System.Drawing.Size(46, 23)
        Me.butMoveDown.TabIndex = 32
        Me.butMoveDown.Text = "Down"
        Me.butMoveDown.UseVisualStyleBackColor = True
        '
        'butMoveLeft
        '
        Me.butMoveLeft.Location = New System.Drawing.Point(379, 20)
        Me.butMoveLeft.Name = "butMoveLeft"
        Me.butMoveLeft.Size = New System.Drawing.Size(46, 23)
        Me.butMoveLeft.TabIndex = 33
        Me.butMoveLeft.Text = "<"
        Me.butMoveLeft.UseVisualStyleBackColor = True
        '
        'butMoveRight
        '
        Me.butMoveRight.Location = New System.Drawing.Point(483, 20)
        Me.butMoveRight.Name = "butMoveRight"
        Me.butMoveRight.Size = New System.Drawing.Size(46, 23)
        Me.butMoveRight.TabIndex = 34
        Me.butMoveRight.Text = ">"
        Me.butMoveRight.UseVisualStyleBackColor = True
        '
        'txtlon
        '
        Me.txtlon.Location = New System.Drawing.Point(167, 5)
        Me.txtlon.Name = "txtlon"
        Me.txtlon.Size = New System.Drawing.Size(81, 20)
        Me.txtlon.TabIndex = 35
        '
        'txtLat
        '
        Me.txtLat.Location = New System.Drawing.Point(75, 5)
        Me.txtLat.Name = "txtLat"
        Me.txtLat.Size = New System.Drawing.Size(81, 20)
        Me.txtLat.TabIndex = 18
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 61)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(227, 96)
        Me.WebBrowser1.TabIndex = 36
        Me.WebBrowser1.Visible = False
        '
        'Streetview_Image
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 592)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.txtlon)
        Me.Controls.Add(Me.butMoveRight)
        Me.Controls.Add(Me.butMoveLeft)
        Me.Controls.Add(Me.butMoveDown)
        Me.Controls.Add(Me.butMoveUp)
        Me.Controls.Add(Me.txtfile)
        Me.Controls.Add(Me.butImport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Pitch)
        Me.Controls.Add(Me.RotateRight)
        Me.Controls.Add(Me.RotateLeft)
        Me.Controls.Add(Me.Redraw)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.WidthRotation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLat)
        Me.Controls.Add(Me.ImageControl2)
        Me.Name = "Streetview_Image"
        Me.Text = "Streetview_Image"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageControl2 As DRANENIX.ImageControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WidthRotation As System.Windows.Forms.TextBox
    Friend WithEvents Redraw As System.Windows.Forms.Button
    Friend WithEvents RotateLeft As System.Windows.Forms.Button
    Friend WithEvents RotateRight As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Pitch As System.Windows.Forms.TextBox
    Friend WithEvents butImport As System.Windows.Forms.Button
    Friend WithEvents txtfile As System.Windows.Forms.TextBox
    Friend WithEvents butMoveUp As System.Windows.Forms.Button
    Friend WithEvents butMoveDown As System.Windows.Forms.Button
    Friend WithEvents butMoveLeft As System.Windows.Forms.Button
    Friend WithEvents butMoveRight As System.Windows.Forms.Button
    Friend WithEvents txtlon As System.Windows.Forms.TextBox
    Friend WithEvents txtLat As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
