Partial Module LastGenWind


    ''' <summary>
    ''' Fills slots 1 to 24 of cpD_Dach, cp10_DachWand, cp1_DachWand and BereichBez for the current
    ''' pitch, and writes every one of those slots on each call, so nothing from an earlier pitch or
    ''' an earlier merge survives. All four arrays must reach index 24 and DNG and Zusammenfassen
    ''' must be set beforehand. Index 0 is never touched.
    ''' </summary>
    Public Sub cpWert_Pultdach_EC1() 'Pultdach EC1
        ' temp carries the running minimum of each merge below. i, k and l are all Integer,
        ' because the As clause applies to every name listed before it.
        Dim j As Integer, i, k, l As Integer, temp As Single
        ' DN is a Double working copy of the Single DNG, so the clamp below never changes
        ' LastGenWindDaten.DNG.
        Dim DN As Double
        ' These locals refer to the arrays LastGenWindDaten holds at entry, so every write below
        ' lands in those shared arrays. Only DNG and Zusammenfassen on the next line are copied as
        ' values.
        Dim cpD_Dach() As Single = LastGenWindDaten.cpD_Dach, cp10_DachWand() As Single = LastGenWindDaten.cp10_DachWand, cp1_DachWand() As Single = LastGenWindDaten.cp1_DachWand
        Dim BereichBez() As String = LastGenWindDaten.BereichBez, DNG As Single = LastGenWindDaten.DNG, Zusammenfassen As Boolean = LastGenWindDaten.Zusammenfassen
        ' The pitch is clamped to the tabulated range of 5° to 75°, so flatter or steeper roofs
        ' get the values of the end column, e.g. a pitch of 2° gives cp10 for Fh.90 = -2.1.
        DN = DNG
        If DN < 5.0 Then DN = 5
        If DN > 75.0 Then DN = 75
        ' Each branch passes InPol the two neighbouring table pitches and their values. Pitch 15
        ' stays in this branch; 30, 45 and 60 fall into the branch that starts there. Read
        ' linearly, a pitch of 20 gives cp10(1) = -2.4 + (20 - 15) / 15 * 0.3 = -2.3.
        If DN <= 15.0 Then
            ' Below 15° no slot gets pressure except the 0° slots 7 to 12, which go from 0.0 at 5°
            ' to 0.2 at 15°.
            cpD_Dach(1) = 0.0 : cpD_Dach(2) = 0.0 : cpD_Dach(3) = 0.0 : cpD_Dach(4) = 0.0
            ' Every branch fills the paired slots of a zone from one value (6 from 5, 8 from 7, 11
            ' and 12 from 10, and the same for 20, 23 and 24). This keeps the pairs equal, which
            ' the merge relies on because it reads only the first slot of each pair.
            cpD_Dach(5) = 0.0 : cpD_Dach(6) = cpD_Dach(5)
            ' Read linearly, a pitch of 10 gives -2.1 + (10 - 5) / 10 * (-0.3) = -2.25.
            cp10_DachWand(1) = InPol(5.0, -2.1, 15.0, -2.4, DN)
            cp10_DachWand(2) = InPol(5.0, -2.1, 15.0, -1.6, DN)
            cp10_DachWand(3) = InPol(5.0, -1.8, 15.0, -1.9, DN)
            cp10_DachWand(4) = InPol(5.0, -0.6, 15.0, -0.8, DN)
            cp10_DachWand(5) = InPol(5.0, -0.5, 15.0, -0.7, DN)
            cp10_DachWand(6) = cp10_DachWand(5)
            cp1_DachWand(1) = InPol(5.0, -2.6, 15.0, -2.9, DN)
            ' Equal table values at both ends keep this slot at -2.4 for every pitch up to 15°.
            ' The same holds here for cp1 slots 4, 21 and 22 and for cp10 slot 21.
            cp1_DachWand(2) = InPol(5.0, -2.4, 15.0, -2.4, DN)
            cp1_DachWand(3) = InPol(5.0, -2.0, 15.0, -2.5, DN)
            cp1_DachWand(4) = InPol(5.0, -1.2, 15.0, -1.2, DN)
            cp1_DachWand(5) = InPol(5.0, -0.5, 15.0, -1.2, DN)
            cp1_DachWand(6) = cp1_DachWand(5)
            ' Slot 9 (G.0) gets the same pressure as F.0 in every branch, so the G merge, which
            ' reads cpD_Dach(9), ends up with the same pressure as F.
            cpD_Dach(7) = InPol(5.0, 0.0, 15.0, 0.2, DN)
            cpD_Dach(8) = cpD_Dach(7) : cpD_Dach(9) = cpD_Dach(7)
            cpD_Dach(10) = InPol(5.0, 0.0, 15.0, 0.2, DN)
            cpD_Dach(11) = cpD_Dach(10) : cpD_Dach(12) = cpD_Dach(10)
            ' Unlike the 90° block, the 0° suction weakens as the pitch grows, e.g. F.0 at 10°
            ' reads linearly as -1.7 + 5 / 10 * 0.8 = -1.3.
            cp10_DachWand(7) = InPol(5.0, -1.7, 15.0, -0.9, DN)
            cp10_DachWand(8) = cp10_DachWand(7)
            cp10_DachWand(9) = InPol(5.0, -1.2, 15.0, -0.8, DN)
            cp10_DachWand(10) = InPol(5.0, -0.6, 15.0, -0.3, DN)
            cp10_DachWand(11) = cp10_DachWand(10)
            cp10_DachWand(12) = cp10_DachWand(10)
            cp1_DachWand(7) = InPol(5.0, -2.5, 15.0, -2.0, DN)
            cp1_DachWand(8) = cp1_DachWand(7)
            cp1_DachWand(9) = InPol(5.0, -2.0, 15.0, -1.5, DN)
            cp1_DachWand(10) = InPol(5.0, -1.2, 15.0, -0.3, DN)
            cp1_DachWand(11) = cp1_DachWand(10)
            cp1_DachWand(12) = cp1_DachWand(10)
            ' The 180° block never gets pressure in any branch, so the merge reads pressure only
            ' from the 0° slots.
            For k = 19 To 24
                cpD_Dach(k) = 0.0
            Next
            ' The 180° block has only three zones: F in slots 19 and 20, G in 21 and H in 22 to
            ' 24. This matches the labels set further down.
            cp10_DachWand(19) = InPol(5.0, -2.3, 15.0, -2.5, DN)
            cp10_DachWand(20) = cp10_DachWand(19)
            cp10_DachWand(21) = InPol(5.0, -1.3, 15.0, -1.3, DN)
            cp10_DachWand(22) = InPol(5.0, -0.8, 15.0, -0.9, DN)
            cp10_DachWand(23) = cp10_DachWand(22)
            cp10_DachWand(24) = cp10_DachWand(22)
            cp1_DachWand(19) = InPol(5.0, -2.5, 15.0, -2.8, DN)
            cp1_DachWand(20) = cp1_DachWand(19)
            cp1_DachWand(21) = InPol(5.0, -2.0, 15.0, -2.0, DN)
            cp1_DachWand(22) = InPol(5.0, -1.2, 15.0, -1.2, DN)
            cp1_DachWand(23) = cp1_DachWand(22)
            cp1_DachWand(24) = cp1_DachWand(22)
        ElseIf DN < 30.0 Then
            ' From 15° on, slots 1 to 6 are cleared by a loop, which gives the same zeros the
            ' first branch writes one by one.
            For k = 1 To 6
                cpD_Dach(k) = 0.0
            Next
            cp10_DachWand(1) = InPol(15.0, -2.4, 30.0, -2.1, DN)
            ' Read linearly, a pitch of 25 gives -1.6 + (25 - 15) / 15 * 0.3 = -1.4.
            cp10_DachWand(2) = InPol(15.0, -1.6, 30.0, -1.3, DN)
            cp10_DachWand(3) = InPol(15.0, -1.9, 30.0, -1.5, DN)
            cp10_DachWand(4) = InPol(15.0, -0.8, 30.0, -1.0, DN)
            cp10_DachWand(5) = InPol(15.0, -0.7, 30.0, -0.8, DN)
            cp10_DachWand(6) = cp10_DachWand(5)
            cp1_DachWand(1) = InPol(15.0, -2.9, 30.0, -2.9, DN)
            cp1_DachWand(2) = InPol(15.0, -2.4, 30.0, -2.0, DN)
            cp1_DachWand(3) = InPol(15.0, -2.5, 30.0, -2.0, DN)
            cp1_DachWand(4) = InPol(15.0, -1.2, 30.0, -1.3, DN)
            cp1_DachWand(5) = InPol(15.0, -1.2, 30.0, -1.2, DN)
            cp1_DachWand(6) = cp1_DachWand(5)
            ' In this range the 0° pressure grows with pitch, e.g. 0.2 + 5 / 15 * 0.5 ≈ 0.367 at
            ' 20°, while slot 10 only reaches 0.4 at 30°.
            cpD_Dach(7) = InPol(15.0, 0.2, 30.0, 0.7, DN)
            cpD_Dach(8) = cpD_Dach(7) : cpD_Dach(9) = cpD_Dach(7)
            cpD_Dach(10) = InPol(15.0, 0.2, 30.0, 0.4, DN)
            cpD_Dach(11) = cpD_Dach(10) : cpD_Dach(12) = cpD_Dach(10)
            cp10_DachWand(7) = InPol(15.0, -0.9, 30.0, -0.5, DN)
            cp10_DachWand(8) = cp10_DachWand(7)
            cp10_DachWand(9) = InPol(15.0, -0.8, 30.0, -0.5, DN)
            cp10_DachWand(10) = InPol(15.0, -0.3, 30.0, -0.2, DN)
            cp10_DachWand(11) = cp10_DachWand(10)
            cp10_DachWand(12) = cp10_DachWand(10)
            cp1_DachWand(7) = InPol(15.0, -2.0, 30.0, -1.5, DN)
            cp1_DachWand(8) = cp1_DachWand(7)
            cp1_DachWand(9) = InPol(15.0, -1.5, 30.0, -1.5, DN)
            cp1_DachWand(10) = InPol(15.0, -0.3, 30.0, -0.2, DN)
            cp1_DachWand(11) = cp1_DachWand(10)
            cp1_DachWand(12) = cp1_DachWand(10)
            For k = 19 To 24
                cpD_Dach(k) = 0.0
            Next
            ' F.180 suction changes most steeply of all slots in this branch, from -2.5 to -1.1,
            ' and reads linearly as -1.8 at 22.5°.
            cp10_DachWand(19) = InPol(15.0, -2.5, 30.0, -1.1, DN)
            cp10_DachWand(20) = cp10_DachWand(19)
            cp10_DachWand(21) = InPol(15.0, -1.3, 30.0, -0.8, DN)
            cp10_DachWand(22) = InPol(15.0, -0.9, 30.0, -0.8, DN)
            cp10_DachWand(23) = cp10_DachWand(22)
            cp10_DachWand(24) = cp10_DachWand(22)
            cp1_DachWand(19) = InPol(15.0, -2.8, 30.0, -2.3, DN)
            cp1_DachWand(20) = cp1_DachWand(19)
            cp1_DachWand(21) = InPol(15.0, -2.0, 30.0, -1.5, DN)
            cp1_DachWand(22) = InPol(15.0, -1.2, 30.0, -0.8, DN)
            cp1_DachWand(23) = cp1_DachWand(22)
            cp1_DachWand(24) = cp1_DachWand(22)
        ElseIf DN < 45.0 Then
            For k = 1 To 6
                cpD_Dach(k) = 0.0
            Next
            ' Between 30° and 45°, cp10 slots 2 and 4 and cp1 slots 2 to 5 stay constant. Only the
            ' remaining 90° slots still change with pitch.
            cp10_DachWand(1) = InPol(30.0, -2.1, 45.0, -1.5, DN)
            cp10_DachWand(2) = InPol(30.0, -1.3, 45.0, -1.3, DN)
            cp10_DachWand(3) = InPol(30.0, -1.5, 45.0, -1.4, DN)
            cp10_DachWand(4) = InPol(30.0, -1.0, 45.0, -1.0, DN)
            cp10_DachWand(5) = InPol(30.0, -0.8, 45.0, -0.9, DN)
            cp10_DachWand(6) = cp10_DachWand(5)
            cp1_DachWand(1) = InPol(30.0, -2.9, 45.0, -2.4, DN)
            cp1_DachWand(2) = InPol(30.0, -2.0, 45.0, -2.0, DN)
            cp1_DachWand(3) = InPol(30.0, -2.0, 45.0, -2.0, DN)
            cp1_DachWand(4) = InPol(30.0, -1.3, 45.0, -1.3, DN)
            cp1_DachWand(5) = InPol(30.0, -1.2, 45.0, -1.2, DN)
            cp1_DachWand(6) = cp1_DachWand(5)
            ' Between 30° and 45° the 0° values are constant and equal the 30° end values of the
            ' previous branch.
            cpD_Dach(7) = 0.7
            ' Of the 0° pressures, only H.0 still changes in this range, from 0.4 to 0.6, which
            ' reads linearly as 0.5 at 37.5°.
            cpD_Dach(8) = cpD_Dach(7) : cpD_Dach(9) = 0.7 : cpD_Dach(10) = InPol(30.0, 0.4, 45.0, 0.6, DN)
            cpD_Dach(11) = cpD_Dach(10) : cpD_Dach(12) = cpD_Dach(10)
            cp10_DachWand(7) = -0.5
            cp10_DachWand(8) = cp10_DachWand(7) : cp10_DachWand(9) = -0.5 : cp10_DachWand(10) = -0.2
            cp10_DachWand(11) = cp10_DachWand(10) : cp10_DachWand(12) = cp10_DachWand(10)
            cp1_DachWand(7) = -1.5 : cp1_DachWand(8) = cp1_DachWand(7) : cp1_DachWand(9) = -1.5
            cp1_DachWand(10) = -0.2 : cp1_DachWand(11) = cp1_DachWand(10) : cp1_DachWand(12) = cp1_DachWand(10)
            For k = 19 To 24
                cpD_Dach(k) = 0.0
            Next
            ' The 180° block is still interpolated here, e.g. cp1 slot 19 goes from -2.3 to -1.3
            ' and is -1.8 at 37.5°.
            cp10_DachWand(19) = InPol(30.0, -1.1, 45.0, -0.6, DN)
            cp10_DachWand(20) = cp10_DachWand(19)
            cp10_DachWand(21) = InPol(30.0, -0.8, 45.0, -0.5, DN)
            cp10_DachWand(22) = InPol(30.0, -0.8, 45.0, -0.7, DN)
            cp10_DachWand(23) = cp10_DachWand(22)
            cp10_DachWand(24) = cp10_DachWand(22)
            cp1_DachWand(19) = InPol(30.0, -2.3, 45.0, -1.3, DN)
            cp1_DachWand(20) = cp1_DachWand(19)
            cp1_DachWand(21) = InPol(30.0, -1.5, 45.0, -0.5, DN)
            cp1_DachWand(22) = InPol(30.0, -0.8, 45.0, -0.7, DN)
            cp1_DachWand(23) = cp1_DachWand(22)
            cp1_DachWand(24) = cp1_DachWand(22)
        ElseIf DN < 60.0 Then
            For k = 1 To 6
                cpD_Dach(k) = 0.0
            Next
            cp10_DachWand(1) = InPol(45.0, -1.5, 60.0, -1.2, DN)
            cp10_DachWand(2) = InPol(45.0, -1.3, 60.0, -1.2, DN)
            cp10_DachWand(3) = InPol(45.0, -1.4, 60.0, -1.2, DN)
            cp10_DachWand(4) = InPol(45.0, -1.0, 60.0, -1.0, DN)
            cp10_DachWand(5) = InPol(45.0, -0.9, 60.0, -0.7, DN)
            cp10_DachWand(6) = cp10_DachWand(5)
            cp1_DachWand(1) = InPol(45.0, -2.4, 60.0, -2.0, DN)
            cp1_DachWand(2) = InPol(45.0, -2.0, 60.0, -2.0, DN)
            cp1_DachWand(3) = InPol(45.0, -2.0, 60.0, -2.0, DN)
            cp1_DachWand(4) = InPol(45.0, -1.3, 60.0, -1.3, DN)
            cp1_DachWand(5) = InPol(45.0, -1.2, 60.0, -1.2, DN)
            cp1_DachWand(6) = cp1_DachWand(5)
            ' cpD_Dach(7) and (9) stay at 0.7 from 30° up to 60°. Only slot 10 still rises, from
            ' 0.6 to 0.7 in this range.
            cpD_Dach(7) = 0.7
            cpD_Dach(8) = cpD_Dach(7) : cpD_Dach(9) = 0.7 : cpD_Dach(10) = InPol(45.0, 0.6, 60.0, 0.7, DN)
            cpD_Dach(11) = cpD_Dach(10) : cpD_Dach(12) = cpD_Dach(10)
            ' From 45° on, the 0° zones have no suction here and are set to zero. Because the
            ' other directions carry negative values, these zeros never become the minimum in the
            ' merge.
            For i = 7 To 12
                cp1_DachWand(i) = 0.0 : cp10_DachWand(i) = 0.0
            Next
            For k = 19 To 24
                cpD_Dach(k) = 0.0
            Next
            ' With the 0° suction zeroed, these 180° values and the 90° block are the only suction
            ' the merge can pick for F, G and H.
            cp10_DachWand(19) = InPol(45.0, -0.6, 60.0, -0.5, DN)
            cp10_DachWand(20) = cp10_DachWand(19)
            cp10_DachWand(21) = InPol(45.0, -0.5, 60.0, -0.5, DN)
            cp10_DachWand(22) = InPol(45.0, -0.7, 60.0, -0.5, DN)
            cp10_DachWand(23) = cp10_DachWand(22)
            cp10_DachWand(24) = cp10_DachWand(22)
            cp1_DachWand(19) = InPol(45.0, -1.3, 60.0, -1.0, DN)
            cp1_DachWand(20) = cp1_DachWand(19)
            cp1_DachWand(21) = InPol(45.0, -0.5, 60.0, -0.5, DN)
            cp1_DachWand(22) = InPol(45.0, -0.7, 60.0, -0.5, DN)
            cp1_DachWand(23) = cp1_DachWand(22)
            cp1_DachWand(24) = cp1_DachWand(22)
        Else
            For k = 1 To 6
                cpD_Dach(k) = 0.0
            Next
            cp10_DachWand(1) = InPol(60.0, -1.2, 75.0, -1.2, DN)
            cp10_DachWand(2) = InPol(60.0, -1.2, 75.0, -1.2, DN)
            cp10_DachWand(3) = InPol(60.0, -1.2, 75.0, -1.2, DN)
            cp10_DachWand(4) = InPol(60.0, -1.0, 75.0, -1.0, DN)
            cp10_DachWand(5) = InPol(60.0, -0.7, 75.0, -0.5, DN)
            cp10_DachWand(6) = cp10_DachWand(5)
            cp1_DachWand(1) = InPol(60.0, -2.0, 75.0, -2.0, DN)
            cp1_DachWand(2) = InPol(60.0, -2.0, 75.0, -2.0, DN)
            cp1_DachWand(3) = InPol(60.0, -2.0, 75.0, -2.0, DN)
            cp1_DachWand(4) = InPol(60.0, -1.3, 75.0, -1.3, DN)
            cp1_DachWand(5) = InPol(60.0, -1.2, 75.0, -0.5, DN)
            cp1_DachWand(6) = cp1_DachWand(5)
            ' All three 0° pressures share the span 0.7 to 0.8 here, e.g. 0.75 at 67.5°.
            cpD_Dach(7) = InPol(60.0, 0.7, 75.0, 0.8, DN)
            cpD_Dach(8) = cpD_Dach(7) : cpD_Dach(9) = InPol(60.0, 0.7, 75.0, 0.8, DN)
            cpD_Dach(10) = InPol(60.0, 0.7, 75.0, 0.8, DN)
            cpD_Dach(11) = cpD_Dach(10) : cpD_Dach(12) = cpD_Dach(10)
            For i = 7 To 12
                cp10_DachWand(i) = 0.0 : cp1_DachWand(i) = 0.0
            Next
            For k = 19 To 24
                cpD_Dach(k) = 0.0
            Next
            ' Every 180° suction value is constant from 60° to 75°.
            cp10_DachWand(19) = InPol(60.0, -0.5, 75.0, -0.5, DN)
            cp10_DachWand(20) = cp10_DachWand(19)
            cp10_DachWand(21) = InPol(60.0, -0.5, 75.0, -0.5, DN)
            cp10_DachWand(22) = InPol(60.0, -0.5, 75.0, -0.5, DN)
            cp10_DachWand(23) = cp10_DachWand(22)
            cp10_DachWand(24) = cp10_DachWand(22)
            cp1_DachWand(19) = InPol(60.0, -1.0, 75.0, -1.0, DN)
            cp1_DachWand(20) = cp1_DachWand(19)
            cp1_DachWand(21) = InPol(60.0, -0.5, 75.0, -0.5, DN)
            cp1_DachWand(22) = InPol(60.0, -0.5, 75.0, -0.5, DN)
            cp1_DachWand(23) = cp1_DachWand(22)
            cp1_DachWand(24) = cp1_DachWand(22)
        End If
        ' Runs after every branch has filled the arrays and before the labels and the merge, so
        ' the merge works on its result.
        BugfixVerstaerker()
        ' Zusammenfassung gleichartiger Ergebnisse, jedoch Zusätze beachten!
        BereichBez(1) = "Fh.90"                                        ' Grundbezeichnungen
        ' Without merging, the labels keep their direction suffix, and slots 1 and 2 keep distinct
        ' names until the merge renames both to F. Slots 13 to 18 get their labels only from the
        ' final copy loop.
        BereichBez(2) = "Ft.90"
        BereichBez(3) = "G.90" : BereichBez(4) = "H.90"
        BereichBez(5) = "I" : BereichBez(6) = "I"
        BereichBez(7) = "F.0"
        BereichBez(8) = "F.0"
        BereichBez(9) = "G.0"
        BereichBez(10) = "H.0" : BereichBez(11) = "H.0" : BereichBez(12) = "H.0"
        BereichBez(19) = "F.180"
        BereichBez(20) = "F.180"
        BereichBez(21) = "G.180"
        BereichBez(22) = "H.180" : BereichBez(23) = "H.180" : BereichBez(24) = "H.180"
        ' The merge gives each zone letter the most negative suction found for it in any
        ' direction, e.g. F takes the minimum of slots 1, 2, 7 and 19. The direction suffix is
        ' dropped from the label. Zone I (slots 5 and 6) is not merged and keeps its own values
        ' and label.
        If Zusammenfassen Then
            BereichBez(1) = "F" : BereichBez(2) = "F" : BereichBez(7) = "F" : BereichBez(8) = "F"
            BereichBez(13) = "F" : BereichBez(14) = "F"
            BereichBez(19) = "F" : BereichBez(20) = "F"
            ' Worked at 5° and read linearly, slots 1, 2, 7 and 19 give -2.1, -2.1, -1.7 and -2.3.
            ' The 180° value -2.3 therefore goes to all eight F slots.
            temp = cp10_DachWand(1)
            If cp10_DachWand(2) < temp Then temp = cp10_DachWand(2)
            If cp10_DachWand(7) < temp Then temp = cp10_DachWand(7)
            If cp10_DachWand(19) < temp Then temp = cp10_DachWand(19)
            cp10_DachWand(1) = temp : cp10_DachWand(2) = temp : cp10_DachWand(7) = temp : cp10_DachWand(8) = temp
            cp10_DachWand(13) = temp : cp10_DachWand(14) = temp : cp10_DachWand(19) = temp : cp10_DachWand(20) = temp
            ' cp1 is minimised on its own, so the two arrays can take their minimum from different
            ' directions. At 5° cp1 reads -2.6, -2.4, -2.5 and -2.5 and keeps the 90° value -2.6,
            ' while cp10 kept the 180° value.
            temp = cp1_DachWand(1)
            If cp1_DachWand(2) < temp Then temp = cp1_DachWand(2)
            If cp1_DachWand(7) < temp Then temp = cp1_DachWand(7)
            If cp1_DachWand(19) < temp Then temp = cp1_DachWand(19)
            cp1_DachWand(1) = temp : cp1_DachWand(2) = temp : cp1_DachWand(7) = temp : cp1_DachWand(8) = temp
            cp1_DachWand(13) = temp : cp1_DachWand(14) = temp : cp1_DachWand(19) = temp : cp1_DachWand(20) = temp
            ' Pressure is nonzero only in the 0° block 7-12, so the merged zone takes the 0°
            ' pressure. A merged zone therefore carries the largest pressure and the most negative
            ' suction together.
            temp = cpD_Dach(7)
            cpD_Dach(1) = temp : cpD_Dach(2) = temp : cpD_Dach(7) = temp : cpD_Dach(8) = temp
            cpD_Dach(13) = temp : cpD_Dach(14) = temp : cpD_Dach(19) = temp : cpD_Dach(20) = temp
            BereichBez(3) = "G" : BereichBez(9) = "G" : BereichBez(15) = "G" : BereichBez(21) = "G"
            ' G has no second 90° slot, so only slots 3, 9 and 21 are compared. At 5° they give
            ' -1.8, -1.2 and -1.3, which leaves -1.8.
            temp = cp10_DachWand(3)
            If cp10_DachWand(9) < temp Then temp = cp10_DachWand(9)
            If cp10_DachWand(21) < temp Then temp = cp10_DachWand(21)
            cp10_DachWand(3) = temp : cp10_DachWand(9) = temp : cp10_DachWand(15) = temp : cp10_DachWand(21) = temp
            temp = cp1_DachWand(3)
            If cp1_DachWand(9) < temp Then temp = cp1_DachWand(9)
            If cp1_DachWand(21) < temp Then temp = cp1_DachWand(21)
            cp1_DachWand(3) = temp : cp1_DachWand(9) = temp : cp1_DachWand(15) = temp : cp1_DachWand(21) = temp
            ' Slot 3 has zero pressure in every branch, so this step can only raise it to the 0°
            ' value.
            temp = cpD_Dach(9)
            cpD_Dach(3) = temp : cpD_Dach(9) = temp : cpD_Dach(15) = temp : cpD_Dach(21) = temp
            BereichBez(4) = "H" : BereichBez(10) = "H" : BereichBez(11) = "H" : BereichBez(12) = "H" : BereichBez(16) = "H"
            BereichBez(22) = "H" : BereichBez(23) = "H" : BereichBez(24) = "H"
            ' H compares the 90° slot 4 with one slot from each of the three-slot groups 10 to 12
            ' and 22 to 24. At 5° cp10 gives -0.6, -0.6 and -0.8, so -0.8 goes to all eight H
            ' slots.
            temp = cp10_DachWand(4)
            If cp10_DachWand(10) < temp Then temp = cp10_DachWand(10)
            If cp10_DachWand(22) < temp Then temp = cp10_DachWand(22)
            cp10_DachWand(4) = temp : cp10_DachWand(10) = temp : cp10_DachWand(11) = temp : cp10_DachWand(12) = temp
            cp10_DachWand(16) = temp : cp10_DachWand(22) = temp : cp10_DachWand(23) = temp : cp10_DachWand(24) = temp
            temp = cp1_DachWand(4)
            If cp1_DachWand(10) < temp Then temp = cp1_DachWand(10)
            If cp1_DachWand(22) < temp Then temp = cp1_DachWand(22)
            cp1_DachWand(4) = temp : cp1_DachWand(10) = temp : cp1_DachWand(11) = temp : cp1_DachWand(12) = temp
            cp1_DachWand(16) = temp : cp1_DachWand(22) = temp : cp1_DachWand(23) = temp : cp1_DachWand(24) = temp
            temp = cpD_Dach(10)
            cpD_Dach(4) = temp : cpD_Dach(10) = temp : cpD_Dach(11) = temp : cpD_Dach(12) = temp
            cpD_Dach(16) = temp : cpD_Dach(22) = temp : cpD_Dach(23) = temp : cpD_Dach(24) = temp
        End If
        ' Reorders the direction blocks, with slots 13-18 as scratch: afterwards 7-12 hold the
        ' 180° values and 19-24 the 0° values. The scratch contents are discarded, so this loop
        ' must run before 13-18 are refilled below.
        For j = 1 To 6
            ' Each pass rotates slots 6+j, 12+j and 18+j with 12+j as the temporary, so passes do
            ' not affect each other. The three statement pairs must keep this order or a value is
            ' overwritten before it is saved. After a merge, 7 to 12 and 19 to 24 already hold
            ' equal values and labels, so then the swap changes nothing.
            cpD_Dach(12 + j) = cpD_Dach(6 + j) : cp10_DachWand(12 + j) = cp10_DachWand(6 + j)
            cp1_DachWand(12 + j) = cp1_DachWand(6 + j) : BereichBez(12 + j) = BereichBez(6 + j)
            cpD_Dach(6 + j) = cpD_Dach(18 + j) : cp10_DachWand(6 + j) = cp10_DachWand(18 + j)
            cp1_DachWand(6 + j) = cp1_DachWand(18 + j) : BereichBez(6 + j) = BereichBez(18 + j)
            cpD_Dach(18 + j) = cpD_Dach(12 + j) : cp10_DachWand(18 + j) = cp10_DachWand(12 + j)
            cp1_DachWand(18 + j) = cp1_DachWand(12 + j) : BereichBez(18 + j) = BereichBez(12 + j)
        Next
        ' Slots 13-18 become a copy of the 90° block 1-6, so the final layout is 90°, 180°, 90°,
        ' 0°. Anything written to 13-18 earlier, including by the merge, is replaced here.
        For l = 1 To 6
            ' This also runs after a merge, so 13 to 18 mirror the merged 90° block, including
            ' zone I, which the merge leaves alone.
            cpD_Dach(12 + l) = cpD_Dach(l)
            cp10_DachWand(12 + l) = cp10_DachWand(l)
            cp1_DachWand(12 + l) = cp1_DachWand(l)
            BereichBez(12 + l) = BereichBez(l)
        Next
    End Sub

End Module
