''' <summary>
''' Austrian site: place table GeoDatAT.dat, the search and pick on childStandortAT (demo mode, as
''' the licence check leaves it here) and the site line GeodatenAccess gives the printout.
''' </summary>
Public Class GeoTests

    ''' <summary>
    ''' Opens the site screen of an ÖNORM project and runs a search as the user would.
    ''' </summary>
    Private Shared Function Suchen(ByVal f As childStandortAT, ByVal Begriff As String) As List(Of String)
        f.TxtSuch.Text = Begriff
        f.CmdSuch.PerformClick()
        Dim Treffer As New List(Of String)
        For Each Eintrag As Object In f.ListBoxOrte.Items
            Treffer.Add(CStr(Eintrag))
        Next
        Return Treffer
    End Function

    Private Shared Function Standortseite() As childStandortAT
        GeoDatATLaden(ProgrammOrdner & "GeoDatAT.dat")
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        Dim f As New childStandortAT
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub GeoDatATLaden_liestMitgelieferteTabelle()
        Testumgebung.Starten()
        GeoDatAT = New TypTabDat
        GeoDatATLaden(ProgrammOrdner & "GeoDatAT.dat")
        Assert.Equal(6, GeoDatAT.AnzSpalten)
        ' The search runs over rows 0 To AnzBloecke.
        Assert.Equal(GeoDatAT.AnzBloecke, UBound(GeoDatAT.Inhalt, 1))
        Dim Zeile As Integer = GeoDatAT.AnzBloecke
        Do While GeoDatAT.Inhalt(Zeile, 1) <> "Klagenfurt am Wörthersee"
            Zeile -= 1
        Loop
        Assert.Equal("Kärnten", GeoDatAT.Inhalt(Zeile, 0))
        Assert.Equal("446", GeoDatAT.Inhalt(Zeile, 2))
        Assert.Equal("17,6", GeoDatAT.Inhalt(Zeile, 5))
    End Sub

    <Fact>
    Public Sub Ortssuche_nachAnfangUndGekuerztemAnfang()
        Testumgebung.Starten()
        Dim f As childStandortAT = Standortseite()
        Try
            ' Case-insensitive prefix, results sorted by name.
            Assert.Equal(New String() {"St. Anton am Arlberg", "St. Johann im Pongau", "St. Pölten"}, Suchen(f, "st. ").ToArray())
            ' Nothing starts with "Grazer": the last characters are dropped until "Graz" matches.
            Assert.Equal(New String() {"Graz"}, Suchen(f, "Grazer").ToArray())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OrtWaehlen_setztStandortUndDemoWerte()
        Testumgebung.Starten()
        Dim f As childStandortAT = Standortseite()
        Try
            LastGenWindDaten.Staudruck = 0
            LastGenDaten.HuNN = 500
            Suchen(f, "Graz")
            Assert.Equal("Graz", GeoDatAT.Inhalt(LastGenDaten.OrtIndex, 1))
            ' Demo: altitude 99 m instead of 353 m, zone 4 (code 7) in all records, vb = 28 m/s.
            Assert.Equal(99, LastGenDaten.HuNN)
            For i As Integer = 0 To 8
                Assert.Equal(7, LastGenSchneeDaten(i).Zone)
            Next
            Assert.Equal(28000, LastGenWindDaten.Windzone)
            Assert.False(LastGenWindDaten.StaudruckVerfahrenVereinfacht)
            Assert.True(LastGenWindDaten.Staudruck > 0)
            Assert.Equal(CDbl(LastGenWindDaten.Staudruck), f.Mib_qp.Wert, 4)
            ' The printout names the site the screen stored.
            Assert.Equal("Graz, Steiermark", GeodatenAccess.GeoDatenInfoStr(LastGenDaten.OrtIndex) & ", " & GeodatenAccess.GeoDatenInfoLandStr(LastGenDaten.OrtIndex))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Standortzeile_deutscherOrtUndFreieEingabe()
        Testumgebung.Starten()
        ' A new project is DIN EN at OrtIndex 56897.
        Assert.Equal("60311 Frankfurt am Main (Innenstadt), Hessen", GeodatenAccess.GeoDatenInfoStr(LastGenDaten.OrtIndex) & ", " & GeodatenAccess.GeoDatenInfoLandStr(LastGenDaten.OrtIndex))
        Assert.Equal(0.0F, GeodatenAccess.GeoDaten.sk_direkt(LastGenDaten.OrtIndex))
        Assert.Equal("freie Eingabe, Deutschland", GeodatenAccess.GeoDatenInfoStr(-1) & ", " & GeodatenAccess.GeoDatenInfoLandStr(-1))
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        Assert.Equal("freie Eingabe, Österreich", GeodatenAccess.GeoDatenInfoStr(-1) & ", " & GeodatenAccess.GeoDatenInfoLandStr(-1))
        Assert.Equal("", GeodatenAccess.GeoDaten.Ortsteil(3))
    End Sub

End Class
