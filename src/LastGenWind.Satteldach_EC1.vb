' Fills the shared LastGenWindDaten tables of pressure coefficients from the roof pitch DNG: one
' table of positive values, cpD_Dach, and two tables of negative values, cp10_DachWand and
' cp1_DachWand, each with a matching zone label in BereichBez. The pitch is clamped to 5–75
' degrees and falls into one of five bands, with ends at 5, 15, 30, 45, 60 and 75 degrees. For
' each zone entry, InPol receives the band's two ends, the value at each end, and the pitch.
' Entries 1–6 carry labels ending in ".90" and entries 7–12 labels ending in ".0", and both blocks
' are copied to entries 13–24. When Zusammenfassen is set, each zone's two directions are merged
' into one value and the copies are redone.
Partial Module LastGenWind

    ''' <summary>
    ''' Takes no arguments and returns nothing: every result is written in place into
    ''' LastGenWindDaten, so each of the four arrays must accept indices 1 to 24.
    ''' </summary>
    Public Sub cpWert_Satteldach_EC1()
        Dim i As Integer, j As Integer, k As Integer, m As Integer, n As Integer, g As Integer
        Dim dn As Double, tmp As Single
        Dim ind As Integer, iind As Integer
        ' Works on a copy, so the clamping below leaves the stored DNG unchanged.
        dn = LastGenWindDaten.DNG
        ' Clamping means InPol is only ever given a pitch inside the band whose ends it receives;
        ' DNG = 3 is handled exactly like 5, and DNG = 80 exactly like 75.
        If dn < 5 Then dn = 5
        If dn > 75 Then dn = 75

        ' 15 is inclusive here while the later tests are strict, so a pitch of exactly 15 uses
        ' this band, 30 uses the 30–45 band, 45 the 45–60 band and 60 the last band.
        If dn <= 15 Then 'Dachneigung kleiner gleich 15° (lineare Interpolation)
            LastGenWindDaten.cpD_Dach(1) = 0
            LastGenWindDaten.cpD_Dach(2) = LastGenWindDaten.cpD_Dach(1)
            LastGenWindDaten.cpD_Dach(3) = 0
            LastGenWindDaten.cpD_Dach(4) = 0
            LastGenWindDaten.cpD_Dach(5) = 0
            LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5)
            ' If InPol interpolates linearly, as the band comment says, dn = 10 gives (−1.6 +
            ' −1.3) / 2 = −1.45 here, and dn = 5 gives −1.6.
            LastGenWindDaten.cp10_DachWand(1) = InPol(5.0#, -1.6, 15.0#, -1.3, dn)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(3) = InPol(5.0#, -1.3, 15.0#, -1.3, dn)
            LastGenWindDaten.cp10_DachWand(4) = InPol(5.0#, -0.7, 15.0#, -0.6, dn)
            LastGenWindDaten.cp10_DachWand(5) = InPol(5.0#, -0.6, 15.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            ' The second suction table uses the same index layout as cp10_DachWand but has its own
            ' end values.
            LastGenWindDaten.cp1_DachWand(1) = InPol(5.0#, -2.2, 15.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(3) = InPol(5.0#, -2.0, 15.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(4) = InPol(5.0#, -1.2, 15.0#, -1.2, dn)
            LastGenWindDaten.cp1_DachWand(5) = InPol(5.0#, -0.6, 15.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' The ".0" block, entries 7–12, follows in the same order: pressure first, then
            ' cp10_DachWand, then cp1_DachWand.
            LastGenWindDaten.cpD_Dach(7) = InPol(5.0#, 0.0, 15.0#, 0.2, dn)
            LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(9) = InPol(5.0#, 0.0, 15.0#, 0.2, dn)
            LastGenWindDaten.cpD_Dach(10) = InPol(5.0#, 0.0, 15.0#, 0.2, dn)
            LastGenWindDaten.cpD_Dach(11) = 0
            LastGenWindDaten.cpD_Dach(12) = InPol(5.0#, 0.2, 0.0#, 0.2, dn)
            LastGenWindDaten.cp10_DachWand(7) = InPol(5.0#, -1.7, 15.0#, -0.9, dn)
            LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(9) = InPol(5.0#, -1.2, 15.0#, -0.8, dn)
            LastGenWindDaten.cp10_DachWand(10) = InPol(5.0#, -0.6, 15.0#, -0.3, dn)
            LastGenWindDaten.cp10_DachWand(11) = InPol(5.0#, -0.6, 15.0#, -0.4, dn)
            LastGenWindDaten.cp10_DachWand(12) = InPol(5.0#, -0.6, 15.0#, -1.0, dn)
            LastGenWindDaten.cp1_DachWand(7) = InPol(5.0#, -2.5, 15.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(9) = InPol(5.0#, -2.0, 15.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(10) = InPol(5.0#, -1.2, 15.0#, -0.3, dn)
            LastGenWindDaten.cp1_DachWand(11) = InPol(5.0#, -0.6, 15.0#, -0.4, dn)
            LastGenWindDaten.cp1_DachWand(12) = InPol(5.0#, -0.6, 15.0#, -1.5, dn)

        ElseIf dn < 30 Then 'Dachneigung kleiner 30°
            ' Above 15 degrees, the ".90" pressures are zeroed in a loop rather than set one by
            ' one, so every band leaves cpD_Dach(1) to (6) at zero.
            For i = 1 To 6
                LastGenWindDaten.cpD_Dach(i) = 0
            Next i
            ' Each lower end repeats the 15-degree end of the first band, so cp10_DachWand(1)
            ' starts here at −1.3, where the first band stops.
            LastGenWindDaten.cp10_DachWand(1) = InPol(15.0#, -1.3, 30.0#, -1.1, dn)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(3) = InPol(15.0#, -1.3, 30.0#, -1.4, dn)
            LastGenWindDaten.cp10_DachWand(4) = InPol(15.0#, -0.6, 30.0#, -0.8, dn)
            LastGenWindDaten.cp10_DachWand(5) = InPol(15.0#, -0.5, 30.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(15.0#, -2.0, 30.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(3) = InPol(15.0#, -2.0, 30.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(4) = InPol(15.0#, -1.2, 30.0#, -1.2, dn)
            LastGenWindDaten.cp1_DachWand(5) = InPol(15.0#, -0.5, 30.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            LastGenWindDaten.cpD_Dach(7) = InPol(15.0#, 0.2, 30.0#, 0.7, dn)
            LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(9) = InPol(15.0#, 0.2, 30.0#, 0.7, dn)
            LastGenWindDaten.cpD_Dach(10) = InPol(15.0#, 0.2, 30.0#, 0.4, dn)
            LastGenWindDaten.cpD_Dach(11) = 0
            LastGenWindDaten.cpD_Dach(12) = 0
            LastGenWindDaten.cp10_DachWand(7) = InPol(15.0#, -0.9, 30.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(9) = InPol(15.0#, -0.8, 30.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(10) = InPol(15.0#, -0.3, 30.0#, -0.2, dn)
            LastGenWindDaten.cp10_DachWand(11) = InPol(15.0#, -0.4, 30.0#, -0.4, dn)
            LastGenWindDaten.cp10_DachWand(12) = InPol(15.0#, -1.0, 30.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(7) = InPol(15.0#, -2.0, 30.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(9) = InPol(15.0#, -1.5, 30.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(10) = InPol(15.0#, -0.3, 30.0#, -0.2, dn)
            LastGenWindDaten.cp1_DachWand(11) = InPol(15.0#, -0.4, 30.0#, -0.4, dn)
            LastGenWindDaten.cp1_DachWand(12) = InPol(15.0#, -1.5, 30.0#, -0.5, dn)

        ElseIf dn < 45 Then 'Dachneigung kleiner 45°
            ' Many entries in this band get the same value at both ends, for example −1.1 and −1.1
            ' for cp10_DachWand(1), so they stay constant across 30–45 degrees.
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(j) = 0
            Next j
            LastGenWindDaten.cp10_DachWand(1) = InPol(30.0#, -1.1, 45.0#, -1.1, dn)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(3) = InPol(30.0#, -1.4, 45.0#, -1.4, dn)
            LastGenWindDaten.cp10_DachWand(4) = InPol(30.0#, -0.8, 45.0#, -0.9, dn)
            LastGenWindDaten.cp10_DachWand(5) = InPol(30.0#, -0.5, 45.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(30.0#, -1.5, 45.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(3) = InPol(30.0#, -2.0, 45.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(4) = InPol(30.0#, -1.2, 45.0#, -1.2, dn)
            LastGenWindDaten.cp1_DachWand(5) = InPol(30.0#, -0.5, 45.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' From 30 degrees, the F and G pressures are a fixed 0.7, which equals the 30-degree
            ' end value of the previous band, instead of an InPol result.
            LastGenWindDaten.cpD_Dach(7) = 0.7
            LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(9) = 0.7
            LastGenWindDaten.cpD_Dach(10) = InPol(30.0#, 0.4, 45.0#, 0.6, dn)
            LastGenWindDaten.cpD_Dach(11) = 0
            LastGenWindDaten.cpD_Dach(12) = 0
            LastGenWindDaten.cp10_DachWand(7) = InPol(30.0#, -0.5, 45.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(9) = InPol(30.0#, -0.5, 45.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(10) = InPol(30.0#, -0.2, 45.0#, -0.2, dn)
            LastGenWindDaten.cp10_DachWand(11) = InPol(30.0#, -0.4, 45.0#, -0.2, dn)
            LastGenWindDaten.cp10_DachWand(12) = InPol(30.0#, -0.5, 45.0#, -0.3, dn)
            LastGenWindDaten.cp1_DachWand(7) = InPol(30.0#, -1.5, 45.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(9) = InPol(30.0#, -1.5, 45.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(10) = InPol(30.0#, -0.2, 45.0#, -0.2, dn)
            LastGenWindDaten.cp1_DachWand(11) = InPol(30.0#, -0.4, 45.0#, -0.2, dn)
            LastGenWindDaten.cp1_DachWand(12) = InPol(30.0#, -0.5, 45.0#, -0.3, dn)

        ElseIf dn < 60 Then 'Dachneigung kleiner 60°
            ' The "45–60" band repeats the structure of the band above; only the end values
            ' change.
            For k = 1 To 6
                LastGenWindDaten.cpD_Dach(k) = 0
            Next k
            LastGenWindDaten.cp10_DachWand(1) = InPol(45.0#, -1.1, 60.0#, -1.1, dn)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(3) = InPol(45.0#, -1.4, 60.0#, -1.2, dn)
            LastGenWindDaten.cp10_DachWand(4) = InPol(45.0#, -0.9, 60.0#, -0.8, dn)
            LastGenWindDaten.cp10_DachWand(5) = InPol(45.0#, -0.5, 60.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(45.0#, -1.5, 60.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(3) = InPol(45.0#, -2.0, 60.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(4) = InPol(45.0#, -1.2, 60.0#, -1.0, dn)
            LastGenWindDaten.cp1_DachWand(5) = InPol(45.0#, -0.5, 60.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            LastGenWindDaten.cpD_Dach(7) = 0.7
            LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(9) = 0.7
            LastGenWindDaten.cpD_Dach(10) = InPol(45.0#, 0.6, 60.0#, 0.7, dn)
            LastGenWindDaten.cpD_Dach(11) = 0
            LastGenWindDaten.cpD_Dach(12) = 0
            ' From 45 degrees, the ".0" suction entries for F, G and H are zero in both tables;
            ' only I (11) and J (12) keep negative values.
            LastGenWindDaten.cp10_DachWand(7) = 0
            LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(9) = 0
            LastGenWindDaten.cp10_DachWand(10) = 0
            LastGenWindDaten.cp10_DachWand(11) = InPol(45.0#, -0.2, 60.0#, -0.2, dn)
            LastGenWindDaten.cp10_DachWand(12) = InPol(45.0#, -0.3, 60.0#, -0.3, dn)
            LastGenWindDaten.cp1_DachWand(7) = 0
            LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(9) = 0
            LastGenWindDaten.cp1_DachWand(10) = 0
            LastGenWindDaten.cp1_DachWand(11) = InPol(45.0#, -0.2, 60.0#, -0.2, dn)
            LastGenWindDaten.cp1_DachWand(12) = InPol(45.0#, -0.3, 60.0#, -0.3, dn)

        Else '60° <= dn <= 75°
            ' This branch covers 60 to 75 inclusive. Because 75 is the upper clamp, no pitch can
            ' fall outside the five bands.
            For m = 1 To 6
                LastGenWindDaten.cpD_Dach(m) = 0
            Next m
            LastGenWindDaten.cp10_DachWand(1) = InPol(60.0#, -1.1, 75.0#, -1.1, dn)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(3) = InPol(60.0#, -1.2, 75.0#, -1.2, dn)
            LastGenWindDaten.cp10_DachWand(4) = InPol(60.0#, -0.8, 75.0#, -0.8, dn)
            LastGenWindDaten.cp10_DachWand(5) = InPol(60.0#, -0.5, 75.0#, -0.5, dn)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(60.0#, -1.5, 75.0#, -1.5, dn)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(3) = InPol(60.0#, -2.0, 75.0#, -2.0, dn)
            LastGenWindDaten.cp1_DachWand(4) = InPol(60.0#, -1.0, 75.0#, -1.0, dn)
            LastGenWindDaten.cp1_DachWand(5) = InPol(60.0#, -0.5, 75.0#, -0.5, dn)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' In the last band, all three ".0" pressures F, G and H run between 0.7 at 60 degrees
            ' and 0.8 at 75.
            LastGenWindDaten.cpD_Dach(7) = InPol(60.0#, 0.7, 75.0#, 0.8, dn)
            LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(9) = InPol(60.0#, 0.7, 75.0#, 0.8, dn)
            LastGenWindDaten.cpD_Dach(10) = InPol(60.0#, 0.7, 75.0#, 0.8, dn)
            LastGenWindDaten.cpD_Dach(11) = 0
            LastGenWindDaten.cpD_Dach(12) = 0
            LastGenWindDaten.cp10_DachWand(7) = 0
            LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp10_DachWand(9) = 0
            LastGenWindDaten.cp10_DachWand(10) = 0
            LastGenWindDaten.cp10_DachWand(11) = InPol(60.0#, -0.2, 75.0#, -0.2, dn)
            LastGenWindDaten.cp10_DachWand(12) = InPol(60.0#, -0.3, 75.0#, -0.3, dn)
            LastGenWindDaten.cp1_DachWand(7) = 0
            LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7)  ' vorläufig bis zur Verifizierung
            LastGenWindDaten.cp1_DachWand(9) = 0
            LastGenWindDaten.cp1_DachWand(10) = 0
            LastGenWindDaten.cp1_DachWand(11) = InPol(60.0#, -0.2, 75.0#, -0.2, dn)
            LastGenWindDaten.cp1_DachWand(12) = InPol(60.0#, -0.3, 75.0#, -0.3, dn)
        End If

        ' This call comes after all twelve base entries are set and before labelling and copying.
        ' The copies to 13–24 therefore take entries 1–12 as they stand after it.
        BugfixVerstaerker()

        ' The bands never write BereichBez, so every pitch gets the same twelve labels before any
        ' merging.
        LastGenWindDaten.BereichBez(1) = "F.90"
        LastGenWindDaten.BereichBez(2) = "F.90"
        LastGenWindDaten.BereichBez(3) = "G.90"
        LastGenWindDaten.BereichBez(4) = "H.90"
        LastGenWindDaten.BereichBez(5) = "I.90"
        LastGenWindDaten.BereichBez(6) = "I.90"
        LastGenWindDaten.BereichBez(7) = "F.0"
        LastGenWindDaten.BereichBez(8) = "F.0"
        LastGenWindDaten.BereichBez(9) = "G.0"
        LastGenWindDaten.BereichBez(10) = "H.0"
        LastGenWindDaten.BereichBez(11) = "I.0"
        LastGenWindDaten.BereichBez(12) = "J"
        ' Copies the ".90" block 1–6 to 13–18 in all four arrays, labels included; for example,
        ' cp10_DachWand(13) becomes cp10_DachWand(1).
        For g = 1 To 6
            LastGenWindDaten.cpD_Dach(12 + g) = LastGenWindDaten.cpD_Dach(g)
            LastGenWindDaten.cp10_DachWand(12 + g) = LastGenWindDaten.cp10_DachWand(g)
            LastGenWindDaten.cp1_DachWand(12 + g) = LastGenWindDaten.cp1_DachWand(g)
            LastGenWindDaten.BereichBez(12 + g) = LastGenWindDaten.BereichBez(g)
        Next g
        ' Copies the ".0" block 7–12 to 19–24. 24 is the highest index this routine writes.
        For n = 1 To 6
            LastGenWindDaten.cpD_Dach(18 + n) = LastGenWindDaten.cpD_Dach(6 + n)
            LastGenWindDaten.cp10_DachWand(18 + n) = LastGenWindDaten.cp10_DachWand(6 + n)
            LastGenWindDaten.cp1_DachWand(18 + n) = LastGenWindDaten.cp1_DachWand(6 + n)
            LastGenWindDaten.BereichBez(18 + n) = LastGenWindDaten.BereichBez(6 + n)
        Next n
        ' Merging gives each zone's ".90" and ".0" entries one shared value. In both suction
        ' tables the smaller, more negative value is kept, while the pressure is taken from the
        ' ".0" entry. Entry 12, J, is not merged and keeps its label.
        If LastGenWindDaten.Zusammenfassen = True Then
            LastGenWindDaten.BereichBez(1) = "F"
            LastGenWindDaten.BereichBez(2) = "F"
            LastGenWindDaten.BereichBez(7) = "F"
            LastGenWindDaten.BereichBez(8) = "F"
            ' Only entries 1 and 7 are compared; 2 and 8 are overwritten. For example, −1.45 at
            ' index 1 and −1.3 at index 7 give tmp = −1.45 for all four F entries: 1, 2, 7 and 8.
            tmp = LastGenWindDaten.cp10_DachWand(1)
            If LastGenWindDaten.cp10_DachWand(7) < tmp Then tmp = LastGenWindDaten.cp10_DachWand(7)
            LastGenWindDaten.cp10_DachWand(1) = tmp
            LastGenWindDaten.cp10_DachWand(2) = tmp
            LastGenWindDaten.cp10_DachWand(7) = tmp
            LastGenWindDaten.cp10_DachWand(8) = tmp
            ' Same minimum rule for the second suction table, applied independently. F can
            ' therefore take its cp10 value from one direction and its cp1 value from the other.
            tmp = LastGenWindDaten.cp1_DachWand(1)
            If LastGenWindDaten.cp1_DachWand(7) < tmp Then tmp = LastGenWindDaten.cp1_DachWand(7)
            LastGenWindDaten.cp1_DachWand(1) = tmp
            LastGenWindDaten.cp1_DachWand(2) = tmp
            LastGenWindDaten.cp1_DachWand(7) = tmp
            LastGenWindDaten.cp1_DachWand(8) = tmp
            ' The F pressure is copied from entry 7 without a comparison, so the ".90" pressure is
            ' discarded rather than weighed.
            tmp = LastGenWindDaten.cpD_Dach(7)
            LastGenWindDaten.cpD_Dach(1) = tmp
            LastGenWindDaten.cpD_Dach(2) = tmp
            LastGenWindDaten.cpD_Dach(7) = tmp
            LastGenWindDaten.cpD_Dach(8) = tmp
            LastGenWindDaten.BereichBez(3) = "G"
            LastGenWindDaten.BereichBez(9) = "G"
            ' G has a single entry per direction (3 and 9), so only those two are compared and
            ' written.
            tmp = LastGenWindDaten.cp10_DachWand(3)
            If LastGenWindDaten.cp10_DachWand(9) < tmp Then tmp = LastGenWindDaten.cp10_DachWand(9)
            LastGenWindDaten.cp10_DachWand(3) = tmp
            LastGenWindDaten.cp10_DachWand(9) = tmp
            tmp = LastGenWindDaten.cp1_DachWand(3)
            If LastGenWindDaten.cp1_DachWand(9) < tmp Then tmp = LastGenWindDaten.cp1_DachWand(9)
            LastGenWindDaten.cp1_DachWand(3) = tmp
            LastGenWindDaten.cp1_DachWand(9) = tmp
            ' The G pressure, and the H pressure further down, come from the ".0" entries 9 and
            ' 10; those entries themselves stay as they were.
            LastGenWindDaten.cpD_Dach(3) = LastGenWindDaten.cpD_Dach(9)
            LastGenWindDaten.BereichBez(4) = "H"
            LastGenWindDaten.BereichBez(10) = "H"
            ' H follows the G pattern with entries 4 and 10; for example, −0.6 and −0.3 leave −0.6
            ' in both.
            tmp = LastGenWindDaten.cp10_DachWand(4)
            If LastGenWindDaten.cp10_DachWand(10) < tmp Then tmp = LastGenWindDaten.cp10_DachWand(10)
            LastGenWindDaten.cp10_DachWand(4) = tmp
            LastGenWindDaten.cp10_DachWand(10) = tmp
            tmp = LastGenWindDaten.cp1_DachWand(4)
            If LastGenWindDaten.cp1_DachWand(10) < tmp Then tmp = LastGenWindDaten.cp1_DachWand(10)
            LastGenWindDaten.cp1_DachWand(4) = tmp
            LastGenWindDaten.cp1_DachWand(10) = tmp
            LastGenWindDaten.cpD_Dach(4) = LastGenWindDaten.cpD_Dach(10)
            LastGenWindDaten.BereichBez(5) = "I"
            LastGenWindDaten.BereichBez(6) = "I"
            LastGenWindDaten.BereichBez(11) = "I"
            tmp = LastGenWindDaten.cp10_DachWand(5)
            If LastGenWindDaten.cp10_DachWand(11) < tmp Then tmp = LastGenWindDaten.cp10_DachWand(11)
            LastGenWindDaten.cp10_DachWand(5) = tmp
            LastGenWindDaten.cp10_DachWand(6) = tmp
            LastGenWindDaten.cp10_DachWand(11) = tmp
            tmp = LastGenWindDaten.cp1_DachWand(5)
            If LastGenWindDaten.cp1_DachWand(11) < tmp Then tmp = LastGenWindDaten.cp1_DachWand(11)
            LastGenWindDaten.cp1_DachWand(5) = tmp
            LastGenWindDaten.cp1_DachWand(6) = tmp
            LastGenWindDaten.cp1_DachWand(11) = tmp
            ' Every pitch band sets cpD_Dach(11) to zero, and entries 5, 6 and 11 all take
            ' whatever value it holds at this point.
            tmp = LastGenWindDaten.cpD_Dach(11)
            LastGenWindDaten.cpD_Dach(5) = tmp
            LastGenWindDaten.cpD_Dach(6) = tmp
            LastGenWindDaten.cpD_Dach(11) = tmp
            ' The mirror loops run again because the first copy to entries 13 to 24 happened
            ' before merging. Without them the second roof half would keep the unmerged
            ' coefficients, pressures and the ".90"/".0" labels.
            For ind = 1 To 6
                LastGenWindDaten.cpD_Dach(12 + ind) = LastGenWindDaten.cpD_Dach(ind)
                LastGenWindDaten.cp10_DachWand(12 + ind) = LastGenWindDaten.cp10_DachWand(ind)
                LastGenWindDaten.cp1_DachWand(12 + ind) = LastGenWindDaten.cp1_DachWand(ind)
                LastGenWindDaten.BereichBez(12 + ind) = LastGenWindDaten.BereichBez(ind)
            Next ind
            ' After this loop, labels 19–24 read F, F, G, H, I, J, matching the merged entries
            ' 7–12.
            For iind = 1 To 6
                LastGenWindDaten.cpD_Dach(18 + iind) = LastGenWindDaten.cpD_Dach(6 + iind)
                LastGenWindDaten.cp10_DachWand(18 + iind) = LastGenWindDaten.cp10_DachWand(6 + iind)
                LastGenWindDaten.cp1_DachWand(18 + iind) = LastGenWindDaten.cp1_DachWand(6 + iind)
                LastGenWindDaten.BereichBez(18 + iind) = LastGenWindDaten.BereichBez(6 + iind)
            Next iind
        End If
    End Sub

End Module
