Partial Module Drucken

    ''' <summary>
    ''' Horizontal placement of a SmartPrint text. AusrichtungWeiter (0) goes on at the current X.
    ''' </summary>
    Public Enum AusrichtungsTyp
        AusrichtungWeiter = 0
        AusrichtungLinks = 1
        AusrichtungZentriert = 2
        AusrichtungRechts = 3
    End Enum

    ''' <summary>
    ''' A table for DruckeTabelle: Inhalt(Zeile, Spalte) and Spaltenbreite(Spalte) are 1-based.
    ''' </summary>
    Public Structure TypTabelle
        Dim nZeilen As Integer
        Dim nSpalten As Integer
        Dim nUeberschriften As Integer
        Dim nFettzeilen As Integer
        Dim Spaltenbreite() As Single
        Dim Inhalt(,) As String
    End Structure

    ''' <summary>
    ''' Ready-to-print SmartPrint texts of the drift areas, one entry per area (DruckBlockIni).
    ''' </summary>
    Public Structure TypDruckBloecke
        Dim SA_LS() As String
        Dim SA_Mue1a() As String
        Dim SA_MueS() As String
        Dim SA_MueW() As String
        Dim SA_Mue4s() As String
        Dim SA_Mue4a() As String
        Dim SA_Mue2s() As String
        Dim SA_Mue2a() As String
        Dim SA_Mue3s() As String
        Dim SA_Mue3a() As String
        Dim SA_Traufe() As String
    End Structure

    ' Drucken.Seite.vb imports the members of AusrichtungsTyp, and with them System.Enum's Format;
    ' this keeps Format(Wert, "0.00") at Visual Basic's Format inside the module.
    Private Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
        Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
    End Function

#Region "Seitenaufbau"

    ''' <summary>
    ''' Moves the print position by nZeilen lines (negative values move up). X stays where it is,
    ''' nothing is drawn and no page break is checked.
    ''' </summary>
    Private Sub Vorschub(ByVal nZeilen As Single)
        Y = Y + nZeilen * ZeilenHoehe
    End Sub

    ''' <summary>
    ''' Starts a new page when nZeilen more lines do not fit above the footer. A page that has
    ''' nothing on it yet is kept, so a block taller than a page does not leave empty pages.
    ''' </summary>
    Private Sub CheckPlatz(ByVal nZeilen As Single)
        If Y + nZeilen * ZeilenHoehe > Druckbereich.Y + Druckbereich.Height And Y > Druckbereich.Y + KopfHoehe Then
            AktSeite = AktSeite + 1
            SeiteInitialisieren()
        End If
    End Sub

    ''' <summary>
    ''' Horizontal rule at the current Y between the left and right indents; Y does not move.
    ''' </summary>
    Private Sub HLinie()
        If AktSeite = SeitenNr Then g.DrawLine(Pens.Black, Druckbereich.X + EinzugLinks, Y, Druckbereich.X + Druckbereich.Width - EinzugRechts, Y)
    End Sub

    ''' <summary>
    ''' Centimetres in page units. The print Graphics and MarginBounds work in 1/100 inch.
    ''' </summary>
    Private Function cmtopix(ByVal cm As Single) As Single
        Return cm / 2.54F * 100
    End Function

    ''' <summary>
    ''' Width of a measured text segment without the space GDI+ adds before and after a text, so
    ''' that segments in different fonts join without gaps. The padding is what two single letters
    ''' measure more than the pair.
    ''' </summary>
    Private Function KorrBreite(ByVal Breite As Single, ByVal f As Font) As Single
        Dim sf As New StringFormat()
        Dim Rand As Single

        sf.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        Rand = 2 * g.MeasureString("X", f, New PointF(0, 0), sf).Width - g.MeasureString("XX", f, New PointF(0, 0), sf).Width
        If Rand < 0 Then Rand = 0
        KorrBreite = Breite - Rand
        If KorrBreite < 0 Then KorrBreite = 0
    End Function

    ''' <summary>
    ''' Header and footer of a report page, like KurzDruckSeiteInitialisieren: rule, logo, project,
    ''' program, user and date at the top; rule, web address and page number at the bottom. The
    ''' number is Startseite on the first page; Startseite 0 prints none. It draws only on the page
    ''' being printed. The two footer lines come off Druckbereich once per DruckeSeite call (page 1).
    ''' </summary>
    Private Sub SeiteInitialisieren()
        Dim LayoutRechteck As System.Drawing.RectangleF
        Dim pic As System.Drawing.Image
        Dim Relationsbreite As Integer
        Dim RelationsHoehe As Integer
        Dim AbzugUnten As Integer
        Dim sf As New StringFormat()

        KopfHoehe = Convert.ToInt32(ZeilenHoehe * 4) 'KopfHoehe initialisiert
        AbzugUnten = Convert.ToInt32(ZeilenHoehe * 2) 'Reserve für die Fußzeile
        If AktSeite = 1 Then Druckbereich.Height -= AbzugUnten

        If AktSeite = SeitenNr Then
            ' Linien setzen
            g.DrawLine(New Pen(Color.Black), Druckbereich.X, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)), Druckbereich.X + Druckbereich.Width, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)))
            g.DrawLine(New Pen(Color.Black), Druckbereich.X, CInt(Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe), Druckbereich.X + Druckbereich.Width, CInt(Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe))
            ' LOGO einfuegen aus eingebetteter Ressource
            pic = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("LastGen.Logo.bmp"))
            RelationsHoehe = CInt(ZeilenHoehe * 1.9)
            Relationsbreite = RelationsHoehe * pic.Width / pic.Height
            g.DrawImage(pic, Druckbereich.X, Druckbereich.Y, Relationsbreite, RelationsHoehe)
            pic.Dispose()
            ' Projekt
            LayoutRechteck = New RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y + ZeilenHoehe), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
            sf.Alignment = StringAlignment.Center
            g.DrawString(Datei.LastGenDaten.Projekt, DruckFont, Brushes.Black, LayoutRechteck, sf)
            ' Version, Anwender und Datum
            LayoutRechteck = New RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y + (ZeilenHoehe * 2)), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
            sf.Alignment = StringAlignment.Near
            g.DrawString("LastGen V.3.9.0 (04/2024) " & Chr(149) & " " & Hardlock.UserInfo.BenutzerName & " (" & Hardlock.UserInfo.KdNr & "-" & Hardlock.UserInfo.HardlockNr.ToString & ")", DruckFont, Brushes.Black, LayoutRechteck, sf)
            sf.Alignment = StringAlignment.Far
            g.DrawString(Date.Now.ToShortDateString, DruckFont, Brushes.Black, LayoutRechteck, sf)
            ' Fusszeile mit Seitennummer
            LayoutRechteck = New RectangleF(Druckbereich.X, Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe, Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
            sf.Alignment = StringAlignment.Near
            g.DrawString(Chr(169) & " www.Briralor.de", DruckFont, Brushes.Black, LayoutRechteck, sf)
            If Startseite <> 0 Then
                sf.Alignment = StringAlignment.Far
                g.DrawString("Seite " & (Startseite + AktSeite - 1).ToString, DruckFont, Brushes.Black, LayoutRechteck, sf)
            End If
        End If

        'Schreib- und Seitenposition auf "NeZeile" setzen
        X = Druckbereich.X
        Y = Druckbereich.Y + KopfHoehe
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of Suchen in Text by Ersetzen (case-sensitive).
    ''' </summary>
    Public Function TextErsetzen(ByVal Text As String, ByVal Suchen As String, ByVal Ersetzen As String) As String
        Return Replace(Text, Suchen, Ersetzen)
    End Function

#End Region

#Region "Grafiken"

    ''' <summary>
    ''' One hatched area of a plan in page units: a roof zone (Feld 0..5 = Fh, Ft, G, H, I, J; Seite
    ''' -1) or a wall zone (Feld 0..4 = A..E on Seite 0 top, 1 right, 2 bottom, 3 left). Areas are
    ''' drawn in falling Rang, so the lowest Rang lies on top.
    ''' </summary>
    Private Structure GrafikZone
        Dim R As RectangleF
        Dim Feld As Integer
        Dim Bez As String
        Dim Rang As Single
        Dim Seite As Integer
    End Structure

    ' Origin of the plan on the page and page units per metre
    Private PlanX0 As Single
    Private PlanY0 As Single
    Private PlanMassstab As Single

    ''' <summary>
    ''' Roof-zone plan at the current Y, GrafikHoehe lines high, centred in X0..X0 + Breite. Typ 0..3
    ''' is the wind from left, top, right or bottom with cp1 suction; 4 is the overlay of all four
    ''' directions with cp1 suction, or with pressure when Druck is set; 5 the overlay with cp10
    ''' suction. Zones, labels and ranks come from WindsogDachGrafikParameter (WerteUebertragen).
    ''' </summary>
    Private Sub printDachGrafik(ByVal GrafikHoehe As Integer, ByVal X0 As Integer, ByVal Breite As Integer, ByVal Typ As Integer, ByVal Druck As Boolean)
        If AktSeite = SeitenNr Then
            If Druck Then
                LastGenWind.WerteUebertragen("Druck")
            ElseIf Typ = 5 Then
                LastGenWind.WerteUebertragen("Sog10")
            Else
                LastGenWind.WerteUebertragen("Sog1")
            End If
            DachGrafikZeichnen(GrafikHoehe * ZeilenHoehe, X0, Breite, Typ)
        End If
        Y = Y + GrafikHoehe * ZeilenHoehe
    End Sub

    ''' <summary>
    ''' Fits the plan GebB x GebL (m) into X0..X0 + Breite and Hoehe below Y, RandX and RandY from
    ''' the edges, centred across: sets PlanMassstab, PlanX0 and PlanY0 and gives the plan's size
    ''' on the page in PlanB and PlanL. False when no plan fits.
    ''' </summary>
    Private Function PlanEinpassen(ByVal X0 As Single, ByVal Breite As Single, ByVal Hoehe As Single, ByVal RandX As Single, ByVal RandY As Single, _
                                   ByVal GebB As Single, ByVal GebL As Single, ByRef PlanB As Single, ByRef PlanL As Single) As Boolean
        PlanMassstab = Math.Min((Breite - 2 * RandX) / GebB, (Hoehe - 2 * RandY) / GebL)
        If PlanMassstab <= 0 Then Return False
        PlanB = GebB * PlanMassstab
        PlanL = GebL * PlanMassstab
        PlanX0 = X0 + (Breite - PlanB) / 2
        PlanY0 = Y + RandY
        Return True
    End Function

    Private Sub DachGrafikZeichnen(ByVal Hoehe As Single, ByVal X0 As Single, ByVal Breite As Single, ByVal Typ As Integer)
        Dim Bez(,) As String
        Dim OZ(,) As Integer
        Dim GebB, GebL, GebH, PlanB, PlanL, xF, yF As Single
        Dim Dachform As Integer = LastGenWind.LastGenWindDaten.Dachform
        Dim Zonen As New List(Of GrafikZone)
        Dim Rand As Single = 2.4F * ZeilenHoehe
        Dim Schrift As Font

        With WindsogDachGrafik.WindsogDachGrafikParameter
            GebB = .Geb_B
            GebL = .Geb_L
            GebH = .Geb_H
            Bez = New String(,) {{.Fh_WRA_Bez, .Ft_WRA_Bez, .G_WRA_Bez, .H_WRA_Bez, .I_WRA_Bez, .J_WRA_Bez}, _
                                 {.Fh_WRB_Bez, .Ft_WRB_Bez, .G_WRB_Bez, .H_WRB_Bez, .I_WRB_Bez, .J_WRB_Bez}, _
                                 {.Fh_WRC_Bez, .Ft_WRC_Bez, .G_WRC_Bez, .H_WRC_Bez, .I_WRC_Bez, .J_WRC_Bez}, _
                                 {.Fh_WRD_Bez, .Ft_WRD_Bez, .G_WRD_Bez, .H_WRD_Bez, .I_WRD_Bez, .J_WRD_Bez}}
            OZ = New Integer(,) {{.Fh_WRA_OZ, .Ft_WRA_OZ, .G_WRA_OZ, .H_WRA_OZ, .I_WRA_OZ, .J_WRA_OZ}, _
                                 {.Fh_WRB_OZ, .Ft_WRB_OZ, .G_WRB_OZ, .H_WRB_OZ, .I_WRB_OZ, .J_WRB_OZ}, _
                                 {.Fh_WRC_OZ, .Ft_WRC_OZ, .G_WRC_OZ, .H_WRC_OZ, .I_WRC_OZ, .J_WRC_OZ}, _
                                 {.Fh_WRD_OZ, .Ft_WRD_OZ, .G_WRD_OZ, .H_WRD_OZ, .I_WRD_OZ, .J_WRD_OZ}}
        End With
        ' Canopy and free-standing roofs: the original roof form, the canopy plan is b1 x d1
        If LastGenWind.Sonderfall_Dachform Then
            Dachform = CInt(LastGenWind.Backup_Dachform)
            If Dachform = 8 Then
                GebB = LastGenWind.LastGenWindDaten.BF
                GebL = LastGenWind.LastGenWindDaten.LF
            End If
        End If
        If GebB <= 0 Or GebL <= 0 Then Exit Sub

        If Not PlanEinpassen(X0, Breite, Hoehe, Rand, Rand, GebB, GebL, PlanB, PlanL) Then Exit Sub

        If LastGenWind.Sonderfall_Dachform Then
            SonderDachZonen(Zonen, Dachform, GebB, GebL, Bez, OZ)
        ElseIf Typ < 4 Then
            DachZonen(Zonen, Typ, Dachform, GebB, GebL, GebH, Bez, OZ)
        Else
            For Richtung As Integer = 0 To 3
                DachZonen(Zonen, Richtung, Dachform, GebB, GebL, GebH, Bez, OZ)
            Next
        End If
        ZonenZeichnen(Zonen, Typ < 4 And Not LastGenWind.Sonderfall_Dachform)
        g.DrawRectangle(New Pen(Color.Black, 2), PlanX0, PlanY0, PlanB, PlanL)

        Try
            Schrift = New Font(DruckFont.Name, DruckFont.Size, FontStyle.Bold)
        Catch ex As Exception
            Schrift = DruckFont
        End Try
        ' First, Traufen und Gebäudewand am Vordach
        Select Case Dachform
            Case 4, 14
                GrafikText("hohe Traufe", Schrift, PlanX0 + PlanB / 2, PlanY0 - 0.6F * ZeilenHoehe, False)
                GrafikText("niedrige Traufe", Schrift, PlanX0 + PlanB / 2, PlanY0 + PlanL + 0.6F * ZeilenHoehe, False)
            Case 5, 15
                GrafikText("niedrige Traufe", Schrift, PlanX0 - 0.6F * ZeilenHoehe, PlanY0 + PlanL / 2, True)
                GrafikText("hohe Traufe", Schrift, PlanX0 + PlanB + 0.6F * ZeilenHoehe, PlanY0 + PlanL / 2, True)
            Case 6, 16
                yF = PlanY0 + LastGenWind.LastGenWindDaten.LF * PlanMassstab
                g.DrawLine(New Pen(Color.Black, 2), PlanX0, yF, PlanX0 + PlanB, yF)
                GrafikText("First", Schrift, PlanX0 - 0.3F * ZeilenHoehe - g.MeasureString("First", Schrift).Width / 2, yF, False)
            Case 7, 17
                xF = PlanX0 + LastGenWind.LastGenWindDaten.BF * PlanMassstab
                g.DrawLine(New Pen(Color.Black, 2), xF, PlanY0, xF, PlanY0 + PlanL)
                GrafikText("First", Schrift, xF, PlanY0 - 0.6F * ZeilenHoehe, False)
            Case 8
                GebaeudeSchraffur(New RectangleF(PlanX0, PlanY0 - 0.8F * ZeilenHoehe, PlanB, 0.8F * ZeilenHoehe), LastGenWind.nSchraffurenGebaeude)
        End Select
        MassLinie(PlanX0, PlanY0 + PlanL + 1.7F * ZeilenHoehe, PlanX0 + PlanB, PlanY0 + PlanL + 1.7F * ZeilenHoehe, GebB)
        MassLinie(PlanX0 + PlanB + 1.7F * ZeilenHoehe, PlanY0, PlanX0 + PlanB + 1.7F * ZeilenHoehe, PlanY0 + PlanL, GebL)
    End Sub

    ''' <summary>
    ''' Zones of one wind direction after EN 1991-1-4 (7.2): crosswind width b, depth d and
    ''' e = min(b, 2h). F at the corners of the windward edge (e/4 x e/10), G between them, H to e/2
    ''' and I behind it (flat roofs, wind along a ridge or along the eaves). Wind across the eaves
    ''' of a mono-pitch roof: H over the rest. Wind across a ridge: H up to the ridge, J e/10 behind
    ''' it, I beyond. Mono-pitch roofs have the high eave at the top (4) or at the right (5), where
    ''' Fh (F up) lies; the ridge of a duopitch roof lies at LF from the top (6) or BF from the left (7).
    ''' </summary>
    Private Sub DachZonen(ByVal Zonen As List(Of GrafikZone), ByVal Richtung As Integer, ByVal Dachform As Integer, ByVal GebB As Single, ByVal GebL As Single, ByVal GebH As Single, ByVal Bez(,) As String, ByVal OZ(,) As Integer)
        Dim b, d, e, tF, First As Single
        Dim Art As Integer = 1
        Dim FhVorn As Boolean = True

        If Richtung Mod 2 = 0 Then
            b = GebL
            d = GebB
        Else
            b = GebB
            d = GebL
        End If
        e = Math.Min(b, 2 * GebH)
        Select Case Dachform
            Case 4
                Art = If(Richtung Mod 2 = 0, 2, 3)
            Case 5
                Art = If(Richtung Mod 2 = 0, 3, 2)
                FhVorn = False
            Case 6
                If Richtung Mod 2 = 1 Then
                    Art = 4
                    First = If(Richtung = 1, LastGenWind.LastGenWindDaten.LF, GebL - LastGenWind.LastGenWindDaten.LF)
                End If
            Case 7
                If Richtung Mod 2 = 0 Then
                    Art = 4
                    First = If(Richtung = 0, LastGenWind.LastGenWindDaten.BF, GebB - LastGenWind.LastGenWindDaten.BF)
                End If
        End Select

        tF = e / 10
        If Art = 4 And First < tF Then tF = First
        DachZoneHinzu(Zonen, Richtung, If(FhVorn, 0, 1), Bez, OZ, 0, tF, 0, e / 4, GebB, GebL, d)
        DachZoneHinzu(Zonen, Richtung, If(FhVorn, 1, 0), Bez, OZ, 0, tF, b - e / 4, b, GebB, GebL, d)
        DachZoneHinzu(Zonen, Richtung, 2, Bez, OZ, 0, tF, e / 4, b - e / 4, GebB, GebL, d)
        Select Case Art
            Case 1, 2
                DachZoneHinzu(Zonen, Richtung, 3, Bez, OZ, e / 10, e / 2, 0, b, GebB, GebL, d)
                DachZoneHinzu(Zonen, Richtung, 4, Bez, OZ, e / 2, d, 0, b, GebB, GebL, d)
            Case 3
                DachZoneHinzu(Zonen, Richtung, 3, Bez, OZ, e / 10, d, 0, b, GebB, GebL, d)
            Case 4
                DachZoneHinzu(Zonen, Richtung, 3, Bez, OZ, tF, First, 0, b, GebB, GebL, d)
                DachZoneHinzu(Zonen, Richtung, 5, Bez, OZ, First, First + e / 10, 0, b, GebB, GebL, d)
                DachZoneHinzu(Zonen, Richtung, 4, Bez, OZ, First + e / 10, d, 0, b, GebB, GebL, d)
        End Select
    End Sub

    ''' <summary>
    ''' Adds a zone given along the wind (u from the windward edge, up to d) and across it (v from
    ''' the top or left edge of the plan).
    ''' </summary>
    Private Sub DachZoneHinzu(ByVal Zonen As List(Of GrafikZone), ByVal Richtung As Integer, ByVal Feld As Integer, ByVal Bez(,) As String, ByVal OZ(,) As Integer, _
                              ByVal u0 As Single, ByVal u1 As Single, ByVal v0 As Single, ByVal v1 As Single, ByVal GebB As Single, ByVal GebL As Single, ByVal d As Single)
        If u1 > d Then u1 = d
        If u1 <= u0 Or v1 <= v0 Then Exit Sub
        Select Case Richtung
            Case 0
                ZoneHinzu(Zonen, Feld, Bez(Richtung, Feld), OZ(Richtung, Feld), -1, PlanRechteck(u0, v0, u1, v1))
            Case 1
                ZoneHinzu(Zonen, Feld, Bez(Richtung, Feld), OZ(Richtung, Feld), -1, PlanRechteck(v0, u0, v1, u1))
            Case 2
                ZoneHinzu(Zonen, Feld, Bez(Richtung, Feld), OZ(Richtung, Feld), -1, PlanRechteck(GebB - u1, v0, GebB - u0, v1))
            Case 3
                ZoneHinzu(Zonen, Feld, Bez(Richtung, Feld), OZ(Richtung, Feld), -1, PlanRechteck(v0, GebL - u1, v1, GebL - u0))
        End Select
    End Sub

    ''' <summary>
    ''' Canopy and free-standing roofs: the zones of WindsogDachGrafik.SonderDachBereiche, placed by
    ''' the zone labels of the first direction.
    ''' </summary>
    Private Sub SonderDachZonen(ByVal Zonen As List(Of GrafikZone), ByVal Dachform As Integer, ByVal GebB As Single, ByVal GebL As Single, ByVal Bez(,) As String, ByVal OZ(,) As Integer)
        Dim R As RectangleF
        For Each z As KeyValuePair(Of Integer, RectangleF) In WindsogDachGrafik.SonderDachBereiche(Dachform, GebB, GebL, New String() {Bez(0, 0), Bez(0, 1), Bez(0, 2), Bez(0, 3), Bez(0, 4), Bez(0, 5)})
            R = z.Value
            ZoneHinzu(Zonen, z.Key, Bez(0, z.Key), OZ(0, z.Key), -1, PlanRechteck(R.Left, R.Top, R.Right, R.Bottom))
        Next
    End Sub

    ''' <summary>
    ''' Rank 0 (no rank given) is drawn first.
    ''' </summary>
    Private Sub ZoneHinzu(ByVal Zonen As List(Of GrafikZone), ByVal Feld As Integer, ByVal Bez As String, ByVal Rang As Single, ByVal Seite As Integer, ByVal R As RectangleF)
        Dim z As GrafikZone
        z.R = R
        z.Feld = Feld
        z.Bez = Bez
        z.Rang = If(Rang = 0 And Seite < 0, 1000, Rang)
        z.Seite = Seite
        Zonen.Add(z)
    End Sub

    ''' <summary>
    ''' Plan rectangle in metres (from the top left corner of the building) to page units.
    ''' </summary>
    Private Function PlanRechteck(ByVal x0 As Single, ByVal y0 As Single, ByVal x1 As Single, ByVal y1 As Single) As RectangleF
        Return New RectangleF(PlanX0 + x0 * PlanMassstab, PlanY0 + y0 * PlanMassstab, (x1 - x0) * PlanMassstab, (y1 - y0) * PlanMassstab)
    End Function

    ''' <summary>
    ''' Hatches the zones in falling rank, so the governing ones lie on top, then labels each zone
    ''' once in the largest part still visible: roof zones inside when the label fits, wall zones
    ''' outside the wall. A label equal to one close by is left out.
    ''' </summary>
    Private Sub ZonenZeichnen(ByVal Zonen As List(Of GrafikZone), ByVal Rahmen As Boolean)
        Dim i, j As Integer
        Dim z As GrafikZone
        Dim Schrift As Font
        Dim Sichtbar As Region
        Dim Teil As RectangleF
        Dim Groesse As SizeF
        Dim px, py As Single
        Dim Doppelt As Boolean
        Dim Beschriftet As New List(Of KeyValuePair(Of String, PointF))

        For i = 1 To Zonen.Count - 1
            z = Zonen(i)
            j = i - 1
            While j >= 0 AndAlso Zonen(j).Rang < z.Rang
                Zonen(j + 1) = Zonen(j)
                j = j - 1
            End While
            Zonen(j + 1) = z
        Next
        For Each z In Zonen
            g.FillRectangle(GrafikPinsel(z.Feld), z.R)
            If Rahmen Then g.DrawRectangle(Pens.DimGray, z.R.X, z.R.Y, z.R.Width, z.R.Height)
        Next

        Try
            Schrift = New Font(DruckFont.Name, DruckFont.Size, FontStyle.Bold)
        Catch ex As Exception
            Schrift = DruckFont
        End Try
        For i = 0 To Zonen.Count - 1
            z = Zonen(i)
            If z.Bez = "" Then Continue For
            Sichtbar = New Region(z.R)
            For j = i + 1 To Zonen.Count - 1
                Sichtbar.Exclude(Zonen(j).R)
            Next
            Teil = RectangleF.Empty
            For Each Scan As RectangleF In Sichtbar.GetRegionScans(New Drawing2D.Matrix())
                If Scan.Width * Scan.Height > Teil.Width * Teil.Height Then Teil = Scan
            Next
            If Teil.Width <= 0 Or Teil.Height <= 0 Then Continue For

            Groesse = g.MeasureString(z.Bez, Schrift)
            px = Teil.X + Teil.Width / 2
            py = Teil.Y + Teil.Height / 2
            Select Case z.Seite
                Case -1
                    If Teil.Width < 0.6F * Groesse.Width Or Teil.Height < 0.6F * Groesse.Height Then Continue For
                Case 0
                    py = Teil.Top - Groesse.Height * 0.6F
                Case 1
                    px = Teil.Right + Groesse.Width / 2 + 3
                Case 2
                    py = Teil.Bottom + Groesse.Height * 0.6F
                Case 3
                    px = Teil.Left - Groesse.Width / 2 - 3
            End Select
            Doppelt = False
            For Each Schild As KeyValuePair(Of String, PointF) In Beschriftet
                If Schild.Key = z.Bez And Math.Abs(Schild.Value.X - px) < 1.5F * Groesse.Width And Math.Abs(Schild.Value.Y - py) < 1.5F * Groesse.Height Then Doppelt = True
            Next
            If Doppelt Then Continue For
            GrafikText(z.Bez, Schrift, px, py, False)
            Beschriftet.Add(New KeyValuePair(Of String, PointF)(z.Bez, New PointF(px, py)))
        Next
    End Sub

    ''' <summary>
    ''' Hatch of a zone kind: black for black-and-white printing (SWOption), else in colour.
    ''' </summary>
    Private Function GrafikPinsel(ByVal Feld As Integer) As Brush
        Dim Stil() As Drawing2D.HatchStyle = {Drawing2D.HatchStyle.DiagonalCross, Drawing2D.HatchStyle.Cross, Drawing2D.HatchStyle.ForwardDiagonal, _
                                              Drawing2D.HatchStyle.BackwardDiagonal, Drawing2D.HatchStyle.Percent20, Drawing2D.HatchStyle.Horizontal}
        Dim Farbe() As Color = {Color.Red, Color.Firebrick, Color.DarkOrange, Color.Goldenrod, Color.DeepSkyBlue, Color.MediumOrchid}
        Return New Drawing2D.HatchBrush(Stil(Feld), If(SWOption, Color.Black, Farbe(Feld)), Color.White)
    End Function

    ''' <summary>
    ''' Text centred on (cx, cy) on a white ground; vertical text reads upwards.
    ''' </summary>
    Private Sub GrafikText(ByVal Text As String, ByVal Schrift As Font, ByVal cx As Single, ByVal cy As Single, ByVal Vertikal As Boolean)
        Dim Groesse As SizeF = g.MeasureString(Text, Schrift)
        Dim Zustand As Drawing2D.GraphicsState = g.Save()
        Dim R As New RectangleF(-Groesse.Width / 2, -Groesse.Height / 2, Groesse.Width, Groesse.Height)

        g.TranslateTransform(cx, cy)
        If Vertikal Then g.RotateTransform(-90)
        g.FillRectangle(Brushes.White, R)
        g.DrawString(Text, Schrift, Brushes.Black, R)
        g.Restore(Zustand)
    End Sub

    ''' <summary>
    ''' Dimension line with end marks and its length in metres, horizontal or vertical.
    ''' </summary>
    Private Sub MassLinie(ByVal xa As Single, ByVal ya As Single, ByVal xb As Single, ByVal yb As Single, ByVal Wert As Single, Optional ByVal Vorsatz As String = "")
        Dim Stift As New Pen(If(SWOption, Color.Black, Color.Blue))
        Dim t As Single = 0.25F * ZeilenHoehe

        g.DrawLine(Stift, xa, ya, xb, yb)
        If ya = yb Then
            g.DrawLine(Stift, xa, ya - t, xa, ya + t)
            g.DrawLine(Stift, xb, yb - t, xb, yb + t)
        Else
            g.DrawLine(Stift, xa - t, ya, xa + t, ya)
            g.DrawLine(Stift, xb - t, yb, xb + t, yb)
        End If
        GrafikText(Vorsatz & Format(Wert, "0.00") & " m", DruckFont, (xa + xb) / 2, (ya + yb) / 2, ya <> yb)
    End Sub

    ''' <summary>
    ''' Building wall behind a canopy: a frame with nSchraffuren diagonal hatch lines.
    ''' </summary>
    Private Sub GebaeudeSchraffur(ByVal R As RectangleF, ByVal nSchraffuren As Single)
        Dim Abstand As Single

        g.DrawRectangle(Pens.Black, R.X, R.Y, R.Width, R.Height)
        If nSchraffuren < 1 Then Exit Sub
        Abstand = R.Width / nSchraffuren
        g.SetClip(R)
        For i As Integer = 0 To CInt(nSchraffuren)
            g.DrawLine(Pens.Black, R.X + i * Abstand, R.Bottom, R.X + i * Abstand + R.Height, R.Top)
        Next
        g.ResetClip()
    End Sub

    ''' <summary>
    ''' Building plan with the wall zones after EN 1991-1-4 (7.2.2) on bands along the walls. Typ 0:
    ''' wind on the long side (from the left; b = L, d = B), 1: on the short side (from the top;
    ''' b = B, d = L), each with D windward, E leeward and A (e/5), B (to e) and C on the side walls,
    ''' e = min(b, 2h); 2: suction of all directions overlaid (A, B, C from both ends and E on every
    ''' wall, the strongest suction on top). Uses the wall values of cpWerteErmitteln(True).
    ''' </summary>
    Private Sub printWandGrafik(ByVal GrafikHoehe As Integer, ByVal X0 As Integer, ByVal Breite As Integer, ByVal Typ As Integer)
        If AktSeite = SeitenNr Then WandGrafikZeichnen(GrafikHoehe * ZeilenHoehe, X0, Breite, Typ)
        Y = Y + GrafikHoehe * ZeilenHoehe
    End Sub

    Private Sub WandGrafikZeichnen(ByVal Hoehe As Single, ByVal X0 As Single, ByVal Breite As Single, ByVal Typ As Integer)
        Dim GebB As Single = LastGenWind.LastGenWindDaten.B
        Dim GebL As Single = LastGenWind.LastGenWindDaten.L
        Dim GebH As Single = LastGenWind.LastGenWindDaten.h
        Dim e1 As Single = Math.Min(GebL, 2 * GebH)
        Dim e2 As Single = Math.Min(GebB, 2 * GebH)
        Dim Band As Single = 0.5F * ZeilenHoehe
        Dim Textbreite, RandX, RandY, PlanB, PlanL As Single
        Dim Zonen As New List(Of GrafikZone)

        If GebB <= 0 Or GebL <= 0 Then Exit Sub
        For i As Integer = 1 To UBound(LastGenWind.LastGenWindDaten.BereichBez)
            Textbreite = Math.Max(Textbreite, g.MeasureString(LastGenWind.LastGenWindDaten.BereichBez(i), DruckFont).Width)
        Next
        RandX = Band + Textbreite + 2.2F * ZeilenHoehe
        RandY = Band + 2.8F * ZeilenHoehe
        If Not PlanEinpassen(X0, Breite, Hoehe, RandX, RandY, GebB, GebL, PlanB, PlanL) Then Exit Sub

        Select Case Typ
            Case 0
                WandZone(Zonen, 3, 0, GebL, 4, 1, Band)
                WandZone(Zonen, 1, 0, GebL, 5, 1, Band)
                Seitenwand(Zonen, 0, GebB, e1, False, 1, Band)
                Seitenwand(Zonen, 2, GebB, e1, False, 1, Band)
            Case 1
                WandZone(Zonen, 0, 0, GebB, 4, 2, Band)
                WandZone(Zonen, 2, 0, GebB, 5, 2, Band)
                Seitenwand(Zonen, 1, GebL, e2, False, 2, Band)
                Seitenwand(Zonen, 3, GebL, e2, False, 2, Band)
            Case 2
                For Seite As Integer = 0 To 2 Step 2
                    WandZone(Zonen, Seite, 0, GebB, 5, 2, Band)
                    Seitenwand(Zonen, Seite, GebB, e1, False, 1, Band)
                    Seitenwand(Zonen, Seite, GebB, e1, True, 1, Band)
                Next
                For Seite As Integer = 1 To 3 Step 2
                    WandZone(Zonen, Seite, 0, GebL, 5, 1, Band)
                    Seitenwand(Zonen, Seite, GebL, e2, False, 2, Band)
                    Seitenwand(Zonen, Seite, GebL, e2, True, 2, Band)
                Next
        End Select
        ZonenZeichnen(Zonen, True)
        g.DrawRectangle(New Pen(Color.Black, 2), PlanX0, PlanY0, PlanB, PlanL)
        MassLinie(PlanX0, PlanY0 + PlanL + RandY - 0.8F * ZeilenHoehe, PlanX0 + PlanB, PlanY0 + PlanL + RandY - 0.8F * ZeilenHoehe, GebB)
        MassLinie(PlanX0 + PlanB + RandX - 0.8F * ZeilenHoehe, PlanY0, PlanX0 + PlanB + RandX - 0.8F * ZeilenHoehe, PlanY0 + PlanL, GebL)
    End Sub

    ''' <summary>
    ''' Side wall of length d: A up to e/5, B up to e and C beyond, from the windward end (VomEnde:
    ''' from the other end).
    ''' </summary>
    Private Sub Seitenwand(ByVal Zonen As List(Of GrafikZone), ByVal Seite As Integer, ByVal d As Single, ByVal e As Single, ByVal VomEnde As Boolean, ByVal Anstroemung As Integer, ByVal Band As Single)
        Dim Grenze() As Single = {0, Math.Min(e / 5, d), Math.Min(e, d), d}

        For Bereich As Integer = 1 To 3
            If VomEnde Then
                WandZone(Zonen, Seite, d - Grenze(Bereich), d - Grenze(Bereich - 1), Bereich, Anstroemung, Band)
            Else
                WandZone(Zonen, Seite, Grenze(Bereich - 1), Grenze(Bereich), Bereich, Anstroemung, Band)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Wall zone Bereich (1..5 = A..E) from a to b metres along a wall, for the wind on the long
    ''' (Anstroemung 1, odd slots) or the short side (2, even slots); merged zones use the odd slots.
    ''' </summary>
    Private Sub WandZone(ByVal Zonen As List(Of GrafikZone), ByVal Seite As Integer, ByVal a As Single, ByVal b As Single, ByVal Bereich As Integer, ByVal Anstroemung As Integer, ByVal Band As Single)
        Dim Slot As Integer = (Bereich - 1) * 2 + If(LastGenWind.LastGenWindDaten.Zusammenfassen, 1, Anstroemung)
        Dim R As RectangleF

        If b <= a Then Exit Sub
        Select Case Seite
            Case 0
                R = New RectangleF(PlanX0 + a * PlanMassstab, PlanY0 - Band, (b - a) * PlanMassstab, Band)
            Case 1
                R = New RectangleF(PlanX0 + LastGenWind.LastGenWindDaten.B * PlanMassstab, PlanY0 + a * PlanMassstab, Band, (b - a) * PlanMassstab)
            Case 2
                R = New RectangleF(PlanX0 + a * PlanMassstab, PlanY0 + LastGenWind.LastGenWindDaten.L * PlanMassstab, (b - a) * PlanMassstab, Band)
            Case 3
                R = New RectangleF(PlanX0 - Band, PlanY0 + a * PlanMassstab, Band, (b - a) * PlanMassstab)
        End Select
        ZoneHinzu(Zonen, Bereich - 1, LastGenWind.LastGenWindDaten.BereichBez(Slot), LastGenWind.LastGenWindDaten.cp10_DachWand(Slot), Seite, R)
    End Sub

    ''' <summary>
    ''' Sketch of the shape coefficients of the current drift (types 1 to 4) at (x, y), as wide and
    ''' high as the drift picture DruckeSeite puts below it: the height step (1) or wall (2) with
    ''' the load falling from the largest coefficient at the obstacle to the smallest at ls, or the
    ''' valley of multi-span (3) or shed roofs (4) with the largest coefficient in the valley. Y does
    ''' not move.
    ''' </summary>
    Private Sub printSchneekeilGrafik(ByVal x As Single, ByVal y As Single)
        Dim Bild As Image = Nothing
        Dim Typ As Integer = LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt
        Dim Breite As Single = cmtopix(10)
        Dim Hoehe, sk, MueMax, MueMin, ls, b1, b2, k, xw, xe, xl, yb, yL, hs As Single
        Dim Stift As New Pen(Color.Black, 2)
        Dim Last() As PointF
        Dim Schrift As Font = DruckFont

        Try
            Select Case Typ
                Case 1
                    Bild = LastGen.MDIMain.DefInstance.PicSADach.Image
                Case 2
                    Bild = LastGen.MDIMain.DefInstance.PicSAWand.Image
                Case 3
                    Bild = LastGen.MDIMain.DefInstance.PicSASattel.Image
                Case 4
                    Bild = LastGen.MDIMain.DefInstance.PicSAShed.Image
            End Select
            Hoehe = Breite * Bild.Height / Bild.Width
        Catch ex As Exception
            Exit Sub
        End Try
        If Hoehe <= 0 Then Exit Sub

        ' The sketch shows the values printed below it, so they are computed first.
        LastGenSchnee.SchneekeilBerechnen()
        With LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung)
            sk = .sk
            MueMax = .SA_MueS + .SA_MueW
            MueMin = .SA_Mue1
            ls = .SA_LS
            b1 = .SA_B1
            b2 = .SA_B2
        End With
        If sk > 0 Then
            MueMax = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / sk
            MueMin = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelast / sk
        End If
        k = 0.4F * Hoehe / Math.Max(Math.Max(MueMax, MueMin), 0.1F)

        If Typ = 1 Or Typ = 2 Then
            yb = y + 0.72F * Hoehe
            xw = x + 0.18F * Breite
            xe = x + Breite
            hs = 0.62F * Hoehe
            If Typ = 1 Then
                g.DrawLines(Stift, New PointF() {New PointF(x, yb - hs), New PointF(xw, yb - hs), New PointF(xw, y + Hoehe)})
            Else
                g.DrawRectangle(Stift, xw - 0.02F * Breite, yb - 0.5F * hs, 0.02F * Breite, 0.5F * hs)
            End If
            g.DrawLine(Stift, xw, yb, xe, yb)
            xl = xe
            If ls > 0 Then xl = xw + (xe - xw) * Math.Min(ls / If(b2 > ls, b2, 1.5F * ls), 1)
            Last = New PointF() {New PointF(xw, yb), New PointF(xw, yb - MueMax * k), New PointF(xl, yb - MueMin * k), New PointF(xe, yb - MueMin * k), New PointF(xe, yb)}
            g.FillPolygon(GrafikPinsel(4), Last)
            g.DrawPolygon(Pens.Black, Last)
            GrafikText(ChrW(956) & "2 = " & Format(MueMax, "0.00"), Schrift, xw + g.MeasureString(ChrW(956) & "2 = 0.00", Schrift).Width / 2 + 4, yb - MueMax * k - 0.6F * ZeilenHoehe, False)
            GrafikText(ChrW(956) & "1 = " & Format(MueMin, "0.00"), Schrift, (xl + xe) / 2, yb - MueMin * k - 0.6F * ZeilenHoehe, False)
            MassLinie(xw, yb + 0.14F * Hoehe, xl, yb + 0.14F * Hoehe, ls, "ls = ")
        Else
            yb = y + 0.8F * Hoehe
            hs = 0.2F * Hoehe
            xw = x + 0.05F * Breite
            xe = x + 0.95F * Breite
            If b1 + b2 <= 0 Then
                b1 = 1
                b2 = 1
            End If
            xl = xw + (xe - xw) * b1 / (b1 + b2)
            If Typ = 3 Then
                g.DrawLines(Stift, New PointF() {New PointF(xw, yb - hs), New PointF(xl, yb), New PointF(xe, yb - hs)})
            Else
                g.DrawLines(Stift, New PointF() {New PointF(xw, yb - hs), New PointF(xl, yb), New PointF(xl, yb - hs), New PointF(xe, yb)})
            End If
            yL = yb - hs - 0.08F * Hoehe
            Last = New PointF() {New PointF(xw, yL), New PointF(xw, yL - MueMin * k), New PointF(xl, yL - MueMax * k), New PointF(xe, yL - MueMin * k), New PointF(xe, yL)}
            g.FillPolygon(GrafikPinsel(4), Last)
            g.DrawPolygon(Pens.Black, Last)
            GrafikText(ChrW(956) & "2 = " & Format(MueMax, "0.00"), Schrift, xl, yL - MueMax * k - 0.6F * ZeilenHoehe, False)
            GrafikText(ChrW(956) & "1 = " & Format(MueMin, "0.00"), Schrift, xw + g.MeasureString(ChrW(956) & "1 = 0.00", Schrift).Width / 2, yL - MueMin * k - 0.6F * ZeilenHoehe, False)
            MassLinie(xw, yb + 0.12F * Hoehe, xl, yb + 0.12F * Hoehe, b1, "b1 = ")
            MassLinie(xl, yb + 0.12F * Hoehe, xe, yb + 0.12F * Hoehe, b2, "b2 = ")
        End If
    End Sub

#End Region

End Module
