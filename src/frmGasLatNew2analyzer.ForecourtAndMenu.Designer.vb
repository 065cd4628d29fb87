Partial Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasLatNew2analyzer))
        Me.TextBox33.TabIndex = 204
        Me.TextBox33.Tag = "#DSL_ATTD_PUMPS"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(241, 420)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(32, 21)
        Me.TextBox32.TabIndex = 206
        Me.TextBox32.Tag = "#DSL_ATTD_CANOPY_SFP"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(288, 419)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(32, 21)
        Me.TextBox31.TabIndex = 209
        Me.TextBox31.Tag = "#DSL_ATTD_NO_CANOPY_SFP"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(187, 420)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(32, 21)
        Me.TextBox30.TabIndex = 211
        Me.TextBox30.Tag = "#DSL_ATTD_NOZ"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox29.BackColor = System.Drawing.Color.Orange
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(344, 420)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(45, 21)
        Me.TextBox29.TabIndex = 213
        Me.TextBox29.Tag = "#DSL_ATTD_GRD1_PRICE"
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox28.BackColor = System.Drawing.Color.Orange
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(416, 420)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(45, 21)
        Me.TextBox28.TabIndex = 216
        Me.TextBox28.Tag = "#DSL_ATTD_GRD2_PRICE"
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(89, 346)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 20)
        Me.Label7.TabIndex = 376
        Me.Label7.Text = "Atend"
        Me.TextBox40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(135, 446)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(32, 21)
        Me.TextBox40.TabIndex = 219
        Me.TextBox40.Tag = "#DSL_SELF_PUMPS"
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(241, 446)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(32, 21)
        Me.TextBox39.TabIndex = 221
        Me.TextBox39.Tag = "#DSL_SELF_CANOPY_SFP"
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(288, 445)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(32, 21)
        Me.TextBox38.TabIndex = 226
        Me.TextBox38.Tag = "#DSL_SELF_NO_CANOPY_SFP"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(187, 446)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(32, 21)
        Me.TextBox37.TabIndex = 227
        Me.TextBox37.Tag = "#DSL_SELF_NOZ"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox36.BackColor = System.Drawing.Color.Orange
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(344, 446)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(45, 21)
        Me.TextBox36.TabIndex = 230
        Me.TextBox36.Tag = "#DSL_SELF_GRD1_PRICE"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox35.BackColor = System.Drawing.Color.Orange
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(416, 446)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(45, 21)
        Me.TextBox35.TabIndex = 232
        Me.TextBox35.Tag = "#DSL_SELF_GRD2_PRICE"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(395, 348)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Tag = "GAS_ATTD_OCT1_POSTED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(471, 348)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 241
        Me.CheckBox5.Tag = "GAS_ATTD_OCT2_POSTED"
        Me.CheckBox5.UseVisualStyleBackColor = False
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(395, 449)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 244
        Me.CheckBox6.Tag = "DSL_SELF_GRD1_PRICE_POST"
        Me.CheckBox6.UseVisualStyleBackColor = False
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox7.Location = New System.Drawing.Point(395, 423)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 246
        Me.CheckBox7.Tag = "DSL_ATTD_GRD1_PRICE_POST"
        Me.CheckBox7.UseVisualStyleBackColor = False
        Me.TextBox41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(422, 397)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(32, 21)
        Me.TextBox41.TabIndex = 366
        Me.TextBox41.Tag = "#DSL_GRD2_SFP"
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox8.Location = New System.Drawing.Point(395, 377)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 249
        Me.CheckBox8.Tag = "GAS_SELF_OCT1_POST"
        Me.CheckBox8.UseVisualStyleBackColor = False
        Me.TextBox42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(349, 397)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(32, 21)
        Me.TextBox42.TabIndex = 365
        Me.TextBox42.Tag = "#DSL_GRD1_SFP"
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox11.Location = New System.Drawing.Point(473, 378)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 256
        Me.CheckBox11.Tag = "GAS_SELF_OCT2_POST"
        Me.CheckBox11.UseVisualStyleBackColor = False
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(331, 303)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 20)
        Me.Label28.TabIndex = 269
        Me.Label28.Text = "93"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(476, 302)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 20)
        Me.Label29.TabIndex = 273
        Me.Label29.Text = "97"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(401, 303)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 20)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "95"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(277, 329)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 16)
        Me.Label44.TabIndex = 348
        Me.Label44.Text = "S/Techo"
        Me.TextBox47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(135, 471)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(32, 21)
        Me.TextBox47.TabIndex = 277
        Me.TextBox47.Tag = "#CNG_PUMPS"
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(226, 326)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 20)
        Me.Label43.TabIndex = 346
        Me.Label43.Text = "Techo"
        Me.TextBox46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(241, 471)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(32, 21)
        Me.TextBox46.TabIndex = 280
        Me.TextBox46.Tag = "#CNG_CANOPY_SFP"
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(288, 471)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(32, 21)
        Me.TextBox45.TabIndex = 283
        Me.TextBox45.Tag = "#CNG_NO_CANOPY_SFP"
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(187, 471)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(32, 21)
        Me.TextBox44.TabIndex = 285
        Me.TextBox44.Tag = "#CNG_NOZ"
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox43.BackColor = System.Drawing.Color.Orange
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(344, 471)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(45, 21)
        Me.TextBox43.TabIndex = 289
        Me.TextBox43.Tag = "#CNG_PRICE"
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox18.Location = New System.Drawing.Point(395, 474)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 295
        Me.CheckBox18.Tag = "CNG_PRICE_POST"
        Me.CheckBox18.UseVisualStyleBackColor = False
        Me.TextBox50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox50.Location = New System.Drawing.Point(500, 323)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(32, 21)
        Me.TextBox50.TabIndex = 323
        Me.TextBox50.Tag = "#GAS_OCT3_SFP"
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(13, 369)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 20)
        Me.Label31.TabIndex = 302
        Me.Label31.Text = "GASOL."
        Me.TextBox49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(422, 322)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(32, 21)
        Me.TextBox49.TabIndex = 320
        Me.TextBox49.Tag = "#GAS_OCT2_SFP"
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(89, 371)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 20)
        Me.Label32.TabIndex = 306
        Me.Label32.Text = "Self"
        Me.TextBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(349, 322)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(32, 21)
        Me.TextBox48.TabIndex = 318
        Me.TextBox48.Tag = "#GAS_OCT1_SFP"
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(89, 422)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 20)
        Me.Label33.TabIndex = 308
        Me.Label33.Text = "Atend"
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(13, 471)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 20)
        Me.Label38.TabIndex = 316
        Me.Label38.Text = "P4"
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(89, 449)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 20)
        Me.Label34.TabIndex = 310
        Me.Label34.Text = "Self"
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(13, 439)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 26)
        Me.Label37.TabIndex = 314
        Me.Label37.Text = "DIESEL"
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(88, 471)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 20)
        Me.Label35.TabIndex = 311
        Me.Label35.Text = "Surtidor"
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
        Me.chb3eraCalle.BackColor = System.Drawing.Color.LightGreen
        Me.chb3eraCalle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chb3eraCalle.Location = New System.Drawing.Point(600, 159)
        Me.chb3eraCalle.Name = "chb3eraCalle"
        Me.chb3eraCalle.Size = New System.Drawing.Size(71, 17)
        Me.chb3eraCalle.TabIndex = 25
        Me.chb3eraCalle.Tag = "ACCESS_TO_3RD_STREET"
        Me.chb3eraCalle.Text = "3ra Calle"
        Me.chb3eraCalle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chb3eraCalle.UseVisualStyleBackColor = False
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox2.Location = New System.Drawing.Point(61, 132)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(233, 24)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.Tag = "ADDRESS_PRIMARY"
        Me.Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label103.ForeColor = System.Drawing.Color.Black
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(602, 111)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(69, 17)
        Me.Label103.TabIndex = 418
        Me.Label103.Text = "Acceso a:"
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
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(252, 207)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(82, 18)
        Me.Label100.TabIndex = 417
        Me.Label100.Text = "P4"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox3.Location = New System.Drawing.Point(61, 157)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(233, 24)
        Me.TextBox3.TabIndex = 18
        Me.TextBox3.Tag = "ADDRESS_SECONDARY"
        Me.TextBox5.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(522, 132)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(33, 21)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Tag = "#ADDRESS1_THRU_LANES"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(594, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 18)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Tamaño del Terreno"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TextBox6.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(522, 157)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(33, 21)
        Me.TextBox6.TabIndex = 23
        Me.TextBox6.Tag = "#ADDRESS2_THRU_LANES"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label88.Location = New System.Drawing.Point(88, 207)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(82, 18)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "Acces. GAS"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(170, 207)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(82, 18)
        Me.Label87.TabIndex = 303
        Me.Label87.Text = "Acces. DSL"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(416, 207)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 18)
        Me.Label49.TabIndex = 229
        Me.Label49.Text = "Aparien. LIQ"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(334, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 18)
        Me.Label13.TabIndex = 234
        Me.Label13.Text = "Visibilidad"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(89, 182)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(499, 18)
        Me.Label62.TabIndex = 297
        Me.Label62.Text = "Evaluaciones de la Estación"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(7, 226)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 21)
        Me.Label23.TabIndex = 288
        Me.Label23.Text = "Evaluaciones"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(517, 102)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 26)
        Me.Label21.TabIndex = 274
        Me.Label21.Text = "# Carriles"
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(300, 103)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(154, 14)
        Me.Label56.TabIndex = 268
        Me.Label56.Text = "Promedio Flujo V. Diario (000) "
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
        Me.Label12.Font = New System.Drawing.Font("Symbol", 80.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label12.Location = New System.Drawing.Point(536, 292)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 163)
        Me.Label12.TabIndex = 425
        Me.Label12.Text = "}"
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(54, 396)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 78)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "{"
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Symbol", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(54, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 88)
        Me.Label14.TabIndex = 426
        Me.Label14.Text = "{"
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.ErrorCheck, Me.tsbPhoto, Me.ToolStripButton1, Me.TS_STREETVIEW, Me.FileToolStripMenuItem, Me.InfoToolStripMenuItem, Me.TS_mnu_Forecourt, Me.TS_mnu_Ancillaries, Me.TS_mnu_CSTORE, Me.TS_btn_Next, Me.TS_BTN_Previous, Me.TS_OUTL_ID, Me.ToolStripButton2})
        Me.MenuStrip1.Location = New System.Drawing.Point(4, 4)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(774, 31)
        Me.MenuStrip1.TabIndex = 424
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save.Image = CType(resources.GetObject("Save.Image"), System.Drawing.Image)
        Me.Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(25, 24)
        Me.Save.Text = "Guardar"
        Me.Save.ToolTipText = "Grabar"
        Me.ErrorCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ErrorCheck.Image = CType(resources.GetObject("ErrorCheck.Image"), System.Drawing.Image)
        Me.ErrorCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErrorCheck.Name = "ErrorCheck"
        Me.ErrorCheck.Size = New System.Drawing.Size(25, 24)
        Me.ErrorCheck.Text = "ToolStripButton3"
        Me.ErrorCheck.ToolTipText = "Verficar Errores"
        Me.tsbPhoto.BackgroundImage = CType(resources.GetObject("tsbPhoto.BackgroundImage"), System.Drawing.Image)
        Me.tsbPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tsbPhoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPhoto.Name = "tsbPhoto"
        Me.tsbPhoto.Size = New System.Drawing.Size(25, 24)
        Me.tsbPhoto.Text = "Photo"
        Me.tsbPhoto.ToolTipText = "Photo"
        Me.ToolStripButton1.BackgroundImage = My.Resources.Resources.map
        Me.ToolStripButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(25, 24)
        Me.ToolStripButton1.Text = "Map"
        Me.ToolStripButton1.ToolTipText = "Photo"
        Me.TS_STREETVIEW.BackgroundImage = CType(resources.GetObject("TS_STREETVIEW.BackgroundImage"), System.Drawing.Image)
        Me.TS_STREETVIEW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TS_STREETVIEW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_STREETVIEW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_STREETVIEW.Name = "TS_STREETVIEW"
        Me.TS_STREETVIEW.Size = New System.Drawing.Size(25, 24)
        Me.TS_STREETVIEW.Text = "Photo"
        Me.TS_STREETVIEW.ToolTipText = "Photo"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PageSetupToolStripMenuItem, Me.PPControlToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(41, 27)
        Me.FileToolStripMenuItem.Text = "File"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(160, 24)
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(160, 24)
        Me.PrintPreviewToolStripMenuItem.Text = "PrintPreview"
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(160, 24)
        Me.PageSetupToolStripMenuItem.Text = "PageSetup"
        Me.PPControlToolStripMenuItem.Name = "PPControlToolStripMenuItem"
        Me.PPControlToolStripMenuItem.Size = New System.Drawing.Size(160, 24)
        Me.PPControlToolStripMenuItem.Text = "PPControl"
        Me.PPControlToolStripMenuItem.Visible = False
        Me.InfoToolStripMenuItem.Image = CType(resources.GetObject("InfoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(32, 27)
        Me.InfoToolStripMenuItem.ToolTipText = "Get Info"
        Me.TS_mnu_Forecourt.Name = "TS_mnu_Forecourt"
        Me.TS_mnu_Forecourt.Size = New System.Drawing.Size(80, 27)
        Me.TS_mnu_Forecourt.Text = "Forecourt"
        Me.TS_mnu_Forecourt.ToolTipText = "Display forecourt attributes"
        Me.TS_mnu_Ancillaries.Name = "TS_mnu_Ancillaries"
        Me.TS_mnu_Ancillaries.Size = New System.Drawing.Size(81, 27)
        Me.TS_mnu_Ancillaries.Text = "Ancillaries"
        Me.TS_mnu_Ancillaries.ToolTipText = "Display ancillariy items"
        Me.TS_mnu_CSTORE.Name = "TS_mnu_CSTORE"
        Me.TS_mnu_CSTORE.Size = New System.Drawing.Size(75, 27)
        Me.TS_mnu_CSTORE.Text = "C-STORE"
        Me.TS_mnu_CSTORE.ToolTipText = "Display C-Store attributes"
        Me.TS_btn_Next.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Next.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_btn_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Next.Image = My.Resources.Resources.sign_right_icon
        Me.TS_btn_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Next.Name = "TS_btn_Next"
        Me.TS_btn_Next.Size = New System.Drawing.Size(25, 24)
        Me.TS_btn_Next.Text = "Guardar"
        Me.TS_btn_Next.ToolTipText = "Grabar"
        Me.TS_BTN_Previous.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_BTN_Previous.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TS_BTN_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_Previous.Image = My.Resources.Resources.sign_left_icon
        Me.TS_BTN_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_Previous.Name = "TS_BTN_Previous"
        Me.TS_BTN_Previous.Size = New System.Drawing.Size(25, 24)
        Me.TS_BTN_Previous.Text = "Guardar"
        Me.TS_BTN_Previous.ToolTipText = "Grabar"
        Me.TS_OUTL_ID.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS_OUTL_ID.Name = "TS_OUTL_ID"
        Me.TS_OUTL_ID.Size = New System.Drawing.Size(100, 27)
        Me.ToolStripButton2.BackgroundImage = My.Resources.Resources.refresh
        Me.ToolStripButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(25, 24)
        Me.ToolStripButton2.Text = "Photo"
        Me.ToolStripButton2.ToolTipText = "Photo"
        Me.Button1.Location = New System.Drawing.Point(164, 99)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 23)
        Me.Button1.TabIndex = 502
        Me.Button1.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.Button1, "Clear all system items")
        Me.Button1.UseVisualStyleBackColor = True
        Me.butTcClear.Location = New System.Drawing.Point(219, 139)
        Me.butTcClear.Name = "butTcClear"
        Me.butTcClear.Size = New System.Drawing.Size(52, 23)
        Me.butTcClear.TabIndex = 100100
        Me.butTcClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.butTcClear, "Clear all system items")
        Me.butTcClear.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(782, 543)
        Me.TabControl1.TabIndex = 1
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.cboSiteLocation)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.TextBox58)
        Me.TabPage1.Controls.Add(Me.Label76)
        Me.TabPage1.Controls.Add(Me.Label122)
        Me.TabPage1.Controls.Add(Me.Label123)
        Me.TabPage1.Controls.Add(Me.cboMUNICIPIO)
        Me.TabPage1.Controls.Add(Me.cboDepto)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX1)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.txtClienteId)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.cbCity)
        Me.TabPage1.Controls.Add(Me.cbRegion)
        Me.TabPage1.Controls.Add(Me.cboGASBrand)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.LONX_NUM)
        Me.TabPage1.Controls.Add(Me.LATY_NUM)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtOUTLname)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.cboGNVBrand)
        Me.TabPage1.Controls.Add(Me.cboP5Islas)
        Me.TabPage1.Controls.Add(Me.lblP5_2)
        Me.TabPage1.Controls.Add(Me.LabelP5)
        Me.TabPage1.Controls.Add(Me.cbop5brand)
        Me.TabPage1.Controls.Add(Me.cbhp5)
        Me.TabPage1.Controls.Add(Me.txtp5precio)
        Me.TabPage1.Controls.Add(Me.txtP5manguera)
        Me.TabPage1.Controls.Add(Me.txtp5sintecho)
        Me.TabPage1.Controls.Add(Me.txtP5techo)
        Me.TabPage1.Controls.Add(Me.txtSurtidoorP5)
        Me.TabPage1.Controls.Add(Me.lnlp5brand)
        Me.TabPage1.Controls.Add(Me.lblVolMC)
        Me.TabPage1.Controls.Add(Me.txtP1_VOL_MC)
        Me.TabPage1.Controls.Add(Me.txtP4_VOL_MC)
        Me.TabPage1.Controls.Add(Me.txtP2_VOL_MC)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX6)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label118)
        Me.TabPage1.Controls.Add(Me.ComboDORVANEX5)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.CheckBox54)
        Me.TabPage1.Controls.Add(Me.CheckBox57)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.chbP2_offr_ans)
        Me.TabPage1.Controls.Add(Me.chbP4_offr_ans)
        Me.TabPage1.Controls.Add(Me.chbP1_offr_ans)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.txtP1_vol)
        Me.TabPage1.Controls.Add(Me.txtP4_vol)
        Me.TabPage1.Controls.Add(Me.txtP2_vol)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TextBox90)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.txtOUTL_ID)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox13)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.ComboBox9)
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.ComboBox7)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Outlet_ID)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.ComboBox22)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label100)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.chb3eraCalle)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.TextBox48)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.TextBox49)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TextBox50)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.TextBox43)
        Me.TabPage1.Controls.Add(Me.TextBox44)
        Me.TabPage1.Controls.Add(Me.TextBox45)
        Me.TabPage1.Controls.Add(Me.TextBox46)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.TextBox47)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
    End Sub
End Class
