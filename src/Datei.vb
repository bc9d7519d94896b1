''' <summary>
''' Loads, saves and resets a project's load data, kept in module-level structures, through one
''' binary file with fixed byte positions. The main record sits at position 1, wind data at 10000,
''' snow data at 20000, and three extra blocks at 30000, 40000 and 50000. Opening tries the current
''' record and snow layouts first and falls back to older layouts, converting them into the current
''' structures. Saving first recomputes the derived wind and snow values, then writes every block,
''' and for one KdNr value also writes a semicolon-separated CSV beside the file. The path in c and
''' the flag DateiGeaendert are shared by every open, save, reset and save-prompt routine here.
''' </summary>
Module Datei
    ''' <summary>
    ''' Table loaded whole from a binary file; each row of Inhalt(row, column) has a matching
    ''' BlockID entry, which GetGeoDatAT uses to find the row.
    ''' </summary>
    Public Structure TypTabDat
        Dim AnzSpalten As Integer
        Dim AnzBloecke As Integer
        Dim LetzteBlockID As Integer
        Dim Inhalt(,) As String
        Dim BlockID() As Integer
        Dim Ueberschrift() As String
        Dim SpaltenBreite() As Integer
    End Structure

    ''' <summary>
    ''' Older layout of the main record, read only as a fallback at position 1 when the current
    ''' layout fails to read; unlike the current layout it begins with Dateikennung and stores
    ''' LastDach_Schneeanh as a Boolean.
    ''' </summary>
    Public Structure TypLastGenDatenALT
        Dim Dateikennung As String
        Dim Projekt As String
        Dim LastDach_EG As Boolean
        Dim LastDach_Regelschnee As Boolean
        Dim LastDach_Schneeanh As Boolean
        Dim LastDach_Winddruck As Boolean
        Dim LastDach_Windsog As Boolean
        Dim LastWand_Winddruck As Boolean
        Dim LastWand_Windsog As Boolean
        Dim OrtIndex As Integer
        Dim HuNN As Integer
        Dim DruckOptionen As TypDruckOptionen
    End Structure
    ''' <summary>
    ''' Print settings nested in both the old and the current main record, so any change to its
    ''' fields shifts the on-disk layout of both.
    ''' </summary>
    Public Structure TypDruckOptionen
        Dim Ueberschrift As String
        Dim DruckFarbig As Boolean
        Dim KommentAnfang() As String
        Dim KommentAnfangNZeilen As Integer
        Dim KommentAnfangDrucken As Boolean

        Dim WindDach_vl As Boolean
        Dim WindDach_vo As Boolean
        Dim WindDach_vr As Boolean
        Dim WindDach_vu As Boolean
        Dim WindDach_SuperposSog As Boolean
        Dim WindDach_SuperposDruck As Boolean
        Dim WindWand_lang As Boolean
        Dim WindWand_kurz As Boolean
        Dim WindWand_Superpos As Boolean

        Dim GrafikDivisor As Short
        Dim WindMaszDetails As Boolean
        Dim WindDach_SuperposSog10 As Boolean
    End Structure

    ''' <summary>
    ''' Current main record, written at byte position 1; its field order and types define the file
    ''' layout. HuNN is stored negated when AlpineRegionAbgewaehlt is set, so the sign carries that
    ''' flag in the file.
    ''' </summary>
    Public Structure TypLastGenDaten
        Dim Zusatzoptionen As String
        Dim Projekt As String
        Dim LastDach_EG As Boolean
        Dim LastDach_Regelschnee As Boolean
        Dim LastDach_Schneeanh As Integer
        Dim LastDach_Winddruck As Boolean
        Dim LastDach_Windsog As Boolean
        Dim LastWand_Winddruck As Boolean
        Dim LastWand_Windsog As Boolean
        Dim OrtIndex As Integer
        Dim HuNN As Integer
        Dim DruckOptionen As TypDruckOptionen
    End Structure
    ''' <summary>
    ''' Extra block written at position 40000; files without it still open, and DatenReset replaces
    ''' it with an all-default instance.
    ''' </summary>
    Public Structure TypLastGen_Zusatzwerte_DaWa
        Dim Standort_InfoString As String
        Dim Standort_Land As String
        Dim Standort_Ort As String
        Dim Standort_Ortsteil As String
        Dim Standort_Hohe As Integer
        Dim FreiS1 As String
        Dim FreiS2 As String
        Dim FreiS3 As String
        Dim FreiS4 As String
        Dim FreiS5 As String
        Dim FreiS6 As String
        Dim FreiS7 As String
        Dim FreiS8 As String
        Dim FreiS9 As String
        Dim FreiV1 As Single
        Dim FreiV2 As Single
        Dim FreiV3 As Single
        Dim FreiV4 As Single
        Dim FreiV5 As Single
        Dim FreiV6 As Single
        Dim FreiV7 As Single
        Dim FreiV8 As Single
        Dim FreiV9 As Single
        Dim FreiB1 As Boolean
        Dim FreiB2 As Boolean
        Dim FreiB3 As Boolean
        Dim FreiB4 As Boolean
        Dim FreiB5 As Boolean
        Dim FreiB6 As Boolean
        Dim FreiB7 As Boolean
        Dim FreiB8 As Boolean
        Dim FreiB9 As Boolean
    End Structure

    Public GeoDatAT As TypTabDat
    Public LastGenDaten As TypLastGenDaten
    ''' <summary>
    ''' Buffer used only while reading an old-layout file, before LastGenDatenVersionUeberfuehren08
    ''' copies it into LastGenDaten.
    ''' </summary>
    Private LastGenDatenALT As TypLastGenDatenALT
    Public LastGenDaten_Zusatzwerte_DaWa As TypLastGen_Zusatzwerte_DaWa
    ''' <summary>
    ''' Path of the current project file; an empty value makes DateiSpeichern go to the save dialog
    ''' instead of writing.
    ''' </summary>
    Public c As String
    ''' <summary>
    ''' Set elsewhere on edits; cleared after a successful open, save or reset, and read by
    ''' DatenSichernAbfrage to decide whether to ask at all.
    ''' </summary>
    Public DateiGeaendert As Boolean
    Public obererSeitenrand, untererSeitenrand, linkerSeitenrand, rechterSeitenrand As Single
    Public Arg_Datei As String
    ''' <summary>
    ''' Stays True until the first failed open in DateiListeOeffnen or the end of the start-up open.
    ''' </summary>
    Public Dateilesen_nach_NeuStart As Boolean = True
    ''' <summary>
    ''' Returns True when the caller may go on (nothing changed, the user chose No, or Yes after
    ''' saving) and False when the user chose Cancel or the save did not happen.
    ''' </summary>
    Public Function DatenSichernAbfrage() As Boolean
        ' With nothing changed there is no prompt and the caller may go on at once.
        If DateiGeaendert = False Then
            DatenSichernAbfrage = True
            Exit Function
        End If
        Select Case MessageBox.Show("Wollen Sie die aktuellen Daten speichern?", "Daten sichern", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Case DialogResult.Cancel
                Return False
            Case DialogResult.No
                Return True
            Case DialogResult.Yes
                ' DateiSpeichern may end in the save dialog; if the user cancels it or writing
                ' fails, DateiGeaendert stays True and this returns False, just like Cancel.
                Call DateiSpeichern()
                Return Not DateiGeaendert
        End Select
    End Function

    ''' <summary>
    ''' Opens the file at position Index of the recent-file list; apart from where the path comes
    ''' from and how failures are reported, it follows the same read sequence as DateiOeffnen.
    ''' </summary>
    Public Sub DateiListeOeffnen(ByVal Index As Integer)
        ' The path is stored in c before the read, so later saves write back to this file.
        c = LastGenEinstellungsDatei.DateiListe(Index)  '***** Dateiname in COMMON speichern
        Dim DateiNr As Integer
        Dim GeleseneDateiEnthaeltSchneedaten As Boolean
        Try
            ' FreeFile gives an unused file number, so this handle does not clash with others that
            ' are open.
            DateiNr = FreeFile()  'nächste freie Dateinummer ermitteln

            'Datei öffnen
            FileOpen(DateiNr, c, OpenMode.Binary)

            'Projektdaten lesen
            Try
                ' Without a position, FileGet reads from the current position, which is 1 just
                ' after opening; a failure here means the record does not match the current
                ' layout.
                FileGet(DateiNr, LastGenDaten)
            Catch ex As Exception 'anderes Datenformat (alt) lesen und bei 08 Format überführen
                ' Re-reads from position 1 with the old layout, then maps it into LastGenDaten.
                FileGet(DateiNr, LastGenDatenALT, 1)
                Call LastGenDatenVersionUeberfuehren08()
            End Try

            ' A negative stored height carries the flag; for example, a stored -350 sets
            ' AlpineRegionAbgewaehlt and leaves HuNN at 350 for the rest of the program.
            AlpineRegionAbgewaehlt = LastGenDaten.HuNN < 0
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1

            ' Windwerte lesen
            FileGet(DateiNr, LastGenWindDaten, 10000)

            ' The three snow attempts below go from the newest layout to the oldest; the first
            ' that reads without an exception wins and the later ones are skipped.
            GeleseneDateiEnthaeltSchneedaten = False
            ' Schneewerte lesen
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    ' In Binary mode the position is a 1-based byte offset, so the snow block must
                    ' start exactly at 20000 as DateiSpeichern wrote it.
                    FileGet(DateiNr, LastGenSchneeDaten, 20000)
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            ' Schneewerte lesen 0.8
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    ' Layout 0.8 is read into its own buffer and copied into element 0 of
                    ' LastGenSchneeDaten by the converter.
                    FileGet(DateiNr, Lastgenschneedaten08, 20000)
                    Call SchneeVersionUeberfuehren08()
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            ' Schneewerte lesen 0.7
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    ' Oldest snow layout; its converter fills the fields that layout lacks with
                    ' fixed values.
                    FileGet(DateiNr, LastGenSchneedaten07, 20000)
                    Call SchneeVersionUeberfuehren07()
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            ' Missing snow data is reported but does not abort the open; the rest of the file is
            ' still read.
            If GeleseneDateiEnthaeltSchneedaten = False Then
                MsgBox("SchneeDaten - FEHLER")
            End If

            Try
                ' The three extra blocks are optional: a read error for any of them is swallowed,
                ' so older files without them still open.
                FileGet(DateiNr, LastGenWindDaten_Zusatzwerte_DaWa, 30000)
            Catch ex As Exception
            End Try

            Try
                FileGet(DateiNr, LastGenDaten_Zusatzwerte_DaWa, 40000)
            Catch ex As Exception
            End Try

            Try
                FileGet(DateiNr, LastGenSchneeDaten_Zusatzwerte_DaWa, 50000)
            Catch ex As Exception
            End Try

            'Datei schließen
            FileClose(DateiNr)

            ' A freshly loaded file counts as unchanged, so closing right away does not prompt to
            ' save.
            DateiGeaendert = False

            'Navigator initialisieren
            musrNavigation.markiert = 1

            '----------------------------------------------------------------
            ' verwendeten Dateinamen in MDIMain.ComboBox1 anzeigen (neueste oben)

            MDIMain.DefInstance.DateiListeAdd(c)

            '----------------------------------------------------------------
            Dim Prüffähig_Zeile As String = IIf(LastGenFreischaltungen.Schalter(eFreischaltung.SoftwarePrüffähig), " (PRÜFFÄHIG)", "")
            ' The window title shows the program label, a marker when the checkable-software
            ' switch is on, and the shortened path of the loaded file.
            MDIMain.DefInstance.Text = "LastGen V.3.9.0 (04/2024)" & Prüffähig_Zeile & " [" & MDIMain.DefInstance.DateiKurzpfad(c) & "]"
        Catch ex As Exception
            ' On any failure the handle is closed and all data is reset to defaults, so no
            ' half-loaded project remains.
            FileClose(DateiNr)
            Call DatenReset()
            ' While Dateilesen_nach_NeuStart is still True (the open at start), the error message
            ' is suppressed; every later failure is reported.
            If Dateilesen_nach_NeuStart = False Then
                MsgBox("Fehler beim Öffnen der Datei!", MsgBoxStyle.Critical, "Datei Öffnen")
            End If
            ' After the first failure the start-up phase is over, so every later failed list open
            ' shows the error box.
            Dateilesen_nach_NeuStart = False
        End Try

    End Sub

    ''' <summary>
    ''' Opens a project from Pfad, or from a file chosen in the open dialog when Pfad is empty; the
    ''' read sequence matches DateiListeOeffnen.
    ''' </summary>
    Public Sub DateiOeffnen(Optional ByVal Pfad As String = "")
        Dim DateiNr As Integer
        Dim GeleseneDateiEnthaeltSchneedaten As Boolean
        Try
            If Pfad <> "" Then
                c = Pfad
            Else
                ' Cancelling the dialog leaves before any data or c is touched.
                If MDIMain.DefInstance.OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
                c = MDIMain.DefInstance.OpenFileDialog1.FileName    '***** Dateiname in COMMON speichern
            End If
            DateiNr = FreeFile()  'nächste freie Dateinummer ermitteln

            'Datei öffnen
            FileOpen(DateiNr, c, OpenMode.Binary)

            'Projektdaten lesen
            Try
                ' Current layout is tried first at position 1; an exception leads to the
                ' old-layout read below.
                FileGet(DateiNr, LastGenDaten)
            Catch ex As Exception 'anderes Datenformat (alt) lesen und bei 08 Format überführen
                FileGet(DateiNr, LastGenDatenALT, 1)
                Call LastGenDatenVersionUeberfuehren08()
            End Try

            ' Same sign convention as in DateiListeOeffnen: a negative stored height sets
            ' AlpineRegionAbgewaehlt and is turned positive.
            AlpineRegionAbgewaehlt = LastGenDaten.HuNN < 0
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1

            ' Windwerte lesen
            FileGet(DateiNr, LastGenWindDaten, 10000)

            ' Snow data is tried newest layout first; each later attempt runs only while no
            ' earlier one has succeeded.
            GeleseneDateiEnthaeltSchneedaten = False
            ' Schneewerte lesen
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    FileGet(DateiNr, LastGenSchneeDaten, 20000)
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            ' Schneewerte lesen 0.8
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    FileGet(DateiNr, Lastgenschneedaten08, 20000)
                    Call SchneeVersionUeberfuehren08()
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            ' Schneewerte lesen 0.7
            If GeleseneDateiEnthaeltSchneedaten = False Then
                Try
                    FileGet(DateiNr, LastGenSchneedaten07, 20000)
                    Call SchneeVersionUeberfuehren07()
                    GeleseneDateiEnthaeltSchneedaten = True
                Catch ex As Exception
                End Try
            End If
            If GeleseneDateiEnthaeltSchneedaten = False Then
                MsgBox("SchneeDaten - FEHLER")
            End If

            ' Optional extra blocks; a file written before they existed still opens.
            Try
                FileGet(DateiNr, LastGenWindDaten_Zusatzwerte_DaWa, 30000)
            Catch ex As Exception
            End Try

            Try
                FileGet(DateiNr, LastGenDaten_Zusatzwerte_DaWa, 40000)
            Catch ex As Exception
            End Try

            Try
                FileGet(DateiNr, LastGenSchneeDaten_Zusatzwerte_DaWa, 50000)
            Catch ex As Exception
            End Try

            'Datei schließen
            FileClose(DateiNr)

            ' Loading clears the change flag so the save prompt stays quiet until the user edits
            ' something.
            DateiGeaendert = False

            'Navigator initialisieren
            musrNavigation.markiert = 1

            '----------------------------------------------------------------
            ' verwendeten Dateinamen in MDIMain.ComboBox1 anzeigen (neueste oben)

            MDIMain.DefInstance.DateiListeAdd(c)

            '----------------------------------------------------------------
            Dim Prüffähig_Zeile As String = IIf(LastGenFreischaltungen.Schalter(eFreischaltung.SoftwarePrüffähig), " (PRÜFFÄHIG)", "")
            MDIMain.DefInstance.Text = "LastGen V.3.9.0 (04/2024)" & Prüffähig_Zeile & " [" & MDIMain.DefInstance.DateiKurzpfad(c) & "]"
        Catch ex As Exception
            ' Unlike the list open, every failure here is reported, with the exception text
            ' appended, after the data has been reset.
            FileClose(DateiNr)
            Call DatenReset()
            MsgBox("Fehler beim Öffnen der Datei! " & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Datei Öffnen")
        End Try
    End Sub

    ''' <summary>
    ''' Saves to the path in c, or hands over to DateiSpeichernUnter when there is none; derived
    ''' values are recomputed first so the file holds results that match the inputs.
    ''' </summary>
    Public Sub DateiSpeichern()
        Dim DateiNr As Integer

        ' Neuberechnung der ungünstigsten Werte
        cpWerteErmitteln(True)
        ' cpWerteErmitteln is run once with True and once with False, then the snow wedge, before
        ' anything is written or the dialog is shown.
        cpWerteErmitteln(False)
        SchneekeilBerechnen_komplett()

        If c = "" Then
            Call DateiSpeichernUnter()
        Else
          Try
            DateiNr = FreeFile()  'nächste freie Dateinummer ermitteln
            FileOpen(DateiNr, c, OpenMode.Binary)

            ' HuNN is negated only for the write and flipped back right after, so in memory it
            ' stays positive while the file carries the flag in its sign.
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1
            FilePut(DateiNr, LastGenDaten, 1)
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1

            ' Each block goes to the same fixed byte position the open routines read from; a block
            ' must stay smaller than the gap to the next position, or it would overwrite the start
            ' of that block.
            FilePut(DateiNr, LastGenWindDaten, 10000)
            FilePut(DateiNr, LastGenSchneeDaten, 20000)

            FilePut(DateiNr, LastGenWindDaten_Zusatzwerte_DaWa, 30000)
            FilePut(DateiNr, LastGenDaten_Zusatzwerte_DaWa, 40000)
            FilePut(DateiNr, LastGenSchneeDaten_Zusatzwerte_DaWa, 50000)

            FileClose(DateiNr)

            ' The CSV file is written only when UserInfo.KdNr equals this exact string.
            If Hardlock.UserInfo.KdNr = "171" Then
                Call CSV_Export(c)
            End If

            ' Cleared only after every write has succeeded, so a failed save keeps the prompt in
            ' DatenSichernAbfrage active.
            DateiGeaendert = False
          Catch ex As Exception
            ' The file is closed and the height made positive again; DateiGeaendert stays set.
            FileClose(DateiNr)
            ' The check on HuNN < 0 restores the sign only if the failure came between the two
            ' negations.
            If AlpineRegionAbgewaehlt And LastGenDaten.HuNN < 0 Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1
            MsgBox("Fehler beim Speichern der Datei!", MsgBoxStyle.Critical, "Datei Speichern")
          End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks for a target path and writes the same block layout as DateiSpeichern, then shows the
    ''' new path in the window title.
    ''' </summary>
    Public Sub DateiSpeichernUnter()
        Dim DateiNr As Integer

        ' Neuberechnung der ungünstigsten Werte
        cpWerteErmitteln(True)
        cpWerteErmitteln(False)
        SchneekeilBerechnen_komplett()

        ' If the dialog is cancelled, c and DateiGeaendert stay as they were; DatenSichernAbfrage
        ' relies on this to return False.
        If MDIMain.DefInstance.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' c takes the new path before writing, so later plain saves go to this file.
            c = MDIMain.DefInstance.SaveFileDialog1.FileName '***** Dateiname in COMMON speichern

            DateiNr = FreeFile()  'nächste freie Dateinummer ermitteln
            FileOpen(DateiNr, c, OpenMode.Binary)

            ' Same temporary negation of HuNN as in DateiSpeichern, to store the flag in the sign.
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1
            FilePut(DateiNr, LastGenDaten, 1)
            If AlpineRegionAbgewaehlt Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1

            FilePut(DateiNr, LastGenWindDaten, 10000)
            FilePut(DateiNr, LastGenSchneeDaten, 20000)
            FilePut(DateiNr, LastGenWindDaten_Zusatzwerte_DaWa, 30000)
            FilePut(DateiNr, LastGenDaten_Zusatzwerte_DaWa, 40000)
            FilePut(DateiNr, LastGenSchneeDaten_Zusatzwerte_DaWa, 50000)

            FileClose(DateiNr)

            If Hardlock.UserInfo.KdNr = "171" Then
                Call CSV_Export(c)
            End If
            ' Only now, after all blocks and the optional CSV are written, is the project marked
            ' unchanged.
            DateiGeaendert = False

            '----------------------------------------------------------------

            Dim Prüffähig_Zeile As String = IIf(LastGenFreischaltungen.Schalter(eFreischaltung.SoftwarePrüffähig), " (PRÜFFÄHIG)", "")
            MDIMain.DefInstance.Text = "LastGen V.3.9.0 (04/2024)" & Prüffähig_Zeile & " [" & MDIMain.DefInstance.DateiKurzpfad(c) & "]"
        Catch ex As Exception
            FileClose(DateiNr)
            If AlpineRegionAbgewaehlt And LastGenDaten.HuNN < 0 Then LastGenDaten.HuNN = LastGenDaten.HuNN * -1
            ' Clearing c after a failed write makes the next plain save open the dialog again
            ' instead of targeting the failed path.
            c = ""
            MsgBox("Fehler beim Speichern der Datei!", MsgBoxStyle.Critical, "Datei Speichern")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the program into the new-project state: the wind, snow and snow-extra data are
    ''' reinitialised, then the main record gets its defaults, and only afterwards are navigation
    ''' and the main display refreshed, so they show the new values.
    ''' </summary>
    Public Sub DatenReset()

        'Initialiserung
        LastGenWindDachIni()
        LastGenSchneeIni()
        Call LastGenSchnee_ZusatzwerteDaWa_Ini()

        LastGenDaten.Zusatzoptionen = "DIN EN"
        LastGenDaten.Projekt = ""
        LastGenDaten.LastDach_EG = False
        LastGenDaten.LastDach_Regelschnee = False
        LastGenDaten.LastDach_Schneeanh = 0
        LastGenDaten.LastDach_Winddruck = False
        LastGenDaten.LastDach_Windsog = False
        LastGenDaten.LastWand_Winddruck = False
        LastGenDaten.LastWand_Windsog = False
        ' OrtIndex and HuNN start at these fixed values for each new project.
        LastGenDaten.OrtIndex = 56897
        LastGenDaten.HuNN = 0
        ' The extra block is replaced by a default instance, so all of its text fields become
        ' Nothing, its numbers 0 and its Booleans False.
        LastGenDaten_Zusatzwerte_DaWa = New TypLastGen_Zusatzwerte_DaWa
        LastGenDaten.DruckOptionen.Ueberschrift = "Lastzusammenstellung Pos. 1"
        LastGenDaten.DruckOptionen.KommentAnfangDrucken = False
        LastGenDaten.DruckOptionen.KommentAnfangNZeilen = 0
        ' ReDim with upper bound 1 makes two elements; only element 0 gets placeholder text, and
        ' KommentAnfangNZeilen stays 0.
        ReDim LastGenDaten.DruckOptionen.KommentAnfang(1)
        LastGenDaten.DruckOptionen.KommentAnfang(0) = "Hier Kommentar einfügen..."
        LastGenDaten.DruckOptionen.GrafikDivisor = 2

        ' An empty path means the next DateiSpeichern goes through the save dialog.
        c = ""
        DateiGeaendert = False

        'Navigator initialisieren
        musrNavigation.markiert = 1

        ' Runs after the data is reset so the navigator and the main window read the default
        ' values.
        NaviAktualisieren()
        NavigationIni(0)
        MDIMain.DefInstance.Anzeige()

    End Sub


    ''' <summary>
    ''' Copies the 0.7 snow layout into element 0 of LastGenSchneeDaten; that layout has no DNG1,
    ''' DNG2 or Kommentar, so they are set here.
    ''' </summary>
    Private Sub SchneeVersionUeberfuehren07()
        Dim Index As Integer = 0

        LastGenSchneeDaten(Index).Zone = LastGenSchneedaten07.Zone
        LastGenSchneeDaten(Index).sk = LastGenSchneedaten07.sk
        LastGenSchneeDaten(Index).Norddeutschland = LastGenSchneedaten07.Norddeutschland
        LastGenSchneeDaten(Index).DNG = LastGenSchneedaten07.DNG
        LastGenSchneeDaten(Index).Mue1 = LastGenSchneedaten07.Mue1

        LastGenSchneeDaten(Index).SA_Opt = LastGenSchneedaten07.SA_Opt
        LastGenSchneeDaten(Index).SA_B1 = LastGenSchneedaten07.SA_B1
        LastGenSchneeDaten(Index).SA_B2 = LastGenSchneedaten07.SA_B2
        LastGenSchneeDaten(Index).SA_B1Stern = LastGenSchneedaten07.SA_B1Stern
        LastGenSchneeDaten(Index).SA_deltaH = LastGenSchneedaten07.SA_deltaH
        LastGenSchneeDaten(Index).SA_MueS = LastGenSchneedaten07.SA_MueS
        LastGenSchneeDaten(Index).SA_MueW = LastGenSchneedaten07.SA_MueW
        LastGenSchneeDaten(Index).SA_Mue4 = LastGenSchneedaten07.SA_Mue4
        LastGenSchneeDaten(Index).SA_Mue2 = LastGenSchneedaten07.SA_Mue2
        LastGenSchneeDaten(Index).SA_LS = LastGenSchneedaten07.SA_LS

        ' These fixed values are set after the copies above, so the Mue1 copied from the old data
        ' is overwritten with 0.8.
        LastGenSchneeDaten(Index).DNG1 = 25
        LastGenSchneeDaten(Index).DNG2 = 40
        LastGenSchneeDaten(Index).Mue1 = 0.8F

        LastGenSchneeDaten(Index).Kommentar = ""


    End Sub

    ''' <summary>
    ''' Copies the 0.8 snow layout into element 0 of LastGenSchneeDaten; this layout already carries
    ''' DNG1, DNG2 and Mue1, and only Kommentar gets a default.
    ''' </summary>
    Private Sub SchneeVersionUeberfuehren08()
        Dim Index As Integer = 0

        LastGenSchneeDaten(Index).Zone = Lastgenschneedaten08.Zone
        LastGenSchneeDaten(Index).sk = Lastgenschneedaten08.sk
        LastGenSchneeDaten(Index).Norddeutschland = Lastgenschneedaten08.Norddeutschland
        LastGenSchneeDaten(Index).DNG = Lastgenschneedaten08.DNG
        LastGenSchneeDaten(Index).Mue1 = Lastgenschneedaten08.Mue1

        LastGenSchneeDaten(Index).SA_Opt = Lastgenschneedaten08.SA_Opt
        LastGenSchneeDaten(Index).SA_B1 = Lastgenschneedaten08.SA_B1
        LastGenSchneeDaten(Index).SA_B2 = Lastgenschneedaten08.SA_B2
        LastGenSchneeDaten(Index).SA_B1Stern = Lastgenschneedaten08.SA_B1Stern
        LastGenSchneeDaten(Index).SA_deltaH = Lastgenschneedaten08.SA_deltaH
        LastGenSchneeDaten(Index).SA_MueS = Lastgenschneedaten08.SA_MueS
        LastGenSchneeDaten(Index).SA_MueW = Lastgenschneedaten08.SA_MueW
        LastGenSchneeDaten(Index).SA_Mue4 = Lastgenschneedaten08.SA_Mue4
        LastGenSchneeDaten(Index).SA_Mue2 = Lastgenschneedaten08.SA_Mue2
        LastGenSchneeDaten(Index).SA_LS = Lastgenschneedaten08.SA_LS

        LastGenSchneeDaten(Index).DNG1 = Lastgenschneedaten08.DNG1
        LastGenSchneeDaten(Index).DNG2 = Lastgenschneedaten08.DNG2
        LastGenSchneeDaten(Index).Mue1 = Lastgenschneedaten08.Mue1

        ' The 0.8 layout has no comment field, so it starts empty.
        LastGenSchneeDaten(Index).Kommentar = ""


    End Sub

    ''' <summary>
    ''' Maps the old main record onto the current one field by field; Dateikennung is dropped and
    ''' Zusatzoptionen starts empty.
    ''' </summary>
    Private Sub LastGenDatenVersionUeberfuehren08()
        LastGenDaten.Zusatzoptionen = ""
        LastGenDaten.Projekt = LastGenDatenALT.Projekt
        LastGenDaten.LastDach_EG = LastGenDatenALT.LastDach_EG
        LastGenDaten.LastDach_Regelschnee = LastGenDatenALT.LastDach_Regelschnee
        ' The old Boolean becomes the new Integer field: True gives 1 and False gives 0.
        LastGenDaten.LastDach_Schneeanh = IIf(LastGenDatenALT.LastDach_Schneeanh, 1, 0)
        LastGenDaten.LastDach_Winddruck = LastGenDatenALT.LastDach_Winddruck
        LastGenDaten.LastDach_Windsog = LastGenDatenALT.LastDach_Windsog
        LastGenDaten.LastWand_Winddruck = LastGenDatenALT.LastWand_Winddruck
        LastGenDaten.LastWand_Windsog = LastGenDatenALT.LastWand_Windsog
        LastGenDaten.OrtIndex = LastGenDatenALT.OrtIndex
        ' HuNN is copied with its sign; the caller then reads the flag from the sign as it does
        ' for current files.
        LastGenDaten.HuNN = LastGenDatenALT.HuNN
        ' Both layouts use the same TypDruckOptionen type, so the print settings carry over in a
        ' single assignment.
        LastGenDaten.DruckOptionen = LastGenDatenALT.DruckOptionen
    End Sub

    ''' <summary>
    ''' Finds the first row whose BlockID equals TextBlockID and returns that row's cell in column
    ''' SpalteNr, or "Not Found" when no row matches; GeoDatAT must be loaded first, since the loop
    ''' walks its BlockID array.
    ''' </summary>
    Public Function GetGeoDatAT(ByVal TextBlockID As Integer, ByVal SpalteNr As Integer) As String
        Dim IndexZeile As Integer = 0
        Dim Item As Integer
        For Each Item In GeoDatAT.BlockID
            ' IndexZeile counts rows from 1, so the row index is IndexZeile - 1; for example, with
            ' BlockID = {7, 12, 30} and TextBlockID 12, the match comes on the second pass and
            ' Inhalt(1, SpalteNr) is returned.
            IndexZeile += 1
            If Item = TextBlockID Then
                Return GeoDatAT.Inhalt(IndexZeile - 1, SpalteNr)
            End If
        Next Item
        Return "Not Found"
    End Function

    ''' <summary>
    ''' Reads the whole table structure from OeffnePfad at the start of the file; read-only access
    ''' with shared mode lets other processes keep the file open.
    ''' </summary>
    Public Sub GeoDatATLaden(ByVal OeffnePfad As String)
        Dim Dateinr As Short
        Try
            Dateinr = FreeFile()  'nächste freie Dateinummer ermitteln
            FileOpen(Dateinr, OeffnePfad, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
            FileGet(Dateinr, GeoDatAT)
            FileClose(Dateinr)
        Catch ex As Exception
            ' Errors are swallowed after closing the handle, so the caller gets no signal that
            ' loading failed.
            FileClose(Dateinr)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the CSV next to the project file by replacing the last four characters of the path;
    ''' for example, Haus.dat becomes Haus.csv.
    ''' </summary>
    Private Sub CSV_Export(ByVal Datei As String)
        Dim Filename As String = Datei.Substring(0, Datei.Length - 4) & ".csv"
        Try
            ' ASCII encoding turns any non-ASCII character into a question mark, and False
            ' overwrites an existing CSV rather than appending.
            My.Computer.FileSystem.WriteAllText(Filename, Erzeuge_CSV_String(), False, System.Text.Encoding.ASCII)
        Catch ex As Exception
            MsgBox("Fehler beim erzeugen der CSV-Exportdatei. Bitte überprüfen Sie den Datenträger.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the CSV text one line per value, as "value;key;description", each value rounded to 3
    ''' decimals; CStr uses the current culture, so the decimal separator can be a comma.
    ''' </summary>
    Private Function Erzeuge_CSV_String() As String
        Dim CSVInhalt As String = ""
        Dim ZusammenFassen_Old As Boolean

        'Wind für zusammengefassten Baukörper berechnen
        ZusammenFassen_Old = LastGenWindDaten.Zusammenfassen
        'Staudruck
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.Staudruck, 3)) & ";q;Boeengeschwindigkeitsdruck q" & vbCrLf

        ' Internal pressure values are taken as they stand, before cpWerteErmitteln is rerun
        ' below.
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cpi_Druck, 3)) & ";cpiD;Innendruckbeiwert cpi,D (Ueberdruck)" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cpi_Sog, 3)) & ";cpiS;Innendruckbeiwert cpi,S (Unterdruck)" & vbCrLf

        ' The wall coefficients are computed with Zusammenfassen forced to True; the odd indices
        ' 1, 3, 5, 7 and 9 give wall zones A to E.
        LastGenWindDaten.Zusammenfassen = True
        cpWerteErmitteln(True)
        'Aussendruckbeiwert Wand
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(1), 3)) & ";cp10A;Aussendruckbeiwert Wand cp10,A" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(1), 3)) & ";cp1A;Aussendruckbeiwert Wand cp1,A" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(3), 3)) & ";cp10B;Aussendruckbeiwert Wand cp10,B" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(3), 3)) & ";cp1B;Aussendruckbeiwert Wand cp1,B" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(5), 3)) & ";cp10C;Aussendruckbeiwert Wand cp10,C" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(5), 3)) & ";cp1C;Aussendruckbeiwert Wand cp1,C" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(7), 3)) & ";cp10D;Aussendruckbeiwert Wand cp10,D" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(7), 3)) & ";cp1D;Aussendruckbeiwert Wand cp1,D" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(9), 3)) & ";cp10E;Aussendruckbeiwert Wand cp10,E" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(9), 3)) & ";cp1E;Aussendruckbeiwert Wand cp1,E" & vbCrLf

        ' The roof coefficients below are computed with Zusammenfassen False, which replaces the
        ' wall values in the same arrays.
        LastGenWindDaten.Zusammenfassen = False
        cpWerteErmitteln(False)

        'Aussendruck Dach
        'für reinen Pultdach Baukörper: Der grafische Baukörper wird um 180 Grad gedreh in. Davon ist Darstellung der Lastaufstellung: vor, re, hi, li betroffen.
        If (WindsogDachGrafikParameter.Abstand_L = WindsogDachGrafikParameter.Geb_L) And (WindsogDachGrafikParameter.Abstand_b = 0) Then
            'vor <---> hi
            'li <---> re
            Call CSV_Erzeuge_Dach_Von_Unten(CSVInhalt, "0")
            ' In both branches the blocks are written in angle order 0, 90, 180, 270; only which
            ' side is given which angle changes.
            Call CSV_Erzeuge_Dach_Von_Links(CSVInhalt, "90")
            Call CSV_Erzeuge_Dach_Von_Oben(CSVInhalt, "180")
            Call CSV_Erzeuge_Dach_Von_Rechts(CSVInhalt, "270")
        Else
            'Standard für alle Gabeldachfälle
            Call CSV_Erzeuge_Dach_Von_Links(CSVInhalt, "0")
            ' Each call appends six zones with three lines each, so one call adds 18 lines.
            Call CSV_Erzeuge_Dach_Von_Oben(CSVInhalt, "90")
            Call CSV_Erzeuge_Dach_Von_Rechts(CSVInhalt, "180")
            Call CSV_Erzeuge_Dach_Von_Unten(CSVInhalt, "270")
        End If

        'Schneelast und Schneelastformbeiwert
        CSVInhalt &= CStr(Math.Round(LastGenSchneeDaten(AktSchneeanhaufung).sk, 3)) & ";sk;Schneelast sk" & vbCrLf
        CSVInhalt &= CStr(Math.Round(LastGenSchneeDaten(AktSchneeanhaufung).Mue1, 3)) & ";mue;Formbeiwert Schnee mue" & vbCrLf


        ' The saved flag is restored and both computations are run again, so the global
        ' coefficients match what they were before the export.
        LastGenWindDaten.Zusammenfassen = ZusammenFassen_Old
        Call cpWerteErmitteln(True)
        Call cpWerteErmitteln(False)

        Return CSVInhalt
    End Function

    ''' <summary>
    ''' Appends roof zones 1 to 6 through the ByRef string; each zone gives cp10, cp1 and cpD lines
    ''' whose key ends in the angle text, for example "cpS10F0" for angle "0".
    ''' </summary>
    Private Sub CSV_Erzeuge_Dach_Von_Links(ByRef HilfStr As String, ByVal AnstroemBez As String)
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(1), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(1), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(1), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(2), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(2), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(2), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(3), 3)) & ";cpS10G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(3), 3)) & ";cpS1G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(3), 3)) & ";cpDG" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,G" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(4), 3)) & ";cpS10H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(4), 3)) & ";cpS1H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(4), 3)) & ";cpDH" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,H" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(5), 3)) & ";cpS10I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(5), 3)) & ";cpS1I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(5), 3)) & ";cpDI" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,I" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(6), 3)) & ";cpS10J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(6), 3)) & ";cpS1J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(6), 3)) & ";cpDJ" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,J" & AnstroemBez & vbCrLf

    End Sub

    ''' <summary>
    ''' Same pattern for roof indices 7 to 12; with angle "90" the first key reads "cpS10F90".
    ''' </summary>
    Private Sub CSV_Erzeuge_Dach_Von_Oben(ByRef HilfStr As String, ByVal AnstroemBez As String)
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(7), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(7), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(7), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(8), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(8), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(8), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(9), 3)) & ";cpS10G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(9), 3)) & ";cpS1G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(9), 3)) & ";cpDG" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,G" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(10), 3)) & ";cpS10H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(10), 3)) & ";cpS1H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(10), 3)) & ";cpDH" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,H" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(11), 3)) & ";cpS10I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(11), 3)) & ";cpS1I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(11), 3)) & ";cpDI" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,I" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(12), 3)) & ";cpS10J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(12), 3)) & ";cpS1J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(12), 3)) & ";cpDJ" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,J" & AnstroemBez & vbCrLf

    End Sub
    ''' <summary>
    ''' Same pattern for roof indices 13 to 18, tagged with the angle text the caller passes in.
    ''' </summary>
    Private Sub CSV_Erzeuge_Dach_Von_Rechts(ByRef HilfStr As String, ByVal AnstroemBez As String)
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(13), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(13), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(13), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(14), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(14), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(14), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(15), 3)) & ";cpS10G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(15), 3)) & ";cpS1G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(15), 3)) & ";cpDG" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,G" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(16), 3)) & ";cpS10H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(16), 3)) & ";cpS1H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(16), 3)) & ";cpDH" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,H" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(17), 3)) & ";cpS10I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(17), 3)) & ";cpS1I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(17), 3)) & ";cpDI" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,I" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(18), 3)) & ";cpS10J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(18), 3)) & ";cpS1J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(18), 3)) & ";cpDJ" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,J" & AnstroemBez & vbCrLf

    End Sub

    ''' <summary>
    ''' Same pattern for roof indices 19 to 24; the caller gives it angle "0" in the single-slope
    ''' case and "270" otherwise.
    ''' </summary>
    Private Sub CSV_Erzeuge_Dach_Von_Unten(ByRef HilfStr As String, ByVal AnstroemBez As String)
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(19), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(19), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(19), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(20), 3)) & ";cpS10F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(20), 3)) & ";cpS1F" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,F" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(20), 3)) & ";cpDF" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,F" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(21), 3)) & ";cpS10G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(21), 3)) & ";cpS1G" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,G" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(21), 3)) & ";cpDG" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,G" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(22), 3)) & ";cpS10H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(22), 3)) & ";cpS1H" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,H" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(22), 3)) & ";cpDH" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,H" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(23), 3)) & ";cpS10I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(23), 3)) & ";cpS1I" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,I" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(23), 3)) & ";cpDI" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,I" & AnstroemBez & vbCrLf

        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp10_DachWand(24), 3)) & ";cpS10J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS10,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cp1_DachWand(24), 3)) & ";cpS1J" & AnstroemBez & ";Aussendruckbeiwert Dach cpS1,J" & AnstroemBez & vbCrLf
        HilfStr &= CStr(Math.Round(LastGenWindDaten.cpD_Dach(24), 3)) & ";cpDJ" & AnstroemBez & ";Aussendruckbeiwert Dach cpD,J" & AnstroemBez & vbCrLf
    End Sub

End Module
