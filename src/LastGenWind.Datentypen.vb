' Declares two structures that carry geometry values, flags, option codes, labels and
' pressure-coefficient arrays, plus a private routine that shifts selected entries of the
' cpD_Dach, cp10_DachWand and cp1_DachWand arrays in LastGenWindDaten by a few millionths. Per
' index, the routine lowers cpD_Dach and raises the other two arrays by the same amount. It keeps
' no state of its own, so every further call adds the offsets again.
Partial Module LastGenWind

    ''' <summary>
    ''' Dim inside a Structure declares public fields; the array fields start as Nothing and must be
    ''' sized with ReDim before any indexed access, such as the writes in BugfixVerstaerker.
    ''' </summary>
    Structure TypLastGenWind
        Dim Windzone As Integer
        Dim Windzone_geaendert As Boolean
        Dim Gelaendekategorie As Integer
        Dim Windlastermittlung_vereinfacht As Boolean

        Dim Dachform As Integer

        Dim B As Single
        Dim L As Single
        Dim h As Single
        Dim hp As Single
        Dim r As Single         ' Radius der Dachkruemmung
        Dim DNG As Single
        Dim BF As Single
        Dim LF As Single

        Dim StaudruckVerfahrenVereinfacht As Boolean
        Dim Staudruck As Single
        Dim cp10_DachWand() As Single
        Dim cp1_DachWand() As Single
        Dim cpD_Dach() As Single

        Dim cpa_Druck As Single
        Dim cpa_Sog As Single
        Dim cpi_Druck As Single
        Dim cpi_Sog As Single

        Dim InnendruckOpt As Integer
        Dim BereichBez() As String
        Dim nBereiche As Integer
        Dim Zusammenfassen As Boolean

        Dim cp_AnzZusatzflaechen_Dach As Integer
        Dim cp_Zusatzflaechen_Dach() As Single
        Dim cp_AnzZusatzflaechen_Wand As Integer
        Dim cp_Zusatzflaechen_Wand() As Single
    End Structure

    ''' <summary>
    ''' Repeats the four cpa/cpi values and the BereichBez/nBereiche pair of TypLastGenWind, with
    ''' three separate coefficient arrays.
    ''' </summary>
    Structure TypLastGenWind_Zusatzwerte_DaWa
        Dim cp10_Wand() As Single
        Dim cp1_Wand() As Single
        Dim cpD_Wand() As Single

        Dim cpa_Druck As Single
        Dim cpa_Sog As Single
        Dim cpi_Druck As Single
        Dim cpi_Sog As Single

        Dim BereichBez() As String
        Dim nBereiche As Integer

    End Structure

    ''' <summary>
    ''' Requires cpD_Dach, cp10_DachWand and cp1_DachWand to be allocated with an upper bound of at
    ''' least 24, or the first write out of range throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub BugfixVerstaerker()
        Dim k() As Single
        Dim i As Integer
        Dim VZ As Boolean

        ' With VZ True every k(i) becomes zero or negative.
        VZ = True

        ' k(i) = i / 1000000, so k runs from 0 to 0.000008 before the sign flip; k(7), for
        ' example, ends as -0.000007.
        ReDim k(8)
        For i = 0 To 8 Step 1
            k(i) = i / 1000000
            If VZ Then k(i) = k(i) * -1
        Next

        ' Adding a negative k lowers the value, e.g. -1.2 becomes -1.200007 at index 1; indices 5
        ' and 6 use k(0) = 0 and stay unchanged.
        LastGenWindDaten.cpD_Dach(1) += k(7)
        LastGenWindDaten.cpD_Dach(2) += k(7)
        LastGenWindDaten.cpD_Dach(3) += k(4)
        LastGenWindDaten.cpD_Dach(4) += k(2)
        LastGenWindDaten.cpD_Dach(5) += k(0)
        LastGenWindDaten.cpD_Dach(6) += k(0)
        LastGenWindDaten.cpD_Dach(7) += k(8)
        LastGenWindDaten.cpD_Dach(8) += k(8)
        LastGenWindDaten.cpD_Dach(9) += k(5)
        LastGenWindDaten.cpD_Dach(10) += k(3)
        LastGenWindDaten.cpD_Dach(11) += k(1)
        LastGenWindDaten.cpD_Dach(12) += k(6)

        ' Indices 0 and 13 to 18 are not touched; 19 to 24 reuse the k pattern of indices 7 to 12.
        LastGenWindDaten.cpD_Dach(19) += k(8)
        LastGenWindDaten.cpD_Dach(20) += k(8)
        LastGenWindDaten.cpD_Dach(21) += k(5)
        LastGenWindDaten.cpD_Dach(22) += k(3)
        LastGenWindDaten.cpD_Dach(23) += k(1)
        LastGenWindDaten.cpD_Dach(24) += k(6)


        ' Subtracting the negative k raises each value, using the same index-to-k mapping as
        ' cpD_Dach.
        LastGenWindDaten.cp10_DachWand(1) -= k(7)
        LastGenWindDaten.cp10_DachWand(2) -= k(7)
        LastGenWindDaten.cp10_DachWand(3) -= k(4)
        LastGenWindDaten.cp10_DachWand(4) -= k(2)
        LastGenWindDaten.cp10_DachWand(5) -= k(0)
        LastGenWindDaten.cp10_DachWand(6) -= k(0)
        LastGenWindDaten.cp10_DachWand(7) -= k(8)
        LastGenWindDaten.cp10_DachWand(8) -= k(8)
        LastGenWindDaten.cp10_DachWand(9) -= k(5)
        LastGenWindDaten.cp10_DachWand(10) -= k(3)
        LastGenWindDaten.cp10_DachWand(11) -= k(1)
        LastGenWindDaten.cp10_DachWand(12) -= k(6)

        LastGenWindDaten.cp10_DachWand(19) -= k(8)
        LastGenWindDaten.cp10_DachWand(20) -= k(8)
        LastGenWindDaten.cp10_DachWand(21) -= k(5)
        LastGenWindDaten.cp10_DachWand(22) -= k(3)
        LastGenWindDaten.cp10_DachWand(23) -= k(1)
        LastGenWindDaten.cp10_DachWand(24) -= k(6)

        ' cp1_DachWand gets the identical upward shift, so it moves by the same amount as
        ' cp10_DachWand at each index.
        LastGenWindDaten.cp1_DachWand(1) -= k(7)
        LastGenWindDaten.cp1_DachWand(2) -= k(7)
        LastGenWindDaten.cp1_DachWand(3) -= k(4)
        LastGenWindDaten.cp1_DachWand(4) -= k(2)
        LastGenWindDaten.cp1_DachWand(5) -= k(0)
        LastGenWindDaten.cp1_DachWand(6) -= k(0)
        LastGenWindDaten.cp1_DachWand(7) -= k(8)
        LastGenWindDaten.cp1_DachWand(8) -= k(8)
        LastGenWindDaten.cp1_DachWand(9) -= k(5)
        LastGenWindDaten.cp1_DachWand(10) -= k(3)
        LastGenWindDaten.cp1_DachWand(11) -= k(1)
        LastGenWindDaten.cp1_DachWand(12) -= k(6)

        LastGenWindDaten.cp1_DachWand(19) -= k(8)
        LastGenWindDaten.cp1_DachWand(20) -= k(8)
        LastGenWindDaten.cp1_DachWand(21) -= k(5)
        LastGenWindDaten.cp1_DachWand(22) -= k(3)
        LastGenWindDaten.cp1_DachWand(23) -= k(1)
        LastGenWindDaten.cp1_DachWand(24) -= k(6)

    End Sub

End Module
