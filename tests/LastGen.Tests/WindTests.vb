' Expected values are read from the tables the LastGenWind cp routines implement and from
' DIN EN 1991-1-4/NA Annex NA.B and ÖNORM B 1991-1-4 for q. BugfixVerstaerker shifts some
' coefficients by up to 8e-6, so values are compared to 1e-4.
Public Class WindTests

    ''' <summary>
    ''' Passes when Wert lies within Erwartet ± 0.0001, bounds included; for Erwartet -1.8 any value
    ''' from -1.8001 to -1.7999 is accepted.
    ''' </summary>
    Private Shared Sub Nah(ByVal Erwartet As Double, ByVal Wert As Double)
        Assert.InRange(Wert, Erwartet - 0.0001, Erwartet + 0.0001)
    End Sub

    ''' <summary>
    ''' Sets only norm, roof shape and pitch, turns merging off and fills cp10_DachWand,
    ''' cp1_DachWand, cpD_Dach and BereichBez through cpWerteErmitteln(False). h, hp, r, LF, B and L
    ''' keep whatever DatenReset or earlier lines in the same test left, so tests set them before
    ''' calling. The wall test calls cpWerteErmitteln(True) directly instead.
    ''' </summary>
    Private Shared Sub Dach(ByVal Norm As String, ByVal Dachform As Integer, ByVal DNG As Single)
        Datei.LastGenDaten.Zusatzoptionen = Norm
        LastGenWindDaten.Dachform = Dachform
        LastGenWindDaten.DNG = DNG
        LastGenWindDaten.Zusammenfassen = False
        cpWerteErmitteln(False)
    End Sub

    <Fact>
    Public Sub Flachdach_ScharfkantigUndAttika_JeNorm()
        ' Starten ends with DatenReset, so each test begins from the same project defaults
        ' whatever an earlier test changed.
        Testumgebung.Starten()
        Dach("DIN EN", 0, 0)
        ' Index 1 holds zone F: -1.8 and -2.5 are the same sharp-eave values the roof screen's
        ' table shows. Index 5 holds the interior value.
        Nah(-1.8, LastGenWindDaten.cp10_DachWand(1)) : Nah(-2.5, LastGenWindDaten.cp1_DachWand(1))
        Nah(-0.6, LastGenWindDaten.cp10_DachWand(5))
        Dach("ÖNORM", 0, 0)
        Nah(-0.2, LastGenWindDaten.cp10_DachWand(5)) : Nah(-0.6, LastGenWindDaten.cp1_DachWand(5))
        Assert.Equal("I", LastGenWindDaten.BereichBez(23))

        ' h and hp stay set for the rest of this test, so the ÖNORM call below also sees the
        ' parapet.
        LastGenWindDaten.h = 10 : LastGenWindDaten.hp = 0.25   ' hp/h = 0.025
        Dach("DIN EN", 1, 0)
        Nah(-1.6, LastGenWindDaten.cp10_DachWand(1)) : Nah(-1.8, LastGenWindDaten.cp1_DachWand(3))
        ' Halfway to hp/h = 0.025 the values lie halfway between the sharp eave and that row: cp10
        ' -1.8 to -1.6 gives -1.7; cp1 -2.5 to -2.2 gives -2.35.
        LastGenWindDaten.hp = 0.125                            ' hp/h = 0.0125
        Dach("DIN EN", 1, 0)
        Nah(-1.7, LastGenWindDaten.cp10_DachWand(1)) : Nah(-2.35, LastGenWindDaten.cp1_DachWand(1))
        Nah(-0.6, LastGenWindDaten.cp10_DachWand(5))
        Dach("ÖNORM", 1, 0)
        Nah(-0.2, LastGenWindDaten.cp10_DachWand(5))
        ' Zone I keeps cp10 -0.2 and cp1 -0.6 past hp/h = 0.025.
        LastGenWindDaten.hp = 0.5                              ' hp/h = 0.05
        Dach("ÖNORM", 1, 0)
        Nah(-0.2, LastGenWindDaten.cp10_DachWand(5)) : Nah(-0.6, LastGenWindDaten.cp1_DachWand(5))
    End Sub

    <Fact>
    Public Sub Pultdach_DinEnUndDin()
        Testumgebung.Starten()
        ' Monopitch labels carry the wind direction after the zone name. Index 1 is Fh at 90° and
        ' index 7 is F at 180°.
        Dach("DIN EN", 4, 15)
        Assert.Equal("Fh.90", LastGenWindDaten.BereichBez(1))
        Nah(-2.4, LastGenWindDaten.cp10_DachWand(1)) : Nah(-2.9, LastGenWindDaten.cp1_DachWand(1))
        Assert.Equal("F.180", LastGenWindDaten.BereichBez(7))
        Nah(-2.5, LastGenWindDaten.cp10_DachWand(7))
        Dach("DIN EN", 4, 20)
        Nah(-2.3, LastGenWindDaten.cp10_DachWand(1))
        ' Under DIN a pitch between rows is interpolated: 7.5° lies midway between the 5° and 10°
        ' rows.
        Dach("DIN", 4, 10)
        Nah(-2.2, LastGenWindDaten.cp10_DachWand(1))
        Dach("DIN", 4, 7.5)
        Nah(-2.15, LastGenWindDaten.cp10_DachWand(1))
    End Sub

    <Fact>
    Public Sub Satteldach_DinEnUndDin_LangeSeiteGedreht()
        Testumgebung.Starten()
        ' Shape 6 gives F -1.3 at 15° and -1.45 at 10° under DIN EN, and -1.4 at 10° under DIN.
        Dach("DIN EN", 6, 15)
        Nah(-1.3, LastGenWindDaten.cp10_DachWand(1))
        Assert.Equal("J", LastGenWindDaten.BereichBez(12))
        Dach("DIN EN", 6, 10)
        Nah(-1.45, LastGenWindDaten.cp10_DachWand(1))
        Dach("DIN", 6, 10)
        Nah(-1.4, LastGenWindDaten.cp10_DachWand(1))
        Dach("DIN", 6, 12.5)
        Nah(-1.35, LastGenWindDaten.cp10_DachWand(1))

        ' Ridge parallel to the long side: the 0° block comes first.
        Dach("DIN EN", 7, 15)
        ' With shape 7 the blocks hold six zones each: F.0 opens entries 1 to 6 and F.90 opens
        ' entries 7 onward.
        Assert.Equal("F.0", LastGenWindDaten.BereichBez(1))
        Nah(-0.9, LastGenWindDaten.cp10_DachWand(1))
        Assert.Equal("F.90", LastGenWindDaten.BereichBez(7))
        Nah(-1.3, LastGenWindDaten.cp10_DachWand(7))

        ' Merged directions: the second roof half (13 to 24) repeats the merged pressures too.
        For Each Norm As String In {"DIN EN", "DIN"}
            ' The fields are set here instead of through Dach, because Dach always turns merging
            ' off.
            Datei.LastGenDaten.Zusatzoptionen = Norm
            LastGenWindDaten.Dachform = 6 : LastGenWindDaten.DNG = 30
            LastGenWindDaten.Zusammenfassen = True
            cpWerteErmitteln(False)
            ' A positive first pressure means the comparison below checks real values, not just
            ' two runs of zeros.
            Assert.True(LastGenWindDaten.cpD_Dach(1) > 0)
            For i As Integer = 1 To 12
                Nah(LastGenWindDaten.cpD_Dach(i), LastGenWindDaten.cpD_Dach(12 + i))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Vordach_EigeneWerte_StaudruckBeiBezugshoehe()
        Testumgebung.Starten()
        ' Altitude 0 keeps q at the table value; the Staudruck test shows a higher HuNN raising
        ' it.
        Datei.LastGenDaten.HuNN = 0
        ' Here r acts as h1, hp as h' and LF as d1: 8/8 = 1 and 8/3.2 = 2.5, matching the ratios
        ' noted below.
        LastGenWindDaten.h = 20 : LastGenWindDaten.hp = 8 : LastGenWindDaten.r = 8 : LastGenWindDaten.LF = 3.2
        Dach("DIN EN", 8, 0)                                   ' h1/h' = 1 (both grid points 1), h1/d1 = 2.5
        Assert.Equal("A", LastGenWindDaten.BereichBez(4))
        Nah(0.7, LastGenWindDaten.cpD_Dach(4)) : Nah(-2.3, LastGenWindDaten.cp10_DachWand(4))
        Nah(0.3, LastGenWindDaten.cpD_Dach(5)) : Nah(-1.78, LastGenWindDaten.cp10_DachWand(5))
        ' Computing the canopy values leaves the shape at 8 and h at 20. It still sets
        ' Sonderfall_Dachform and keeps 8 in Backup_Dachform.
        Assert.Equal(8, LastGenWindDaten.Dachform)
        Assert.True(Sonderfall_Dachform)
        Assert.Equal(8.0F, Backup_Dachform)
        Assert.Equal(20.0F, LastGenWindDaten.h)

        LastGenWindDaten.r = 1.2 : LastGenWindDaten.LF = 1.2   ' h1/h' = 0.15, h1/d1 = 1
        Dach("DIN EN", 8, 0)
        Nah(0.95, LastGenWindDaten.cpD_Dach(4)) : Nah(-0.9, LastGenWindDaten.cp10_DachWand(4))
        Nah(0.7, LastGenWindDaten.cpD_Dach(5)) : Nah(-0.2, LastGenWindDaten.cp10_DachWand(5))

        ' q at h' = 8 m (0.65 kN/m², zone 2 inland, simplified), not at h = 20 m (0.90).
        StaudruckErmitteln()
        Nah(0.65, LastGenWindDaten.Staudruck)
        ' Activation switches the shape to 4 and saves h in Backup_h. q stays 0.65 either way.
        Sonderfall_Dachform_aktivieren(True)
        Assert.Equal(4, LastGenWindDaten.Dachform) : Assert.Equal(20.0F, Backup_h)
        StaudruckErmitteln()
        Nah(0.65, LastGenWindDaten.Staudruck)
        ' The canopy switch moves between 8 and 4 while the special case stays on. Only
        ' Sonderfall_Dachform_aktivieren(False) restores shape 8 and h = 20.
        Sonderfall_Vordach_aktivieren(True)
        Assert.Equal(8, LastGenWindDaten.Dachform)
        Sonderfall_Vordach_aktivieren(False)
        Assert.Equal(4, LastGenWindDaten.Dachform) : Assert.True(Sonderfall_Dachform)
        Sonderfall_Dachform_aktivieren(False)
        Assert.Equal(8, LastGenWindDaten.Dachform) : Assert.Equal(20.0F, LastGenWindDaten.h)
    End Sub

    <Fact>
    Public Sub Freistehend_PultUndSatteldach()
        Testumgebung.Starten()
        LastGenWindDaten.hp = 0 : LastGenWindDaten.r = 1       ' blockage 0 to 1
        ' Free-standing monopitch: index 3 is the edge zone B/C and index 4 is A, with pressure
        ' and suction per zone.
        Dach("DIN EN", 14, 10)
        Assert.Equal("A", LastGenWindDaten.BereichBez(4)) : Assert.Equal("B/C", LastGenWindDaten.BereichBez(3))
        Nah(1.2, LastGenWindDaten.cpD_Dach(4)) : Nah(-1.6, LastGenWindDaten.cp10_DachWand(4))
        Nah(2.4, LastGenWindDaten.cpD_Dach(3)) : Nah(-2.7, LastGenWindDaten.cp10_DachWand(3))
        Assert.Equal(14, LastGenWindDaten.Dachform) : Assert.True(Sonderfall_Dachform)
        Dach("DIN", 14, 7.5)
        Nah(1.0, LastGenWindDaten.cpD_Dach(4)) : Nah(2.25, LastGenWindDaten.cpD_Dach(3))

        ' Duopitch and trough, Table 7.7; suction at blockage 1 (the worse): +10° as tabulated, in
        ' every direction; a trough at -12.5° between the -15° and -10° rows.
        Dach("DIN EN", 17, 10)
        Assert.Equal(17, LastGenWindDaten.Dachform)
        ' Step 6 visits the four direction blocks (i = 0, 6, 12, 18). Each must carry the same
        ' labels and values.
        For i As Integer = 0 To 18 Step 6
            Assert.Equal("B/C", LastGenWindDaten.BereichBez(i + 3)) : Assert.Equal("A", LastGenWindDaten.BereichBez(i + 4)) : Assert.Equal("D", LastGenWindDaten.BereichBez(i + 6))
            Nah(0.7, LastGenWindDaten.cpD_Dach(i + 4)) : Nah(-1.3, LastGenWindDaten.cp1_DachWand(i + 4))
            Nah(1.8, LastGenWindDaten.cpD_Dach(i + 3)) : Nah(-2.0, LastGenWindDaten.cp10_DachWand(i + 3))
            Nah(0.4, LastGenWindDaten.cpD_Dach(i + 6)) : Nah(-1.8, LastGenWindDaten.cp10_DachWand(i + 6))
        Next
        Dach("DIN EN", 16, -12.5)
        Nah(0.6, LastGenWindDaten.cpD_Dach(4)) : Nah(-1.6, LastGenWindDaten.cp10_DachWand(4))
        Nah(1.45, LastGenWindDaten.cpD_Dach(3)) : Nah(-2.7, LastGenWindDaten.cp10_DachWand(3))
        Nah(1.25, LastGenWindDaten.cpD_Dach(6)) : Nah(-0.6, LastGenWindDaten.cp10_DachWand(6))
        ' Blockage 0 only (hp = 0, r = 0): the min row at 0.
        LastGenWindDaten.r = 0
        Dach("DIN EN", 16, -12.5)
        Nah(-0.8, LastGenWindDaten.cp10_DachWand(4)) : Nah(-1.55, LastGenWindDaten.cp10_DachWand(3))
    End Sub

    <Fact>
    Public Sub Wand_DinEnUndOenorm()
        Testumgebung.Starten()
        ' Wall values depend on h, B and L. Zusammenfassen is set by hand because Dach is not used
        ' for walls.
        LastGenWindDaten.h = 10 : LastGenWindDaten.B = 10 : LastGenWindDaten.L = 20
        LastGenWindDaten.Zusammenfassen = False
        Datei.LastGenDaten.Zusatzoptionen = "DIN EN"
        cpWerteErmitteln(True)
        Nah(-1.2, LastGenWindDaten.cp10_DachWand(1)) : Nah(-1.4, LastGenWindDaten.cp1_DachWand(1))
        Nah(0.8, LastGenWindDaten.cp10_DachWand(7))
        Nah(0.733333, LastGenWindDaten.cp10_DachWand(8)) : Nah(-0.366667, LastGenWindDaten.cp10_DachWand(10))

        Datei.LastGenDaten.Zusatzoptionen = "ÖNORM"
        cpWerteErmitteln(True)
        Nah(-0.31, LastGenWindDaten.cp10_DachWand(9)) : Nah(-0.3875, LastGenWindDaten.cp1_DachWand(9))
        Nah(-1.033333, LastGenWindDaten.cp10_DachWand(2))
        ' Wall zone labels come from LastGenWindDaten_Zusatzwerte_DaWa, not from
        ' LastGenWindDaten.BereichBez.
        Assert.Equal("E (Lee)", LastGenWindDaten_Zusatzwerte_DaWa.BereichBez(9))
    End Sub

    <Fact>
    Public Sub Staudruck_DinEnUndOenorm()
        Testumgebung.Starten()
        Datei.LastGenDaten.Zusatzoptionen = "DIN EN"
        Datei.LastGenDaten.HuNN = 300
        ' Under DIN EN, Windzone is the zone number. Under ÖNORM it holds the base speed times
        ' 1000.
        LastGenWindDaten.Windzone = 2 : LastGenWindDaten.Gelaendekategorie = 1
        LastGenWindDaten.Dachform = 0 : LastGenWindDaten.h = 12
        LastGenWindDaten.StaudruckVerfahrenVereinfacht = True
        StaudruckErmitteln()
        Nah(0.8, LastGenWindDaten.Staudruck)                  ' Table NA.B.3, 10 m < h <= 18 m
        LastGenWindDaten.Dachform = 1 : LastGenWindDaten.h = 9.5 : LastGenWindDaten.hp = 1
        StaudruckErmitteln()
        Nah(0.8, LastGenWindDaten.Staudruck)                  ' z = h + hp = 10.5 m
        LastGenWindDaten.Dachform = 0 : LastGenWindDaten.h = 20
        LastGenWindDaten.StaudruckVerfahrenVereinfacht = False
        StaudruckErmitteln()
        Nah(0.856830, LastGenWindDaten.Staudruck)             ' 1.7 * 0.39 * (20/10)^0.37
        Datei.LastGenDaten.HuNN = 1000
        StaudruckErmitteln()
        Nah(1.028196, LastGenWindDaten.Staudruck)             ' * (0.2 + 1000/1000)

        ' Dachform 0, h = 20, the exact procedure and HuNN = 1000 carry over from the DIN EN steps
        ' above.
        Datei.LastGenDaten.Zusatzoptionen = "ÖNORM"
        ' 25000 is read as vb = 25 m/s, as BasiswindgeschwindigkeitAT confirms.
        LastGenWindDaten.Windzone = 25000 : LastGenWindDaten.Gelaendekategorie = 3
        Nah(25.0, BasiswindgeschwindigkeitAT())
        Nah(0.390625, BasisgeschwindigkeitsdruckAT())         ' 1.25 / 2 * 25²
        StaudruckErmitteln()
        Nah(0.835789, LastGenWindDaten.Staudruck)             ' 0.390625 * 1.75 * (20/10)^0.29
    End Sub

    <Fact>
    Public Sub Lasteinzugsflaechen_1_5_10()
        Testumgebung.Starten()
        ' The arguments are area, cp10 and cp1. A = 1 gives cp1 and A = 10 gives cp10. Between
        ' them log10(A) interpolates: A = 5 gives -2.0 + 0.8 × 0.69897 = -1.440824.
        Nah(-2.0, cpWert_Lasteinzugsflaechen(1, -1.2, -2.0))
        Nah(-1.440824, cpWert_Lasteinzugsflaechen(5, -1.2, -2.0))
        Nah(-1.2, cpWert_Lasteinzugsflaechen(10, -1.2, -2.0))
    End Sub

    <Fact>
    Public Sub WerteUebertragen_FuelltGrafikOhneSortierungZuAendern()
        Testumgebung.Starten()
        ' The graphic parameters take their dimensions from B and L, and Geb_L is checked below.
        LastGenWindDaten.B = 10 : LastGenWindDaten.L = 20
        Dach("DIN EN", 4, 15)
        ' The value at index 3 is recorded after sorting. Afterwards the transfer must leave the
        ' count and this value unchanged, so it only reads the sorted arrays.
        BereicheSortieren()
        Dim Sortiert As Single = LastGenWindDaten.cp10_DachWand(3)
        WerteUebertragen("Sog10")
        With WindsogDachGrafik.WindsogDachGrafikParameter
            Assert.Equal(20.0F, .Geb_L)
            ' Slot A of Fh gets entry 1 (Fh.90, -2.4) and slot B gets F.180, the same labels the
            ' monopitch test reads.
            Assert.Equal("Fh.90", .Fh_WRA_Bez) : Nah(-2.4, .Fh_WRA)
            Assert.Equal("F.180", .Fh_WRB_Bez) : Assert.Equal(1, .Fh_WRB_OZ)
        End With
        Assert.Equal(11, LastGenWindDaten.nBereiche)
        Assert.Equal(Sortiert, LastGenWindDaten.cp10_DachWand(3))
    End Sub

End Class
