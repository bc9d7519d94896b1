' Computes wind pressure coefficients for roof or wall areas and arranges them for output.
' cpWerteErmitteln resizes the arrays in LastGenWindDaten and hands off to a routine chosen by
' roof form, or to the wall routine, whose results are also kept in
' LastGenWindDaten_Zusatzwerte_DaWa. BereicheSortieren compacts the 24 roof entries to the areas
' used by the roof form, in a fixed order, and sets nBereiche. OZ_Setzen ranks nBereiche areas by
' suction coefficient into WindDachBer_OZ. All methods share state through module-level fields,
' and nBereiche gives how many entries from index 1 are valid.
Partial Module LastGenWind
    ''' <summary>
    ''' Shared working record: nBereiche gives how many entries, from index 1, of the cp1, cp10, cpD
    ''' and BereichBez arrays are in use, and every method here reads or rewrites it.
    ''' </summary>
    Public LastGenWindDaten As TypLastGenWind
    ''' <summary>
    ''' Keeps the results of the last wall run, so they remain available after a roof run gives
    ''' LastGenWindDaten new arrays.
    ''' </summary>
    Public LastGenWindDaten_Zusatzwerte_DaWa As TypLastGenWind_Zusatzwerte_DaWa
    ''' <summary>
    ''' After OZ_Setzen, the index is an area number from 1 to nBereiche and the value is that
    ''' area's rank.
    ''' </summary>
    Public WindDachBer_OZ() As Integer

    ''' <summary>
    ''' "Sog1" ranks by cp1_DachWand, "Sog10" by cp10_DachWand, and any other string by the negated
    ''' cpD_Dach, so the largest cpD ranks first. An insertion sort builds a list of areas in order,
    ''' which is then inverted so that rank 1 is the most negative value. It reads nBereiche
    ''' entries, so the arrays must hold at least that many.
    ''' </summary>
    Public Sub OZ_Setzen(ByVal Modus As String)
        Dim i, j As Integer
        Dim PruefSog1, PruefSog2 As Single

        ' Element 0 exists so that the shift below may read WindDachBer_OZ(0) when inserting at
        ' position 1; that slot is overwritten right after.
        ReDim WindDachBer_OZ(LastGenWindDaten.nBereiche)

        For i = 1 To LastGenWindDaten.nBereiche
            If Modus = "Sog1" Then
                PruefSog1 = LastGenWindDaten.cp1_DachWand(i)
                If PruefSog1 < -4.7 Then j = 0
            ElseIf Modus = "Sog10" Then
                PruefSog1 = LastGenWindDaten.cp10_DachWand(i)
                If PruefSog1 < -4.7 Then j = 0
            Else
                PruefSog1 = -LastGenWindDaten.cpD_Dach(i)
            End If
            ' Positions 1 to i-1 hold the first i-1 areas in ascending order of value, and area i
            ' takes the first position whose area has a larger value. Strict < keeps equal values
            ' in area order. Example: cp1 of areas 1 to 3 being -1.0, -2.0 and -1.5 gives the
            ' order 2, 3, 1.
            For j = 1 To i - 1
                If Modus = "Sog1" Then
                    PruefSog2 = LastGenWindDaten.cp1_DachWand(WindDachBer_OZ(j))
                ElseIf Modus = "Sog10" Then
                    PruefSog2 = LastGenWindDaten.cp10_DachWand(WindDachBer_OZ(j))
                Else
                    PruefSog2 = -LastGenWindDaten.cpD_Dach(WindDachBer_OZ(j))
                End If
                If PruefSog1 < PruefSog2 Then
                    ' Moves positions j to i-1 one place up, working downward so that no entry is
                    ' overwritten before it is moved; the write at k = j is replaced on the next
                    ' line.
                    For k As Integer = i To j Step -1
                        WindDachBer_OZ(k) = WindDachBer_OZ(k - 1)
                    Next k
                    WindDachBer_OZ(j) = i
                    ' Skips the append below, since area i is already placed.
                    GoTo Weiter1
                End If
            Next j
            ' No larger value was found, so area i goes to the end of the sorted part.
            WindDachBer_OZ(i) = i
