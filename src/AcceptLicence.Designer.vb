<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AcceptLicence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AcceptLicence))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.cbAccept = New System.Windows.Forms.CheckBox
        Me.fsStop = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(11, 11)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(362, 265)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'cbAccept
        '
        Me.cbAccept.AutoSize = True
        Me.cbAccept.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAccept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAccept.ForeColor = System.Drawing.Color.Black
        Me.cbAccept.Location = New System.Drawing.Point(11, 282)
        Me.cbAccept.Name = "cbAccept"
        Me.cbAccept.Size = New System.Drawing.Size(252, 17)
        Me.cbAccept.TabIndex = 84
        Me.cbAccept.Text = "JEG AKSEPTERER VILKÅRENE I LISENSAVTALEN"
        Me.cbAccept.UseVisualStyleBackColor = True
        '
        'fsStop
        '
        Me.fsStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fsStop.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.fsStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.fsStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fsStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fsStop.ForeColor = System.Drawing.Color.Black
        Me.fsStop.Image = CType(resources.GetObject("fsStop.Image"), System.Drawing.Image)
        Me.fsStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.fsStop.Location = New System.Drawing.Point(11, 305)
        Me.fsStop.Name = "fsStop"
        Me.fsStop.Size = New System.Drawing.Size(90, 37)
        Me.fsStop.TabIndex = 92
        Me.fsStop.Text = "AVBRYT"
        Me.fsStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fsStop.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Enabled = False
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(266, 305)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 37)
        Me.Button1.TabIndex = 93
        Me.Button1.Text = "FORTSETT"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AcceptLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(383, 349)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.fsStop)
        Me.Controls.Add(Me.cbAccept)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AcceptLicence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LISENS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cbAccept As System.Windows.Forms.CheckBox
    Friend WithEvents fsStop As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
