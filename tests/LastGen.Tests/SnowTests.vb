Imports System.Reflection

''' <summary>
''' Snow loads (LastGenSchnee) and the standard snow screen childRegelschneelast. Expected values
''' are worked by hand from DIN EN 1991-1-3 with NA:2019-04 and ÖNORM B 1991-1-3; sk is rounded to
''' 2 decimals by the program, other values are compared to 1e-3.
''' </summary>
Public Class SnowTests

    Private Shared Sub Nah(ByVal Erwartet As Double, ByVal Wert As Double)
        Assert.InRange(Wert, Erwartet - 0.001, Erwartet + 0.001)
    End Sub

    ''' <summary>
    ''' Record 0 as a drift of type Opt on a flat roof with sk, current record 0.
    ''' </summary>
    Private Shared Sub Anhaeufung(ByVal Norm As String, ByVal Opt As Integer, ByVal sk As Single, ByVal h As Single)
        LastGenDaten.Zusatzoptionen = Norm
        LastGenDaten.LastDach_Schneeanh = 1
        AktSchneeanhaufung = 0
        LastGenSchneeDaten(0).SA_Opt = Opt
        LastGenSchneeDaten(0).sk = sk
        LastGenSchneeDaten(0).SA_deltaH = h
    End Sub

    <Fact>
    Public Sub SchneeBoden_DeutscheZone2_und_OesterreichischeZone4()
        Testumgebung.Starten()
        ' DIN EN NA zone 2: sk = 0.25 + 1.91 ((A + 140) / 760)², at least 0.85.
        LastGenDaten.Zusatzoptionen = "DIN EN"
        For i As Integer = 0 To 8
            LastGenSchneeDaten(i).Zone = 3
        Next
        LastGenDaten.HuNN = 100          ' 0.25 + 1.91 * 0.0997 = 0.44 -> minimum 0.85
        SchneeBoden()
        Nah(0.85, LastGenSchneeDaten(0).sk)
        LastGenDaten.HuNN = 600          ' 0.25 + 1.91 * 0.9481 = 2.061
        SchneeBoden()
        Nah(2.06, LastGenSchneeDaten(0).sk) : Nah(2.06, LastGenSchneeDaten(8).sk)
        Assert.Equal("2", SLZInt_to_SLZStr(LastGenSchneeDaten(0).Zone))

        ' ÖNORM 2013 zone 4 (code 7, Z = 4.5): sk = (0.642 Z + 0.009) (1 + (A / 728)²).
        LastGenDaten.Zusatzoptionen = "ÖNORM_2013"
        For i As Integer = 0 To 8
            LastGenSchneeDaten(i).Zone = 7
        Next
        LastGenDaten.HuNN = 99           ' 2.898 * 1.01849 = 2.952
        SchneeBoden()
        Nah(2.95, LastGenSchneeDaten(0).sk)
        LastGenDaten.HuNN = 800          ' 2.898 * 2.20758 = 6.398
        SchneeBoden()
        Nah(6.4, LastGenSchneeDaten(0).sk)
        ' Zone 0, and always under ÖNORM 2022: the sk the user entered stays.
        LastGenSchneeDaten(0).Zone = 0
        LastGenSchneeDaten(0).sk = 1.23
        SchneeBoden()
        Nah(1.23, LastGenSchneeDaten(0).sk)
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        LastGenSchneeDaten(1).sk = 1.23
        SchneeBoden()
        Nah(1.23, LastGenSchneeDaten(1).sk)
    End Sub

    <Fact>
    Public Sub FormbeiwertMue1_Neigung_und_Abrutschen()
        Testumgebung.Starten()
        AktSchneeanhaufung = 0
        LastGenSchneeDaten(0).DNG = 20
        FormbeiwertMue1()
        Nah(0.8, LastGenSchneeDaten(0).Mue1)
        Assert.False(AbrutschenRelevant)
        LastGenSchneeDaten(0).DNG = 45   ' 0.8 (60 - 45) / 30
        FormbeiwertMue1()
        Nah(0.4, LastGenSchneeDaten(0).Mue1)
        Assert.True(AbrutschenRelevant)
        Assert.Contains("° = ", DruckBlock_Mue1)
        LastGenSchneeDaten(0).DNG = -45  ' sliding prevented: at least 0.8
        FormbeiwertMue1()
        Nah(0.8, LastGenSchneeDaten(0).Mue1)
        LastGenSchneeDaten(0).DNG = 65
        FormbeiwertMue1()
        Nah(0, LastGenSchneeDaten(0).Mue1)
    End Sub

    <Fact>
    Public Sub Formbeiwerte_GrosseDachflaeche_Solar_und_OENORM2013()
        Testumgebung.Starten()
        AktSchneeanhaufung = 0
        LastGenSchneeDaten(0).DNG = 5
        LastGenSchneeDaten(0).sk = 0.85
        ' DIN EN NA Gl. NA.5: B = 130 m -> 0.8 + 80 / 1000 = 0.88, with its footnote.
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = 130
        FormbeiwertMue1()
        Nah(0.88, LastGenSchneeDaten(0).Mue1)
        Assert.NotEqual("", LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt)
        ' From the floor plan (B = min(B, L) = 40 m): no surcharge.
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = -1
        LastGenWindDaten.B = 40 : LastGenWindDaten.L = 200
        FormbeiwertMue1()
        Nah(0.8, LastGenSchneeDaten(0).Mue1)
        ' ÖNORM 2022: the surcharge is the factor cA = 1 + (B - 50) / 800, μ1 stays.
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = 130
        FormbeiwertMue1()
        Nah(0.8, LastGenSchneeDaten(0).Mue1) : Nah(1.1, LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA)
        ' ÖNORM 2013: A0 = 7.5 m² and A1 = 3000 m² lie halfway, c0 = cA = 1.125.
        LastGenDaten.Zusatzoptionen = "ÖNORM_2013"
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A0 = 7.5
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A1 = 3000
        FormbeiwertMue1()
        Nah(1.125, LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_c0) : Nah(1.125, LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA)

        ' Solar array, DIN EN NA Gl. NA.4: μ5 = 2.0 h / sk between μ1 and 1.0, +10 % above 0.5 m.
        LastGenDaten.Zusatzoptionen = "DIN EN"
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = 0
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_hSolar = 0.4      ' 0.8 / 0.85 = 0.941
        FormbeiwertMue1() : FormbeiwertMue5(True)
        Nah(0.941, LastGenSchneeDaten(0).Mue1)
        Assert.NotEqual("", DruckBlock_Mue5)
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_hSolar = 0.6      ' 1.41 -> 1.0 -> 1.1
        FormbeiwertMue1() : FormbeiwertMue5(True)
        Nah(1.1, LastGenSchneeDaten(0).Mue1)
        LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_hSolar = -0.6     ' not considered
        FormbeiwertMue1() : FormbeiwertMue5(True)
        Nah(0.8, LastGenSchneeDaten(0).Mue1)
        Assert.Equal("", DruckBlock_Mue5)
        ' ÖNORM: hindered drift, μ5 = 1.0.
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        FormbeiwertMue1() : FormbeiwertMue5(True)
        Nah(1.0, LastGenSchneeDaten(0).Mue1)
    End Sub

    <Fact>
    Public Sub Hoehensprung_mit_Abrutschen_und_aussergewoehnlich()
        Testumgebung.Starten()
        Drucken.DruckBlock = New TypDruckBloecke    ' as on saving before any printout
        Anhaeufung("DIN EN", 1, 0.85, 1.5)
        LastGenSchneeDaten(0).SA_B1 = 10 : LastGenSchneeDaten(0).SA_B2 = 8 : LastGenSchneeDaten(0).SA_B1Stern = 6
        LastGenSchneeDaten(0).Norddeutschland = True
        AktSchneeanhaufung = 5
        SchneekeilBerechnen_komplett()
        Assert.Equal(5, AktSchneeanhaufung)
        ' ls = 2 h = 3 m -> 5 m; μs = 0.8 b1* / ls = 0.96; μw = 18 / 3 = 6 -> 2 * 1.5 / 0.85 - 0.96
        ' = 2.569; μs + μw = 3.529 -> 2.4 (NA.5).
        Nah(5, LastGenSchneeDaten(0).SA_LS)
        Nah(0.96, LastGenSchneeDaten(0).SA_MueS)
        Nah(2.569, LastGenSchneeDaten(0).SA_MueW)
        Nah(2.4, LastGenSchneeDaten(0).SA_Mue4)
        Nah(2.04, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelast)
        Nah(0.68, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MinSchneelast)
        ' Accidental, sAd = 2.3 sk: μw = 3 / 1.955 - 0.96, μ2 = 1.5345, with Cesl 3.529 -> 3.00.
        Nah(3.529, LastGenSchneeDaten(0).SA_Mue4a)
        Nah(3.0, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelastAussergewoehnlich)
        Nah(1.564, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MinSchneelastAussergewoehnlich)
        Assert.NotEqual("", Drucken.DruckBlock.SA_Mue4s(0))
        Assert.NotEqual("", Drucken.DruckBlock.SA_Mue1a(0))
    End Sub

    <Fact>
    Public Sub Wand_Kehle_Tonne_Traufe()
        Testumgebung.Starten()
        ' Wall: μ2 = 2.0 h / sk = 2 * 1.0 / 1.25 = 1.6 (0.8 .. 2.0), ls = 5 m.
        Anhaeufung("DIN EN", 2, 1.25, 1.0)
        SchneekeilBerechnen()
        Nah(1.6, LastGenSchneeDaten(0).SA_Mue2) : Nah(2.0, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelast)
        Nah(5, LastGenSchneeDaten(0).SA_LS)
        Assert.Equal(0.0F, LastGenSchneeDaten_Zusatzwerte_DaWa(0).SA_Mue2a)
        ' Multi-span: αM = (20 + 30) / 2 = 25° -> 0.8 + 0.8 * 25 / 30 = 1.467 (h = 2 m does not limit).
        Anhaeufung("DIN EN", 3, 0.85, 2.0)
        LastGenSchneeDaten(0).DNG1 = 20 : LastGenSchneeDaten(0).DNG2 = 30
        SchneekeilBerechnen()
        Nah(1.467, LastGenSchneeDaten(0).SA_Mue2)
        ' A shallow valley (h = 0.2 m) holds at most 2 * 0.2 / 0.85 + 0.8 = 1.271.
        LastGenSchneeDaten(0).SA_deltaH = 0.2
        SchneekeilBerechnen()
        Nah(1.271, LastGenSchneeDaten(0).SA_Mue2)
        ' Barrel: 0.2 + 10 h / b = 0.2 + 10 * 2 / 12 = 1.867 (≤ 2.0).
        Anhaeufung("DIN EN", 5, 0.85, 2.0)
        LastGenSchneeDaten(0).SA_B1 = 12
        SchneekeilBerechnen()
        Nah(1.867, LastGenSchneeDaten(0).SA_Mue2) : Nah(1.587, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelast)
        ' Eaves: s = 0.8 * 0.85 = 0.68, d = s / 3, k = min(3 / d, d * 3) = 0.68,
        ' Se = k s² / 3 = 0.1048 kN/m; accidental Se * 2.3² = 0.5545.
        Anhaeufung("DIN EN", 6, 0.85, 0)
        LastGenSchneeDaten(0).Norddeutschland = True
        SchneekeilBerechnen()
        Nah(0.1048, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelast)
        Nah(0.5545, LastGenSchneeDaten_Zusatzwerte_DaWa(0).MaxSchneelastAussergewoehnlich)
        Assert.NotEqual("", Drucken.DruckBlock.SA_Traufe(0))
    End Sub

    <Fact>
    Public Sub Regelschneelast_Dachneigung_erreicht_LastGenSchneeDaten()
        Testumgebung.Starten()
        LastGenDaten.HuNN = 0
        LastGenDaten.LastDach_Regelschnee = True
        NaviAktualisieren()
        musrNavigation.markiert = 9
        MDIMain.DefInstance.Anzeige()
        Dim f As childRegelschneelast = Assert.IsType(Of childRegelschneelast)(MDIMain.DefInstance.ActiveMdiChild)
        Nah(0.85, f.MibSk.Wert)

        ' The user types 45° and leaves the box.
        Dim Tippen = Sub(Box As ActiveXInputBox.MIFInputBox, Text As String)
                         Box.Text = Text
                         GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, New Object() {EventArgs.Empty})
                     End Sub
        Tippen(f.MibDNG, "45")
        For i As Integer = 0 To 8
            Nah(45, LastGenSchneeDaten(i).DNG)
        Next
        Nah(0.4, LastGenSchneeDaten(0).Mue1)
        Nah(0.4, f.MibMue1.Wert) : Nah(0.34, f.MibSk1.Wert)
        Assert.True(f.CheckUnbAbr.Visible)
        ' "Der Schnee kann unbehindert abrutschen" unchecked: sign of DNG(0), μ1 = 0.8.
        f.CheckUnbAbr.Checked = False
        Nah(-45, LastGenSchneeDaten(0).DNG)
        Nah(0.8, f.MibMue1.Wert)
        ' A new pitch keeps the choice.
        Tippen(f.MibDNG, "40")
        Nah(-40, LastGenSchneeDaten(0).DNG)
        Assert.False(f.CheckUnbAbr.Checked)

        ' Raised solar panels (up to 10°): the check and the height mark the project changed.
        Tippen(f.MibDNG, "5")
        DateiGeaendert = False
        f.CheckSolar.Checked = True
        Assert.True(DateiGeaendert)
        DateiGeaendert = False
        Tippen(f.Mib_hSolar, "1")
        Assert.True(DateiGeaendert)
        ' ÖNORM shows "Abwehen behindert" at any pitch: a steeper roof keeps it.
        LastGenDaten.Zusatzoptionen = "ÖNORM"
        Tippen(f.MibDNG, "20")
        Assert.True(f.CheckSolar.Checked)
        f.Close()
    End Sub

End Class
