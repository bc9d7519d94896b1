''' <summary>
''' A print dialog that runs one of two jobs, chosen by Drucken.Druckauftrag when the form loads:
''' "LastGenAusdruck" or "Hardlockinformation". On load, EingabebereichIni fills the option controls
''' from LastGenDaten.DruckOptionen and the stored margins while IniModus is set, so the change
''' handlers skip writing back. After that, each handler copies its control's value straight into
''' the shared options. Printing runs through PrintDocument1: BeginPrint resets the page counter,
''' PrintPage passes each page to a Drucken routine that reports whether more pages follow, and
''' EndPrint closes the form unless the run was the preview. Button1 opens the preview, Button3 the
''' page setup and Button4 the font used for drawing.
''' </summary>
Public Class dlgDrucken
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Page number passed to the Drucken page routines. It is reset to 1 in BeginPrint and raised
    ''' by one after each page that reports more to come.
    ''' </summary>
    Private pNr As Integer
    ''' <summary>
    ''' Receives the Navigation selection value that BeginPrint replaces with 1 for a "Statik" job.
    ''' </summary>
    Private BackupMarkiert As Integer
    ''' <summary>
    ''' True while the preview is being rendered, so EndPrint leaves the form open. EndPrint clears
    ''' it again after every run.
    ''' </summary>
    Private VorschauModus As Boolean
    ''' <summary>
    ''' True while EingabebereichIni copies stored options into controls. Every change handler
    ''' checks it, so filling the controls neither writes values back nor sets DateiGeaendert.
    ''' </summary>
    Private IniModus As Boolean = True
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shows the printer currently assigned to PrintDocument1 in the combo box.
    ''' </summary>
    Private Sub aktualisieren()
        ComboBox1.Text = PrintDocument1.PrinterSettings.PrinterName
    End Sub
    ''' <summary>
    ''' Fills the controls first, then branches on the job. The hardlock job goes straight to the
    ''' Windows print dialog with fixed margins. The LastGen job lists the printers and waits for
    ''' the user. Any other job name is reported and the form closed.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        EingabebereichIni()
        Select Case Drucken.Druckauftrag
            Case "Hardlockinformation"
                'L/T/R/B : 79/39/39/39
                PageSetupDialog1.PageSettings.Margins.Left = 79
                PageSetupDialog1.PageSettings.Margins.Top = 39
                PageSetupDialog1.PageSettings.Margins.Right = 39
                PageSetupDialog1.PageSettings.Margins.Bottom = 39
                ' An empty AktDrucker leaves the dialog on its default printer.
                If AktDrucker <> "" Then
                    PrintDialog1.PrinterSettings.PrinterName = AktDrucker
                End If
                ' Cancelling does not abort the job. It falls through to the preview, and because
                ' the preview is shown modally, Me.Close runs only after the user closes it.
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    '=====================================
                    'Drucken vom Windows-Druckdialog
                    '=====================================
                    ' VorschauModus stays False, so EndPrint closes this form after the print.
                    PrintDocument1.Print()
                Else
                    '=====================================
                    'Drucken vom Windows-Printpreview
                    '=====================================
                    Button1_Click(Me, e)
                    Me.Close()
                End If

            Case "LastGenAusdruck"
                'Initialisieren
                If (AktDrucker <> "") Then
                    ' The saved printer is applied before the list is filled, so aktualisieren
                    ' shows it as the current choice.
                    PrintDocument1.PrinterSettings.PrinterName = AktDrucker
                End If
                Dim Drucker As String
                ' Adds every installed printer name. Choosing one later runs
                ' ComboBox1_SelectedIndexChanged.
                For Each Drucker In Printing.PrinterSettings.InstalledPrinters
                    ComboBox1.Items.Add(Drucker)
                Next Drucker
                aktualisieren()
            Case Else
                ' Close is called from inside OnLoad, and MyBase.OnLoad below still runs
                ' afterwards.
                MsgBox("Unbekannter Druckauftrag: <" & Drucken.Druckauftrag & ">!")
                Close()
        End Select
        ' The base call raises the Load event only after the job handling. In the hardlock case
        ' the print or preview has already finished by then.
        MyBase.OnLoad(e)
    End Sub
    ''' <summary>
    ''' Draws one page per call. The Drucken routine returns True when another page follows. The
    ''' font comes from FontDialog1, so a font picked with Button4 applies to both preview and
    ''' print. A job name matching neither case leaves HasMorePages False, which ends the document
    ''' after one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim MR As System.Drawing.Rectangle = e.MarginBounds
        Dim AktFontSelect As Font = FontDialog1.Font

        Select Case Drucken.Druckauftrag
            Case "LastGenAusdruck"
                e.HasMorePages = Drucken.DruckeSeite(g, MR, AktFontSelect, pNr, False)
                '----------Drucker-FromTo überwachen------
            Case "Hardlockinformation"
                e.HasMorePages = Drucken.HardlockAusdruck(g, MR, AktFontSelect, pNr)
        End Select

        ' With a page range selected, printing stops once the counter passes ToPage. Example:
        ' ToPage 3; after page 3 is drawn pNr becomes 4, 4 > 3, so HasMorePages is forced to
        ' False.
        If e.HasMorePages Then
            pNr += 1
            If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then
                If pNr > e.PageSettings.PrinterSettings.ToPage Then e.HasMorePages = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs before the first page of every run, preview or print, so each run counts from page 1
    ''' again.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' For a "Statik" job the navigation selection is set to 1 and the main window redrawn
        ' before any page is drawn. The previous value is kept in BackupMarkiert.
        If Drucken.Druckauftrag = "Statik" Then
            BackupMarkiert = Navigation.musrNavigation.markiert
            Navigation.musrNavigation.markiert = 1
            MDIMain.DefInstance.Anzeige()
        End If
        pNr = 1
        ' Sets the same document name for every job, whatever Druckauftrag holds.
        PrintDocument1.DocumentName = "LastGen-Ausdruck"
    End Sub

    ''' <summary>
    ''' Applies the chosen printer to the document and stores it in Drucken.AktDrucker, so later
    ''' dialogs and later openings of this form start on the same printer.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        PrintDocument1.PrinterSettings.PrinterName = ComboBox1.Text
        Drucken.AktDrucker = PrintDocument1.PrinterSettings.PrinterName
        aktualisieren()
    End Sub
    ''' <summary>
    ''' Trace: Button1 sets VorschauModus, the preview renders, EndPrint skips closing and clears
    ''' the flag. If the user then prints from the preview, EndPrint sees False and closes both the
    ''' preview and this form. A direct print also sees False and closes the form.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        If Not VorschauModus Then
            '****************************
            PrintPreviewDialog1.Close()
            '****************************
            Me.Close()
        End If
        VorschauModus = False
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        VorschauModus = True
        ' The preview opens maximized and modal, and the form is blocked until it is closed.
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        PrintPreviewDialog1.ShowDialog()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The result is not checked. Cancel leaves FontDialog1.Font unchanged, and PrintPage reads
        ' that property on every page.
        FontDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shows the page setup with the stored margins multiplied by 2.54. Cancel divides them back.
    ''' Example: DruckrandLinks 40 gives CInt(101.6) = 102 shown; on cancel CInt(102 / 2.54) =
    ''' CInt(40.16) = 40. OK stores the dialog's margins as returned, without dividing, and makes
    ''' its printer the current AktDrucker.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'LastGen-Defaultwerte
        PageSetupDialog1.PageSettings.Margins.Left = CInt(LastGenEinstellungsDatei.DruckrandLinks * 2.54)
        PageSetupDialog1.PageSettings.Margins.Top = CInt(LastGenEinstellungsDatei.DruckrandOben * 2.54)
        PageSetupDialog1.PageSettings.Margins.Right = CInt(LastGenEinstellungsDatei.DruckrandRechts * 2.54)
        PageSetupDialog1.PageSettings.Margins.Bottom = CInt(LastGenEinstellungsDatei.DruckrandUnten * 2.54)
        If AktDrucker <> "" Then
            PageSetupDialog1.PrinterSettings.PrinterName = AktDrucker
        End If
        If PageSetupDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            PageSetupDialog1.PageSettings.Margins.Left = CInt(PageSetupDialog1.PageSettings.Margins.Left / 2.54)
            PageSetupDialog1.PageSettings.Margins.Top = CInt(PageSetupDialog1.PageSettings.Margins.Top / 2.54)
            PageSetupDialog1.PageSettings.Margins.Right = CInt(PageSetupDialog1.PageSettings.Margins.Right / 2.54)
            PageSetupDialog1.PageSettings.Margins.Bottom = CInt(PageSetupDialog1.PageSettings.Margins.Bottom / 2.54)
        Else
            LastGenEinstellungsDatei.DruckrandLinks = PageSetupDialog1.PageSettings.Margins.Left
            LastGenEinstellungsDatei.DruckrandOben = PageSetupDialog1.PageSettings.Margins.Top
            LastGenEinstellungsDatei.DruckrandRechts = PageSetupDialog1.PageSettings.Margins.Right
            LastGenEinstellungsDatei.DruckrandUnten = PageSetupDialog1.PageSettings.Margins.Bottom
            AktDrucker = PageSetupDialog1.PrinterSettings.PrinterName
        End If
        aktualisieren()
    End Sub
    Private Sub EingabebereichIni()
        IniModus = True
        'Vorbelegen Druckeroptionen
        MIB_Seite.Wert = Drucken.Startseite
        ' Margins are taken as stored, without the 2.54 factor that Button3 applies before showing
        ' its dialog.
        PageSetupDialog1.PageSettings.Margins.Left = CInt(LastGenEinstellungsDatei.DruckrandLinks)
        PageSetupDialog1.PageSettings.Margins.Top = CInt(LastGenEinstellungsDatei.DruckrandOben)
        PageSetupDialog1.PageSettings.Margins.Right = CInt(LastGenEinstellungsDatei.DruckrandRechts)
        PageSetupDialog1.PageSettings.Margins.Bottom = CInt(LastGenEinstellungsDatei.DruckrandUnten)
        CheckBoxFarbig.Checked = LastGenDaten.DruckOptionen.DruckFarbig
        ' SWOption is always the inverse of the colour flag. CheckBoxFarbig_CheckedChanged keeps
        ' the same rule.
        Drucken.SWOption = Not LastGenDaten.DruckOptionen.DruckFarbig
        TxtUeberschrift.Text = LastGenDaten.DruckOptionen.Ueberschrift
        CheckBoxKomment.Checked = LastGenDaten.DruckOptionen.KommentAnfangDrucken

        Try
            ' If assigning the stored lines throws, the line count is set to 0 and the text box
            ' keeps whatever it held.
            txtKommentAnfang.Lines = LastGenDaten.DruckOptionen.KommentAnfang
        Catch ex As Exception
            LastGenDaten.DruckOptionen.KommentAnfangNZeilen = 0
        End Try

        ' The comment box can only be edited when its print option is on.
        ' CheckBoxKomment_CheckedChanged applies the same rule later.
        If LastGenDaten.DruckOptionen.KommentAnfangDrucken Then
            txtKommentAnfang.Enabled = True
        Else
            txtKommentAnfang.Enabled = False
        End If

        ' Each group box is enabled only when the data holds suction or pressure loads for that
        ' part. The size group is disabled when neither has any.
        GroupBoxDach.Enabled = LastGenDaten.LastDach_Windsog Or LastGenDaten.LastDach_Winddruck
        GroupBoxWand.Enabled = LastGenDaten.LastWand_Windsog Or LastGenDaten.LastWand_Winddruck
        If GroupBoxDach.Enabled = False And GroupBoxWand.Enabled = False Then
            GroupBoxGroesse.Enabled = False
        End If
        ' For the special roof form, the four direction options are disabled and cleared in the
        ' stored data, and CheckBox10 is hidden and cleared. CheckBox6 moves into CheckBox10's
        ' place and CheckBox5 gets a new label. Because the flags are cleared first, the Checked
        ' assignments below leave those boxes unchecked.
        If Sonderfall_Dachform Then
            CheckBox1.Enabled = False
            LastGenDaten.DruckOptionen.WindDach_vl = False
            CheckBox2.Enabled = False
            LastGenDaten.DruckOptionen.WindDach_vo = False
            CheckBox3.Enabled = False
            LastGenDaten.DruckOptionen.WindDach_vr = False
            CheckBox4.Enabled = False
            LastGenDaten.DruckOptionen.WindDach_vu = False
            CheckBox5.Enabled = True
            CheckBox5.Text = "Überlagerung der Soglasten"
            CheckBox10.Visible = False
            LastGenDaten.DruckOptionen.WindDach_SuperposSog10 = False
            CheckBox6.Visible = True
            CheckBox6.Top = CheckBox10.Top
        End If
        CheckBox1.Checked = LastGenDaten.DruckOptionen.WindDach_vl
        CheckBox2.Checked = LastGenDaten.DruckOptionen.WindDach_vo
        CheckBox3.Checked = LastGenDaten.DruckOptionen.WindDach_vr
        CheckBox4.Checked = LastGenDaten.DruckOptionen.WindDach_vu
        CheckBox5.Checked = LastGenDaten.DruckOptionen.WindDach_SuperposSog
        CheckBox10.Checked = LastGenDaten.DruckOptionen.WindDach_SuperposSog10
        CheckBox6.Checked = LastGenDaten.DruckOptionen.WindDach_SuperposDruck
        CheckBox7.Checked = LastGenDaten.DruckOptionen.WindWand_lang
        CheckBox8.Checked = LastGenDaten.DruckOptionen.WindWand_kurz
        CheckBox9.Checked = LastGenDaten.DruckOptionen.WindWand_Superpos
        ' Only divisors 1 to 4 select a radio button. Any other stored value leaves the buttons as
        ' they were.
        Select Case LastGenDaten.DruckOptionen.GrafikDivisor
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select
        ' From here on, control changes are written into LastGenDaten.DruckOptionen again.
        IniModus = False
    End Sub
    ''' <summary>
    ''' Of the option handlers, only this one and the comment checkbox mark the file as changed.
    ''' </summary>
    Private Sub CheckBoxFarbig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFarbig.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.DruckFarbig = CheckBoxFarbig.Checked
            Drucken.SWOption = Not LastGenDaten.DruckOptionen.DruckFarbig
            DateiGeaendert = True
        End If
    End Sub
    ''' <summary>
    ''' Copies the text box into a new array when focus leaves it, not on each keystroke.
    ''' KommentAnfangNZeilen holds the last index, not the count. Example: 3 lines give the array
    ''' 0..2 and NZeilen 2. An empty box gives an empty array and NZeilen -1.
    ''' </summary>
    Private Sub txtKommentAnfang_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKommentAnfang.Leave
        If Not IniModus Then
            ReDim LastGenDaten.DruckOptionen.KommentAnfang(txtKommentAnfang.Lines.Length - 1)
            LastGenDaten.DruckOptionen.KommentAnfangNZeilen = txtKommentAnfang.Lines.Length - 1
            For zKA As Integer = 0 To txtKommentAnfang.Lines.Length - 1
                LastGenDaten.DruckOptionen.KommentAnfang(zKA) = txtKommentAnfang.Lines(zKA)
            Next zKA
        End If
    End Sub
    Private Sub CheckBoxKomment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxKomment.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.KommentAnfangDrucken = CheckBoxKomment.Checked
            If LastGenDaten.DruckOptionen.KommentAnfangDrucken Then
                txtKommentAnfang.Enabled = True
            Else
                txtKommentAnfang.Enabled = False
            End If
            DateiGeaendert = True
        End If
    End Sub
    ''' <summary>
    ''' The heading is copied on every keystroke, without setting DateiGeaendert.
    ''' </summary>
    Private Sub TxtUeberschrift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUeberschrift.TextChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.Ueberschrift = TxtUeberschrift.Text
        End If
    End Sub
    ''' <summary>
    ''' This handler and the ones down to CheckBox9 each copy one checkbox into its matching roof or
    ''' wall wind flag, and only outside IniModus.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_vl = CheckBox1.Checked
        End If
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_vo = CheckBox2.Checked
        End If
    End Sub
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_vr = CheckBox3.Checked
        End If
    End Sub
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_vu = CheckBox4.Checked
        End If
    End Sub
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_SuperposSog = CheckBox5.Checked
        End If
    End Sub
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_SuperposSog10 = CheckBox10.Checked
        End If
    End Sub
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindDach_SuperposDruck = CheckBox6.Checked
        End If
    End Sub
    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindWand_lang = CheckBox7.Checked
        End If
    End Sub
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindWand_kurz = CheckBox8.Checked
        End If
    End Sub
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If Not IniModus Then
            LastGenDaten.DruckOptionen.WindWand_Superpos = CheckBox9.Checked
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for the button losing the check and the one gaining it. The
    ''' Checked test makes only the newly selected button write its divisor. This holds for all four
    ''' radio handlers.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If Not IniModus And RadioButton1.Checked Then
            LastGenDaten.DruckOptionen.GrafikDivisor = 1
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If Not IniModus And RadioButton2.Checked Then
            LastGenDaten.DruckOptionen.GrafikDivisor = 2
        End If
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If Not IniModus And RadioButton4.Checked Then
            LastGenDaten.DruckOptionen.GrafikDivisor = 4
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If Not IniModus And RadioButton3.Checked Then
            LastGenDaten.DruckOptionen.GrafikDivisor = 3
        End If
    End Sub
    ''' <summary>
    ''' The event is ignored while IniModus is set. Otherwise the validated value becomes
    ''' Drucken.Startseite, and EingabebereichIni reloads every control, starting with MIB_Seite
    ''' itself.
    ''' </summary>
    Private Sub MIB_Seite_AfterKontrolle(ByVal Sender As System.Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MIB_Seite.AfterKontrolle
        If IniModus Then
        Else
            Drucken.Startseite = CInt(MIB_Seite.Wert)
            EingabebereichIni()
        End If
    End Sub
End Class
