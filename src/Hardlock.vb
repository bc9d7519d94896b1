Module Hardlock

    Public Structure TypLastGenFreischaltungen
        Public SollSerienNummer As String
        Public Schalter() As Boolean
    End Structure

    Public Structure TypUserInfo
        Public Administrator As Boolean '   0
        Public SollSerienNummer As String '   1
        Public ErstellungsDatum As DateTime '   2
        Public KdNr As String '   3
        Public HardlockNr As Integer '   4
        Public BenutzerName As String '   5
    End Structure

    Public Structure TypOnlinelizenzen
        Public nLizenzen As Integer ' Anzahl der abgerufenen Lizenzen
        Public KundenNr() As Integer ' abgerufene Kundennummer
        Public SubLizenznr() As Integer ' abgerufene Sublizenznummer
        Public Jahr() As Integer ' abgerufenes Jahr (nur letzte 2 Stellen)
        Public Monat() As Integer ' abgerufener Monat
        Public Tag() As Integer ' abgerufener Tag
        Public Freischaltungen() As String ' abgerufene Freischaltungen - also wird zurück übergeben, welche Optionen freigeschaltet sind
        Public Kunde() As String ' zu dem Key zugehöriger Kunde
        Public Schluessel() As String ' automatisch erstellter Key, welcher zurückgeliefert wird
        Public Installcode() As String ' UserID zum jeweiligen Key
    End Structure

    Public Onlinelizenzen As TypOnlinelizenzen
    Public CurrHardlockSN As String
    Public CurrHardlockOK As Boolean
    Public LastGenFreischaltungen As TypLastGenFreischaltungen
    Public UserInfo As TypUserInfo
    Public LastGenSchalterInfo(99) As String
    Public HardlockStatusMeldung As String = "" ' gibt bei der Initialisierung die Infos aus, die angezeigt werden sollen
    Public HardlockStatusMeldungAnzeigen As Boolean = True
    Public HardlockFehlermeldung As String

    Public Sub LastGenFreischaltungenOeffnen()

        ' Der Datei Suche wird folgendes Schema verwendet:
        '
        '   Originalverzeichnisse (z.B. "D:\")     -> LastGenLock.dat
        '  Datenträgerverzeichnisse (von A - Z)    -> LastGenLock.dat
        '   Programmverzeichnis (Ordner der EXE)   -> LastGenLock.dat
        '
        HardlockSuche(Left(LastGenEinstellungsDatei.HardlockPfad, 3), 2)
    End Sub

    Public Sub LastGenFreischaltungenInfo()
        ' Hier wird für die einzelnen Schalter bestimmt, wofür sie da sind.
        ' Momentan sind erst die oberen zwei Schalter belegt => der Rest wird als nicht belegt vorausgewählt
        Dim i As Integer
        For i = 0 To 94
            LastGenSchalterInfo(i) = "nicht belegt"
        Next
        LastGenSchalterInfo(95) = "nicht belegt"
        LastGenSchalterInfo(96) = "nicht belegt"
        LastGenSchalterInfo(97) = "nicht belegt"
        LastGenSchalterInfo(99) = "LastGen DIN"
        LastGenSchalterInfo(98) = "LastGen ÖNORM"
    End Sub

    Public Sub LastGenFreischaltungenIni()
        ' Es wird keine ungültige HardlockNr weitergegeben => somit ist die Datei nicht erstellt worden oder die Hardlocknr ist ungültig
        LastGenFreischaltungen.SollSerienNummer = "-"
        ReDim LastGenFreischaltungen.Schalter(99)
        Dim i As Integer
        For i = 0 To 99
            LastGenFreischaltungen.Schalter(i) = False
        Next
    End Sub

    Public Sub UserInfoIni()
        ' Die Standard-Benutzerinfo wird gesetzt
        With UserInfo
            .SollSerienNummer = "-"
            .ErstellungsDatum = Date.Today
            .KdNr = ":-("
            .HardlockNr = 0
            .BenutzerName = "D E M O M O D U S"
            .Administrator = False
        End With
    End Sub

    Public Sub HardlockSuche(ByVal StartLaufwerk As String, ByVal HardlockInformation As Integer)
        'Berechtigungen-Datei öffnen bzw. Hardlock-Datei öffnen
        ' In der DLL werden zwei dateien unterstützt => Deshalb muss HardlockInformation übergeben werden
        '   1 = "UserInfo.dat"
        '   2 = "LastGenLock.dat"
        Dim UserInfoPfad As String, LwBez As String
        Dim Meldung As String = "Es wurde kein gültiger Hardlock gefunden." & vbCrLf & _
            "Bitte stecken Sie den Original-USB-Stick ein!" & vbCrLf & vbCrLf & _
            "Bei Abbruch wird das Programm als D E M O V E R S I O N gestartet!"

        UserInfoPfad = ""

        ' Anzuhängenden Dateinamen definieren
        Select Case HardlockInformation
            Case 1
                HardlockStatusMeldung &= "Suche UserInfo.dat..." & vbCrLf
                UserInfoPfad = StartLaufwerk & "UserInfo.dat"
            Case 2
                HardlockStatusMeldung &= "Suche LastGenLock.dat..." & vbCrLf
                UserInfoPfad = StartLaufwerk & "LastGenLock.dat"
        End Select

        If HardlockStatus(UserInfoPfad, HardlockInformation) = 99 Then
            If HardlockInformation = 1 Then
                LastGenEinstellungsDatei.HardlockPfad = UserInfoPfad
            End If
            If HardlockInformation = 2 Then
                LastGenEinstellungsDatei.HardlockPfad = StartLaufwerk & "UserInfo.dat"
            End If
        Else
            ' 1. Hardlocksuche - alle Laufwerke
            Dim trans As String
            For Each trans In Environment.GetLogicalDrives
                LwBez = trans

                ' Anzuhängenden Dateinamen definieren
                Select Case HardlockInformation
                    Case 1
                        UserInfoPfad = LwBez & "UserInfo.dat"
                    Case 2
                        UserInfoPfad = LwBez & "LastGenLock.dat"
                End Select

                If HardlockStatus(UserInfoPfad, HardlockInformation) = 99 Then
                    If HardlockInformation = 1 Then
                        LastGenEinstellungsDatei.HardlockPfad = UserInfoPfad
                    End If
                    If HardlockInformation = 2 Then
                        LastGenEinstellungsDatei.HardlockPfad = LwBez & "UserInfo.dat"
                    End If
                    Exit Sub
                End If
            Next

            ' Anzuhängenden Dateinamen definieren
            Select Case HardlockInformation
                Case 1
                    UserInfoPfad = ProgrammOrdner & "UserInfo.dat"
                Case 2
                    UserInfoPfad = ProgrammOrdner & "LastGenLock.dat"
            End Select

            If HardlockStatus(UserInfoPfad, HardlockInformation) = 99 Then
                If HardlockInformation = 1 Then
                    LastGenEinstellungsDatei.HardlockPfad = UserInfoPfad
                End If
                If HardlockInformation = 2 Then
                    LastGenEinstellungsDatei.HardlockPfad = ProgrammOrdner & "UserInfo.dat"
                End If
            Else
                ' Kein Hardlock gefunden - Standardwerte setzen
                Select Case HardlockInformation
                    Case 1
                        UserInfoIni()
                    Case 2
                        LastGenFreischaltungenIni()
                End Select
            End If
        End If
    End Sub

    Public Function HardlockStatus(ByVal Pfad As String, Optional ByVal HardlockInformation As Integer = 1) As Integer
        ' Es wird entweder die UserInfo.dat, die LastGenLock.dat, oder die Übergebene Datei geprüft
        ' Rückgabewerte:
        ' 0 = Datei nicht gefunden
        ' 1 = Datei kann nicht eingelesen werden (IO-Fehler!)
        ' 2 = Datei gestohlen (falsche Hardlock-ID)
        '99 = Datei in O.K. (Kein Fehler aufgetreten) ;-)
        Dim D_Nr As Integer

        If Not IO.File.Exists(Pfad) Then
            HardlockStatusMeldung &= "Datei existiert nicht: <" & Pfad & ">" & vbCrLf
            HardlockFehlermeldung = "Fehler: Datei wurde nicht gefunden!"
            Return 0
        Else
            HardlockStatusMeldung &= "Datei wird geprüft: <" & Pfad & "> ..." & vbCrLf
            HardlockFehlermeldung = "o.k.: Datei wurde gefunden!"
        End If

        Try
            D_Nr = FreeFile()
            FileOpen(D_Nr, Pfad, OpenMode.Binary)
            Select Case HardlockInformation
                ' Bestimmte Datei einlesen (entsprechend der Infos)
                Case 1 ' => UserInfo.dat
                    FileGet(D_Nr, UserInfo, 1)
                Case 2 ' => LastGenLock.dat
                    FileGet(D_Nr, LastGenFreischaltungen, 1)
            End Select
            FileClose(D_Nr)
            HardlockFehlermeldung &= vbCrLf & "o.k.: Datei wurde eingelesen!"
        Catch ex As Exception
            FileClose(D_Nr)
            HardlockStatusMeldung &= "Datei konnte nicht eingelesen werden!" & vbCrLf
            HardlockFehlermeldung &= vbCrLf & "Fehler: Datei konnte nicht einglesen werden!"
            Return 1
        End Try

        Select Case HardlockInformation
            Case 1 ' => UserInfo.dat
                If Not UserInfo.SollSerienNummer = HardlockSN(Pfad) Then
                    HardlockStatusMeldung &= "Soll-ID weicht ab: " & UserInfo.SollSerienNummer & vbCrLf
                    HardlockFehlermeldung &= vbCrLf & "Fehler: Raubkopie erkannt - ID <" & HardlockSN(Pfad) & ">!"
                    Return 2
                Else
                    HardlockFehlermeldung &= vbCrLf & "o.k.: Hardlock akzeptiert!"
                End If
            Case 2 ' => LastGenLock.dat
                If Not LastGenFreischaltungen.SollSerienNummer = HardlockSN(Pfad) Then
                    HardlockStatusMeldung &= "Soll-ID weicht ab: " & LastGenFreischaltungen.SollSerienNummer & vbCrLf
                    If LastGenFreischaltungen.SollSerienNummer <> UserInfo.SollSerienNummer Then
                        Return 2
                    End If
                End If
        End Select

        HardlockStatusMeldung &= "ID-Check: i.O." & vbCrLf
        HardlockStatus = 99
    End Function

    Public Function HardlockSN(ByVal Pfad As String) As String
        Dim FSO As Object, d
        Try
            FSO = CreateObject("Scripting.FileSystemObject")
            d = FSO.GetDrive(FSO.GetDriveName(FSO.GetAbsolutePathName(Pfad)))
            HardlockStatusMeldung &= "Hardware-ID: " & d.serialnumber & vbCrLf
            Return d.serialnumber
        Catch ex As Exception
            HardlockStatusMeldung &= "Hardware-ID: Fehler!" & vbCrLf
            Return "Fehler"
        End Try
    End Function

    Public Sub UserInfoSpeichern(ByVal Pfad As String, Optional ByVal SpeicherInformation As Integer = 1)
        ' Es wird die "UserInfo.dat" gespeichert!
        Dim D_Nr As Integer
        Try
            D_Nr = FreeFile()
            FileOpen(D_Nr, Pfad, OpenMode.Binary)
            Select Case SpeicherInformation
                ' Bestimmte Datei speichern (entsprechend der Infos)
                ' Benutzerdatei einfügen
                Case 1 ' => UserInfo.dat
                    FilePut(D_Nr, UserInfo, 1)
                ' Benutzerdatei einfügen
                Case 2 ' => LastGenLock.dat
                    FilePut(D_Nr, LastGenFreischaltungen, 1)
            End Select
            FileClose(D_Nr)
        Catch ex As Exception
            MsgBox("Die Benutzereinstellungen konnten nicht gespeichert werden." & vbCrLf & _
            "Bitte überprüfen Sie den Datenträger!")
        End Try
    End Sub

    Public Function OnlineLizenzenEinlesen() As Boolean

        Dim objStream As IO.Stream
        Dim objReader As IO.StreamReader
        Dim Liz As String = Nothing

        ' Konnte eine Internetseite angesprochen werden?
        Try

            Dim objRequest As System.Net.WebRequest
            ' Webadresse zu Objektinstance
            objRequest = System.Net.WebRequest.Create("http://www.cms.vendor.example/fileadmin/Onlinelizenzen.txt")

            ' Datenstrom verbinden
            objStream = objRequest.GetResponse.GetResponseStream()

            objReader = New IO.StreamReader(objStream)

            ' komplette Datei einlesen
            Liz = objReader.ReadToEnd()

            objReader.Close()
            objStream.Close()
        Catch ex As Exception
            Return False
        End Try

        If Liz = Nothing Then
            Return False
        End If

        ' Wenn </p> nicht enthalten ist, dann Fehler
        If Not Liz.Contains("</p>") Then Return False

        ' Datei auswerten - Lizenzen rippen
        Dim i, j As Integer
        Dim Teiltext(999) As String
        Onlinelizenzen.nLizenzen = 0

        Do
            ' Lizenz suchen - wenn das erste Zeichen die Klammer ist, dann ist es die Kundennummer - denn das erste Zeichen ist das <, was im eigentlichen
            ' Tag enthalten ist und deshalb nicht zu der "Kunden-Nummer" zählt.
            i = Liz.IndexOf("Lizenz_")
            If i > 0 Then
                Onlinelizenzen.nLizenzen += 1
                ' Liz um i Zeichen reduzieren
                Liz = Right(Liz, Len(Liz) - i)
                ' Teiltext ausschneiden
                j = Liz.IndexOf("</p>")
                Teiltext(Onlinelizenzen.nLizenzen) = Left(Liz, j)
                ' Liz um j Zeichen reduzieren - damit sich nicht endlos aufgerufen wird
                Liz = Right(Liz, Len(Liz) - j)
            Else
                Exit Do
            End If

        Loop

        If Onlinelizenzen.nLizenzen > 0 Then
            ' Objekte definieren
            ReDim Onlinelizenzen.KundenNr(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.SubLizenznr(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Jahr(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Monat(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Tag(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Freischaltungen(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Kunde(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Schluessel(Onlinelizenzen.nLizenzen)
            ReDim Onlinelizenzen.Installcode(Onlinelizenzen.nLizenzen)
            For i = 1 To Onlinelizenzen.nLizenzen
                Lizenzdaten_setzen(Teiltext(i), i)
                Onlineschluessel_setzen(i)
                If Onlinelizenzen.Schluessel(i) = "-" Then Return False

                ' Datensätze einmal durchgehen und auf doppelte Keys überprüfen
                For j = 1 To i - 1
                    If Onlinelizenzen.Schluessel(i) = Onlinelizenzen.Schluessel(j) Then
                        MsgBox("Doppelt vorkommender Schlüssel: Datensatz " & j.ToString & " und " & i.ToString, MsgBoxStyle.Critical, "ACHTUNG")
                    End If
                Next
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub Lizenzdaten_setzen(ByVal Eintrag As String, ByVal Index As Integer)
        ' Teiltext abarbeiten
        ' Es sieht so aus: KundenNr_SubLizenz_Jahr_Monat_Tag_Freischaltungen_Installcode_Kunde
        Dim Position As Integer

        ' Lizenz_ entfernen
        Try
            ' Kundennummer holen
            Position = Eintrag.IndexOf("_") + 1
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.KundenNr(Index) = CType(Left(Eintrag, 3), Integer)

            ' Sublizenznummer holen
            Position = Eintrag.IndexOf("_") + 1
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.SubLizenznr(Index) = CType(Left(Eintrag, 2), Integer)

            ' Jahr holen
            Position = Eintrag.IndexOf("_") + 1
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.Jahr(Index) = CType(Left(Eintrag, 2), Integer)

            ' Monat holen (Feste Zeichenlänge)
            Position = 2
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.Monat(Index) = CType(Left(Eintrag, 2), Integer)

            ' Tag holen (Feste Zeichenlänge)
            Position = 2
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.Tag(Index) = CType(Left(Eintrag, 2), Integer)

            ' Freischaltungen holen (alles was nicht "_" ist
            Position = Eintrag.IndexOf("_") + 1
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Position = Eintrag.IndexOf("_") + 1
            Onlinelizenzen.Freischaltungen(Index) = Left(Eintrag, Position - 1)

            ' Installcode holen
            Position = Eintrag.IndexOf("_") + 1
            Eintrag = Right(Eintrag, Len(Eintrag) - Position)
            Onlinelizenzen.Installcode(Index) = Left(Eintrag, 5)

            ' Kundenname holen
            Position = Eintrag.IndexOf("_") + 1
            Onlinelizenzen.Kunde(Index) = Right(Eintrag, Len(Eintrag) - Position)
            ' Problemfaktor: Umlaute werden mit "$" beschrieben - alles zurückumwandeln.
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$a", "ä")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$o", "ö")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$u", "ü")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$A", "Ä")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$O", "Ö")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$U", "Ü")
            Onlinelizenzen.Kunde(Index) = Drucken.TextErsetzen(Onlinelizenzen.Kunde(Index), "$s", "ß")
        Catch ex As Exception
            Onlinelizenzen.Freischaltungen(Index) = ""
            Exit Sub
        End Try

    End Sub

    Public Sub Onlineschluessel_setzen(ByVal Index As Integer)
        ' Kundennummer + Tag + Monat = String Anfangszeichen
        ' Sublizenz-Nr + (Tag Int 2 (2/3 Tag)) = Integer Schlüssel erstes Stelle
        ' Jahr - 18 + Monat = Integer Schlüssel zweite Stelle
        ' char_aus_int(Anfnagszeichen de 1) & char_aus_int(Tag) 1+8 - 2+7 - 3+6 - 4+ 5
        Dim AnfangsZeichen As String, Jahr, Position As Integer, Zeichen() As Char

        If Index > Onlinelizenzen.nLizenzen Then
            Onlinelizenzen.Schluessel(Index) = "-"
            Exit Sub
        End If

        If Index = 0 Then Index = 0

        ReDim Zeichen(7)
        AnfangsZeichen = CStr(Onlinelizenzen.KundenNr(Index) + Onlinelizenzen.Tag(Index) + Onlinelizenzen.Monat(Index))
        Jahr = Onlinelizenzen.Jahr(Index) - 18 + Onlinelizenzen.Monat(Index)

        Position = CType(Onlinelizenzen.SubLizenznr(Index) + Int(Onlinelizenzen.Tag(Index) / 3), Integer)

        If CDbl(AnfangsZeichen) > 999 Then
            Onlinelizenzen.Schluessel(Index) = "-"
            Exit Sub
        End If

        If Position > 62 Then
            Onlinelizenzen.Schluessel(Index) = "-"
            Exit Sub
        End If
        If Jahr > 62 Then
            Onlinelizenzen.Schluessel(Index) = "-"
            Exit Sub
        End If

        Zeichen(2) = CType(Mid(AnfangsZeichen, 2, 1), Char)
        Zeichen(4) = CType(Mid(AnfangsZeichen, 3, 1), Char)
        Zeichen(6) = CType(Mid(AnfangsZeichen, 1, 1), Char)
        Zeichen(1) = char_aus_int(Onlinelizenzen.Tag(Index))
        Zeichen(3) = char_aus_int(Position)
        Zeichen(5) = char_aus_int(Jahr)
        Zeichen(7) = char_aus_int(Onlinelizenzen.Monat(Index))

        Onlinelizenzen.Schluessel(Index) = ""

        For Position = 1 To 7
            Onlinelizenzen.Schluessel(Index) &= Zeichen(Position)
        Next

        Onlinelizenzen.Schluessel(0) = Onlinelizenzen.Schluessel(Index)

    End Sub

    Public Function char_aus_int(ByVal Zahl As Integer) As Char
        ' rechnet eine Zahl von 1-62 in ein Zeichen um (1-26 = Kleinbuchstaben, 27-52 = Großbuchstaben, 53-62) = Zahl
        If Zahl < 1 Or Zahl > 62 Then Return CType("-", Char)
        If Zahl < 27 Then Return CType(Chr(Zahl + 96), Char)
        If Zahl < 53 Then Return CType(Chr(Zahl + 64 - 26), Char)
        Return CType(Chr(Zahl + 47 - 52), Char)
    End Function

    Public Function GetHDSN() As String
        ' Wird von anderen Programmen verwendet, um auf den HD-Seriennummernwert zuzugreifen
        Dim HDSN As String = ""
        Dim Pfad As String

        Try
            Pfad = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Pfad &= "\Briralor\LastGen\LastGen.usr"
            HDSN = HardlockSN(Pfad)
            HDSN = Right(HDSN, 5)
        Catch ex As Exception
            Return ""
        End Try

        If Zahlenwert(HDSN) = 0 Then
            Return ""
        Else
            Return HDSN
        End If

    End Function
End Module
