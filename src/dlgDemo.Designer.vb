<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDemo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDemo))
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioDemo = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadioSuchen = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.RadioKey = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.PicKey = New System.Windows.Forms.PictureBox
        Me.LblKd = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LinkLabelKey = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(423, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Es wurde kein gültiger Hardlock gefunden. Ohne Hardlock wird das Programm als Dem" & _
            "oversion gestartet. Was möchten Sie tun?"
        '
        'RadioDemo
        '
        Me.RadioDemo.AutoSize = True
        Me.RadioDemo.BackColor = System.Drawing.Color.Transparent
        Me.RadioDemo.Checked = True
        Me.RadioDemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioDemo.Location = New System.Drawing.Point(4, 329)
        Me.RadioDemo.Name = "RadioDim"
        Me.RadioDemo.Size = New System.Drawing.Size(235, 17)
        Me.RadioDemo.TabIndex = 2
        Me.RadioDemo.TabStop = True
        Me.RadioDemo.Text = "D e m o v e r s i o n   ' L a s t G e n '"
        Me.RadioDemo.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 349)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(491, 22)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "'LastGen' wird als Demoversion gestartet  (Daten werden verfälscht)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(423, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Bitte stecken Sie Ihren Briralor USB-Stick ein!"
        '
        'RadioSuchen
        '
        Me.RadioSuchen.AutoSize = True
        Me.RadioSuchen.BackColor = System.Drawing.Color.Transparent
        Me.RadioSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSuchen.Location = New System.Drawing.Point(4, 185)
        Me.RadioSuchen.Name = "RadioSuchen"
        Me.RadioSuchen.Size = New System.Drawing.Size(292, 17)
        Me.RadioSuchen.TabIndex = 1
        Me.RadioSuchen.Text = "H a r d l o c k - S u c h e   w i e d e r h o l e n "
        Me.RadioSuchen.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(4, 372)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(507, 34)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "w   e   i   t   e   r"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-83, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(600, 139)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(332, 187)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 257)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(491, 49)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'RadioKey
        '
        Me.RadioKey.AutoSize = True
        Me.RadioKey.BackColor = System.Drawing.Color.Transparent
        Me.RadioKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioKey.Location = New System.Drawing.Point(4, 237)
        Me.RadioKey.Name = "RadioKey"
        Me.RadioKey.Size = New System.Drawing.Size(285, 17)
        Me.RadioKey.TabIndex = 34
        Me.RadioKey.Text = "O n l i n e - S c h l ü s s e l   v e r w e n d e n"
        Me.RadioKey.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Schlüssel:"
        '
        'txtKey
        '
        Me.txtKey.Enabled = False
        Me.txtKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.Location = New System.Drawing.Point(81, 298)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(101, 20)
        Me.txtKey.TabIndex = 37
        Me.txtKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PicKey
        '
        Me.PicKey.Image = CType(resources.GetObject("PicKey.Image"), System.Drawing.Image)
        Me.PicKey.Location = New System.Drawing.Point(187, 299)
        Me.PicKey.Name = "PicKey"
        Me.PicKey.Size = New System.Drawing.Size(16, 16)
        Me.PicKey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicKey.TabIndex = 39
        Me.PicKey.TabStop = False
        '
        'LblKd
        '
        Me.LblKd.BackColor = System.Drawing.Color.White
        Me.LblKd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblKd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKd.Location = New System.Drawing.Point(184, 297)
        Me.LblKd.Name = "LblKd"
        Me.LblKd.Size = New System.Drawing.Size(300, 22)
        Me.LblKd.TabIndex = 40
        Me.LblKd.Text = "       Lizenznehmer"
        Me.LblKd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblKd.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(4, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "0 12 34 / 56 78 90-0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(4, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Telefonischer Support:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(4, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Briralor Software GbR"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(4, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(186, 13)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "Beispielweg 1 · D-12345 Beispielstadt"
        '
        'LinkLabelKey
        '
        Me.LinkLabelKey.AutoSize = True
        Me.LinkLabelKey.Location = New System.Drawing.Point(209, 301)
        Me.LinkLabelKey.Name = "LinkLabelKey"
        Me.LinkLabelKey.Size = New System.Drawing.Size(88, 13)
        Me.LinkLabelKey.TabIndex = 45
        Me.LinkLabelKey.TabStop = True
        Me.LinkLabelKey.Text = "Schlüsselanfrage"
        Me.LinkLabelKey.Visible = False
        '
        'dlgDemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(516, 411)
        Me.Controls.Add(Me.LinkLabelKey)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PicKey)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.RadioKey)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RadioSuchen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RadioDemo)
        Me.Controls.Add(Me.LblKd)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaWa"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioDemo As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioSuchen As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioKey As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents PicKey As System.Windows.Forms.PictureBox
    Friend WithEvents LblKd As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelKey As System.Windows.Forms.LinkLabel
End Class
