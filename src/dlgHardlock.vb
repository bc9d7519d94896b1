Option Strict Off
Option Explicit On

''' <summary>
''' Admin dialog that checks a key medium and its companion LastGen lock file, shows the user and
''' unlock data stored on them, and writes edits back to both files.
''' </summary>
Public Class dlgHardlock
    ''' <summary>
    ''' Pfad1 is the configured hardlock file and Pfad2 is derived from it in HardlockKontrolle;
    ''' Button2_Click saves to both, so a check must run before any save.
    ''' </summary>
    Private Pfad1 As String
    Private Pfad2 As String
    ''' <summary>
    ''' Set once the stored expected serial equals a fixed special value; nothing in this class
    ''' resets it, so every later check re-enables the edit controls.
    ''' </summary>
    Private MasterWelmera As Boolean = False

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Loads the unlock descriptions, locks the edit controls, then runs the check, which fills the
    ''' fields.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        If UserInfo.Administrator = False Then Me.Close()
        LastGenFreischaltungenInfo()
        SteuerelementeSetzen(False)
        HardlockKontrolle()
    End Sub

    ''' <summary>
    ''' Reads the main file in mode 1; only on status 2 or 99 does it read the LastGen lock in mode
    ''' 2. CurrHardlockOK ends True only when the main status is 2 or 99 and the lock status is 99.
    ''' </summary>
    Private Sub HardlockKontrolle()
        Dim HLStatus, HLStatus2 As Integer
        Dim i As Integer
        ' Controls disabled:
        CurrHardlockOK = False
        lblIstSN.Visible = False
        Button3.Visible = False
        ' unterscheidung, ob hardlcok in einem verzeichnis oder direkt am Hauptlaufwerk steckt:
        Pfad1 = LastGenEinstellungsDatei.HardlockPfad
        ' Scans backwards for the last backslash. For "E:\Lock\key.dat" the loop stops at i = 8,
        ' giving Pfad2 = "E:\Lock\LastGenLock.dat". With no backslash the loop ends at i = 0, Left
        ' returns "", and Pfad2 is just "LastGenLock.dat".
        For i = Len(Pfad1) To 1 Step -1
            If Mid(Pfad1, i, 1) = "\" Then
                Exit For
            End If
        Next
        ' i enthält Pos von letztem "\" im Pfad1
        ' neuen Pfad für LastgenLock:
        Pfad2 = Microsoft.VisualBasic.Left(Pfad1, i) & "LastGenLock.dat"
        ' Hardlock nach SN durchsuchen:
        HLStatus = HardlockStatus(Pfad1, 1)
        ' Status codes as handled here: 0 means no serial match, 1 means unreadable, 2 means found
        ' with a differing serial, and 99 means OK. Any other value leaves the label untouched.
        Select Case HLStatus
            Case 0  ' kein SN-Treffer:
                ' The Ini routines run because nothing valid was read, so WerteSetzen later shows
                ' what they set.
                UserInfoIni()
                LastGenFreischaltungenIni()
                LblStatus.Text = "Es wurde kein Hardlock gefunden!"
                LblStatus.BackColor = Color.Red
                lblIstSN.Visible = True
                Button3.Visible = True
            Case 1  ' kein Zugriff, oder unlesbar:
                UserInfoIni()
                LastGenFreischaltungenIni()
                LblStatus.Text = "Vom USB-Stick konnte nicht gelesen werden!"
                LblStatus.BackColor = Color.Red
                lblIstSN.Visible = True
                Button3.Visible = True
            Case 2, 99  ' sollte 99 sein
                ' in special cases like "MasterWelmera": System.sollSN is set
                ' to "-1140267501":
                If UserInfo.SollSerienNummer = "-1140267501" Then
                    MasterWelmera = True
                End If
                ' OK am Hauptlaufwerk, aber Seriennummer überprüfen:
                If HLStatus = 2 Then
                    LblStatus.Text = "Hardlock Seriennummer fehlerhaft!"
                    LblStatus.BackColor = Color.Red
                    lblIstSN.Visible = True
                    Button3.Visible = True
                Else
                    LblStatus.Text = "Hardlock-Status: o.k."
                    LblStatus.BackColor = Color.Green
                End If
                ' Weitere Überprüfung: LastGen-Lock durchsuchen:
                HLStatus2 = HardlockStatus(Pfad2, 2)
                ' Failures append to the existing text and turn the label red, even if the main
                ' status had just set it green.
                Select Case HLStatus2
                    Case 0  ' kein SN-Treffer:       Laden der Seriennummer von PC und Hardlock nur bei LastGen-Freischaltung
                        LastGenFreischaltungenIni()
                        LblStatus.Text += " / 'LastGenLock' wurde nicht gefunden!"
                        LblStatus.BackColor = Color.Red
                        lblIstSN.Visible = True
                        Button3.Visible = True
                    Case 1  ' kein Zugriff, oder unlesbar:    Laden der Seriennummer von PC und Hardlock nur bei LastGen-Freischaltung
                        LastGenFreischaltungenIni()
                        LblStatus.Text += " / 'LastGenLock' nicht lesbar!"
                        LblStatus.BackColor = Color.Red
                        lblIstSN.Visible = True
                        Button3.Visible = True
                    Case 2  ' Hardlock gefunden, aber abweichende SN:     Laden der Seriennummer von PC und Hardlock nur bei LastGen-Freischaltung
                        LastGenFreischaltungenIni()
                        LblStatus.Text += " / 'LastGenLock' hat von 'UsrInfo' abweichende Seriennummer!"
                        LblStatus.BackColor = Color.Red
                        lblIstSN.Visible = True
                        Button3.Visible = True
                    Case 99 ' alles OK, gefunden, SN OK:
                        CurrHardlockOK = True
                End Select
            Case Else ' alles andere
        End Select
        ' If filling the fields throws, both data sets are reinitialized and the serial label and
        ' pairing button are shown.
        Try
            WerteSetzen()
        Catch ex As Exception
            UserInfoIni()
            LastGenFreischaltungenIni()
            lblIstSN.Visible = True
            Button3.Visible = True
        End Try

        ' Set unconditionally, so after any check both are visible whatever the status branches
        ' did.
        lblIstSN.Visible = True
        Button3.Visible = True
        ' Only unlocks the controls; this method never locks them again.
        If MasterWelmera Then
            SteuerelementeSetzen(MasterWelmera)
        End If
    End Sub

    ''' <summary>
    ''' Only switches 98 and 99 get controls. CurrHardlockSN is captured here as the reference that
    ''' Button2_Click compares against before saving.
    ''' </summary>
    Private Sub WerteSetzen()
        txtSollSN.Text = UserInfo.SollSerienNummer
        txtDatum.Text = UserInfo.ErstellungsDatum.ToString
        txtKdNr.Text = UserInfo.KdNr
        txtHLNr.Text = UserInfo.HardlockNr.ToString
        txtBenutzer.Text = UserInfo.BenutzerName
        CheckBoxAdmin.Checked = UserInfo.Administrator
        TxtSollSN2.Text = LastGenFreischaltungen.SollSerienNummer
        Check99.Text = LastGenSchalterInfo(99).ToString
        Check99.Checked = LastGenFreischaltungen.Schalter(99)
        Check98.Text = LastGenSchalterInfo(98).ToString
        Check98.Checked = LastGenFreischaltungen.Schalter(98)
        lblPfad.Text = LastGenEinstellungsDatei.HardlockPfad
        CurrHardlockSN = HardlockSN(LastGenEinstellungsDatei.HardlockPfad)
        lblIstSN.Text = "Hardlock-SN: <" & CurrHardlockSN & ">"
        txtID.Text = CurrHardlockSN
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim res As Integer
        Try
            ' Wrapped in Try because an unusable configured path must not block choosing a new
            ' file.
            OpenFileDialog1.InitialDirectory = LastGenEinstellungsDatei.HardlockPfad
        Catch ex As Exception
        End Try

        res = Me.OpenFileDialog1.ShowDialog
        ' Cancel keeps the old path and skips the re-check.
        If res = DialogResult.Cancel Then Exit Sub
        LastGenEinstellungsDatei.HardlockPfad = OpenFileDialog1.FileName
        HardlockKontrolle()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Kontrolle, ob Hardlock noch steckt:
        Dim HlId As String
        ' Saves only if the medium read now has the same serial as the one recorded in
        ' WerteSetzen, so data is not written to a swapped medium.
        HlId = HardlockSN(LastGenEinstellungsDatei.HardlockPfad)
        If HlId = CurrHardlockSN Then
            UserInfo.ErstellungsDatum = Now
            UserInfo.SollSerienNummer = txtSollSN.Text
            UserInfo.KdNr = txtKdNr.Text
            ' Throws on non-numeric text; nothing here catches it.
            UserInfo.HardlockNr = System.Convert.ToInt32(txtHLNr.Text)
            UserInfo.BenutzerName = txtBenutzer.Text
            UserInfo.Administrator = CheckBoxAdmin.Checked
            LastGenFreischaltungen.SollSerienNummer = TxtSollSN2.Text
            ' Switches 1 to 97 have no control in this dialog and are always saved as False.
            For i As Integer = 1 To 97
                LastGenFreischaltungen.Schalter(i) = False
            Next
            LastGenFreischaltungen.Schalter(98) = Check98.Checked
            LastGenFreischaltungen.Schalter(99) = Check99.Checked

            ' Mode 1 writes the main file and mode 2 the lock file, matching the modes
            ' HardlockStatus reads them with.
            UserInfoSpeichern(Pfad1, 1)
            UserInfoSpeichern(Pfad2, 2)
            txtDatum.Text = UserInfo.ErstellungsDatum.ToString
        Else
            ' Hardlochk nicht mehr vorhanden ...........
        End If
    End Sub

    ''' <summary>
    ''' Pairs the stored data with the inserted medium by copying its read ID into both
    ''' expected-serial fields, saving, and re-checking.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txtSollSN.Text = txtID.Text
        TxtSollSN2.Text = txtID.Text
        Button2_Click(sender, e)
        HardlockKontrolle()
    End Sub

    Private Sub SteuerelementeSetzen(ByVal AdminModus As Boolean)
        ' Steuerelemente sperren, check box setzen:
        CheckBoxAdmin.Enabled = AdminModus
        ' Button2 is always hidden; saving happens through the LostFocus, Click and CheckedChanged
        ' handlers, which call Button2_Click.
        Button2.Visible = False
        Button3.Enabled = AdminModus
        txtBenutzer.Enabled = AdminModus
        txtKdNr.Enabled = AdminModus
        txtHLNr.Enabled = AdminModus
        Check99.Enabled = AdminModus
        Check98.Enabled = AdminModus
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim Dialog As dlgDrucken

        ' The job name is put into the shared Drucken state before the print dialog opens.
        Drucken.Druckauftrag = "Hardlockinformation"
        Dialog = New dlgDrucken
        Dialog.ShowDialog(Me)
        Dialog.Dispose()
    End Sub


    ''' <summary>
    ''' Leaving the field saves at once, subject to the serial comparison in Button2_Click.
    ''' </summary>
    Private Sub txtBenutzer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBenutzer.LostFocus
        Button2_Click(sender, e)
    End Sub

    Private Sub txtKdNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKdNr.LostFocus
        Button2_Click(sender, e)
    End Sub

    Private Sub txtHLNr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHLNr.LostFocus
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Click fires after the box has already toggled. A wrong answer forces it unchecked; a right
    ''' answer saves whatever state the box now has, checked or not.
    ''' </summary>
    Private Sub CheckBoxAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAdmin.Click
        ' Admin-Rechte kann nur erteilt werden, wenn Passwort eingegeben wird (oder Hardlock)...

        Dim Antwort As String
        Antwort = InputBox("P A S S W O R T   E R F O R D E R L I C H !")

        If Antwort <> "<ADMIN_PASSWORD>" Then
            CheckBoxAdmin.Checked = False
        Else
            Button2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when WerteSetzen assigns Checked, so filling the fields can itself
    ''' trigger a save.
    ''' </summary>
    Private Sub Check99_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check99.CheckedChanged, Check98.CheckedChanged
        Button2_Click(sender, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtSollSN.Text = txtID.Text
        TxtSollSN2.Text = txtID.Text
        Button2_Click(sender, e)
        HardlockKontrolle()
    End Sub
End Class
