' Works out wind pressure coefficients for the walls and for a sharp-edged flat roof of a
' rectangular building, and writes them into the shared arrays of LastGenWindDaten: region labels
' in BereichBez, coefficient pairs in cp10_DachWand and cp1_DachWand, and for the roof also
' cpD_Dach. Both wall routines read h, L and B and fill slots 1 to 10. Odd slots hold side 1 with
' plain labels, and even slots hold side 2 with labels marked by an apostrophe. If Zusammenfassen
' is set, each pair is then merged. The roof entry picks a routine from
' LastGenDaten.Zusatzoptionen, and the EC1 routine fills six roof regions and repeats them in
' three further blocks of six.
Option Explicit On 
Partial Module LastGenWind
    ''' <summary>
    ''' Set to True by cpWert_Wand_DIN1055 when a side's height ratio exceeds 5; nothing in this
    ''' module resets it to False, so it stays True until other code clears it.
    ''' </summary>
    Public Warnung_h_zu_d As Boolean

    ''' <summary>
    ''' Wall coefficients in two interpolation stages: hd picks a band and gives six column values
    ''' cp0_A to cp0_H, one per ex breakpoint 0.2, 0.7, 1, 2, 5 and 10, and ex then interpolates
    ''' between neighbouring columns. With L=10, B=20 and h=10, side 1 has hd=1 and ex=2, so the hd
    ''' band 0.5 to 2 is used and the ex branch 2 to 5 starts at cp0_F. B or L of zero gives
    ''' infinite or NaN ratios rather than an exception, and NaN fails every comparison, so the
    ''' final Else constants apply.
    ''' </summary>
    Sub cpWert_Wand_ÖNORM()
        'EC 1-1-4:2005, C7.3
        Dim W As Integer
        Dim seite As Integer
        Dim bez As String
        Dim i As Integer
        Dim hd As Single, ex As Single
        ' The six column values are scratch storage, overwritten for each of the regions A, B, C
        ' and E in turn, so a region's result depends only on its own block above it.
        Dim cp0_A As Single
        Dim cp0_B As Single
        Dim cp0_D As Single
        Dim cp0_F As Single
        Dim cp0_G As Single
        Dim cp0_H As Single



        'cp0-Werte
        'EC 1-1-4:2005, C7.3, Table 7.5
        For seite = 1 To 2

            ' In a single-line If, both colon-separated statements belong to Then, so side 2 gets
            ' offset 1 and the apostrophe together, and side 1 keeps offset 0 and an empty suffix.
            i = 0
            bez = ""
            If seite = 2 Then i = 1 : bez = "'"

            ' Side 2 measures against B and side 1 against L. With L=10, B=20 and h=10, side 2
            ' gets hd=0.5 and ex=0.5, while side 1 gets hd=1 and ex=2.
            If seite = 2 Then
                hd = LastGenWindDaten.h / LastGenWindDaten.B
                ex = LastGenWindDaten.L / LastGenWindDaten.B
            Else
                hd = LastGenWindDaten.h / LastGenWindDaten.L
                ex = LastGenWindDaten.B / LastGenWindDaten.L
            End If

            LastGenWindDaten.BereichBez(1 + i) = "A" & bez


            ' Each band includes its lower bound, so hd=2 falls in the 2 to 5 band, where 2 is the
            ' first point passed. Below 0.5 and from 50 upward, fixed end values are used instead
            ' of interpolation.
            If hd < 0.5 Then
                cp0_A = -1.0
                cp0_B = -1.0
                cp0_D = -1.0
                cp0_F = -1.0
                cp0_G = -1.0
                cp0_H = -1.0

            ElseIf hd < 2 Then
                ' Region A, hd between 0.5 and 2: the first three columns go from -1.0 to -1.2 and
                ' the last three from -1.0 to -1.1.
                cp0_A = InPol(0.5, -1.0, 2, -1.2, hd)
                cp0_B = InPol(0.5, -1.0, 2, -1.2, hd)
                cp0_D = InPol(0.5, -1.0, 2, -1.2, hd)
                cp0_F = InPol(0.5, -1.0, 2, -1.1, hd)
                cp0_G = InPol(0.5, -1.0, 2, -1.1, hd)
                cp0_H = InPol(0.5, -1.0, 2, -1.1, hd)

            ElseIf hd < 5 Then
                cp0_A = InPol(2, -1.2, 5, -1.35, hd)
                cp0_B = InPol(2, -1.2, 5, -1.45, hd)
                cp0_D = InPol(2, -1.2, 5, -1.3, hd)
                cp0_F = InPol(2, -1.1, 5, -1.25, hd)
                cp0_G = InPol(2, -1.1, 5, -1.2, hd)
                cp0_H = InPol(2, -1.1, 5, -1.2, hd)

            ElseIf hd < 10 Then
                cp0_A = InPol(5, -1.35, 10, -1.5, hd)
                cp0_B = InPol(5, -1.45, 10, -1.65, hd)
                cp0_D = InPol(5, -1.3, 10, -1.4, hd)
                cp0_F = InPol(5, -1.25, 10, -1.35, hd)
                cp0_G = InPol(5, -1.2, 10, -1.3, hd)
                cp0_H = InPol(5, -1.2, 10, -1.3, hd)

            ElseIf hd < 20 Then
                cp0_A = InPol(10, -1.5, 20, -1.65, hd)
                cp0_B = InPol(10, -1.65, 20, -1.8, hd)
                cp0_D = InPol(10, -1.4, 20, -1.5, hd)
                cp0_F = InPol(10, -1.35, 20, -1.45, hd)
                cp0_G = InPol(10, -1.3, 20, -1.35, hd)
                cp0_H = InPol(10, -1.3, 20, -1.35, hd)

            ElseIf hd < 50 Then
                cp0_A = InPol(20, -1.65, 50, -1.75, hd)
                cp0_B = InPol(20, -1.8, 50, -1.9, hd)
                cp0_D = InPol(20, -1.5, 50, -1.6, hd)
                cp0_F = InPol(20, -1.45, 50, -1.5, hd)
                cp0_G = InPol(20, -1.35, 50, -1.4, hd)
                cp0_H = InPol(20, -1.35, 50, -1.4, hd)

            Else
                cp0_A = -1.75
                cp0_B = -1.9
                cp0_D = -1.6
                cp0_F = -1.5
                cp0_G = -1.4
                cp0_H = -1.4
            End If


            ' The columns map to ex breakpoints A=0.2, B=0.7, D=1, F=2, G=5 and H=10, so ex=0.5
            ' interpolates between A and B. An ex below 0.2 or from 10 upward takes the end column
            ' unchanged.
            If ex < 0.2 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = cp0_A
            ElseIf ex < 0.7 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = InPol(0.2, cp0_A, 0.7, cp0_B, ex)
            ElseIf ex < 1 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = InPol(0.7, cp0_B, 1, cp0_D, ex)
            ElseIf ex < 2 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = InPol(1, cp0_D, 2, cp0_F, ex)
            ElseIf ex < 5 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = InPol(2, cp0_F, 5, cp0_G, ex)
            ElseIf ex < 10 Then
                LastGenWindDaten.cp10_DachWand(1 + i) = InPol(5, cp0_G, 10, cp0_H, ex)
            Else
                LastGenWindDaten.cp10_DachWand(1 + i) = cp0_H
            End If

            ' The second coefficient is always 1.25 times the first, so -1.2 becomes -1.5. This
            ' scaling is repeated for regions B, C and E, but not for D.
            LastGenWindDaten.cp1_DachWand(1 + i) = LastGenWindDaten.cp10_DachWand(1 + i) * 1.25

            ' Region B repeats region A's two-stage scheme using its own table, writing to slot 3
            ' or 4.
            LastGenWindDaten.BereichBez(3 + i) = "B" & bez


            ' Some columns keep equal end points in a band, for example H from 2 to 5 at -0.7, so
            ' InPol is given the same value twice there.
            If hd < 0.5 Then
                cp0_A = -0.7
                cp0_B = -0.7
                cp0_D = -0.7
                cp0_F = -0.7
                cp0_G = -0.7
                cp0_H = -0.7

            ElseIf hd < 2 Then
                cp0_A = InPol(0.5, -0.7, 2, -0.8, hd)
                cp0_B = InPol(0.5, -0.7, 2, -0.9, hd)
                cp0_D = InPol(0.5, -0.7, 2, -0.8, hd)
                cp0_F = InPol(0.5, -0.7, 2, -0.75, hd)
                cp0_G = InPol(0.5, -0.7, 2, -0.7, hd)
                cp0_H = InPol(0.5, -0.7, 2, -0.7, hd)

            ElseIf hd < 5 Then
                cp0_A = InPol(2, -0.8, 5, -1.0, hd)
                cp0_B = InPol(2, -0.9, 5, -1.1, hd)
                cp0_D = InPol(2, -0.8, 5, -0.9, hd)
                cp0_F = InPol(2, -0.75, 5, -0.85, hd)
                cp0_G = InPol(2, -0.7, 5, -0.75, hd)
                cp0_H = InPol(2, -0.7, 5, -0.7, hd)

            ElseIf hd < 10 Then
                cp0_A = InPol(5, -1.0, 10, -1.2, hd)
                cp0_B = InPol(5, -1.1, 10, -1.3, hd)
                cp0_D = InPol(5, -0.9, 10, -1.0, hd)
                cp0_F = InPol(5, -0.85, 10, -0.9, hd)
                cp0_G = InPol(5, -0.75, 10, -0.8, hd)
                cp0_H = InPol(5, -0.7, 10, -0.7, hd)

            ElseIf hd < 20 Then
                cp0_A = InPol(10, -1.2, 20, -1.4, hd)
                cp0_B = InPol(10, -1.3, 20, -1.5, hd)
                cp0_D = InPol(10, -1.0, 20, -1.15, hd)
                cp0_F = InPol(10, -0.9, 20, -0.95, hd)
                cp0_G = InPol(10, -0.8, 20, -0.85, hd)
                cp0_H = InPol(10, -0.7, 20, -0.75, hd)

            ElseIf hd < 50 Then
                cp0_A = InPol(20, -1.4, 50, -1.5, hd)
                cp0_B = InPol(20, -1.5, 50, -1.7, hd)
                cp0_D = InPol(20, -1.15, 50, -1.35, hd)
                cp0_F = InPol(20, -0.95, 50, -1.0, hd)
                cp0_G = InPol(20, -0.85, 50, -0.9, hd)
                cp0_H = InPol(20, -0.75, 50, -0.75, hd)

            Else
                cp0_A = -1.5
                cp0_B = -1.7
                cp0_D = -1.35
                cp0_F = -1.0
                cp0_G = -0.9
                cp0_H = -0.75
            End If


            If ex < 0.2 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = cp0_A
            ElseIf ex < 0.7 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = InPol(0.2, cp0_A, 0.7, cp0_B, ex)
            ElseIf ex < 1 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = InPol(0.7, cp0_B, 1, cp0_D, ex)
            ElseIf ex < 2 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = InPol(1, cp0_D, 2, cp0_F, ex)
            ElseIf ex < 5 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = InPol(2, cp0_F, 5, cp0_G, ex)
            ElseIf ex < 10 Then
                LastGenWindDaten.cp10_DachWand(3 + i) = InPol(5, cp0_G, 10, cp0_H, ex)
            Else
                LastGenWindDaten.cp10_DachWand(3 + i) = cp0_H
            End If
            LastGenWindDaten.cp1_DachWand(3 + i) = LastGenWindDaten.cp10_DachWand(3 + i) * 1.25

            ' Region C uses slot 5 or 6. Its column A and B values are -0.4 in every band.
            LastGenWindDaten.BereichBez(5 + i) = "C" & bez


            If hd < 0.5 Then
                cp0_A = -0.4
                cp0_B = -0.4
                cp0_D = -0.4
                cp0_F = -0.4
                cp0_G = -0.4
                cp0_H = -0.4

            ElseIf hd < 2 Then
                cp0_A = InPol(0.5, -0.4, 2, -0.4, hd)
                cp0_B = InPol(0.5, -0.4, 2, -0.4, hd)
                cp0_D = InPol(0.5, -0.4, 2, -0.45, hd)
                cp0_F = InPol(0.5, -0.4, 2, -0.4, hd)
                cp0_G = InPol(0.5, -0.4, 2, -0.4, hd)
                cp0_H = InPol(0.5, -0.4, 2, -0.4, hd)

            ElseIf hd < 5 Then
                cp0_A = InPol(2, -0.4, 5, -0.4, hd)
                cp0_B = InPol(2, -0.4, 5, -0.4, hd)
                cp0_D = InPol(2, -0.45, 5, -0.5, hd)
                cp0_F = InPol(2, -0.4, 5, -0.45, hd)
                cp0_G = InPol(2, -0.4, 5, -0.4, hd)
                cp0_H = InPol(2, -0.4, 5, -0.4, hd)

            ElseIf hd < 10 Then
                cp0_A = InPol(5, -0.4, 10, -0.4, hd)
                cp0_B = InPol(5, -0.4, 10, -0.4, hd)
                cp0_D = InPol(5, -0.5, 10, -0.6, hd)
                cp0_F = InPol(5, -0.45, 10, -0.5, hd)
                cp0_G = InPol(5, -0.4, 10, -0.45, hd)
                cp0_H = InPol(5, -0.4, 10, -0.4, hd)

            ElseIf hd < 20 Then
                cp0_A = InPol(10, -0.4, 20, -0.4, hd)
                cp0_B = InPol(10, -0.4, 20, -0.4, hd)
                cp0_D = InPol(10, -0.6, 20, -0.7, hd)
                cp0_F = InPol(10, -0.5, 20, -0.55, hd)
                cp0_G = InPol(10, -0.45, 20, -0.5, hd)
                cp0_H = InPol(10, -0.4, 20, -0.4, hd)

            ElseIf hd < 50 Then
                cp0_A = InPol(20, -0.4, 50, -0.4, hd)
                cp0_B = InPol(20, -0.4, 50, -0.4, hd)
                cp0_D = InPol(20, -0.7, 50, -0.85, hd)
                cp0_F = InPol(20, -0.55, 50, -0.6, hd)
                cp0_G = InPol(20, -0.5, 50, -0.5, hd)
                cp0_H = InPol(20, -0.4, 50, -0.4, hd)

            Else
                cp0_A = -0.4
                cp0_B = -0.4
                cp0_D = -0.85
                cp0_F = -0.6
                cp0_G = -0.5
                cp0_H = -0.4
            End If


            If ex < 0.2 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = cp0_A
            ElseIf ex < 0.7 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = InPol(0.2, cp0_A, 0.7, cp0_B, ex)
            ElseIf ex < 1 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = InPol(0.7, cp0_B, 1, cp0_D, ex)
            ElseIf ex < 2 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = InPol(1, cp0_D, 2, cp0_F, ex)
            ElseIf ex < 5 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = InPol(2, cp0_F, 5, cp0_G, ex)
            ElseIf ex < 10 Then
                LastGenWindDaten.cp10_DachWand(5 + i) = InPol(5, cp0_G, 10, cp0_H, ex)
            Else
                LastGenWindDaten.cp10_DachWand(5 + i) = cp0_H
            End If
            LastGenWindDaten.cp1_DachWand(5 + i) = LastGenWindDaten.cp10_DachWand(5 + i) * 1.25

            ' The windward region D has fixed values 0.8 and 1.0, independent of hd and ex.
            LastGenWindDaten.BereichBez(7 + i) = "D" & bez & " (Luv)"
            LastGenWindDaten.cp10_DachWand(7 + i) = 0.8
            LastGenWindDaten.cp1_DachWand(7 + i) = 1.0

            ' The leeward region E goes into slot 9 or 10 through the same hd then ex stages, with
            ' its own table.
            LastGenWindDaten.BereichBez(9 + i) = "E" & bez & " (Lee)"

            ' Unlike regions A to C, E starts from different values per column even below hd 0.5.
            If hd < 0.5 Then
                cp0_A = -0.25
                cp0_B = -0.35
                cp0_D = -0.3
                cp0_F = -0.15
                cp0_G = -0.15
                cp0_H = -0.15

            ElseIf hd < 2 Then
                cp0_A = InPol(0.5, -0.25, 2, -0.35, hd)
                cp0_B = InPol(0.5, -0.35, 2, -0.45, hd)
                cp0_D = InPol(0.5, -0.3, 2, -0.35, hd)
                cp0_F = InPol(0.5, -0.15, 2, -0.2, hd)
                cp0_G = InPol(0.5, -0.15, 2, -0.15, hd)
                cp0_H = InPol(0.5, -0.15, 2, -0.15, hd)

            ElseIf hd < 5 Then
                cp0_A = InPol(2, -0.35, 5, -0.5, hd)
                cp0_B = InPol(2, -0.45, 5, -0.75, hd)
                cp0_D = InPol(2, -0.35, 5, -0.55, hd)
                cp0_F = InPol(2, -0.2, 5, -0.3, hd)
                cp0_G = InPol(2, -0.15, 5, -0.15, hd)
                cp0_H = InPol(2, -0.15, 5, -0.15, hd)

            ElseIf hd < 10 Then
                cp0_A = InPol(5, -0.5, 10, -0.75, hd)
                cp0_B = InPol(5, -0.75, 10, -1.1, hd)
                cp0_D = InPol(5, -0.55, 10, -0.85, hd)
                cp0_F = InPol(5, -0.3, 10, -0.5, hd)
                cp0_G = InPol(5, -0.15, 10, -0.2, hd)
                cp0_H = InPol(5, -0.15, 10, -0.15, hd)

            ElseIf hd < 20 Then
                cp0_A = InPol(10, -0.75, 20, -1.0, hd)
                cp0_B = InPol(10, -1.1, 20, -1.35, hd)
                cp0_D = InPol(10, -0.85, 20, -1.1, hd)
                cp0_F = InPol(10, -0.5, 20, -0.65, hd)
                cp0_G = InPol(10, -0.2, 20, -0.2, hd)
                cp0_H = InPol(10, -0.15, 20, -0.15, hd)

            ElseIf hd < 50 Then
                cp0_A = InPol(20, -1.0, 50, -1.2, hd)
                cp0_B = InPol(20, -1.35, 50, -1.6, hd)
                cp0_D = InPol(20, -1.1, 50, -1.3, hd)
                cp0_F = InPol(20, -0.65, 50, -0.85, hd)
                cp0_G = InPol(20, -0.2, 50, -0.2, hd)
                cp0_H = InPol(20, -0.15, 50, -0.15, hd)

            Else
                cp0_A = -1.2
                cp0_B = -1.6
                cp0_D = -1.3
                cp0_F = -0.85
                cp0_G = -0.2
                cp0_H = -0.15
            End If


            ' This ex branch chain is identical to those of the other regions, and only the slot
            ' index changes.
            If ex < 0.2 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = cp0_A
            ElseIf ex < 0.7 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = InPol(0.2, cp0_A, 0.7, cp0_B, ex)
            ElseIf ex < 1 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = InPol(0.7, cp0_B, 1, cp0_D, ex)
            ElseIf ex < 2 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = InPol(1, cp0_D, 2, cp0_F, ex)
            ElseIf ex < 5 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = InPol(2, cp0_F, 5, cp0_G, ex)
            ElseIf ex < 10 Then
                LastGenWindDaten.cp10_DachWand(9 + i) = InPol(5, cp0_G, 10, cp0_H, ex)
            Else
                LastGenWindDaten.cp10_DachWand(9 + i) = cp0_H
            End If
            LastGenWindDaten.cp1_DachWand(9 + i) = LastGenWindDaten.cp10_DachWand(9 + i) * 1.25

        Next seite


        'Mit "zusammen fassen" wird der maximale Wert über das ganze Gebäude verwendet
        If LastGenWindDaten.Zusammenfassen = True Then
            ' Pairs (2W-1, 2W) cover (1,2), (3,4) and so on up to (9,10). The odd label is copied
            ' over the even one, so the primed name disappears. Each slot pair is set to the value
            ' with the larger magnitude: -1.2 and -1.0 both become -1.2, and a tie keeps the even
            ' slot's value. cp10 and cp1 are compared separately, so the two can come from
            ' different sides.
            For W = 1 To 5
                LastGenWindDaten.BereichBez(W * 2 - 2 + 2) = LastGenWindDaten.BereichBez(W * 2 - 2 + 1)
                If System.Math.Abs(LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 2)) < System.Math.Abs(LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 1)) Then
                    LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 2) = LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 1)
                Else
                    LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 1) = LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 2)
                End If
                If System.Math.Abs(LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 2)) < System.Math.Abs(LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 1)) Then
                    LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 2) = LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 1)
                Else
                    LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 1) = LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 2)
                End If
            Next W
        End If



    End Sub

    ''' <summary>
    ''' DIN variant: the coefficients are read directly from ranges of hB with no second stage and
    ''' no 1.25 scaling. Side 1 divides h by B and side 2 divides h by L, the reverse of the ÖNORM
    ''' routine. g5_1 and g1_1 are untyped and serve as scratch values for each region.
    ''' </summary>
    Sub cpWert_Wand_DIN1055()
        'Seiten lang und kurz
        Dim seite As Integer
        Dim bez As String
        Dim i As Integer
        Dim hB As Single
        Dim g5_1
        Dim g1_1
        Dim W As Integer

        For seite = 1 To 2
            i = 0
            bez = ""
            If seite = 2 Then i = 1 : bez = "'"

            ' Seiten lang und kurz bestimmen
            If seite = 2 Then
                hB = LastGenWindDaten.h / LastGenWindDaten.L
            Else
                hB = LastGenWindDaten.h / LastGenWindDaten.B
            End If

            'Werte für A/A' (1,2)  Tabelle 4, Zeile 3
            LastGenWindDaten.BereichBez(1 + i) = "A" & bez
            ' hB above 5 raises Warnung_h_zu_d and clamps to the values at 5. hB below 1 uses the
            ' values at 1. Exactly 1 or 5 goes through InPol at an end point, so hB=3 lies midway
            ' between the two end pairs.
            If hB > 5 Then
                Warnung_h_zu_d = True
                g5_1 = -1.4 : g1_1 = -1.7
            ElseIf hB < 1 Then
                g5_1 = -1.2 : g1_1 = -1.4
            Else
                g5_1 = InPol(1, -1.2, 5, -1.4, hB)
                g1_1 = InPol(1, -1.4, 5, -1.7, hB)
            End If
            LastGenWindDaten.cp10_DachWand(1 + i) = g5_1
            LastGenWindDaten.cp1_DachWand(1 + i) = g1_1

            'Werte für B/B' (3,4)  Tabelle 4, Zeile 4
            LastGenWindDaten.BereichBez(3 + i) = "B" & bez
            ' Region B has fixed values for every hB.
            LastGenWindDaten.cp10_DachWand(3 + i) = -0.8
            LastGenWindDaten.cp1_DachWand(3 + i) = -1.1

            'Werte für C/C' (5,6)  Tabelle 4, Zeile 5
            LastGenWindDaten.BereichBez(5 + i) = "C" & bez
            ' Region C keeps cp10 at -0.5, and only cp1 varies with hB over the same 1 to 5 range
            ' as region A.
            LastGenWindDaten.cp10_DachWand(5 + i) = -0.5
            If hB > 5 Then
                g1_1 = -0.7
            ElseIf hB < 1 Then
                g1_1 = -0.5
            Else
                g1_1 = InPol(1, -0.5, 5, -0.7, hB)
            End If
            LastGenWindDaten.cp1_DachWand(5 + i) = g1_1

            'Werte für D,D' (7,8)   Tabelle 4, Zeile 6
            LastGenWindDaten.BereichBez(7 + i) = "D" & bez & " (Luv)"
            ' Region D has cp1 fixed at 1 and cp10 varying over hB 0.25 to 1, a different range
            ' from regions A, C and E.
            LastGenWindDaten.cp1_DachWand(7 + i) = 1
            If hB > 1 Then
                g5_1 = 0.8
            ElseIf hB < 0.25 Then
                g5_1 = 0.7
            Else
                g5_1 = InPol(0.25, 0.7, 1, 0.8, hB)
            End If
            LastGenWindDaten.cp10_DachWand(7 + i) = g5_1

            'Werte für E,E' (9,10)   Tabelle 4, Zeile 7
            LastGenWindDaten.BereichBez(9 + i) = "E" & bez & " (Lee)"
            ' Region E takes its cp1 from the 1 to 5 range and its cp10 from the 0.25 to 1 range,
            ' so the two halves of its pair use different breakpoints.
            If hB > 5 Then
                g1_1 = -0.7
            ElseIf hB < 1 Then
                g1_1 = -0.5
            Else
                g1_1 = InPol(1, -0.5, 5, -0.7, hB)
            End If
            LastGenWindDaten.cp1_DachWand(9 + i) = g1_1

            If hB > 1 Then
                g5_1 = -0.5
            ElseIf hB < 0.25 Then
                g5_1 = -0.3
            Else
                g5_1 = InPol(0.25, -0.3, 1, -0.5, hB)
            End If
            LastGenWindDaten.cp10_DachWand(9 + i) = g5_1
        Next seite

        'Mit "zusammen fassen" werden die Werte der ersten Seite für das ganze Gebäude verwendet

        If LastGenWindDaten.Zusammenfassen = True Then
            ' Here merging copies side 1's label and both values over side 2 with no magnitude
            ' comparison, so a larger side 2 value is lost. The ÖNORM routine keeps the larger
            ' value instead.
            For W = 1 To 5
                LastGenWindDaten.BereichBez(W * 2 - 2 + 2) = LastGenWindDaten.BereichBez(W * 2 - 2 + 1)
                LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 2) = LastGenWindDaten.cp10_DachWand(W * 2 - 2 + 1)
                LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 2) = LastGenWindDaten.cp1_DachWand(W * 2 - 2 + 1)
            Next W
        End If

    End Sub

    ''' <summary>
    ''' Only the exact text "ÖNORM" selects the EC1 roof routine, and any other value, including an
    ''' empty one, takes the DIN1055 branch.
    ''' </summary>
    Sub cpWert_FlachdachScharfkantig()
        If LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            cpWert_FlachdachScharfkantig_EC1()
        Else
            cpWert_FlachdachScharfkantig_DIN1055()
        End If
    End Sub
    Sub cpWert_FlachdachScharfkantig_EC1()
        'EC 1-1-4:2005, C 7.2.5
        '1200: Werte gleich wie ÖNORM
        'Positive Werte sind wieder eingestellt.
        'cpD_Dach wird überschrieben
        LastGenWindDaten.cpD_Dach(1) = 0.0 : LastGenWindDaten.cp10_DachWand(1) = -1.8 : LastGenWindDaten.cp1_DachWand(1) = -2.5 : LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0.0 : LastGenWindDaten.cp10_DachWand(2) = -1.8 : LastGenWindDaten.cp1_DachWand(2) = -2.5 : LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0.0 : LastGenWindDaten.cp10_DachWand(3) = -1.2 : LastGenWindDaten.cp1_DachWand(3) = -2.0 : LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0.0 : LastGenWindDaten.cp10_DachWand(4) = -0.7 : LastGenWindDaten.cp1_DachWand(4) = -1.2 : LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2 : LastGenWindDaten.cp10_DachWand(5) = -0.2 : LastGenWindDaten.cp1_DachWand(5) = -0.6 : LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2 : LastGenWindDaten.cp10_DachWand(6) = -0.2 : LastGenWindDaten.cp1_DachWand(6) = -0.6 : LastGenWindDaten.BereichBez(6) = "I"

        ' Runs after the six base slots are written and before they are copied, so any change it
        ' makes to slots 1 to 6 carries into all three copies.
        BugfixVerstaerker()

        Dim Liniengruppe As Integer
        ' Copies slots 1 to 6 into 7 to 12, 13 to 18 and 19 to 24, so all four arrays need index
        ' 24. For example, group 2 with i=3 puts G's values into slot 15.
        For Liniengruppe = 1 To 3 'Liniengruppe= x/y-Richtung
            For i As Integer = 1 To 6 '6 Bereiche
                LastGenWindDaten.cpD_Dach(6 * Liniengruppe + i) = LastGenWindDaten.cpD_Dach(i)
                LastGenWindDaten.cp10_DachWand(6 * Liniengruppe + i) = LastGenWindDaten.cp10_DachWand(i)
                LastGenWindDaten.cp1_DachWand(6 * Liniengruppe + i) = LastGenWindDaten.cp1_DachWand(i)
                LastGenWindDaten.BereichBez(6 * Liniengruppe + i) = LastGenWindDaten.BereichBez(i)
            Next i
        Next Liniengruppe
    End Sub

End Module
