Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeMappingAndCountPages()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Panel16.Size = New System.Drawing.Size(524, 25)
        Panel16.TabIndex = 79
        '
        'cbpi11
        '
        Me.cbpi11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi11.FormattingEnabled = True
        Me.cbpi11.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi11.Location = New System.Drawing.Point(307, 1)
        Me.cbpi11.Name = "cbpi11"
        Me.cbpi11.Size = New System.Drawing.Size(210, 21)
        Me.cbpi11.TabIndex = 82
        Me.cbpi11.Text = "IKKE TA MED"
        '
        'pcol11
        '
        Me.pcol11.AutoSize = True
        Me.pcol11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol11.Location = New System.Drawing.Point(8, 5)
        Me.pcol11.Name = "pcol11"
        Me.pcol11.Size = New System.Drawing.Size(44, 13)
        Me.pcol11.TabIndex = 81
        Me.pcol11.Text = "Label37"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel17.Controls.Add(Me.cbpi10)
        Me.Panel17.Controls.Add(Me.pcol10)
        Me.Panel17.Location = New System.Drawing.Point(9, 237)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(524, 25)
        Me.Panel17.TabIndex = 78
        '
        'cbpi10
        '
        Me.cbpi10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi10.FormattingEnabled = True
        Me.cbpi10.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi10.Location = New System.Drawing.Point(307, 1)
        Me.cbpi10.Name = "cbpi10"
        Me.cbpi10.Size = New System.Drawing.Size(210, 21)
        Me.cbpi10.TabIndex = 82
        Me.cbpi10.Text = "IKKE TA MED"
        '
        'pcol10
        '
        Me.pcol10.AutoSize = True
        Me.pcol10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol10.Location = New System.Drawing.Point(8, 5)
        Me.pcol10.Name = "pcol10"
        Me.pcol10.Size = New System.Drawing.Size(44, 13)
        Me.pcol10.TabIndex = 81
        Me.pcol10.Text = "Label36"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel18.Controls.Add(Me.cbpi9)
        Me.Panel18.Controls.Add(Me.pcol9)
        Me.Panel18.Location = New System.Drawing.Point(9, 211)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(524, 25)
        Me.Panel18.TabIndex = 77
        '
        'cbpi9
        '
        Me.cbpi9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi9.FormattingEnabled = True
        Me.cbpi9.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi9.Location = New System.Drawing.Point(307, 1)
        Me.cbpi9.Name = "cbpi9"
        Me.cbpi9.Size = New System.Drawing.Size(210, 21)
        Me.cbpi9.TabIndex = 82
        Me.cbpi9.Text = "UNDERGRUPPE"
        '
        'pcol9
        '
        Me.pcol9.AutoSize = True
        Me.pcol9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol9.Location = New System.Drawing.Point(8, 5)
        Me.pcol9.Name = "pcol9"
        Me.pcol9.Size = New System.Drawing.Size(44, 13)
        Me.pcol9.TabIndex = 81
        Me.pcol9.Text = "Label35"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel9.Controls.Add(Me.cbpi8)
        Me.Panel9.Controls.Add(Me.pcol8)
        Me.Panel9.Location = New System.Drawing.Point(9, 185)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(524, 25)
        Me.Panel9.TabIndex = 76
        '
        'cbpi8
        '
        Me.cbpi8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi8.FormattingEnabled = True
        Me.cbpi8.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi8.Location = New System.Drawing.Point(307, 1)
        Me.cbpi8.Name = "cbpi8"
        Me.cbpi8.Size = New System.Drawing.Size(210, 21)
        Me.cbpi8.TabIndex = 82
        Me.cbpi8.Text = "GRUPPE"
        '
        'pcol8
        '
        Me.pcol8.AutoSize = True
        Me.pcol8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol8.Location = New System.Drawing.Point(8, 5)
        Me.pcol8.Name = "pcol8"
        Me.pcol8.Size = New System.Drawing.Size(44, 13)
        Me.pcol8.TabIndex = 81
        Me.pcol8.Text = "Label40"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel10.Controls.Add(Me.cbpi7)
        Me.Panel10.Controls.Add(Me.pcol7)
        Me.Panel10.Location = New System.Drawing.Point(9, 159)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(524, 25)
        Me.Panel10.TabIndex = 75
        '
        'cbpi7
        '
        Me.cbpi7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi7.FormattingEnabled = True
        Me.cbpi7.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi7.Location = New System.Drawing.Point(307, 1)
        Me.cbpi7.Name = "cbpi7"
        Me.cbpi7.Size = New System.Drawing.Size(210, 21)
        Me.cbpi7.TabIndex = 82
        Me.cbpi7.Text = "ENHETSANTALL"
        '
        'pcol7
        '
        Me.pcol7.AutoSize = True
        Me.pcol7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol7.Location = New System.Drawing.Point(8, 5)
        Me.pcol7.Name = "pcol7"
        Me.pcol7.Size = New System.Drawing.Size(44, 13)
        Me.pcol7.TabIndex = 81
        Me.pcol7.Text = "Label39"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel11.Controls.Add(Me.cbpi6)
        Me.Panel11.Controls.Add(Me.pcol6)
        Me.Panel11.Location = New System.Drawing.Point(9, 133)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(524, 25)
        Me.Panel11.TabIndex = 74
        '
        'cbpi6
        '
        Me.cbpi6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi6.FormattingEnabled = True
        Me.cbpi6.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi6.Location = New System.Drawing.Point(307, 1)
        Me.cbpi6.Name = "cbpi6"
        Me.cbpi6.Size = New System.Drawing.Size(210, 21)
        Me.cbpi6.TabIndex = 82
        Me.cbpi6.Text = "ENHET"
        '
        'pcol6
        '
        Me.pcol6.AutoSize = True
        Me.pcol6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol6.Location = New System.Drawing.Point(8, 5)
        Me.pcol6.Name = "pcol6"
        Me.pcol6.Size = New System.Drawing.Size(44, 13)
        Me.pcol6.TabIndex = 81
        Me.pcol6.Text = "Label38"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel12.Controls.Add(Me.cbpi5)
        Me.Panel12.Controls.Add(Me.pcol5)
        Me.Panel12.Location = New System.Drawing.Point(9, 107)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(524, 25)
        Me.Panel12.TabIndex = 73
        '
        'cbpi5
        '
        Me.cbpi5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi5.FormattingEnabled = True
        Me.cbpi5.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi5.Location = New System.Drawing.Point(307, 1)
        Me.cbpi5.Name = "cbpi5"
        Me.cbpi5.Size = New System.Drawing.Size(210, 21)
        Me.cbpi5.TabIndex = 82
        Me.cbpi5.Text = "PRIS UT"
        '
        'pcol5
        '
        Me.pcol5.AutoSize = True
        Me.pcol5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol5.Location = New System.Drawing.Point(8, 5)
        Me.pcol5.Name = "pcol5"
        Me.pcol5.Size = New System.Drawing.Size(44, 13)
        Me.pcol5.TabIndex = 81
        Me.pcol5.Text = "Label37"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel7.Controls.Add(Me.cbpi4)
        Me.Panel7.Controls.Add(Me.pcol4)
        Me.Panel7.Location = New System.Drawing.Point(9, 81)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(524, 25)
        Me.Panel7.TabIndex = 72
        '
        'cbpi4
        '
        Me.cbpi4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi4.FormattingEnabled = True
        Me.cbpi4.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi4.Location = New System.Drawing.Point(307, 1)
        Me.cbpi4.Name = "cbpi4"
        Me.cbpi4.Size = New System.Drawing.Size(210, 21)
        Me.cbpi4.TabIndex = 82
        Me.cbpi4.Text = "PRIS INN"
        '
        'pcol4
        '
        Me.pcol4.AutoSize = True
        Me.pcol4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol4.Location = New System.Drawing.Point(8, 5)
        Me.pcol4.Name = "pcol4"
        Me.pcol4.Size = New System.Drawing.Size(44, 13)
        Me.pcol4.TabIndex = 81
        Me.pcol4.Text = "Label36"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel8.Controls.Add(Me.cbpi3)
        Me.Panel8.Controls.Add(Me.pcol3)
        Me.Panel8.Location = New System.Drawing.Point(9, 55)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(524, 25)
        Me.Panel8.TabIndex = 71
        '
        'cbpi3
        '
        Me.cbpi3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi3.FormattingEnabled = True
        Me.cbpi3.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi3.Location = New System.Drawing.Point(307, 1)
        Me.cbpi3.Name = "cbpi3"
        Me.cbpi3.Size = New System.Drawing.Size(210, 21)
        Me.cbpi3.TabIndex = 82
        Me.cbpi3.Text = "BESKRIVELSE"
        '
        'pcol3
        '
        Me.pcol3.AutoSize = True
        Me.pcol3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol3.Location = New System.Drawing.Point(8, 5)
        Me.pcol3.Name = "pcol3"
        Me.pcol3.Size = New System.Drawing.Size(44, 13)
        Me.pcol3.TabIndex = 81
        Me.pcol3.Text = "Label35"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel6.Controls.Add(Me.cbpi2)
        Me.Panel6.Controls.Add(Me.pcol2)
        Me.Panel6.Location = New System.Drawing.Point(9, 29)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(524, 25)
        Me.Panel6.TabIndex = 70
        '
        'cbpi2
        '
        Me.cbpi2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi2.FormattingEnabled = True
        Me.cbpi2.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi2.Location = New System.Drawing.Point(307, 1)
        Me.cbpi2.Name = "cbpi2"
        Me.cbpi2.Size = New System.Drawing.Size(210, 21)
        Me.cbpi2.TabIndex = 82
        Me.cbpi2.Text = "EAN-KODE"
        '
        'pcol2
        '
        Me.pcol2.AutoSize = True
        Me.pcol2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol2.Location = New System.Drawing.Point(8, 5)
        Me.pcol2.Name = "pcol2"
        Me.pcol2.Size = New System.Drawing.Size(44, 13)
        Me.pcol2.TabIndex = 81
        Me.pcol2.Text = "Label34"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.Controls.Add(Me.cbpi1)
        Me.Panel5.Controls.Add(Me.pcol1)
        Me.Panel5.Location = New System.Drawing.Point(9, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(524, 25)
        Me.Panel5.TabIndex = 69
        '
        'cbpi1
        '
        Me.cbpi1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi1.FormattingEnabled = True
        Me.cbpi1.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi1.Location = New System.Drawing.Point(307, 2)
        Me.cbpi1.Name = "cbpi1"
        Me.cbpi1.Size = New System.Drawing.Size(210, 21)
        Me.cbpi1.TabIndex = 80
        Me.cbpi1.Text = "PRODUKTNUMMER"
        '
        'pcol1
        '
        Me.pcol1.AutoSize = True
        Me.pcol1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol1.Location = New System.Drawing.Point(8, 6)
        Me.pcol1.Name = "pcol1"
        Me.pcol1.Size = New System.Drawing.Size(44, 13)
        Me.pcol1.TabIndex = 0
        Me.pcol1.Text = "Label33"
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button38.FlatAppearance.BorderSize = 0
        Me.Button38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.ForeColor = System.Drawing.Color.Black
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button38.Location = New System.Drawing.Point(424, 382)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(109, 37)
        Me.Button38.TabIndex = 68
        Me.Button38.Text = "FORTSETT"
        Me.Button38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button38.UseVisualStyleBackColor = False
        '
        'pgHTCount
        '
        Me.pgHTCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pgHTCount.Controls.Add(Me.cbDefLok)
        Me.pgHTCount.Controls.Add(Me.cbAccumulate)
        Me.pgHTCount.Controls.Add(Me.SaveCountCombo)
        Me.pgHTCount.Controls.Add(Me.Label42)
        Me.pgHTCount.Controls.Add(Me.WareHouseListSelect)
        Me.pgHTCount.Controls.Add(Me.Button43)
        Me.pgHTCount.Controls.Add(Me.Button40)
        Me.pgHTCount.Controls.Add(Me.Button41)
        Me.pgHTCount.Controls.Add(Me.Button42)
        Me.pgHTCount.Controls.Add(Me.CountGLines)
        Me.pgHTCount.Controls.Add(Me.StatusLabel2)
        Me.pgHTCount.Controls.Add(Me.ProgressBar2)
        Me.pgHTCount.Controls.Add(Me.txtCountLineCount)
        Me.pgHTCount.Controls.Add(Me.Label41)
        Me.pgHTCount.Location = New System.Drawing.Point(4, 22)
        Me.pgHTCount.Name = "pgHTCount"
        Me.pgHTCount.Padding = New System.Windows.Forms.Padding(3)
        Me.pgHTCount.Size = New System.Drawing.Size(581, 451)
        Me.pgHTCount.TabIndex = 11
        Me.pgHTCount.Text = "pgHTCount"
        '
        'cbAccumulate
        '
        Me.cbAccumulate.AutoSize = True
        Me.cbAccumulate.Location = New System.Drawing.Point(468, 363)
        Me.cbAccumulate.Name = "cbAccumulate"
        Me.cbAccumulate.Size = New System.Drawing.Size(100, 17)
        Me.cbAccumulate.TabIndex = 80
        Me.cbAccumulate.Text = "Akkumulerende"
        Me.cbAccumulate.UseVisualStyleBackColor = True
        '
        'SaveCountCombo
        '
        Me.SaveCountCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveCountCombo.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.SaveCountCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SaveCountCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveCountCombo.Items.AddRange(New Object() {"LAGRE SOM", "LAGRE SOM FIL FOR IMPORT", "LAGRE SOM RAPPORT"})
        Me.SaveCountCombo.Location = New System.Drawing.Point(127, 387)
        Me.SaveCountCombo.Name = "SaveCountCombo"
        Me.SaveCountCombo.Size = New System.Drawing.Size(205, 21)
        Me.SaveCountCombo.TabIndex = 79
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(9, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(129, 13)
        Me.Label42.TabIndex = 78
        Me.Label42.Text = "VELG LAGER OG VALIDER"
        '
        'WareHouseListSelect
        '
        Me.WareHouseListSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WareHouseListSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WareHouseListSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WareHouseListSelect.FormattingEnabled = True
        Me.WareHouseListSelect.Location = New System.Drawing.Point(163, 13)
        Me.WareHouseListSelect.Name = "WareHouseListSelect"
        Me.WareHouseListSelect.Size = New System.Drawing.Size(410, 21)
        Me.WareHouseListSelect.TabIndex = 77
        '
        'Button43
        '
        Me.Button43.AllowDrop = True
        Me.Button43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button43.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button43.FlatAppearance.BorderSize = 0
        Me.Button43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Black
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Image)
        Me.Button43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button43.Location = New System.Drawing.Point(209, 341)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(90, 37)
        Me.Button43.TabIndex = 76
        Me.Button43.Text = "LAGRE FIL"
        Me.Button43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button43.UseVisualStyleBackColor = False
        Me.Button43.Visible = False
        '
        'Button40
        '
        Me.Button40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button40.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button40.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button40.FlatAppearance.BorderSize = 0
        Me.Button40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button40.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.ForeColor = System.Drawing.Color.Black
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Image)
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button40.Location = New System.Drawing.Point(460, 378)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(112, 37)
        Me.Button40.TabIndex = 75
        Me.Button40.Text = "OPPDATER"
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button41
        '
        Me.Button41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button41.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button41.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button41.FlatAppearance.BorderSize = 0
        Me.Button41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button41.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.ForeColor = System.Drawing.Color.Black
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Me.Button41.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button41.Location = New System.Drawing.Point(347, 378)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(98, 37)
        Me.Button41.TabIndex = 74
        Me.Button41.Text = "VALIDER"
        Me.Button41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button42.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button42.FlatAppearance.BorderSize = 0
        Me.Button42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.ForeColor = System.Drawing.Color.Black
        Me.Button42.Image = CType(resources.GetObject("Button42.Image"), System.Drawing.Image)
        Me.Button42.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button42.Location = New System.Drawing.Point(10, 378)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(90, 37)
        Me.Button42.TabIndex = 73
        Me.Button42.Text = "ÅPNE FIL"
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button42.UseVisualStyleBackColor = False
        '
        'CountGLines
        '
        Me.CountGLines.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CountGLines.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CountGLines.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.CountGLines.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CountGLines.DefaultCellStyle = DataGridViewCellStyle5
        Me.CountGLines.Location = New System.Drawing.Point(7, 39)
        Me.CountGLines.Name = "CountGLines"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CountGLines.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.CountGLines.RowHeadersVisible = False
        Me.CountGLines.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CountGLines.Size = New System.Drawing.Size(566, 291)
        Me.CountGLines.TabIndex = 72
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel2.AutoSize = True
        Me.StatusLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.StatusLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel2.Location = New System.Drawing.Point(344, 333)
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.Size = New System.Drawing.Size(19, 13)
        Me.StatusLabel2.TabIndex = 71
        Me.StatusLabel2.Text = "..."
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ProgressBar2.ForeColor = System.Drawing.Color.Chocolate
        Me.ProgressBar2.Location = New System.Drawing.Point(347, 349)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(65, 23)
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar2.TabIndex = 70
        '
        'txtCountLineCount
        '
        Me.txtCountLineCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCountLineCount.BackColor = System.Drawing.Color.White
        Me.txtCountLineCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountLineCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountLineCount.ForeColor = System.Drawing.Color.Black
        Me.txtCountLineCount.Location = New System.Drawing.Point(9, 349)
        Me.txtCountLineCount.Name = "txtCountLineCount"
        Me.txtCountLineCount.Size = New System.Drawing.Size(157, 22)
        Me.txtCountLineCount.TabIndex = 69
        Me.txtCountLineCount.Text = "1"
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(9, 333)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(131, 13)
        Me.Label41.TabIndex = 68
        Me.Label41.Text = "ANTALL RADER I TELLING"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button28)
        Me.Panel2.Controls.Add(Me.Button29)
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.Button30)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Location = New System.Drawing.Point(-3, 449)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 51)
        Me.Panel2.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(743, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 37)
        Me.Button1.TabIndex = 15
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button28.FlatAppearance.BorderSize = 0
        Me.Button28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button28.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.ForeColor = System.Drawing.Color.Black
        Me.Button28.Image = CType(resources.GetObject("Button28.Image"), System.Drawing.Image)
        Me.Button28.Location = New System.Drawing.Point(116, 7)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(39, 37)
        Me.Button28.TabIndex = 11
        Me.Button28.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button29.FlatAppearance.BorderSize = 0
        Me.Button29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.Black
        Me.Button29.Image = CType(resources.GetObject("Button29.Image"), System.Drawing.Image)
        Me.Button29.Location = New System.Drawing.Point(66, 7)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(39, 37)
        Me.Button29.TabIndex = 10
        Me.Button29.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button14.FlatAppearance.BorderSize = 0
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(164, 7)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(39, 37)
        Me.Button14.TabIndex = 14
        Me.Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button30.FlatAppearance.BorderSize = 0
        Me.Button30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.Location = New System.Drawing.Point(16, 7)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(39, 37)
        Me.Button30.TabIndex = 9
        Me.Button30.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(213, 7)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(39, 37)
        Me.Button7.TabIndex = 12
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Enabled = False
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(261, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(39, 37)
        Me.Button8.TabIndex = 13
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(-3, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(802, 1)
        Me.Panel4.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Location = New System.Drawing.Point(196, -10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(15, 481)
        Me.Panel3.TabIndex = 4
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LAGRESOMGRIDToolStripMenuItem, Me.LAGRESOMIMPORTFILToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 48)
        '
        'LAGRESOMGRIDToolStripMenuItem
        '
        Me.LAGRESOMGRIDToolStripMenuItem.Name = "LAGRESOMGRIDToolStripMenuItem"
        Me.LAGRESOMGRIDToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.LAGRESOMGRIDToolStripMenuItem.Text = "LAGRE SOM RAPPORT"
        '
        'LAGRESOMIMPORTFILToolStripMenuItem
        '
        Me.LAGRESOMIMPORTFILToolStripMenuItem.Name = "LAGRESOMIMPORTFILToolStripMenuItem"
        Me.LAGRESOMIMPORTFILToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.LAGRESOMIMPORTFILToolStripMenuItem.Text = "LAGRE SOM IMPORTFIL"
        '
        'cbDefLok
        '
        Me.cbDefLok.AutoSize = True
        Me.cbDefLok.Location = New System.Drawing.Point(9, 427)
        Me.cbDefLok.Name = "cbDefLok"
        Me.cbDefLok.Size = New System.Drawing.Size(465, 17)
        Me.cbDefLok.TabIndex = 81
        Me.cbDefLok.Text = "Auto lager / lokasjon ut fra hvor de alt er plassert (forutsetter at de bare finne" & _
            "s på en lokasjon)"
        Me.cbDefLok.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(791, 499)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TabPages)
        Me.Controls.Add(Me.TabMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyneVia"
        Me.TabMenu.ResumeLayout(False)
        Me.tmPrint.ResumeLayout(False)
        Me.tmOther.ResumeLayout(False)
        Me.tmSync.ResumeLayout(False)
        Me.TabPages.ResumeLayout(False)
        Me.pgAbout.ResumeLayout(False)
        Me.pgAbout.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgConfig1.ResumeLayout(False)
        Me.pgConfig1.PerformLayout()
        Me.pgConfig2.ResumeLayout(False)
        Me.pgMessage.ResumeLayout(False)
        Me.pgMessage.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPrintProduct.ResumeLayout(False)
        Me.pgPrintProduct.PerformLayout()
        CType(Me.ExportProductGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPrintOrder.ResumeLayout(False)
        Me.pgPrintOrder.PerformLayout()
        CType(Me.OrderPrintGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPrintBest.ResumeLayout(False)
        Me.pgPrintBest.PerformLayout()
        CType(Me.BestPrintGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgPrint.ResumeLayout(False)
        Me.pgPrint.PerformLayout()
        Me.pgHtFile.ResumeLayout(False)
        Me.pgHtFile.PerformLayout()
        Me.pgProdImport.ResumeLayout(False)
        Me.pgProdImport.PerformLayout()
        CType(Me.ImportLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgProdMapping.ResumeLayout(False)
        Me.pgProdMapping.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pgHTCount.ResumeLayout(False)
        Me.pgHTCount.PerformLayout()
        CType(Me.CountGLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
