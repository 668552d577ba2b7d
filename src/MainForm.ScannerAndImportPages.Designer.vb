Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeScannerAndImportPages()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(32, 207)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(479, 20)
        Me.Label34.TabIndex = 66
        Me.Label34.Text = "Fritekst"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'prtFritext
        '
        Me.prtFritext.BackColor = System.Drawing.Color.White
        Me.prtFritext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.prtFritext.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prtFritext.ForeColor = System.Drawing.Color.Black
        Me.prtFritext.Location = New System.Drawing.Point(57, 230)
        Me.prtFritext.Name = "prtFritext"
        Me.prtFritext.Size = New System.Drawing.Size(423, 23)
        Me.prtFritext.TabIndex = 65
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button24.FlatAppearance.BorderSize = 0
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.Black
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button24.Location = New System.Drawing.Point(286, 341)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(109, 37)
        Me.Button24.TabIndex = 64
        Me.Button24.Text = "SKRIV UT"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button25.FlatAppearance.BorderSize = 0
        Me.Button25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.Black
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button25.Location = New System.Drawing.Point(145, 341)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(109, 37)
        Me.Button25.TabIndex = 63
        Me.Button25.Text = "AVBRYT"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button25.UseVisualStyleBackColor = False
        '
        'PrinterBox
        '
        Me.PrinterBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PrinterBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrinterBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PrinterBox.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrinterBox.ForeColor = System.Drawing.Color.Black
        Me.PrinterBox.FormattingEnabled = True
        Me.PrinterBox.Location = New System.Drawing.Point(57, 166)
        Me.PrinterBox.Name = "PrinterBox"
        Me.PrinterBox.Size = New System.Drawing.Size(422, 27)
        Me.PrinterBox.TabIndex = 44
        '
        'FormatBox
        '
        Me.FormatBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.FormatBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FormatBox.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatBox.ForeColor = System.Drawing.Color.Black
        Me.FormatBox.FormattingEnabled = True
        Me.FormatBox.Location = New System.Drawing.Point(58, 103)
        Me.FormatBox.Name = "FormatBox"
        Me.FormatBox.Size = New System.Drawing.Size(422, 27)
        Me.FormatBox.TabIndex = 43
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(32, 276)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(479, 20)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Antall kopier"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(31, 140)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(479, 20)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Velg printer"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtProdCopies
        '
        Me.txtProdCopies.BackColor = System.Drawing.Color.White
        Me.txtProdCopies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdCopies.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdCopies.ForeColor = System.Drawing.Color.Black
        Me.txtProdCopies.Location = New System.Drawing.Point(232, 299)
        Me.txtProdCopies.Name = "txtProdCopies"
        Me.txtProdCopies.Size = New System.Drawing.Size(77, 23)
        Me.txtProdCopies.TabIndex = 40
        Me.txtProdCopies.Text = "1"
        Me.txtProdCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(31, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(479, 20)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "Velg format"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(31, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(479, 39)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Utskrift"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pgHtFile
        '
        Me.pgHtFile.BackgroundImage = CType(resources.GetObject("pgHtFile.BackgroundImage"), System.Drawing.Image)
        Me.pgHtFile.Controls.Add(Me.cbHtLok)
        Me.pgHtFile.Controls.Add(Me.Button23)
        Me.pgHtFile.Controls.Add(Me.txtHtPathWarehouse)
        Me.pgHtFile.Controls.Add(Me.Label28)
        Me.pgHtFile.Controls.Add(Me.fsStop)
        Me.pgHtFile.Controls.Add(Me.fsStart)
        Me.pgHtFile.Controls.Add(Me.TextBox2)
        Me.pgHtFile.Controls.Add(Me.Label26)
        Me.pgHtFile.Controls.Add(Me.CheckBox5)
        Me.pgHtFile.Controls.Add(Me.CheckBox4)
        Me.pgHtFile.Controls.Add(Me.cbHtFileAutoStart)
        Me.pgHtFile.Controls.Add(Me.CheckBox2)
        Me.pgHtFile.Controls.Add(Me.cbHtPathBak)
        Me.pgHtFile.Controls.Add(Me.txtHtPathDelimiter)
        Me.pgHtFile.Controls.Add(Me.Label19)
        Me.pgHtFile.Controls.Add(Me.Button35)
        Me.pgHtFile.Controls.Add(Me.Button34)
        Me.pgHtFile.Controls.Add(Me.Button33)
        Me.pgHtFile.Controls.Add(Me.txtHtPathOffer)
        Me.pgHtFile.Controls.Add(Me.Label18)
        Me.pgHtFile.Controls.Add(Me.txtHtPathCount)
        Me.pgHtFile.Controls.Add(Me.Label17)
        Me.pgHtFile.Controls.Add(Me.txtHtPathOrder)
        Me.pgHtFile.Controls.Add(Me.Label11)
        Me.pgHtFile.Location = New System.Drawing.Point(4, 22)
        Me.pgHtFile.Name = "pgHtFile"
        Me.pgHtFile.Size = New System.Drawing.Size(581, 465)
        Me.pgHtFile.TabIndex = 8
        Me.pgHtFile.Text = "pgHtFile"
        Me.pgHtFile.UseVisualStyleBackColor = True
        '
        'cbHtLok
        '
        Me.cbHtLok.AutoSize = True
        Me.cbHtLok.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbHtLok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHtLok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHtLok.ForeColor = System.Drawing.Color.Black
        Me.cbHtLok.Location = New System.Drawing.Point(11, 224)
        Me.cbHtLok.Name = "cbHtLok"
        Me.cbHtLok.Size = New System.Drawing.Size(220, 17)
        Me.cbHtLok.TabIndex = 95
        Me.cbHtLok.Text = "LOKASJON BRUKES VED LAGERFLYTTING"
        Me.cbHtLok.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.Enabled = False
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.Black
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(428, 372)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(39, 37)
        Me.Button23.TabIndex = 94
        Me.Button23.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button23.UseVisualStyleBackColor = False
        Me.Button23.Visible = False
        '
        'txtHtPathWarehouse
        '
        Me.txtHtPathWarehouse.BackColor = System.Drawing.Color.White
        Me.txtHtPathWarehouse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHtPathWarehouse.Enabled = False
        Me.txtHtPathWarehouse.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHtPathWarehouse.ForeColor = System.Drawing.Color.Black
        Me.txtHtPathWarehouse.Location = New System.Drawing.Point(43, 380)
        Me.txtHtPathWarehouse.Name = "txtHtPathWarehouse"
        Me.txtHtPathWarehouse.Size = New System.Drawing.Size(77, 23)
        Me.txtHtPathWarehouse.TabIndex = 93
        Me.txtHtPathWarehouse.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Enabled = False
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(42, 365)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(152, 13)
        Me.Label28.TabIndex = 92
        Me.Label28.Text = "FOLDER FOR LAGERFLYTTING"
        Me.Label28.Visible = False
        '
        'fsStop
        '
        Me.fsStop.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.fsStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.fsStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fsStop.Enabled = False
        Me.fsStop.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.fsStop.FlatAppearance.BorderSize = 0
        Me.fsStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fsStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fsStop.ForeColor = System.Drawing.Color.Black
        Me.fsStop.Image = CType(resources.GetObject("fsStop.Image"), System.Drawing.Image)
        Me.fsStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.fsStop.Location = New System.Drawing.Point(303, 395)
        Me.fsStop.Name = "fsStop"
        Me.fsStop.Size = New System.Drawing.Size(80, 37)
        Me.fsStop.TabIndex = 91
        Me.fsStop.Text = " STOP"
        Me.fsStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fsStop.UseVisualStyleBackColor = False
        '
        'fsStart
        '
        Me.fsStart.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.fsStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.fsStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fsStart.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.fsStart.FlatAppearance.BorderSize = 0
        Me.fsStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fsStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fsStart.ForeColor = System.Drawing.Color.Black
        Me.fsStart.Image = CType(resources.GetObject("fsStart.Image"), System.Drawing.Image)
        Me.fsStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.fsStart.Location = New System.Drawing.Point(202, 395)
        Me.fsStart.Name = "fsStart"
        Me.fsStart.Size = New System.Drawing.Size(83, 37)
        Me.fsStart.TabIndex = 90
        Me.fsStart.Text = " START"
        Me.fsStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fsStart.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(204, 66)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(267, 23)
        Me.TextBox2.TabIndex = 89
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Enabled = False
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(203, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 13)
        Me.Label26.TabIndex = 88
        Me.Label26.Text = "EPOST-ADRESSE"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(11, 201)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox5.TabIndex = 87
        Me.CheckBox5.Text = "SEND EPOST VED FEIL"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(11, 174)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(201, 17)
        Me.CheckBox4.TabIndex = 86
        Me.CheckBox4.Text = "SEND EPOST VED FULLFØRT IMPORT"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'cbHtFileAutoStart
        '
        Me.cbHtFileAutoStart.AutoSize = True
        Me.cbHtFileAutoStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbHtFileAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHtFileAutoStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHtFileAutoStart.ForeColor = System.Drawing.Color.Black
        Me.cbHtFileAutoStart.Location = New System.Drawing.Point(11, 148)
        Me.cbHtFileAutoStart.Name = "cbHtFileAutoStart"
        Me.cbHtFileAutoStart.Size = New System.Drawing.Size(238, 17)
        Me.cbHtFileAutoStart.TabIndex = 85
        Me.cbHtFileAutoStart.Text = "AUTOSTART NÅR APPLIKASJONEN STARTER"
        Me.cbHtFileAutoStart.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(11, 123)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(148, 17)
        Me.CheckBox2.TabIndex = 84
        Me.CheckBox2.Text = "AUTOLAGRE TELLELINJER"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'cbHtPathBak
        '
        Me.cbHtPathBak.AutoSize = True
        Me.cbHtPathBak.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbHtPathBak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHtPathBak.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHtPathBak.ForeColor = System.Drawing.Color.Black
        Me.cbHtPathBak.Location = New System.Drawing.Point(11, 98)
        Me.cbHtPathBak.Name = "cbHtPathBak"
        Me.cbHtPathBak.Size = New System.Drawing.Size(143, 17)
        Me.cbHtPathBak.TabIndex = 83
        Me.cbHtPathBak.Text = "KOPIER TIL BAK-FOLDER"
        Me.cbHtPathBak.UseVisualStyleBackColor = False
        '
        'txtHtPathDelimiter
        '
        Me.txtHtPathDelimiter.BackColor = System.Drawing.Color.White
        Me.txtHtPathDelimiter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHtPathDelimiter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHtPathDelimiter.ForeColor = System.Drawing.Color.Black
        Me.txtHtPathDelimiter.Location = New System.Drawing.Point(10, 66)
        Me.txtHtPathDelimiter.Name = "txtHtPathDelimiter"
        Me.txtHtPathDelimiter.Size = New System.Drawing.Size(162, 23)
        Me.txtHtPathDelimiter.TabIndex = 82
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 13)
        Me.Label19.TabIndex = 81
        Me.Label19.Text = "SEPARATOR"
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button35.FlatAppearance.BorderSize = 0
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.Black
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(493, 15)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(39, 37)
        Me.Button35.TabIndex = 73
        Me.Button35.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button34.Enabled = False
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.Button34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.Black
        Me.Button34.Image = CType(resources.GetObject("Button34.Image"), System.Drawing.Image)
        Me.Button34.Location = New System.Drawing.Point(411, 372)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(39, 37)
        Me.Button34.TabIndex = 72
        Me.Button34.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button34.UseVisualStyleBackColor = False
        Me.Button34.Visible = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button33.Enabled = False
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.Button33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.Black
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.Location = New System.Drawing.Point(388, 371)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(39, 37)
        Me.Button33.TabIndex = 71
        Me.Button33.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button33.UseVisualStyleBackColor = False
        Me.Button33.Visible = False
        '
        'txtHtPathOffer
        '
        Me.txtHtPathOffer.BackColor = System.Drawing.Color.White
        Me.txtHtPathOffer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHtPathOffer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHtPathOffer.ForeColor = System.Drawing.Color.Black
        Me.txtHtPathOffer.Location = New System.Drawing.Point(10, 23)
        Me.txtHtPathOffer.Name = "txtHtPathOffer"
        Me.txtHtPathOffer.Size = New System.Drawing.Size(462, 23)
        Me.txtHtPathOffer.TabIndex = 70
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(9, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 69
        Me.Label18.Text = "FOLDER FOR HT"
        '
        'txtHtPathCount
        '
        Me.txtHtPathCount.BackColor = System.Drawing.Color.White
        Me.txtHtPathCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHtPathCount.Enabled = False
        Me.txtHtPathCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHtPathCount.ForeColor = System.Drawing.Color.Black
        Me.txtHtPathCount.Location = New System.Drawing.Point(21, 379)
        Me.txtHtPathCount.Name = "txtHtPathCount"
        Me.txtHtPathCount.Size = New System.Drawing.Size(77, 23)
        Me.txtHtPathCount.TabIndex = 68
        Me.txtHtPathCount.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Enabled = False
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(20, 364)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 13)
        Me.Label17.TabIndex = 67
        Me.Label17.Text = "FOLDER FOR TELLING"
        Me.Label17.Visible = False
        '
        'txtHtPathOrder
        '
        Me.txtHtPathOrder.BackColor = System.Drawing.Color.White
        Me.txtHtPathOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHtPathOrder.Enabled = False
        Me.txtHtPathOrder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHtPathOrder.ForeColor = System.Drawing.Color.Black
        Me.txtHtPathOrder.Location = New System.Drawing.Point(5, 380)
        Me.txtHtPathOrder.Name = "txtHtPathOrder"
        Me.txtHtPathOrder.Size = New System.Drawing.Size(77, 23)
        Me.txtHtPathOrder.TabIndex = 66
        Me.txtHtPathOrder.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Enabled = False
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(4, 365)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 13)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "FOLDER FOR ORDRE"
        Me.Label11.Visible = False
        '
        'pgProdImport
        '
        Me.pgProdImport.BackgroundImage = CType(resources.GetObject("pgProdImport.BackgroundImage"), System.Drawing.Image)
        Me.pgProdImport.Controls.Add(Me.btnProdImpUpdate)
        Me.pgProdImport.Controls.Add(Me.Button26)
        Me.pgProdImport.Controls.Add(Me.Button31)
        Me.pgProdImport.Controls.Add(Me.ImportLines)
        Me.pgProdImport.Controls.Add(Me.StatusLabel)
        Me.pgProdImport.Controls.Add(Me.ProgressBar1)
        Me.pgProdImport.Controls.Add(Me.txtImportCount)
        Me.pgProdImport.Controls.Add(Me.Label29)
        Me.pgProdImport.Controls.Add(Me.Label30)
        Me.pgProdImport.Location = New System.Drawing.Point(4, 22)
        Me.pgProdImport.Name = "pgProdImport"
        Me.pgProdImport.Padding = New System.Windows.Forms.Padding(3)
        Me.pgProdImport.Size = New System.Drawing.Size(581, 465)
        Me.pgProdImport.TabIndex = 9
        Me.pgProdImport.Text = "pgProdImport"
        Me.pgProdImport.UseVisualStyleBackColor = True
        '
        'btnProdImpUpdate
        '
        Me.btnProdImpUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProdImpUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnProdImpUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdImpUpdate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnProdImpUpdate.FlatAppearance.BorderSize = 0
        Me.btnProdImpUpdate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnProdImpUpdate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnProdImpUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProdImpUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProdImpUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnProdImpUpdate.Image = CType(resources.GetObject("btnProdImpUpdate.Image"), System.Drawing.Image)
        Me.btnProdImpUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProdImpUpdate.Location = New System.Drawing.Point(459, 391)
        Me.btnProdImpUpdate.Name = "btnProdImpUpdate"
        Me.btnProdImpUpdate.Size = New System.Drawing.Size(112, 37)
        Me.btnProdImpUpdate.TabIndex = 67
        Me.btnProdImpUpdate.Text = "OPPDATER"
        Me.btnProdImpUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProdImpUpdate.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button26.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button26.FlatAppearance.BorderSize = 0
        Me.Button26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.Black
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button26.Location = New System.Drawing.Point(236, 391)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(98, 37)
        Me.Button26.TabIndex = 66
        Me.Button26.Text = "VALIDER"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button31.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button31.FlatAppearance.BorderSize = 0
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Black
        Me.Button31.Image = CType(resources.GetObject("Button31.Image"), System.Drawing.Image)
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button31.Location = New System.Drawing.Point(9, 391)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(102, 37)
        Me.Button31.TabIndex = 65
        Me.Button31.Text = "ÅPNE FIL"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button31.UseVisualStyleBackColor = False
        '
        'ImportLines
        '
        Me.ImportLines.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportLines.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImportLines.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.ImportLines.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ImportLines.DefaultCellStyle = DataGridViewCellStyle14
        Me.ImportLines.Location = New System.Drawing.Point(6, 21)
        Me.ImportLines.Name = "ImportLines"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ImportLines.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.ImportLines.RowHeadersVisible = False
        Me.ImportLines.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ImportLines.Size = New System.Drawing.Size(566, 322)
        Me.ImportLines.TabIndex = 52
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.StatusLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(233, 346)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(19, 13)
        Me.StatusLabel.TabIndex = 51
        Me.StatusLabel.Text = "..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Chocolate
        Me.ProgressBar1.Location = New System.Drawing.Point(236, 362)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(65, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 50
        '
        'txtImportCount
        '
        Me.txtImportCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImportCount.BackColor = System.Drawing.Color.White
        Me.txtImportCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImportCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportCount.ForeColor = System.Drawing.Color.Black
        Me.txtImportCount.Location = New System.Drawing.Point(8, 362)
        Me.txtImportCount.Name = "txtImportCount"
        Me.txtImportCount.Size = New System.Drawing.Size(157, 22)
        Me.txtImportCount.TabIndex = 49
        Me.txtImportCount.Text = "1"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(8, 346)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(157, 13)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "ANTALL RADER I IMPORTDATA"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(3, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(73, 13)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "IMPORTDATA"
        '
        'pgProdMapping
        '
        Me.pgProdMapping.AutoScroll = True
        Me.pgProdMapping.BackgroundImage = CType(resources.GetObject("pgProdMapping.BackgroundImage"), System.Drawing.Image)
        Me.pgProdMapping.Controls.Add(Me.Label33)
        Me.pgProdMapping.Controls.Add(Me.cbAnsi)
        Me.pgProdMapping.Controls.Add(Me.txtPIDec)
        Me.pgProdMapping.Controls.Add(Me.Label32)
        Me.pgProdMapping.Controls.Add(Me.Panel13)
        Me.pgProdMapping.Controls.Add(Me.Button39)
        Me.pgProdMapping.Controls.Add(Me.Panel14)
        Me.pgProdMapping.Controls.Add(Me.Panel15)
        Me.pgProdMapping.Controls.Add(Me.Panel16)
        Me.pgProdMapping.Controls.Add(Me.Panel17)
        Me.pgProdMapping.Controls.Add(Me.Panel18)
        Me.pgProdMapping.Controls.Add(Me.Panel9)
        Me.pgProdMapping.Controls.Add(Me.Panel10)
        Me.pgProdMapping.Controls.Add(Me.Panel11)
        Me.pgProdMapping.Controls.Add(Me.Panel12)
        Me.pgProdMapping.Controls.Add(Me.Panel7)
        Me.pgProdMapping.Controls.Add(Me.Panel8)
        Me.pgProdMapping.Controls.Add(Me.Panel6)
        Me.pgProdMapping.Controls.Add(Me.Panel5)
        Me.pgProdMapping.Controls.Add(Me.Button38)
        Me.pgProdMapping.Location = New System.Drawing.Point(4, 22)
        Me.pgProdMapping.Name = "pgProdMapping"
        Me.pgProdMapping.Padding = New System.Windows.Forms.Padding(3)
        Me.pgProdMapping.Size = New System.Drawing.Size(581, 465)
        Me.pgProdMapping.TabIndex = 10
        Me.pgProdMapping.Text = "pgProdMapping"
        Me.pgProdMapping.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(189, 374)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(119, 13)
        Me.Label33.TabIndex = 89
        Me.Label33.Text = "KONVERTER TEGNSETT"
        '
        'cbAnsi
        '
        Me.cbAnsi.AutoSize = True
        Me.cbAnsi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAnsi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnsi.ForeColor = System.Drawing.Color.Black
        Me.cbAnsi.Location = New System.Drawing.Point(192, 394)
        Me.cbAnsi.Name = "cbAnsi"
        Me.cbAnsi.Size = New System.Drawing.Size(12, 11)
        Me.cbAnsi.TabIndex = 88
        Me.cbAnsi.UseVisualStyleBackColor = True
        '
        'txtPIDec
        '
        Me.txtPIDec.BackColor = System.Drawing.Color.White
        Me.txtPIDec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIDec.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIDec.ForeColor = System.Drawing.Color.Black
        Me.txtPIDec.Location = New System.Drawing.Point(10, 389)
        Me.txtPIDec.Name = "txtPIDec"
        Me.txtPIDec.Size = New System.Drawing.Size(162, 23)
        Me.txtPIDec.TabIndex = 86
        Me.txtPIDec.Text = "."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(9, 374)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 13)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "DESIMALSEPARATOR"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel13.Controls.Add(Me.cbpi14)
        Me.Panel13.Controls.Add(Me.pcol14)
        Me.Panel13.Location = New System.Drawing.Point(9, 341)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(524, 25)
        Me.Panel13.TabIndex = 84
        '
        'cbpi14
        '
        Me.cbpi14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi14.FormattingEnabled = True
        Me.cbpi14.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi14.Location = New System.Drawing.Point(307, 1)
        Me.cbpi14.Name = "cbpi14"
        Me.cbpi14.Size = New System.Drawing.Size(210, 21)
        Me.cbpi14.TabIndex = 82
        Me.cbpi14.Text = "IKKE TA MED"
        '
        'pcol14
        '
        Me.pcol14.AutoSize = True
        Me.pcol14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol14.Location = New System.Drawing.Point(8, 5)
        Me.pcol14.Name = "pcol14"
        Me.pcol14.Size = New System.Drawing.Size(44, 13)
        Me.pcol14.TabIndex = 81
        Me.pcol14.Text = "Label38"
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button39.FlatAppearance.BorderSize = 0
        Me.Button39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.ForeColor = System.Drawing.Color.Black
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Image)
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button39.Location = New System.Drawing.Point(311, 382)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(109, 37)
        Me.Button39.TabIndex = 83
        Me.Button39.Text = "AVBRYT"
        Me.Button39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel14.Controls.Add(Me.cbpi13)
        Me.Panel14.Controls.Add(Me.pcol13)
        Me.Panel14.Location = New System.Drawing.Point(9, 315)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(524, 25)
        Me.Panel14.TabIndex = 81
        '
        'cbpi13
        '
        Me.cbpi13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi13.FormattingEnabled = True
        Me.cbpi13.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi13.Location = New System.Drawing.Point(307, 1)
        Me.cbpi13.Name = "cbpi13"
        Me.cbpi13.Size = New System.Drawing.Size(210, 21)
        Me.cbpi13.TabIndex = 82
        Me.cbpi13.Text = "IKKE TA MED"
        '
        'pcol13
        '
        Me.pcol13.AutoSize = True
        Me.pcol13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol13.Location = New System.Drawing.Point(8, 5)
        Me.pcol13.Name = "pcol13"
        Me.pcol13.Size = New System.Drawing.Size(44, 13)
        Me.pcol13.TabIndex = 81
        Me.pcol13.Text = "Label39"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel15.Controls.Add(Me.cbpi12)
        Me.Panel15.Controls.Add(Me.pcol12)
        Me.Panel15.Location = New System.Drawing.Point(9, 289)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(524, 25)
        Me.Panel15.TabIndex = 80
        '
        'cbpi12
        '
        Me.cbpi12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbpi12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpi12.FormattingEnabled = True
        Me.cbpi12.Items.AddRange(New Object() {"IKKE TA MED", "PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "ENHET", "ENHETSANTALL", "GRUPPE", "UNDERGRUPPE"})
        Me.cbpi12.Location = New System.Drawing.Point(307, 1)
        Me.cbpi12.Name = "cbpi12"
        Me.cbpi12.Size = New System.Drawing.Size(210, 21)
        Me.cbpi12.TabIndex = 82
        Me.cbpi12.Text = "IKKE TA MED"
        '
        'pcol12
        '
        Me.pcol12.AutoSize = True
        Me.pcol12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcol12.Location = New System.Drawing.Point(8, 5)
        Me.pcol12.Name = "pcol12"
        Me.pcol12.Size = New System.Drawing.Size(44, 13)
        Me.pcol12.TabIndex = 81
        Me.pcol12.Text = "Label38"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel16.Controls.Add(Me.cbpi11)
        Me.Panel16.Controls.Add(Me.pcol11)
        Me.Panel16.Location = New System.Drawing.Point(9, 263)
        Me.Panel16.Name = "Panel16"
    End Sub

End Class
