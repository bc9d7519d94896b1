Partial Class childVORLAGE
    Inherits System.Windows.Forms.Form

    'Komponenten
    Friend WithEvents ButtonZurueck As System.Windows.Forms.Button
    Friend WithEvents ButtonWeiter As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Platzhalter As System.Windows.Forms.Splitter
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(childVORLAGE))
        Me.ButtonZurueck = New System.Windows.Forms.Button()
        Me.ButtonWeiter = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Platzhalter = New System.Windows.Forms.Splitter()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'ButtonZurueck
        '
        Me.ButtonZurueck.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.ButtonZurueck.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonZurueck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonZurueck.Image = CType(resources.GetObject("ButtonZurueck.Image"), System.Drawing.Image)
        Me.ButtonZurueck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonZurueck.Location = New System.Drawing.Point(-1, 484)
        Me.ButtonZurueck.Name = "ButtonZurueck"
        Me.ButtonZurueck.Size = New System.Drawing.Size(64, 24)
        Me.ButtonZurueck.TabIndex = 8
        Me.ButtonZurueck.Text = "zurück"
        Me.ButtonZurueck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.ButtonZurueck, "vorige Eingabemaske")
        '
        'ButtonWeiter
        '
        Me.ButtonWeiter.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.ButtonWeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonWeiter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonWeiter.Image = CType(resources.GetObject("ButtonWeiter.Image"), System.Drawing.Image)
        Me.ButtonWeiter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonWeiter.Location = New System.Drawing.Point(499, 484)
        Me.ButtonWeiter.Name = "ButtonWeiter"
        Me.ButtonWeiter.Size = New System.Drawing.Size(64, 24)
        Me.ButtonWeiter.TabIndex = 7
        Me.ButtonWeiter.Text = "weiter"
        Me.ButtonWeiter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.ButtonWeiter, "nächste Eingabemaske")
        '
        'Platzhalter
        '
        Me.Platzhalter.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Platzhalter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Platzhalter.Enabled = False
        Me.Platzhalter.Location = New System.Drawing.Point(0, 486)
        Me.Platzhalter.Name = "Platzhalter"
        Me.Platzhalter.Size = New System.Drawing.Size(562, 20)
        Me.Platzhalter.TabIndex = 10
        Me.Platzhalter.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 482)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(562, 4)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'childVORLAGE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(562, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonZurueck)
        Me.Controls.Add(Me.ButtonWeiter)
        Me.Controls.Add(Me.Platzhalter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "childVORLAGE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
