<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactFinder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContactFinder))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtCustStreet = New System.Windows.Forms.TextBox()
        Me.label_street = New System.Windows.Forms.Label()
        Me.txtCont2 = New System.Windows.Forms.TextBox()
        Me.txtCont1 = New System.Windows.Forms.TextBox()
        Me.txtCustCity = New System.Windows.Forms.TextBox()
        Me.txtCustZip = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.label_contact = New System.Windows.Forms.Label()
        Me.label_ZipcodeCity = New System.Windows.Forms.Label()
        Me.label_custname = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label_HTCustnum = New System.Windows.Forms.Label()
        Me.comboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button2
        '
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
        Me.Button2.Location = New System.Drawing.Point(25, 257)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(149, 37)
        Me.Button2.TabIndex = 75
        Me.Button2.Text = "VELG OG FORTSETT"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtCustStreet
        '
        Me.txtCustStreet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustStreet.Location = New System.Drawing.Point(99, 177)
        Me.txtCustStreet.Name = "txtCustStreet"
        Me.txtCustStreet.Size = New System.Drawing.Size(241, 20)
        Me.txtCustStreet.TabIndex = 20
        '
        'label_street
        '
        Me.label_street.AutoSize = True
        Me.label_street.Location = New System.Drawing.Point(23, 177)
        Me.label_street.Name = "label_street"
        Me.label_street.Size = New System.Drawing.Size(36, 13)
        Me.label_street.TabIndex = 28
        Me.label_street.Text = "GATE"
        '
        'txtCont2
        '
        Me.txtCont2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCont2.Location = New System.Drawing.Point(222, 231)
        Me.txtCont2.Name = "txtCont2"
        Me.txtCont2.Size = New System.Drawing.Size(118, 20)
        Me.txtCont2.TabIndex = 26
        '
        'txtCont1
        '
        Me.txtCont1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCont1.Location = New System.Drawing.Point(99, 231)
        Me.txtCont1.Name = "txtCont1"
        Me.txtCont1.Size = New System.Drawing.Size(117, 20)
        Me.txtCont1.TabIndex = 25
        '
        'txtCustCity
        '
        Me.txtCustCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustCity.Location = New System.Drawing.Point(222, 205)
        Me.txtCustCity.Name = "txtCustCity"
        Me.txtCustCity.Size = New System.Drawing.Size(118, 20)
        Me.txtCustCity.TabIndex = 23
        '
        'txtCustZip
        '
        Me.txtCustZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustZip.Location = New System.Drawing.Point(149, 205)
        Me.txtCustZip.Name = "txtCustZip"
        Me.txtCustZip.Size = New System.Drawing.Size(67, 20)
        Me.txtCustZip.TabIndex = 22
        '
        'txtCustName
        '
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Location = New System.Drawing.Point(99, 152)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(241, 20)
        Me.txtCustName.TabIndex = 18
        '
        'label_contact
        '
        Me.label_contact.AutoSize = True
        Me.label_contact.Location = New System.Drawing.Point(23, 231)
        Me.label_contact.Name = "label_contact"
        Me.label_contact.Size = New System.Drawing.Size(58, 13)
        Me.label_contact.TabIndex = 24
        Me.label_contact.Text = "KONTAKT"
        '
        'label_ZipcodeCity
        '
        Me.label_ZipcodeCity.AutoSize = True
        Me.label_ZipcodeCity.Location = New System.Drawing.Point(23, 205)
        Me.label_ZipcodeCity.Name = "label_ZipcodeCity"
        Me.label_ZipcodeCity.Size = New System.Drawing.Size(125, 13)
        Me.label_ZipcodeCity.TabIndex = 21
        Me.label_ZipcodeCity.Text = "POSTNUMMER / STED"
        '
        'label_custname
        '
        Me.label_custname.AutoSize = True
        Me.label_custname.Location = New System.Drawing.Point(23, 152)
        Me.label_custname.Name = "label_custname"
        Me.label_custname.Size = New System.Drawing.Size(75, 13)
        Me.label_custname.TabIndex = 19
        Me.label_custname.Text = "KUNDENAVN"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(314, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 26)
        Me.Button1.TabIndex = 75
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Button35.FlatAppearance.BorderSize = 0
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.Black
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button35.Location = New System.Drawing.Point(25, 71)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(149, 37)
        Me.Button35.TabIndex = 74
        Me.Button35.Text = "VELG OG FORTSETT"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button35.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.Coral
        Me.label3.Location = New System.Drawing.Point(218, 7)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(63, 16)
        Me.label3.TabIndex = 25
        Me.label3.Text = "kundenr"
        '
        'label_HTCustnum
        '
        Me.label_HTCustnum.AutoSize = True
        Me.label_HTCustnum.Location = New System.Drawing.Point(25, 28)
        Me.label_HTCustnum.Name = "label_HTCustnum"
        Me.label_HTCustnum.Size = New System.Drawing.Size(137, 13)
        Me.label_HTCustnum.TabIndex = 24
        Me.label_HTCustnum.Text = "ANGITT KUNDENUMMER"
        '
        'comboBox1
        '
        Me.comboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.comboBox1.FormattingEnabled = True
        Me.comboBox1.Location = New System.Drawing.Point(25, 43)
        Me.comboBox1.Name = "comboBox1"
        Me.comboBox1.Size = New System.Drawing.Size(285, 21)
        Me.comboBox1.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 16)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Søk etter kontakt"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 16)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Opprett ny kontakt"
        '
        'ContactFinder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(369, 308)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtCustStreet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.label_street)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCont2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtCont1)
        Me.Controls.Add(Me.txtCustCity)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.txtCustZip)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.txtCustName)
        Me.Controls.Add(Me.label_HTCustnum)
        Me.Controls.Add(Me.label_contact)
        Me.Controls.Add(Me.comboBox1)
        Me.Controls.Add(Me.label_ZipcodeCity)
        Me.Controls.Add(Me.label_custname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ContactFinder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FINN KONTAKT"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents txtCustStreet As System.Windows.Forms.TextBox
    Private WithEvents label_street As System.Windows.Forms.Label
    Private WithEvents txtCont2 As System.Windows.Forms.TextBox
    Private WithEvents txtCont1 As System.Windows.Forms.TextBox
    Private WithEvents txtCustCity As System.Windows.Forms.TextBox
    Private WithEvents txtCustZip As System.Windows.Forms.TextBox
    Private WithEvents txtCustName As System.Windows.Forms.TextBox
    Private WithEvents label_contact As System.Windows.Forms.Label
    Private WithEvents label_ZipcodeCity As System.Windows.Forms.Label
    Private WithEvents label_custname As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label_HTCustnum As System.Windows.Forms.Label
    Private WithEvents comboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
End Class
