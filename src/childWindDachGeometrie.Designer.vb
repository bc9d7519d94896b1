Partial Public Class childWindDachGeometrie
    Inherits LastGen.childVORLAGE

#Region "Vom Windows Form Designer generierter Code "

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelEingabebereich As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageListDachform As System.Windows.Forms.ImageList
    Friend WithEvents PicDachform As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelEingabe As System.Windows.Forms.Panel
    Friend WithEvents PanelLS As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MibLS As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelBS As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MibBS As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelDNG As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MibDNG As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelR As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MibR As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelHP As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MibHP As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelB As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MibB As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelL As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MibL As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelH As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MibH As ActiveXInputBox.MIFInputBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelAuswahl As System.Windows.Forms.Panel
    Friend WithEvents PicInfoWand As System.Windows.Forms.PictureBox
    Friend WithEvents LabelDEMO As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(childWindDachGeometrie))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelEingabebereich = New System.Windows.Forms.Panel()
        Me.LabelDEMO = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PanelAuswahl = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.PanelEingabe = New System.Windows.Forms.Panel()
        Me.PanelLS = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MibLS = New ActiveXInputBox.MIFInputBox()
        Me.PanelBS = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.MibBS = New ActiveXInputBox.MIFInputBox()
        Me.PanelDNG = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MibDNG = New ActiveXInputBox.MIFInputBox()
        Me.PanelR = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MibR = New ActiveXInputBox.MIFInputBox()
        Me.PanelHP = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MibHP = New ActiveXInputBox.MIFInputBox()
        Me.PanelB = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MibB = New ActiveXInputBox.MIFInputBox()
        Me.PanelL = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MibL = New ActiveXInputBox.MIFInputBox()
        Me.PanelH = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MibH = New ActiveXInputBox.MIFInputBox()
        Me.PicDachform = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListDachform = New System.Windows.Forms.ImageList(Me.components)
        Me.PicInfoWand = New System.Windows.Forms.PictureBox()
        Me.PanelEingabebereich.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelAuswahl.SuspendLayout()
        Me.PanelEingabe.SuspendLayout()
        Me.PanelLS.SuspendLayout()
        Me.PanelBS.SuspendLayout()
        Me.PanelDNG.SuspendLayout()
        Me.PanelR.SuspendLayout()
        Me.PanelHP.SuspendLayout()
        Me.PanelB.SuspendLayout()
        Me.PanelL.SuspendLayout()
        Me.PanelH.SuspendLayout()
        CType(Me.PicDachform, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicInfoWand, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelEingabebereich.Controls.Add(Me.LabelDEMO)
        Me.PanelEingabebereich.Controls.Add(Me.GroupBox2)
        Me.PanelEingabebereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEingabebereich.Location = New System.Drawing.Point(0, 0)
        Me.PanelEingabebereich.Name = "PanelEingabebereich"
        Me.PanelEingabebereich.Size = New System.Drawing.Size(562, 474)
        Me.PanelEingabebereich.TabIndex = 16
        '
        'LabelDEMO
        '
        Me.LabelDEMO.AutoSize = True
        Me.LabelDEMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDEMO.Location = New System.Drawing.Point(272, 354)
        Me.LabelDEMO.Name = "LabelDEMO"
        Me.LabelDEMO.Size = New System.Drawing.Size(189, 13)
        Me.LabelDEMO.TabIndex = 5
        Me.LabelDEMO.Text = "*) DEMOVERSION - Eingabe gesperrt!"
        Me.LabelDEMO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelDEMO.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.PanelAuswahl)
        Me.GroupBox2.Controls.Add(Me.PanelEingabe)
        Me.GroupBox2.Controls.Add(Me.PicDachform)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(544, 342)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dachform"
        '
        'PanelAuswahl
        '
        Me.PanelAuswahl.Controls.Add(Me.Label5)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton9)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton1)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton2)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton7)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton3)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton8)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton4)
        Me.PanelAuswahl.Controls.Add(Me.Label7)
        Me.PanelAuswahl.Controls.Add(Me.Label6)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton6)
        Me.PanelAuswahl.Controls.Add(Me.RadioButton5)
        Me.PanelAuswahl.Location = New System.Drawing.Point(6, 24)
        Me.PanelAuswahl.Name = "PanelAuswahl"
        Me.PanelAuswahl.Size = New System.Drawing.Size(236, 312)
        Me.PanelAuswahl.TabIndex = 18
        Me.PanelAuswahl.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = ":: Flachdach (Dachneigung < 5°)"
        '
        'RadioButton9
        '
        Me.RadioButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(6, 285)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(184, 24)
        Me.RadioButton9.TabIndex = 17
        Me.RadioButton9.Text = "Vordach"
        Me.RadioButton9.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(19, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(168, 24)
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "scharfkantiger Traufbereich"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(19, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(168, 24)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "mit Attika"
        '
        'RadioButton7
        '
        Me.RadioButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(19, 227)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(184, 24)
        Me.RadioButton7.TabIndex = 15
        Me.RadioButton7.Text = "First parallel zur kurzen Seite B"
        '
        'RadioButton3
        '
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(19, 67)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(168, 24)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.Text = "abgerundeter Traufbereich"
        '
        'RadioButton8
        '
        Me.RadioButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(19, 251)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(184, 24)
        Me.RadioButton8.TabIndex = 14
        Me.RadioButton8.Text = "First parallel zur langen Seite L"
        '
        'RadioButton4
        '
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(19, 91)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(168, 24)
        Me.RadioButton4.TabIndex = 9
        Me.RadioButton4.Text = "abgeschrägter Traufbereich"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(214, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = ":: Satteldach (ß>0) / Trogdach (ß<0)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = ":: Pultdach"
        '
        'RadioButton6
        '
        Me.RadioButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(19, 171)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton6.TabIndex = 12
        Me.RadioButton6.Text = "Traufe parallel zur langen Seite L"
        '
        'RadioButton5
        '
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(19, 147)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton5.TabIndex = 11
        Me.RadioButton5.Text = "Traufe parallel zur kurzen Seite B"
        '
        'PanelEingabe
        '
        Me.PanelEingabe.Controls.Add(Me.PanelLS)
        Me.PanelEingabe.Controls.Add(Me.PanelBS)
        Me.PanelEingabe.Controls.Add(Me.PanelDNG)
        Me.PanelEingabe.Controls.Add(Me.PanelR)
        Me.PanelEingabe.Controls.Add(Me.PanelHP)
        Me.PanelEingabe.Controls.Add(Me.PanelB)
        Me.PanelEingabe.Controls.Add(Me.PanelL)
        Me.PanelEingabe.Controls.Add(Me.PanelH)
        Me.PanelEingabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEingabe.Location = New System.Drawing.Point(264, 190)
        Me.PanelEingabe.Name = "PanelEingabe"
        Me.PanelEingabe.Size = New System.Drawing.Size(227, 146)
        Me.PanelEingabe.TabIndex = 16
        '
        'PanelLS
        '
        Me.PanelLS.Controls.Add(Me.Label18)
        Me.PanelLS.Controls.Add(Me.Label19)
        Me.PanelLS.Controls.Add(Me.MibLS)
        Me.PanelLS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelLS.Location = New System.Drawing.Point(0, 168)
        Me.PanelLS.Name = "PanelLS"
        Me.PanelLS.Size = New System.Drawing.Size(227, 24)
        Me.PanelLS.TabIndex = 22
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 24)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Firstabstand"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(125, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 24)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "L' ="
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibLS
        '
        Me.MibLS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibLS.Einheit = " m"
        Me.MibLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibLS.Location = New System.Drawing.Point(153, 2)
        Me.MibLS.Max = 9999.0R
        Me.MibLS.Min = 0.1R
        Me.MibLS.NachkommaStellen = CType(2, Short)
        Me.MibLS.Name = "MibLS"
        Me.MibLS.Size = New System.Drawing.Size(64, 19)
        Me.MibLS.TabIndex = 3
        Me.MibLS.Wert = 10.0R
        '
        'PanelBS
        '
        Me.PanelBS.Controls.Add(Me.Label16)
        Me.PanelBS.Controls.Add(Me.Label17)
        Me.PanelBS.Controls.Add(Me.MibBS)
        Me.PanelBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelBS.Location = New System.Drawing.Point(0, 144)
        Me.PanelBS.Name = "PanelBS"
        Me.PanelBS.Size = New System.Drawing.Size(227, 24)
        Me.PanelBS.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 24)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Firstabstand"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(125, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 24)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "B' ="
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibBS
        '
        Me.MibBS.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibBS.Einheit = " m"
        Me.MibBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibBS.Location = New System.Drawing.Point(153, 2)
        Me.MibBS.Max = 9999.0R
        Me.MibBS.Min = 0.1R
        Me.MibBS.NachkommaStellen = CType(2, Short)
        Me.MibBS.Name = "MibBS"
        Me.MibBS.Size = New System.Drawing.Size(64, 19)
        Me.MibBS.TabIndex = 3
        Me.MibBS.Wert = 10.0R
        '
        'PanelDNG
        '
        Me.PanelDNG.Controls.Add(Me.Label14)
        Me.PanelDNG.Controls.Add(Me.Label15)
        Me.PanelDNG.Controls.Add(Me.MibDNG)
        Me.PanelDNG.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDNG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDNG.Location = New System.Drawing.Point(0, 120)
        Me.PanelDNG.Name = "PanelDNG"
        Me.PanelDNG.Size = New System.Drawing.Size(227, 24)
        Me.PanelDNG.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 24)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Neigung"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(125, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 24)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "ß ="
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibDNG
        '
        Me.MibDNG.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibDNG.Einheit = " °"
        Me.MibDNG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibDNG.Location = New System.Drawing.Point(153, 2)
        Me.MibDNG.Max = 75.0R
        Me.MibDNG.Min = -45.0R
        Me.MibDNG.NachkommaStellen = CType(1, Short)
        Me.MibDNG.Name = "MibDNG"
        Me.MibDNG.Size = New System.Drawing.Size(64, 19)
        Me.MibDNG.TabIndex = 3
        Me.MibDNG.Wert = 5.0R
        '
        'PanelR
        '
        Me.PanelR.Controls.Add(Me.PicInfoWand)
        Me.PanelR.Controls.Add(Me.Label12)
        Me.PanelR.Controls.Add(Me.Label13)
        Me.PanelR.Controls.Add(Me.MibR)
        Me.PanelR.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelR.Location = New System.Drawing.Point(0, 96)
        Me.PanelR.Name = "PanelR"
        Me.PanelR.Size = New System.Drawing.Size(227, 24)
        Me.PanelR.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Radius"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(112, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 16)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "r ="
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibR
        '
        Me.MibR.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibR.Einheit = " m"
        Me.MibR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibR.Location = New System.Drawing.Point(153, 2)
        Me.MibR.Max = 9999.0R
        Me.MibR.Min = 0.1R
        Me.MibR.NachkommaStellen = CType(2, Short)
        Me.MibR.Name = "MibR"
        Me.MibR.Size = New System.Drawing.Size(64, 19)
        Me.MibR.TabIndex = 3
        Me.MibR.Wert = 10.0R
        '
        'PanelHP
        '
        Me.PanelHP.Controls.Add(Me.Label3)
        Me.PanelHP.Controls.Add(Me.Label11)
        Me.PanelHP.Controls.Add(Me.MibHP)
        Me.PanelHP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelHP.Location = New System.Drawing.Point(0, 72)
        Me.PanelHP.Name = "PanelHP"
        Me.PanelHP.Size = New System.Drawing.Size(227, 24)
        Me.PanelHP.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Attikaüberstand"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(115, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 17)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "hp ="
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibHP
        '
        Me.MibHP.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibHP.Einheit = " m"
        Me.MibHP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibHP.Location = New System.Drawing.Point(153, 2)
        Me.MibHP.Max = 99.0R
        Me.MibHP.Min = 0.1R
        Me.MibHP.NachkommaStellen = CType(2, Short)
        Me.MibHP.Name = "MibHP"
        Me.MibHP.Size = New System.Drawing.Size(64, 19)
        Me.MibHP.TabIndex = 3
        Me.MibHP.Wert = 10.0R
        '
        'PanelB
        '
        Me.PanelB.Controls.Add(Me.Label1)
        Me.PanelB.Controls.Add(Me.Label2)
        Me.PanelB.Controls.Add(Me.MibB)
        Me.PanelB.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelB.Location = New System.Drawing.Point(0, 48)
        Me.PanelB.Name = "PanelB"
        Me.PanelB.Size = New System.Drawing.Size(227, 24)
        Me.PanelB.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Breite"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(121, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "B ="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibB
        '
        Me.MibB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibB.Einheit = " m"
        Me.MibB.Enabled = False
        Me.MibB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibB.Location = New System.Drawing.Point(153, 2)
        Me.MibB.Max = 299.0R
        Me.MibB.Min = 0.1R
        Me.MibB.NachkommaStellen = CType(2, Short)
        Me.MibB.Name = "MibB"
        Me.MibB.Size = New System.Drawing.Size(64, 19)
        Me.MibB.TabIndex = 3
        Me.MibB.Wert = 10.0R
        '
        'PanelL
        '
        Me.PanelL.Controls.Add(Me.Label8)
        Me.PanelL.Controls.Add(Me.Label9)
        Me.PanelL.Controls.Add(Me.MibL)
        Me.PanelL.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelL.Location = New System.Drawing.Point(0, 24)
        Me.PanelL.Name = "PanelL"
        Me.PanelL.Size = New System.Drawing.Size(227, 24)
        Me.PanelL.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 24)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Länge"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(125, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 24)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "L ="
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibL
        '
        Me.MibL.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibL.Einheit = " m"
        Me.MibL.Enabled = False
        Me.MibL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibL.Location = New System.Drawing.Point(153, 2)
        Me.MibL.Max = 9999.0R
        Me.MibL.Min = 0.1R
        Me.MibL.NachkommaStellen = CType(2, Short)
        Me.MibL.Name = "MibL"
        Me.MibL.Size = New System.Drawing.Size(64, 19)
        Me.MibL.TabIndex = 3
        Me.MibL.Wert = 10.0R
        '
        'PanelH
        '
        Me.PanelH.Controls.Add(Me.Label10)
        Me.PanelH.Controls.Add(Me.Label4)
        Me.PanelH.Controls.Add(Me.MibH)
        Me.PanelH.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelH.Location = New System.Drawing.Point(0, 0)
        Me.PanelH.Name = "PanelH"
        Me.PanelH.Size = New System.Drawing.Size(227, 24)
        Me.PanelH.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 24)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Höhe"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(121, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 24)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "h ="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MibH
        '
        Me.MibH.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MibH.Einheit = " m"
        Me.MibH.Enabled = False
        Me.MibH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MibH.Location = New System.Drawing.Point(153, 2)
        Me.MibH.Max = 299.0R
        Me.MibH.Min = 0.1R
        Me.MibH.NachkommaStellen = CType(2, Short)
        Me.MibH.Name = "MibH"
        Me.MibH.Size = New System.Drawing.Size(64, 19)
        Me.MibH.TabIndex = 3
        Me.MibH.Wert = 10.0R
        '
        'PicDachform
        '
        Me.PicDachform.Location = New System.Drawing.Point(248, 24)
        Me.PicDachform.Name = "PicDachform"
        Me.PicDachform.Size = New System.Drawing.Size(256, 160)
        Me.PicDachform.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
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
        Me.ImageListDachform.Images.SetKeyName(8, "Vordach.bmp")
        '
        'PicInfoWand
        '
        Me.PicInfoWand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicInfoWand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfoWand.Image = CType(resources.GetObject("PicInfoWand.Image"), System.Drawing.Image)
        Me.PicInfoWand.Location = New System.Drawing.Point(4, 2)
        Me.PicInfoWand.Name = "PicInfoWand"
        Me.PicInfoWand.Size = New System.Drawing.Size(20, 20)
        Me.PicInfoWand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicInfoWand.TabIndex = 54
        Me.PicInfoWand.TabStop = False
        Me.PicInfoWand.Visible = False
        '
        'childWindDachGeometrie
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 506)
        Me.Controls.Add(Me.PanelEingabebereich)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "childWindDachGeometrie"
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.PanelEingabebereich, 0)
        Me.PanelEingabebereich.ResumeLayout(False)
        Me.PanelEingabebereich.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PanelAuswahl.ResumeLayout(False)
        Me.PanelAuswahl.PerformLayout()
        Me.PanelEingabe.ResumeLayout(False)
        Me.PanelLS.ResumeLayout(False)
        Me.PanelBS.ResumeLayout(False)
        Me.PanelDNG.ResumeLayout(False)
        Me.PanelR.ResumeLayout(False)
        Me.PanelR.PerformLayout()
        Me.PanelHP.ResumeLayout(False)
        Me.PanelHP.PerformLayout()
        Me.PanelB.ResumeLayout(False)
        Me.PanelL.ResumeLayout(False)
        Me.PanelH.ResumeLayout(False)
        CType(Me.PicDachform, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicInfoWand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
