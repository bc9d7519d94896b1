Partial Class childBasis
    Inherits LastGen.childVORLAGE

    'Überschreibungen, die die Freigabe der Komponente übernehmen, sind erforderlich, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents ImageListVerlegetyp As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents PanelEingabebereich As System.Windows.Forms.Panel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtProjekt As System.Windows.Forms.TextBox
  Friend WithEvents ContMenuAuchSogDach As System.Windows.Forms.ContextMenu
  Friend WithEvents CMDach1 As System.Windows.Forms.MenuItem
  Friend WithEvents CMDach2 As System.Windows.Forms.MenuItem
  Friend WithEvents GroupBoxModule As System.Windows.Forms.GroupBox
  Friend WithEvents ImageListModule As System.Windows.Forms.ImageList
  Friend WithEvents PicDach As System.Windows.Forms.PictureBox
  Friend WithEvents PicWand As System.Windows.Forms.PictureBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CheckLastWandWS As System.Windows.Forms.CheckBox
  Friend WithEvents CheckLastWandWD As System.Windows.Forms.CheckBox
  Friend WithEvents CheckLastDachSA As System.Windows.Forms.CheckBox
  Friend WithEvents CheckLastDachSR As System.Windows.Forms.CheckBox
  Friend WithEvents CheckLastDachWS As System.Windows.Forms.CheckBox
  Friend WithEvents CheckLastDachWD As System.Windows.Forms.CheckBox
  Friend WithEvents CheckWindWand As System.Windows.Forms.CheckBox
  Friend WithEvents CheckWindDach As System.Windows.Forms.CheckBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents NumAnzSchneeanh As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents RadioÖNORM As System.Windows.Forms.RadioButton
  Friend WithEvents RadioDIN As System.Windows.Forms.RadioButton
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents RadioDINEN As System.Windows.Forms.RadioButton
  Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents RadioFreistehend As System.Windows.Forms.RadioButton
  Friend WithEvents RadioVordach As System.Windows.Forms.RadioButton
  Friend WithEvents RadioHalle As System.Windows.Forms.RadioButton
  Friend WithEvents Check1 As System.Windows.Forms.CheckBox
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(childBasis))
    Me.ImageListVerlegetyp = New System.Windows.Forms.ImageList(Me.components)
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.PanelEingabebereich = New System.Windows.Forms.Panel
    Me.Label6 = New System.Windows.Forms.Label
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.RadioFreistehend = New System.Windows.Forms.RadioButton
    Me.RadioVordach = New System.Windows.Forms.RadioButton
    Me.RadioHalle = New System.Windows.Forms.RadioButton
    Me.RadioÖNORM = New System.Windows.Forms.RadioButton
    Me.RadioDINEN = New System.Windows.Forms.RadioButton
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
    Me.RadioDIN = New System.Windows.Forms.RadioButton
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.CheckLastWandWS = New System.Windows.Forms.CheckBox
    Me.CheckWindWand = New System.Windows.Forms.CheckBox
    Me.CheckLastWandWD = New System.Windows.Forms.CheckBox
    Me.PicWand = New System.Windows.Forms.PictureBox
    Me.PicDach = New System.Windows.Forms.PictureBox
    Me.GroupBoxModule = New System.Windows.Forms.GroupBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.NumAnzSchneeanh = New System.Windows.Forms.NumericUpDown
    Me.Label1 = New System.Windows.Forms.Label
    Me.CheckLastDachSA = New System.Windows.Forms.CheckBox
    Me.CheckLastDachSR = New System.Windows.Forms.CheckBox
    Me.CheckLastDachWS = New System.Windows.Forms.CheckBox
    Me.CheckWindDach = New System.Windows.Forms.CheckBox
    Me.Check1 = New System.Windows.Forms.CheckBox
    Me.CheckLastDachWD = New System.Windows.Forms.CheckBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtProjekt = New System.Windows.Forms.TextBox
    Me.PictureBox4 = New System.Windows.Forms.PictureBox
    Me.PictureBox5 = New System.Windows.Forms.PictureBox
    Me.ContMenuAuchSogDach = New System.Windows.Forms.ContextMenu
    Me.CMDach1 = New System.Windows.Forms.MenuItem
    Me.CMDach2 = New System.Windows.Forms.MenuItem
    Me.ImageListModule = New System.Windows.Forms.ImageList(Me.components)
    Me.PanelEingabebereich.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    CType(Me.PicWand, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicDach, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBoxModule.SuspendLayout()
    CType(Me.NumAnzSchneeanh, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ImageListVerlegetyp
    '
    Me.ImageListVerlegetyp.ImageStream = CType(resources.GetObject("ImageListVerlegetyp.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageListVerlegetyp.TransparentColor = System.Drawing.Color.Silver
    Me.ImageListVerlegetyp.Images.SetKeyName(0, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(1, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(2, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(3, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(4, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(5, "")
    Me.ImageListVerlegetyp.Images.SetKeyName(6, "")
    '
    'PanelEingabebereich
    '
    Me.PanelEingabebereich.AutoScroll = True
    Me.PanelEingabebereich.Controls.Add(Me.Label6)
    Me.PanelEingabebereich.Controls.Add(Me.Panel1)
    Me.PanelEingabebereich.Controls.Add(Me.RadioÖNORM)
    Me.PanelEingabebereich.Controls.Add(Me.RadioDINEN)
    Me.PanelEingabebereich.Controls.Add(Me.PictureBox2)
    Me.PanelEingabebereich.Controls.Add(Me.PictureBox3)
    Me.PanelEingabebereich.Controls.Add(Me.RadioDIN)
    Me.PanelEingabebereich.Controls.Add(Me.Label4)
    Me.PanelEingabebereich.Controls.Add(Me.Label5)
    Me.PanelEingabebereich.Controls.Add(Me.GroupBox1)
    Me.PanelEingabebereich.Controls.Add(Me.PicWand)
    Me.PanelEingabebereich.Controls.Add(Me.PicDach)
    Me.PanelEingabebereich.Controls.Add(Me.GroupBoxModule)
    Me.PanelEingabebereich.Controls.Add(Me.Label2)
    Me.PanelEingabebereich.Controls.Add(Me.txtProjekt)
    Me.PanelEingabebereich.Controls.Add(Me.PictureBox4)
    Me.PanelEingabebereich.Controls.Add(Me.PictureBox5)
    Me.PanelEingabebereich.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PanelEingabebereich.Location = New System.Drawing.Point(0, 0)
    Me.PanelEingabebereich.Name = "PanelEingabebereich"
    Me.PanelEingabebereich.Size = New System.Drawing.Size(562, 482)
    Me.PanelEingabebereich.TabIndex = 11
    '
    'Label6
    '
    Me.Label6.BackColor = System.Drawing.Color.Black
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.White
    Me.Label6.Location = New System.Drawing.Point(277, 137)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(282, 15)
    Me.Label6.TabIndex = 42
    Me.Label6.Text = "Bauwerk"
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel1.Controls.Add(Me.RadioFreistehend)
    Me.Panel1.Controls.Add(Me.RadioVordach)
    Me.Panel1.Controls.Add(Me.RadioHalle)
    Me.Panel1.Location = New System.Drawing.Point(277, 152)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(282, 82)
    Me.Panel1.TabIndex = 41
    '
    'RadioFreistehend
    '
    Me.RadioFreistehend.AutoSize = True
    Me.RadioFreistehend.Location = New System.Drawing.Point(6, 52)
    Me.RadioFreistehend.Name = "RadioFreistehend"
    Me.RadioFreistehend.Size = New System.Drawing.Size(208, 17)
    Me.RadioFreistehend.TabIndex = 2
    Me.RadioFreistehend.TabStop = True
    Me.RadioFreistehend.Text = "freistehendes Dach (Wand in Planung)"
    Me.RadioFreistehend.UseVisualStyleBackColor = True
    '
    'RadioVordach
    '
    Me.RadioVordach.AutoSize = True
    Me.RadioVordach.Location = New System.Drawing.Point(6, 29)
    Me.RadioVordach.Name = "RadioVordach"
    Me.RadioVordach.Size = New System.Drawing.Size(65, 17)
    Me.RadioVordach.TabIndex = 1
    Me.RadioVordach.TabStop = True
    Me.RadioVordach.Text = "Vordach"
    Me.RadioVordach.UseVisualStyleBackColor = True
    '
    'RadioHalle
    '
    Me.RadioHalle.AutoSize = True
    Me.RadioHalle.Location = New System.Drawing.Point(6, 6)
    Me.RadioHalle.Name = "RadioHalle"
    Me.RadioHalle.Size = New System.Drawing.Size(175, 17)
    Me.RadioHalle.TabIndex = 0
    Me.RadioHalle.TabStop = True
    Me.RadioHalle.Text = "Gebäude (Grundriss rechteckig)"
    Me.RadioHalle.UseVisualStyleBackColor = True
    '
    'RadioÖNORM
    '
    Me.RadioÖNORM.AutoSize = True
    Me.RadioÖNORM.BackColor = System.Drawing.SystemColors.ControlLight
    Me.RadioÖNORM.Location = New System.Drawing.Point(320, 74)
    Me.RadioÖNORM.Name = "RadioÖNORM"
    Me.RadioÖNORM.Size = New System.Drawing.Size(175, 17)
    Me.RadioÖNORM.TabIndex = 33
    Me.RadioÖNORM.TabStop = True
    Me.RadioÖNORM.Text = "ÖNORM EN 1991 (Eurocode 1)"
    Me.RadioÖNORM.UseVisualStyleBackColor = False
    '
    'RadioDINEN
    '
    Me.RadioDINEN.AutoSize = True
    Me.RadioDINEN.BackColor = System.Drawing.SystemColors.ControlLight
    Me.RadioDINEN.Location = New System.Drawing.Point(320, 50)
    Me.RadioDINEN.Name = "RadioDINEN"
    Me.RadioDINEN.Size = New System.Drawing.Size(153, 17)
    Me.RadioDINEN.TabIndex = 38
    Me.RadioDINEN.TabStop = True
    Me.RadioDINEN.Text = "DIN EN 1991 (Eurocode 1)"
    Me.RadioDINEN.UseVisualStyleBackColor = False
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(283, 73)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(29, 18)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox2.TabIndex = 36
    Me.PictureBox2.TabStop = False
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(283, 49)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(29, 18)
    Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox3.TabIndex = 37
    Me.PictureBox3.TabStop = False
    '
    'RadioDIN
    '
    Me.RadioDIN.AutoSize = True
    Me.RadioDIN.Location = New System.Drawing.Point(320, 103)
    Me.RadioDIN.Name = "RadioDIN"
    Me.RadioDIN.Size = New System.Drawing.Size(195, 17)
    Me.RadioDIN.TabIndex = 32
    Me.RadioDIN.TabStop = True
    Me.RadioDIN.Text = "DIN 1055 (für Anwender unsichtbar)"
    Me.RadioDIN.UseVisualStyleBackColor = True
    Me.RadioDIN.Visible = False
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Black
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(277, 25)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(282, 15)
    Me.Label4.TabIndex = 31
    Me.Label4.Text = "Lastnorm"
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.Black
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.White
    Me.Label5.Location = New System.Drawing.Point(277, 271)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(282, 15)
    Me.Label5.TabIndex = 30
    Me.Label5.Text = "Bauteil"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
    Me.GroupBox1.Controls.Add(Me.CheckLastWandWS)
    Me.GroupBox1.Controls.Add(Me.CheckWindWand)
    Me.GroupBox1.Controls.Add(Me.CheckLastWandWD)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(283, 401)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(272, 42)
    Me.GroupBox1.TabIndex = 29
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Lasten für Wand"
    '
    'CheckLastWandWS
    '
    Me.CheckLastWandWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastWandWS.Location = New System.Drawing.Point(32, 56)
    Me.CheckLastWandWS.Name = "CheckLastWandWS"
    Me.CheckLastWandWS.Size = New System.Drawing.Size(120, 16)
    Me.CheckLastWandWS.TabIndex = 6
    Me.CheckLastWandWS.Text = "abhebend"
    Me.CheckLastWandWS.Visible = False
    '
    'CheckWindWand
    '
    Me.CheckWindWand.AutoSize = True
    Me.CheckWindWand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckWindWand.Location = New System.Drawing.Point(8, 21)
    Me.CheckWindWand.Name = "CheckWindWand"
    Me.CheckWindWand.Size = New System.Drawing.Size(193, 17)
    Me.CheckWindWand.TabIndex = 5
    Me.CheckWindWand.Text = "Windlast gem. DIN 1055-4:2005-03"
    '
    'CheckLastWandWD
    '
    Me.CheckLastWandWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastWandWD.Location = New System.Drawing.Point(32, 40)
    Me.CheckLastWandWD.Name = "CheckLastWandWD"
    Me.CheckLastWandWD.Size = New System.Drawing.Size(136, 16)
    Me.CheckLastWandWD.TabIndex = 0
    Me.CheckLastWandWD.Text = "andrückend"
    Me.CheckLastWandWD.Visible = False
    '
    'PicWand
    '
    Me.PicWand.BackColor = System.Drawing.Color.Transparent
    Me.PicWand.Location = New System.Drawing.Point(8, 262)
    Me.PicWand.Name = "PicWand"
    Me.PicWand.Size = New System.Drawing.Size(260, 207)
    Me.PicWand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.PicWand.TabIndex = 28
    Me.PicWand.TabStop = False
    '
    'PicDach
    '
    Me.PicDach.BackColor = System.Drawing.Color.Transparent
    Me.PicDach.Location = New System.Drawing.Point(8, 56)
    Me.PicDach.Name = "PicDach"
    Me.PicDach.Size = New System.Drawing.Size(260, 207)
    Me.PicDach.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.PicDach.TabIndex = 22
    Me.PicDach.TabStop = False
    '
    'GroupBoxModule
    '
    Me.GroupBoxModule.BackColor = System.Drawing.SystemColors.ControlLight
    Me.GroupBoxModule.Controls.Add(Me.Label3)
    Me.GroupBoxModule.Controls.Add(Me.NumAnzSchneeanh)
    Me.GroupBoxModule.Controls.Add(Me.Label1)
    Me.GroupBoxModule.Controls.Add(Me.CheckLastDachSA)
    Me.GroupBoxModule.Controls.Add(Me.CheckLastDachSR)
    Me.GroupBoxModule.Controls.Add(Me.CheckLastDachWS)
    Me.GroupBoxModule.Controls.Add(Me.CheckWindDach)
    Me.GroupBoxModule.Controls.Add(Me.Check1)
    Me.GroupBoxModule.Controls.Add(Me.CheckLastDachWD)
    Me.GroupBoxModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBoxModule.Location = New System.Drawing.Point(283, 293)
    Me.GroupBoxModule.Name = "GroupBoxModule"
    Me.GroupBoxModule.Size = New System.Drawing.Size(270, 100)
    Me.GroupBoxModule.TabIndex = 27
    Me.GroupBoxModule.TabStop = False
    Me.GroupBoxModule.Text = "Lasten für Dach"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(68, 56)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(164, 13)
    Me.Label3.TabIndex = 11
    Me.Label3.Text = "Schneeanhäufungsbereiche (SA)"
    '
    'NumAnzSchneeanh
    '
    Me.NumAnzSchneeanh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NumAnzSchneeanh.Location = New System.Drawing.Point(32, 54)
    Me.NumAnzSchneeanh.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
    Me.NumAnzSchneeanh.Name = "NumAnzSchneeanh"
    Me.NumAnzSchneeanh.Size = New System.Drawing.Size(30, 20)
    Me.NumAnzSchneeanh.TabIndex = 10
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(24, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(186, 13)
    Me.Label1.TabIndex = 9
    Me.Label1.Text = "Schneelast gem. DIN 1055-5:2005-07"
    '
    'CheckLastDachSA
    '
    Me.CheckLastDachSA.AutoSize = True
    Me.CheckLastDachSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastDachSA.Location = New System.Drawing.Point(110, 52)
    Me.CheckLastDachSA.Name = "CheckLastDachSA"
    Me.CheckLastDachSA.Size = New System.Drawing.Size(154, 17)
    Me.CheckLastDachSA.TabIndex = 8
    Me.CheckLastDachSA.Text = "Schneeanhäufungsbereich"
    Me.CheckLastDachSA.Visible = False
    '
    'CheckLastDachSR
    '
    Me.CheckLastDachSR.AutoSize = True
    Me.CheckLastDachSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastDachSR.Location = New System.Drawing.Point(32, 35)
    Me.CheckLastDachSR.Name = "CheckLastDachSR"
    Me.CheckLastDachSR.Size = New System.Drawing.Size(126, 17)
    Me.CheckLastDachSR.TabIndex = 7
    Me.CheckLastDachSR.Text = "       Regelschneelast"
    '
    'CheckLastDachWS
    '
    Me.CheckLastDachWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastDachWS.Location = New System.Drawing.Point(32, 107)
    Me.CheckLastDachWS.Name = "CheckLastDachWS"
    Me.CheckLastDachWS.Size = New System.Drawing.Size(120, 16)
    Me.CheckLastDachWS.TabIndex = 6
    Me.CheckLastDachWS.Text = "abhebend"
    Me.CheckLastDachWS.Visible = False
    '
    'CheckWindDach
    '
    Me.CheckWindDach.AutoSize = True
    Me.CheckWindDach.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckWindDach.Location = New System.Drawing.Point(8, 78)
    Me.CheckWindDach.Name = "CheckWindDach"
    Me.CheckWindDach.Size = New System.Drawing.Size(193, 17)
    Me.CheckWindDach.TabIndex = 5
    Me.CheckWindDach.Text = "Windlast gem. DIN 1055-4:2005-03"
    '
    'Check1
    '
    Me.Check1.Enabled = False
    Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Check1.Location = New System.Drawing.Point(8, 19)
    Me.Check1.Name = "Check1"
    Me.Check1.Size = New System.Drawing.Size(16, 16)
    Me.Check1.TabIndex = 1
    '
    'CheckLastDachWD
    '
    Me.CheckLastDachWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckLastDachWD.Location = New System.Drawing.Point(32, 94)
    Me.CheckLastDachWD.Name = "CheckLastDachWD"
    Me.CheckLastDachWD.Size = New System.Drawing.Size(136, 16)
    Me.CheckLastDachWD.TabIndex = 0
    Me.CheckLastDachWD.Text = "andrückend"
    Me.CheckLastDachWD.Visible = False
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(8, 8)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(104, 16)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "Projekt:"
    '
    'txtProjekt
    '
    Me.txtProjekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtProjekt.Location = New System.Drawing.Point(8, 24)
    Me.txtProjekt.Name = "txtProjekt"
    Me.txtProjekt.Size = New System.Drawing.Size(260, 20)
    Me.txtProjekt.TabIndex = 0
    '
    'PictureBox4
    '
    Me.PictureBox4.BackColor = System.Drawing.SystemColors.ControlLight
    Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox4.Location = New System.Drawing.Point(277, 40)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(282, 59)
    Me.PictureBox4.TabIndex = 39
    Me.PictureBox4.TabStop = False
    '
    'PictureBox5
    '
    Me.PictureBox5.BackColor = System.Drawing.SystemColors.ControlLight
    Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox5.Location = New System.Drawing.Point(277, 270)
    Me.PictureBox5.Name = "PictureBox5"
    Me.PictureBox5.Size = New System.Drawing.Size(282, 179)
    Me.PictureBox5.TabIndex = 40
    Me.PictureBox5.TabStop = False
    '
    'ContMenuAuchSogDach
    '
    Me.ContMenuAuchSogDach.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CMDach1, Me.CMDach2})
    '
    'CMDach1
    '
    Me.CMDach1.Index = 0
    Me.CMDach1.Text = "Nachweis für andrückende Belastung"
    '
    'CMDach2
    '
    Me.CMDach2.Index = 1
    Me.CMDach2.Text = "Nachweis für Druck und Sog"
    '
    'ImageListModule
    '
    Me.ImageListModule.ImageStream = CType(resources.GetObject("ImageListModule.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageListModule.TransparentColor = System.Drawing.Color.Silver
    Me.ImageListModule.Images.SetKeyName(0, "")
    Me.ImageListModule.Images.SetKeyName(1, "")
    Me.ImageListModule.Images.SetKeyName(2, "")
    Me.ImageListModule.Images.SetKeyName(3, "")
    Me.ImageListModule.Images.SetKeyName(4, "")
    '
    'childBasis
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(562, 506)
    Me.Controls.Add(Me.PanelEingabebereich)
    Me.Name = "childBasis"
    Me.TransparencyKey = System.Drawing.Color.Transparent
    Me.Controls.SetChildIndex(Me.PanelEingabebereich, 0)
    Me.PanelEingabebereich.ResumeLayout(False)
    Me.PanelEingabebereich.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.PicWand, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicDach, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBoxModule.ResumeLayout(False)
    Me.GroupBoxModule.PerformLayout()
    CType(Me.NumAnzSchneeanh, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
