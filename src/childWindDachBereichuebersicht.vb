' Shows the wind-suction zones of a roof. It prepares the drawing state for the zones and fills
' PanelErgTab with a label table of coefficients or loads per zone. EingabeIni turns on the
' special-roof flag on LastGenWind while values are transferred and the drawing data is computed.
' It then sets the edge distances from Dachform, builds fresh paths and brush lookups, runs the
' calc chain and starts Timer1. TabIni picks the table builder from the special-roof flag and
' RadioCp. Both builders shown lay out the same grid: a 200-pixel caption column, a 50-pixel unit
' column and one 60-pixel column per named zone, with rows 24 pixels apart.
Partial Public Class childWindDachBereichuebersicht
    Inherits childVORLAGE

    Friend WithEvents RadioCp As System.Windows.Forms.RadioButton
    Friend WithEvents CheckZusammenfassen As System.Windows.Forms.CheckBox
    Friend WithEvents PanelErgTab As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Passed unchanged to LastGenWind.WerteUebertragen in EingabeIni.
    ''' </summary>
    Dim AnzTyp As String

#Region "WindDLL-EingabeAusgabe"

    Private IniModus As Boolean  'Initialisierung der Bildschirmfelder
    ''' <summary>
    ''' Raised by one on every EingabeIni call and never lowered in the code shown.
    ''' </summary>
    Private IniCount As Int32

    Private brushFh As System.Drawing.Drawing2D.HatchBrush
    Private brushFt As System.Drawing.Drawing2D.HatchBrush
    Private brushG As System.Drawing.Drawing2D.HatchBrush
    Private brushH As System.Drawing.Drawing2D.HatchBrush
    Private brushI As System.Drawing.Drawing2D.HatchBrush

    Private pen_System_Auflager_Dotted As Pen

    ''' <summary>
    ''' Each of these arrays must hold at least four slots, because EingabeIni fills indices 0 to 3
    ''' with new GraphicsPath objects on every call.
    ''' </summary>
    Private field_Fh() As System.Drawing.Drawing2D.GraphicsPath
    Private field_Ft() As System.Drawing.Drawing2D.GraphicsPath
    Private field_G() As System.Drawing.Drawing2D.GraphicsPath
    Private field_H() As System.Drawing.Drawing2D.GraphicsPath
    Private field_I() As System.Drawing.Drawing2D.GraphicsPath
    Private field_J() As System.Drawing.Drawing2D.GraphicsPath

    ''' <summary>
    ''' Index lookup of zone brushes in the order I, H, G, Fh, Ft (0 to 4), so the array needs at
    ''' least five slots.
    ''' </summary>
    Private brushField() As System.Drawing.Drawing2D.HatchBrush

    Private Sub EingabeIni()
        RefreshFieldColors()
        ' Canopy and free-standing roofs are laid out as Dachform 4 to 7 with Sonderfall_Dachform set.
        LastGenWind.Sonderfall_Dachform_aktivieren(True)
        ' The flag is already set at this point, so the values are transferred under the
        ' special-roof layout for Dachform 4 to 7.
        LastGenWind.WerteUebertragen(AnzTyp)

        ' Only one of the two distances is nonzero per roof form. Below 4 both are 0. For 4, L
        ' takes the building length Geb_L. For 5, B takes the building width Geb_B. For 7, B takes
        ' BF. Every other value, 6 or above 7, puts LF into L.
        If LastGenWind.LastGenWindDaten.Dachform < 4 Then
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_B = 0
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_L = 0
        ElseIf LastGenWind.LastGenWindDaten.Dachform = 4 Then
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_B = 0
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_L = WindsogDachGrafik.WindsogDachGrafikParameter.Geb_L
        ElseIf LastGenWind.LastGenWindDaten.Dachform = 5 Then
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_L = 0
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_B = WindsogDachGrafik.WindsogDachGrafikParameter.Geb_B
        ElseIf LastGenWind.LastGenWindDaten.Dachform = 7 Then
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_L = 0
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_B = LastGenWind.LastGenWindDaten.BF
        Else
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_B = 0
            WindsogDachGrafik.WindsogDachGrafikParameter.Abstand_L = LastGenWind.LastGenWindDaten.LF
        End If

        ' Replaces the four paths per zone array with empty ones, so shapes from an earlier call
        ' are not carried over.
        For i As Int16 = 0 To 3
            field_Fh(i) = New System.Drawing.Drawing2D.GraphicsPath
            field_Ft(i) = New System.Drawing.Drawing2D.GraphicsPath
            field_G(i) = New System.Drawing.Drawing2D.GraphicsPath
            field_H(i) = New System.Drawing.Drawing2D.GraphicsPath
            field_I(i) = New System.Drawing.Drawing2D.GraphicsPath
            field_J(i) = New System.Drawing.Drawing2D.GraphicsPath
        Next

        brushField(0) = brushI
        brushField(1) = brushH
        brushField(2) = brushG
        brushField(3) = brushFh
        brushField(4) = brushFt

        ' Runs after the paths and brush lookup exist and while the special-roof flag is still on.
        ' The calls run in this fixed order.
        feldBezeichnungToArray()
        calcDachArt()
        calcWindrichtungen()
        rotWindrichtungen()
        calcBemassung()

        pen_System_Auflager_Dotted.DashStyle = Drawing2D.DashStyle.DashDot
        ' The transform is reset before scaling so that repeated EingabeIni calls keep the factor
        ' at 0.05 in y instead of compounding it, which would give 0.0025 on a second call.
        pen_System_Auflager_Dotted.ResetTransform()
        pen_System_Auflager_Dotted.ScaleTransform(1, 0.05)

        'Timer1 simuliert die Klick-Ini-Anforderung 
        IniCount = IniCount + 1
        Timer1.Enabled = True
        ' Clears the flag again, so it only covers the transfer and the calc chain above. TabIni
        ' reads the flag as it stands when TabIni is called.
        LastGenWind.Sonderfall_Dachform_aktivieren(False)

    End Sub

    ''' <summary>
    ''' Picks one of four table builders. With the special-roof flag set, Backup_Dachform 8 leads to
    ''' the canopy table and any other value to the free-standing roof table, and both receive the
    ''' coefficient/load choice. Without the flag, RadioCp chooses between coefficients (TabIniCp)
    ''' and loads (TabIniW).
    ''' </summary>
    Private Sub TabIni()
        If LastGenWind.Sonderfall_Dachform Then
            If LastGenWind.Backup_Dachform = 8 Then
                TabIniVordach(RadioCp.Checked)
            Else
                TabIniFreistehendesDach(RadioCp.Checked)
            End If
        Else
            If RadioCp.Checked Then
                TabIniCp()
            Else
                TabIniW()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the coefficient table with 8 + n rows, where n is cp_AnzZusatzflaechen_Dach. For n =
    ''' 2 the rows are: 1 header, 2 spacer, 3 cpS10, 4 and 5 for the extra areas, 6 cpS1, 7 cpDi, 8
    ''' spacer, 9 cpD, 10 cpSi.
    ''' </summary>
    Private Sub TabIniCp()
        Dim font As Font
        Const Zeilenhöhe = 25
        Dim x, y, lx, ly As Int32
        ' Removes the previous table so that rebuilding does not stack labels.
        PanelErgTab.Controls.Clear()
        CheckZusammenfassen.Checked = LastGenWind.LastGenWindDaten.Zusammenfassen
        ' The check box is only ever disabled here. For Dachform 4 and above its Enabled state is
        ' left as it was.
        If LastGenWind.LastGenWindDaten.Dachform < 4 Then
            CheckZusammenfassen.Enabled = False
        End If

        x = 0
        y = 0
        Dim lyMax As Int32 = 8 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach

        For ly = 1 To lyMax
            x = 0
            'Windbereichbezeichnung
            Dim labelBereich As New Label
            With labelBereich
                .Bounds = New Rectangle(New Point(x, y), New Size(200, Zeilenhöhe))
                ' Each column steps by width minus one, so neighbouring FixedSingle borders share
                ' one pixel.
                x += .Width - 1
                Select Case ly
                    Case 1
                        .Text = "Windbereich"
                    Case 3
                        .Text = "Windsogbeiwert cpS10 (A > 10 m²)"
                    ' With n = 0 this range is 4 To 3 and matches nothing, so row 4 falls to the
                    ' cpS1 case. Row ly reads area index ly - 4, so row 4 shows
                    ' cp_Zusatzflaechen_Dach(0).
                    Case 4 To 3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Windsogbeiwert cpS (A = " & LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ly - 4) & " m²)"
                    Case 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Windsogbeiwert cpS1 (A ≤ 1 m²)"
                    Case 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Innendruckbeiwert cpDi (Überdruck)"
                    Case 7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Winddruckbeiwert cpD"
                    Case 8 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Innendruckbeiwert cpSi (Unterdruck)"
                    ' Spacer rows are drawn 4 pixels high as thin separators between the suction
                    ' block, the internal-pressure block and the pressure block.
                    Case 2, 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = font
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                .Tag = ly
            End With
            PanelErgTab.Controls.Add(labelBereich)

            'Beiwertbezeichnung
            Dim labelzaehler As New Label
            With labelzaehler
                .Bounds = New Rectangle(New Point(x, y), New Size(50, Zeilenhöhe))
                x += .Width - 1
                Select Case ly
                    Case 1
                        .Text = ""
                    ' Every value row is dimensionless, so the unit column shows [-].
                    Case 3, 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 8 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "[-]"
                    Case 4 To 3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "[-]"
                    Case 2, 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = font
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                .Tag = ly
            End With
            PanelErgTab.Controls.Add(labelzaehler)

            ' xSpalte0 is the left edge of the first zone column. It is used to stretch one merged
            ' cell across all zone columns.
            Dim xSpalte0 As Int32 = x
            Dim xSpalte As Single
            For lx = 1 To LastGenWind.LastGenWindDaten.nBereiche
                ' Zones with an empty name get no column at all, so x only advances for named
                ' zones.
                If LastGenWind.LastGenWindDaten.BereichBez(lx) <> "" Then
                    xSpalte = 0
                    Dim Ausgeblendet As Boolean = False

                    Dim label As New Label
                    With label
                        .Bounds = New Rectangle(New Point(x, y), New Size(60, Zeilenhöhe))
                        x += .Width - 1
                        ' After the step, xSpalte is the right edge of this zone's label. For the
                        ' last zone it is the right end of the merged span.
                        xSpalte = x + 1
                        Select Case ly
                            Case 1
                                .Text = LastGenWind.LastGenWindDaten.BereichBez(lx)
                            Case 3
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.cp10_DachWand(lx)), -99, +99, 2, 0)
                            Case 4 To 3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                ' For each extra load area, cpWert_Lasteinzugsflaechen derives a
                                ' coefficient from that area and the zone's cp10 and cp1 values.
                                .Text = EingabeKontrolle(Str(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ly - 4), LastGenWind.LastGenWindDaten.cp10_DachWand(lx), LastGenWind.LastGenWindDaten.cp1_DachWand(lx))), -99, +99, 2, 0)
                            Case 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.cp1_DachWand(lx)), -99, +99, 2, 0)
                            Case 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                ' The stored internal-pressure value is shown negated, so a stored
                                ' 0.2 appears as -0.2. The cpSi row below does the same with
                                ' cpi_Sog.
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.cpi_Druck * -1), -99, +99, 2, 0)
                                ' Internal pressure is one value for all zones. Only the last
                                ' zone's label is kept, stretched from xSpalte0 to xSpalte. With
                                ' three named zones the width is 3 × 59 + 1 = 178. If the last
                                ' zone has no name, this row gets no value cell.
                                If lx = LastGenWind.LastGenWindDaten.nBereiche Then
                                    .Bounds = New Rectangle(New Point(xSpalte0, y), New Size(xSpalte - xSpalte0, Zeilenhöhe))
                                Else
                                    Ausgeblendet = True
                                End If
                            Case 7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.cpD_Dach(lx)), -99, +99, 2, 0)
                            Case 8 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.cpi_Sog * -1), -99, +99, 2, 0)
                                If lx = LastGenWind.LastGenWindDaten.nBereiche Then
                                    .Bounds = New Rectangle(New Point(xSpalte0, y), New Size(xSpalte - xSpalte0, Zeilenhöhe))
                                Else
                                    Ausgeblendet = True
                                End If
                            Case 2, 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = ""
                                If lx = LastGenWind.LastGenWindDaten.nBereiche Then
                                    .Bounds = New Rectangle(New Point(xSpalte0, y), New Size(xSpalte - xSpalte0, Zeilenhöhe))
                                    .Height = 4
                                Else
                                    Ausgeblendet = True
                                End If
                            Case Else
                                .Text = ""
                        End Select
                        .Font = font
                        .BackColor = Color.Transparent
                        ' The header row and the spacer rows take the navigation panel colour, and
                        ' value cells stay transparent.
                        If ly = 1 Or ly = 2 Or ly = 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach Then
                            .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                        End If
                        .BorderStyle = BorderStyle.FixedSingle
                        .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                        .Tag = ly
                    End With
                    ' Labels marked as covered by the merged cell are created but never added to
                    ' the panel.
                    If Not Ausgeblendet Then
                        PanelErgTab.Controls.Add(label)
                    End If

                End If
            Next

            ' Spacer rows advance y by 3 and all other rows by 24. With n = 0 the table is 6 × 24
            ' + 2 × 3 = 150 pixels high.
            If ly = 2 Or ly = 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach Then
                y += 3
            Else
                y += Zeilenhöhe - 1
            End If
        Next

        ' Initialisation mode ends once the table is built, whether or not DemoModus is set.
        If DemoModus Then
            IniModus = False
        Else
            IniModus = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the load table in kN/m² with 6 + n rows. The rows are: 1 header, 2 spacer, 3 wS10, 4
    ''' to 3 + n for the extra areas, 4 + n wS1, 5 + n spacer, 6 + n wD. Internal pressure is folded
    ''' into each load, so it gets no rows of its own.
    ''' </summary>
    Private Sub TabIniW()
        Dim font As Font
        Const Zeilenhöhe = 25
        Dim x, y, lx, ly As Int32
        PanelErgTab.Controls.Clear()
        CheckZusammenfassen.Checked = LastGenWind.LastGenWindDaten.Zusammenfassen
        If LastGenWind.LastGenWindDaten.Dachform < 4 Then
            CheckZusammenfassen.Enabled = False
        End If

        x = 0
        y = 0
        Dim lyMax As Int32 = 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach

        For ly = 1 To lyMax
            x = 0
            'Windbereichbezeichnung
            Dim labelBereich As New Label
            With labelBereich
                .Bounds = New Rectangle(New Point(x, y), New Size(200, Zeilenhöhe))
                x += .Width - 1
                Select Case ly
                    Case 1
                        .Text = "Windbereich"
                    Case 3
                        .Text = "Windsoglast wS10 (A > 10 m²)"
                    ' As in the coefficient table, n = 0 leaves this range empty and row ly shows
                    ' area index ly - 4.
                    Case 4 To 3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Windsoglast wS (A = " & LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ly - 4) & " m²)"
                    Case 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Windsoglast wS1 (A ≤ 1 m²)"
                    Case 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "Winddrucklast wD"
                    Case 2, 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = font
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                .Tag = ly
            End With
            PanelErgTab.Controls.Add(labelBereich)

            'Beiwertbezeichnung
            Dim labelzaehler As New Label
            With labelzaehler
                .Bounds = New Rectangle(New Point(x, y), New Size(50, Zeilenhöhe))
                x += .Width - 1
                Select Case ly
                    Case 1
                        .Text = ""
                    ' All load rows from 3 to 4 + n, plus the pressure row, carry the kN/m² unit.
                    Case 3 To 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = "[kN/m²]"
                    Case 2, 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                        .Text = ""
                        .Height = 4
                    Case Else
                        .Text = ""
                End Select
                .Font = font
                .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                .BorderStyle = BorderStyle.FixedSingle
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                .Tag = ly
            End With
            PanelErgTab.Controls.Add(labelzaehler)

            Dim xSpalte0 As Int32 = x
            Dim xSpalte As Single
            For lx = 1 To LastGenWind.LastGenWindDaten.nBereiche
                If LastGenWind.LastGenWindDaten.BereichBez(lx) <> "" Then
                    xSpalte = 0
                    Dim Ausgeblendet As Boolean = False
                    Dim label As New Label
                    With label
                        .Bounds = New Rectangle(New Point(x, y), New Size(60, Zeilenhöhe))
                        x += .Width - 1
                        xSpalte = x + 1
                        Select Case ly
                            Case 1
                                .Text = LastGenWind.LastGenWindDaten.BereichBez(lx)
                            Case 3
                                ' Suction load is Staudruck × (cp10 − cpi_Druck). For example, 0.5
                                ' × (−1.2 − 0.2) gives −0.7.
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.Staudruck * (LastGenWind.LastGenWindDaten.cp10_DachWand(lx) - LastGenWind.LastGenWindDaten.cpi_Druck)), -99, +99, 2, 0)
                            Case 4 To 3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.Staudruck * (LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ly - 4), LastGenWind.LastGenWindDaten.cp10_DachWand(lx), LastGenWind.LastGenWindDaten.cp1_DachWand(lx)) - LastGenWind.LastGenWindDaten.cpi_Druck)), -99, +99, 2, 0)
                            Case 4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.Staudruck * (LastGenWind.LastGenWindDaten.cp1_DachWand(lx) - LastGenWind.LastGenWindDaten.cpi_Druck)), -99, +99, 2, 0)
                            Case 6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                ' Pressure load pairs cpD with cpi_Sog instead. For example, 0.5 ×
                                ' (0.6 − (−0.3)) gives 0.45.
                                .Text = EingabeKontrolle(Str(LastGenWind.LastGenWindDaten.Staudruck * (LastGenWind.LastGenWindDaten.cpD_Dach(lx) - LastGenWind.LastGenWindDaten.cpi_Sog)), -99, +99, 2, 0)
                            ' The only merged row in this table is the spacer. It is kept on the
                            ' last zone and stretched across all zone columns.
                            Case 2, 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
                                .Text = ""
                                If lx = LastGenWind.LastGenWindDaten.nBereiche Then
                                    .Bounds = New Rectangle(New Point(xSpalte0, y), New Size(xSpalte - xSpalte0, Zeilenhöhe))
                                    .Height = 4
                                Else
                                    Ausgeblendet = True
                                End If
                            Case Else
                                .Text = ""
                        End Select
                        .Font = font
                        .BackColor = Color.Transparent
                        ' Only the header row and the two spacer rows take the navigation colour
                        ' here.
                        If ly = 1 Or ly = 2 Or ly = 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach Then
                            .BackColor = MDIMain.DefInstance.SplitterNavi.BackColor
                        End If
                        .BorderStyle = BorderStyle.FixedSingle
                        .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                        .Tag = ly
                    End With
                    If LastGenWind.LastGenWindDaten.BereichBez(lx) = "" Then Ausgeblendet = True
                    If Not Ausgeblendet Then
                        PanelErgTab.Controls.Add(label)
                    End If
                End If
            Next

            ' The spacer rows are 2 and 5 + n, one earlier than in the coefficient table because
            ' the cpDi row is absent.
            If ly = 2 Or ly = 5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach Then
                y += 3
            Else
                y += Zeilenhöhe - 1
            End If
        Next

        ' As in TabIniCp, initialisation mode ends once the table is built, in demo mode as well.
        If DemoModus Then
            IniModus = False
        Else
            IniModus = False
        End If

    End Sub
#End Region

End Class
