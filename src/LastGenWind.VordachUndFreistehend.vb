' Fills the shared LastGenWindDaten coefficient arrays cpD_Dach, cp10_DachWand, cp1_DachWand and
' BereichBez for two roof forms. Each public routine clamps its input ratios or angle and picks
' the table rows that bracket it. It combines the row values through InPol, writes the results
' into slots 1–6 and then lays out slots 7–24 as copies of that block. Both routines call
' BugfixVerstaerker in the middle of this layout and end with the same three-step rotation through
' slots 13–18. The caller must set r, LF and hp (canopy) or DNG, hp and r (free-standing) before
' the call, because each routine reads them from LastGenWindDaten.
Option Explicit On
Imports System.Math

Partial Module LastGenWind

    ''' <summary>
    ''' Works in two dimensions: inside each table row cpD and cpD0 are interpolated along lbd
    ''' between the columns lbd = 1 and lbd = 3.5, and the results of the two rows around phi are
    ''' then interpolated at phi. Slots 1–3 stay zero and slots 4–6 take zones A and B.
    ''' </summary>
    Public Sub cpWert_Vordach_EC1()

        ' Anmerkungen:
        ' Für den Bereich D ergeben sich hier positive Werte, da zwar von der Grundfrom "Dach" ausgegangen wird,
        ' womit alle anderen Bereiche Bereichen A-C entsprechen. Im EC gilt hier aber die Grundform "Einzel"
        ' womit Bereich D also in Bereich B+C übergeht und somit +0.7 statt -0.2 im Beispiel der Ränder beträgt!
        ' D gilt inkl Unterdruck

        'Ermittlung Fac
        Dim lbd As Single
        ' lbd is r over LF, forced into 1..3.5 because each row gives values only at those two
        ' ends. For example, r = 6 and LF = 1 give 6, which is cut to 3.5, so each lbd
        ' interpolation returns its right-hand column value.
        lbd = LastGenWindDaten.r / LastGenWindDaten.LF
        ' Vereinfachung: wie bei Vordach

        If lbd < 1 Then lbd = 1

        If lbd > 3.5 Then lbd = 3.5

        Dim phi As Single
        ' phi = r / hp is held to 0.1..1, the span of the table rows, so inputs outside it reuse
        ' the edge row.
        phi = LastGenWindDaten.r / LastGenWindDaten.hp

        If phi < 0.1 Then phi = 0.1
        If phi > 1 Then phi = 1

        Dim phiI(3) As Single
        ' phiI(1) is phi cut down to one decimal and phiI(2) the next tenth, capped at 1, so the
        ' two rows bracket phi. For example, phi = 0.35 gives rows 0.3 and 0.4.
        phiI(1) = Int(phi * 10) / 10
        phiI(2) = Runden(phiI(1) + 0.1, 1)
        If phiI(2) > 1 Then phiI(2) = 1
        ' phiI(3) keeps the exact phi as the target of the second interpolation. Index 0 of these
        ' arrays is not used.
        phiI(3) = phi

        Dim cpAI(3) As Single
        Dim cpBI(3) As Single
        Dim cpDI(3) As Single
        Dim cpD0I(3) As Single
        ' Only the two bracketing rows are looked up here. cpA and cpB are constants per row, and
        ' cpD and cpD0 depend on lbd. For example, row 0.4 with lbd = 1 gives cpD = -1 and cpD0 =
        ' -0.2.
        For i = 1 To 2
            Select Case phiI(i)
                ' The F suffix makes each label a Single like phiI, so a value such as 0.1F
                ' compares equal. A Double 0.1 would not match a widened Single 0.1.
                Case 0.1F
                    cpAI(i) = 1.1
                    cpDI(i) = InPol(1, -0.9, 3.5, -1.4, lbd)
                    cpBI(i) = 0.9
                    cpD0I(i) = InPol(1, -0.2, 3.5, -0.5, lbd)
                Case 0.2F
                    cpAI(i) = 0.8
                    cpDI(i) = InPol(1, -0.9, 3.5, -1.4, lbd)
                    cpBI(i) = 0.5
                    cpD0I(i) = InPol(1, -0.2, 3.5, -0.5, lbd)
                Case 0.3F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -0.9, 3.5, -1.4, lbd)
                    cpBI(i) = 0.4
                    cpD0I(i) = InPol(1, -0.2, 3.5, -0.5, lbd)
                Case 0.4F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1, 3.5, -1.5, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -0.2, 3.5, -0.5, lbd)
                Case 0.5F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1, 3.5, -1.5, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -0.2, 3.5, -0.5, lbd)
                Case 0.6F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1.1, 3.5, -1.6, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -0.4, 3.5, -0.7, lbd)
                Case 0.7F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1.2, 3.5, -1.7, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -0.7, 3.5, -1, lbd)
                Case 0.8F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1.4, 3.5, -1.9, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -1, 3.5, -1.3, lbd)
                Case 0.9F
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -1.7, 3.5, -2.2, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -1.3, 3.5, -1.6, lbd)
                Case 1
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -2, 3.5, -2.5, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -1.6, 3.5, -1.9, lbd)
                ' Case Else repeats the row for 1, so a value that matches no label gets the row-1
                ' coefficients.
                Case Else
                    cpAI(i) = 0.7
                    cpDI(i) = InPol(1, -2, 3.5, -2.5, lbd)
                    cpBI(i) = 0.3
                    cpD0I(i) = InPol(1, -1.6, 3.5, -1.9, lbd)
            End Select
        Next i

        ' Each column is interpolated between its two row values at the exact phi. With phi =
        ' 0.35, cpA stays 0.7 and cpB lies between 0.4 and 0.3.
        cpAI(3) = InPol(phiI(1), cpAI(1), phiI(2), cpAI(2), phiI(3))
        cpDI(3) = InPol(phiI(1), cpDI(1), phiI(2), cpDI(2), phiI(3))
        cpBI(3) = InPol(phiI(1), cpBI(1), phiI(2), cpBI(2), phiI(3))
        cpD0I(3) = InPol(phiI(1), cpD0I(1), phiI(2), cpD0I(2), phiI(3))

        ' Bereich A:
        LastGenWindDaten.cpD_Dach(1) = 0
        ' Slots 1–3 are zero, slot 4 holds zone A and slots 5 and 6 both hold zone B.
        LastGenWindDaten.cpD_Dach(2) = 0
        LastGenWindDaten.cpD_Dach(3) = 0 ' Druckbereich
        LastGenWindDaten.cpD_Dach(4) = cpAI(3) 'Sog
        LastGenWindDaten.cpD_Dach(5) = cpBI(3) 'C
        LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5) 'D

        LastGenWindDaten.cp10_DachWand(1) = 0
        LastGenWindDaten.cp10_DachWand(2) = 0
        LastGenWindDaten.cp10_DachWand(3) = 0 ' Druckbereich
        ' cp10 follows the same slot layout as cpD_Dach, with cpD in slot 4 and cpD0 in slots 5
        ' and 6.
        LastGenWindDaten.cp10_DachWand(4) = cpDI(3) 'Sog
        LastGenWindDaten.cp10_DachWand(5) = cpD0I(3) 'C
        LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'D

        ' Here cp1 copies cp10 only for slots 1–6, and before BugfixVerstaerker. The free-standing
        ' routine instead copies all 24 slots after that call.
        For i = 1 To 6
            LastGenWindDaten.cp1_DachWand(i) = LastGenWindDaten.cp10_DachWand(i)
        Next i
        ' Slots 7–12 and 19–24 are cleared so that the rotation below moves zeros, not values left
        ' in the shared arrays by an earlier run.
        For i = 7 To 12
            LastGenWindDaten.cpD_Dach(i) = 0
            LastGenWindDaten.cp1_DachWand(i) = 0
            LastGenWindDaten.cp10_DachWand(i) = 0
        Next i
        For i = 19 To 24
            LastGenWindDaten.cpD_Dach(i) = 0
            LastGenWindDaten.cp1_DachWand(i) = 0
            LastGenWindDaten.cp10_DachWand(i) = 0
        Next i

        ' siehe "Mitteilung BAM 26" Seite 5
        BugfixVerstaerker()

        ' Labels match the slots: A for slot 4, B for slots 5 and 6, and empty for every zeroed
        ' slot.
        LastGenWindDaten.BereichBez(1) = ""
        LastGenWindDaten.BereichBez(2) = ""
        LastGenWindDaten.BereichBez(3) = ""
        LastGenWindDaten.BereichBez(4) = "A"
        LastGenWindDaten.BereichBez(5) = "B"
        LastGenWindDaten.BereichBez(6) = "B"
        LastGenWindDaten.BereichBez(7) = ""
        LastGenWindDaten.BereichBez(8) = ""
        LastGenWindDaten.BereichBez(9) = ""
        LastGenWindDaten.BereichBez(10) = ""
        LastGenWindDaten.BereichBez(11) = ""
        LastGenWindDaten.BereichBez(12) = ""
        LastGenWindDaten.BereichBez(19) = ""
        LastGenWindDaten.BereichBez(20) = ""
        LastGenWindDaten.BereichBez(21) = ""
        LastGenWindDaten.BereichBez(22) = ""
        LastGenWindDaten.BereichBez(23) = ""
        LastGenWindDaten.BereichBez(24) = ""

        ' Reserve für Langseitenbelastung
        For i = 1 To 6
            ' This is a three-step rotation through slots 13–18. The old 7–12 is parked in 13–18,
            ' 19–24 moves into 7–12, and the parked values then go to 19–24, which swaps the two
            ' blocks. The order matters, because doing the steps in another order would overwrite
            ' one block before it is saved.
            LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(6 + i) 'Dach (Spiegelung)
            LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(6 + i)
            LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(6 + i)
            LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(6 + i)

            LastGenWindDaten.cpD_Dach(6 + i) = LastGenWindDaten.cpD_Dach(18 + i)
            LastGenWindDaten.cp10_DachWand(6 + i) = LastGenWindDaten.cp10_DachWand(18 + i)
            LastGenWindDaten.cp1_DachWand(6 + i) = LastGenWindDaten.cp1_DachWand(18 + i)
            LastGenWindDaten.BereichBez(6 + i) = LastGenWindDaten.BereichBez(18 + i)

            LastGenWindDaten.cpD_Dach(18 + i) = LastGenWindDaten.cpD_Dach(12 + i)
            LastGenWindDaten.cp10_DachWand(18 + i) = LastGenWindDaten.cp10_DachWand(12 + i)
            LastGenWindDaten.cp1_DachWand(18 + i) = LastGenWindDaten.cp1_DachWand(12 + i)
            LastGenWindDaten.BereichBez(18 + i) = LastGenWindDaten.BereichBez(12 + i)
        Next i

        For i = 1 To 6
            ' Slots 13–18 served only as scratch during the rotation and now receive a copy of
            ' slots 1–6.
            LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(i) 'Dach (Spiegelung)
            LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(i)
            LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(i)
            LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(i)
        Next i

    End Sub

    ''' <summary>
    ''' Looks up one pair of table columns from bands 5 wide in DNG. It blends the wall values for
    ''' obstruction through BeruecksichtigeVersperrung, keeps the roof maximum and the wall minimum
    ''' over zones B and C, and writes zone B/C to slot 3 and zone A to slot 4.
    ''' </summary>
    Public Sub cpWert_Pultdach_freistehend_EC1()

        ' Anmerkungen:
        ' Die Bereiche D und E ergeben sich erst zwei Blätter wiiter nach Vorderkante über Bereiche A moder B, siehe Abb.23 Bl.8
        ' Dort sind die Perzentilvatioenfaltoren durch den Bereich B berücksichtigt (Vorder- und Rückeite gefordert)
        ' Da im UK der Bereich D in Abb.23 gilt wird hier ein negatives Vorzeichen beibehalten.
        ' Für Wirkung auf nicht direkt dem Wind ausgesetzte Wandteile (seitliche Begrenzungen) gilt daher 0.7 statt -0.3
        ' ABER: die angegebenen Bereiche für D und E sind nur gültig bei Versperrung, siheh Abb.35 und Bsp. Abb24 Bl.21 !
        ' Beides berücksichtigt!

        ' Versperrung s.S.23

        Dim dng As Double
        ' DNG is clamped to 0..30, so negative inputs use the 0 column and larger ones the 30
        ' column.
        dng = LastGenWindDaten.DNG
        If dng < 0 Then dng = 0
        If dng > 30 Then dng = 30

        Dim bereichAD_Dach As Single
        Dim bereichBD_Dach As Single
        Dim bereichCD_Dach As Single
        Dim bereichD_Dach As Single
        Dim bereichAD10_Wand As Single
        Dim bereichBD10_Wand As Single
        Dim bereichCD10_Wand As Single
        Dim bereichD_Wand As Single
        Dim bereichE_Wand As Single
        Dim bereichcp10D_Dach As Single
        Dim bereichcp10D_Wand As Single

        ' Each branch interpolates between the columns at the ends of its band. A boundary value
        ' such as 5 takes the first branch and yields the column-5 values 0.8, 2.1, 1.3 and so on,
        ' which are the same start values of the next branch, so the bands join without jumps.
        If dng <= 5 Then
            bereichAD_Dach = InPol(0, 0.5, 5, 0.8, dng)
            bereichBD_Dach = InPol(0, 1.8, 5, 2.1, dng)
            bereichCD_Dach = InPol(0, 1.1, 5, 1.3, dng)
            bereichAD10_Wand = InPol(0, -0.6, 5, -1.1, dng)
            bereichBD10_Wand = InPol(0, -1.3, 5, -1.7, dng)
            bereichCD10_Wand = InPol(0, -1.4, 5, -1.8, dng)
            bereichD_Wand = InPol(0, -1.5, 5, -1.6, dng)
            bereichE_Wand = InPol(0, -1.8, 5, -2.2, dng)
            bereichcp10D_Dach = InPol(0, -2.2, 5, -2.5, dng)
        ElseIf dng <= 10 Then
            bereichAD_Dach = InPol(5, 0.8, 10, 1.2, dng)
            bereichBD_Dach = InPol(5, 2.1, 10, 2.4, dng)
            bereichCD_Dach = InPol(5, 1.3, 10, 1.6, dng)
            bereichAD10_Wand = InPol(5, -1.1, 10, -1.5, dng)
            bereichBD10_Wand = InPol(5, -1.7, 10, -2, dng)
            bereichCD10_Wand = InPol(5, -1.8, 10, -2.1, dng)
            ' In this band both columns of bereichD_Wand are -1.6, so the result is -1.6 for any
            ' dng from 5 to 10.
            bereichD_Wand = InPol(5, -1.6, 10, -1.6, dng)
            bereichE_Wand = InPol(5, -2.2, 10, -2.6, dng)
            bereichcp10D_Dach = InPol(5, -2.5, 10, -2.7, dng)
        ElseIf dng <= 15 Then
            bereichAD_Dach = InPol(10, 1.2, 15, 1.4, dng)
            bereichBD_Dach = InPol(10, 2.4, 15, 2.7, dng)
            bereichCD_Dach = InPol(10, 1.6, 15, 1.8, dng)
            bereichAD10_Wand = InPol(10, -1.5, 15, -1.8, dng)
            bereichBD10_Wand = InPol(10, -2, 15, -2.4, dng)
            bereichCD10_Wand = InPol(10, -2.1, 15, -2.5, dng)
            bereichD_Wand = InPol(10, -1.6, 15, -1.6, dng)
            bereichE_Wand = InPol(10, -2.6, 15, -2.9, dng)
            bereichcp10D_Dach = InPol(10, -2.7, 15, -3, dng)
        ElseIf dng <= 20 Then
            bereichAD_Dach = InPol(15, 1.4, 20, 1.7, dng)
            bereichBD_Dach = InPol(15, 2.7, 20, 2.9, dng)
            bereichCD_Dach = InPol(15, 1.8, 20, 2.1, dng)
            bereichAD10_Wand = InPol(15, -1.8, 20, -2.2, dng)
            bereichBD10_Wand = InPol(15, -2.4, 20, -2.8, dng)
            bereichCD10_Wand = InPol(15, -2.5, 20, -2.9, dng)
            bereichD_Wand = InPol(15, -1.6, 20, -1.6, dng)
            bereichE_Wand = InPol(15, -2.9, 20, -2.9, dng)
            bereichcp10D_Dach = InPol(15, -3, 20, -3, dng)
        ElseIf dng <= 25 Then
            bereichAD_Dach = InPol(20, 1.7, 25, 2, dng)
            bereichBD_Dach = InPol(20, 2.9, 25, 3.1, dng)
            bereichCD_Dach = InPol(20, 2.1, 25, 2.3, dng)
            bereichAD10_Wand = InPol(20, -2.2, 25, -2.6, dng)
            bereichBD10_Wand = InPol(20, -2.8, 25, -3.2, dng)
            bereichCD10_Wand = InPol(20, -2.9, 25, -3.2, dng)
            bereichD_Wand = InPol(20, -1.6, 25, -1.5, dng)
            bereichE_Wand = InPol(20, -2.9, 25, -2.5, dng)
            bereichcp10D_Dach = InPol(20, -3, 25, -2.8, dng)
        Else
            bereichAD_Dach = InPol(25, 2, 30, 2.2, dng)
            bereichBD_Dach = InPol(25, 3.1, 30, 3.2, dng)
            bereichCD_Dach = InPol(25, 2.3, 30, 2.4, dng)
            bereichAD10_Wand = InPol(25, -2.6, 30, -3, dng)
            bereichBD10_Wand = InPol(25, -3.2, 30, -3.8, dng)
            bereichCD10_Wand = InPol(25, -3.2, 30, -3.6, dng)
            bereichD_Wand = InPol(25, -1.5, 30, -1.5, dng)
            bereichE_Wand = InPol(25, -2.5, 30, -2.2, dng)
            bereichcp10D_Dach = InPol(25, -2.8, 30, -2.7, dng)
        End If

        Dim bereichAD_Wand As Single
        Dim bereichBD_Wand As Single
        Dim bereichCD_Wand As Single

        ' Druck Wand
        bereichAD_Wand = BeruecksichtigeVersperrung(bereichAD10_Wand, bereichD_Wand)
        bereichBD_Wand = BeruecksichtigeVersperrung(bereichBD10_Wand, bereichE_Wand)
        bereichCD_Wand = BeruecksichtigeVersperrung(bereichCD10_Wand, bereichcp10D_Dach)

        ' Slot 3 carries the envelope of zones B and C: the larger roof value and the more
        ' negative wall value. At dng = 0 the roof gets Max(1.8, 1.1) = 1.8.
        bereichD_Dach = Max(bereichBD_Dach, bereichCD_Dach)
        bereichcp10D_Wand = Min(bereichBD_Wand, bereichCD_Wand)

        LastGenWindDaten.cpD_Dach(1) = 0
        LastGenWindDaten.cpD_Dach(2) = 0
        ' Only slots 3 and 4 carry values here, and slots 1, 2, 5 and 6 are zero.
        LastGenWindDaten.cpD_Dach(3) = bereichD_Dach
        LastGenWindDaten.cpD_Dach(4) = bereichAD_Dach
        LastGenWindDaten.cpD_Dach(5) = 0
        LastGenWindDaten.cpD_Dach(6) = 0

        LastGenWindDaten.cp10_DachWand(1) = 0
        LastGenWindDaten.cp10_DachWand(2) = 0
        LastGenWindDaten.cp10_DachWand(3) = bereichcp10D_Wand
        LastGenWindDaten.cp10_DachWand(4) = bereichAD_Wand
        LastGenWindDaten.cp10_DachWand(5) = 0
        LastGenWindDaten.cp10_DachWand(6) = 0

        LastGenWindDaten.BereichBez(1) = ""
        LastGenWindDaten.BereichBez(2) = ""
        ' Slot 3 is labelled B/C because it holds the combined envelope of both zones.
        LastGenWindDaten.BereichBez(3) = "B/C"
        LastGenWindDaten.BereichBez(4) = "A"
        LastGenWindDaten.BereichBez(5) = ""
        LastGenWindDaten.BereichBez(6) = ""

        ' Kopie für Zeichnung
        For i = 1 To 6
            ' Slots 7–12 and 19–24 both start as copies of slots 1–6 before BugfixVerstaerker is
            ' called.
            LastGenWindDaten.cpD_Dach(6 + i) = LastGenWindDaten.cpD_Dach(i)
            LastGenWindDaten.cp10_DachWand(6 + i) = LastGenWindDaten.cp10_DachWand(i)
            LastGenWindDaten.BereichBez(6 + i) = LastGenWindDaten.BereichBez(i)
        Next i

        ' Reserve für Querneigungswert
        For i = 1 To 6
            LastGenWindDaten.cpD_Dach(18 + i) = LastGenWindDaten.cpD_Dach(i)
            LastGenWindDaten.cp10_DachWand(18 + i) = LastGenWindDaten.cp10_DachWand(i)
            LastGenWindDaten.BereichBez(18 + i) = LastGenWindDaten.BereichBez(i)
        Next i

        ' siehe "Mitteilung BAM 26" Seite 5
        BugfixVerstaerker()
        ' cp1 is copied from cp10 for all 24 slots after BugfixVerstaerker, so it takes whatever
        ' cp10 holds after that call.
        For i = 1 To 24
            LastGenWindDaten.cp1_DachWand(i) = LastGenWindDaten.cp10_DachWand(i)
        Next i

        For i = 1 To 6
            ' This is the same rotation as in the canopy routine, swapping 7–12 with 19–24 through
            ' 13–18. Both blocks were filled from 1–6 above, so the swap changes them only if they
            ' differ after BugfixVerstaerker.
            LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(6 + i)
            LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(6 + i)
            LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(6 + i)
            LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(6 + i)

            LastGenWindDaten.cpD_Dach(6 + i) = LastGenWindDaten.cpD_Dach(18 + i)
            LastGenWindDaten.cp10_DachWand(6 + i) = LastGenWindDaten.cp10_DachWand(18 + i)
            LastGenWindDaten.cp1_DachWand(6 + i) = LastGenWindDaten.cp1_DachWand(18 + i)
            LastGenWindDaten.BereichBez(6 + i) = LastGenWindDaten.BereichBez(18 + i)

            LastGenWindDaten.cpD_Dach(18 + i) = LastGenWindDaten.cpD_Dach(12 + i)
            LastGenWindDaten.cp10_DachWand(18 + i) = LastGenWindDaten.cp10_DachWand(12 + i)
            LastGenWindDaten.cp1_DachWand(18 + i) = LastGenWindDaten.cp1_DachWand(12 + i)
            LastGenWindDaten.BereichBez(18 + i) = LastGenWindDaten.BereichBez(12 + i)
        Next i

        For i = 1 To 6
            ' Scratch slots 13–18 are refilled with slots 1–6, the same final layout as in the
            ' canopy routine.
            LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(i)
            LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(i)
            LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(i)
            LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(i)
        Next i

    End Sub

    ''' <summary>
    ''' Interpolates between WertV0 at 0 and WertV1 at 1 twice, once at hp and once at r. It returns
    ''' the smaller result, or the larger one when andrueckend is True. For example, WertV0 = -0.6,
    ''' WertV1 = -1.5, hp = 0 and r = 1 give -0.6 and -1.5, and the function returns -1.5.
    ''' </summary>
    Private Function BeruecksichtigeVersperrung(ByVal WertV0 As Single, ByVal WertV1 As Single, Optional ByVal andrueckend As Boolean = False) As Single

        ' S.24 und Bild 29

        Dim phi As Single
        Dim r As Single

        ' hp and r are used directly as positions on the 0..1 axis and are not clamped here, so
        ' results outside that range depend on InPol.
        phi = LastGenWindDaten.hp
        r = LastGenWindDaten.r

        Dim Wert0 As Single
        Dim WertR As Single

        Wert0 = InPol(0, WertV0, 1, WertV1, phi)
        WertR = InPol(0, WertV0, 1, WertV1, r)

        ' With negative suction values, Min keeps the value of larger size, and Max does the same
        ' for positive pressure values when andrueckend is set.
        If andrueckend Then
            Return Max(Wert0, WertR)
        Else
            Return Min(Wert0, WertR)
        End If

    End Function

End Module
