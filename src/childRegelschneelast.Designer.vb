<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class childRegelschneelast
    Inherits LastGen.childVORLAGE

    Friend WithEvents PicInfoMueÖNORM As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelEingabebereich As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageListDachform As System.Windows.Forms.ImageList
    Friend WithEvents PicDachform As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MibDNG As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MibMue1 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MibSk As ActiveXInputBox.MIFInputBox
    Friend WithEvents MibSk1 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PanelOENORM As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MIB_C0 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MIB_A0 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblA0 As System.Windows.Forms.Label
    Friend WithEvents PicInfoA0 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PicInfoA1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblA1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MIB_C1 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MIB_A1 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckUnbAbr As System.Windows.Forms.CheckBox
    Friend WithEvents PicInfoUnbAbr As System.Windows.Forms.PictureBox
    Friend WithEvents GrpErhoehungDIN As System.Windows.Forms.GroupBox
    Friend WithEvents PicInfoDIN As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Mib_Bmin As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents RadioUebernahme As System.Windows.Forms.RadioButton
    Friend WithEvents RadioFrei As System.Windows.Forms.RadioButton
    Friend WithEvents GrpSolar As System.Windows.Forms.GroupBox
    Friend WithEvents CheckSolar As System.Windows.Forms.CheckBox
    Friend WithEvents PicInfoSolar As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Mib_hSolar As ActiveXInputBox.MIFInputBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MibMueSolar As ActiveXInputBox.MIFInputBox
    Friend WithEvents PicSolar As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(childRegelschneelast))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PanelEingabebereich = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PicInfoMueÖNORM = New System.Windows.Forms.PictureBox
        Me.GrpSolar = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.MibMueSolar = New ActiveXInputBox.MIFInputBox
        Me.CheckSolar = New System.Windows.Forms.CheckBox
        Me.PicInfoSolar = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Mib_hSolar = New ActiveXInputBox.MIFInputBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CheckUnbAbr = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.MibSk1 = New ActiveXInputBox.MIFInputBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MibSk = New ActiveXInputBox.MIFInputBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MibMue1 = New ActiveXInputBox.MIFInputBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.MibDNG = New ActiveXInputBox.MIFInputBox
        Me.PicInfoUnbAbr = New System.Windows.Forms.PictureBox
        Me.GrpErhoehungDIN = New System.Windows.Forms.GroupBox
        Me.RadioUebernahme = New System.Windows.Forms.RadioButton
        Me.RadioFrei = New System.Windows.Forms.RadioButton
        Me.PicInfoDIN = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Mib_Bmin = New ActiveXInputBox.MIFInputBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.PanelOENORM = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PicInfoA1 = New System.Windows.Forms.PictureBox
        Me.LblA1 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.MIB_C1 = New ActiveXInputBox.MIFInputBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.MIB_A1 = New ActiveXInputBox.MIFInputBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PicInfoA0 = New System.Windows.Forms.PictureBox
        Me.LblA0 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.MIB_C0 = New ActiveXInputBox.MIFInputBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.MIB_A0 = New ActiveXInputBox.MIFInputBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PicSolar = New System.Windows.Forms.PictureBox
        Me.PicDachform = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListDachform = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelEingabebereich.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicInfoMueÖNORM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSolar.SuspendLayout()
        CType(Me.PicInfoSolar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicInfoUnbAbr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpErhoehungDIN.SuspendLayout()
        CType(Me.PicInfoDIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOENORM.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PicInfoA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicInfoA0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSolar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDachform, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelEingabebereich.AutoScroll = True
        Me.PanelEingabebereich.Controls.Add(Me.GroupBox2)
        Me.PanelEingabebereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEingabebereich.Location = New System.Drawing.Point(0, 0)
        Me.PanelEingabebereich.Name = "PanelEingabebereich"
        Me.PanelEingabebereich.Size = New System.Drawing.Size(562, 474)
        Me.PanelEingabebereich.TabIndex = 16
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PicInfoMueÖNORM)
        Me.GroupBox2.Controls.Add(Me.GrpSolar)
        Me.GroupBox2.Controls.Add(Me.CheckUnbAbr)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.MibSk1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.MibSk)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.MibMue1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.MibDNG)
        Me.GroupBox2.Controls.Add(Me.PicInfoUnbAbr)
        Me.GroupBox2.Controls.Add(Me.GrpErhoehungDIN)
        Me.GroupBox2.Controls.Add(Me.PanelOENORM)
        Me.GroupBox2.Controls.Add(Me.PicSolar)
        Me.GroupBox2.Controls.Add(Me.PicDachform)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(630, 460)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Flachdach, Pultdach und Satteldach"
        '
        'PicInfoMueÖNORM
        '
        Me.PicInfoMueÖNORM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoMueÖNORM.Image = CType(resources.GetObject("PicInfoMueÖNORM.Image"), System.Drawing.Image)
        Me.PicInfoMueÖNORM.Location = New System.Drawing.Point(147, 284)
        Me.PicInfoMueÖNORM.Name = "PicInfoMueÖNORM"
        Me.PicInfoMueÖNORM.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoMueÖNORM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoMueÖNORM.TabIndex = 96
        Me.PicInfoMueÖNORM.TabStop = False
        Me.PicInfoMueÖNORM.Visible = False
        '
        'GrpSolar
        '
        Me.GrpSolar.Controls.Add(Me.Label26)
        Me.GrpSolar.Controls.Add(Me.Label25)
        Me.GrpSolar.Controls.Add(Me.MibMueSolar)
        Me.GrpSolar.Controls.Add(Me.CheckSolar)
        Me.GrpSolar.Controls.Add(Me.PicInfoSolar)
        Me.GrpSolar.Controls.Add(Me.Label17)
        Me.GrpSolar.Controls.Add(Me.Label23)
        Me.GrpSolar.Controls.Add(Me.Mib_hSolar)
        Me.GrpSolar.Controls.Add(Me.Label24)
        Me.GrpSolar.Location = New System.Drawing.Point(329, 359)
        Me.GrpSolar.Name = "GrpSolar"
        Me.GrpSolar.Size = New System.Drawing.Size(289, 94)
        Me.GrpSolar.TabIndex = 94
        Me.GrpSolar.TabStop = False
        Me.GrpSolar.Text = "Aufgeständerte Solaranlage"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(105, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "(Formbeiwert)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 13)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "m5 ="
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibMueSolar
        '
        Me.MibMueSolar.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MibMueSolar.Einheit = ""
        Me.MibMueSolar.Enabled = False
        Me.MibMueSolar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibMueSolar.Location = New System.Drawing.Point(37, 72)
        Me.MibMueSolar.Max = 999
        Me.MibMueSolar.Min = 0
        Me.MibMueSolar.NachkommaStellen = CType(2, Short)
        Me.MibMueSolar.Name = "MibMueSolar"
        Me.MibMueSolar.Size = New System.Drawing.Size(65, 19)
        Me.MibMueSolar.TabIndex = 36
        Me.MibMueSolar.Wert = 0.8
        '
        'CheckSolar
        '
        Me.CheckSolar.AutoSize = True
        Me.CheckSolar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckSolar.Location = New System.Drawing.Point(7, 31)
        Me.CheckSolar.Name = "CheckSolar"
        Me.CheckSolar.Size = New System.Drawing.Size(213, 17)
        Me.CheckSolar.TabIndex = 34
        Me.CheckSolar.Text = "aufgeständerte Solaranlage vorhanden "
        Me.CheckSolar.UseVisualStyleBackColor = True
        '
        'PicInfoSolar
        '
        Me.PicInfoSolar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoSolar.Image = CType(resources.GetObject("PicInfoSolar.Image"), System.Drawing.Image)
        Me.PicInfoSolar.Location = New System.Drawing.Point(265, 9)
        Me.PicInfoSolar.Name = "PicInfoSolar"
        Me.PicInfoSolar.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoSolar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoSolar.TabIndex = 33
        Me.PicInfoSolar.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(105, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "(Höhe der Solaranlage)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 54)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(22, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "h ="
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Mib_hSolar
        '
        Me.Mib_hSolar.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Mib_hSolar.Einheit = " m"
        Me.Mib_hSolar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib_hSolar.Location = New System.Drawing.Point(37, 52)
        Me.Mib_hSolar.Max = 9.99
        Me.Mib_hSolar.Min = 0.1
        Me.Mib_hSolar.NachkommaStellen = CType(2, Short)
        Me.Mib_hSolar.Name = "Mib_hSolar"
        Me.Mib_hSolar.Size = New System.Drawing.Size(65, 19)
        Me.Mib_hSolar.TabIndex = 15
        Me.Mib_hSolar.Wert = 0.5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(157, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "(DIN EN 1991-1-3/NA:2019-04)"
        '
        'CheckUnbAbr
        '
        Me.CheckUnbAbr.AutoSize = True
        Me.CheckUnbAbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckUnbAbr.Location = New System.Drawing.Point(19, 361)
        Me.CheckUnbAbr.Name = "CheckUnbAbr"
        Me.CheckUnbAbr.Size = New System.Drawing.Size(225, 17)
        Me.CheckUnbAbr.TabIndex = 91
        Me.CheckUnbAbr.Text = "Der Schnee kann unbehindert abrutschen"
        Me.CheckUnbAbr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckUnbAbr.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(72, 385)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(248, 68)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Bei unsymmetrischen Satteldächern und gegenüber ungleich verteilten Lasten empfindlichen Tragwerken sind zusätzlich Verwehungs- und Abtaueinflüsse zu berücksichtigen. "
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 385)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "HINWEIS:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(170, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "min "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MibSk1
        '
        Me.MibSk1.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MibSk1.Einheit = " kN/m²"
        Me.MibSk1.Enabled = False
        Me.MibSk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibSk1.Location = New System.Drawing.Point(232, 333)
        Me.MibSk1.Max = 999
        Me.MibSk1.Min = 0
        Me.MibSk1.NachkommaStellen = CType(2, Short)
        Me.MibSk1.Name = "MibSk1"
        Me.MibSk1.Size = New System.Drawing.Size(88, 19)
        Me.MibSk1.TabIndex = 14
        Me.MibSk1.Wert = 0.8
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 309)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Schneelast auf dem Boden"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(192, 309)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "sk ="
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibSk
        '
        Me.MibSk.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MibSk.Einheit = " kN/m²"
        Me.MibSk.Enabled = False
        Me.MibSk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibSk.Location = New System.Drawing.Point(232, 309)
        Me.MibSk.Max = 999
        Me.MibSk.Min = 0
        Me.MibSk.NachkommaStellen = CType(2, Short)
        Me.MibSk.Name = "MibSk"
        Me.MibSk.Size = New System.Drawing.Size(88, 19)
        Me.MibSk.TabIndex = 12
        Me.MibSk.Wert = 0.8
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(200, 333)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "sk = "
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5.Location = New System.Drawing.Point(184, 333)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "m1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 333)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Schneelast auf dem Dach     sk1 ="
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Formbeiwert"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 261)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Dachneigung"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 285)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "m1 = m2 ="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibMue1
        '
        Me.MibMue1.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MibMue1.Einheit = ""
        Me.MibMue1.Enabled = False
        Me.MibMue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibMue1.Location = New System.Drawing.Point(232, 285)
        Me.MibMue1.Max = 2
        Me.MibMue1.Min = 0
        Me.MibMue1.NachkommaStellen = CType(2, Short)
        Me.MibMue1.Name = "MibMue1"
        Me.MibMue1.Size = New System.Drawing.Size(88, 19)
        Me.MibMue1.TabIndex = 5
        Me.MibMue1.Wert = 0.8
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label15.Location = New System.Drawing.Point(192, 261)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "a ="
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibDNG
        '
        Me.MibDNG.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MibDNG.Einheit = " °"
        Me.MibDNG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibDNG.Location = New System.Drawing.Point(232, 261)
        Me.MibDNG.Max = 75
        Me.MibDNG.Min = 0
        Me.MibDNG.NachkommaStellen = CType(1, Short)
        Me.MibDNG.Name = "MibDNG"
        Me.MibDNG.Size = New System.Drawing.Size(88, 19)
        Me.MibDNG.TabIndex = 3
        Me.MibDNG.Wert = 5
        '
        'PicInfoUnbAbr
        '
        Me.PicInfoUnbAbr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoUnbAbr.Image = CType(resources.GetObject("PicInfoUnbAbr.Image"), System.Drawing.Image)
        Me.PicInfoUnbAbr.Location = New System.Drawing.Point(254, 358)
        Me.PicInfoUnbAbr.Name = "PicInfoUnbAbr"
        Me.PicInfoUnbAbr.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoUnbAbr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoUnbAbr.TabIndex = 92
        Me.PicInfoUnbAbr.TabStop = False
        '
        'GrpErhoehungDIN
        '
        Me.GrpErhoehungDIN.Controls.Add(Me.RadioUebernahme)
        Me.GrpErhoehungDIN.Controls.Add(Me.RadioFrei)
        Me.GrpErhoehungDIN.Controls.Add(Me.PicInfoDIN)
        Me.GrpErhoehungDIN.Controls.Add(Me.Label16)
        Me.GrpErhoehungDIN.Controls.Add(Me.Label21)
        Me.GrpErhoehungDIN.Controls.Add(Me.Mib_Bmin)
        Me.GrpErhoehungDIN.Controls.Add(Me.Label22)
        Me.GrpErhoehungDIN.Location = New System.Drawing.Point(329, 259)
        Me.GrpErhoehungDIN.Name = "GrpErhoehungDIN"
        Me.GrpErhoehungDIN.Size = New System.Drawing.Size(289, 98)
        Me.GrpErhoehungDIN.TabIndex = 93
        Me.GrpErhoehungDIN.TabStop = False
        Me.GrpErhoehungDIN.Text = "Zuschlag für große Dachflächen"
        '
        'RadioUebernahme
        '
        Me.RadioUebernahme.AutoSize = True
        Me.RadioUebernahme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioUebernahme.Location = New System.Drawing.Point(10, 77)
        Me.RadioUebernahme.Name = "RadioUebernahme"
        Me.RadioUebernahme.Size = New System.Drawing.Size(207, 17)
        Me.RadioUebernahme.TabIndex = 35
        Me.RadioUebernahme.TabStop = True
        Me.RadioUebernahme.Text = "Bezugsbreite aus Grundrissabmessung"
        Me.RadioUebernahme.UseVisualStyleBackColor = True
        '
        'RadioFrei
        '
        Me.RadioFrei.AutoSize = True
        Me.RadioFrei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioFrei.Location = New System.Drawing.Point(10, 55)
        Me.RadioFrei.Name = "RadioFrei"
        Me.RadioFrei.Size = New System.Drawing.Size(172, 17)
        Me.RadioFrei.TabIndex = 34
        Me.RadioFrei.TabStop = True
        Me.RadioFrei.Text = "Bezugsbreite manuell eingeben"
        Me.RadioFrei.UseVisualStyleBackColor = True
        '
        'PicInfoDIN
        '
        Me.PicInfoDIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoDIN.Image = CType(resources.GetObject("PicInfoDIN.Image"), System.Drawing.Image)
        Me.PicInfoDIN.Location = New System.Drawing.Point(265, 9)
        Me.PicInfoDIN.Name = "PicInfoDIN"
        Me.PicInfoDIN.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoDIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoDIN.TabIndex = 33
        Me.PicInfoDIN.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(121, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "(kleinste Grundrissabmessung)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "min.B ="
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Mib_Bmin
        '
        Me.Mib_Bmin.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Mib_Bmin.Einheit = " m"
        Me.Mib_Bmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib_Bmin.Location = New System.Drawing.Point(53, 32)
        Me.Mib_Bmin.Max = 9999
        Me.Mib_Bmin.Min = 0
        Me.Mib_Bmin.NachkommaStellen = CType(2, Short)
        Me.Mib_Bmin.Name = "Mib_Bmin"
        Me.Mib_Bmin.Size = New System.Drawing.Size(65, 19)
        Me.Mib_Bmin.TabIndex = 15
        Me.Mib_Bmin.Wert = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(157, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "(DIN EN 1991-1-3/NA:2019-04)"
        '
        'PanelOENORM
        '
        Me.PanelOENORM.Controls.Add(Me.GroupBox3)
        Me.PanelOENORM.Controls.Add(Me.GroupBox1)
        Me.PanelOENORM.Location = New System.Drawing.Point(326, 261)
        Me.PanelOENORM.Name = "PanelOENORM"
        Me.PanelOENORM.Size = New System.Drawing.Size(302, 185)
        Me.PanelOENORM.TabIndex = 18
        Me.PanelOENORM.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PicInfoA1)
        Me.GroupBox3.Controls.Add(Me.LblA1)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.MIB_C1)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.MIB_A1)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(289, 84)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zuschlag für große Dachflächen"
        '
        'PicInfoA1
        '
        Me.PicInfoA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoA1.Image = CType(resources.GetObject("PicInfoA1.Image"), System.Drawing.Image)
        Me.PicInfoA1.Location = New System.Drawing.Point(265, 9)
        Me.PicInfoA1.Name = "PicInfoA1"
        Me.PicInfoA1.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoA1.TabIndex = 33
        Me.PicInfoA1.TabStop = False
        '
        'LblA1
        '
        Me.LblA1.AutoSize = True
        Me.LblA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblA1.Location = New System.Drawing.Point(113, 36)
        Me.LblA1.Name = "LblA1"
        Me.LblA1.Size = New System.Drawing.Size(130, 13)
        Me.LblA1.TabIndex = 17
        Me.LblA1.Text = "(große Flächen ungünstig)"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 16)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "cA ="
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MIB_C1
        '
        Me.MIB_C1.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MIB_C1.Einheit = " "
        Me.MIB_C1.Enabled = False
        Me.MIB_C1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MIB_C1.Location = New System.Drawing.Point(45, 57)
        Me.MIB_C1.Max = 9
        Me.MIB_C1.Min = 0
        Me.MIB_C1.NachkommaStellen = CType(2, Short)
        Me.MIB_C1.Name = "MIB_C1"
        Me.MIB_C1.Size = New System.Drawing.Size(65, 19)
        Me.MIB_C1.TabIndex = 16
        Me.MIB_C1.Wert = 0
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 16)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "A1 ="
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MIB_A1
        '
        Me.MIB_A1.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MIB_A1.Einheit = " m²"
        Me.MIB_A1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MIB_A1.Location = New System.Drawing.Point(45, 33)
        Me.MIB_A1.Max = 999999
        Me.MIB_A1.Min = 0
        Me.MIB_A1.NachkommaStellen = CType(0, Short)
        Me.MIB_A1.Name = "MIB_A1"
        Me.MIB_A1.Size = New System.Drawing.Size(65, 19)
        Me.MIB_A1.TabIndex = 14
        Me.MIB_A1.Wert = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(175, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "(ÖNORM B 1991-1-3:2013, 9.2.1.2)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PicInfoA0)
        Me.GroupBox1.Controls.Add(Me.LblA0)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.MIB_C0)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.MIB_A0)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 84)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einzelbauteilzuschlag "
        '
        'PicInfoA0
        '
        Me.PicInfoA0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoA0.Image = CType(resources.GetObject("PicInfoA0.Image"), System.Drawing.Image)
        Me.PicInfoA0.Location = New System.Drawing.Point(265, 9)
        Me.PicInfoA0.Name = "PicInfoA0"
        Me.PicInfoA0.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoA0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoA0.TabIndex = 33
        Me.PicInfoA0.TabStop = False
        '
        'LblA0
        '
        Me.LblA0.AutoSize = True
        Me.LblA0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblA0.Location = New System.Drawing.Point(113, 36)
        Me.LblA0.Name = "LblA0"
        Me.LblA0.Size = New System.Drawing.Size(131, 13)
        Me.LblA0.TabIndex = 17
        Me.LblA0.Text = "(kleine Flächen ungünstig)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "c0 ="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MIB_C0
        '
        Me.MIB_C0.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MIB_C0.Einheit = " "
        Me.MIB_C0.Enabled = False
        Me.MIB_C0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MIB_C0.Location = New System.Drawing.Point(45, 57)
        Me.MIB_C0.Max = 9
        Me.MIB_C0.Min = 0
        Me.MIB_C0.NachkommaStellen = CType(2, Short)
        Me.MIB_C0.Name = "MIB_C0"
        Me.MIB_C0.Size = New System.Drawing.Size(65, 19)
        Me.MIB_C0.TabIndex = 16
        Me.MIB_C0.Wert = 0
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "A0 ="
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MIB_A0
        '
        Me.MIB_A0.BackColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.MIB_A0.Einheit = " m²"
        Me.MIB_A0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MIB_A0.Location = New System.Drawing.Point(45, 33)
        Me.MIB_A0.Max = 999
        Me.MIB_A0.Min = 0
        Me.MIB_A0.NachkommaStellen = CType(2, Short)
        Me.MIB_A0.Name = "MIB_A0"
        Me.MIB_A0.Size = New System.Drawing.Size(65, 19)
        Me.MIB_A0.TabIndex = 14
        Me.MIB_A0.Wert = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(175, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "(ÖNORM B 1991-1-3:2013, 9.2.1.1)"
        '
        'PicSolar
        '
        Me.PicSolar.BackColor = System.Drawing.Color.White
        Me.PicSolar.Location = New System.Drawing.Point(26, 33)
        Me.PicSolar.Name = "PicSolar"
        Me.PicSolar.Size = New System.Drawing.Size(582, 210)
        Me.PicSolar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicSolar.TabIndex = 95
        Me.PicSolar.TabStop = False
        '
        'PicDachform
        '
        Me.PicDachform.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicDachform.Image = CType(resources.GetObject("PicDachform.Image"), System.Drawing.Image)
        Me.PicDachform.InitialImage = CType(resources.GetObject("PicDachform.InitialImage"), System.Drawing.Image)
        Me.PicDachform.Location = New System.Drawing.Point(16, 24)
        Me.PicDachform.Name = "PicDachform"
        Me.PicDachform.Size = New System.Drawing.Size(602, 229)
        Me.PicDachform.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicDachform.TabIndex = 0
        Me.PicDachform.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Silver
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'ImageListDachform
        '
        Me.ImageListDachform.ImageStream = CType(resources.GetObject("ImageListDachform.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListDachform.TransparentColor = System.Drawing.Color.White
        Me.ImageListDachform.Images.SetKeyName(0, "")
        Me.ImageListDachform.Images.SetKeyName(1, "")
        Me.ImageListDachform.Images.SetKeyName(2, "")
        Me.ImageListDachform.Images.SetKeyName(3, "")
        Me.ImageListDachform.Images.SetKeyName(4, "")
        Me.ImageListDachform.Images.SetKeyName(5, "")
        Me.ImageListDachform.Images.SetKeyName(6, "")
        Me.ImageListDachform.Images.SetKeyName(7, "")
        '
        'childRegelschneelast
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 506)
        Me.Controls.Add(Me.PanelEingabebereich)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "childRegelschneelast"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.PanelEingabebereich, 0)
        Me.PanelEingabebereich.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicInfoMueÖNORM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSolar.ResumeLayout(False)
        Me.GrpSolar.PerformLayout()
        CType(Me.PicInfoSolar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicInfoUnbAbr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpErhoehungDIN.ResumeLayout(False)
        Me.GrpErhoehungDIN.PerformLayout()
        CType(Me.PicInfoDIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOENORM.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PicInfoA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicInfoA0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSolar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDachform, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
