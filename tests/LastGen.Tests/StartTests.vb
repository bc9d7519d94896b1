''' <summary>
''' Start-up (licence check in demo mode), navigation and the first screen childBasis.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Screens switched on, and the screens the navigator on MDIMain lists, as "1 2 9".
    ''' </summary>
    Private Shared Function Masken() As String
        Dim Liste As New List(Of String)
        For i As Integer = 0 To UBound(musrNavigation.aktiviert)
            If musrNavigation.aktiviert(i) Then Liste.Add(CStr(i))
        Next
        Return String.Join(" ", Liste.ToArray())
    End Function

    Private Shared Function Navigator() As String
        Dim Liste As New List(Of String)
        For Each k As TreeNode In MDIMain.DefInstance.TreeNavi.Nodes
            Liste.Add(CStr(k.Tag))
        Next
        Return String.Join(" ", Liste.ToArray())
    End Function

    <Fact>
    Public Sub Start_ohne_Hardlock_endet_im_Demomodus()
        Testumgebung.Starten()
        Assert.False(IO.File.Exists(ProgrammOrdner & "LastGenLock.dat"))
        ' "Suche wiederholen" searches again and shows dlgDemo once more; "Demo" ends the check.
        Testumgebung.LizenzpruefungBeantworten("Suchen", "Demo")
        Assert.Equal(2, Testumgebung.DialogeBeantwortet)
        Assert.True(DemoModus)
        Assert.False(CurrHardlockOK)
        Assert.Equal("-", LastGenFreischaltungen.SollSerienNummer)
        Assert.False(LastGenFreischaltungen.Schalter(98) Or LastGenFreischaltungen.Schalter(99))
        Assert.Equal("D E M O M O D U S", UserInfo.BenutzerName)
        ' After DatenReset the main window shows childBasis, the only screen in the navigator.
        Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild)
        Assert.Equal("1", Navigator())
    End Sub

    <Theory>
    <InlineData("DIN EN", False, 0, False, True, "1")>
    <InlineData("DIN EN", False, 2, False, False, "1 9")>
    <InlineData("ÖNORM", False, 0, True, False, "1 2 3 4")>
    <InlineData("ÖNORM", True, 0, True, True, "1 2 3 4 9")>
    Public Sub NaviAkualisieren_schaltet_Masken_nach_Lastarten_und_Norm(ByVal Norm As String, ByVal Regelschnee As Boolean, ByVal Schneeanh As Integer, ByVal WindDach As Boolean, ByVal WindWand As Boolean, ByVal Erwartet As String)
        Testumgebung.Starten()
        LastGenDaten.Zusatzoptionen = Norm
        LastGenDaten.LastDach_Regelschnee = Regelschnee
        LastGenDaten.LastDach_Schneeanh = Schneeanh
        LastGenDaten.LastDach_Windsog = WindDach
        LastGenDaten.LastWand_Winddruck = WindWand
        NaviAktualisieren()
        NavigationIni(0)
        Assert.Equal(Erwartet, Masken())
        Assert.Equal(Erwartet, Navigator())
        ' Roof wind loads wait for their calculation before printing.
        Assert.Equal(Not WindDach, MDIMain.DefInstance.cmdDrucken.Enabled)
    End Sub

    <Fact>
    Public Sub NaviPerButton_und_zurueck_weiter_gehen_ueber_eingeschaltete_Masken()
        Testumgebung.Starten()
        Dim Basis As childBasis = Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild)
        Basis.CheckLastDachSR.Checked = True
        ' Only a check: nothing before childBasis, the snow screen after it; markiert stays.
        Assert.True(NaviPerButton(-1, True))
        Assert.False(NaviPerButton(1, True))
        Assert.Equal(1, musrNavigation.markiert)
        ' "weiter" skips the switched-off screens 2 to 8.
        Basis.ButtonWeiter.PerformClick()
        Assert.Equal(9, musrNavigation.markiert)
        Dim Schnee As childRegelschneelast = Assert.IsType(Of childRegelschneelast)(MDIMain.DefInstance.ActiveMdiChild)
        Assert.Equal(9, CInt(MDIMain.DefInstance.TreeNavi.SelectedNode.Tag))
        Assert.True(NaviPerButton(1, True))
        Assert.False(Schnee.ButtonWeiter.Enabled)
        Schnee.ButtonZurueck.PerformClick()
        Assert.Equal(1, musrNavigation.markiert)
        Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild)
    End Sub

    <Fact>
    Public Sub childBasis_Wahl_erreicht_LastGenDaten_und_Navigator()
        Testumgebung.Starten()
        Dim f As childBasis = Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild)
        f.RadioÖNORM.Checked = True
        f.CheckWindDach.Checked = True
        Assert.Equal("ÖNORM", LastGenDaten.Zusatzoptionen)
        Assert.True(LastGenDaten.LastDach_Winddruck And LastGenDaten.LastDach_Windsog)
        Assert.Equal("1 2 3 4", Navigator())
        Assert.True(f.ButtonWeiter.Enabled)

        ' Gebäude -> freistehend -> Vordach -> Gebäude: the building gets the free-standing shape
        ' back, less 10.
        DateiGeaendert = False
        f.RadioFreistehend.Checked = True
        Assert.True(DateiGeaendert)
        Dim Frei As Integer = CInt(LastGenWindDaten.Dachform)
        Assert.InRange(Frei, 14, 17)
        f.RadioVordach.Checked = True
        Assert.Equal(8, CInt(LastGenWindDaten.Dachform))
        Assert.False(f.CheckWindWand.Enabled)
        f.RadioHalle.Checked = True
        Assert.Equal(Frei - 10, CInt(LastGenWindDaten.Dachform))
        Assert.True(f.CheckWindWand.Enabled)
        ' Vordach -> freistehend: the building's shape plus 10 again.
        f.RadioVordach.Checked = True
        f.RadioFreistehend.Checked = True
        Assert.Equal(Frei, CInt(LastGenWindDaten.Dachform))
    End Sub

    <Fact>
    Public Sub Normwechsel_von_OENORM_gibt_den_Standort_eines_neuen_Projekts()
        Testumgebung.Starten()
        Dim f As childBasis = Assert.IsType(Of childBasis)(MDIMain.DefInstance.ActiveMdiChild)
        f.RadioÖNORM.Checked = True
        ' What the Austrian site screen leaves: vb 28 m/s, category 3, zone 7 with its sk, 1304 m,
        ' a row of the Austrian table.
        LastGenWindDaten.Windzone = 28000 : LastGenWindDaten.Gelaendekategorie = 3
        LastGenWindDaten.StaudruckVerfahrenVereinfacht = False
        For i As Integer = 0 To 8
            LastGenSchneeDaten(i).Zone = 7 : LastGenSchneeDaten(i).sk = 7.15
        Next
        LastGenDaten.HuNN = 1304 : LastGenDaten.OrtIndex = 5
        LastGenDaten_Zusatzwerte_DaWa.Standort_InfoString = "Wien"
        LastGenWindDaten.DNG = 25 : LastGenSchneeDaten(0).DNG = 25
        DateiGeaendert = False

        f.RadioDINEN.Checked = True
        Assert.True(DateiGeaendert)
        Assert.Equal("DIN EN", LastGenDaten.Zusatzoptionen)
        Assert.Equal(0, LastGenDaten.HuNN) : Assert.Equal(56897, LastGenDaten.OrtIndex)
        Assert.Equal(3, LastGenSchneeDaten(8).Zone) : Assert.Equal(0.85, LastGenSchneeDaten(8).sk, 2)
        ' Zone 2 inland, simplified, h = 10 m.
        StaudruckErmitteln()
        Assert.Equal(0.65, LastGenWindDaten.Staudruck, 2)
        ' The roof inputs stay.
        Assert.Equal(25.0F, LastGenWindDaten.DNG) : Assert.Equal(25.0F, LastGenSchneeDaten(0).DNG)
        ' Back to ÖNORM: the old Austrian place is not printed.
        f.RadioÖNORM.Checked = True
        Assert.True(String.IsNullOrEmpty(GeodatenAccess.GeoDatenInfoStr(LastGenDaten.OrtIndex)))
    End Sub

End Class
