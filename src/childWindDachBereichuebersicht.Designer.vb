Partial Class childWindDachBereichuebersicht

    'Komponenten (RadioCp, CheckZusammenfassen, PanelErgTab, Timer1, Radio1-5, panGraphics und
    'LabelStatus sind in den Codedateien deklariert)
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Radio6 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioW As System.Windows.Forms.RadioButton
    Friend WithEvents GroupDarstellung As System.Windows.Forms.GroupBox
    Friend WithEvents GroupTabelle As System.Windows.Forms.GroupBox
    Friend WithEvents btnLasteinzugsflaechen As System.Windows.Forms.Button
    Friend WithEvents lblMouseX As System.Windows.Forms.Label
    Friend WithEvents lblMouseY As System.Windows.Forms.Label

#Region " Beenden "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

#Region " Initialisieren "
    'Vorbereiten der Maske
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panGraphics = New System.Windows.Forms.Panel()
        Me.GroupDarstellung = New System.Windows.Forms.GroupBox()
        Me.Radio1 = New System.Windows.Forms.RadioButton()
        Me.Radio2 = New System.Windows.Forms.RadioButton()
        Me.Radio3 = New System.Windows.Forms.RadioButton()
        Me.Radio4 = New System.Windows.Forms.RadioButton()
        Me.Radio5 = New System.Windows.Forms.RadioButton()
        Me.Radio7 = New System.Windows.Forms.RadioButton()
        Me.Radio6 = New System.Windows.Forms.RadioButton()
        Me.CheckZusammenfassen = New System.Windows.Forms.CheckBox()
        Me.GroupTabelle = New System.Windows.Forms.GroupBox()
        Me.RadioCp = New System.Windows.Forms.RadioButton()
        Me.RadioW = New System.Windows.Forms.RadioButton()
        Me.btnLasteinzugsflaechen = New System.Windows.Forms.Button()
        Me.lblMouseX = New System.Windows.Forms.Label()
        Me.lblMouseY = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.PanelErgTab = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupDarstellung.SuspendLayout()
        Me.GroupTabelle.SuspendLayout()
        Me.SuspendLayout()
        '
        'panGraphics
        '
        Me.panGraphics.BackColor = System.Drawing.Color.White
        Me.panGraphics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panGraphics.Location = New System.Drawing.Point(4, 4)
        Me.panGraphics.Name = "panGraphics"
        Me.panGraphics.Size = New System.Drawing.Size(380, 272)
        Me.panGraphics.TabIndex = 0
        '
        'GroupDarstellung
        '
        Me.GroupDarstellung.Controls.Add(Me.Radio1)
        Me.GroupDarstellung.Controls.Add(Me.Radio2)
        Me.GroupDarstellung.Controls.Add(Me.Radio3)
        Me.GroupDarstellung.Controls.Add(Me.Radio4)
        Me.GroupDarstellung.Controls.Add(Me.Radio5)
        Me.GroupDarstellung.Controls.Add(Me.Radio7)
        Me.GroupDarstellung.Controls.Add(Me.Radio6)
        Me.GroupDarstellung.Location = New System.Drawing.Point(390, 0)
        Me.GroupDarstellung.Name = "GroupDarstellung"
        Me.GroupDarstellung.Size = New System.Drawing.Size(168, 168)
        Me.GroupDarstellung.TabIndex = 1
        Me.GroupDarstellung.TabStop = False
        Me.GroupDarstellung.Text = "Darstellung"
        '
        'Radio1
        '
        Me.Radio1.Checked = True
        Me.Radio1.Location = New System.Drawing.Point(8, 16)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(156, 20)
        Me.Radio1.TabIndex = 0
        Me.Radio1.TabStop = True
        Me.Radio1.Text = "Anströmung von links"
        '
        'Radio2
        '
        Me.Radio2.Location = New System.Drawing.Point(8, 36)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(156, 20)
        Me.Radio2.TabIndex = 1
        Me.Radio2.Text = "Anströmung von oben"
        '
        'Radio3
        '
        Me.Radio3.Location = New System.Drawing.Point(8, 56)
        Me.Radio3.Name = "Radio3"
        Me.Radio3.Size = New System.Drawing.Size(156, 20)
        Me.Radio3.TabIndex = 2
        Me.Radio3.Text = "Anströmung von rechts"
        '
        'Radio4
        '
        Me.Radio4.Location = New System.Drawing.Point(8, 76)
        Me.Radio4.Name = "Radio4"
        Me.Radio4.Size = New System.Drawing.Size(156, 20)
        Me.Radio4.TabIndex = 3
        Me.Radio4.Text = "Anströmung von unten"
        '
        'Radio5
        '
        Me.Radio5.Location = New System.Drawing.Point(8, 100)
        Me.Radio5.Name = "Radio5"
        Me.Radio5.Size = New System.Drawing.Size(156, 20)
        Me.Radio5.TabIndex = 4
        Me.Radio5.Text = "Überlagerung cp1-Sog"
        '
        'Radio7
        '
        Me.Radio7.Location = New System.Drawing.Point(8, 120)
        Me.Radio7.Name = "Radio7"
        Me.Radio7.Size = New System.Drawing.Size(156, 20)
        Me.Radio7.TabIndex = 5
        Me.Radio7.Text = "Überlagerung cp10-Sog"
        '
        'Radio6
        '
        Me.Radio6.Location = New System.Drawing.Point(8, 140)
        Me.Radio6.Name = "Radio6"
        Me.Radio6.Size = New System.Drawing.Size(156, 20)
        Me.Radio6.TabIndex = 6
        Me.Radio6.Text = "Überlagerung Druck"
        '
        'CheckZusammenfassen
        '
        Me.CheckZusammenfassen.Location = New System.Drawing.Point(398, 172)
        Me.CheckZusammenfassen.Name = "CheckZusammenfassen"
        Me.CheckZusammenfassen.Size = New System.Drawing.Size(160, 20)
        Me.CheckZusammenfassen.TabIndex = 2
        Me.CheckZusammenfassen.Text = "Bereiche zusammenfassen"
        '
        'GroupTabelle
        '
        Me.GroupTabelle.Controls.Add(Me.RadioCp)
        Me.GroupTabelle.Controls.Add(Me.RadioW)
        Me.GroupTabelle.Location = New System.Drawing.Point(390, 194)
        Me.GroupTabelle.Name = "GroupTabelle"
        Me.GroupTabelle.Size = New System.Drawing.Size(168, 56)
        Me.GroupTabelle.TabIndex = 3
        Me.GroupTabelle.TabStop = False
        Me.GroupTabelle.Text = "Tabelle"
        '
        'RadioCp
        '
        Me.RadioCp.Checked = True
        Me.RadioCp.Location = New System.Drawing.Point(8, 14)
        Me.RadioCp.Name = "RadioCp"
        Me.RadioCp.Size = New System.Drawing.Size(156, 20)
        Me.RadioCp.TabIndex = 0
        Me.RadioCp.TabStop = True
        Me.RadioCp.Text = "Beiwerte cp [-]"
        '
        'RadioW
        '
        Me.RadioW.Location = New System.Drawing.Point(8, 33)
        Me.RadioW.Name = "RadioW"
        Me.RadioW.Size = New System.Drawing.Size(156, 20)
        Me.RadioW.TabIndex = 1
        Me.RadioW.Text = "Lasten w [kN/m²]"
        '
        'btnLasteinzugsflaechen
        '
        Me.btnLasteinzugsflaechen.Location = New System.Drawing.Point(390, 254)
        Me.btnLasteinzugsflaechen.Name = "btnLasteinzugsflaechen"
        Me.btnLasteinzugsflaechen.Size = New System.Drawing.Size(168, 24)
        Me.btnLasteinzugsflaechen.TabIndex = 4
        Me.btnLasteinzugsflaechen.Text = "Lasteinzugsflächen..."
        '
        'lblMouseX
        '
        Me.lblMouseX.Location = New System.Drawing.Point(4, 280)
        Me.lblMouseX.Name = "lblMouseX"
        Me.lblMouseX.Size = New System.Drawing.Size(60, 14)
        Me.lblMouseX.TabIndex = 5
        Me.lblMouseX.Text = "X:"
        '
        'lblMouseY
        '
        Me.lblMouseY.Location = New System.Drawing.Point(66, 280)
        Me.lblMouseY.Name = "lblMouseY"
        Me.lblMouseY.Size = New System.Drawing.Size(60, 14)
        Me.lblMouseY.TabIndex = 6
        Me.lblMouseY.Text = "Y:"
        '
        'LabelStatus
        '
        Me.LabelStatus.Location = New System.Drawing.Point(130, 280)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(428, 14)
        Me.LabelStatus.TabIndex = 7
        '
        'PanelErgTab
        '
        Me.PanelErgTab.AutoScroll = True
        Me.PanelErgTab.Location = New System.Drawing.Point(4, 296)
        Me.PanelErgTab.Name = "PanelErgTab"
        Me.PanelErgTab.Size = New System.Drawing.Size(554, 184)
        Me.PanelErgTab.TabIndex = 8
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'childWindDachBereichuebersicht
        '
        Me.ClientSize = New System.Drawing.Size(562, 506)
        Me.Controls.Add(Me.panGraphics)
        Me.Controls.Add(Me.GroupDarstellung)
        Me.Controls.Add(Me.CheckZusammenfassen)
        Me.Controls.Add(Me.GroupTabelle)
        Me.Controls.Add(Me.btnLasteinzugsflaechen)
        Me.Controls.Add(Me.lblMouseX)
        Me.Controls.Add(Me.lblMouseY)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.PanelErgTab)
        Me.Name = "childWindDachBereichuebersicht"
        Me.Text = "Windlasten Dach - Bereichsübersicht"
        Me.GroupDarstellung.ResumeLayout(False)
        Me.GroupTabelle.ResumeLayout(False)
        Me.ResumeLayout(False)

        ' Die Handler werden erst nach dem Setzen aller Eigenschaften angemeldet, so dass
        ' Checked = True oben noch keine Neuberechnung auslöst.
        AddHandler Me.Timer1.Tick, AddressOf Timer1_Tick
        AddHandler Me.panGraphics.Paint, AddressOf panGraphics_Paint
        AddHandler Me.panGraphics.MouseMove, AddressOf panGraphics_MouseMove
        AddHandler Me.Radio1.CheckedChanged, AddressOf Radio1_CheckedChanged
        AddHandler Me.Radio2.CheckedChanged, AddressOf Radio2_CheckedChanged
        AddHandler Me.Radio3.CheckedChanged, AddressOf Radio3_CheckedChanged
        AddHandler Me.Radio4.CheckedChanged, AddressOf Radio4_CheckedChanged
        AddHandler Me.Radio5.CheckedChanged, AddressOf Radio5_CheckedChanged
        AddHandler Me.Radio6.CheckedChanged, AddressOf Radio6_CheckedChanged
        AddHandler Me.Radio7.CheckedChanged, AddressOf Radio7_CheckedChanged
        AddHandler Me.RadioCp.CheckedChanged, AddressOf RadioCp_CheckedChanged
        AddHandler Me.CheckZusammenfassen.CheckedChanged, AddressOf CheckZusammenfassen_CheckedChanged
        AddHandler Me.btnLasteinzugsflaechen.Click, AddressOf btnLasteinzugsflaechen_Click

    End Sub

#End Region

End Class
