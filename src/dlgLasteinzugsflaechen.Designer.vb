<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLasteinzugsflaechen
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.grp1 = New System.Windows.Forms.GroupBox
        Me.comboZusatzwerte = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grp2 = New System.Windows.Forms.GroupBox
        Me.Mib9 = New ActiveXInputBox.MIFInputBox
        Me.Mib8 = New ActiveXInputBox.MIFInputBox
        Me.Mib7 = New ActiveXInputBox.MIFInputBox
        Me.Mib6 = New ActiveXInputBox.MIFInputBox
        Me.Mib5 = New ActiveXInputBox.MIFInputBox
        Me.Mib4 = New ActiveXInputBox.MIFInputBox
        Me.Mib3 = New ActiveXInputBox.MIFInputBox
        Me.Mib2 = New ActiveXInputBox.MIFInputBox
        Me.Mib1 = New ActiveXInputBox.MIFInputBox
        Me.lbla9 = New System.Windows.Forms.Label
        Me.lbla8 = New System.Windows.Forms.Label
        Me.lbla7 = New System.Windows.Forms.Label
        Me.lbla6 = New System.Windows.Forms.Label
        Me.lbla5 = New System.Windows.Forms.Label
        Me.lbla4 = New System.Windows.Forms.Label
        Me.lbla3 = New System.Windows.Forms.Label
        Me.lbla2 = New System.Windows.Forms.Label
        Me.lbla1 = New System.Windows.Forms.Label
        Me.PanelBoxes = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grp1.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.PanelBoxes.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(38, 346)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(208, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(107, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(98, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Übernehmen"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(98, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'grp1
        '
        Me.grp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp1.Controls.Add(Me.comboZusatzwerte)
        Me.grp1.Controls.Add(Me.Label1)
        Me.grp1.Location = New System.Drawing.Point(1, 2)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(245, 61)
        Me.grp1.TabIndex = 1
        Me.grp1.TabStop = False
        Me.grp1.Text = "Zusatzflächen"
        '
        'comboZusatzwerte
        '
        Me.comboZusatzwerte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboZusatzwerte.FormattingEnabled = True
        Me.comboZusatzwerte.Items.AddRange(New Object() {"keine", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.comboZusatzwerte.Location = New System.Drawing.Point(82, 26)
        Me.comboZusatzwerte.Name = "comboZusatzwerte"
        Me.comboZusatzwerte.Size = New System.Drawing.Size(151, 21)
        Me.comboZusatzwerte.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Zusatzwerte"
        '
        'grp2
        '
        Me.grp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp2.Controls.Add(Me.PanelBoxes)
        Me.grp2.Controls.Add(Me.lbla9)
        Me.grp2.Controls.Add(Me.lbla8)
        Me.grp2.Controls.Add(Me.lbla7)
        Me.grp2.Controls.Add(Me.lbla6)
        Me.grp2.Controls.Add(Me.lbla5)
        Me.grp2.Controls.Add(Me.lbla4)
        Me.grp2.Controls.Add(Me.lbla3)
        Me.grp2.Controls.Add(Me.lbla2)
        Me.grp2.Controls.Add(Me.lbla1)
        Me.grp2.Location = New System.Drawing.Point(1, 70)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(245, 274)
        Me.grp2.TabIndex = 2
        Me.grp2.TabStop = False
        Me.grp2.Text = "Flächen- Eingabe"
        '
        'Mib9
        '
        Me.Mib9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib9.Einheit = " m²"
        Me.Mib9.Enabled = False
        Me.Mib9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib9.Location = New System.Drawing.Point(8, 209)
        Me.Mib9.Max = 10
        Me.Mib9.Min = 1
        Me.Mib9.NachkommaStellen = 2
        Me.Mib9.Name = "Mib9"
        Me.Mib9.Size = New System.Drawing.Size(88, 19)
        Me.Mib9.TabIndex = 26
        Me.Mib9.Tag = "9"
        Me.Mib9.Wert = 1
        '
        'Mib8
        '
        Me.Mib8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib8.Einheit = " m²"
        Me.Mib8.Enabled = False
        Me.Mib8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib8.Location = New System.Drawing.Point(8, 184)
        Me.Mib8.Max = 10
        Me.Mib8.Min = 1
        Me.Mib8.NachkommaStellen = 2
        Me.Mib8.Name = "Mib8"
        Me.Mib8.Size = New System.Drawing.Size(88, 19)
        Me.Mib8.TabIndex = 25
        Me.Mib8.Tag = "8"
        Me.Mib8.Wert = 1
        '
        'Mib7
        '
        Me.Mib7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib7.Einheit = " m²"
        Me.Mib7.Enabled = False
        Me.Mib7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib7.Location = New System.Drawing.Point(8, 159)
        Me.Mib7.Max = 10
        Me.Mib7.Min = 1
        Me.Mib7.NachkommaStellen = 2
        Me.Mib7.Name = "Mib7"
        Me.Mib7.Size = New System.Drawing.Size(88, 19)
        Me.Mib7.TabIndex = 24
        Me.Mib7.Tag = "7"
        Me.Mib7.Wert = 1
        '
        'Mib6
        '
        Me.Mib6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib6.Einheit = " m²"
        Me.Mib6.Enabled = False
        Me.Mib6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib6.Location = New System.Drawing.Point(8, 134)
        Me.Mib6.Max = 10
        Me.Mib6.Min = 1
        Me.Mib6.NachkommaStellen = 2
        Me.Mib6.Name = "Mib6"
        Me.Mib6.Size = New System.Drawing.Size(88, 19)
        Me.Mib6.TabIndex = 23
        Me.Mib6.Tag = "6"
        Me.Mib6.Wert = 1
        '
        'Mib5
        '
        Me.Mib5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib5.Einheit = " m²"
        Me.Mib5.Enabled = False
        Me.Mib5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib5.Location = New System.Drawing.Point(8, 109)
        Me.Mib5.Max = 10
        Me.Mib5.Min = 1
        Me.Mib5.NachkommaStellen = 2
        Me.Mib5.Name = "Mib5"
        Me.Mib5.Size = New System.Drawing.Size(88, 19)
        Me.Mib5.TabIndex = 22
        Me.Mib5.Tag = "5"
        Me.Mib5.Wert = 1
        '
        'Mib4
        '
        Me.Mib4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib4.Einheit = " m²"
        Me.Mib4.Enabled = False
        Me.Mib4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib4.Location = New System.Drawing.Point(8, 84)
        Me.Mib4.Max = 10
        Me.Mib4.Min = 1
        Me.Mib4.NachkommaStellen = 2
        Me.Mib4.Name = "Mib4"
        Me.Mib4.Size = New System.Drawing.Size(88, 19)
        Me.Mib4.TabIndex = 21
        Me.Mib4.Tag = "4"
        Me.Mib4.Wert = 1
        '
        'Mib3
        '
        Me.Mib3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib3.Einheit = " m²"
        Me.Mib3.Enabled = False
        Me.Mib3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib3.Location = New System.Drawing.Point(8, 59)
        Me.Mib3.Max = 10
        Me.Mib3.Min = 1
        Me.Mib3.NachkommaStellen = 2
        Me.Mib3.Name = "Mib3"
        Me.Mib3.Size = New System.Drawing.Size(88, 19)
        Me.Mib3.TabIndex = 20
        Me.Mib3.Tag = "3"
        Me.Mib3.Wert = 1
        '
        'Mib2
        '
        Me.Mib2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib2.Einheit = " m²"
        Me.Mib2.Enabled = False
        Me.Mib2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib2.Location = New System.Drawing.Point(8, 34)
        Me.Mib2.Max = 10
        Me.Mib2.Min = 1
        Me.Mib2.NachkommaStellen = 2
        Me.Mib2.Name = "Mib2"
        Me.Mib2.Size = New System.Drawing.Size(88, 19)
        Me.Mib2.TabIndex = 19
        Me.Mib2.Tag = "2"
        Me.Mib2.Wert = 1
        '
        'Mib1
        '
        Me.Mib1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Mib1.Einheit = " m²"
        Me.Mib1.Enabled = False
        Me.Mib1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mib1.Location = New System.Drawing.Point(8, 9)
        Me.Mib1.Max = 10
        Me.Mib1.Min = 1
        Me.Mib1.NachkommaStellen = 2
        Me.Mib1.Name = "Mib1"
        Me.Mib1.Size = New System.Drawing.Size(88, 19)
        Me.Mib1.TabIndex = 18
        Me.Mib1.Tag = "1"
        Me.Mib1.Wert = 1
        '
        'lbla9
        '
        Me.lbla9.AutoSize = True
        Me.lbla9.Location = New System.Drawing.Point(34, 237)
        Me.lbla9.Name = "lbla9"
        Me.lbla9.Size = New System.Drawing.Size(32, 13)
        Me.lbla9.TabIndex = 17
        Me.lbla9.Text = "A9 = "
        '
        'lbla8
        '
        Me.lbla8.AutoSize = True
        Me.lbla8.Location = New System.Drawing.Point(34, 212)
        Me.lbla8.Name = "lbla8"
        Me.lbla8.Size = New System.Drawing.Size(32, 13)
        Me.lbla8.TabIndex = 15
        Me.lbla8.Text = "A8 = "
        '
        'lbla7
        '
        Me.lbla7.AutoSize = True
        Me.lbla7.Location = New System.Drawing.Point(34, 187)
        Me.lbla7.Name = "lbla7"
        Me.lbla7.Size = New System.Drawing.Size(32, 13)
        Me.lbla7.TabIndex = 13
        Me.lbla7.Text = "A7 = "
        '
        'lbla6
        '
        Me.lbla6.AutoSize = True
        Me.lbla6.Location = New System.Drawing.Point(34, 162)
        Me.lbla6.Name = "lbla6"
        Me.lbla6.Size = New System.Drawing.Size(32, 13)
        Me.lbla6.TabIndex = 11
        Me.lbla6.Text = "A6 = "
        '
        'lbla5
        '
        Me.lbla5.AutoSize = True
        Me.lbla5.Location = New System.Drawing.Point(34, 137)
        Me.lbla5.Name = "lbla5"
        Me.lbla5.Size = New System.Drawing.Size(32, 13)
        Me.lbla5.TabIndex = 9
        Me.lbla5.Text = "A5 = "
        '
        'lbla4
        '
        Me.lbla4.AutoSize = True
        Me.lbla4.Location = New System.Drawing.Point(34, 112)
        Me.lbla4.Name = "lbla4"
        Me.lbla4.Size = New System.Drawing.Size(32, 13)
        Me.lbla4.TabIndex = 7
        Me.lbla4.Text = "A4 = "
        '
        'lbla3
        '
        Me.lbla3.AutoSize = True
        Me.lbla3.Location = New System.Drawing.Point(34, 87)
        Me.lbla3.Name = "lbla3"
        Me.lbla3.Size = New System.Drawing.Size(32, 13)
        Me.lbla3.TabIndex = 5
        Me.lbla3.Text = "A3 = "
        '
        'lbla2
        '
        Me.lbla2.AutoSize = True
        Me.lbla2.Location = New System.Drawing.Point(34, 62)
        Me.lbla2.Name = "lbla2"
        Me.lbla2.Size = New System.Drawing.Size(32, 13)
        Me.lbla2.TabIndex = 3
        Me.lbla2.Text = "A2 = "
        '
        'lbla1
        '
        Me.lbla1.AutoSize = True
        Me.lbla1.Location = New System.Drawing.Point(34, 37)
        Me.lbla1.Name = "lbla1"
        Me.lbla1.Size = New System.Drawing.Size(32, 13)
        Me.lbla1.TabIndex = 1
        Me.lbla1.Text = "A1 = "
        '
        'PanelBoxes
        '
        Me.PanelBoxes.Controls.Add(Me.Mib8)
        Me.PanelBoxes.Controls.Add(Me.Mib9)
        Me.PanelBoxes.Controls.Add(Me.Mib1)
        Me.PanelBoxes.Controls.Add(Me.Mib2)
        Me.PanelBoxes.Controls.Add(Me.Mib7)
        Me.PanelBoxes.Controls.Add(Me.Mib3)
        Me.PanelBoxes.Controls.Add(Me.Mib6)
        Me.PanelBoxes.Controls.Add(Me.Mib4)
        Me.PanelBoxes.Controls.Add(Me.Mib5)
        Me.PanelBoxes.Location = New System.Drawing.Point(72, 26)
        Me.PanelBoxes.Name = "PanelBoxes"
        Me.PanelBoxes.Size = New System.Drawing.Size(106, 236)
        Me.PanelBoxes.TabIndex = 27
        '
        'dlgLasteinzugsflaechen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(247, 377)
        Me.Controls.Add(Me.grp2)
        Me.Controls.Add(Me.grp1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgLasteinzugsflaechen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lasteinzugsflächen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        Me.PanelBoxes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboZusatzwerte As System.Windows.Forms.ComboBox
    Friend WithEvents lbla9 As System.Windows.Forms.Label
    Friend WithEvents lbla8 As System.Windows.Forms.Label
    Friend WithEvents lbla7 As System.Windows.Forms.Label
    Friend WithEvents lbla6 As System.Windows.Forms.Label
    Friend WithEvents lbla5 As System.Windows.Forms.Label
    Friend WithEvents lbla4 As System.Windows.Forms.Label
    Friend WithEvents lbla3 As System.Windows.Forms.Label
    Friend WithEvents lbla2 As System.Windows.Forms.Label
    Friend WithEvents lbla1 As System.Windows.Forms.Label
    Friend WithEvents Mib9 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib8 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib7 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib6 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib5 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib4 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib3 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib2 As ActiveXInputBox.MIFInputBox
    Friend WithEvents Mib1 As ActiveXInputBox.MIFInputBox
    Friend WithEvents PanelBoxes As System.Windows.Forms.Panel
End Class