Weiter1:
        Next i

        Dim z As Integer
        ' Inverts the order list so that each area gets its position: from the order 2, 3, 1, area
        ' 1 gets rank 3, area 2 rank 1 and area 3 rank 2. A separate array is needed because doing
        ' this in place would mix order and ranks.
        Dim WindDachBer_OZ_tmp(LastGenWindDaten.nBereiche) As Integer

        For z = 1 To LastGenWindDaten.nBereiche
            For w As Integer = 1 To LastGenWindDaten.nBereiche
                If WindDachBer_OZ(w) = z Then
                    WindDachBer_OZ_tmp(z) = w
                End If
            Next
        Next

        For z = 1 To LastGenWindDaten.nBereiche
            WindDachBer_OZ(z) = WindDachBer_OZ_tmp(z)
        Next
    End Sub

    ''' <summary>
    ''' Keeps only the areas of the current Dachform: Tausch(i) is the old area index moved to new
    ''' position i. It works on indices 1 to 24, the size that the roof branch of cpWerteErmitteln
    ''' allocates.
    ''' </summary>
    Public Sub BereicheSortieren()
        Dim i As Integer
        Dim Tausch(24) As Integer
        Dim cpD_tmp(24) As Single
        Dim cp10_tmp(24) As Single
        Dim cp1_tmp(24) As Single
        Dim Bezeichnung_tmp(24) As String

        ' The copies are needed because targets overlap sources: for Dachform 5 unmerged, position
        ' 1 receives area 7 before area 1 is read for position 4.
        For i = 1 To 24
            cpD_tmp(i) = LastGenWindDaten.cpD_Dach(i)
            cp10_tmp(i) = LastGenWindDaten.cp10_DachWand(i)
            cp1_tmp(i) = LastGenWindDaten.cp1_DachWand(i)
            Bezeichnung_tmp(i) = LastGenWindDaten.BereichBez(i)
        Next i

        LastGenWindDaten.nBereiche = 0

        ' Flat roofs (below 4) and merged Dachform 4 keep areas 1, 3, 4 and 5. For Dachform 4 to
        ' 7, Zusammenfassen chooses 4 or 5 areas instead of 9 or 11.
        If LastGenWindDaten.Dachform < 4 Then
            LastGenWindDaten.nBereiche = 4
            Tausch(1) = 1
            Tausch(2) = 3
            Tausch(3) = 4
            Tausch(4) = 5
        ElseIf LastGenWindDaten.Dachform = 4 Then
            If LastGenWindDaten.Zusammenfassen Then
                LastGenWindDaten.nBereiche = 4
                Tausch(1) = 1
                Tausch(2) = 3
                Tausch(3) = 4
                Tausch(4) = 5
            Else
                LastGenWindDaten.nBereiche = 11
                Tausch(1) = 1
                Tausch(2) = 2
                Tausch(3) = 19
                Tausch(4) = 7
                Tausch(5) = 3
                Tausch(6) = 21
                Tausch(7) = 9
                Tausch(8) = 4
                Tausch(9) = 22
                Tausch(10) = 10
                Tausch(11) = 5
            End If
        ElseIf LastGenWindDaten.Dachform = 5 Then
            If LastGenWindDaten.Zusammenfassen Then
                LastGenWindDaten.nBereiche = 4
                Tausch(1) = 1
                Tausch(2) = 3
                Tausch(3) = 4
                Tausch(4) = 11
            Else
                LastGenWindDaten.nBereiche = 11
                Tausch(1) = 7
                Tausch(2) = 8
                Tausch(3) = 13
                Tausch(4) = 1
                Tausch(5) = 9
                Tausch(6) = 15
                Tausch(7) = 3
                Tausch(8) = 10
                Tausch(9) = 16
                Tausch(10) = 4
                Tausch(11) = 11
            End If
        ElseIf LastGenWindDaten.Dachform = 6 Then
            If LastGenWindDaten.Zusammenfassen Then
                LastGenWindDaten.nBereiche = 5
                Tausch(1) = 1
                Tausch(2) = 3
                Tausch(3) = 4
                Tausch(4) = 5
                Tausch(5) = 12
            Else
                LastGenWindDaten.nBereiche = 9
                Tausch(1) = 1
                Tausch(2) = 7
                Tausch(3) = 3
                Tausch(4) = 9
                Tausch(5) = 4
                Tausch(6) = 10
                Tausch(7) = 5
                Tausch(8) = 11
                Tausch(9) = 12
            End If
        ElseIf LastGenWindDaten.Dachform = 7 Then
            If LastGenWindDaten.Zusammenfassen Then
                LastGenWindDaten.nBereiche = 5
                Tausch(1) = 1
                Tausch(2) = 3
                Tausch(3) = 4
                Tausch(4) = 5
                Tausch(5) = 6
            Else
                LastGenWindDaten.nBereiche = 9
                Tausch(1) = 7
                Tausch(2) = 1
                Tausch(3) = 9
                Tausch(4) = 3
                Tausch(5) = 10
                Tausch(6) = 4
                Tausch(7) = 11
                Tausch(8) = 5
                Tausch(9) = 6
            End If
        End If

        ' Entries after nBereiche up to 24 keep their previous values, because the arrays are not
        ' shrunk.
        For i = 1 To LastGenWindDaten.nBereiche
            LastGenWindDaten.cpD_Dach(i) = cpD_tmp(Tausch(i))
            LastGenWindDaten.cp10_DachWand(i) = cp10_tmp(Tausch(i))
            LastGenWindDaten.cp1_DachWand(i) = cp1_tmp(Tausch(i))
            LastGenWindDaten.BereichBez(i) = Bezeichnung_tmp(Tausch(i))
        Next i
        ' A Dachform above 7 sets no list, so nothing is moved and all 24 areas stay as they are.
        If LastGenWindDaten.nBereiche = 0 Then LastGenWindDaten.nBereiche = 24
    End Sub

    ''' <summary>
    ''' Wand = False fills 24 roof areas through the routine for the Dachform, and unknown forms
    ''' fall back to the sharp-edged flat roof. Wand = True fills 10 wall areas and copies them into
    ''' LastGenWindDaten_Zusatzwerte_DaWa.
    ''' </summary>
    Public Sub cpWerteErmitteln(Optional ByVal Wand As Boolean = False)
        If Wand = False Then
            ' A canopy (8) and free-standing roofs (14 to 17) run as Dachform 4 to 7 with
            ' Sonderfall_Dachform set; afterwards LastGenWindDaten holds the real Dachform again.
            Dim SonderfallHierAktiviert As Boolean = Not SonderfallAktiv
            If SonderfallHierAktiviert Then Sonderfall_Dachform_aktivieren(True)
            LastGenWindDaten.nBereiche = 24
            ' ReDim without Preserve gives zeroed arrays, so each cpWert routine starts from zeros
            ' for all 24 areas.
            ReDim LastGenWindDaten.cp10_DachWand(LastGenWindDaten.nBereiche)
            ReDim LastGenWindDaten.cp1_DachWand(LastGenWindDaten.nBereiche)
            ReDim LastGenWindDaten.cpD_Dach(LastGenWindDaten.nBereiche)
            ReDim LastGenWindDaten.BereichBez(LastGenWindDaten.nBereiche)

            Select Case LastGenWindDaten.Dachform
                Case 0
                    cpWert_FlachdachScharfkantig()
                Case 1
                    cpWert_FlachdachAttika()
                Case 2
                    cpWert_FlachdachAbgerundet()
                Case 3
                    cpWert_FlachdachAbgeschraegt()
                Case 4
                    cpWert_PultTraufeParallelZuKurzerSeite()
                Case 5
                    cpWert_PultTraufeParallelZuLangerSeite()
                Case 6
                    cpWert_SattelFirstParallelZuKurzerSeite()
                Case 7
                    cpWert_SattelFirstParallelZuLangerSeite()
                Case Else
                    cpWert_FlachdachScharfkantig()
            End Select
            If SonderfallHierAktiviert Then Sonderfall_Dachform_aktivieren(False)
        Else
            ' cpD_Dach is not resized here, so cpD_Wand below receives cpD_Dach as the wall
            ' routine leaves it.
            LastGenWindDaten.nBereiche = 10
            ReDim LastGenWindDaten.cp10_DachWand(LastGenWindDaten.nBereiche)
            ReDim LastGenWindDaten.cp1_DachWand(LastGenWindDaten.nBereiche)
            ReDim LastGenWindDaten.BereichBez(LastGenWindDaten.nBereiche)

            cpWert_Wand()

            ' After a retry inside cpWert_Wand, this copy has already run once in the nested call
            ' and runs again here with the same values.
            LastGenWindDaten_Zusatzwerte_DaWa.nBereiche = LastGenWindDaten.nBereiche
            LastGenWindDaten_Zusatzwerte_DaWa.cp10_Wand = LastGenWindDaten.cp10_DachWand
            LastGenWindDaten_Zusatzwerte_DaWa.cp1_Wand = LastGenWindDaten.cp1_DachWand
            LastGenWindDaten_Zusatzwerte_DaWa.cpD_Wand = LastGenWindDaten.cpD_Dach
            LastGenWindDaten_Zusatzwerte_DaWa.cpa_Druck = LastGenWindDaten.cpa_Druck
            LastGenWindDaten_Zusatzwerte_DaWa.cpa_Sog = LastGenWindDaten.cpa_Sog
            LastGenWindDaten_Zusatzwerte_DaWa.cpi_Druck = LastGenWindDaten.cpi_Druck
            LastGenWindDaten_Zusatzwerte_DaWa.cpi_Sog = LastGenWindDaten.cpi_Sog
            LastGenWindDaten_Zusatzwerte_DaWa.BereichBez = LastGenWindDaten.BereichBez
        End If
    End Sub

    ''' <summary>
    ''' "ÖNORM" uses its own wall routine and every other value uses the DIN 1055 routine. Internal
    ''' pressure is then set for ÖNORM and DIN EN only.
    ''' </summary>
    Public Sub cpWert_Wand()
        Dim cpe_tmp_tmp As Single
        Dim cpe_top1 As Single
        Dim cpe_top2 As Single
        ' Static keeps the flag across calls, so the nested call made during the retry sees that a
        ' retry is already running.
        Static Wiederholung As Boolean
        Try
            If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                cpWert_Wand_ÖNORM()
            Else
                cpWert_Wand_DIN1055()
            End If
        Catch ex As Exception When Not Wiederholung
            ' One new attempt; an error that persists goes on to the caller.
            Wiederholung = True
            Try
                ' Going through cpWerteErmitteln recreates the wall arrays with 10 entries before
                ' this routine runs again. Inside that call the flag is set, so the filter fails
                ' and a second error leaves both levels; Finally clears the flag so that a later
                ' call gets its own retry.
                cpWerteErmitteln(True)
            Finally
                Wiederholung = False
            End Try
        End Try

        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Or Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
            ' Option 4 sets internal pressure 0.75 × 0.8 = 0.6 and suction 0.75 × -0.8 = -0.6, and
            ' option 5 uses 0.9, giving 0.72 and -0.72. Any other option leaves cpi_Druck and
            ' cpi_Sog as the wall routine set them.
            If LastGenWindDaten.InnendruckOpt = 4 Then
                cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(7)
                If LastGenWindDaten.cp10_DachWand(8) > cpe_tmp_tmp Then cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(8)
                cpe_top1 = 0.8
                LastGenWindDaten.cpi_Druck = CSng(0.75 * cpe_top1)
                cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(3)
                If LastGenWindDaten.cp10_DachWand(4) < cpe_tmp_tmp Then cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(4)
                cpe_top2 = -0.8
                LastGenWindDaten.cpi_Sog = CSng(0.75 * cpe_top2)
            ElseIf LastGenWindDaten.InnendruckOpt = 5 Then
                cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(7)
                If LastGenWindDaten.cp10_DachWand(8) > cpe_tmp_tmp Then cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(8)
                cpe_top1 = 0.8
                LastGenWindDaten.cpi_Druck = CSng(0.9 * cpe_top1)
                cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(3)
                If LastGenWindDaten.cp10_DachWand(4) < cpe_tmp_tmp Then cpe_tmp_tmp = LastGenWindDaten.cp10_DachWand(4)
                cpe_top2 = -0.8
                LastGenWindDaten.cpi_Sog = CSng(0.9 * cpe_top2)
            End If
        End If
    End Sub

End Module
