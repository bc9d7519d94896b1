Imports System.IO

''' <summary>
''' Round-trips project files through the module-level globals. Each test fills the project data,
''' writes or saves a file, resets and opens it again, then checks the globals field by field. The
''' temp file is removed in Finally even when an assert fails.
''' </summary>
Public Class DateiTests

    Private Shared Function TempPfad() As String
        ' A fresh GUID in "N" form (32 hex digits) gives every call its own file in the temp
        ' folder, so no run reads another test's leftovers.
        Return Path.Combine(Path.GetTempPath(), "LastGenDateiTest_" & Guid.NewGuid().ToString("N") & ".lgp")
    End Function

    ' Schreibt eine Datei im alten Aufbau: Kopf wie übergeben an 1, Wind an 10000, ein Schneesatz an 20000.
    Private Shared Sub AlteDateiSchreiben(ByVal Pfad As String, ByVal Kopf As ValueType, ByVal Schnee As ValueType)
        ' FreeFile returns a file number not in use. In Binary mode the third argument of FilePut
        ' is a 1-based byte position, so the three blocks land at fixed offsets whatever their
        ' sizes.
        Dim Nr As Integer = FreeFile()
        FileOpen(Nr, Pfad, OpenMode.Binary)
        FilePut(Nr, Kopf, 1)
        ' The wind block is the current global, so wind values set before the call, such as h =
        ' 9.5 in the 0.7 test, are what the file carries.
        FilePut(Nr, LastGenWindDaten, 10000)
        FilePut(Nr, Schnee, 20000)
        FileClose(Nr)
    End Sub

    <Fact>
    Public Sub Projekt_mit_Wind_und_Schnee_speichern_und_oeffnen()
        Testumgebung.Starten()
        DatenReset()
        Dim Pfad As String = TempPfad()
        Try
            LastGenDaten.Zusatzoptionen = "ÖNORM"
            LastGenDaten.Projekt = "Lagerhalle Größe Süd ß"
            LastGenDaten.DruckOptionen.KommentAnfang(0) = "Kommentar: Dächer über Büro"
            LastGenDaten.LastDach_Schneeanh = 2
            LastGenDaten.LastDach_Winddruck = True
            LastGenDaten.HuNN = 450
            ' Paired with a positive height of 450, so the round trip has to give back both the
            ' flag and the unsigned height.
            AlpineRegionAbgewaehlt = True
            LastGenWindDaten.B = 12.5F
            LastGenWindDaten.h = 7.25F
            LastGenSchneeDaten(0).sk = 1.85F
            LastGenSchneeDaten(0).DNG = -35.5F
            LastGenSchneeDaten(1).SA_B1 = 6.4F
            LastGenSchneeDaten(1).Kommentar = "Anbau Nord äöü"
            LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = 60
            ' c holds the path DateiSpeichern writes to; after opening it must equal the opened
            ' path.
            c = Pfad
            DateiSpeichern()
            ' DateiSpeichern rechnet cp-Werte und Schneekeile neu: verglichen wird mit dem gespeicherten Stand.
            Dim cp10() As Single = CType(LastGenWindDaten.cp10_DachWand.Clone(), Single())
            Dim sa As Single = LastGenSchneeDaten(1).SA_LS
            ' Zeichenketten wie unter Windows: Bytelänge (2 Byte), dann ANSI-Bytes (Ö = D6).
            Dim Anfang() As Byte = File.ReadAllBytes(Pfad)
            ' Zusatzoptionen is written first. The bytes 5, 0 are the little-endian length 5, one
            ' byte per character of "ÖNORM", and 78 is ASCII N; UTF-8 would have given length 6.
            Assert.Equal(New Byte() {5, 0, &HD6, 78}, New Byte() {Anfang(0), Anfang(1), Anfang(2), Anfang(3)})

            DatenReset()
            ' Cleared before opening, so True afterwards can only come from the file.
            AlpineRegionAbgewaehlt = False
            DateiOeffnen(Pfad)

            Assert.Equal(Pfad, c)
            Assert.False(DateiGeaendert)
            Assert.Equal("ÖNORM", LastGenDaten.Zusatzoptionen)
            Assert.Equal("Lagerhalle Größe Süd ß", LastGenDaten.Projekt)
            Assert.Equal("Kommentar: Dächer über Büro", LastGenDaten.DruckOptionen.KommentAnfang(0))
            Assert.Equal(2, LastGenDaten.LastDach_Schneeanh)
            Assert.True(LastGenDaten.LastDach_Winddruck)
            ' Das Vorzeichen der Höhe trägt auf der Platte den Alpenregion-Schalter.
            Assert.True(AlpineRegionAbgewaehlt)
            Assert.Equal(450, LastGenDaten.HuNN)
            Assert.Equal(12.5F, LastGenWindDaten.B)
            Assert.Equal(7.25F, LastGenWindDaten.h)
            ' Compares the whole array with the copy taken after saving, so a recalculation on
            ' opening that yields other cp values fails here.
            Assert.Equal(cp10, LastGenWindDaten.cp10_DachWand)
            Assert.Equal(1.85F, LastGenSchneeDaten(0).sk)
            Assert.Equal(-35.5F, LastGenSchneeDaten(0).DNG)
            Assert.Equal(6.4F, LastGenSchneeDaten(1).SA_B1)
            Assert.Equal(sa, LastGenSchneeDaten(1).SA_LS)
            Assert.Equal("Anbau Nord äöü", LastGenSchneeDaten(1).Kommentar)
            Assert.Equal(60.0F, LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin)
        Finally
            File.Delete(Pfad)
        End Try
    End Sub

    <Fact>
    Public Sub Alter_Kopf_mit_Schnee_07_wird_geoeffnet()
        Testumgebung.Starten()
        DatenReset()
        Dim Pfad As String = TempPfad()
        Try
            ' A local structure starts with every field at its default, so unset Booleans such as
            ' LastWand_Winddruck are False in the file.
            Dim Kopf As TypLastGenDatenALT
            Kopf.Dateikennung = "LastGen"
            Kopf.Projekt = "Altbau Übung"
            Kopf.LastDach_Regelschnee = True
            Kopf.LastDach_Schneeanh = True
            Kopf.LastWand_Windsog = True
            Kopf.OrtIndex = 1234
            Kopf.HuNN = 612
            ' Print options come from the freshly reset project and only the heading changes, so
            ' the heading assert shows this block was read back.
            Kopf.DruckOptionen = LastGenDaten.DruckOptionen
            Kopf.DruckOptionen.Ueberschrift = "Lastzusammenstellung Pos. 7"
            Dim Schnee As TypLastGenSchnee07
            Schnee.sk = 2.1F
            Schnee.DNG = 22
            Schnee.Mue1 = 0.5F
            Schnee.SA_Opt = 1
            Schnee.SA_LS = 4.5F
            LastGenWindDaten.h = 9.5F
            AlteDateiSchreiben(Pfad, Kopf, Schnee)
            LastGenEinstellungsDatei.DateiListe(1) = Pfad

            ' Beide Wege zum Öffnen lesen den alten Kopf vom Dateianfang.
            For Each ueberDateiliste As Boolean In {True, False}
                DatenReset()
                ' Set again in each round, because a failed open clears it.
                Dateilesen_nach_NeuStart = True
                If ueberDateiliste Then DateiListeOeffnen(1) Else DateiOeffnen(Pfad)
                Assert.Equal(Pfad, c)
                Assert.Equal("", LastGenDaten.Zusatzoptionen)
                Assert.Equal("Altbau Übung", LastGenDaten.Projekt)
                Assert.True(LastGenDaten.LastDach_Regelschnee)
                ' The old Boolean True becomes drift option 1.
                Assert.Equal(1, LastGenDaten.LastDach_Schneeanh)
                Assert.False(LastGenDaten.LastWand_Winddruck)
                Assert.True(LastGenDaten.LastWand_Windsog)
                Assert.Equal(1234, LastGenDaten.OrtIndex)
                Assert.Equal(612, LastGenDaten.HuNN)
                Assert.Equal("Lastzusammenstellung Pos. 7", LastGenDaten.DruckOptionen.Ueberschrift)
                Assert.Equal(9.5F, LastGenWindDaten.h)
                Assert.Equal(2.1F, LastGenSchneeDaten(0).sk)
                Assert.Equal(22.0F, LastGenSchneeDaten(0).DNG)
                ' SA_LS 4.5 carries over as written, while the written Mue1 of 0.5 does not.
                Assert.Equal(4.5F, LastGenSchneeDaten(0).SA_LS)
                ' 0.7 kennt keine Firstwinkel und setzt mue1 fest auf 0,8.
                Assert.Equal(0.8F, LastGenSchneeDaten(0).Mue1)
                Assert.Equal(25.0F, LastGenSchneeDaten(0).DNG1)
                Assert.Equal(40.0F, LastGenSchneeDaten(0).DNG2)
            Next
        Finally
            File.Delete(Pfad)
        End Try
    End Sub

    <Fact>
    Public Sub Schneeblock_08_wird_geoeffnet()
        Testumgebung.Starten()
        DatenReset()
        Dim Pfad As String = TempPfad()
        Try
            LastGenDaten.Projekt = "Halle 0.8"
            Dim Schnee As TypLastGenSchnee08
            Schnee.sk = 0.85F
            Schnee.DNG = -40
            Schnee.Mue1 = 0.53F
            Schnee.SA_Opt = 3
            Schnee.DNG1 = 15
            Schnee.DNG2 = 30
            ' LastGenDaten itself is the header, so only the snow block is in the old layout.
            AlteDateiSchreiben(Pfad, LastGenDaten, Schnee)

            DatenReset()
            DateiOeffnen(Pfad)

            Assert.Equal("Halle 0.8", LastGenDaten.Projekt)
            Assert.Equal(0.85F, LastGenSchneeDaten(0).sk)
            Assert.Equal(-40.0F, LastGenSchneeDaten(0).DNG)
            Assert.Equal(0.53F, LastGenSchneeDaten(0).Mue1)
            Assert.Equal(3, LastGenSchneeDaten(0).SA_Opt)
            Assert.Equal(15.0F, LastGenSchneeDaten(0).DNG1)
            Assert.Equal(30.0F, LastGenSchneeDaten(0).DNG2)
            Assert.Equal("", LastGenSchneeDaten(0).Kommentar)
        Finally
            File.Delete(Pfad)
        End Try
    End Sub

    <Fact>
    Public Sub Keine_Projektdatei_setzt_auf_leeres_Projekt_zurueck()
        Testumgebung.Starten()
        DatenReset()
        Dim Pfad As String = TempPfad()
        Try
            File.WriteAllText(Pfad, "Das ist keine LastGen-Projektdatei.")
            LastGenDaten.Projekt = "vorher"
            LastGenDaten.Zusatzoptionen = "ÖNORM"
            c = "vorher.lgp"
            LastGenEinstellungsDatei.DateiListe(1) = Pfad
            ' Der erste Fehlschlag nach dem Programmstart bleibt ohne Meldung.
            Dateilesen_nach_NeuStart = True

            DateiListeOeffnen(1)

            ' The path, the name and the norm of the previous project are all replaced: c is
            ' cleared and Zusatzoptionen goes back to "DIN EN".
            Assert.Equal("", c)
            Assert.Equal("", LastGenDaten.Projekt)
            Assert.Equal("DIN EN", LastGenDaten.Zusatzoptionen)
            ' The start-up flag is used up by this failure, so a later failure is reported.
            Assert.False(Dateilesen_nach_NeuStart)
        Finally
            File.Delete(Pfad)
        End Try
    End Sub

    <Fact>
    Public Sub Neu_vergisst_die_Hoehe_des_vorigen_Projekts()
        Testumgebung.Starten()
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        LastGenDaten.HuNN = 1304
        LastGenDaten_Zusatzwerte_DaWa.Standort_InfoString = "Graz"
        MDIMain.DefInstance.cmdNeu.PerformClick()
        ' DIN EN, zone 2 at 0 m: the minimum 0.85 kN/m², not 7.15 at 1304 m.
        SchneeBoden()
        Assert.Equal(0, LastGenDaten.HuNN)
        Assert.Equal(0.85, LastGenSchneeDaten(0).sk, 2)
        ' Under ÖNORM the report's site line is empty again, as at start.
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        Assert.True(String.IsNullOrEmpty(GeodatenAccess.GeoDatenInfoStr(LastGenDaten.OrtIndex)))
        ' Only the project name changes: "Neu" and closing ask to save it.
        Assert.False(DateiGeaendert)
        ' Typing in the project box of the active child window is what sets the change flag.
        Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild).txtProjekt.Text = "Halle 2"
        Assert.True(DateiGeaendert)
        ' "Yes", but the project's folder is gone: the error is shown and "Neu" keeps the project.
        c = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "Halle.lgp")
        ' MitMeldungen runs the click with every message box answered Yes and returns the strings
        ' of the boxes shown, in order.
        Dim Meldungen As List(Of String) = MitMeldungen(Sub() MDIMain.DefInstance.cmdNeu.PerformClick(), DialogResult.Yes)
        Assert.Equal({"Daten sichern", "Datei Speichern"}, Meldungen)
        Assert.Equal("Halle 2", LastGenDaten.Projekt)
        Assert.True(DateiGeaendert)
    End Sub

End Class
