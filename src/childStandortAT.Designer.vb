Partial Class childStandortAT
#Region " Vom Windows Form Designer generierter Code "
    Friend WithEvents ListBoxOrte As System.Windows.Forms.ListBox
    Friend WithEvents CmdSuch As System.Windows.Forms.Button
    Friend WithEvents TxtSuch As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GrpOrt As System.Windows.Forms.GroupBox
    Friend WithEvents LblH As System.Windows.Forms.Label
    Friend WithEvents LblOrt As System.Windows.Forms.Label
    Friend WithEvents LblLand As System.Windows.Forms.Label
    Friend WithEvents LblHKomm As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MibH As ActiveXInputBox.MIFInputBox
    Friend WithEvents RadioOrtFrei As System.Windows.Forms.RadioButton
    Friend WithEvents RadioOrtDB As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSchnee As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioSLZ7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSLZ0 As System.Windows.Forms.RadioButton
    Friend WithEvents Mib_sk As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxWind As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mib_qb As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Mib_vb As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioWindEinfach As System.Windows.Forms.RadioButton
    Friend WithEvents RadioWindGenau As System.Windows.Forms.RadioButton
    Friend WithEvents GrpGKat2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioGK_B_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioGK_B_1 As System.Windows.Forms.RadioButton
    Friend WithEvents PicGKat As System.Windows.Forms.PictureBox
    Friend WithEvents RadioGK_B_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioGK_B_3 As System.Windows.Forms.RadioButton
    Friend WithEvents LbLGKatPic As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Mib_qp As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GKat As System.Windows.Forms.ImageList
    Friend WithEvents LblZBezug As System.Windows.Forms.Label
    Friend WithEvents LinkHORA As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelSchneeHinweis As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelEingabebereich As System.Windows.Forms.Panel
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(childStandortAT))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelEingabebereich = New System.Windows.Forms.Panel
        Me.PanelSchneeHinweis = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBoxWind = New System.Windows.Forms.GroupBox
        Me.LinkHORA = New System.Windows.Forms.LinkLabel
        Me.LblZBezug = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Mib_qp = New ActiveXInputBox.MIFInputBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GrpGKat2 = New System.Windows.Forms.GroupBox
        Me.RadioGK_B_2 = New System.Windows.Forms.RadioButton
        Me.RadioGK_B_1 = New System.Windows.Forms.RadioButton
        Me.PicGKat = New System.Windows.Forms.PictureBox
        Me.RadioGK_B_4 = New System.Windows.Forms.RadioButton
        Me.RadioGK_B_3 = New System.Windows.Forms.RadioButton
        Me.LbLGKatPic = New System.Windows.Forms.Label
        Me.RadioWindEinfach = New System.Windows.Forms.RadioButton
        Me.RadioWindGenau = New System.Windows.Forms.RadioButton
        Me.Mib_vb = New ActiveXInputBox.MIFInputBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.mib_qb = New ActiveXInputBox.MIFInputBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBoxSchnee = New System.Windows.Forms.GroupBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Mib_sk = New ActiveXInputBox.MIFInputBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.RadioSLZ1 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ2 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ3 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ4 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ5 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ6 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ7 = New System.Windows.Forms.RadioButton
        Me.RadioSLZ0 = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GrpOrt = New System.Windows.Forms.GroupBox
        Me.RadioOrtFrei = New System.Windows.Forms.RadioButton
        Me.MibH = New ActiveXInputBox.MIFInputBox
        Me.RadioOrtDB = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblH = New System.Windows.Forms.Label
        Me.LblOrt = New System.Windows.Forms.Label
        Me.LblLand = New System.Windows.Forms.Label
        Me.LblHKomm = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtSuch = New System.Windows.Forms.TextBox
        Me.CmdSuch = New System.Windows.Forms.Button
        Me.ListBoxOrte = New System.Windows.Forms.ListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GKat = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelEingabebereich.SuspendLayout()
        Me.PanelSchneeHinweis.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxWind.SuspendLayout()
        Me.GrpGKat2.SuspendLayout()
        CType(Me.PicGKat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSchnee.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GrpOrt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 474)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(562, 8)
        Me.Panel2.TabIndex = 15
        '
        'PanelEingabebereich
        '
        Me.PanelEingabebereich.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEingabebereich.AutoScroll = True
        Me.PanelEingabebereich.BackColor = System.Drawing.SystemColors.Control
        Me.PanelEingabebereich.Controls.Add(Me.PanelSchneeHinweis)
        Me.PanelEingabebereich.Controls.Add(Me.GroupBoxWind)
        Me.PanelEingabebereich.Controls.Add(Me.GroupBoxSchnee)
        Me.PanelEingabebereich.Controls.Add(Me.Panel1)
        Me.PanelEingabebereich.Location = New System.Drawing.Point(0, 0)
        Me.PanelEingabebereich.Name = "PanelEingabebereich"
        Me.PanelEingabebereich.Size = New System.Drawing.Size(562, 474)
        Me.PanelEingabebereich.TabIndex = 18
        '
        'PanelSchneeHinweis
        '
        Me.PanelSchneeHinweis.BackColor = System.Drawing.Color.White
        Me.PanelSchneeHinweis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSchneeHinweis.Controls.Add(Me.Label15)
        Me.PanelSchneeHinweis.Controls.Add(Me.PictureBox2)
        Me.PanelSchneeHinweis.Location = New System.Drawing.Point(292, 77)
        Me.PanelSchneeHinweis.Name = "PanelSchneeHinweis"
        Me.PanelSchneeHinweis.Size = New System.Drawing.Size(263, 44)
        Me.PanelSchneeHinweis.TabIndex = 34
        Me.PanelSchneeHinweis.Visible = False
        '
        'Label15
        '
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label15.Location = New System.Drawing.Point(30, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(231, 42)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Die Schneelast sk ist immer anhand der digitalen Schneekarte einzugeben. Sie wird " & _
            "nicht automatisch hinterlegt."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GroupBoxWind
        '
        Me.GroupBoxWind.Controls.Add(Me.LinkHORA)
        Me.GroupBoxWind.Controls.Add(Me.LblZBezug)
        Me.GroupBoxWind.Controls.Add(Me.Label13)
        Me.GroupBoxWind.Controls.Add(Me.Mib_qp)
        Me.GroupBoxWind.Controls.Add(Me.Label14)
        Me.GroupBoxWind.Controls.Add(Me.GrpGKat2)
        Me.GroupBoxWind.Controls.Add(Me.RadioWindEinfach)
        Me.GroupBoxWind.Controls.Add(Me.RadioWindGenau)
        Me.GroupBoxWind.Controls.Add(Me.Mib_vb)
        Me.GroupBoxWind.Controls.Add(Me.Label12)
        Me.GroupBoxWind.Controls.Add(Me.Label5)
        Me.GroupBoxWind.Controls.Add(Me.mib_qb)
        Me.GroupBoxWind.Controls.Add(Me.Label6)
        Me.GroupBoxWind.Controls.Add(Me.Label10)
        Me.GroupBoxWind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxWind.Location = New System.Drawing.Point(292, 132)
        Me.GroupBoxWind.Name = "GroupBoxWind"
        Me.GroupBoxWind.Size = New System.Drawing.Size(264, 329)
        Me.GroupBoxWind.TabIndex = 33
        Me.GroupBoxWind.TabStop = False
        Me.GroupBoxWind.Text = "Basisdaten Wind"
        '
        'LinkHORA
        '
        Me.LinkHORA.AutoSize = True
        Me.LinkHORA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkHORA.Location = New System.Drawing.Point(137, 82)
        Me.LinkHORA.Name = "LinkHORA"
        Me.LinkHORA.Size = New System.Drawing.Size(82, 13)
        Me.LinkHORA.TabIndex = 47
        Me.LinkHORA.TabStop = True
        Me.LinkHORA.Text = "www.hora.gv.at"
        '
        'LblZBezug
        '
        Me.LblZBezug.AutoSize = True
        Me.LblZBezug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZBezug.Location = New System.Drawing.Point(123, 308)
        Me.LblZBezug.Name = "LblZBezug"
        Me.LblZBezug.Size = New System.Drawing.Size(36, 13)
        Me.LblZBezug.TabIndex = 63
        Me.LblZBezug.Text = "(z = ?)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 289)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 13)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Böengeschwindigkeitsdruck:"
        '
        'Mib_qp
        '
        Me.Mib_qp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib_qp.Einheit = " kN/m²"
        Me.Mib_qp.Enabled = False
        Me.Mib_qp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib_qp.Location = New System.Drawing.Point(42, 305)
        Me.Mib_qp.Max = 2000
        Me.Mib_qp.Min = 0
        Me.Mib_qp.NachkommaStellen = CType(2, Short)
        Me.Mib_qp.Name = "Mib_qp"
        Me.Mib_qp.Size = New System.Drawing.Size(75, 19)
        Me.Mib_qp.TabIndex = 61
        Me.Mib_qp.Wert = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 308)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "qp ="
        '
        'GrpGKat2
        '
        Me.GrpGKat2.Controls.Add(Me.RadioGK_B_2)
        Me.GrpGKat2.Controls.Add(Me.RadioGK_B_1)
        Me.GrpGKat2.Controls.Add(Me.PicGKat)
        Me.GrpGKat2.Controls.Add(Me.RadioGK_B_4)
        Me.GrpGKat2.Controls.Add(Me.RadioGK_B_3)
        Me.GrpGKat2.Controls.Add(Me.LbLGKatPic)
        Me.GrpGKat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpGKat2.Location = New System.Drawing.Point(0, 156)
        Me.GrpGKat2.Name = "GrpGKat2"
        Me.GrpGKat2.Size = New System.Drawing.Size(264, 126)
        Me.GrpGKat2.TabIndex = 59
        Me.GrpGKat2.TabStop = False
        Me.GrpGKat2.Text = "Geländekategorie"
        '
        'RadioGK_B_2
        '
        Me.RadioGK_B_2.AutoSize = True
        Me.RadioGK_B_2.BackColor = System.Drawing.SystemColors.Control
        Me.RadioGK_B_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioGK_B_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGK_B_2.Location = New System.Drawing.Point(89, 18)
        Me.RadioGK_B_2.Name = "RadioGK_B_2"
        Me.RadioGK_B_2.Size = New System.Drawing.Size(37, 18)
        Me.RadioGK_B_2.TabIndex = 2
        Me.RadioGK_B_2.Text = "II"
        Me.RadioGK_B_2.UseVisualStyleBackColor = False
        '
        'RadioGK_B_1
        '
        Me.RadioGK_B_1.AutoSize = True
        Me.RadioGK_B_1.BackColor = System.Drawing.SystemColors.Control
        Me.RadioGK_B_1.Checked = True
        Me.RadioGK_B_1.Enabled = False
        Me.RadioGK_B_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioGK_B_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGK_B_1.Location = New System.Drawing.Point(51, 18)
        Me.RadioGK_B_1.Name = "RadioGK_B_1"
        Me.RadioGK_B_1.Size = New System.Drawing.Size(34, 18)
        Me.RadioGK_B_1.TabIndex = 1
        Me.RadioGK_B_1.TabStop = True
        Me.RadioGK_B_1.Text = "I"
        Me.RadioGK_B_1.UseVisualStyleBackColor = False
        '
        'PicGKat
        '
        Me.PicGKat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicGKat.Location = New System.Drawing.Point(3, 41)
        Me.PicGKat.Name = "PicGKat"
        Me.PicGKat.Size = New System.Drawing.Size(124, 80)
        Me.PicGKat.TabIndex = 51
        Me.PicGKat.TabStop = False
        Me.PicGKat.Visible = False
        '
        'RadioGK_B_4
        '
        Me.RadioGK_B_4.AutoSize = True
        Me.RadioGK_B_4.BackColor = System.Drawing.SystemColors.Control
        Me.RadioGK_B_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioGK_B_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGK_B_4.Location = New System.Drawing.Point(174, 18)
        Me.RadioGK_B_4.Name = "RadioGK_B_4"
        Me.RadioGK_B_4.Size = New System.Drawing.Size(41, 18)
        Me.RadioGK_B_4.TabIndex = 4
        Me.RadioGK_B_4.Text = "IV"
        Me.RadioGK_B_4.UseVisualStyleBackColor = False
        '
        'RadioGK_B_3
        '
        Me.RadioGK_B_3.AutoSize = True
        Me.RadioGK_B_3.BackColor = System.Drawing.SystemColors.Control
        Me.RadioGK_B_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioGK_B_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGK_B_3.Location = New System.Drawing.Point(130, 18)
        Me.RadioGK_B_3.Name = "RadioGK_B_3"
        Me.RadioGK_B_3.Size = New System.Drawing.Size(40, 18)
        Me.RadioGK_B_3.TabIndex = 3
        Me.RadioGK_B_3.Text = "III"
        Me.RadioGK_B_3.UseVisualStyleBackColor = False
        '
        'LbLGKatPic
        '
        Me.LbLGKatPic.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLGKatPic.Location = New System.Drawing.Point(131, 41)
        Me.LbLGKatPic.Name = "LbLGKatPic"
        Me.LbLGKatPic.Size = New System.Drawing.Size(130, 80)
        Me.LbLGKatPic.TabIndex = 52
        Me.LbLGKatPic.Visible = False
        '
        'RadioWindEinfach
        '
        Me.RadioWindEinfach.AutoSize = True
        Me.RadioWindEinfach.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioWindEinfach.Location = New System.Drawing.Point(13, 38)
        Me.RadioWindEinfach.Name = "RadioWindEinfach"
        Me.RadioWindEinfach.Size = New System.Drawing.Size(210, 17)
        Me.RadioWindEinfach.TabIndex = 58
        Me.RadioWindEinfach.TabStop = True
        Me.RadioWindEinfach.Text = "Ortsunabhängiges Verfahren (Tab. A.2)"
        Me.RadioWindEinfach.UseVisualStyleBackColor = True
        '
        'RadioWindGenau
        '
        Me.RadioWindGenau.AutoSize = True
        Me.RadioWindGenau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioWindGenau.Location = New System.Drawing.Point(13, 19)
        Me.RadioWindGenau.Name = "RadioWindGenau"
        Me.RadioWindGenau.Size = New System.Drawing.Size(165, 17)
        Me.RadioWindGenau.TabIndex = 57
        Me.RadioWindGenau.TabStop = True
        Me.RadioWindGenau.Text = "genaues Verfahren (Tab. A.1)"
        Me.RadioWindGenau.UseVisualStyleBackColor = True
        '
        'Mib_vb
        '
        Me.Mib_vb.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib_vb.Einheit = " m/s"
        Me.Mib_vb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib_vb.Location = New System.Drawing.Point(42, 79)
        Me.Mib_vb.Max = 2000
        Me.Mib_vb.Min = 0
        Me.Mib_vb.NachkommaStellen = CType(2, Short)
        Me.Mib_vb.Name = "Mib_vb"
        Me.Mib_vb.Size = New System.Drawing.Size(75, 19)
        Me.Mib_vb.TabIndex = 56
        Me.Mib_vb.Wert = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "vb ="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Basisgeschwindigkeitsdruck:"
        '
        'mib_qb
        '
        Me.mib_qb.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.mib_qb.Einheit = " kN/m²"
        Me.mib_qb.Enabled = False
        Me.mib_qb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mib_qb.Location = New System.Drawing.Point(42, 125)
        Me.mib_qb.Max = 2000
        Me.mib_qb.Min = 0
        Me.mib_qb.NachkommaStellen = CType(2, Short)
        Me.mib_qb.Name = "mib_qb"
        Me.mib_qb.Size = New System.Drawing.Size(75, 19)
        Me.mib_qb.TabIndex = 53
        Me.mib_qb.Wert = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "qb ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Basiswindgeschwindigkeit:"
        '
        'GroupBoxSchnee
        '
        Me.GroupBoxSchnee.Controls.Add(Me.LinkLabel1)
        Me.GroupBoxSchnee.Controls.Add(Me.Mib_sk)
        Me.GroupBoxSchnee.Controls.Add(Me.Label2)
        Me.GroupBoxSchnee.Controls.Add(Me.Label4)
        Me.GroupBoxSchnee.Controls.Add(Me.Label3)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ1)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ2)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ3)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ4)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ5)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ6)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ7)
        Me.GroupBoxSchnee.Controls.Add(Me.RadioSLZ0)
        Me.GroupBoxSchnee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSchnee.Location = New System.Drawing.Point(292, 7)
        Me.GroupBoxSchnee.Name = "GroupBoxSchnee"
        Me.GroupBoxSchnee.Size = New System.Drawing.Size(264, 68)
        Me.GroupBoxSchnee.TabIndex = 32
        Me.GroupBoxSchnee.TabStop = False
        Me.GroupBoxSchnee.Text = "Basisdaten Schnee"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(137, 41)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(82, 13)
        Me.LinkLabel1.TabIndex = 56
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.hora.gv.at"
        '
        'Mib_sk
        '
        Me.Mib_sk.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib_sk.Einheit = " kN/m²"
        Me.Mib_sk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib_sk.Location = New System.Drawing.Point(42, 38)
        Me.Mib_sk.Max = 2000
        Me.Mib_sk.Min = 0
        Me.Mib_sk.NachkommaStellen = CType(2, Short)
        Me.Mib_sk.Name = "Mib_sk"
        Me.Mib_sk.Size = New System.Drawing.Size(75, 19)
        Me.Mib_sk.TabIndex = 53
        Me.Mib_sk.Wert = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "sk ="
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 46)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Charakteristische Schneelast auf dem Boden:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Schneelastzone (SLZ):"
        Me.Label3.Visible = False
        '
        'RadioSLZ1
        '
        Me.RadioSLZ1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ1.Location = New System.Drawing.Point(9, 36)
        Me.RadioSLZ1.Name = "RadioSLZ1"
        Me.RadioSLZ1.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ1.TabIndex = 44
        Me.RadioSLZ1.TabStop = True
        Me.RadioSLZ1.Text = "2*"
        Me.RadioSLZ1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ1.UseVisualStyleBackColor = True
        Me.RadioSLZ1.Visible = False
        '
        'RadioSLZ2
        '
        Me.RadioSLZ2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ2.Location = New System.Drawing.Point(36, 36)
        Me.RadioSLZ2.Name = "RadioSLZ2"
        Me.RadioSLZ2.Size = New System.Drawing.Size(36, 30)
        Me.RadioSLZ2.TabIndex = 48
        Me.RadioSLZ2.TabStop = True
        Me.RadioSLZ2.Text = " 2*/2"
        Me.RadioSLZ2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ2.UseVisualStyleBackColor = True
        Me.RadioSLZ2.Visible = False
        '
        'RadioSLZ3
        '
        Me.RadioSLZ3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ3.Location = New System.Drawing.Point(69, 36)
        Me.RadioSLZ3.Name = "RadioSLZ3"
        Me.RadioSLZ3.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ3.TabIndex = 45
        Me.RadioSLZ3.TabStop = True
        Me.RadioSLZ3.Text = "2"
        Me.RadioSLZ3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ3.UseVisualStyleBackColor = True
        Me.RadioSLZ3.Visible = False
        '
        'RadioSLZ4
        '
        Me.RadioSLZ4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ4.Location = New System.Drawing.Point(99, 36)
        Me.RadioSLZ4.Name = "RadioSLZ4"
        Me.RadioSLZ4.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ4.TabIndex = 49
        Me.RadioSLZ4.TabStop = True
        Me.RadioSLZ4.Text = "2/3"
        Me.RadioSLZ4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ4.UseVisualStyleBackColor = True
        Me.RadioSLZ4.Visible = False
        '
        'RadioSLZ5
        '
        Me.RadioSLZ5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ5.Location = New System.Drawing.Point(129, 36)
        Me.RadioSLZ5.Name = "RadioSLZ5"
        Me.RadioSLZ5.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ5.TabIndex = 46
        Me.RadioSLZ5.TabStop = True
        Me.RadioSLZ5.Text = "3"
        Me.RadioSLZ5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ5.UseVisualStyleBackColor = True
        Me.RadioSLZ5.Visible = False
        '
        'RadioSLZ6
        '
        Me.RadioSLZ6.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ6.Location = New System.Drawing.Point(159, 36)
        Me.RadioSLZ6.Name = "RadioSLZ6"
        Me.RadioSLZ6.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ6.TabIndex = 50
        Me.RadioSLZ6.TabStop = True
        Me.RadioSLZ6.Text = "3/4"
        Me.RadioSLZ6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ6.UseVisualStyleBackColor = True
        Me.RadioSLZ6.Visible = False
        '
        'RadioSLZ7
        '
        Me.RadioSLZ7.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ7.Location = New System.Drawing.Point(189, 36)
        Me.RadioSLZ7.Name = "RadioSLZ7"
        Me.RadioSLZ7.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ7.TabIndex = 47
        Me.RadioSLZ7.TabStop = True
        Me.RadioSLZ7.Text = "4"
        Me.RadioSLZ7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ7.UseVisualStyleBackColor = True
        Me.RadioSLZ7.Visible = False
        '
        'RadioSLZ0
        '
        Me.RadioSLZ0.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioSLZ0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioSLZ0.Location = New System.Drawing.Point(219, 36)
        Me.RadioSLZ0.Name = "RadioSLZ0"
        Me.RadioSLZ0.Size = New System.Drawing.Size(30, 30)
        Me.RadioSLZ0.TabIndex = 51
        Me.RadioSLZ0.TabStop = True
        Me.RadioSLZ0.Text = "-"
        Me.RadioSLZ0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioSLZ0.UseVisualStyleBackColor = True
        Me.RadioSLZ0.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.GrpOrt)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtSuch)
        Me.Panel1.Controls.Add(Me.CmdSuch)
        Me.Panel1.Controls.Add(Me.ListBoxOrte)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(283, 465)
        Me.Panel1.TabIndex = 31
        '
        'GrpOrt
        '
        Me.GrpOrt.Controls.Add(Me.RadioOrtFrei)
        Me.GrpOrt.Controls.Add(Me.MibH)
        Me.GrpOrt.Controls.Add(Me.RadioOrtDB)
        Me.GrpOrt.Controls.Add(Me.Label1)
        Me.GrpOrt.Controls.Add(Me.LblH)
        Me.GrpOrt.Controls.Add(Me.LblOrt)
        Me.GrpOrt.Controls.Add(Me.LblLand)
        Me.GrpOrt.Controls.Add(Me.LblHKomm)
        Me.GrpOrt.Controls.Add(Me.Label11)
        Me.GrpOrt.Controls.Add(Me.Label9)
        Me.GrpOrt.Controls.Add(Me.Label8)
        Me.GrpOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpOrt.Location = New System.Drawing.Point(8, 4)
        Me.GrpOrt.Name = "GrpOrt"
        Me.GrpOrt.Size = New System.Drawing.Size(270, 232)
        Me.GrpOrt.TabIndex = 35
        Me.GrpOrt.TabStop = False
        Me.GrpOrt.Text = "Ort"
        '
        'RadioOrtFrei
        '
        Me.RadioOrtFrei.AutoSize = True
        Me.RadioOrtFrei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioOrtFrei.Location = New System.Drawing.Point(9, 40)
        Me.RadioOrtFrei.Name = "RadioOrtFrei"
        Me.RadioOrtFrei.Size = New System.Drawing.Size(87, 17)
        Me.RadioOrtFrei.TabIndex = 37
        Me.RadioOrtFrei.TabStop = True
        Me.RadioOrtFrei.Text = "freie Eingabe"
        Me.RadioOrtFrei.UseVisualStyleBackColor = True
        '
        'MibH
        '
        Me.MibH.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibH.Einheit = " m.ü.d.M."
        Me.MibH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibH.Location = New System.Drawing.Point(110, 207)
        Me.MibH.Max = 3000
        Me.MibH.Min = 0
        Me.MibH.NachkommaStellen = CType(0, Short)
        Me.MibH.Name = "MibH"
        Me.MibH.Size = New System.Drawing.Size(89, 19)
        Me.MibH.TabIndex = 45
        Me.MibH.Wert = 200
        '
        'RadioOrtDB
        '
        Me.RadioOrtDB.AutoSize = True
        Me.RadioOrtDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioOrtDB.Location = New System.Drawing.Point(9, 19)
        Me.RadioOrtDB.Name = "RadioOrtDB"
        Me.RadioOrtDB.Size = New System.Drawing.Size(152, 17)
        Me.RadioOrtDB.TabIndex = 36
        Me.RadioOrtDB.TabStop = True
        Me.RadioOrtDB.Text = "Ort aus Datenbank wählen"
        Me.RadioOrtDB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Tatsächliche Höhe:"
        '
        'LblH
        '
        Me.LblH.AutoSize = True
        Me.LblH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblH.Location = New System.Drawing.Point(107, 117)
        Me.LblH.Name = "LblH"
        Me.LblH.Size = New System.Drawing.Size(10, 13)
        Me.LblH.TabIndex = 42
        Me.LblH.Text = " "
        '
        'LblOrt
        '
        Me.LblOrt.AutoSize = True
        Me.LblOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrt.Location = New System.Drawing.Point(107, 97)
        Me.LblOrt.Name = "LblOrt"
        Me.LblOrt.Size = New System.Drawing.Size(10, 13)
        Me.LblOrt.TabIndex = 40
        Me.LblOrt.Text = " "
        '
        'LblLand
        '
        Me.LblLand.AutoSize = True
        Me.LblLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLand.Location = New System.Drawing.Point(107, 78)
        Me.LblLand.Name = "LblLand"
        Me.LblLand.Size = New System.Drawing.Size(10, 13)
        Me.LblLand.TabIndex = 39
        Me.LblLand.Text = " "
        '
        'LblHKomm
        '
        Me.LblHKomm.BackColor = System.Drawing.SystemColors.Control
        Me.LblHKomm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHKomm.Location = New System.Drawing.Point(6, 135)
        Me.LblHKomm.Name = "LblHKomm"
        Me.LblHKomm.Size = New System.Drawing.Size(258, 68)
        Me.LblHKomm.TabIndex = 36
        Me.LblHKomm.Text = " "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Höhe ü.d.M.:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Stadt / Gemeinde:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Bundesland:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 267)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Suchen (Ort):"
        '
        'TxtSuch
        '
        Me.TxtSuch.Location = New System.Drawing.Point(78, 263)
        Me.TxtSuch.Name = "TxtSuch"
        Me.TxtSuch.Size = New System.Drawing.Size(163, 20)
        Me.TxtSuch.TabIndex = 29
        '
        'CmdSuch
        '
        Me.CmdSuch.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdSuch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSuch.Image = CType(resources.GetObject("CmdSuch.Image"), System.Drawing.Image)
        Me.CmdSuch.Location = New System.Drawing.Point(247, 263)
        Me.CmdSuch.Name = "CmdSuch"
        Me.CmdSuch.Size = New System.Drawing.Size(32, 20)
        Me.CmdSuch.TabIndex = 30
        Me.CmdSuch.Text = " "
        Me.ToolTip1.SetToolTip(Me.CmdSuch, "Suche Starten")
        Me.CmdSuch.UseVisualStyleBackColor = False
        '
        'ListBoxOrte
        '
        Me.ListBoxOrte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBoxOrte.FormattingEnabled = True
        Me.ListBoxOrte.Location = New System.Drawing.Point(4, 298)
        Me.ListBoxOrte.Name = "ListBoxOrte"
        Me.ListBoxOrte.Size = New System.Drawing.Size(274, 160)
        Me.ListBoxOrte.TabIndex = 28
        '
        'GKat
        '
        Me.GKat.ImageStream = CType(resources.GetObject("GKat.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.GKat.TransparentColor = System.Drawing.Color.Transparent
        Me.GKat.Images.SetKeyName(0, "GKat1.jpg")
        Me.GKat.Images.SetKeyName(1, "GKat2.jpg")
        Me.GKat.Images.SetKeyName(2, "GKat3.jpg")
        Me.GKat.Images.SetKeyName(3, "GKat4.jpg")
        '
        'childStandortAT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 506)
        Me.Controls.Add(Me.PanelEingabebereich)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "childStandortAT"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.PanelEingabebereich, 0)
        Me.PanelEingabebereich.ResumeLayout(False)
        Me.PanelSchneeHinweis.ResumeLayout(False)
        Me.PanelSchneeHinweis.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxWind.ResumeLayout(False)
        Me.GroupBoxWind.PerformLayout()
        Me.GrpGKat2.ResumeLayout(False)
        Me.GrpGKat2.PerformLayout()
        CType(Me.PicGKat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSchnee.ResumeLayout(False)
        Me.GroupBoxSchnee.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GrpOrt.ResumeLayout(False)
        Me.GrpOrt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
