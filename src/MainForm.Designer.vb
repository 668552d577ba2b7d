Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TabMenu = New System.Windows.Forms.TabControl
        Me.tmPrint = New System.Windows.Forms.TabPage
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.tmOther = New System.Windows.Forms.TabPage
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.tmSync = New System.Windows.Forms.TabPage
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabPages = New System.Windows.Forms.TabControl
        Me.pgAbout = New System.Windows.Forms.TabPage
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pgConfig1 = New System.Windows.Forms.TabPage
        Me.cbProdInStock = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtProdMax = New System.Windows.Forms.TextBox
        Me.Button37 = New System.Windows.Forms.Button
        Me.cbUpdateOnly = New System.Windows.Forms.CheckBox
        Me.cbProdDecimals = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtMamutClientBase = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMamutSystemBase = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtValidTo = New System.Windows.Forms.TextBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.txtMamutInstance = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMamutServer = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button36 = New System.Windows.Forms.Button
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.txtLicence = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.pgConfig2 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.pgMessage = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.pgPrintProduct = New System.Windows.Forms.TabPage
        Me.txtProdLocation = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtProdWarehouse = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.cbProductLineCopy = New System.Windows.Forms.CheckBox
        Me.btnPrintProduct = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.ExportProductGrid = New System.Windows.Forms.DataGridView
        Me.txtProdName = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cbMultiLocation = New System.Windows.Forms.CheckBox
        Me.txtProdRowCount = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtProdSubGroup = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtProdGroup = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtProdTo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtProdFrom = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.pgPrintOrder = New System.Windows.Forms.TabPage
        Me.cbOrderLineCopy = New System.Windows.Forms.CheckBox
        Me.btnPrintOrder = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.OrderPrintGrid = New System.Windows.Forms.DataGridView
        Me.cbSerialNumber = New System.Windows.Forms.CheckBox
        Me.txtPrintOrderNumber = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.pgPrintBest = New System.Windows.Forms.TabPage
        Me.cbBestLineCopy = New System.Windows.Forms.CheckBox
        Me.btnPrintBest = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.BestPrintGrid = New System.Windows.Forms.DataGridView
        Me.cbSerial = New System.Windows.Forms.CheckBox
        Me.txtPrintBestNumber = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pgPrint = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.prtFritext = New System.Windows.Forms.TextBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.PrinterBox = New System.Windows.Forms.ComboBox
        Me.FormatBox = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtProdCopies = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.pgHtFile = New System.Windows.Forms.TabPage
        Me.cbHtLok = New System.Windows.Forms.CheckBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.txtHtPathWarehouse = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.fsStop = New System.Windows.Forms.Button
        Me.fsStart = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.cbHtFileAutoStart = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.cbHtPathBak = New System.Windows.Forms.CheckBox
        Me.txtHtPathDelimiter = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.txtHtPathOffer = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtHtPathCount = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtHtPathOrder = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.pgProdImport = New System.Windows.Forms.TabPage
        Me.btnProdImpUpdate = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.ImportLines = New System.Windows.Forms.DataGridView
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.txtImportCount = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.pgProdMapping = New System.Windows.Forms.TabPage
        Me.Label33 = New System.Windows.Forms.Label
        Me.cbAnsi = New System.Windows.Forms.CheckBox
        Me.txtPIDec = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.cbpi14 = New System.Windows.Forms.ComboBox
        Me.pcol14 = New System.Windows.Forms.Label
        Me.Button39 = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.cbpi13 = New System.Windows.Forms.ComboBox
        Me.pcol13 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.cbpi12 = New System.Windows.Forms.ComboBox
        Me.pcol12 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.cbpi11 = New System.Windows.Forms.ComboBox
        Me.pcol11 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.cbpi10 = New System.Windows.Forms.ComboBox
        Me.pcol10 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.cbpi9 = New System.Windows.Forms.ComboBox
        Me.pcol9 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.cbpi8 = New System.Windows.Forms.ComboBox
        Me.pcol8 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.cbpi7 = New System.Windows.Forms.ComboBox
        Me.pcol7 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.cbpi6 = New System.Windows.Forms.ComboBox
        Me.pcol6 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.cbpi5 = New System.Windows.Forms.ComboBox
        Me.pcol5 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.cbpi4 = New System.Windows.Forms.ComboBox
        Me.pcol4 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cbpi3 = New System.Windows.Forms.ComboBox
        Me.pcol3 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cbpi2 = New System.Windows.Forms.ComboBox
        Me.pcol2 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cbpi1 = New System.Windows.Forms.ComboBox
        Me.pcol1 = New System.Windows.Forms.Label
        Me.Button38 = New System.Windows.Forms.Button
        Me.pgHTCount = New System.Windows.Forms.TabPage
        Me.cbAccumulate = New System.Windows.Forms.CheckBox
        Me.SaveCountCombo = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.WareHouseListSelect = New System.Windows.Forms.ComboBox
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.CountGLines = New System.Windows.Forms.DataGridView
        Me.StatusLabel2 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.txtCountLineCount = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LAGRESOMGRIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LAGRESOMIMPORTFILToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cbDefLok = New System.Windows.Forms.CheckBox
        Me.TabMenu.SuspendLayout()
        Me.tmPrint.SuspendLayout()
        Me.tmOther.SuspendLayout()
        Me.tmSync.SuspendLayout()
        Me.TabPages.SuspendLayout()
        Me.pgAbout.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgConfig1.SuspendLayout()
        Me.pgConfig2.SuspendLayout()
        Me.pgMessage.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPrintProduct.SuspendLayout()
        CType(Me.ExportProductGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPrintOrder.SuspendLayout()
        CType(Me.OrderPrintGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPrintBest.SuspendLayout()
        CType(Me.BestPrintGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgPrint.SuspendLayout()
        Me.pgHtFile.SuspendLayout()
        Me.pgProdImport.SuspendLayout()
        CType(Me.ImportLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgProdMapping.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pgHTCount.SuspendLayout()
        CType(Me.CountGLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabMenu
        '
        Me.TabMenu.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabMenu.Controls.Add(Me.tmPrint)
        Me.TabMenu.Controls.Add(Me.tmOther)
        Me.TabMenu.Controls.Add(Me.tmSync)
        Me.TabMenu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabMenu.Location = New System.Drawing.Point(-5, -5)
        Me.TabMenu.Name = "TabMenu"
        Me.TabMenu.SelectedIndex = 0
        Me.TabMenu.Size = New System.Drawing.Size(205, 485)
        Me.TabMenu.TabIndex = 0
        '
        'tmPrint
        '
        Me.tmPrint.BackgroundImage = CType(resources.GetObject("tmPrint.BackgroundImage"), System.Drawing.Image)
        Me.tmPrint.Controls.Add(Me.Button21)
        Me.tmPrint.Controls.Add(Me.Button6)
        Me.tmPrint.Controls.Add(Me.Button5)
        Me.tmPrint.Controls.Add(Me.Button4)
        Me.tmPrint.Controls.Add(Me.Button3)
        Me.tmPrint.Location = New System.Drawing.Point(4, 4)
        Me.tmPrint.Name = "tmPrint"
        Me.tmPrint.Padding = New System.Windows.Forms.Padding(3)
        Me.tmPrint.Size = New System.Drawing.Size(197, 459)
        Me.tmPrint.TabIndex = 0
        Me.tmPrint.Text = "TabMenuPrint"
        Me.tmPrint.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.Enabled = False
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button21.FlatAppearance.BorderSize = 0
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Black
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button21.Location = New System.Drawing.Point(17, 155)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(162, 37)
        Me.Button21.TabIndex = 12
        Me.Button21.Text = " UTSKRIFT FRA FIL"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Enabled = False
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(17, 119)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(162, 37)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = " UTSKRIFT KONTAKT"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(17, 83)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(162, 37)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = " UTSKRIFT BESTILLING"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(17, 47)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(162, 37)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = " UTSKRIFT ORDRE"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(17, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(162, 37)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = " UTSKRIFT PRODUKT"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'tmOther
        '
        Me.tmOther.BackgroundImage = CType(resources.GetObject("tmOther.BackgroundImage"), System.Drawing.Image)
        Me.tmOther.Controls.Add(Me.Button44)
        Me.tmOther.Controls.Add(Me.Button22)
        Me.tmOther.Controls.Add(Me.Button15)
        Me.tmOther.Controls.Add(Me.Button2)
        Me.tmOther.Location = New System.Drawing.Point(4, 4)
        Me.tmOther.Name = "tmOther"
        Me.tmOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tmOther.Size = New System.Drawing.Size(197, 459)
        Me.tmOther.TabIndex = 1
        Me.tmOther.Text = "TabMenuOther"
        Me.tmOther.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button44.FlatAppearance.BorderSize = 0
        Me.Button44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Black
        Me.Button44.Image = CType(resources.GetObject("Button44.Image"), System.Drawing.Image)
        Me.Button44.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button44.Location = New System.Drawing.Point(18, 91)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(162, 37)
        Me.Button44.TabIndex = 12
        Me.Button44.Text = "JOBB MED TELLINGER"
        Me.Button44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.Enabled = False
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button22.FlatAppearance.BorderSize = 0
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Black
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button22.Location = New System.Drawing.Point(18, 139)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(162, 37)
        Me.Button22.TabIndex = 11
        Me.Button22.Text = " HÅNDTERMINAL (NET)"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button15.FlatAppearance.BorderSize = 0
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.Location = New System.Drawing.Point(18, 47)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(162, 37)
        Me.Button15.TabIndex = 10
        Me.Button15.Text = " HÅNDTERMINAL (FIL)"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(18, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(162, 37)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = " PRODUKTIMPORT"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'tmSync
        '
        Me.tmSync.BackgroundImage = CType(resources.GetObject("tmSync.BackgroundImage"), System.Drawing.Image)
        Me.tmSync.Controls.Add(Me.Button12)
        Me.tmSync.Controls.Add(Me.Button11)
        Me.tmSync.Controls.Add(Me.Button9)
        Me.tmSync.Controls.Add(Me.Button10)
        Me.tmSync.Location = New System.Drawing.Point(4, 4)
        Me.tmSync.Name = "tmSync"
        Me.tmSync.Size = New System.Drawing.Size(197, 459)
        Me.tmSync.TabIndex = 2
        Me.tmSync.Text = "Sync"
        Me.tmSync.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Enabled = False
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button12.FlatAppearance.BorderSize = 0
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Black
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(18, 120)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(162, 37)
        Me.Button12.TabIndex = 15
        Me.Button12.Text = " DASHBOARD"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Enabled = False
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(18, 83)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(162, 37)
        Me.Button11.TabIndex = 14
        Me.Button11.Text = " PLUKK"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Enabled = False
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(18, 47)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(162, 37)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = " ORDRE"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Enabled = False
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(18, 11)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(162, 37)
        Me.Button10.TabIndex = 12
        Me.Button10.Text = " REGISTER"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(5, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 454)
        Me.Panel1.TabIndex = 1
        '
        'TabPages
        '
        Me.TabPages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPages.Controls.Add(Me.pgAbout)
        Me.TabPages.Controls.Add(Me.pgConfig1)
        Me.TabPages.Controls.Add(Me.pgConfig2)
        Me.TabPages.Controls.Add(Me.pgMessage)
        Me.TabPages.Controls.Add(Me.pgPrintProduct)
        Me.TabPages.Controls.Add(Me.pgPrintOrder)
        Me.TabPages.Controls.Add(Me.pgPrintBest)
        Me.TabPages.Controls.Add(Me.pgPrint)
        Me.TabPages.Controls.Add(Me.pgHtFile)
        Me.TabPages.Controls.Add(Me.pgProdImport)
        Me.TabPages.Controls.Add(Me.pgProdMapping)
        Me.TabPages.Controls.Add(Me.pgHTCount)
        Me.TabPages.Location = New System.Drawing.Point(207, -23)
        Me.TabPages.Name = "TabPages"
        Me.TabPages.SelectedIndex = 0
        Me.TabPages.Size = New System.Drawing.Size(589, 477)
        Me.TabPages.TabIndex = 2
        '
        'pgAbout
        '
        Me.pgAbout.BackgroundImage = CType(resources.GetObject("pgAbout.BackgroundImage"), System.Drawing.Image)
        Me.pgAbout.Controls.Add(Me.Label35)
        Me.pgAbout.Controls.Add(Me.Label1)
        Me.pgAbout.Controls.Add(Me.PictureBox1)
        Me.pgAbout.Location = New System.Drawing.Point(4, 22)
        Me.pgAbout.Name = "pgAbout"
        Me.pgAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.pgAbout.Size = New System.Drawing.Size(581, 451)
        Me.pgAbout.TabIndex = 0
        Me.pgAbout.Text = "TabPagesAbout"
        Me.pgAbout.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(484, 416)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "BUILD 1.3.0"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 91)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(72, 129)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 51)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pgConfig1
        '
        Me.pgConfig1.AutoScroll = True
        Me.pgConfig1.BackgroundImage = CType(resources.GetObject("pgConfig1.BackgroundImage"), System.Drawing.Image)
        Me.pgConfig1.Controls.Add(Me.cbProdInStock)
        Me.pgConfig1.Controls.Add(Me.Label39)
        Me.pgConfig1.Controls.Add(Me.txtProdMax)
        Me.pgConfig1.Controls.Add(Me.Button37)
        Me.pgConfig1.Controls.Add(Me.cbUpdateOnly)
        Me.pgConfig1.Controls.Add(Me.cbProdDecimals)
        Me.pgConfig1.Controls.Add(Me.Label38)
        Me.pgConfig1.Controls.Add(Me.Label27)
        Me.pgConfig1.Controls.Add(Me.Button19)
        Me.pgConfig1.Controls.Add(Me.Label37)
        Me.pgConfig1.Controls.Add(Me.txtMamutClientBase)
        Me.pgConfig1.Controls.Add(Me.Label12)
        Me.pgConfig1.Controls.Add(Me.Label3)
        Me.pgConfig1.Controls.Add(Me.Label36)
        Me.pgConfig1.Controls.Add(Me.txtMamutSystemBase)
        Me.pgConfig1.Controls.Add(Me.Label13)
        Me.pgConfig1.Controls.Add(Me.txtValidTo)
        Me.pgConfig1.Controls.Add(Me.Button18)
        Me.pgConfig1.Controls.Add(Me.txtMamutInstance)
        Me.pgConfig1.Controls.Add(Me.Label14)
        Me.pgConfig1.Controls.Add(Me.Label2)
        Me.pgConfig1.Controls.Add(Me.txtMamutServer)
        Me.pgConfig1.Controls.Add(Me.Label15)
        Me.pgConfig1.Controls.Add(Me.Button36)
        Me.pgConfig1.Controls.Add(Me.txtPIN)
        Me.pgConfig1.Controls.Add(Me.Button13)
        Me.pgConfig1.Controls.Add(Me.txtLicence)
        Me.pgConfig1.Controls.Add(Me.Label10)
        Me.pgConfig1.Location = New System.Drawing.Point(4, 22)
        Me.pgConfig1.Name = "pgConfig1"
        Me.pgConfig1.Padding = New System.Windows.Forms.Padding(3)
        Me.pgConfig1.Size = New System.Drawing.Size(581, 465)
        Me.pgConfig1.TabIndex = 1
        Me.pgConfig1.Text = "TabPagesConfig1"
        Me.pgConfig1.UseVisualStyleBackColor = True
        '
        'cbProdInStock
        '
        Me.cbProdInStock.AutoSize = True
        Me.cbProdInStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbProdInStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbProdInStock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbProdInStock.ForeColor = System.Drawing.Color.Black
        Me.cbProdInStock.Location = New System.Drawing.Point(210, 663)
        Me.cbProdInStock.Name = "cbProdInStock"
        Me.cbProdInStock.Size = New System.Drawing.Size(216, 17)
        Me.cbProdInStock.TabIndex = 59
        Me.cbProdInStock.Text = "VIS BARE LINJER MED BEHOLDNING > 0"
        Me.cbProdInStock.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(19, 622)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(208, 22)
        Me.Label39.TabIndex = 58
        Me.Label39.Text = "Instillinger for utskrift"
        '
        'txtProdMax
        '
        Me.txtProdMax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProdMax.BackColor = System.Drawing.Color.White
        Me.txtProdMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdMax.ForeColor = System.Drawing.Color.Black
        Me.txtProdMax.Location = New System.Drawing.Point(23, 704)
        Me.txtProdMax.Name = "txtProdMax"
        Me.txtProdMax.Size = New System.Drawing.Size(413, 22)
        Me.txtProdMax.TabIndex = 50
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button37.FlatAppearance.BorderSize = 0
        Me.Button37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.ForeColor = System.Drawing.Color.Black
        Me.Button37.Image = CType(resources.GetObject("Button37.Image"), System.Drawing.Image)
        Me.Button37.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button37.Location = New System.Drawing.Point(23, 804)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(150, 37)
        Me.Button37.TabIndex = 57
        Me.Button37.Text = "LAGRE INSTILLINGER"
        Me.Button37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button37.UseVisualStyleBackColor = False
        '
        'cbUpdateOnly
        '
        Me.cbUpdateOnly.AutoSize = True
        Me.cbUpdateOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbUpdateOnly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbUpdateOnly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUpdateOnly.ForeColor = System.Drawing.Color.Black
        Me.cbUpdateOnly.Location = New System.Drawing.Point(23, 568)
        Me.cbUpdateOnly.Name = "cbUpdateOnly"
        Me.cbUpdateOnly.Size = New System.Drawing.Size(279, 17)
        Me.cbUpdateOnly.TabIndex = 25
        Me.cbUpdateOnly.Text = "BARE OPPDATER HVIS PRODUKTET FINNES FRA FØR"
        Me.cbUpdateOnly.UseVisualStyleBackColor = False
        '
        'cbProdDecimals
        '
        Me.cbProdDecimals.AutoSize = True
        Me.cbProdDecimals.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cbProdDecimals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbProdDecimals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbProdDecimals.ForeColor = System.Drawing.Color.Black
        Me.cbProdDecimals.Location = New System.Drawing.Point(23, 663)
        Me.cbProdDecimals.Name = "cbProdDecimals"
        Me.cbProdDecimals.Size = New System.Drawing.Size(120, 17)
        Me.cbProdDecimals.TabIndex = 46
        Me.cbProdDecimals.Text = "FYLL UT DESIMALER"
        Me.cbProdDecimals.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(19, 523)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(276, 22)
        Me.Label38.TabIndex = 56
        Me.Label38.Text = "Instillinger for produktimport"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(24, 688)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(187, 13)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "MAKSLENGDE PÅ EKSPORTERTE FELT"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.Location = New System.Drawing.Point(23, 467)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(121, 37)
        Me.Button19.TabIndex = 46
        Me.Button19.Text = " TEST KOBLING"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(19, 246)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(317, 22)
        Me.Label37.TabIndex = 55
        Me.Label37.Text = "Instillinger for tilkobling til Mamut"
        '
        'txtMamutClientBase
        '
        Me.txtMamutClientBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMamutClientBase.BackColor = System.Drawing.Color.White
        Me.txtMamutClientBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMamutClientBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMamutClientBase.ForeColor = System.Drawing.Color.Black
        Me.txtMamutClientBase.Location = New System.Drawing.Point(23, 438)
        Me.txtMamutClientBase.Name = "txtMamutClientBase"
        Me.txtMamutClientBase.Size = New System.Drawing.Size(413, 23)
        Me.txtMamutClientBase.TabIndex = 41
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(22, 423)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 13)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "KLIENTDATABASE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(22, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "GYLDIG TIL"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(19, 11)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(313, 22)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "Lisenskode, pinkode og varighet"
        '
        'txtMamutSystemBase
        '
        Me.txtMamutSystemBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMamutSystemBase.BackColor = System.Drawing.Color.White
        Me.txtMamutSystemBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMamutSystemBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMamutSystemBase.ForeColor = System.Drawing.Color.Black
        Me.txtMamutSystemBase.Location = New System.Drawing.Point(23, 391)
        Me.txtMamutSystemBase.Name = "txtMamutSystemBase"
        Me.txtMamutSystemBase.Size = New System.Drawing.Size(413, 23)
        Me.txtMamutSystemBase.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(22, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "SYSTEMDATABASE"
        '
        'txtValidTo
        '
        Me.txtValidTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValidTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.txtValidTo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtValidTo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtValidTo.ForeColor = System.Drawing.Color.White
        Me.txtValidTo.Location = New System.Drawing.Point(23, 200)
        Me.txtValidTo.Name = "txtValidTo"
        Me.txtValidTo.Size = New System.Drawing.Size(413, 16)
        Me.txtValidTo.TabIndex = 46
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button18.FlatAppearance.BorderSize = 0
        Me.Button18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Black
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button18.Location = New System.Drawing.Point(23, 90)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(183, 37)
        Me.Button18.TabIndex = 45
        Me.Button18.Text = "HENT LISENS FRA PIN-KODE"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button18.UseVisualStyleBackColor = False
        '
        'txtMamutInstance
        '
        Me.txtMamutInstance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InitializeSettingsAndPrintPages()
        Me.InitializeScannerAndImportPages()
        Me.InitializeMappingAndCountPages()
    End Sub

#End Region
End Class
