' Builds the wind-zone result tables for roofs in PanelErgTab as grids of bordered labels, and
' reacts to the radio buttons, the merge check box and a one-shot timer. Each table builder clears
' the panel and then lays out one row per pass of its outer loop. Each row has a 200-pixel heading
' cell, a 50-pixel unit cell and a 60-pixel cell for each zone. WindlastAnpassen recomputes the
' LastGenWindDaten values with IniModus set True, and the table builders set IniModus back to
' False when they finish. Every event handler here acts only while IniModus is False, so changes
' made by code during a rebuild are ignored. toPaint records the chosen radio button, and
' panGraphics is invalidated after each choice.
Partial Public Class childWindDachBereichuebersicht
    Inherits LastGen.childVORLAGE

    Friend WithEvents Radio5 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio4 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio3 As System.Windows.Forms.RadioButton
    Friend WithEvents panGraphics As System.Windows.Forms.Panel
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents Radio1 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio2 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Holds 0 to 4 for Radio1 to Radio5. CheckZusammenfassen_CheckedChanged treats a value above 3
    ''' (Radio5) as the case that triggers the demo merge message, then resets it to 0.
    ''' </summary>
    Dim toPaint As Byte
    ''' <summary>
    ''' Builds the freestanding-roof table. When cp_Wert is True it shows net coefficients, and when
    ''' False it shows the loads, which are the coefficients multiplied by Staudruck. Despite its
    ''' name, the outer loop variable Spalte is a row number: row 1 holds zone names, row 2 is a
    ''' thin bar, row 3 holds suction and row 4 holds pressure. Any rows beyond 4 get only empty
    ''' 4-pixel bars.
    ''' </summary>
    Private Sub TabIniFreistehendesDach(ByVal cp_Wert As Boolean)
        Dim FtZ As Font
        Dim ls_posx, ls_posy As Integer
        Dim ZeilenHoehe As Integer
        Dim Zeile As Integer
        Dim Spalte As Integer

        Dim iSpalten, CountSpalten, iToPaint, FeldBreite, lsLastCol As Integer
        Dim ctlLabel As Label
        Dim DarfNichtAufbauen As Boolean
        Dim lsBereich As Single
        Dim lsBereichFr() As Single
        Dim ctlNewLabel As Label
        Dim ctlNewAnzLabel() As Integer

        ' Each cell is placed Width-1 to the right of the previous one, and each row starts
        ' ZeilenHoehe-1 lower. This makes neighbouring FixedSingle borders overlap into single
        ' one-pixel lines.
        ZeilenHoehe = 25

        ' Clears the previous grid so that repeated rebuilds do not stack labels on top of each
        ' other.
        PanelErgTab.Controls.Clear()
        CheckZusammenfassen.Checked = LastGenWindDaten.Zusammenfassen


        ' Nothing in this method turns the check box back on. WindlastAnpassen forces
        ' Zusammenfassen to True whenever the box is disabled.
        If LastGenWindDaten.Dachform < 4 Then CheckZusammenfassen.Enabled = False
        ' Setting hp to 0 and r to 1 makes both optional entries in the count below drop out.
        If FreistehendesDachVersperrungsgradVerstecken = True Then
            LastGenWindDaten.hp = 0
            LastGenWindDaten.r = 1
        End If

        ls_posx = 0
        ls_posy = 0


        ' The count starts at 1, adds 1 if hp > 0, adds 1 if r < 1, and adds 1 for the final
        ' entry, giving 2 to 4. For example, hp = 0.3 and r = 0.5 give 4, so iSpalten becomes 6.
        ' With hp = 0 and r = 1 the count is 2 and the table has exactly four rows.
        iSpalten = 4
        'Spaltenzeiger für zu überlagernde Lasten aufbauen
        CountSpalten = 1
        ' Slot 1 is 0, the next slots take hp and/or r when they apply, and the last filled slot
        ' is 1. Four slots are the most the count above can reach.
        ReDim lsBereichFr(4)
        lsBereichFr(1) = 0
        If LastGenWindDaten.hp > 0 Then
            CountSpalten = CountSpalten + 1
            lsBereichFr(CountSpalten) = LastGenWindDaten.hp
        End If
        If LastGenWindDaten.r < 1 Then
            CountSpalten = CountSpalten + 1
            lsBereichFr(CountSpalten) = LastGenWindDaten.r
        End If
        CountSpalten = CountSpalten + 1
        lsBereichFr(CountSpalten) = 1

        iSpalten = 2 + CountSpalten


        'Jede Zeile aufbauen
        For Spalte = 1 To iSpalten
            ' Each pass draws one table row, so the x position restarts at the left edge.
            ls_posx = 0

            'Linke Spaltenüberschriften 
            ctlNewLabel = New Label
            With ctlNewLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(200, ZeilenHoehe))
                ' The next cell starts at x = 199, which shares the heading cell's right border
                ' line.
                ls_posx += (.Width - 1)
                ' Rows without a heading (row 2 and any row above 4) fall into Case Else and
                ' shrink to a 4-pixel bar.
                Select Case Spalte
                    Case 1
                        .Text = "Windbereich"
                    Case 3
                        If cp_Wert = True Then
                            .Text = "Windsogbeiwert cpS,net"
                        Else
                            .Text = "Windsoglast wS,net"
                        End If
                    Case 4
                        If cp_Wert = True Then
                            .Text = "Winddruckbeiwert cpD,net"
                        Else
                            .Text = "Winddrucklast wD,net"
                        End If
                    Case Else
                        .Text = ""
                        .Height = 4
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleLeft
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlNewLabel)

            'Spalten Einheiten
            ctlLabel = New Label
            With ctlLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(50, ZeilenHoehe))
                ls_posx += (.Width - 1)
                Select Case Spalte
                    Case 1
                        .Text = ""
                    Case 3, 4
                        If cp_Wert = True Then
                            .Text = "[-]"
                        Else
                            .Text = "[kN/m²]"
                        End If
                    Case Else
                        .Text = ""
                        .Height = 4
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleCenter
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlLabel)
            ' Records x = 248 (199 + 49), where the zone cells begin. The stretched separator cell
            ' later starts here.
            lsLastCol = ls_posx


            ' Slots 1 to 3 receive the index of the first zone named A, then the first named B or
            ' B/C, then the first named D. CountSpalten is reused here as the number of zones
            ' found (0 to 3), after iSpalten has already fixed the row count.
            ReDim ctlNewAnzLabel(3)
            CountSpalten = 0
            ' Only the first match of each letter is kept, and the order is always A, B, D. For
            ' example, names A, A, B/C, D at indices 1 to 4 give slots 1, 3 and 4. If no zone
            ' matches, the row has only its heading and unit cells.
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "A" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "B" Or LastGenWindDaten.BereichBez(Zeile) = "B/C" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "D" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile


            For iToPaint = 1 To CountSpalten
                Zeile = ctlNewAnzLabel(iToPaint)
                If LastGenWindDaten.BereichBez(Zeile) <> "" Then
                    lsBereich = 0
                    DarfNichtAufbauen = False
                    ctlNewLabel = New Label
                    With ctlNewLabel
                        .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(60, ZeilenHoehe))
                        ls_posx += (.Width - 1)
                        FeldBreite = ls_posx + 1


                        Select Case Spalte
                            Case 1
                                .Text = LastGenWindDaten.BereichBez(Zeile)

                            Case 3
                                If cp_Wert = True Then
                                    ' Str formats the coefficient for the zone picked above, and
                                    ' the label shows whatever EingabeKontrolle returns for it.
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.cp10_DachWand(Zeile)), -99, 99, 2, 0)
                                Else

                                    ' The load is Staudruck times the coefficient. For example,
                                    ' 0.5 kN/m² × -1.2 gives -0.6, which matches the [kN/m²] unit
                                    ' cell.
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.Staudruck * LastGenWindDaten.cp10_DachWand(Zeile)), -99, 99, 2, 0)
                                End If

                            Case 4
                                If cp_Wert = True Then
                                    ' The pressure row reads cpD_Dach for the same zone index that
                                    ' the suction row used with cp10_DachWand.
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.cpD_Dach(Zeile)), -99, 99, 2, 0)
                                Else
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.Staudruck * LastGenWindDaten.cpD_Dach(Zeile)), -99, 99, 2, 0)
                                End If
                            Case Else
                                'Default
                                .Text = ""
                                If iToPaint = CountSpalten Then
                                    ' This stretches the one separator cell from the end of the
                                    ' unit column to the right edge of the current value cell, so
                                    ' a thin bar spans the value cells. For example, lsLastCol is
                                    ' 248 (199 + 49). After three 60-pixel cells that overlap by
                                    ' one pixel, FeldBreite is 426, which gives a width of 178.
                                    ' The cell is kept only for the last column. Every other
                                    ' cell of this row is dropped through DarfNichtAufbauen.
                                    ctlNewLabel.Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                                    .Height = 4

                                Else
                                    DarfNichtAufbauen = True
                                End If

                        End Select
                        .Font = FtZ
                        ' Value cells are transparent. Only the name row and the bar row take the
                        ' navigation splitter colour.
                        .BackColor = Color.Transparent
                        If Spalte = 1 Or Spalte = 2 Then
                            .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                        End If
                        .BorderStyle = BorderStyle.FixedSingle
                        .TextAlign = ContentAlignment.MiddleCenter
                        .Tag = Spalte
                    End With
                    ' A cell flagged to be dropped is never added to the panel, so it does not
                    ' appear.
                    If DarfNichtAufbauen = False Then
                        PanelErgTab.Controls.Add(ctlNewLabel)
                    End If
                End If 'Zeile enthauten

            Next iToPaint
            '-- Ertzeilchen anpassen
            If Spalte = 2 Then
                ' The bar row advances only 3 pixels, so the next row overlaps the 4-pixel bar by
                ' one pixel. Other rows advance 24 pixels.
                ls_posy += 3
            Else
                ls_posy += (ZeilenHoehe - 1)
            End If

        Next Spalte

        ' In either mode IniModus ends False, which re-enables the event handlers that check it.
        If DemoModus = True Then
            'Unterladen
            IniModus = False
        Else
            IniModus = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the canopy table with the same cells, zone choice and cp_Wert switch as the
    ''' freestanding table. It always has exactly four rows and leaves hp and r unchanged.
    ''' </summary>
    Private Sub TabIniVordach(ByVal cp_Wert As Boolean)
        Dim FtZ As Font
        Dim ls_posx, ls_posy As Integer
        Dim ZeilenHoehe As Integer
        Dim Zeile As Integer
        Dim Spalte As Integer

        Dim iSpalten, CountSpalten, iToPaint, FeldBreite, lsLastCol As Integer
        Dim ctlLabel As Label
        Dim DarfNichtAufbauen As Boolean
        Dim lsBereich As Single
        Dim ctlNewLabel As Label
        Dim ctlNewAnzLabel() As Integer

        ZeilenHoehe = 25

        PanelErgTab.Controls.Clear()
        CheckZusammenfassen.Checked = LastGenWindDaten.Zusammenfassen


        If LastGenWindDaten.Dachform < 4 Then CheckZusammenfassen.Enabled = False

        ls_posx = 0
        ls_posy = 0


        ' The row count is fixed: zone names, bar, suction, pressure.
        iSpalten = 4

        'Jede Zeile aufbauen
        For Spalte = 1 To iSpalten
            ls_posx = 0

            'Linke Spaltenüberschriften 
            ctlNewLabel = New Label
            With ctlNewLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(200, ZeilenHoehe))
                ls_posx += (.Width - 1)
                Select Case Spalte
                    Case 1
                        .Text = "Windbereich"
                    Case 3
                        If cp_Wert = True Then
                            .Text = "Windsogbeiwert cpS,net"
                        Else
                            .Text = "Windsoglast wS,net"
                        End If
                    Case 4
                        If cp_Wert = True Then
                            .Text = "Winddruckbeiwert cpD,net"
                        Else
                            .Text = "Winddrucklast wD,net"
                        End If
                    Case Else
                        .Text = ""
                        .Height = 4
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleLeft
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlNewLabel)

            'Spalten Einheiten
            ctlLabel = New Label
            With ctlLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(50, ZeilenHoehe))
                ls_posx += (.Width - 1)
                Select Case Spalte
                    Case 1
                        .Text = ""
                    Case 3, 4
                        If cp_Wert = True Then
                            .Text = "[-]"
                        Else
                            .Text = "[kN/m²]"
                        End If
                    Case Else
                        .Text = ""
                        .Height = 4
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleCenter
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlLabel)
            lsLastCol = ls_posx


            ' Picks the same first A, first B or B/C, and first D zones as the freestanding table,
            ' in that order.
            ReDim ctlNewAnzLabel(3)
            CountSpalten = 0
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "A" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "B" Or LastGenWindDaten.BereichBez(Zeile) = "B/C" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile
            For Zeile = 1 To 24
                If LastGenWindDaten.BereichBez(Zeile) = "D" Then
                    CountSpalten = CountSpalten + 1
                    ctlNewAnzLabel(CountSpalten) = Zeile
                    Exit For
                End If
            Next Zeile


            For iToPaint = 1 To CountSpalten
                Zeile = ctlNewAnzLabel(iToPaint)
                If LastGenWindDaten.BereichBez(Zeile) <> "" Then
                    lsBereich = 0
                    DarfNichtAufbauen = False
                    ctlNewLabel = New Label
                    With ctlNewLabel
                        .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(60, ZeilenHoehe))
                        ls_posx += (.Width - 1)
                        FeldBreite = ls_posx + 1


                        Select Case Spalte
                            Case 1
                                .Text = LastGenWindDaten.BereichBez(Zeile)

                            Case 3
                                If cp_Wert = True Then
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.cp10_DachWand(Zeile)), -99, 99, 2, 0)
                                Else

                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.Staudruck * LastGenWindDaten.cp10_DachWand(Zeile)), -99, 99, 2, 0)
                                End If

                            Case 4
                                If cp_Wert = True Then
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.cpD_Dach(Zeile)), -99, 99, 2, 0)
                                Else
                                    .Text = EingabeKontrolle(Str(LastGenWindDaten.Staudruck * LastGenWindDaten.cpD_Dach(Zeile)), -99, 99, 2, 0)
                                End If
                            Case Else
                                'Default
                                .Text = ""
                                If iToPaint = CountSpalten Then
                                    ' As in the freestanding table, only the last zone cell of the
                                    ' bar row is kept, and it is widened back to lsLastCol so the
                                    ' bar runs under all the zone cells.
                                    ctlNewLabel.Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                                    .Height = 4
                                Else
                                    DarfNichtAufbauen = True
                                End If

                        End Select
                        .Font = FtZ
                        .BackColor = Color.Transparent
                        If Spalte = 1 Or Spalte = 2 Then
                            .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                        End If
                        .BorderStyle = BorderStyle.FixedSingle
                        .TextAlign = ContentAlignment.MiddleCenter
                        .Tag = Spalte
                    End With
                    If DarfNichtAufbauen = False Then
                        PanelErgTab.Controls.Add(ctlNewLabel)
                    End If
                End If 'Zeile enthauten

            Next iToPaint
            '-- Ertzeilchen anpassen
            If Spalte = 2 Then
                ls_posy += 3
            Else
                ls_posy += (ZeilenHoehe - 1)
            End If

        Next Spalte

        ' The table is complete, so IniModus is cleared in either mode.
        If DemoModus = True Then
            'Unterladen
            IniModus = False
        Else
            IniModus = False
        End If
    End Sub
    ''' <summary>
    ''' Builds a ten-row combined table with one column for every zone from 1 to nBereiche. Rows 5,
    ''' 6 and 9 show a coefficient for each zone. Rows 3, 7 and 10 each show a single value in one
    ''' cell merged across all zone columns. Rows 2, 4 and 8 are thin bars.
    ''' </summary>
    Private Sub TabIniKombiniert()
        Dim FtZ As Font
        Dim ls_posx, ls_posy As Integer
        Dim ZeilenHoehe As Integer
        Dim Spalte As Integer
        Dim Zeile As Integer

        Dim iSpalten As Integer
        Dim ctlLabel As Label
        Dim ctlNewLabel As Label
        Dim FeldBreite As Integer
        Dim lsBereich As Single
        Dim DarfNichtAufbauen As Boolean

        Dim lsLastCol As Integer


        ZeilenHoehe = 25

        PanelErgTab.Controls.Clear()
        CheckZusammenfassen.Checked = LastGenWindDaten.Zusammenfassen


        If LastGenWindDaten.Dachform < 4 Then CheckZusammenfassen.Enabled = False

        ls_posx = 0
        ls_posy = 0


        ' Ten rows: names, bar, q, bar, cpS10, cpS1, cpDi, bar, cpD, cpSi.
        iSpalten = 10


        'Jede Zeile aufbauen
        For Spalte = 1 To iSpalten
            ls_posx = 0

            'Linke Spaltenüberschriften
            ctlNewLabel = New Label
            With ctlNewLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(200, ZeilenHoehe))
                ls_posx += (.Width - 1)
                ' A row's heading text and its unit cell share the same row number in the two
                ' Select blocks, so a new row needs both to be changed.
                Select Case Spalte
                    Case 1
                        .Text = "Windbereich"
                    Case 3
                        .Text = "Böengeschwindigkeitsdruck q"
                    Case 5
                        .Text = "Windsogbeiwert cpS10"
                    Case 6
                        .Text = "Windsogbeiwert cpS1"
                    Case 7
                        .Text = "Innendruckbeiwert cpDi (Überdruck)"
                    Case 9
                        .Text = "Winddruckbeiwert cpD"
                    Case 10
                        .Text = "Innendruckbeiwert cpSi (Unterdruck)"
                    Case 2, 4, 8
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleLeft
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlNewLabel)

            'Spalten Einheiten
            ctlLabel = New Label
            With ctlLabel
                .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(50, ZeilenHoehe))
                ls_posx += (.Width - 1)
                Select Case Spalte
                    Case 1
                        .Text = ""
                    Case 3
                        .Text = "[kN/m²]"
                    Case 5, 6, 7, 9, 10
                        .Text = "[-]"
                    Case 2, 4, 8
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = FtZ
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = ContentAlignment.MiddleCenter
                .Tag = Spalte
            End With
            PanelErgTab.Controls.Add(ctlLabel)
            lsLastCol = ls_posx

            ' With nBereiche = 0 this loop does not run, and each row has only its heading and
            ' unit cells.
            For Zeile = 1 To LastGenWindDaten.nBereiche

                lsBereich = 0
                DarfNichtAufbauen = False
                ctlNewLabel = New Label
                With ctlNewLabel
                    .Bounds = New Rectangle(New Point(ls_posx, ls_posy), New Size(60, ZeilenHoehe))
                    ls_posx += (.Width - 1)
                    FeldBreite = ls_posx + 1
                    Select Case Spalte
                        Case 1
                            .Text = LastGenWindDaten.BereichBez(Zeile)

                        Case 3
                            ' Every cell but the last is dropped. The last one is widened to cover
                            ' all zone cells. For example, with nBereiche = 4, x reaches 248 + 4 ×
                            ' 59 = 484, so FeldBreite is 485 and the merged cell is 237 pixels
                            ' wide from x = 248.
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.Staudruck), -99, 99, 3, 0)
                            If Zeile = LastGenWindDaten.nBereiche Then
                                .Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                            Else
                                DarfNichtAufbauen = True
                            End If

                        Case 5
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.cp10_DachWand(Zeile)), -99, 99, 2, 0)
                        Case 6
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.cp1_DachWand(Zeile)), -99, 99, 2, 0)
                        Case 7
                            'ucpi ist hier Negativ, aufgrund anderem Vorzeichen beim Vordach
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.cpi_Druck * -1), -99, 99, 2, 0)
                            If Zeile = LastGenWindDaten.nBereiche Then
                                .Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                            Else
                                DarfNichtAufbauen = True
                            End If

                        Case 9
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.cpD_Dach(Zeile)), -99, 99, 2, 0)
                        Case 10
                            'ucpi ist hier Positiv, aufgrund anderem Vorzeichen beim Vordach
                            .Text = EingabeKontrolle(Str(LastGenWindDaten.cpi_Sog * -1), -99, 99, 2, 0)
                            If Zeile = LastGenWindDaten.nBereiche Then
                                .Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                            Else
                                DarfNichtAufbauen = True
                            End If

                        Case 2, 4, 8
                            'Default
                            .Text = ""
                            ' Bar rows keep only the last cell, stretched across the zone columns
                            ' and 4 pixels high.
                            If Zeile = LastGenWindDaten.nBereiche Then
                                .Bounds = New Rectangle(New Point(lsLastCol, ls_posy), New Size(FeldBreite - lsLastCol, ZeilenHoehe))
                                .Height = 4
                            Else
                                DarfNichtAufbauen = True
                            End If
                        Case Else
                            'Default
                            .Text = ""
                    End Select
                    .Font = FtZ
                    .BackColor = Color.Transparent
                    ' The name row and all three bar rows take the splitter colour. Value cells
                    ' stay transparent.
                    If Spalte = 1 Or Spalte = 2 Or Spalte = 4 Or Spalte = 8 Then
                        .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                    End If
                    .BorderStyle = BorderStyle.FixedSingle
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Tag = Spalte
                End With
                If DarfNichtAufbauen = False Then
                    PanelErgTab.Controls.Add(ctlNewLabel)
                End If

            Next Zeile
            '-- Ertzeilchen anpassen
            If Spalte = 2 Or Spalte = 4 Or Spalte = 8 Then
                ' The three bar rows advance 3 pixels, and all other rows advance 24.
                ls_posy += 3
            Else
                ls_posy += (ZeilenHoehe - 1)
            End If

        Next Spalte

        If DemoModus = True Then
            'Unterladen
            IniModus = False
        Else
            IniModus = False
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the table outside demo mode only. IniModus is raised first so that control events
    ''' fired during TabIni are ignored.
    ''' </summary>
    Private Sub NeuBerechnen(ByVal Bereich As Integer)

        If DemoModus = True Then
            'Unterladen
        Else
            IniModus = True
            Me.Cursor = Cursors.WaitCursor
            LabelStatus.Text = "Berechnung - Bitte warten..."
            ' Refresh paints the wait cursor and status text now, because TabIni blocks the UI
            ' thread until it returns.
            Me.Refresh()
            TabIni()
            Me.Cursor = Cursors.Default
            LabelStatus.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the wind data behind a wait cursor and status text. It leaves IniModus True, and
    ''' the table builders in this class are what set it back to False. Timer1_Tick, for example,
    ''' calls TabIni right after it.
    ''' </summary>
    Private Sub WindlastAnpassen()

        IniModus = True

        Me.Cursor = Cursors.WaitCursor
        LabelStatus.Text = "Berechnung - Bitte warten..."
        Me.Refresh()
        ' When the user cannot change the merge box, zones are always merged. The table builders
        ' disable the box when Dachform is below 4.
        If CheckZusammenfassen.Visible = False Or CheckZusammenfassen.Enabled = False Then LastGenWindDaten.Zusammenfassen = True
        ' The coefficients, zone sorting and velocity pressure are computed in this sequence. The
        ' table builders then read the zone names, coefficient arrays and Staudruck from
        ' LastGenWindDaten.
        cpWerteErmitteln(False)
        BereicheSortieren()
        StaudruckErmitteln()

        Me.Cursor = Cursors.Default
        LabelStatus.Text = ""
        ' Printing is enabled in the main window once a calculation has run.
        MDIMain.DefInstance.cmdDrucken.Enabled = True
        MDIMain.DefInstance.MnuDrucken.Enabled = True
    End Sub
    ''' <summary>
    ''' Turns itself off first, so each enabling causes a single tick. When IniCount is 0 it
    ''' initialises the input. Otherwise it transfers values for the current AnzTyp and refreshes
    ''' the field names. In both cases it then recomputes and redraws the table.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        If IniCount = 0 Then
            EingabeIni()
        Else
            WerteUebertragen(AnzTyp)
            feldBezeichnungToArray()

        End If

        WindlastAnpassen()
        TabIni()
    End Sub
    ''' <summary>
    ''' A True result from NaviPerButton for direction -1 disables the back button, and for
    ''' direction 1 disables the forward button. A False result enables the matching button.
    ''' </summary>
    Private Sub ChildNavigationSperren()
        If NaviPerButton(-1, True) Then
            ButtonZurueck.Enabled = False
        Else
            ButtonZurueck.Enabled = True
        End If
        If NaviPerButton(1, True) Then
            ButtonWeiter.Enabled = False
        Else
            ButtonWeiter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The table builders set Checked from LastGenWindDaten.Zusammenfassen. When that happens while
    ''' IniModus is True, this handler does nothing, so the rebuild does not start itself again.
    ''' </summary>
    Private Sub CheckZusammenfassen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IniModus = False Then
            LastGenWindDaten.Zusammenfassen = CheckZusammenfassen.Checked
            ' Runs only in demo mode, with unmerged zones, Dachform above 3 and Radio5 selected
            ' (toPaint 4). After the message, the display falls back to the first view and
            ' transfers the "Sog" values.
            If LastGenWindDaten.Zusammenfassen = False And DemoModus = True And LastGenWindDaten.Dachform > 3 And toPaint > 3 Then
                MsgBox("Die Überlagerung ist in der DEMOVERSION nur bei zusammengefassten Bereichen möglich!", MsgBoxStyle.Information, "Überlagerung")

                toPaint = 0
                WerteUebertragen("Sog")
                panGraphics.Invalidate()

            End If
            ' Removes the old table and graphic before the input is re-initialised. The table is
            ' drawn again later by the timer tick, which calls TabIni.
            PanelErgTab.Controls.Clear()
            resetGraphic()

            EingabeIni()
            ' Arms the one-shot timer. Its tick transfers the values again, recomputes and
            ' rebuilds the table that was cleared above.
            Timer1.Enabled = True
            WindlastAnpassen()
        End If
    End Sub

    ''' <summary>
    ''' Both conditions matter: CheckedChanged also fires on the button being unchecked, and the
    ''' handler must not act during a rebuild. Radio1 through Radio4 differ only in the toPaint
    ''' value 0 to 3, and each transfers the "Sog1" values before panGraphics is repainted.
    ''' </summary>
    Private Sub Radio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = False And Radio1.Checked = True Then

            toPaint = 0
            AnzTyp = "Sog1"
            WerteUebertragen("Sog1")
            panGraphics.Invalidate()
        End If

    End Sub

    Private Sub Radio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = False And Radio2.Checked = True Then
            ' Selects view 1 of panGraphics, with the same "Sog1" transfer as Radio1.
            toPaint = 1
            AnzTyp = "Sog1"
            WerteUebertragen("Sog1")
            panGraphics.Invalidate()
        End If
    End Sub

    Private Sub Radio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = False And Radio3.Checked = True Then
            ' Selects view 2 of panGraphics.
            toPaint = 2
            AnzTyp = "Sog1"
            WerteUebertragen("Sog1")
            panGraphics.Invalidate()
        End If
    End Sub

    Private Sub Radio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = False And Radio4.Checked = True Then
            ' Selects view 3. Only Radio5 reaches a toPaint value above 3.
            toPaint = 3
            AnzTyp = "Sog1"
            WerteUebertragen("Sog1")
            panGraphics.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Selects view 4. Unlike the other radio buttons, it resets the graphic and re-initialises the
    ''' input instead of calling WerteUebertragen.
    ''' </summary>
    Private Sub Radio5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = False And Radio5.Checked = True Then
            toPaint = 4
            If LastGenWindDaten.Zusammenfassen = False And DemoModus = True And LastGenWindDaten.Dachform > 3 Then
                MsgBox("Die Überlagerung ist in der DEMOVERSION nur bei zusammengefassten Bereichen möglich!", MsgBoxStyle.Information, "Überlagerung")
                ' In demo mode this forces merging. The box was showing the False state of
                ' Zusammenfassen, so the change raises CheckZusammenfassen_CheckedChanged. Because
                ' IniModus is False, that handler stores True, clears and rebuilds the table, and
                ' skips its own message.
                CheckZusammenfassen.Checked = True
            End If
            AnzTyp = "Sog1"
            resetGraphic()

            EingabeIni()

            panGraphics.Invalidate()
        End If
    End Sub
End Class
