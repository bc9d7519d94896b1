Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module LastGenWind
	
	''' <summary>
	''' Fills the cp arrays and BereichBez for a mono-pitch roof from the pitch in
	''' LastGenWindDaten.DNG. While the bands are filled, slots 1–6 hold the 90° zones, 7–12 the 0°
	''' zones and 19–24 the 180° zones. The two loops at the end rearrange this layout. cpD_Dach
	''' holds pressure values (0 or above), cp10_DachWand and cp1_DachWand hold suction values (0 or
	''' below).
	''' </summary>
	Public Sub cpWert_Pultdach_DIN1055()
		' DNG is a local copy of LastGenWindDaten.DNG, so the clamping below changes only the
		' pitch used for the table lookup and leaves the stored pitch as it was.
		Dim DNG As Double
		' i is the counter for every block loop in this method, both inside the bands and in the
		' two rearranging loops at the end.
		Dim i As Integer
		' The pitch is read once here, and every InPol call below uses this clamped local value.
		DNG = LastGenWindDaten.DNG
		' Pitches outside 5–75 use the edge of the table instead of extrapolating. A pitch of 3 is
		' treated as 5, and 80 as 75.
		If DNG < 5 Then DNG = 5
		' With both clamps in place, every pitch reaches exactly one of the six bands below. A
		' pitch of 75 or more reaches the last band as 75, which is the upper table pitch passed
		' there.
		If DNG > 75 Then DNG = 75
		
		' Each band passes InPol its two bounding table pitches with their values, plus the
		' clamped pitch. A pitch of exactly 10 takes this band. Pitches of 15, 30, 45 and 60 each
		' start the following band, and 75 falls into the last one.
		If DNG <= 10 Then
            LastGenWindDaten.cpD_Dach(1) = 0 : LastGenWindDaten.cpD_Dach(2) = 0 : LastGenWindDaten.cpD_Dach(3) = 0 : LastGenWindDaten.cpD_Dach(4) = 0
			LastGenWindDaten.cpD_Dach(5) = 0.2 : LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5)
            ' Slots 1–5 each get their own table pair. Slot 6 is not looked up but copies slot 5,
            ' since both are named "I". The same copy is made in every band for cp10 and cp1.
            LastGenWindDaten.cp10_DachWand(1) = InPol(5, -2.1, 10, -2.2, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(5, -2.1, 10, -1.8, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(5, -1.8, 10, -1.8, DNG)
            LastGenWindDaten.cp10_DachWand(4) = InPol(5, -0.6, 10, -0.7, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(5, -0.6, 10, -0.6, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            ' cp1 uses its own, more negative table values for the same zones. Here the pair for
            ' slot 5 is -0.6 at both ends.
            LastGenWindDaten.cp1_DachWand(1) = InPol(5, -2.6, 10, -2.7, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(5, -2.4, 10, -2.4, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(5, -2, 10, -2.2, DNG)
            LastGenWindDaten.cp1_DachWand(4) = InPol(5, -1.2, 10, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(5, -0.6, 10, -0.6, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' Below 10 the 0° F and G zones get no pressure; only the H slots 10–12 get 0.2.
            LastGenWindDaten.cpD_Dach(7) = 0 : LastGenWindDaten.cpD_Dach(8) = 0 : LastGenWindDaten.cpD_Dach(9) = 0 : LastGenWindDaten.cpD_Dach(10) = 0.2 : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10)
            ' Slot 8 copies slot 7 because both are named "F.0", and slots 11 and 12 copy slot 10
            ' ("H.0"). The merge further down relies on these copies.
            LastGenWindDaten.cp10_DachWand(7) = InPol(5, -1.7, 10, -1.3, DNG) : LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) : LastGenWindDaten.cp10_DachWand(9) = InPol(5, -1.2, 10, -1, DNG) : LastGenWindDaten.cp10_DachWand(10) = InPol(5, -0.6, 10, -0.4, DNG) : LastGenWindDaten.cp10_DachWand(11) = LastGenWindDaten.cp10_DachWand(10) : LastGenWindDaten.cp10_DachWand(12) = LastGenWindDaten.cp10_DachWand(10)
            ' The 180° block gets no pressure in any band, since cpD_Dach(19) to cpD_Dach(24) are
            ' always set to 0.
            LastGenWindDaten.cp1_DachWand(7) = InPol(5, -2.5, 10, -2.2, DNG) : LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) : LastGenWindDaten.cp1_DachWand(9) = InPol(5, -2, 10, -1.7, DNG) : LastGenWindDaten.cp1_DachWand(10) = InPol(5, -1.2, 10, -0.7, DNG) : LastGenWindDaten.cp1_DachWand(11) = LastGenWindDaten.cp1_DachWand(10) : LastGenWindDaten.cp1_DachWand(12) = LastGenWindDaten.cp1_DachWand(10) : For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' The 180° block follows the same pattern as the 0° block: slot 20 copies 19, and
            ' slots 23 and 24 copy 22. Each zone letter therefore has one looked-up value per
            ' array.
            LastGenWindDaten.cp10_DachWand(19) = InPol(5, -2.3, 10, -2.4, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(5, -1.3, 10, -1.3, DNG) : LastGenWindDaten.cp10_DachWand(22) = InPol(5, -0.8, 10, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            ' The cp1 180° G entry is -2 at both 5 and 10, and the H entry is -1.2 at both.
            LastGenWindDaten.cp1_DachWand(19) = InPol(5, -2.5, 10, -2.6, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(5, -2, 10, -2, DNG) : LastGenWindDaten.cp1_DachWand(22) = InPol(5, -1.2, 10, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        ElseIf DNG < 15 Then
            LastGenWindDaten.cpD_Dach(1) = 0 : LastGenWindDaten.cpD_Dach(2) = 0 : LastGenWindDaten.cpD_Dach(3) = 0 : LastGenWindDaten.cpD_Dach(4) = 0
            LastGenWindDaten.cpD_Dach(5) = 0.2 : LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5)
            ' The lower table pitch of this band is 10, and its entries equal the upper entries of
            ' the first band (for example -2.2 for slot 1). The two bands therefore meet at 10
            ' with the same table value.
            LastGenWindDaten.cp10_DachWand(1) = InPol(10, -2.2, 15, -2.4, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(10, -1.8, 15, -1.6, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(10, -1.8, 15, -1.9, DNG)
            LastGenWindDaten.cp10_DachWand(4) = InPol(10, -0.7, 15, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(10, -0.6, 15, -0.7, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(10, -2.7, 15, -2.9, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(10, -2.4, 15, -2.4, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(10, -2.2, 15, -2.5, DNG)
            LastGenWindDaten.cp1_DachWand(4) = InPol(10, -1.2, 15, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(10, -0.6, 15, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' From 10 to 15 the 0° F and G pressure is 0.2, where the band below gives 0.
            LastGenWindDaten.cpD_Dach(7) = 0.2 : LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(9) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(10) = 0.2 : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10)
            ' Suction in the 0° block eases as the pitch grows. The slot 7 entry goes from -1.3 at
            ' 10 to -0.9 at 15.
            LastGenWindDaten.cp10_DachWand(7) = InPol(10, -1.3, 15, -0.9, DNG) : LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) : LastGenWindDaten.cp10_DachWand(9) = InPol(10, -1, 15, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(10) = InPol(10, -0.4, 15, -0.3, DNG) : LastGenWindDaten.cp10_DachWand(11) = LastGenWindDaten.cp10_DachWand(10) : LastGenWindDaten.cp10_DachWand(12) = LastGenWindDaten.cp10_DachWand(10)
            LastGenWindDaten.cp1_DachWand(7) = InPol(10, -2.2, 15, -2, DNG) : LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) : LastGenWindDaten.cp1_DachWand(9) = InPol(10, -1.7, 15, -1.5, DNG) : LastGenWindDaten.cp1_DachWand(10) = InPol(10, -0.7, 15, -0.3, DNG) : LastGenWindDaten.cp1_DachWand(11) = LastGenWindDaten.cp1_DachWand(10) : LastGenWindDaten.cp1_DachWand(12) = LastGenWindDaten.cp1_DachWand(10) : For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' Here too, the 180° pressure in 19–24 is cleared by the loop at the end of the
            ' previous line, before these suction values are set.
            LastGenWindDaten.cp10_DachWand(19) = InPol(10, -2.4, 15, -2.5, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(10, -1.3, 15, -1.3, DNG) : LastGenWindDaten.cp10_DachWand(22) = InPol(10, -0.8, 15, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            ' The G and H 180° entries of cp1 are again equal at 10 and 15 (-2 and -1.2). Only F
            ' changes, from -2.6 to -2.8.
            LastGenWindDaten.cp1_DachWand(19) = InPol(10, -2.6, 15, -2.8, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(10, -2, 15, -2, DNG) : LastGenWindDaten.cp1_DachWand(22) = InPol(10, -1.2, 15, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        ElseIf DNG < 30 Then
            ' From 15 upward every pressure slot of the 90° block is 0.
            For i = 1 To 6 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' This band covers a range of 15 (from 15 to 30) instead of 5, so the same InPol
            ' pattern spans a wider range. A pitch of 22.5 lies halfway between the two table
            ' pitches.
            LastGenWindDaten.cp10_DachWand(1) = InPol(15, -2.4, 30, -2.1, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(15, -1.6, 30, -1.3, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(15, -1.9, 30, -1.5, DNG)
            LastGenWindDaten.cp10_DachWand(4) = InPol(15, -0.8, 30, -1, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(15, -0.7, 30, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(15, -2.9, 30, -2.9, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(15, -2.4, 30, -2, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(15, -2.5, 30, -2, DNG)
            LastGenWindDaten.cp1_DachWand(4) = InPol(15, -1.2, 30, -1.3, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(15, -1.2, 30, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' The 0° F and G pressure is looked up between 0.2 at 15 and 0.7 at 30. The 0.2 end
            ' matches the fixed value of the band below, and 0.7 matches the fixed value of the
            ' band above.
            LastGenWindDaten.cpD_Dach(7) = InPol(15, 0.2, 30, 0.7, DNG) : LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(9) = LastGenWindDaten.cpD_Dach(7)
            ' H pressure is looked up separately, from 0.2 at 15 to 0.4 at 30. The 30–45 band
            ' starts its H pressure entry at 0.4.
            LastGenWindDaten.cpD_Dach(10) = InPol(15, 0.2, 30, 0.4, DNG) : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10)
            ' Slot 9 (G.0) gets its own pair while slot 8 copies slot 7, so F and G can differ in
            ' suction even where their pressure is shared.
            LastGenWindDaten.cp10_DachWand(7) = InPol(15, -0.9, 30, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) : LastGenWindDaten.cp10_DachWand(9) = InPol(15, -0.8, 30, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(10) = InPol(15, -0.3, 30, -0.2, DNG) : LastGenWindDaten.cp10_DachWand(11) = LastGenWindDaten.cp10_DachWand(10) : LastGenWindDaten.cp10_DachWand(12) = LastGenWindDaten.cp10_DachWand(10)
            LastGenWindDaten.cp1_DachWand(7) = InPol(15, -2, 30, -1.5, DNG) : LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) : LastGenWindDaten.cp1_DachWand(9) = InPol(15, -1.5, 30, -1.5, DNG) : LastGenWindDaten.cp1_DachWand(10) = InPol(15, -0.3, 30, -0.2, DNG) : LastGenWindDaten.cp1_DachWand(11) = LastGenWindDaten.cp1_DachWand(10) : LastGenWindDaten.cp1_DachWand(12) = LastGenWindDaten.cp1_DachWand(10) : For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' Slot 19 changes most in this band, from -2.5 at 15 to -1.1 at 30.
            LastGenWindDaten.cp10_DachWand(19) = InPol(15, -2.5, 30, -1.1, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(15, -1.3, 30, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(22) = InPol(15, -0.8, 30, -0.8, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            LastGenWindDaten.cp1_DachWand(19) = InPol(15, -2.8, 30, -2.3, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(15, -2, 30, -1.5, DNG) : LastGenWindDaten.cp1_DachWand(22) = InPol(15, -1.2, 30, -0.8, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        ElseIf DNG < 45 Then
            ' The 90° pressure slots stay 0 in this band and in every later band.
            For i = 1 To 6 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            LastGenWindDaten.cp10_DachWand(1) = InPol(30, -2.1, 45, -1.5, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(30, -1.3, 45, -1.3, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(30, -1.5, 45, -1.4, DNG)
            LastGenWindDaten.cp10_DachWand(4) = InPol(30, -1, 45, -1, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(30, -0.8, 45, -0.9, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(30, -2.9, 45, -2.4, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(30, -2, 45, -2, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(30, -2, 45, -2, DNG)
            LastGenWindDaten.cp1_DachWand(4) = InPol(30, -1.3, 45, -1.3, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(30, -1.2, 45, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' Slots 7 and 9 are fixed at 0.7 for the whole band. This is the value the previous
            ' band's table reaches at 30 and the value the next band keeps from 45.
            LastGenWindDaten.cpD_Dach(7) = 0.7 : LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(9) = 0.7
            ' H pressure continues from 0.4 at 30 to 0.6 at 45, and the next band starts with 0.6.
            LastGenWindDaten.cpD_Dach(10) = InPol(30, 0.4, 45, 0.6, DNG) : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10)
            ' From 30 to 45 the 0° suction values are fixed instead of interpolated. They equal
            ' the values the previous band reaches at 30 (-0.5, -0.5 and -0.2 for cp10, -1.5, -1.5
            ' and -0.2 for cp1).
            LastGenWindDaten.cp10_DachWand(7) = -0.5 : LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) : LastGenWindDaten.cp10_DachWand(9) = -0.5 : LastGenWindDaten.cp10_DachWand(10) = -0.2 : LastGenWindDaten.cp10_DachWand(11) = LastGenWindDaten.cp10_DachWand(10) : LastGenWindDaten.cp10_DachWand(12) = LastGenWindDaten.cp10_DachWand(10)
            ' cp1 slots 7 and 9 both take -1.5, so F.0 and G.0 suction are equal across this whole
            ' band.
            LastGenWindDaten.cp1_DachWand(7) = -1.5 : LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) : LastGenWindDaten.cp1_DachWand(9) = -1.5 : LastGenWindDaten.cp1_DachWand(10) = -0.2 : LastGenWindDaten.cp1_DachWand(11) = LastGenWindDaten.cp1_DachWand(10) : LastGenWindDaten.cp1_DachWand(12) = LastGenWindDaten.cp1_DachWand(10) : For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' This statement is split over two lines, and slots 22–24 are set on the next line.
            ' Unlike the 0° block, the 180° suction keeps being interpolated in this band.
            LastGenWindDaten.cp10_DachWand(19) = InPol(30, -1.1, 45, -0.6, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(30, -0.8, 45, -0.5, DNG)
            LastGenWindDaten.cp10_DachWand(22) = InPol(30, -0.8, 45, -0.7, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            ' cp1 slot 21 eases from -1.5 at 30 to -0.5 at 45. From 45 on, its entries are -0.5 at
            ' both ends of each later band.
            LastGenWindDaten.cp1_DachWand(19) = InPol(30, -2.3, 45, -1.3, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(30, -1.5, 45, -0.5, DNG)
            LastGenWindDaten.cp1_DachWand(22) = InPol(30, -0.8, 45, -0.7, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        ElseIf DNG < 60 Then
            ' From here the 90° values follow the same per-slot table pattern, and only the pitch
            ' pair changes to 45 and 60.
            For i = 1 To 6 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            LastGenWindDaten.cp10_DachWand(1) = InPol(45, -1.5, 60, -1.2, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(45, -1.3, 60, -1.2, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(45, -1.4, 60, -1.2, DNG)
            ' cp10 slot 4 has -1 at both 45 and 60, the same as in the 30–45 band and the 60–75
            ' band.
            LastGenWindDaten.cp10_DachWand(4) = InPol(45, -1, 60, -1, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(45, -0.9, 60, -0.7, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(45, -2.4, 60, -2, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(45, -2, 60, -2, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(45, -2, 60, -2, DNG)
            LastGenWindDaten.cp1_DachWand(4) = InPol(45, -1.3, 60, -1.3, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(45, -1.2, 60, -1.2, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' F and G pressure stays fixed at 0.7 in this band as well, so these slots only start
            ' to change again above 60.
            LastGenWindDaten.cpD_Dach(7) = 0.7 : LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(9) = 0.7
            ' From 45 upward the 0° zones get no suction: both suction arrays are 0 for slots
            ' 7–12. Just below 45 the previous band gives -0.5 (cp10) and -1.5 (cp1) for slot 7,
            ' so the 0° suction jumps at 45.
            LastGenWindDaten.cpD_Dach(10) = InPol(45, 0.6, 60, 0.7, DNG) : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10) : For i = 7 To 12 Step 1 : LastGenWindDaten.cp1_DachWand(i) = 0 : LastGenWindDaten.cp10_DachWand(i) = 0 : Next i
            ' In this band the 19–24 pressure clear stands on its own line, after the 0° suction
            ' clear on the line above.
            For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' Unlike the 0° block, the 180° block still gets suction on F, G and H in this band.
            LastGenWindDaten.cp10_DachWand(19) = InPol(45, -0.6, 60, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(45, -0.5, 60, -0.5, DNG)
            LastGenWindDaten.cp10_DachWand(22) = InPol(45, -0.7, 60, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            LastGenWindDaten.cp1_DachWand(19) = InPol(45, -1.3, 60, -1, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(45, -0.5, 60, -0.5, DNG)
            LastGenWindDaten.cp1_DachWand(22) = InPol(45, -0.7, 60, -0.5, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        Else
            ' This is the last band, covering pitches from 60 up to the clamped 75, including 75
            ' itself.
            For i = 1 To 6 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' cp10 slots 1–4 have equal entries at 60 and 75. Only slot 5 changes, from -0.7 to
            ' -0.5, and slot 6 copies it.
            LastGenWindDaten.cp10_DachWand(1) = InPol(60, -1.2, 75, -1.2, DNG) : LastGenWindDaten.cp10_DachWand(2) = InPol(60, -1.2, 75, -1.2, DNG) : LastGenWindDaten.cp10_DachWand(3) = InPol(60, -1.2, 75, -1.2, DNG)
            LastGenWindDaten.cp10_DachWand(4) = InPol(60, -1, 75, -1, DNG) : LastGenWindDaten.cp10_DachWand(5) = InPol(60, -0.7, 75, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)
            LastGenWindDaten.cp1_DachWand(1) = InPol(60, -2, 75, -2, DNG) : LastGenWindDaten.cp1_DachWand(2) = InPol(60, -2, 75, -2, DNG) : LastGenWindDaten.cp1_DachWand(3) = InPol(60, -2, 75, -2, DNG)
            ' For cp1, only slot 5 has different entries, -1.2 at 60 and -0.5 at 75. Slots 1–4
            ' keep -2, -2, -2 and -1.3 at both ends.
            LastGenWindDaten.cp1_DachWand(4) = InPol(60, -1.3, 75, -1.3, DNG) : LastGenWindDaten.cp1_DachWand(5) = InPol(60, -1.2, 75, -0.5, DNG) : LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            ' Slots 7, 9 and 10 get the same pair, 0.7 at 60 and 0.8 at 75, so in this band the 0°
            ' F, G and H pressure are looked up alike.
            LastGenWindDaten.cpD_Dach(7) = InPol(60, 0.7, 75, 0.8, DNG) : LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7) : LastGenWindDaten.cpD_Dach(9) = InPol(60, 0.7, 75, 0.8, DNG) : LastGenWindDaten.cpD_Dach(10) = InPol(60, 0.7, 75, 0.8, DNG) : LastGenWindDaten.cpD_Dach(11) = LastGenWindDaten.cpD_Dach(10) : LastGenWindDaten.cpD_Dach(12) = LastGenWindDaten.cpD_Dach(10)
            ' This is the same clearing of 0° suction as in the band before, so from 45 upward the
            ' 0° suction stays 0.
            For i = 7 To 12 Step 1 : LastGenWindDaten.cp10_DachWand(i) = 0 : LastGenWindDaten.cp1_DachWand(i) = 0 : Next i
            For i = 19 To 24 Step 1 : LastGenWindDaten.cpD_Dach(i) = 0 : Next i
            ' All 180° cp10 entries are -0.5 at both 60 and 75.
            LastGenWindDaten.cp10_DachWand(19) = InPol(60, -0.5, 75, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(20) = LastGenWindDaten.cp10_DachWand(19) : LastGenWindDaten.cp10_DachWand(21) = InPol(60, -0.5, 75, -0.5, DNG)
            LastGenWindDaten.cp10_DachWand(22) = InPol(60, -0.5, 75, -0.5, DNG) : LastGenWindDaten.cp10_DachWand(23) = LastGenWindDaten.cp10_DachWand(22) : LastGenWindDaten.cp10_DachWand(24) = LastGenWindDaten.cp10_DachWand(22)
            ' cp1 slot 19 keeps -1 at both ends, and slots 21 and 22 keep -0.5.
            LastGenWindDaten.cp1_DachWand(19) = InPol(60, -1, 75, -1, DNG) : LastGenWindDaten.cp1_DachWand(20) = LastGenWindDaten.cp1_DachWand(19) : LastGenWindDaten.cp1_DachWand(21) = InPol(60, -0.5, 75, -0.5, DNG)
            LastGenWindDaten.cp1_DachWand(22) = InPol(60, -0.5, 75, -0.5, DNG) : LastGenWindDaten.cp1_DachWand(23) = LastGenWindDaten.cp1_DachWand(22) : LastGenWindDaten.cp1_DachWand(24) = LastGenWindDaten.cp1_DachWand(22)

        End If
		
		' Runs after all band values are set and before the names and the merge, so the merge
		' works on the arrays as they stand after this call.
		BugfixVerstaerker()
		
		' These names travel with their values through the rearranging loops at the end, so after
		' this method slot 7 is named "F.180" and slot 19 "F.0". Names for slots 13–18 are filled
		' by those loops.
		LastGenWindDaten.BereichBez(1) = "Fh.90"
		LastGenWindDaten.BereichBez(2) = "Ft.90"
		LastGenWindDaten.BereichBez(3) = "G.90"
		LastGenWindDaten.BereichBez(4) = "H.90"
		LastGenWindDaten.BereichBez(5) = "I"
		LastGenWindDaten.BereichBez(6) = "I"
		LastGenWindDaten.BereichBez(7) = "F.0"
		LastGenWindDaten.BereichBez(8) = "F.0"
		LastGenWindDaten.BereichBez(9) = "G.0"
		LastGenWindDaten.BereichBez(10) = "H.0"
		LastGenWindDaten.BereichBez(11) = "H.0"
		LastGenWindDaten.BereichBez(12) = "H.0"
		' Before the swap at the end, the names with the .180 suffix sit in 19–24 and the .0 names
		' in 7–12.
		LastGenWindDaten.BereichBez(19) = "F.180"
		LastGenWindDaten.BereichBez(20) = "F.180"
		LastGenWindDaten.BereichBez(21) = "G.180"
		LastGenWindDaten.BereichBez(22) = "H.180"
		LastGenWindDaten.BereichBez(23) = "H.180"
		LastGenWindDaten.BereichBez(24) = "H.180"
		If LastGenWindDaten.Zusammenfassen Then
			LastGenWindDaten.BereichBez(1) = "F"
			LastGenWindDaten.BereichBez(2) = "F"
			LastGenWindDaten.BereichBez(7) = "F"
			LastGenWindDaten.BereichBez(8) = "F"
			' Slots 13 and 14 are written here, but the loops at the end overwrite 13–18 with
			' copies of 1–6. Since slots 1 and 2 receive the same merged value and name, the
			' result is the same.
			LastGenWindDaten.BereichBez(13) = "F"
			LastGenWindDaten.BereichBez(14) = "F"
			LastGenWindDaten.BereichBez(19) = "F"
			LastGenWindDaten.BereichBez(20) = "F"
			' Only slots 1, 2, 7 and 19 are compared, because every band sets slot 8 equal to 7
			' and slot 20 equal to 19, so those cannot hold a smaller value.
			Dim min As Single = LastGenWindDaten.cp10_DachWand(1)
			' The strictly greater test keeps the earlier slot on ties. Since only the value is
			' copied, a tie gives the same result either way.
			If min > LastGenWindDaten.cp10_DachWand(2) Then min = LastGenWindDaten.cp10_DachWand(2)
			If min > LastGenWindDaten.cp10_DachWand(7) Then min = LastGenWindDaten.cp10_DachWand(7)
			If min > LastGenWindDaten.cp10_DachWand(19) Then min = LastGenWindDaten.cp10_DachWand(19)
			' All eight F slots across the three blocks get the same cp10 value, so the swap at
			' the end moves identical values and names between 7–8 and 19–20.
			LastGenWindDaten.cp10_DachWand(1) = min : LastGenWindDaten.cp10_DachWand(2) = min : LastGenWindDaten.cp10_DachWand(7) = min : LastGenWindDaten.cp10_DachWand(8) = min : LastGenWindDaten.cp10_DachWand(13) = min : LastGenWindDaten.cp10_DachWand(14) = min : LastGenWindDaten.cp10_DachWand(19) = min : LastGenWindDaten.cp10_DachWand(20) = min
			
			' The cp1 comparison runs separately, so the merged cp10 and cp1 values can come from
			' different slots. In the 45–60 band, slot 7 is 0 in both arrays, so it is chosen only
			' if slots 1, 2 and 19 are all 0 or above.
			min = LastGenWindDaten.cp1_DachWand(1)
			If min > LastGenWindDaten.cp1_DachWand(2) Then min = LastGenWindDaten.cp1_DachWand(2)
			If min > LastGenWindDaten.cp1_DachWand(7) Then min = LastGenWindDaten.cp1_DachWand(7)
			If min > LastGenWindDaten.cp1_DachWand(19) Then min = LastGenWindDaten.cp1_DachWand(19)
			LastGenWindDaten.cp1_DachWand(1) = min : LastGenWindDaten.cp1_DachWand(2) = min : LastGenWindDaten.cp1_DachWand(7) = min : LastGenWindDaten.cp1_DachWand(8) = min : LastGenWindDaten.cp1_DachWand(13) = min : LastGenWindDaten.cp1_DachWand(14) = min : LastGenWindDaten.cp1_DachWand(19) = min : LastGenWindDaten.cp1_DachWand(20) = min
			
			' Pressure takes slot 7 alone. The bands set the other F pressure slots (1, 2, 19, 20)
			' to 0 and slot 8 equal to 7, and slot 7 is never negative, so it is the largest F
			' pressure.
			min = LastGenWindDaten.cpD_Dach(7)
			' For a pitch of 40, slot 7 holds 0.7, so all eight F pressure slots become 0.7,
			' including 1 and 2, which the band set to 0. For a pitch of 8, slot 7 is 0, so all F
			' pressure is 0.
			LastGenWindDaten.cpD_Dach(1) = min : LastGenWindDaten.cpD_Dach(2) = min : LastGenWindDaten.cpD_Dach(7) = min : LastGenWindDaten.cpD_Dach(8) = min : LastGenWindDaten.cpD_Dach(13) = min : LastGenWindDaten.cpD_Dach(14) = min : LastGenWindDaten.cpD_Dach(19) = min : LastGenWindDaten.cpD_Dach(20) = min
			
			
			' G has one slot per direction (3, 9 and 21), plus slot 15, which the loops at the end
			' replace with a copy of slot 3.
			LastGenWindDaten.BereichBez(3) = "G"
            LastGenWindDaten.BereichBez(9) = "G"
            LastGenWindDaten.BereichBez(15) = "G"
            LastGenWindDaten.BereichBez(21) = "G"
			' G compares slots 3, 9 and 21. For pressure, slot 9 is the only G slot the bands set
			' above 0, so it is used directly.
			min = LastGenWindDaten.cp10_DachWand(3)
			If min > LastGenWindDaten.cp10_DachWand(9) Then min = LastGenWindDaten.cp10_DachWand(9)
			If min > LastGenWindDaten.cp10_DachWand(21) Then min = LastGenWindDaten.cp10_DachWand(21)
			' Slot 15 gets the merged value here too, and the last loop repeats this by copying
			' slot 3.
			LastGenWindDaten.cp10_DachWand(3) = min : LastGenWindDaten.cp10_DachWand(9) = min : LastGenWindDaten.cp10_DachWand(15) = min : LastGenWindDaten.cp10_DachWand(21) = min
			
			' The cp1 merge for G follows the same three-slot comparison, independently of cp10.
			min = LastGenWindDaten.cp1_DachWand(3)
			If min > LastGenWindDaten.cp1_DachWand(9) Then min = LastGenWindDaten.cp1_DachWand(9)
			If min > LastGenWindDaten.cp1_DachWand(21) Then min = LastGenWindDaten.cp1_DachWand(21)
			LastGenWindDaten.cp1_DachWand(3) = min : LastGenWindDaten.cp1_DachWand(9) = min : LastGenWindDaten.cp1_DachWand(15) = min : LastGenWindDaten.cp1_DachWand(21) = min
			
			' At a pitch of 40, cpD(9) is 0.7, so G pressure becomes 0.7 in all four slots. At a
			' pitch of 8 it is 0, so all four get 0.
			min = LastGenWindDaten.cpD_Dach(9)
			LastGenWindDaten.cpD_Dach(3) = min : LastGenWindDaten.cpD_Dach(9) = min : LastGenWindDaten.cpD_Dach(15) = min : LastGenWindDaten.cpD_Dach(21) = min
			
			
			' The H names cover one 90° slot (4), three 0° slots (10–12), slot 16 and three 180°
			' slots (22–24).
			LastGenWindDaten.BereichBez(4) = "H"
            LastGenWindDaten.BereichBez(10) = "H"
            LastGenWindDaten.BereichBez(11) = "H"
            LastGenWindDaten.BereichBez(12) = "H"
			LastGenWindDaten.BereichBez(16) = "H"
            LastGenWindDaten.BereichBez(22) = "H"
            LastGenWindDaten.BereichBez(23) = "H"
            LastGenWindDaten.BereichBez(24) = "H"
			
			' H compares slots 4, 10 and 22 only, because every band makes 11 and 12 copies of 10
			' and 23 and 24 copies of 22.
			min = LastGenWindDaten.cp10_DachWand(4)
			If min > LastGenWindDaten.cp10_DachWand(10) Then min = LastGenWindDaten.cp10_DachWand(10)
			If min > LastGenWindDaten.cp10_DachWand(22) Then min = LastGenWindDaten.cp10_DachWand(22)
			' The merged value goes to all eight H slots, so after the swap the 0° and 180° H
			' slots match the 90° H slot.
			LastGenWindDaten.cp10_DachWand(4) = min : LastGenWindDaten.cp10_DachWand(10) = min : LastGenWindDaten.cp10_DachWand(11) = min : LastGenWindDaten.cp10_DachWand(12) = min : LastGenWindDaten.cp10_DachWand(16) = min : LastGenWindDaten.cp10_DachWand(22) = min : LastGenWindDaten.cp10_DachWand(23) = min : LastGenWindDaten.cp10_DachWand(24) = min
			
			' The cp1 H merge is done separately from cp10, comparing the same three slots.
			min = LastGenWindDaten.cp1_DachWand(4)
			If min > LastGenWindDaten.cp1_DachWand(10) Then min = LastGenWindDaten.cp1_DachWand(10)
			If min > LastGenWindDaten.cp1_DachWand(22) Then min = LastGenWindDaten.cp1_DachWand(22)
			LastGenWindDaten.cp1_DachWand(4) = min : LastGenWindDaten.cp1_DachWand(10) = min : LastGenWindDaten.cp1_DachWand(11) = min : LastGenWindDaten.cp1_DachWand(12) = min : LastGenWindDaten.cp1_DachWand(16) = min : LastGenWindDaten.cp1_DachWand(22) = min : LastGenWindDaten.cp1_DachWand(23) = min : LastGenWindDaten.cp1_DachWand(24) = min
			
			' Slot 10 is the only H pressure slot set above 0; slots 11 and 12 copy it and the
			' other H slots are 0.
			min = LastGenWindDaten.cpD_Dach(10)
			' For a pitch of 12, cpD(10) is 0.2, so slot 4, which the band set to 0, and every
			' other H slot get 0.2.
			LastGenWindDaten.cpD_Dach(4) = min : LastGenWindDaten.cpD_Dach(10) = min : LastGenWindDaten.cpD_Dach(11) = min : LastGenWindDaten.cpD_Dach(12) = min : LastGenWindDaten.cpD_Dach(16) = min : LastGenWindDaten.cpD_Dach(22) = min : LastGenWindDaten.cpD_Dach(23) = min : LastGenWindDaten.cpD_Dach(24) = min
		End If
		
		' Swaps the 0° block (7–12) with the 180° block (19–24), for both values and names, using
		' 13–18 as scratch. Afterwards slot 7 holds F.180 and slot 19 holds F.0. Slots 13–18 can
		' serve as scratch here only because the next loop overwrites them.
		For i = 1 To 6 Step 1
			' Saving into 12+i must happen before slot 6+i is overwritten a few lines down.
			' Reordering these assignments would lose the 0° values.
			LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(6 + i)
			LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(6 + i)
			LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(6 + i)
			LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(6 + i)
			' Slot 6+i now takes the 180° value from slot 18+i.
			LastGenWindDaten.cpD_Dach(6 + i) = LastGenWindDaten.cpD_Dach(18 + i)
			LastGenWindDaten.cp10_DachWand(6 + i) = LastGenWindDaten.cp10_DachWand(18 + i)
			LastGenWindDaten.cp1_DachWand(6 + i) = LastGenWindDaten.cp1_DachWand(18 + i)
			LastGenWindDaten.BereichBez(6 + i) = LastGenWindDaten.BereichBez(18 + i)
			' This reads back the 0° value saved in 12+i at the start of this pass. For i = 1: 13
			' gets 7 (F.0), then 7 gets 19 (F.180), then 19 gets 13 (F.0).
			LastGenWindDaten.cpD_Dach(18 + i) = LastGenWindDaten.cpD_Dach(12 + i)
			LastGenWindDaten.cp10_DachWand(18 + i) = LastGenWindDaten.cp10_DachWand(12 + i)
			LastGenWindDaten.cp1_DachWand(18 + i) = LastGenWindDaten.cp1_DachWand(12 + i)
			' Names move in the same pass as the three value arrays, so every slot keeps its name
			' and its values together.
			LastGenWindDaten.BereichBez(18 + i) = LastGenWindDaten.BereichBez(12 + i)
		Next i
		' Must run after the swap loop, which leaves 0° values in 13–18. Fills 13–18 with a copy
		' of the 90° block 1–6, so slot 13 ends up named and valued like slot 1.
		For i = 1 To 6 Step 1
			' The final layout is: 1–6 the 90° block, 7–12 the 180° block, 13–18 a copy of 1–6,
			' and 19–24 the 0° block. For i = 1, slot 13 gets "Fh.90" (or "F" after merging) with
			' slot 1's values. For i = 6, slot 18 gets "I".
			LastGenWindDaten.cpD_Dach(12 + i) = LastGenWindDaten.cpD_Dach(i)
			LastGenWindDaten.cp10_DachWand(12 + i) = LastGenWindDaten.cp10_DachWand(i)
			LastGenWindDaten.cp1_DachWand(12 + i) = LastGenWindDaten.cp1_DachWand(i)
			' The copy includes names, so after this loop BereichBez holds a name in every slot
			' from 1 to 24.
			LastGenWindDaten.BereichBez(12 + i) = LastGenWindDaten.BereichBez(i)
		Next i
	End Sub
End Module
