Partial Class dlgHardlock
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents txtKdNr As System.Windows.Forms.TextBox
    Friend WithEvents txtHLNr As System.Windows.Forms.TextBox
    Friend WithEvents txtSollSN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPfad As System.Windows.Forms.Label
    Friend WithEvents lblIstSN As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDaWa As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSollSN2 As System.Windows.Forms.TextBox
    Friend WithEvents Check98 As System.Windows.Forms.CheckBox
    Friend WithEvents Check99 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region


#Region " NICHT VERÄNDERN ! "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgHardlock))
        Me.txtBenutzer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtKdNr = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtHLNr = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSollSN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDatum = New System.Windows.Forms.TextBox
        Me.LblStatus = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.lblPfad = New System.Windows.Forms.Label
        Me.lblIstSN = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBoxAdmin = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabDaWa = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Check98 = New System.Windows.Forms.CheckBox
        Me.Check99 = New System.Windows.Forms.CheckBox
        Me.TxtSollSN2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.TabControl1.SuspendLayout()
        Me.TabDaWa.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBenutzer
        '
        Me.txtBenutzer.Location = New System.Drawing.Point(8, 96)
        Me.txtBenutzer.Name = "txtBenutzer"
        Me.txtBenutzer.Size = New System.Drawing.Size(304, 20)
        Me.txtBenutzer.TabIndex = 2
        Me.txtBenutzer.Text = "TextBox1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Benutzer:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(320, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Kunden-Nr.:"
        '
        'txtKdNr
        '
        Me.txtKdNr.Location = New System.Drawing.Point(320, 96)
        Me.txtKdNr.Name = "txtKdNr"
        Me.txtKdNr.Size = New System.Drawing.Size(64, 20)
        Me.txtKdNr.TabIndex = 4
        Me.txtKdNr.Text = "TextBox2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(392, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Stick-Nr.:"
        '
        'txtHLNr
        '
        Me.txtHLNr.Location = New System.Drawing.Point(392, 96)
        Me.txtHLNr.Name = "txtHLNr"
        Me.txtHLNr.Size = New System.Drawing.Size(48, 20)
        Me.txtHLNr.TabIndex = 6
        Me.txtHLNr.Text = "TextBox3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(520, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Seriennummer:"
        '
        'txtSollSN
        '
        Me.txtSollSN.Enabled = False
        Me.txtSollSN.Location = New System.Drawing.Point(520, 96)
        Me.txtSollSN.Name = "txtSollSN"
        Me.txtSollSN.Size = New System.Drawing.Size(104, 20)
        Me.txtSollSN.TabIndex = 8
        Me.txtSollSN.Text = "TextBox4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(448, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Datum:"
        '
        'txtDatum
        '
        Me.txtDatum.Enabled = False
        Me.txtDatum.Location = New System.Drawing.Point(448, 96)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(64, 20)
        Me.txtDatum.TabIndex = 10
        Me.txtDatum.Text = "TextBox5"
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.Red
        Me.LblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.ForeColor = System.Drawing.Color.White
        Me.LblStatus.Location = New System.Drawing.Point(40, 32)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(584, 16)
        Me.LblStatus.TabIndex = 12
        Me.LblStatus.Text = "Label6"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "UserInfo.dat"
        Me.OpenFileDialog1.Filter = "Benutzerinformationsdatei auf USB-Stick|UserInfo.dat"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkOrange
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Laden"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Hardlock suchen")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkOrange
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(544, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Speichern"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button2, "Informationen speichern")
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DarkOrange
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.Location = New System.Drawing.Point(79, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 24)
        Me.Button5.TabIndex = 21
        Me.Button5.Text = "Drucken"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button5, "Informationen speichern")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'lblPfad
        '
        Me.lblPfad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPfad.Location = New System.Drawing.Point(8, 32)
        Me.lblPfad.Name = "lblPfad"
        Me.lblPfad.Size = New System.Drawing.Size(24, 16)
        Me.lblPfad.TabIndex = 15
        Me.lblPfad.Text = "Label6"
        '
        'lblIstSN
        '
        Me.lblIstSN.Location = New System.Drawing.Point(12, 56)
        Me.lblIstSN.Name = "lblIstSN"
        Me.lblIstSN.Size = New System.Drawing.Size(300, 16)
        Me.lblIstSN.TabIndex = 16
        Me.lblIstSN.Text = "Ist-SN"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(323, 56)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(189, 20)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Seriennummer anpassen"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBoxAdmin
        '
        Me.CheckBoxAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBoxAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAdmin.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAdmin.Location = New System.Drawing.Point(8, 120)
        Me.CheckBoxAdmin.Name = "CheckBoxAdmin"
        Me.CheckBoxAdmin.Size = New System.Drawing.Size(104, 24)
        Me.CheckBoxAdmin.TabIndex = 19
        Me.CheckBoxAdmin.Text = "Admin-Rechte"
        Me.CheckBoxAdmin.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabDaWa)
        Me.TabControl1.Location = New System.Drawing.Point(8, 152)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(616, 240)
        Me.TabControl1.TabIndex = 20
        '
        'TabDaWa
        '
        Me.TabDaWa.Controls.Add(Me.Panel1)
        Me.TabDaWa.Controls.Add(Me.TxtSollSN2)
        Me.TabDaWa.Controls.Add(Me.Label8)
        Me.TabDaWa.Location = New System.Drawing.Point(4, 22)
        Me.TabDaWa.Name = "TabDaWa"
        Me.TabDaWa.Size = New System.Drawing.Size(608, 214)
        Me.TabDaWa.TabIndex = 0
        Me.TabDaWa.Text = "LastGen"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Check98)
        Me.Panel1.Controls.Add(Me.Check99)
        Me.Panel1.Location = New System.Drawing.Point(4, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 168)
        Me.Panel1.TabIndex = 12
        '
        'Check98
        '
        Me.Check98.Location = New System.Drawing.Point(8, 28)
        Me.Check98.Name = "Check98"
        Me.Check98.Size = New System.Drawing.Size(288, 16)
        Me.Check98.TabIndex = 1
        Me.Check98.Text = "Check98"
        '
        'Check99
        '
        Me.Check99.Location = New System.Drawing.Point(8, 8)
        Me.Check99.Name = "Check99"
        Me.Check99.Size = New System.Drawing.Size(288, 16)
        Me.Check99.TabIndex = 0
        Me.Check99.Text = "Check99"
        '
        'TxtSollSN2
        '
        Me.TxtSollSN2.Enabled = False
        Me.TxtSollSN2.Location = New System.Drawing.Point(100, 8)
        Me.TxtSollSN2.Name = "TxtSollSN2"
        Me.TxtSollSN2.Size = New System.Drawing.Size(104, 20)
        Me.TxtSollSN2.TabIndex = 10
        Me.TxtSollSN2.Text = "TextBox4"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Seriennummer:"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(520, 56)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(104, 20)
        Me.txtID.TabIndex = 23
        '
        'dlgHardlock
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(634, 399)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CheckBoxAdmin)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lblIstSN)
        Me.Controls.Add(Me.lblPfad)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.txtSollSN)
        Me.Controls.Add(Me.txtHLNr)
        Me.Controls.Add(Me.txtKdNr)
        Me.Controls.Add(Me.txtBenutzer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dlgHardlock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Hardlock-Überprüfung"
        Me.TabControl1.ResumeLayout(False)
        Me.TabDaWa.ResumeLayout(False)
        Me.TabDaWa.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
