<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MnuDatei = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuNeu = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOeffnen = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSpeichern = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSpeichernUnter = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTrenner1 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuZuletzt = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTrenner2 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuDrucken = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTrenner3 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuBeenden = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuExtras = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHardlock = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdNeu = New System.Windows.Forms.ToolStripButton
        Me.cmdOeffnen = New System.Windows.Forms.ToolStripButton
        Me.cmdSpeichern = New System.Windows.Forms.ToolStripButton
        Me.cmdTrenner1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdDrucken = New System.Windows.Forms.ToolStripButton
        Me.PanelNavi = New System.Windows.Forms.Panel
        Me.TreeNavi = New System.Windows.Forms.TreeView
        Me.LabelNavi = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LabelZuletzt = New System.Windows.Forms.Label
        Me.PicSA_Solar = New System.Windows.Forms.PictureBox
        Me.PicSADach = New System.Windows.Forms.PictureBox
        Me.PicSAWand = New System.Windows.Forms.PictureBox
        Me.PicSASattel = New System.Windows.Forms.PictureBox
        Me.PicSAShed = New System.Windows.Forms.PictureBox
        Me.PicSATonne1 = New System.Windows.Forms.PictureBox
        Me.PicSATonne1_DINEN = New System.Windows.Forms.PictureBox
        Me.PicSATonne2 = New System.Windows.Forms.PictureBox
        Me.PicSATonne2_DINEN = New System.Windows.Forms.PictureBox
        Me.PicSATraufe = New System.Windows.Forms.PictureBox
        Me.PicVordach = New System.Windows.Forms.PictureBox
        Me.SplitterNavi = New System.Windows.Forms.Splitter
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelNavi.SuspendLayout()
        CType(Me.PicSA_Solar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSADach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSAWand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSASattel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSAShed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSATonne1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSATonne1_DINEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSATonne2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSATonne2_DINEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSATraufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVordach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDatei, Me.MnuExtras})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(904, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'MnuDatei
        '
        Me.MnuDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNeu, Me.MnuOeffnen, Me.MnuSpeichern, Me.MnuSpeichernUnter, Me.MnuTrenner1, Me.MnuZuletzt, Me.MnuTrenner2, Me.MnuDrucken, Me.MnuTrenner3, Me.MnuBeenden})
        Me.MnuDatei.Name = "MnuDatei"
        Me.MnuDatei.Text = "&Datei"
        '
        'MnuNeu
        '
        Me.MnuNeu.Name = "MnuNeu"
        Me.MnuNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MnuNeu.Text = "&Neu"
        '
        'MnuOeffnen
        '
        Me.MnuOeffnen.Name = "MnuOeffnen"
        Me.MnuOeffnen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MnuOeffnen.Text = "Ö&ffnen..."
        '
        'MnuSpeichern
        '
        Me.MnuSpeichern.Name = "MnuSpeichern"
        Me.MnuSpeichern.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuSpeichern.Text = "&Speichern"
        '
        'MnuSpeichernUnter
        '
        Me.MnuSpeichernUnter.Name = "MnuSpeichernUnter"
        Me.MnuSpeichernUnter.Text = "Speichern &unter..."
        '
        'MnuTrenner1
        '
        Me.MnuTrenner1.Name = "MnuTrenner1"
        '
        'MnuZuletzt
        '
        Me.MnuZuletzt.Name = "MnuZuletzt"
        Me.MnuZuletzt.Text = "&Zuletzt geöffnet"
        '
        'MnuTrenner2
        '
        Me.MnuTrenner2.Name = "MnuTrenner2"
        '
        'MnuDrucken
        '
        Me.MnuDrucken.Name = "MnuDrucken"
        Me.MnuDrucken.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MnuDrucken.Text = "&Drucken..."
        '
        'MnuTrenner3
        '
        Me.MnuTrenner3.Name = "MnuTrenner3"
        '
        'MnuBeenden
        '
        Me.MnuBeenden.Name = "MnuBeenden"
        Me.MnuBeenden.Text = "&Beenden"
        '
        'MnuExtras
        '
        Me.MnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuHardlock})
        Me.MnuExtras.Name = "MnuExtras"
        Me.MnuExtras.Text = "&Extras"
        '
        'MnuHardlock
        '
        Me.MnuHardlock.Name = "MnuHardlock"
        Me.MnuHardlock.Text = "&Hardlock..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNeu, Me.cmdOeffnen, Me.cmdSpeichern, Me.cmdTrenner1, Me.cmdDrucken})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(904, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'cmdNeu
        '
        Me.cmdNeu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Text = "Neu"
        Me.cmdNeu.ToolTipText = "neues Projekt"
        '
        'cmdOeffnen
        '
        Me.cmdOeffnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOeffnen.Name = "cmdOeffnen"
        Me.cmdOeffnen.Text = "Öffnen"
        Me.cmdOeffnen.ToolTipText = "Projekt öffnen"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.ToolTipText = "Projekt speichern"
        '
        'cmdTrenner1
        '
        Me.cmdTrenner1.Name = "cmdTrenner1"
        '
        'cmdDrucken
        '
        Me.cmdDrucken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Text = "Drucken"
        Me.cmdDrucken.ToolTipText = "Lastzusammenstellung drucken"
        '
        'PanelNavi
        '
        Me.PanelNavi.Controls.Add(Me.TreeNavi)
        Me.PanelNavi.Controls.Add(Me.LabelNavi)
        Me.PanelNavi.Controls.Add(Me.ComboBox1)
        Me.PanelNavi.Controls.Add(Me.LabelZuletzt)
        Me.PanelNavi.Controls.Add(Me.PicSA_Solar)
        Me.PanelNavi.Controls.Add(Me.PicSADach)
        Me.PanelNavi.Controls.Add(Me.PicSAWand)
        Me.PanelNavi.Controls.Add(Me.PicSASattel)
        Me.PanelNavi.Controls.Add(Me.PicSAShed)
        Me.PanelNavi.Controls.Add(Me.PicSATonne1)
        Me.PanelNavi.Controls.Add(Me.PicSATonne1_DINEN)
        Me.PanelNavi.Controls.Add(Me.PicSATonne2)
        Me.PanelNavi.Controls.Add(Me.PicSATonne2_DINEN)
        Me.PanelNavi.Controls.Add(Me.PicSATraufe)
        Me.PanelNavi.Controls.Add(Me.PicVordach)
        Me.PanelNavi.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelNavi.Location = New System.Drawing.Point(0, 49)
        Me.PanelNavi.Name = "PanelNavi"
        Me.PanelNavi.Size = New System.Drawing.Size(200, 591)
        Me.PanelNavi.TabIndex = 2
        '
        'TreeNavi
        '
        Me.TreeNavi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeNavi.FullRowSelect = True
        Me.TreeNavi.HideSelection = False
        Me.TreeNavi.ItemHeight = 24
        Me.TreeNavi.Location = New System.Drawing.Point(0, 64)
        Me.TreeNavi.Name = "TreeNavi"
        Me.TreeNavi.ShowLines = False
        Me.TreeNavi.ShowPlusMinus = False
        Me.TreeNavi.ShowRootLines = False
        Me.TreeNavi.Size = New System.Drawing.Size(200, 527)
        Me.TreeNavi.TabIndex = 3
        '
        'LabelNavi
        '
        Me.LabelNavi.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelNavi.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelNavi.Location = New System.Drawing.Point(0, 44)
        Me.LabelNavi.Name = "LabelNavi"
        Me.LabelNavi.Size = New System.Drawing.Size(200, 20)
        Me.LabelNavi.TabIndex = 2
        Me.LabelNavi.Text = "Eingabemasken"
        Me.LabelNavi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(0, 20)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'LabelZuletzt
        '
        Me.LabelZuletzt.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelZuletzt.Location = New System.Drawing.Point(0, 0)
        Me.LabelZuletzt.Name = "LabelZuletzt"
        Me.LabelZuletzt.Size = New System.Drawing.Size(200, 20)
        Me.LabelZuletzt.TabIndex = 0
        Me.LabelZuletzt.Text = "Zuletzt geöffnet:"
        Me.LabelZuletzt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicSA_Solar
        '
        Me.PicSA_Solar.Image = CType(resources.GetObject("PicSA_Solar.Image"), System.Drawing.Image)
        Me.PicSA_Solar.Location = New System.Drawing.Point(0, 0)
        Me.PicSA_Solar.Name = "PicSA_Solar"
        Me.PicSA_Solar.Size = New System.Drawing.Size(16, 16)
        Me.PicSA_Solar.TabStop = False
        Me.PicSA_Solar.Visible = False
        '
        'PicSADach
        '
        Me.PicSADach.Image = CType(resources.GetObject("PicSADach.Image"), System.Drawing.Image)
        Me.PicSADach.Location = New System.Drawing.Point(0, 0)
        Me.PicSADach.Name = "PicSADach"
        Me.PicSADach.Size = New System.Drawing.Size(16, 16)
        Me.PicSADach.TabStop = False
        Me.PicSADach.Visible = False
        '
        'PicSAWand
        '
        Me.PicSAWand.Image = CType(resources.GetObject("PicSAWand.Image"), System.Drawing.Image)
        Me.PicSAWand.Location = New System.Drawing.Point(0, 0)
        Me.PicSAWand.Name = "PicSAWand"
        Me.PicSAWand.Size = New System.Drawing.Size(16, 16)
        Me.PicSAWand.TabStop = False
        Me.PicSAWand.Visible = False
        '
        'PicSASattel
        '
        Me.PicSASattel.Image = CType(resources.GetObject("PicSASattel.Image"), System.Drawing.Image)
        Me.PicSASattel.Location = New System.Drawing.Point(0, 0)
        Me.PicSASattel.Name = "PicSASattel"
        Me.PicSASattel.Size = New System.Drawing.Size(16, 16)
        Me.PicSASattel.TabStop = False
        Me.PicSASattel.Visible = False
        '
        'PicSAShed
        '
        Me.PicSAShed.Image = CType(resources.GetObject("PicSAShed.Image"), System.Drawing.Image)
        Me.PicSAShed.Location = New System.Drawing.Point(0, 0)
        Me.PicSAShed.Name = "PicSAShed"
        Me.PicSAShed.Size = New System.Drawing.Size(16, 16)
        Me.PicSAShed.TabStop = False
        Me.PicSAShed.Visible = False
        '
        'PicSATonne1
        '
        Me.PicSATonne1.Image = CType(resources.GetObject("PicSATonne1.Image"), System.Drawing.Image)
        Me.PicSATonne1.Location = New System.Drawing.Point(0, 0)
        Me.PicSATonne1.Name = "PicSATonne1"
        Me.PicSATonne1.Size = New System.Drawing.Size(16, 16)
        Me.PicSATonne1.TabStop = False
        Me.PicSATonne1.Visible = False
        '
        'PicSATonne1_DINEN
        '
        Me.PicSATonne1_DINEN.Image = CType(resources.GetObject("PicSATonne1_DINEN.Image"), System.Drawing.Image)
        Me.PicSATonne1_DINEN.Location = New System.Drawing.Point(0, 0)
        Me.PicSATonne1_DINEN.Name = "PicSATonne1_DINEN"
        Me.PicSATonne1_DINEN.Size = New System.Drawing.Size(16, 16)
        Me.PicSATonne1_DINEN.TabStop = False
        Me.PicSATonne1_DINEN.Visible = False
        '
        'PicSATonne2
        '
        Me.PicSATonne2.Image = CType(resources.GetObject("PicSATonne2.Image"), System.Drawing.Image)
        Me.PicSATonne2.Location = New System.Drawing.Point(0, 0)
        Me.PicSATonne2.Name = "PicSATonne2"
        Me.PicSATonne2.Size = New System.Drawing.Size(16, 16)
        Me.PicSATonne2.TabStop = False
        Me.PicSATonne2.Visible = False
        '
        'PicSATonne2_DINEN
        '
        Me.PicSATonne2_DINEN.Image = CType(resources.GetObject("PicSATonne2_DINEN.Image"), System.Drawing.Image)
        Me.PicSATonne2_DINEN.Location = New System.Drawing.Point(0, 0)
        Me.PicSATonne2_DINEN.Name = "PicSATonne2_DINEN"
        Me.PicSATonne2_DINEN.Size = New System.Drawing.Size(16, 16)
        Me.PicSATonne2_DINEN.TabStop = False
        Me.PicSATonne2_DINEN.Visible = False
        '
        'PicSATraufe
        '
        Me.PicSATraufe.Image = CType(resources.GetObject("PicSATraufe.Image"), System.Drawing.Image)
        Me.PicSATraufe.Location = New System.Drawing.Point(0, 0)
        Me.PicSATraufe.Name = "PicSATraufe"
        Me.PicSATraufe.Size = New System.Drawing.Size(16, 16)
        Me.PicSATraufe.TabStop = False
        Me.PicSATraufe.Visible = False
        '
        'PicVordach
        '
        Me.PicVordach.Image = CType(resources.GetObject("PicVordach.Image"), System.Drawing.Image)
        Me.PicVordach.Location = New System.Drawing.Point(0, 0)
        Me.PicVordach.Name = "PicVordach"
        Me.PicVordach.Size = New System.Drawing.Size(16, 16)
        Me.PicVordach.TabStop = False
        Me.PicVordach.Visible = False
        '
        'SplitterNavi
        '
        Me.SplitterNavi.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SplitterNavi.Location = New System.Drawing.Point(200, 49)
        Me.SplitterNavi.Name = "SplitterNavi"
        Me.SplitterNavi.Size = New System.Drawing.Size(4, 591)
        Me.SplitterNavi.TabIndex = 3
        Me.SplitterNavi.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "lgp"
        Me.OpenFileDialog1.Filter = "LastGen-Projekte (*.lgp)|*.lgp|Alle Dateien (*.*)|*.*"
        Me.OpenFileDialog1.Title = "Projekt öffnen"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "lgp"
        Me.SaveFileDialog1.Filter = "LastGen-Projekte (*.lgp)|*.lgp"
        Me.SaveFileDialog1.Title = "Projekt speichern unter"
        '
        'MDIMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 640)
        Me.Controls.Add(Me.SplitterNavi)
        Me.Controls.Add(Me.PanelNavi)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MDIMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LastGen"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelNavi.ResumeLayout(False)
        CType(Me.PicSA_Solar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSADach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSAWand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSASattel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSAShed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSATonne1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSATonne1_DINEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSATonne2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSATonne2_DINEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSATraufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVordach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MnuDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOeffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSpeichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSpeichernUnter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTrenner1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuZuletzt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTrenner2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuDrucken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTrenner3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHardlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdNeu As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOeffnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTrenner1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelNavi As System.Windows.Forms.Panel
    Friend WithEvents TreeNavi As System.Windows.Forms.TreeView
    Friend WithEvents LabelNavi As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelZuletzt As System.Windows.Forms.Label
    Friend WithEvents PicSA_Solar As System.Windows.Forms.PictureBox
    Friend WithEvents PicSADach As System.Windows.Forms.PictureBox
    Friend WithEvents PicSAWand As System.Windows.Forms.PictureBox
    Friend WithEvents PicSASattel As System.Windows.Forms.PictureBox
    Friend WithEvents PicSAShed As System.Windows.Forms.PictureBox
    Friend WithEvents PicSATonne1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSATonne1_DINEN As System.Windows.Forms.PictureBox
    Friend WithEvents PicSATonne2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSATonne2_DINEN As System.Windows.Forms.PictureBox
    Friend WithEvents PicSATraufe As System.Windows.Forms.PictureBox
    Friend WithEvents PicVordach As System.Windows.Forms.PictureBox
    Friend WithEvents SplitterNavi As System.Windows.Forms.Splitter
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
