''' <summary>
''' Lets the user choose how the program runs (demo, online license key or repeated search) and
''' hands the choice to the caller through dlgDemo_Wahl when the form closes. On activation, a key
''' saved in the settings after a "KEY" prefix is put back into the text box, which selects the key
''' option. Selecting it reads this machine's install code and the online license list and disables
''' the OK button. Each text change checks the key against that list. A match fills the shared
''' Hardlock license and user data, saves the key in the settings and re-enables OK, which the
''' activation handler then uses to close the dialog at once.
''' </summary>
Public Class dlgDemo
    ''' <summary>
    ''' Reset to 0 on every activation, so a dialog closed another way reports demo unless a stored
    ''' key was accepted first.
    ''' </summary>
    Public dlgDemo_Wahl As Integer = 0    ' (0=Demo, 1=Key erkannt, 2=Suche wiederholt)
    ''' <summary>
    ''' Counts text changes that matched no license.
    ''' </summary>
    Private CounterKey As Integer = 0

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioDemo.Checked = True Then dlgDemo_Wahl = 0
        If RadioKey.Checked = True Then
            dlgDemo_Wahl = 1
            ' The accepted key was already written to HardlockPfad in txtKey_TextChanged, so
            ' saving here keeps it for the next start.
            LastGenEinstellungsDateiSpeichern()
        End If
        If RadioSuchen.Checked = True Then dlgDemo_Wahl = 2
        Close()
    End Sub

    Private Sub dlgDemo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        CounterKey = 0
        dlgDemo_Wahl = 0
        If Strings.Left(LastGenEinstellungsDatei.HardlockPfad, 3) = "KEY" Then   ' (Die Endung enthaelt den Key )
            RadioKey.Checked = True
            ' The settings hold "KEY " plus the key, so taking the last seven characters of "KEY
            ' ABC1234" gives "ABC1234".
            txtKey.Text = Microsoft.VisualBasic.Right(LastGenEinstellungsDatei.HardlockPfad, 7)
            ' Setting the radio button and the text above has already run their change handlers. A
            ' matching key leaves Button1 enabled, so the dialog closes at once and reports key
            ' mode.
            If Button1.Enabled = True Then
                dlgDemo_Wahl = 1
                Me.Close()
            End If
        End If
    End Sub


    Private Sub RadioKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioKey.CheckedChanged
        Dim sInstallCode As String
        If RadioKey.Checked = True Then
            sInstallCode = Hardlock.GetHDSN
            ' Licenses are later compared against entry 0 of the file list, so an empty serial
            ' leaves the old value in place.
            If sInstallCode <> "" Then LastGenEinstellungsDatei.DateiListe(0) = sInstallCode
            If Hardlock.OnlineLizenzenEinlesen = True Then     ' => alle Lizenzen sind eingelesen
                Button1.Enabled = False
                txtKey.Enabled = True
            Else
                MsgBox("Kein Zugriff auf den Server - Bitte prüfen Sie Ihre Internetverbindung!", MsgBoxStyle.Exclamation, "Verbindungsfehler")
                ' Unchecking the key option runs this handler again through the Else branch, which
                ' re-enables OK and disables the text box.
                RadioDemo.Checked = True
            End If
        Else
            Button1.Enabled = True
            txtKey.Enabled = False
        End If
    End Sub

    Private Sub txtKey_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey.DoubleClick
        LinkLabelKey.Visible = True
    End Sub

    Private Sub txtKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKey.TextChanged
        Dim lic As Integer = 0
        ' A license counts when its key equals the text, its install code is this machine's or
        ' "alle!", and a colon appears at any of positions 96–100 of its unlock string (Mid is
        ' 1-based, so j = 95 reads position 96). The first such license wins.
        For i = 1 To Hardlock.Onlinelizenzen.nLizenzen
            If txtKey.Text = Hardlock.Onlinelizenzen.Schluessel(i) Then         ' Schlüssel gefunden
                If Hardlock.Onlinelizenzen.Installcode(i) = LastGenEinstellungsDatei.DateiListe(0) Or Hardlock.Onlinelizenzen.Installcode(i) = "alle!" Then        ' Installcode passt
                    Dim found As Boolean = False
                    For j = 95 To 99
                        Dim jet_ch As String = Mid(Hardlock.Onlinelizenzen.Freischaltungen(i), j + 1, 1)
                        If jet_ch = ":" Then found = True
                    Next
                    If found = True Then lic = i : Exit For
                End If
            End If
        Next
        If lic > 0 Then                          ' Lizenz in Ordnung
            LinkLabelKey.Visible = False
            PicKey.Visible = False
            LblKd.Visible = True
            LblKd.Text = " -> " & Hardlock.Onlinelizenzen.Kunde(lic)
            txtKey.Enabled = False
            Button1.Enabled = True
            RadioSuchen.Enabled = False
            RadioDemo.Enabled = False
            Hardlock.LastGenFreischaltungen.SollSerienNummer = "ONLINE"
            ' Indices 0–94 are cleared and 95–99 mirror the colons, so a colon at position 100
            ' sets Schalter(99).
            ReDim Hardlock.LastGenFreischaltungen.Schalter(99)
            For i = 0 To 94
                Hardlock.LastGenFreischaltungen.Schalter(i) = False
            Next
            For j = 95 To 99
                Dim jet_char As String = Mid(Hardlock.Onlinelizenzen.Freischaltungen(lic), j + 1, 1)
                If jet_char = ":" Then
                    Hardlock.LastGenFreischaltungen.Schalter(j) = True
                Else
                    Hardlock.LastGenFreischaltungen.Schalter(j) = False
                End If
            Next
            ' Builds a date as day.month.20yy, for example 5, 3 and 24 give "5.3.2024", and CDate
            ' parses it with the current culture.
            Hardlock.UserInfo.ErstellungsDatum = CDate(Hardlock.Onlinelizenzen.Tag(lic) & "." & Hardlock.Onlinelizenzen.Monat(lic) & ".20" & Hardlock.Onlinelizenzen.Jahr(lic))
            Hardlock.UserInfo.SollSerienNummer = "ONLINE"
            Hardlock.UserInfo.KdNr = Hardlock.Onlinelizenzen.KundenNr(lic).ToString
            Hardlock.UserInfo.HardlockNr = Hardlock.Onlinelizenzen.SubLizenznr(lic)
            Hardlock.UserInfo.BenutzerName = Hardlock.Onlinelizenzen.Kunde(lic)
            Hardlock.UserInfo.Administrator = False
            ' Uses the same prefix that the activation handler checks for.
            LastGenEinstellungsDatei.HardlockPfad = "KEY" & " " & txtKey.Text
        Else
            ' Every keystroke of a partly typed key counts. At 100 the key option is locked and
            ' demo is forced.
            CounterKey += 1
            If CounterKey = 100 Then
                txtKey.Text = "Falscheingabe!"
                RadioKey.Enabled = False
                RadioDemo.Checked = True
            End If
        End If
    End Sub

    Private Sub LblKd_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblKd.DoubleClick
        Dim Antwort As String = ""
        ' Lists the names of modules 98 and 99 if the accepted license switched them on.
        For i = 98 To 99
            If Hardlock.LastGenFreischaltungen.Schalter(i) = True Then Antwort += Hardlock.LastGenSchalterInfo(i) & vbCrLf
        Next
        MsgBox(Antwort, MsgBoxStyle.Information, "Freigeschaltete Module:")
    End Sub

    Private Sub LinkLabelKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelKey.LinkClicked
        ' A time-based code is built only when entry 0 is empty or holds a Boolean string. Each
        ' char_aus_int result is put in front of the previous ones. For March 2025 the year-month
        ' value is 3·12+3 = 39. A non-empty disk serial still replaces the result.
        If LastGenEinstellungsDatei.DateiListe(0) = Nothing Or LastGenEinstellungsDatei.DateiListe(0) = "" Or LastGenEinstellungsDatei.DateiListe(0) = "True" Or LastGenEinstellungsDatei.DateiListe(0) = "False" Then
            Dim jetzt = Now
            Dim modulo As Integer = jetzt.Year - 2022
            For i = 1 To 20
                If modulo > 4 Then
                    modulo -= 5
                End If
            Next
            modulo = modulo * 12 + jetzt.Month
            LastGenEinstellungsDatei.DateiListe(0) = Hardlock.char_aus_int(modulo)
            LastGenEinstellungsDatei.DateiListe(0) = Hardlock.char_aus_int(jetzt.Day + 20) & LastGenEinstellungsDatei.DateiListe(0)
            LastGenEinstellungsDatei.DateiListe(0) = Hardlock.char_aus_int(1 + jetzt.Hour * 2) & LastGenEinstellungsDatei.DateiListe(0)
            LastGenEinstellungsDatei.DateiListe(0) = Hardlock.char_aus_int(1 + jetzt.Minute) & LastGenEinstellungsDatei.DateiListe(0)
            LastGenEinstellungsDatei.DateiListe(0) = Hardlock.char_aus_int(1 + jetzt.Second) & LastGenEinstellungsDatei.DateiListe(0)
            Dim sInstallCode As String = Hardlock.GetHDSN
            If sInstallCode <> "" Then LastGenEinstellungsDatei.DateiListe(0) = sInstallCode
            LastGenEinstellungsDateiSpeichern()
        End If

        ' Opens the default mail client with a prefilled request that contains the install code.
        ' %0D%0A encodes line breaks in the body.
        Dim sMail = "mailto:schluesselanfrage@briralor.example?subject="
        sMail += "Schlüsselanfrage"
        sMail += "&body="
        sMail += "INSTALLATIONSCODE:  <" & LastGenEinstellungsDatei.DateiListe(0) & ">  (automatisch generiert, nicht verändern!)%0D%0A%0D%0A"
        sMail += "MEINE DATEN: (Bitte vervollständigen!)%0D%0A"
        sMail += " :: Briralor-Kundennummer: ... (3-stellig)%0D%0A"
        sMail += " :: Firma: ...%0D%0A"
        sMail += " :: Ansprechpartner: ...%0D%0A%0D%0A"
        sMail += "Die Anfrage wird schnellstmöglich geprüft und bearbeitet."
        System.Diagnostics.Process.Start(sMail)
        LinkLabelKey.LinkVisited = True
    End Sub
End Class
