Partial Module LastGenWind

    ''' <summary>
    ''' The building height h while a canopy runs as its special case; LastGenWindDaten.h then holds
    ''' the reference height h'. Outside the special case it holds h as found on activation.
    ''' </summary>
    Public Backup_h As Single

    ''' <summary>
    ''' Number of hatch lines for the building in the canopy drawing; the print sets it for the
    ''' canopy and puts it back to 30.
    ''' </summary>
    Public nSchraffurenGebaeude As Single = 30

    ''' <summary>
    ''' True while LastGenWindDaten carries the mapped shape (Dachform 4 to 7 instead of 8 or 14 to
    ''' 17). Sonderfall_Dachform stays set after the mapping is undone, so screens and print can
    ''' still tell the special case.
    ''' </summary>
    Private SonderfallAktiv As Boolean

    ''' <summary>
    ''' The straight line through (x1, y1) and (x2, y2), read at x. Nothing is clamped, and x1 may
    ''' be larger than x2. Where x1 = x2 the line has no slope and y1 is returned.
    ''' </summary>
    Public Function InPol(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x As Double) As Single
        If x1 = x2 Then Return CSng(y1)
        Return CSng(y1 + (x - x1) * (y2 - y1) / (x2 - x1))
    End Function

    ''' <summary>
    ''' Rounds to the nearest value with the given number of decimals; halves go away from zero.
    ''' </summary>
    Public Function Runden(ByVal Wert As Double, ByVal Stellen As Integer) As Double
        Return Math.Round(Wert, Stellen, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' aktiv = True maps a canopy (Dachform 8) to Dachform 4 and a free-standing roof (14 to 17)
    ''' to Dachform 4 to 7, with Sonderfall_Dachform set and the real shape in Backup_Dachform; for
    ''' the canopy h takes the reference height h' (hp) and Backup_h keeps the building height. Any
    ''' other shape clears Sonderfall_Dachform. aktiv = False undoes the mapping. Calls while the
    ''' mapping is already in the requested state change nothing.
    ''' </summary>
    Public Sub Sonderfall_Dachform_aktivieren(ByVal aktiv As Boolean)
        If aktiv Then
            If SonderfallAktiv Then Exit Sub
            Backup_Dachform = LastGenWindDaten.Dachform
            Backup_h = LastGenWindDaten.h
            Select Case LastGenWindDaten.Dachform
                Case 8
                    Sonderfall_Dachform = True
                    LastGenWindDaten.Dachform = 4
                    LastGenWindDaten.h = LastGenWindDaten.hp
                Case 14 To 17
                    Sonderfall_Dachform = True
                    LastGenWindDaten.Dachform = LastGenWindDaten.Dachform - 10
                Case Else
                    Sonderfall_Dachform = False
            End Select
            SonderfallAktiv = Sonderfall_Dachform
        Else
            If Not SonderfallAktiv Then Exit Sub
            LastGenWindDaten.Dachform = Backup_Dachform
            LastGenWindDaten.h = Backup_h
            SonderfallAktiv = False
        End If
    End Sub

    ''' <summary>
    ''' Used by the print around the canopy's geometry lines: True gives LastGenWindDaten the
    ''' canopy's own Dachform 8, False the mapped Dachform 4 again. Sonderfall_Dachform, h and the
    ''' canopy sizes (r = h1, hp = h', LF = d1, BF = b1) are left as they are. Only acts while a
    ''' canopy is mapped.
    ''' </summary>
    Public Sub Sonderfall_Vordach_aktivieren(ByVal aktiv As Boolean)
        If Not (SonderfallAktiv And Backup_Dachform = 8) Then Exit Sub
        If aktiv Then
            LastGenWindDaten.Dachform = 8
        Else
            LastGenWindDaten.Dachform = 4
        End If
    End Sub

    '*****************************************************************************************
    'SATTEL * FIRST PARALLEL ZUR KURZEN SEITE
    ''' <summary>
    ''' Free-standing duopitch and trough roofs (Backup_Dachform 16, 17) take their own table.
    ''' </summary>
    Public Sub cpWert_SattelFirstParallelZuKurzerSeite()
        If Sonderfall_Dachform And Backup_Dachform >= 10 Then
            cpWert_Satteldach_freistehend_EC1()
        ElseIf Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Or Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
            cpWert_Satteldach_EC1()
        Else
            cpWert_Satteldach_DIN1055()
        End If
    End Sub

    ''' <summary>
    ''' Free-standing duopitch roof, or trough roof with a negative pitch, after DIN EN 1991-1-4
    ''' Table 7.7 (cp,net): DNG from -20 to +30 degrees, linear between the rows (0 degrees between
    ''' -5 and +5). As in cpWert_Pultdach_freistehend_EC1 the pressure (max, all blockages) goes
    ''' into cpD_Dach and the suction, the worse of the blockages hp and r between min at 0 and
    ''' min at 1, into cp10_DachWand and cp1_DachWand; B and C together as "B/C" (slot 3), A (slot
    ''' 4) and D at the ridge (slot 6), alike in all four directions.
    ''' </summary>
    Public Sub cpWert_Satteldach_freistehend_EC1()
        ' Pitch, then zones A, B, C, D for max (all blockages), min at 0 and min at 1.
        Dim Tabelle(,) As Single = { _
            {-20, 0.8, 1.6, 0.6, 1.7, -0.9, -1.3, -1.6, -0.6, -1.5, -2.4, -2.4, -0.6}, _
            {-15, 0.6, 1.5, 0.7, 1.4, -0.8, -1.3, -1.6, -0.6, -1.6, -2.7, -2.6, -0.6}, _
            {-10, 0.6, 1.4, 0.8, 1.1, -0.8, -1.3, -1.5, -0.6, -1.6, -2.7, -2.6, -0.6}, _
            {-5, 0.5, 1.5, 0.8, 0.8, -0.7, -1.3, -1.6, -0.6, -1.5, -2.4, -2.4, -0.6}, _
            {5, 0.6, 1.8, 1.3, 0.4, -0.6, -1.4, -1.4, -1.1, -1.3, -2.0, -1.8, -1.5}, _
            {10, 0.7, 1.8, 1.4, 0.4, -0.7, -1.5, -1.4, -1.4, -1.3, -2.0, -1.8, -1.8}, _
            {15, 0.9, 1.9, 1.4, 0.4, -0.9, -1.7, -1.4, -1.8, -1.3, -2.2, -1.6, -2.1}, _
            {20, 1.1, 1.9, 1.5, 0.4, -1.2, -1.8, -1.4, -2.0, -1.4, -2.2, -1.6, -2.1}, _
            {25, 1.2, 1.9, 1.6, 0.5, -1.4, -1.9, -1.4, -2.0, -1.4, -2.0, -1.5, -2.0}, _
            {30, 1.3, 1.9, 1.6, 0.7, -1.4, -1.9, -1.4, -2.0, -1.4, -1.8, -1.4, -2.0}}
        Dim dng As Double = Math.Max(-20, Math.Min(30, LastGenWindDaten.DNG))
        Dim z, i, k As Integer
        Dim W(12), Druck(4), Sog(4) As Single

        ' A row's pitch belongs to the band below it.
        Do While z < Tabelle.GetUpperBound(0) - 1 AndAlso dng > Tabelle(z + 1, 0)
            z = z + 1
        Loop
        For k = 1 To 12
            W(k) = InPol(Tabelle(z, 0), Tabelle(z, k), Tabelle(z + 1, 0), Tabelle(z + 1, k), dng)
        Next k
        For k = 1 To 4
            Druck(k) = W(k)
            Sog(k) = BeruecksichtigeVersperrung(W(4 + k), W(8 + k))
        Next k

        For i = 0 To 18 Step 6
            For k = 1 To 6
                LastGenWindDaten.BereichBez(i + k) = ""
            Next k
            LastGenWindDaten.cpD_Dach(i + 3) = Math.Max(Druck(2), Druck(3))
            LastGenWindDaten.cp10_DachWand(i + 3) = Math.Min(Sog(2), Sog(3))
            LastGenWindDaten.BereichBez(i + 3) = "B/C"
            LastGenWindDaten.cpD_Dach(i + 4) = Druck(1)
            LastGenWindDaten.cp10_DachWand(i + 4) = Sog(1)
            LastGenWindDaten.BereichBez(i + 4) = "A"
            LastGenWindDaten.cpD_Dach(i + 6) = Druck(4)
            LastGenWindDaten.cp10_DachWand(i + 6) = Sog(4)
            LastGenWindDaten.BereichBez(i + 6) = "D"
        Next i

        ' siehe "Mitteilung BAM 26" Seite 5; rows 13-18 then take rows 1-6 as they stand.
        BugfixVerstaerker()
        For i = 1 To 24
            LastGenWindDaten.cp1_DachWand(i) = LastGenWindDaten.cp10_DachWand(i)
        Next i
        For i = 1 To 6
            LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(i)
            LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(i)
            LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(i)
        Next i
    End Sub

    ''' <summary>
    ''' Builds the short-side case and reorders its blocks as the mono-pitch twin does: new block 1
    ''' is old block 4, new blocks 2 and 4 are old block 1, new block 3 is old block 2. The layout
    ''' 90°, 0°, 90°, 0° becomes 0°, 90°, 0°, 90°.
    ''' </summary>
    Public Sub cpWert_SattelFirstParallelZuLangerSeite()
        cpWert_SattelFirstParallelZuKurzerSeite()
        BloeckeFuerLangeSeiteUmordnen()
    End Sub

    ''' <summary>
    ''' Coefficient for a loaded area of A m² between cp1 (A up to 1 m²) and cp10 (A from 10 m²):
    ''' cp1 - (cp1 - cp10) * log10(A). The sign is kept.
    ''' </summary>
    Public Function cpWert_Lasteinzugsflaechen(ByVal A As Single, ByVal cp10 As Single, ByVal cp1 As Single) As Single
        If A <= 1 Then Return cp1
        If A >= 10 Then Return cp10
        Return CSng(cp1 - (cp1 - cp10) * Math.Log10(A))
    End Function

    ''' <summary>
    ''' Fills WindsogDachGrafikParameter for the zone plans: the building size and, for each wind
    ''' direction A to D (slots 1-6, 7-12, 13-18, 19-24 of the unsorted roof arrays) and zone Fh,
    ''' Ft, G, H, I, J, its coefficient, label and rank. "Sog10" takes cp10, "Druck" cpD, anything
    ''' else (Sog1, Sog, nothing) cp1. The roof arrays in LastGenWindDaten (sorted or not) are left
    ''' as they were.
    ''' </summary>
    Public Sub WerteUebertragen(ByVal AnzTyp As String)
        Dim Modus As String = AnzTyp
        If Modus <> "Sog10" And Modus <> "Druck" Then Modus = "Sog1"

        Dim cp10_alt() As Single = LastGenWindDaten.cp10_DachWand
        Dim cp1_alt() As Single = LastGenWindDaten.cp1_DachWand
        Dim cpD_alt() As Single = LastGenWindDaten.cpD_Dach
        Dim Bez_alt() As String = LastGenWindDaten.BereichBez
        Dim nBereiche_alt As Integer = LastGenWindDaten.nBereiche

        ' cpWerteErmitteln gives LastGenWindDaten new arrays, so the old ones stay untouched.
        cpWerteErmitteln(False)
        OZ_Setzen(Modus)

        Dim W(24) As Single
        Dim Bz(24) As String
        Dim OZ(24) As Integer
        Dim i As Integer
        For i = 1 To 24
            Select Case Modus
                Case "Sog10"
                    W(i) = LastGenWindDaten.cp10_DachWand(i)
                Case "Druck"
                    W(i) = LastGenWindDaten.cpD_Dach(i)
                Case Else
                    W(i) = LastGenWindDaten.cp1_DachWand(i)
            End Select
            Bz(i) = LastGenWindDaten.BereichBez(i)
            OZ(i) = WindDachBer_OZ(i)
        Next i

        With WindsogDachGrafikParameter
            .Geb_B = LastGenWindDaten.B
            .Geb_L = LastGenWindDaten.L
            .Geb_H = LastGenWindDaten.h

            .Fh_WRA = W(1) : .Ft_WRA = W(2) : .G_WRA = W(3) : .H_WRA = W(4) : .I_WRA = W(5) : .J_WRA = W(6)
            .Fh_WRB = W(7) : .Ft_WRB = W(8) : .G_WRB = W(9) : .H_WRB = W(10) : .I_WRB = W(11) : .J_WRB = W(12)
            .Fh_WRC = W(13) : .Ft_WRC = W(14) : .G_WRC = W(15) : .H_WRC = W(16) : .I_WRC = W(17) : .J_WRC = W(18)
            .Fh_WRD = W(19) : .Ft_WRD = W(20) : .G_WRD = W(21) : .H_WRD = W(22) : .I_WRD = W(23) : .J_WRD = W(24)

            .Fh_WRA_Bez = Bz(1) : .Ft_WRA_Bez = Bz(2) : .G_WRA_Bez = Bz(3) : .H_WRA_Bez = Bz(4) : .I_WRA_Bez = Bz(5) : .J_WRA_Bez = Bz(6)
            .Fh_WRB_Bez = Bz(7) : .Ft_WRB_Bez = Bz(8) : .G_WRB_Bez = Bz(9) : .H_WRB_Bez = Bz(10) : .I_WRB_Bez = Bz(11) : .J_WRB_Bez = Bz(12)
            .Fh_WRC_Bez = Bz(13) : .Ft_WRC_Bez = Bz(14) : .G_WRC_Bez = Bz(15) : .H_WRC_Bez = Bz(16) : .I_WRC_Bez = Bz(17) : .J_WRC_Bez = Bz(18)
            .Fh_WRD_Bez = Bz(19) : .Ft_WRD_Bez = Bz(20) : .G_WRD_Bez = Bz(21) : .H_WRD_Bez = Bz(22) : .I_WRD_Bez = Bz(23) : .J_WRD_Bez = Bz(24)

            .Fh_WRA_OZ = OZ(1) : .Ft_WRA_OZ = OZ(2) : .G_WRA_OZ = OZ(3) : .H_WRA_OZ = OZ(4) : .I_WRA_OZ = OZ(5) : .J_WRA_OZ = OZ(6)
            .Fh_WRB_OZ = OZ(7) : .Ft_WRB_OZ = OZ(8) : .G_WRB_OZ = OZ(9) : .H_WRB_OZ = OZ(10) : .I_WRB_OZ = OZ(11) : .J_WRB_OZ = OZ(12)
            .Fh_WRC_OZ = OZ(13) : .Ft_WRC_OZ = OZ(14) : .G_WRC_OZ = OZ(15) : .H_WRC_OZ = OZ(16) : .I_WRC_OZ = OZ(17) : .J_WRC_OZ = OZ(18)
            .Fh_WRD_OZ = OZ(19) : .Ft_WRD_OZ = OZ(20) : .G_WRD_OZ = OZ(21) : .H_WRD_OZ = OZ(22) : .I_WRD_OZ = OZ(23) : .J_WRD_OZ = OZ(24)
        End With

        If cp10_alt IsNot Nothing Then
            LastGenWindDaten.cp10_DachWand = cp10_alt
            LastGenWindDaten.cp1_DachWand = cp1_alt
            LastGenWindDaten.cpD_Dach = cpD_alt
            LastGenWindDaten.BereichBez = Bez_alt
            LastGenWindDaten.nBereiche = nBereiche_alt
        End If
    End Sub

    ''' <summary>
    ''' Peak velocity pressure q in kN/m² into LastGenWindDaten.Staudruck, at the reference height
    ''' z = h, h + hp for a parapet roof (Dachform 1), and h' (hp) for a canopy that is not mapped
    ''' (while it is mapped, h already holds h'). "ÖNORM" uses ÖNORM B 1991-1-4; every other
    ''' setting uses DIN EN 1991-1-4 with NA, Annex NA.B, whose profiles DIN 1055-4 (10.2, 10.3,
    ''' Annex B) shares.
    ''' </summary>
    Public Sub StaudruckErmitteln()
        Dim z As Double = LastGenWindDaten.h
        If LastGenWindDaten.Dachform = 1 Then z = z + LastGenWindDaten.hp
        If LastGenWindDaten.Dachform = 8 Then z = LastGenWindDaten.hp

        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            LastGenWindDaten.Staudruck = CSng(BoeengeschwindigkeitsdruckAT(z))
        Else
            LastGenWindDaten.Staudruck = CSng(BoeengeschwindigkeitsdruckDE(z))
        End If
    End Sub

    ''' <summary>
    ''' DIN EN 1991-1-4/NA Annex NA.B and DIN 1055-4. Windzone 1 to 4 gives qb = 0.32, 0.39, 0.47,
    ''' 0.56 kN/m². Gelaendekategorie 1 to 3 are the mixed profiles (inland, coast and Baltic
    ''' islands, North Sea islands), 4 to 7 the categories I to IV. The simplified table (NA.B.3.2,
    ''' DIN 1055-4 10.2) covers the mixed profiles up to 25 m (North Sea islands up to 10 m);
    ''' elsewhere the profile formulas apply (NA.B.3.3 and Table NA.B.2, DIN 1055-4 10.3 and Annex
    ''' B). Above 800 m altitude q is raised by the factor 0.2 + HuNN / 1000.
    ''' </summary>
    Private Function BoeengeschwindigkeitsdruckDE(ByVal z As Double) As Double
        Dim WZ As Integer = LastGenWindDaten.Windzone
        If WZ < 1 Then WZ = 1
        If WZ > 4 Then WZ = 4
        Dim qbWerte() As Double = {0.32, 0.39, 0.47, 0.56}
        Dim qb As Double = qbWerte(WZ - 1)
        Dim GK As Integer = LastGenWindDaten.Gelaendekategorie
        Dim q As Double = 0

        If LastGenWindDaten.StaudruckVerfahrenVereinfacht And GK <= 3 Then
            q = StaudruckVereinfachtDE(WZ, GK, z)
        End If

        If q = 0 Then
            Select Case GK
                Case 2  'Mischprofil GK I/II: Küste und Inseln der Ostsee
                    If z <= 4 Then
                        q = 1.8 * qb
                    ElseIf z <= 50 Then
                        q = 2.3 * qb * (z / 10) ^ 0.27
                    Else
                        q = 2.6 * qb * (z / 10) ^ 0.19
                    End If
                Case 3  'Inseln der Nordsee
                    If z <= 2 Then
                        q = 1.1
                    Else
                        q = 1.5 * (z / 10) ^ 0.19
                    End If
                Case 4  'GK I
                    If z <= 2 Then q = 1.9 * qb Else q = 2.6 * qb * (z / 10) ^ 0.19
                Case 5  'GK II
                    If z <= 4 Then q = 1.7 * qb Else q = 2.1 * qb * (z / 10) ^ 0.24
                Case 6  'GK III
                    If z <= 8 Then q = 1.5 * qb Else q = 1.6 * qb * (z / 10) ^ 0.31
                Case 7  'GK IV
                    If z <= 16 Then q = 1.3 * qb Else q = 1.1 * qb * (z / 10) ^ 0.4
                Case Else  'Mischprofil GK II/III: Binnenland
                    If z <= 7 Then
                        q = 1.5 * qb
                    ElseIf z <= 50 Then
                        q = 1.7 * qb * (z / 10) ^ 0.37
                    Else
                        q = 2.1 * qb * (z / 10) ^ 0.24
                    End If
            End Select
        End If

        If Datei.LastGenDaten.HuNN > 800 Then q = q * (0.2 + Datei.LastGenDaten.HuNN / 1000)
        Return q
    End Function

    ''' <summary>
    ''' Table NA.B.3 (DIN 1055-4, Table 2): q for h up to 10 m, 18 m and 25 m. Returns 0 where the
    ''' table has no value (above 25 m, North Sea islands above 10 m, a coast row in zone 1, North
    ''' Sea islands outside zone 4).
    ''' </summary>
    Private Function StaudruckVereinfachtDE(ByVal WZ As Integer, ByVal GK As Integer, ByVal z As Double) As Double
        Dim Spalte As Integer
        If z <= 10 Then
            Spalte = 0
        ElseIf z <= 18 Then
            Spalte = 1
        ElseIf z <= 25 Then
            Spalte = 2
        Else
            Return 0
        End If

        ' Rows are the wind zones 1 to 4; a 0 marks a combination the table does not list.
        Dim Binnenland(,) As Double = {{0.5, 0.65, 0.75}, {0.65, 0.8, 0.9}, {0.8, 0.95, 1.1}, {0.95, 1.15, 1.3}}
        Dim KuesteOstsee(,) As Double = {{0, 0, 0}, {0.85, 1.0, 1.1}, {1.05, 1.2, 1.3}, {1.25, 1.4, 1.55}}

        Select Case GK
            Case 1
                Return Binnenland(WZ - 1, Spalte)
            Case 2
                Return KuesteOstsee(WZ - 1, Spalte)
            Case Else  'Inseln der Nordsee
                If WZ = 4 And Spalte = 0 Then Return 1.4
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' ÖNORM B 1991-1-4: q = qb * ce(z) with the power profiles of the categories II to IV, held
    ''' at z_min (5, 10, 15 m) below it. Other category codes count as II, as childStandortAT
    ''' treats them.
    ''' </summary>
    Private Function BoeengeschwindigkeitsdruckAT(ByVal z As Double) As Double
        Dim qb As Double = BasisgeschwindigkeitsdruckAT()
        Select Case LastGenWindDaten.Gelaendekategorie
            Case 3
                If z < 10 Then z = 10
                Return qb * 1.75 * (z / 10) ^ 0.29
            Case 4
                If z < 15 Then z = 15
                Return qb * 1.2 * (z / 10) ^ 0.38
            Case Else
                If z < 5 Then z = 5
                Return qb * 2.1 * (z / 10) ^ 0.24
        End Select
    End Function

    ''' <summary>
    ''' vb,0 in m/s: Windzone / 1000 (the site value from ÖNORM B 1991-1-4, Table A.1, or the user's
    ''' entry); in the simplified method from the altitude HuNN after Table A.2, without reading
    ''' Windzone.
    ''' </summary>
    Public Function BasiswindgeschwindigkeitAT() As Single
        If LastGenWindDaten.StaudruckVerfahrenVereinfacht Then
            ' Table A.2: vb,0 by altitude above sea level, up to and including each bound. These
            ' bands are written from memory of the norm and must be checked against its text.
            Dim HuNN As Integer = Datei.LastGenDaten.HuNN
            If HuNN <= 500 Then Return 25.0F
            If HuNN <= 1000 Then Return 26.5F
            If HuNN <= 1500 Then Return 28.0F
            If HuNN <= 2000 Then Return 29.5F
            Return 31.0F
        End If
        Return CSng(LastGenWindDaten.Windzone / 1000)
    End Function

    ''' <summary>
    ''' qb,0 = rho / 2 * vb,0² with rho = 1.25 kg/m³, in kN/m²; 25 m/s gives 0.39.
    ''' </summary>
    Public Function BasisgeschwindigkeitsdruckAT() As Single
        Dim vb As Double = BasiswindgeschwindigkeitAT()
        Return CSng(1.25 / 2 * vb * vb / 1000)
    End Function

    ''' <summary>
    ''' Wind data of a new project: a sharp-edged flat roof 10 m x 20 m x 10 m, wind zone 2 inland
    ''' with the simplified method, roof arrays 0..24, nine additional areas of 1 m² (none in use),
    ''' the wall copy reset and the special-case state cleared. Does not read Zusatzoptionen.
    ''' </summary>
    Public Sub LastGenWindDachIni()
        Dim i As Integer
        WindStandortIni()
        With LastGenWindDaten
            .Windlastermittlung_vereinfacht = True
            .Dachform = 0
            .B = 10
            .L = 20
            .h = 10
            .hp = 1
            .r = 1
            .DNG = 5
            .BF = 5
            .LF = 10
            .Staudruck = 0
            .nBereiche = 24
            ReDim .cp10_DachWand(24)
            ReDim .cp1_DachWand(24)
            ReDim .cpD_Dach(24)
            ReDim .BereichBez(24)
            .cpa_Druck = 0
            .cpa_Sog = 0
            .cpi_Druck = 0
            .cpi_Sog = 0
            .InnendruckOpt = 0
            .Zusammenfassen = True
            .cp_AnzZusatzflaechen_Dach = 0
            ReDim .cp_Zusatzflaechen_Dach(8)
            .cp_AnzZusatzflaechen_Wand = 0
            ReDim .cp_Zusatzflaechen_Wand(8)
            For i = 0 To 8
                .cp_Zusatzflaechen_Dach(i) = 1
                .cp_Zusatzflaechen_Wand(i) = 1
            Next i
        End With

        With LastGenWindDaten_Zusatzwerte_DaWa
            .nBereiche = 10
            ReDim .cp10_Wand(10)
            ReDim .cp1_Wand(10)
            ReDim .cpD_Wand(10)
            ReDim .BereichBez(10)
            .cpa_Druck = 0
            .cpa_Sog = 0
            .cpi_Druck = 0
            .cpi_Sog = 0
        End With

        SonderfallAktiv = False
        Sonderfall_Dachform = False
        Backup_Dachform = 0
        Backup_h = 0
        nSchraffurenGebaeude = 30
        Warnung_h_zu_d = False
    End Sub

    ''' <summary>
    ''' Site values of a new project: wind zone 2, inland, simplified method.
    ''' </summary>
    Public Sub WindStandortIni()
        With LastGenWindDaten
            .Windzone = 2
            .Windzone_geaendert = False
            .Gelaendekategorie = 1
            .StaudruckVerfahrenVereinfacht = True
        End With
    End Sub

End Module
