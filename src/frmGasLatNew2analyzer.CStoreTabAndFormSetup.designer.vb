Partial Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2analyzer))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label86.Location = New System.Drawing.Point(3, 401)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(768, 18)
        Me.Label86.TabIndex = 440
        Me.Label86.Text = "Comentarios"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox77
        '
        Me.TextBox77.AcceptsReturn = True
        Me.TextBox77.BackColor = System.Drawing.Color.White
        Me.TextBox77.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox77.Location = New System.Drawing.Point(1, 423)
        Me.TextBox77.Multiline = True
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox77.Size = New System.Drawing.Size(767, 60)
        Me.TextBox77.TabIndex = 422
        Me.TextBox77.Tag = "COMMENTS"
        '
        'CheckBox43
        '
        Me.CheckBox43.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox43.Location = New System.Drawing.Point(384, 177)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox43.TabIndex = 439
        Me.CheckBox43.Tag = "SERV_CHECK_CASHING"
        Me.CheckBox43.Text = "Desc. Cheque"
        Me.CheckBox43.UseVisualStyleBackColor = False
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
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(665, 136)
        Me.ComboBox15.LookUp = "PAYMENT_LOCATION"
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox15.TabIndex = 600
        Me.ComboBox15.Tag = "PAYMENT_LOCATION"
        '
        'ComboBox21
        '
        Me.ComboBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(110, 40)
        Me.ComboBox21.LookUp = "WSH_FAC_TYPE"
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(104, 23)
        Me.ComboBox21.TabIndex = 275
        Me.ComboBox21.Tag = "WSH_FAC_TYPE"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.butTemplateStore)
        Me.TabPage3.Controls.Add(Me.Label125)
        Me.TabPage3.Controls.Add(Me.CheckBox59)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.CheckBox19)
        Me.TabPage3.Controls.Add(Me.CheckBox48)
        Me.TabPage3.Controls.Add(Me.CheckBox49)
        Me.TabPage3.Controls.Add(Me.CheckBox50)
        Me.TabPage3.Controls.Add(Me.CheckBox51)
        Me.TabPage3.Controls.Add(Me.Label96)
        Me.TabPage3.Controls.Add(Me.Label116)
        Me.TabPage3.Controls.Add(Me.CheckBox12)
        Me.TabPage3.Controls.Add(Me.CheckBox32)
        Me.TabPage3.Controls.Add(Me.CheckBox33)
        Me.TabPage3.Controls.Add(Me.TextBox63)
        Me.TabPage3.Controls.Add(Me.CheckBox34)
        Me.TabPage3.Controls.Add(Me.TextBox62)
        Me.TabPage3.Controls.Add(Me.CheckBox35)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.CheckBox36)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.TextBox68)
        Me.TabPage3.Controls.Add(Me.CheckBox37)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.CheckBox38)
        Me.TabPage3.Controls.Add(Me.CheckBox39)
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.TextBox64)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.Label124)
        Me.TabPage3.Controls.Add(Me.cboCVSBrand)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.butTcClear)
        Me.TabPage3.Controls.Add(Me.chbP3_offr_ans)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.TextBox55)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label92)
        Me.TabPage3.Controls.Add(Me.TextBox86)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.TextBox56)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.TextBox57)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.txtP3_vol)
        Me.TabPage3.Controls.Add(Me.cboJefeZona)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX10)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX8)
        Me.TabPage3.Controls.Add(Me.ComboDORVANEX9)
        Me.TabPage3.Controls.Add(Me.cboPrecios)
        Me.TabPage3.Controls.Add(Me.ComboBox16)
        Me.TabPage3.Controls.Add(Me.ComboBox17)
        Me.TabPage3.Controls.Add(Me.ComboBox18)
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.TabPage3.Controls.Add(Me.ComboBox20)
        Me.TabPage3.Controls.Add(Me.txtPrice3)
        Me.TabPage3.Controls.Add(Me.txtPrice2)
        Me.TabPage3.Controls.Add(Me.txtPrice1)
        Me.TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(774, 515)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "C-Store"
        '
        'butTemplateStore
        '
        Me.butTemplateStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.butTemplateStore.Location = New System.Drawing.Point(282, 443)
        Me.butTemplateStore.Name = "butTemplateStore"
        Me.butTemplateStore.Size = New System.Drawing.Size(58, 23)
        Me.butTemplateStore.TabIndex = 100184
        Me.butTemplateStore.Text = " "
        Me.butTemplateStore.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label125.ForeColor = System.Drawing.Color.Black
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(21, 496)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(74, 18)
        Me.Label125.TabIndex = 100183
        Me.Label125.Text = "Promociones"
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Location = New System.Drawing.Point(545, 60)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox59.TabIndex = 100100
        Me.CheckBox59.Tag = "CLIENT_ANS"
        Me.CheckBox59.Text = "Client Oultet"
        Me.CheckBox59.UseVisualStyleBackColor = True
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
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.Location = New System.Drawing.Point(720, 28)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 23)
        Me.Button2.TabIndex = 100098
        Me.Button2.Text = "+"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox13.Location = New System.Drawing.Point(19, 449)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox13.TabIndex = 100177
        Me.CheckBox13.Tag = "CST_FRIED_CHICKEN"
        Me.CheckBox13.Text = "Pollo "
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox14.Location = New System.Drawing.Point(152, 366)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox14.TabIndex = 100176
        Me.CheckBox14.Tag = "CST_BEER"
        Me.CheckBox14.Text = "Cervezas"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox15.Location = New System.Drawing.Point(19, 429)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox15.TabIndex = 100175
        Me.CheckBox15.Tag = "CST_BAKERY"
        Me.CheckBox15.Text = "Panaderia"
        Me.CheckBox15.UseVisualStyleBackColor = False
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
        'CheckBox48
        '
        Me.CheckBox48.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox48.Location = New System.Drawing.Point(152, 386)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox48.TabIndex = 100173
        Me.CheckBox48.Tag = "CST_CIGARRETES"
        Me.CheckBox48.Text = "Cigarrillos"
        Me.CheckBox48.UseVisualStyleBackColor = False
        '
        'CheckBox49
        '
        Me.CheckBox49.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox49.Location = New System.Drawing.Point(152, 426)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox49.TabIndex = 100169
        Me.CheckBox49.Tag = "CST_WINE_LIQUOR"
        Me.CheckBox49.Text = "Licor / Vino        "
        Me.CheckBox49.UseVisualStyleBackColor = False
        '
        'CheckBox50
        '
        Me.CheckBox50.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox50.Location = New System.Drawing.Point(19, 369)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox50.TabIndex = 100170
        Me.CheckBox50.Tag = "CST_FF_MODULE"
        Me.CheckBox50.Text = "Comidas Ráp."
        Me.CheckBox50.UseVisualStyleBackColor = False
        '
        'CheckBox51
        '
        Me.CheckBox51.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox51.Location = New System.Drawing.Point(19, 389)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox51.TabIndex = 100171
        Me.CheckBox51.Tag = "CST_HOT_DRINKS"
        Me.CheckBox51.Text = "Bebidas Caliente"
        Me.CheckBox51.UseVisualStyleBackColor = False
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
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox12.Location = New System.Drawing.Point(282, 143)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox12.TabIndex = 100164
        Me.CheckBox12.Tag = "QSR_Drive_Up"
        Me.CheckBox12.Text = "Drive Up"
        Me.CheckBox12.UseVisualStyleBackColor = False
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
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(282, 38)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 18)
        Me.Label63.TabIndex = 100146
        Me.Label63.Text = "Cadena 1"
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
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label124.ForeColor = System.Drawing.Color.Black
        Me.Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label124.Location = New System.Drawing.Point(20, 189)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(95, 18)
        Me.Label124.TabIndex = 100142
        Me.Label124.Text = "Variedad SKU's"
        '
        'cboCVSBrand
        '
        Me.cboCVSBrand.BackColor = System.Drawing.Color.Tomato
        Me.cboCVSBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCVSBrand.FormattingEnabled = True
        Me.cboCVSBrand.Location = New System.Drawing.Point(123, 34)
        Me.cboCVSBrand.Name = "cboCVSBrand"
        Me.cboCVSBrand.Size = New System.Drawing.Size(127, 23)
        Me.cboCVSBrand.TabIndex = 100105
        Me.cboCVSBrand.Tag = "%P3_BR_NAME"
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(22, 342)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(207, 18)
        Me.Label85.TabIndex = 100102
        Me.Label85.Text = "Productos Ofrecidos"
        '
        'chbP3_offr_ans
        '
        Me.chbP3_offr_ans.AutoSize = True
        Me.chbP3_offr_ans.Location = New System.Drawing.Point(208, 113)
        Me.chbP3_offr_ans.Name = "chbP3_offr_ans"
        Me.chbP3_offr_ans.Size = New System.Drawing.Size(52, 20)
        Me.chbP3_offr_ans.TabIndex = 100092
        Me.chbP3_offr_ans.Tag = "P3_OFFR_ANS"
        Me.chbP3_offr_ans.Text = "T-C"
        Me.chbP3_offr_ans.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(22, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(257, 18)
        Me.Label51.TabIndex = 100070
        Me.Label51.Text = "Tienda de Conveniencia"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(123, 111)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(38, 21)
        Me.TextBox55.TabIndex = 100090
        Me.TextBox55.Tag = "#HOURS_CST_NOT_OFRD"
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(22, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 18)
        Me.Label11.TabIndex = 100065
        Me.Label11.Text = "Marca"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(152, 308)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(55, 20)
        Me.Label66.TabIndex = 100089
        Me.Label66.Text = "# SILLAS"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(22, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 18)
        Me.Label19.TabIndex = 100066
        Me.Label19.Text = "Tipo Tienda"
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label92.Location = New System.Drawing.Point(21, 111)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(95, 18)
        Me.Label92.TabIndex = 100091
        Me.Label92.Text = "Hrs Operacion"
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.Location = New System.Drawing.Point(210, 311)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(30, 21)
        Me.TextBox86.TabIndex = 100088
        Me.TextBox86.Tag = "#CST_SEATS"
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(22, 134)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 18)
        Me.Label48.TabIndex = 100067
        Me.Label48.Text = "Area"
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(81, 215)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(34, 21)
        Me.TextBox27.TabIndex = 100068
        Me.TextBox27.Tag = "#CST_DED_PARK_SPACES"
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(22, 215)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(52, 18)
        Me.Label50.TabIndex = 100069
        Me.Label50.Text = "Parking"
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(115, 308)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(30, 21)
        Me.TextBox34.TabIndex = 100071
        Me.TextBox34.Tag = "#CST_COOLER_DOORS"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(21, 308)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(88, 20)
        Me.Label52.TabIndex = 100072
        Me.Label52.Text = "Puertas Neveras"
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(203, 215)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(30, 21)
        Me.TextBox56.TabIndex = 100073
        Me.TextBox56.Tag = "#NO_OF_REGISTERS"
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(120, 215)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(79, 18)
        Me.Label53.TabIndex = 100074
        Me.Label53.Text = "Registradoras"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(22, 159)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(95, 18)
        Me.Label54.TabIndex = 100076
        Me.Label54.Text = "Apariencia"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(22, 259)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(73, 18)
        Me.Label55.TabIndex = 100080
        Me.Label55.Text = "Gondolas"
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(101, 258)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(40, 21)
        Me.TextBox57.TabIndex = 100081
        Me.TextBox57.Tag = "#CST_GONDOLAS"
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(22, 236)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(76, 18)
        Me.Label57.TabIndex = 100084
        Me.Label57.Text = "Peatones"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(23, 85)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(95, 18)
        Me.Label71.TabIndex = 100087
        Me.Label71.Text = "$/M"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(22, 284)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(73, 18)
        Me.Label58.TabIndex = 100085
        Me.Label58.Text = "Precios"
        '
        'txtP3_vol
        '
        Me.txtP3_vol.BackColor = System.Drawing.Color.LightSkyBlue
        Me.txtP3_vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP3_vol.Location = New System.Drawing.Point(123, 85)
        Me.txtP3_vol.Name = "txtP3_vol"
        Me.txtP3_vol.Size = New System.Drawing.Size(83, 21)
        Me.txtP3_vol.TabIndex = 100086
        Me.txtP3_vol.Tag = "#P3_VOL"
        Me.txtP3_vol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboJefeZona
        '
        Me.cboJefeZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJefeZona.FormattingEnabled = True
        Me.cboJefeZona.Location = New System.Drawing.Point(543, 29)
        Me.cboJefeZona.LookUp = "JEFE_ZONA"
        Me.cboJefeZona.Name = "cboJefeZona"
        Me.cboJefeZona.Size = New System.Drawing.Size(177, 23)
        Me.cboJefeZona.TabIndex = 100074
        Me.cboJefeZona.Tag = "JEFE_ZONA_ID"
        '
        'ComboDORVANEX10
        '
        Me.ComboDORVANEX10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX10.FormattingEnabled = True
        Me.ComboDORVANEX10.Location = New System.Drawing.Point(100, 494)
        Me.ComboDORVANEX10.LookUp = "PROMOCIONES"
        Me.ComboDORVANEX10.Name = "ComboDORVANEX10"
        Me.ComboDORVANEX10.Size = New System.Drawing.Size(115, 23)
        Me.ComboDORVANEX10.TabIndex = 100182
        Me.ComboDORVANEX10.Tag = "CST_PROMOTION_RATE"
        '
        'ComboDORVANEX8
        '
        Me.ComboDORVANEX8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX8.FormattingEnabled = True
        Me.ComboDORVANEX8.Location = New System.Drawing.Point(100, 472)
        Me.ComboDORVANEX8.LookUp = "COFFEE"
        Me.ComboDORVANEX8.Name = "ComboDORVANEX8"
        Me.ComboDORVANEX8.Size = New System.Drawing.Size(115, 23)
        Me.ComboDORVANEX8.TabIndex = 100180
        Me.ComboDORVANEX8.Tag = "CST_COFFEE"
        '
        'ComboDORVANEX9
        '
        Me.ComboDORVANEX9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboDORVANEX9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDORVANEX9.FormattingEnabled = True
        Me.ComboDORVANEX9.Location = New System.Drawing.Point(123, 186)
        Me.ComboDORVANEX9.LookUp = "Evaluacion"
        Me.ComboDORVANEX9.Name = "ComboDORVANEX9"
        Me.ComboDORVANEX9.Size = New System.Drawing.Size(115, 23)
        Me.ComboDORVANEX9.TabIndex = 100143
        Me.ComboDORVANEX9.Tag = "CST_MERCH_RATE"
        '
        'cboPrecios
        '
        Me.cboPrecios.BackColor = System.Drawing.Color.Orange
        Me.cboPrecios.FormattingEnabled = True
        Me.cboPrecios.Location = New System.Drawing.Point(101, 281)
        Me.cboPrecios.LookUp = "CST_PRICE"
        Me.cboPrecios.Name = "cboPrecios"
        Me.cboPrecios.Size = New System.Drawing.Size(142, 23)
        Me.cboPrecios.TabIndex = 100093
        Me.cboPrecios.Tag = "CST_PRICE_RATE"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(123, 60)
        Me.ComboBox16.LookUp = "STORE_TYPE"
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(125, 23)
        Me.ComboBox16.TabIndex = 100063
        Me.ComboBox16.Tag = "CST_STORE_TYPE"
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(123, 135)
        Me.ComboBox17.LookUp = "SELLING_AREA"
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(83, 23)
        Me.ComboBox17.TabIndex = 100064
        Me.ComboBox17.Tag = "CST_SELLING_AREA"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(123, 159)
        Me.ComboBox18.LookUp = "Evaluacion"
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(83, 23)
        Me.ComboBox18.TabIndex = 100075
        Me.ComboBox18.Tag = "CST_INSIDE_APPEARANCE"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(150, 258)
        Me.ComboBox19.LookUp = "GONDOLAS_SIZE"
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(83, 23)
        Me.ComboBox19.TabIndex = 100082
        Me.ComboBox19.Tag = "CST_GONDOLAS_SIZE"
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(101, 236)
        Me.ComboBox20.LookUp = "Evaluacion"
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(83, 23)
        Me.ComboBox20.TabIndex = 100083
        Me.ComboBox20.Tag = "CST_PED_RATE"
        '
        'txtPrice3
        '
        Me.txtPrice3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice3.Location = New System.Drawing.Point(200, 282)
        Me.txtPrice3.Name = "txtPrice3"
        Me.txtPrice3.Size = New System.Drawing.Size(49, 21)
        Me.txtPrice3.TabIndex = 100096
        Me.txtPrice3.Tag = "#CST_PRICE_3"
        Me.txtPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice2
        '
        Me.txtPrice2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice2.Location = New System.Drawing.Point(149, 282)
        Me.txtPrice2.Name = "txtPrice2"
        Me.txtPrice2.Size = New System.Drawing.Size(49, 21)
        Me.txtPrice2.TabIndex = 100097
        Me.txtPrice2.Tag = "#CST_PRICE_2"
        Me.txtPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrice1
        '
        Me.txtPrice1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPrice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice1.Location = New System.Drawing.Point(97, 281)
        Me.txtPrice1.Name = "txtPrice1"
        Me.txtPrice1.Size = New System.Drawing.Size(50, 21)
        Me.txtPrice1.TabIndex = 100098
        Me.txtPrice1.Tag = "#CST_PRICE_1"
        Me.txtPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(4, 556)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.RowHeadersWidth = 45
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(775, 104)
        Me.DataGridView1.TabIndex = 428
        '
        'frmGasLatNew2analyzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.DORVANEX_transp
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(782, 660)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmGasLatNew2analyzer"
        Me.ShowMaximizeBox = False
        Me.Text = "ROForm"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
