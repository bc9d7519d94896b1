' Fills the shared LastGenWindDaten arrays cpD_Dach, cp10_DachWand, cp1_DachWand and BereichBez
' with roof coefficients for the Flachdach variants Scharfkantig, Attika, Abgerundet and
' Abgeschraegt, and picks the routine for the Pult cases. Each Flachdach routine writes the six
' entries of block one, either as fixed values or by interpolating over a geometry ratio or an
' angle taken from LastGenWindDaten. It then calls BugfixVerstaerker and copies block one into
' blocks two to four, so indices 1 to 24 hold four equal blocks. Dispatchers choose a variant from
' Datei.LastGenDaten.Zusatzoptionen and, for the Pult case, from the module fields
' Sonderfall_Dachform and Backup_Dachform, which must be set before the dispatch runs. The
' long-side Pult case runs the short-side case first and then reorders the four blocks in place.
Partial Module LastGenWind

    ''' <summary>
    ''' Read only by cpWert_PultTraufeParallelZuKurzerSeite, and only while Sonderfall_Dachform is
    ''' True: exactly 8 selects cpWert_Vordach_EC1 and any value of 10 or more selects
    ''' cpWert_Pultdach_freistehend_EC1, while 9 or anything below 8 falls through to the
    ''' Zusatzoptionen test.
    ''' </summary>
    Public Backup_Dachform As Single
    ''' <summary>
    ''' Gates both Backup_Dachform tests; while it is False the Pult dispatch depends only on
    ''' Zusatzoptionen, whatever Backup_Dachform holds.
    ''' </summary>
    Public Sonderfall_Dachform As Boolean

    ''' <summary>
    ''' Writes fixed coefficients that depend on none of hp, r, h or DNG, so every call produces the
    ''' same block one before BugfixVerstaerker runs; indices 1 and 2 both carry region F and
    ''' indices 5 and 6 both carry region I.
    ''' </summary>
    Public Sub cpWert_FlachdachScharfkantig_DIN1055()
        LastGenWindDaten.cpD_Dach(1) = 0
        LastGenWindDaten.cp10_DachWand(1) = -1.8
        LastGenWindDaten.cp1_DachWand(1) = -2.5
        LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0
        LastGenWindDaten.cp10_DachWand(2) = -1.8
        LastGenWindDaten.cp1_DachWand(2) = -2.5
        LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0
        LastGenWindDaten.cp10_DachWand(3) = -1.2
        LastGenWindDaten.cp1_DachWand(3) = -2
        LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0
        LastGenWindDaten.cp10_DachWand(4) = -0.7
        LastGenWindDaten.cp1_DachWand(4) = -1.2
        LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2
        LastGenWindDaten.cp10_DachWand(5) = -0.6
        LastGenWindDaten.cp1_DachWand(5) = -0.6
        LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2
        LastGenWindDaten.cp10_DachWand(6) = -0.6
        LastGenWindDaten.cp1_DachWand(6) = -0.6
        LastGenWindDaten.BereichBez(6) = "I"

        ' Runs after block one is complete and before the copy loop, so any change it makes to
        ' indices 1 to 6 reaches all four blocks, whereas the same change made after the loop
        ' would stay in block one only.
        BugfixVerstaerker()

        Dim i, j As Integer
        ' Copies indices 1 to 6 into 7 to 24, giving four equal blocks of six; for example i = 2
        ' and j = 3 write index 15 from index 3, which here is region G with -1.2 and -2.
        For i = 1 To 3
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(6 * i + j) = LastGenWindDaten.cpD_Dach(j)
                LastGenWindDaten.cp10_DachWand(6 * i + j) = LastGenWindDaten.cp10_DachWand(j)
                LastGenWindDaten.cp1_DachWand(6 * i + j) = LastGenWindDaten.cp1_DachWand(j)
                LastGenWindDaten.BereichBez(6 * i + j) = LastGenWindDaten.BereichBez(j)
            Next j
        Next i

    End Sub

    Public Sub cpWert_FlachdachAttika()
        ' Only the exact text "ÖNORM" selects the EC1 table; any other value, including "DIN EN"
        ' or an empty option, goes to the DIN1055 table.
        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            cpWert_FlachdachAttika_EC1()
        Else
            cpWert_FlachdachAttika_DIN1055()
        End If
    End Sub

    Public Sub cpWert_FlachdachAttika_EC1()
        ' The parapet height is taken relative to h, so the table is looked up by a pure ratio;
        ' for example hp = 0.6 and h = 12 give 0.05, which falls into the last branch at its lower
        ' end.
        Dim hp_h As Double = LastGenWindDaten.hp / LastGenWindDaten.h

        ' Caps the ratio at the table end, so any higher parapet gets the values at 0.1, for
        ' example -1.2 for cp10 in region F.
        If hp_h > 0.1 Then hp_h = 0.1
        '-------------------------------------------------------------------------------------------
        If hp_h < 0.025 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.0, -1.8, 0.025, -1.6, hp_h)
            ' Index 2 is the second F entry and always takes the same value as index 1, so F is
            ' only interpolated once per array.
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.0, -1.2, 0.025, -1.1, hp_h)
            ' Region H keeps -0.7 and -1.2 in every branch, so only F and G depend on the parapet
            ' ratio.
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.0, -2.5, 0.025, -2.2, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.0, -2.0, 0.025, -1.8, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        ElseIf hp_h < 0.05 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.025, -1.6, 0.05, -1.4, hp_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.025, -1.1, 0.05, -0.9, hp_h)
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.025, -2.2, 0.05, -2.0, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.025, -1.8, 0.05, -1.6, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        Else
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.05, -1.4, 0.1, -1.2, hp_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.05, -0.9, 0.1, -0.8, hp_h)
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.05, -2.0, 0.1, -1.8, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.05, -1.6, 0.1, -1.4, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        End If

        ' cpD_Dach and the region letters are set after the branches because they do not depend on
        ' the parapet ratio.
        LastGenWindDaten.cpD_Dach(1) = 0.0
        LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0.0
        LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0.0
        LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0.0
        LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2
        LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2
        LastGenWindDaten.BereichBez(6) = "I"

        'BugfixVerstärker
        BugfixVerstaerker()

        ' Same block copy as in the Scharfkantig routine: indices 7 to 24 repeat indices 1 to 6
        ' after BugfixVerstaerker has run.
        Dim i, j As Integer
        For i = 1 To 3
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(6 * i + j) = LastGenWindDaten.cpD_Dach(j)
                LastGenWindDaten.cp10_DachWand(6 * i + j) = LastGenWindDaten.cp10_DachWand(j)
                LastGenWindDaten.cp1_DachWand(6 * i + j) = LastGenWindDaten.cp1_DachWand(j)
                LastGenWindDaten.BereichBez(6 * i + j) = LastGenWindDaten.BereichBez(j)
            Next j
        Next i
    End Sub

    Public Sub cpWert_FlachdachAttika_DIN1055()
        Dim hp_h As Double = LastGenWindDaten.hp / LastGenWindDaten.h

        If hp_h > 0.1 Then hp_h = 0.1
        '-------------------------------------------------------------------------------------------
        If hp_h < 0.025 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.0, -1.8, 0.025, -1.6, hp_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.0, -1.2, 0.025, -1.1, hp_h)
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.6
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.0, -2.5, 0.025, -2.2, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.0, -2.0, 0.025, -1.8, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        ElseIf hp_h < 0.05 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.025, -1.6, 0.05, -1.4, hp_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.025, -1.1, 0.05, -0.9, hp_h)
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.6
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.025, -2.2, 0.05, -2.0, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.025, -1.8, 0.05, -1.6, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        Else
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.05, -1.4, 0.1, -1.2, hp_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.05, -0.9, 0.1, -0.8, hp_h)
            LastGenWindDaten.cp10_DachWand(4) = -0.7
            LastGenWindDaten.cp10_DachWand(5) = -0.6
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.05, -2.0, 0.1, -1.8, hp_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.05, -1.6, 0.1, -1.4, hp_h)
            LastGenWindDaten.cp1_DachWand(4) = -1.2
            LastGenWindDaten.cp1_DachWand(5) = -0.6
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        End If

        LastGenWindDaten.cpD_Dach(1) = 0.0
        LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0.0
        LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0.0
        LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0.0
        LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2
        LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2
        LastGenWindDaten.BereichBez(6) = "I"

        'BugfixVerstärker
        BugfixVerstaerker()

        ' Repeats block one into blocks two to four; the loop must stay after BugfixVerstaerker so
        ' that the copies include its result.
        Dim i, j As Integer
        For i = 1 To 3
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(6 * i + j) = LastGenWindDaten.cpD_Dach(j)
                LastGenWindDaten.cp10_DachWand(6 * i + j) = LastGenWindDaten.cp10_DachWand(j)
                LastGenWindDaten.cp1_DachWand(6 * i + j) = LastGenWindDaten.cp1_DachWand(j)
                LastGenWindDaten.BereichBez(6 * i + j) = LastGenWindDaten.BereichBez(j)
            Next j
        Next i
    End Sub

    Public Sub cpWert_FlachdachAbgerundet()
        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            cpWert_FlachdachAbgerundet_EC1()
        Else
            cpWert_FlachdachAbgerundet_EC1()
        End If
    End Sub

    Public Sub cpWert_FlachdachAbgerundet_EC1()
        ' The rounding radius is taken relative to h; for example r = 0.9 and h = 12 give 0.075,
        ' which lies in the middle branch.
        Dim R_h As Double = LastGenWindDaten.r / LastGenWindDaten.h

        ' Caps the ratio at 0.2, so any larger radius gets the values at that end, for example
        ' -0.5 for cp10 in region F.
        If R_h > 0.2 Then R_h = 0.2
        '-------------------------------------------------------------------------------------------
        If R_h < 0.05 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.0, -1.8, 0.05, -1.0, R_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            ' Both points are -1.2, so cp10 for G stays constant over the first segment and only
            ' starts rising above 0.05.
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.0, -1.2, 0.05, -1.2, R_h)
            LastGenWindDaten.cp10_DachWand(4) = InPol(0.0, -0.7, 0.05, -0.4, R_h)
            LastGenWindDaten.cp10_DachWand(5) = InPol(0.0, -0.6, 0.05, -0.2, R_h)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.0, -2.5, 0.05, -1.5, R_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.0, -2.0, 0.05, -1.8, R_h)
            LastGenWindDaten.cp1_DachWand(4) = InPol(0.0, -1.2, 0.05, -0.4, R_h)
            LastGenWindDaten.cp1_DachWand(5) = InPol(0.0, -0.6, 0.05, -0.2, R_h)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        ElseIf R_h < 0.1 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.05, -1.0, 0.1, -0.7, R_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.05, -1.2, 0.1, -0.8, R_h)
            LastGenWindDaten.cp10_DachWand(4) = InPol(0.05, -0.4, 0.1, -0.3, R_h)
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.05, -1.5, 0.1, -1.2, R_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.05, -1.8, 0.1, -1.4, R_h)
            LastGenWindDaten.cp1_DachWand(4) = InPol(0.05, -0.4, 0.1, -0.3, R_h)
            LastGenWindDaten.cp1_DachWand(5) = -0.2
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        Else
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(0.1, -0.7, 0.2, -0.5, R_h)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(0.1, -0.8, 0.2, -0.5, R_h)
            ' Region H is constant at -0.3 from 0.1 upward, the value the middle segment reaches
            ' at its upper end.
            LastGenWindDaten.cp10_DachWand(4) = -0.3
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(0.1, -1.2, 0.2, -0.8, R_h)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(0.1, -1.4, 0.2, -0.8, R_h)
            LastGenWindDaten.cp1_DachWand(4) = -0.3
            LastGenWindDaten.cp1_DachWand(5) = -0.2
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        End If

        LastGenWindDaten.cpD_Dach(1) = 0.0
        LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0.0
        LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0.0
        LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0.0
        LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2
        LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2
        LastGenWindDaten.BereichBez(6) = "I"

        'BugfixVerstärker
        BugfixVerstaerker()

        Dim i, j As Integer
        For i = 1 To 3
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(6 * i + j) = LastGenWindDaten.cpD_Dach(j)
                LastGenWindDaten.cp10_DachWand(6 * i + j) = LastGenWindDaten.cp10_DachWand(j)
                LastGenWindDaten.cp1_DachWand(6 * i + j) = LastGenWindDaten.cp1_DachWand(j)
                LastGenWindDaten.BereichBez(6 * i + j) = LastGenWindDaten.BereichBez(j)
            Next j
        Next i
    End Sub

    Public Sub cpWert_FlachdachAbgeschraegt()
        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            cpWert_FlachdachAbgeschraegt_EC1()
        Else
            cpWert_FlachdachAbgeschraegt_EC1()
        End If
    End Sub

    Public Sub cpWert_FlachdachAbgeschraegt_EC1()
        Dim Dng As Double

        ' The angle comes from LastGenWindDaten.DNG and is copied into a local, so the clamp below
        ' leaves the shared value unchanged.
        Dng = LastGenWindDaten.DNG

        ' Angles below 30 are raised to 30, so they get the values at 30, for example -1.0 for
        ' cp10 in region F.
        If Dng < 30 Then Dng = 30
        '-------------------------------------------------------------------------------------------
        If Dng > 60 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(90, -1.8, 60, -1.3, Dng)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(90, -1.2, 60, -1.3, Dng)
            LastGenWindDaten.cp10_DachWand(4) = InPol(90, -0.7, 60, -0.5, Dng)
            LastGenWindDaten.cp10_DachWand(5) = InPol(90, -0.6, 60, -0.2, Dng)
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(90, -2.5, 60, -1.9, Dng)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(90, -2.0, 60, -1.9, Dng)
            LastGenWindDaten.cp1_DachWand(4) = InPol(90, -1.2, 60, -0.5, Dng)
            LastGenWindDaten.cp1_DachWand(5) = InPol(90, -0.6, 60, -0.2, Dng)
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        ElseIf Dng > 45 Then
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            LastGenWindDaten.cp10_DachWand(1) = InPol(60, -1.3, 45, -1.2, Dng)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            ' Both points are -1.3, so cp10 for G is constant between 45 and 60.
            LastGenWindDaten.cp10_DachWand(3) = InPol(60, -1.3, 45, -1.3, Dng)
            LastGenWindDaten.cp10_DachWand(4) = InPol(60, -0.5, 45, -0.4, Dng)
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(60, -1.9, 45, -1.8, Dng)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(60, -1.9, 45, -1.9, Dng)
            LastGenWindDaten.cp1_DachWand(4) = InPol(60, -0.5, 45, -0.4, Dng)
            LastGenWindDaten.cp1_DachWand(5) = -0.2
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
            '-------------------------------------------------------------------------------------------
        Else
            '-------------------------------------------------------------------------------------------
            'linear interpolieren
            '-------------------------------------------------------------------------------------------
            LastGenWindDaten.cp10_DachWand(1) = InPol(45, -1.2, 30, -1, Dng)
            LastGenWindDaten.cp10_DachWand(2) = LastGenWindDaten.cp10_DachWand(1)
            LastGenWindDaten.cp10_DachWand(3) = InPol(45, -1.3, 30, -1, Dng)
            LastGenWindDaten.cp10_DachWand(4) = InPol(45, -0.4, 30, -0.3, Dng)
            LastGenWindDaten.cp10_DachWand(5) = -0.2
            LastGenWindDaten.cp10_DachWand(6) = LastGenWindDaten.cp10_DachWand(5)

            LastGenWindDaten.cp1_DachWand(1) = InPol(45, -1.8, 30, -1.5, Dng)
            LastGenWindDaten.cp1_DachWand(2) = LastGenWindDaten.cp1_DachWand(1)
            LastGenWindDaten.cp1_DachWand(3) = InPol(45, -1.9, 30, -1.5, Dng)
            LastGenWindDaten.cp1_DachWand(4) = InPol(45, -0.4, 30, -0.3, Dng)
            LastGenWindDaten.cp1_DachWand(5) = -0.2
            LastGenWindDaten.cp1_DachWand(6) = LastGenWindDaten.cp1_DachWand(5)
        End If

        ' The cpD_Dach values and region letters do not depend on the angle and match those of the
        ' other Flachdach routines.
        LastGenWindDaten.cpD_Dach(1) = 0.0
        LastGenWindDaten.BereichBez(1) = "F"
        LastGenWindDaten.cpD_Dach(2) = 0.0
        LastGenWindDaten.BereichBez(2) = "F"
        LastGenWindDaten.cpD_Dach(3) = 0.0
        LastGenWindDaten.BereichBez(3) = "G"
        LastGenWindDaten.cpD_Dach(4) = 0.0
        LastGenWindDaten.BereichBez(4) = "H"
        LastGenWindDaten.cpD_Dach(5) = 0.2
        LastGenWindDaten.BereichBez(5) = "I"
        LastGenWindDaten.cpD_Dach(6) = 0.2
        LastGenWindDaten.BereichBez(6) = "I"

        'BugfixVerstärker
        BugfixVerstaerker()

        Dim i, j As Integer
        For i = 1 To 3
            For j = 1 To 6
                LastGenWindDaten.cpD_Dach(6 * i + j) = LastGenWindDaten.cpD_Dach(j)
                LastGenWindDaten.cp10_DachWand(6 * i + j) = LastGenWindDaten.cp10_DachWand(j)
                LastGenWindDaten.cp1_DachWand(6 * i + j) = LastGenWindDaten.cp1_DachWand(j)
                LastGenWindDaten.BereichBez(6 * i + j) = LastGenWindDaten.BereichBez(j)
            Next j
        Next i
    End Sub

    '*****************************************************************************************
    'PULT * TRAUFE PARALLEL ZUR KURZEN SEITE
    Public Sub cpWert_PultTraufeParallelZuKurzerSeite()
        ' The Sonderfall_Dachform tests come before the norm option, so while that flag is True
        ' and Backup_Dachform is 8 or at least 10, Zusatzoptionen has no effect.
        If Sonderfall_Dachform And Backup_Dachform = 8 Then
            cpWert_Vordach_EC1()
        ElseIf Sonderfall_Dachform And Backup_Dachform >= 10 Then
            cpWert_Pultdach_freistehend_EC1()
        ElseIf Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Or Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
            cpWert_Pultdach_EC1()
        Else
            cpWert_Pultdach_DIN1055()
        End If
    End Sub

    Public Sub cpWert_PultTraufeParallelZuLangerSeite()
        ' Must run first so that all 24 entries are filled with the short-side values before they
        ' are reordered; in the other order the reorder would act on stale data and then be
        ' overwritten.
        cpWert_PultTraufeParallelZuKurzerSeite()
        BloeckeFuerLangeSeiteUmordnen()
    End Sub

    ''' <summary>
    ''' The reorder of the long-side cases (mono-pitch and duopitch): new block 1 is old block 4,
    ''' new blocks 2 and 4 are old block 1, new block 3 is old block 2.
    ''' </summary>
    Private Sub BloeckeFuerLangeSeiteUmordnen()
        ' Works on all four arrays together, so each coefficient moves with its region letter and
        ' the four stay aligned.
        Dim i, j As Integer

        'Hilfsvariable
        Dim jj As Integer

        ' The new blocks are first built in separate arrays, because copying in place would
        ' overwrite old block 1 with old block 4 before new blocks 2 and 4 read old block 1; index
        ' 0 of each array is never used.
        Dim a(24) As Single
        Dim b(24) As Single
        Dim cp(24) As Single
        Dim BB(24) As String

        ' jj is the old block that becomes new block i; blocks 2 and 4 both take old block 1, so
        ' after the reorder old block 3 is no longer used.
        For i = 1 To 4
            Select Case i
                Case 1
                    jj = 4
                Case 2
                    jj = 1
                Case 3
                    jj = 2
                Case 4
                    jj = 1
            End Select
            For j = 1 To 6
                ' Target index 6 * (i - 1) + j and source index 6 * (jj - 1) + j; for example i =
                ' 3, jj = 2 and j = 5 copy index 11 into index 17.
                cp(6 * (i - 1) + j) = LastGenWindDaten.cpD_Dach(6 * (jj - 1) + j)
                a(6 * (i - 1) + j) = LastGenWindDaten.cp10_DachWand(6 * (jj - 1) + j)
                b(6 * (i - 1) + j) = LastGenWindDaten.cp1_DachWand(6 * (jj - 1) + j)
                BB(6 * (i - 1) + j) = LastGenWindDaten.BereichBez(6 * (jj - 1) + j)
            Next j
        Next i

        ' Writes back only after every read is done, so no source entry changes before it is
        ' copied.
        For i = 1 To 24
            LastGenWindDaten.cpD_Dach(i) = cp(i)
            LastGenWindDaten.cp10_DachWand(i) = a(i)
            LastGenWindDaten.cp1_DachWand(i) = b(i)
            LastGenWindDaten.BereichBez(i) = BB(i)
        Next
    End Sub


End Module
