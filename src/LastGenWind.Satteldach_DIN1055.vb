' Fills the shared LastGenWindDaten tables of roof coefficients for a saddle roof from its pitch.
' The pitch is clamped to 5–75 degrees and one of six angle bands is chosen. In that band, slots 1
' to 12 of cpD_Dach, cp10_DachWand and cp1_DachWand are set from constants or from InPol calls on
' the band's bounding pairs. After BugfixVerstaerker runs, every slot gets a region label in
' BereichBez and slots 1 to 12 are copied into 13 to 24. When Zusammenfassen is set, matching
' regions of the two six-slot groups are merged and the copy is redone, so all four arrays must
' reach index 24.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module LastGenWind

''' <summary>
''' Takes no arguments and returns nothing; it reads the pitch from LastGenWindDaten and writes its
''' results back into the same shared object's arrays.
''' </summary>
Sub cpWert_Satteldach_DIN1055()
' Holds the running minimum while regions are merged; being Single, the Double table values pass
' through Single precision on that path, which Option Strict Off allows without a cast.
Dim i As Single
Dim DNG As Double
' Slot index for the zeroing loops and both copy passes.
Dim J As Integer

   ' Working on a local copy means the clamping below leaves LastGenWindDaten.DNG itself
   ' unchanged.
   DNG = LastGenWindDaten.DNG

   ' Clamping keeps every pitch inside the tabulated bands, e.g. 3 is treated as 5 and goes to the
   ' first branch, while 80 is treated as 75 and goes to the Else branch.
   If DNG < 5 Then DNG = 5
   If DNG > 75 Then DNG = 75

   'Windlasten Flächen: F,G,H,I, dann nochmal f,g,h,i

   If DNG <= 10 Then

      'Druckbeiwert für AlphA <=10°
      'Segelflächen c (WindaufnahmenFläche J)
      'Windaufnahme Flächen: F,G,H,I, dann nochmal f,g,h,i

      LastGenWindDaten.cpD_Dach(1) = 0 '+Hy
      LastGenWindDaten.cpD_Dach(2) = LastGenWindDaten.cpD_Dach(1)
      LastGenWindDaten.cpD_Dach(3) = 0
      LastGenWindDaten.cpD_Dach(4) = 0
      LastGenWindDaten.cpD_Dach(5) = 0.2
      LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5)
      ' Each InPol call gets the (angle, coefficient) pair at the band's lower bound, the pair at
      ' its upper bound, and the clamped pitch. The pair at a shared bound matches the
      ' neighbouring band, e.g. F is -1.4 at 10 degrees here and in the next band, so the two
      ' branches agree where they meet.
      LastGenWindDaten.cp10_DachWand(1) = InPol(5, -1.6, 10, -1.4, DNG) 'F
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F
      LastGenWindDaten.cp10_DachWand(3) = InPol(5, -1.3, 10, -1.3, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(5, -0.7, 10, -0.6, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(5, -0.6, 10, -0.6, DNG) 'I
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I
      LastGenWindDaten.cp1_DachWand(1) = InPol(5, -2.2, 10, -2.1, DNG) 'F
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F
      LastGenWindDaten.cp1_DachWand(3) = InPol(5, -2, 10, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(5, -1.2, 10, -1.2, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(5, -0.6, 10, -0.6, DNG) 'I
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I

      'Windaufnahme Flächen: f,g,h,i

      LastGenWindDaten.cpD_Dach(7) = 0 '+Hy
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = 0
      LastGenWindDaten.cpD_Dach(10) = 0
      LastGenWindDaten.cpD_Dach(11) = 0.2
      LastGenWindDaten.cpD_Dach(12) = 0.2
      ' Slot 12 has its own pair even though its comment names i like slot 11; its values here
      ' differ from slot 11 (-0.8 against -0.5 at 10 degrees), so the two may not be merged into a
      ' copy.
      LastGenWindDaten.cp10_DachWand(7) = InPol(5, -1.7, 10, -1.3, DNG) 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = InPol(5, -1.2, 10, -1, DNG) 'g
      LastGenWindDaten.cp10_DachWand(10) = InPol(5, -0.6, 10, -0.4, DNG)   'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(5, -0.6, 10, -0.5, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(5, -0.6, 10, -0.8, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = InPol(5, -2.5, 10, -2.2, DNG) 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = InPol(5, -2, 10, -1.7, DNG) 'g
      LastGenWindDaten.cp1_DachWand(10) = InPol(5, -1.2, 10, -0.4, DNG)  'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(5, -0.6, 10, -0.5, DNG) 'i
      ' A pitch of exactly 10 ends in this branch because the test is <= 10, while exactly 15
      ' skips the next branch (< 15) and is handled by the 15–30 band.
      LastGenWindDaten.cp1_DachWand(12) = InPol(5, -0.6, 10, -0.8, DNG)

   ElseIf DNG < 15 Then

      'Druckbeiwert für 10° < AlphA < 15°

      'Segelflächen c (WindaufnahmenFläche J)
      'Windaufnahme Flächen: F,G,H,I, dann nochmal f,g,h,i

      LastGenWindDaten.cpD_Dach(1) = 0 '+Hy
      LastGenWindDaten.cpD_Dach(2) = LastGenWindDaten.cpD_Dach(1)
      LastGenWindDaten.cpD_Dach(3) = 0
      LastGenWindDaten.cpD_Dach(4) = 0
      LastGenWindDaten.cpD_Dach(5) = 0.2
      LastGenWindDaten.cpD_Dach(6) = LastGenWindDaten.cpD_Dach(5)
      LastGenWindDaten.cp10_DachWand(1) = InPol(10, -1.4, 15, -1.3, DNG) 'F
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F
      LastGenWindDaten.cp10_DachWand(3) = InPol(10, -1.3, 15, -1.3, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(10, -0.6, 15, -0.6, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(10, -0.6, 15, -0.5, DNG) 'I
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I
      LastGenWindDaten.cp1_DachWand(1) = InPol(10, -2.1, 15, -2, DNG) 'F
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F
      LastGenWindDaten.cp1_DachWand(3) = InPol(10, -2, 15, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(10, -1.2, 15, -1.2, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(10, -0.6, 15, -0.5, DNG) 'I
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I

      'Windaufnahme Flächen: f,g,h,i

      LastGenWindDaten.cpD_Dach(7) = 0.2 '+Hy
      ' In this band, slots 7 to 10 of cpD_Dach get 0.2 and slots 11 and 12 get 0, the reverse of
      ' the first band where 11 and 12 held 0.2 and 7 to 10 held 0.
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = 0.2
      LastGenWindDaten.cpD_Dach(10) = 0.2
      LastGenWindDaten.cpD_Dach(11) = 0
      LastGenWindDaten.cpD_Dach(12) = 0
      LastGenWindDaten.cp10_DachWand(7) = InPol(10, -1.3, 15, -0.9, DNG) 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = InPol(10, -1, 15, -0.8, DNG) 'g
      LastGenWindDaten.cp10_DachWand(10) = InPol(10, -0.4, 15, -0.3, DNG)  'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(10, -0.5, 15, -0.4, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(10, -0.8, 15, -1, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = InPol(10, -2.2, 15, -2, DNG) 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = InPol(10, -1.7, 15, -1.5, DNG) 'g
      LastGenWindDaten.cp1_DachWand(10) = InPol(10, -0.4, 15, -0.3, DNG)  'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(10, -0.5, 15, -0.4, DNG) 'i
      LastGenWindDaten.cp1_DachWand(12) = InPol(10, -0.8, 15, -1.5, DNG)

   ElseIf DNG < 30 Then

      'Druckbeiwert für 15° < AlphA < 30°

      'Höhenwerte
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(J) = 0
      Next
      'ZH/H=1/2-1/8
      LastGenWindDaten.cp10_DachWand(1) = InPol(15, -1.3, 30, -1.1, DNG) 'F oben
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F oben
      LastGenWindDaten.cp10_DachWand(3) = InPol(15, -1.3, 30, -1.4, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(15, -0.6, 30, -0.8, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(15, -0.5, 30, -0.5, DNG) 'I oben
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I oben
      'ZS/H=1/4
      LastGenWindDaten.cp1_DachWand(1) = InPol(15, -2, 30, -1.5, DNG) 'F oben
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F oben
      LastGenWindDaten.cp1_DachWand(3) = InPol(15, -2, 30, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(15, -1.2, 30, -1.2, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(15, -0.5, 30, -0.5, DNG)  'I oben
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I oben

      'Segelflächen c (WindaufnahmenFläche J)
      'Windaufnahme Flächen: F,G,H,I, dann nochmal f,g,h,i
      'Flächen f und g getrennt betrachten!
      LastGenWindDaten.cpD_Dach(7) = InPol(15, 0.2, 30, 0.7, DNG) '+Hy
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = InPol(15, 0.2, 30, 0.7, DNG)
      LastGenWindDaten.cpD_Dach(10) = InPol(15, 0.2, 30, 0.4, DNG)
      LastGenWindDaten.cpD_Dach(11) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cpD_Dach(12) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cp10_DachWand(7) = InPol(15, -0.9, 30, -0.5, DNG) 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = InPol(15, -0.8, 30, -0.5, DNG) 'g
      LastGenWindDaten.cp10_DachWand(10) = InPol(15, -0.3, 30, -0.2, DNG)  'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(15, -0.4, 30, -0.4, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(15, -1, 30, -0.5, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = InPol(15, -2, 30, -1.5, DNG) 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = InPol(15, -1.5, 30, -1.5, DNG) 'g
      LastGenWindDaten.cp1_DachWand(10) = InPol(15, -0.3, 30, -0.2, DNG)  'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(15, -0.4, 30, -0.4, DNG) 'i
      LastGenWindDaten.cp1_DachWand(12) = InPol(15, -1.5, 30, -0.5, DNG)

   ElseIf DNG < 45 Then

      'Druckbeiwert für 30° < AlphA < 45°

      'Höhenwerte
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(J) = 0
      Next
      'ZH/H=1/2-1/8
      LastGenWindDaten.cp10_DachWand(1) = InPol(30, -1.1, 45, -1.1, DNG) 'F oben
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F oben
      LastGenWindDaten.cp10_DachWand(3) = InPol(30, -1.4, 45, -1.4, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(30, -0.8, 45, -0.9, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(30, -0.5, 45, -0.5, DNG) 'I oben
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I oben
      'ZS/H=1/4
      LastGenWindDaten.cp1_DachWand(1) = InPol(30, -1.5, 45, -1.5, DNG) 'F oben
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F oben
      LastGenWindDaten.cp1_DachWand(3) = InPol(30, -2, 45, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(30, -1.2, 45, -1.2, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(30, -0.5, 45, -0.5, DNG)  'I oben
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I oben

      'Windaufnahme Flächen: f,g,h,i
      'Flächen f und g getrennt betrachten!
      LastGenWindDaten.cpD_Dach(7) = 0.7 '+Hy
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = 0.7
      LastGenWindDaten.cpD_Dach(10) = InPol(30, 0.4, 45, 0.6, DNG)
      LastGenWindDaten.cpD_Dach(11) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cpD_Dach(12) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cp10_DachWand(7) = InPol(30, -0.5, 45, -0.5, DNG) 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = InPol(30, -0.5, 45, -0.5, DNG) 'g
      LastGenWindDaten.cp10_DachWand(10) = InPol(30, -0.2, 45, -0.2, DNG)  'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(30, -0.4, 45, -0.4, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(30, -0.5, 45, -0.5, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = InPol(30, -1.5, 45, -1.5, DNG) 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = InPol(30, -1.5, 45, -1.5, DNG) 'g
      LastGenWindDaten.cp1_DachWand(10) = InPol(30, -0.2, 45, -0.2, DNG)  'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(30, -0.4, 45, -0.4, DNG) 'i
      LastGenWindDaten.cp1_DachWand(12) = InPol(30, -0.5, 45, -0.5, DNG)
   ElseIf DNG < 60 Then

      'Druckbeiwert für 45° < AlphA < 60°

      'Höhenwerte
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(J) = 0
      Next
      'ZH/H=1/2-1/8
      LastGenWindDaten.cp10_DachWand(1) = InPol(45, -1.1, 60, -1.1, DNG) 'F oben
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F oben
      LastGenWindDaten.cp10_DachWand(3) = InPol(45, -1.4, 60, -1.2, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(45, -0.9, 60, -0.8, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(45, -0.5, 60, -0.5, DNG) 'I oben
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I oben
      'ZS/H=1/4
      LastGenWindDaten.cp1_DachWand(1) = InPol(45, -1.5, 60, -1.5, DNG) 'F oben
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F oben
      LastGenWindDaten.cp1_DachWand(3) = InPol(45, -2, 60, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(45, -1.2, 60, -1, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(45, -0.5, 60, -0.5, DNG)  'I oben
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I oben

      'Windaufnahme Flächen: f,g,h,i
      ' Flächen f und g getrennt betrachten!
      LastGenWindDaten.cpD_Dach(7) = 0.7 '+Hy
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = 0.7
      LastGenWindDaten.cpD_Dach(10) = InPol(45, 0.6, 60, 0.7, DNG)
      LastGenWindDaten.cpD_Dach(11) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cpD_Dach(12) = 0 'nicht definiert wird übernommen
      ' From 45 degrees on, f, g and h get a plain 0 in both suction tables instead of an InPol
      ' value, so when Zusammenfassen merges by minimum, any negative value in slots 1, 3 or 4
      ' wins over these zeros.
      LastGenWindDaten.cp10_DachWand(7) = 0 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = 0 'g
      LastGenWindDaten.cp10_DachWand(10) = 0  'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(45, -0.4, 60, -0.4, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(45, -0.5, 60, -0.5, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = 0 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = 0 'g
      LastGenWindDaten.cp1_DachWand(10) = 0   'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(45, -0.4, 60, -0.4, DNG) 'i
      LastGenWindDaten.cp1_DachWand(12) = InPol(45, -0.5, 60, -0.5, DNG)

   Else
      'Druckbeiwert für 60° < AlphA < 75°
      'Höhenwerte
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(J) = 0
      Next
      'ZH/H=1/2-1/8
      LastGenWindDaten.cp10_DachWand(1) = InPol(60, -1.1, 75, -1.1, DNG) 'F oben
      LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1) 'F oben
      LastGenWindDaten.cp10_DachWand(3) = InPol(60, -1.2, 75, -1.2, DNG) 'G
      LastGenWindDaten.cp10_DachWand(4) = InPol(60, -0.8, 75, -0.8, DNG) 'H
      LastGenWindDaten.cp10_DachWand(5) = InPol(60, -0.5, 75, -0.5, DNG) 'I oben
      LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5) 'I oben
      'ZS/H=1/4
      LastGenWindDaten.cp1_DachWand(1) = InPol(60, -1.5, 75, -1.5, DNG) 'F oben
      LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1) 'F oben
      LastGenWindDaten.cp1_DachWand(3) = InPol(60, -2, 75, -2, DNG) 'G
      LastGenWindDaten.cp1_DachWand(4) = InPol(60, -1, 75, -1, DNG) 'H
      LastGenWindDaten.cp1_DachWand(5) = InPol(60, -0.5, 75, -0.5, DNG)  'I oben
      LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5) 'I oben

      'SegelflächenWindaufnahmenFläche J)
      'Windaufnahme Flächen: f,g,h,i
      'Flächen f und g getrennt betrachten!
      LastGenWindDaten.cpD_Dach(7) = InPol(60, 0.7, 75, 0.8, DNG) '+Hy
      LastGenWindDaten.cpD_Dach(8) = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(9) = InPol(60, 0.7, 75, 0.8, DNG)
      LastGenWindDaten.cpD_Dach(10) = InPol(60, 0.7, 75, 0.8, DNG)
      LastGenWindDaten.cpD_Dach(11) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cpD_Dach(12) = 0 'nicht definiert wird übernommen
      LastGenWindDaten.cp10_DachWand(7) = 0 'f
      LastGenWindDaten.cp10_DachWand(8) = LastGenWindDaten.cp10_DachWand(7) 'f
      LastGenWindDaten.cp10_DachWand(9) = 0 'g
      LastGenWindDaten.cp10_DachWand(10) = 0   'h
      LastGenWindDaten.cp10_DachWand(11) = InPol(60, -0.4, 75, -0.4, DNG) 'i
      LastGenWindDaten.cp10_DachWand(12) = InPol(60, -0.5, 75, -0.5, DNG) 'i
      LastGenWindDaten.cp1_DachWand(7) = 0 'f
      LastGenWindDaten.cp1_DachWand(8) = LastGenWindDaten.cp1_DachWand(7) 'f
      LastGenWindDaten.cp1_DachWand(9) = 0 'g
      LastGenWindDaten.cp1_DachWand(10) = 0   'h
      LastGenWindDaten.cp1_DachWand(11) = InPol(60, -0.4, 75, -0.4, DNG) 'i
      LastGenWindDaten.cp1_DachWand(12) = InPol(60, -0.5, 75, -0.5, DNG)
   End If


   'zunächst Bugfixverstärker einsetzen
   BugfixVerstaerker()

   ' Slots 1 to 6 get labels ending in .90 and slots 7 to 11 labels ending in .0, one per region
   ' letter, while slot 12 is labelled J.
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
   ' Slots 13 to 18 repeat slots 1 to 6 one-to-one, e.g. slot 15 gets slot 3's values and the
   ' label G.90.
   For J = 1 To 6
      LastGenWindDaten.cpD_Dach(12 + J) = LastGenWindDaten.cpD_Dach(J)
      LastGenWindDaten.cp10_DachWand(12 + J) = LastGenWindDaten.cp10_DachWand(J)
      LastGenWindDaten.cp1_DachWand(12 + J) = LastGenWindDaten.cp1_DachWand(J)
      LastGenWindDaten.BereichBez(12 + J) = LastGenWindDaten.BereichBez(J)
   Next
   ' Slots 19 to 24 repeat slots 7 to 12, so slot 24 carries slot 12's values and the label J.
   For J = 1 To 6
      LastGenWindDaten.cpD_Dach(18 + J) = LastGenWindDaten.cpD_Dach(6 + J)
      LastGenWindDaten.cp10_DachWand(18 + J) = LastGenWindDaten.cp10_DachWand(6 + J)
      LastGenWindDaten.cp1_DachWand(18 + J) = LastGenWindDaten.cp1_DachWand(6 + J)
      LastGenWindDaten.BereichBez(18 + J) = LastGenWindDaten.BereichBez(6 + J)
   Next

   ' Merging joins each region letter across both six-slot groups into one value and drops the
   ' .90/.0 suffix from the label; slot 12 (J) is left as filled.
   If LastGenWindDaten.Zusammenfassen Then

      LastGenWindDaten.BereichBez(1) = "F"
      LastGenWindDaten.BereichBez(2) = "F"
      LastGenWindDaten.BereichBez(7) = "F"
      LastGenWindDaten.BereichBez(8) = "F"

      ' Both suction tables keep the smaller, i.e. more negative, of slot 1 and slot 7. If slot 1
      ' holds -1.3 and slot 7 holds -0.9, slots 1, 2, 7 and 8 all become -1.3; on a tie the slot 1
      ' value is kept.
      i = LastGenWindDaten.cp10_DachWand(1)
      If LastGenWindDaten.cp10_DachWand(7) < i Then i = LastGenWindDaten.cp10_DachWand(7)
      LastGenWindDaten.cp10_DachWand(1) = i
      LastGenWindDaten.cp10_DachWand(2) = i
      LastGenWindDaten.cp10_DachWand(7) = i
      LastGenWindDaten.cp10_DachWand(8) = i

      i = LastGenWindDaten.cp1_DachWand(1)
      If LastGenWindDaten.cp1_DachWand(7) < i Then i = LastGenWindDaten.cp1_DachWand(7)
      LastGenWindDaten.cp1_DachWand(1) = i
      LastGenWindDaten.cp1_DachWand(2) = i
      LastGenWindDaten.cp1_DachWand(7) = i
      LastGenWindDaten.cp1_DachWand(8) = i

      ' The pressure table does not take a minimum; slots 1, 2, 7 and 8 all take slot 7's value.
      ' For a pitch of 50 the table sets slot 7 to 0.7 and slot 1 to 0, so after merging all four
      ' carry the slot 7 value.
      i = LastGenWindDaten.cpD_Dach(7)
      LastGenWindDaten.cpD_Dach(1) = i
      LastGenWindDaten.cpD_Dach(2) = i
      LastGenWindDaten.cpD_Dach(7) = i
      LastGenWindDaten.cpD_Dach(8) = i

      ' G
      LastGenWindDaten.BereichBez(3) = "G"
      LastGenWindDaten.BereichBez(9) = "G"

      ' Same minimum rule for G, but only slots 3 and 9 are involved because G has a single slot
      ' in each group.
      i = LastGenWindDaten.cp10_DachWand(3)
      If LastGenWindDaten.cp10_DachWand(9) < i Then i = LastGenWindDaten.cp10_DachWand(9)
      LastGenWindDaten.cp10_DachWand(3) = i
      LastGenWindDaten.cp10_DachWand(9) = i

      i = LastGenWindDaten.cp1_DachWand(3)
      If LastGenWindDaten.cp1_DachWand(9) < i Then i = LastGenWindDaten.cp1_DachWand(9)
      LastGenWindDaten.cp1_DachWand(3) = i
      LastGenWindDaten.cp1_DachWand(9) = i

      ' For G only the value of slot 3 is replaced; slot 9 keeps its own pressure value.
      LastGenWindDaten.cpD_Dach(3) = LastGenWindDaten.cpD_Dach(9)

      ' H
      LastGenWindDaten.BereichBez(4) = "H"
      LastGenWindDaten.BereichBez(10) = "H"


      ' H follows the G pattern with slots 4 and 10.
      i = LastGenWindDaten.cp10_DachWand(4)
      If LastGenWindDaten.cp10_DachWand(10) < i Then i = LastGenWindDaten.cp10_DachWand(10)
      LastGenWindDaten.cp10_DachWand(4) = i
      LastGenWindDaten.cp10_DachWand(10) = i

      i = LastGenWindDaten.cp1_DachWand(4)
      If LastGenWindDaten.cp1_DachWand(10) < i Then i = LastGenWindDaten.cp1_DachWand(10)
      LastGenWindDaten.cp1_DachWand(4) = i
      LastGenWindDaten.cp1_DachWand(10) = i

      ' Slot 4 takes slot 10's pressure value, so for pitches of 15 and above, where slot 4 was
      ' zeroed, the merged H carries the pitch-dependent value from slot 10.
      LastGenWindDaten.cpD_Dach(4) = LastGenWindDaten.cpD_Dach(10)

      ' I
      LastGenWindDaten.BereichBez(5) = "I"
      LastGenWindDaten.BereichBez(6) = "I"
      LastGenWindDaten.BereichBez(11) = "I"

      i = LastGenWindDaten.cp10_DachWand(5)
      If LastGenWindDaten.cp10_DachWand(11) < i Then i = LastGenWindDaten.cp10_DachWand(11)
      LastGenWindDaten.cp10_DachWand(5) = i
      LastGenWindDaten.cp10_DachWand(6) = i
      LastGenWindDaten.cp10_DachWand(11) = i

      i = LastGenWindDaten.cp1_DachWand(5)
      If LastGenWindDaten.cp1_DachWand(11) < i Then i = LastGenWindDaten.cp1_DachWand(11)
      LastGenWindDaten.cp1_DachWand(5) = i
      LastGenWindDaten.cp1_DachWand(6) = i
      LastGenWindDaten.cp1_DachWand(11) = i

      i = LastGenWindDaten.cpD_Dach(11)
      LastGenWindDaten.cpD_Dach(5) = i
      LastGenWindDaten.cpD_Dach(6) = i
      LastGenWindDaten.cpD_Dach(11) = i

      ' The mirror blocks 13 to 24 are rebuilt after merging, so their suction and pressure values
      ' and labels match the merged slots 1 to 12.
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(12 + J) = LastGenWindDaten.cpD_Dach(J)
         LastGenWindDaten.cp10_DachWand(12 + J) = LastGenWindDaten.cp10_DachWand(J)
         LastGenWindDaten.cp1_DachWand(12 + J) = LastGenWindDaten.cp1_DachWand(J)
         LastGenWindDaten.BereichBez(12 + J) = LastGenWindDaten.BereichBez(J)
      Next
      For J = 1 To 6
         LastGenWindDaten.cpD_Dach(18 + J) = LastGenWindDaten.cpD_Dach(6 + J)
         LastGenWindDaten.cp10_DachWand(18 + J) = LastGenWindDaten.cp10_DachWand(6 + J)
         LastGenWindDaten.cp1_DachWand(18 + J) = LastGenWindDaten.cp1_DachWand(6 + J)
         LastGenWindDaten.BereichBez(18 + J) = LastGenWindDaten.BereichBez(6 + J)
      Next

   End If


End Sub
End Module
