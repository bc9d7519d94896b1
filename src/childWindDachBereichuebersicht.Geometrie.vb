Imports System.Drawing.Drawing2D

Partial Public Class childWindDachBereichuebersicht
    Inherits LastGen.childVORLAGE

#Region "Grafik-Variablen"
    ''' <summary>
    ''' Kennwerte einer Anströmrichtung nach EN 1991-1-4, 7.2 (in m): b quer zum Wind, d in
    ''' Windrichtung und e = min(b, 2h).
    ''' </summary>
    Private Structure TypWindrichtung
        Dim b As Single
        Dim d As Single
        Dim e As Single
    End Structure

    Private Const Txt_hoheTraufe As String = "hohe Traufe"
    Private Const Txt_niedrigeTraufe As String = "niedrige Traufe"

    'Zeichenfläche des laufenden Paint und Verschiebungen
    Private g As Graphics
    Private m_MatrixGraphics As Matrix
    Private m_MatrixMain As Matrix
    Private start_X, start_Y As Single
    Private moveStart_X, moveStart_Y As Integer
    Private rotStart_X As Integer
    Private zoom_Status As Integer
    ''' <summary>Pixel je Meter des Grundrisses.</summary>
    Private massstab As Single

    'Schriften, Farben, Stifte
    Private besFont, massFont As Font
    Private brushJ As HatchBrush
    Private rahmen_Farbe As Color
    Private pen_MassPfeil As Pen
    Private brushBemassungBeschriftung, brushFeldBeschriftung As Brush
    Private StringFormatHorizontal As StringFormat
    Private StringFormatVertikal As StringFormat

    'Gebäude und Bereiche; Index 0..3 = Anströmung von links, oben, rechts, unten
    Private gebRect, gebFirst As GraphicsPath
    Private dachArt As Integer              '1 Flachdach, 2 Pultdach, 3 Satteldach
    Private start_Index, end_Index As Integer
    Private windr(3) As TypWindrichtung
    Private field_Fh_Bez(3), field_Ft_Bez(3), field_G_Bez(3), field_H_Bez(3), field_I_Bez(3), field_J_Bez(3) As String
    Private field_Fh_OZ(3), field_Ft_OZ(3), field_G_OZ(3), field_H_OZ(3), field_I_OZ(3), field_J_OZ(3) As Integer
    Private field_G_Box(3), field_Fh_Box(3), field_Ft_Box(3) As GraphicsPath

    'Bemaßung
    Private bemPfeileAll, bemPfeile0, bemPfeile90, bemPfeile180, bemPfeile270 As List(Of BemPfeil)

    'Umriss- und Schnittdarstellung
    Private isBoxed As Boolean
    Private isGeschnitten As Boolean
    Private schnittLine, schnittTraeger, schnittBezPunkt As GraphicsPath
    Private schnittLinePen, schnittTraegerPen, schnittBezPunktPen As Pen
    Private schnittTraegerBrush, schnittBezPunktBrush As Brush
    Private schnittBoxes() As GraphicsPath
    Private schnittResult_Bez() As String
    ''' <summary>Letzter Index von schnittBoxes, -1 = keine.</summary>
    Private schnittAnzHit As Integer
#End Region

#Region " Erzeugen und Aktivieren "
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        AnzTyp = "Sog1"
        ReDim field_Fh(3), field_Ft(3), field_G(3), field_H(3), field_I(3), field_J(3)
        ReDim brushField(4)
        RefreshFieldColors()
        resetGraphic()
    End Sub

    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        MyBase.OnActivated(e)
        ChildNavigationSperren()
        ' Timer1 simuliert die Klick-Ini-Anforderung: der erste Tick ruft EingabeIni, danach
        ' WindlastAnpassen und TabIni.
        IniCount = 0
        Timer1.Enabled = True
    End Sub
#End Region

#Region "Bereiche berechnen"
    ''' <summary>
    ''' Legt Schraffuren, Rahmen- und Schriftfarben und Stifte neu an (auch den gestrichelten
    ''' Auflagerstift, dessen Transformation EingabeIni jedes Mal neu setzt).
    ''' </summary>
    Private Sub RefreshFieldColors()
        brushFh = New HatchBrush(HatchStyle.DiagonalCross, Color.Red, Color.White)
        brushFt = New HatchBrush(HatchStyle.Cross, Color.OrangeRed, Color.White)
        brushG = New HatchBrush(HatchStyle.WideUpwardDiagonal, Color.DarkOrange, Color.White)
        brushH = New HatchBrush(HatchStyle.WideDownwardDiagonal, Color.Goldenrod, Color.White)
        brushI = New HatchBrush(HatchStyle.LightVertical, Color.MediumSeaGreen, Color.White)
        brushJ = New HatchBrush(HatchStyle.LightHorizontal, Color.RoyalBlue, Color.White)
        rahmen_Farbe = Color.DimGray
        pen_MassPfeil = New Pen(Color.Blue, 1)
        brushBemassungBeschriftung = New SolidBrush(Color.Blue)
        brushFeldBeschriftung = New SolidBrush(Color.Black)
        StringFormatHorizontal = New StringFormat
        StringFormatVertikal = New StringFormat(StringFormatFlags.DirectionVertical)
        pen_System_Auflager_Dotted = New Pen(Color.Black, 2)
        schnittLinePen = New Pen(Color.Magenta, 2)
        schnittLinePen.DashStyle = DashStyle.DashDot
        schnittTraegerPen = New Pen(Color.Black, 1)
        schnittTraegerBrush = New SolidBrush(Color.LightGray)
        schnittBezPunktPen = New Pen(Color.Magenta, 1)
        schnittBezPunktBrush = New SolidBrush(Color.Magenta)
    End Sub

    ''' <summary>
    ''' Übernimmt Bezeichnungen und Zeichenreihenfolge der Bereiche aus WindsogDachGrafikParameter
    ''' (Anströmrichtung A..D = Index 0..3).
    ''' </summary>
    Private Sub feldBezeichnungToArray()
        With WindsogDachGrafikParameter
            field_Fh_Bez = New String() {.Fh_WRA_Bez, .Fh_WRB_Bez, .Fh_WRC_Bez, .Fh_WRD_Bez}
            field_Ft_Bez = New String() {.Ft_WRA_Bez, .Ft_WRB_Bez, .Ft_WRC_Bez, .Ft_WRD_Bez}
            field_G_Bez = New String() {.G_WRA_Bez, .G_WRB_Bez, .G_WRC_Bez, .G_WRD_Bez}
            field_H_Bez = New String() {.H_WRA_Bez, .H_WRB_Bez, .H_WRC_Bez, .H_WRD_Bez}
            field_I_Bez = New String() {.I_WRA_Bez, .I_WRB_Bez, .I_WRC_Bez, .I_WRD_Bez}
            field_J_Bez = New String() {.J_WRA_Bez, .J_WRB_Bez, .J_WRC_Bez, .J_WRD_Bez}
            field_Fh_OZ = New Integer() {.Fh_WRA_OZ, .Fh_WRB_OZ, .Fh_WRC_OZ, .Fh_WRD_OZ}
            field_Ft_OZ = New Integer() {.Ft_WRA_OZ, .Ft_WRB_OZ, .Ft_WRC_OZ, .Ft_WRD_OZ}
            field_G_OZ = New Integer() {.G_WRA_OZ, .G_WRB_OZ, .G_WRC_OZ, .G_WRD_OZ}
            field_H_OZ = New Integer() {.H_WRA_OZ, .H_WRB_OZ, .H_WRC_OZ, .H_WRD_OZ}
            field_I_OZ = New Integer() {.I_WRA_OZ, .I_WRB_OZ, .I_WRC_OZ, .I_WRD_OZ}
            field_J_OZ = New Integer() {.J_WRA_OZ, .J_WRB_OZ, .J_WRC_OZ, .J_WRD_OZ}
        End With
    End Sub

    ''' <summary>
    ''' Flachdach (0-3) = 1, Pultdach (4, 5; Vordach 8 und freistehend 14, 15 rechnen als Pultdach
    ''' 4 bzw. 5) = 2, Satteldach (6, 7; freistehend 16, 17) = 3.
    ''' </summary>
    Private Sub calcDachArt()
        Select Case LastGenWindDaten.Dachform
            Case 4, 5, 8, 14, 15
                dachArt = 2
            Case 6, 7, 16, 17
                dachArt = 3
            Case Else
                dachArt = 1
        End Select
    End Sub

    ''' <summary>
    ''' Baut den Grundriss (x entlang B, y entlang L, in Pixeln) und für jede Anströmrichtung die
    ''' Bereiche nach EN 1991-1-4, 7.2.3 bis 7.2.5, mit e = min(b, 2h):
    ''' F je e/4 breit an den Ecken und G dazwischen, beide e/10 tief; H bis e/2 und I dahinter.
    ''' Beim quer angeströmten Satteldach reicht H bis zum First, J ist e/10 breit hinter dem First
    ''' und I der Rest. Jede Richtung wird wie bei Anströmung von links aufgebaut (Tiefe d nach
    ''' rechts, Breite b nach unten, um die Grundrissmitte gelegt); rotWindrichtungen dreht sie
    ''' dann in ihre Lage. Fh liegt oben, bei Anströmung von rechts und unten unten, so dass es nach
    ''' dem Drehen beim Pultdach an der hohen Traufe liegt (oben bei Dachform 4, deren Grundriss
    ''' wie in Datei.vb beschrieben um 180° gedreht ist; rechts bei Dachform 5).
    ''' </summary>
    Private Sub calcWindrichtungen()
        Const Rand As Single = 40      'Platz für die Bemaßung
        Dim B As Single = WindsogDachGrafikParameter.Geb_B
        Dim L As Single = WindsogDachGrafikParameter.Geb_L
        Dim h As Single = WindsogDachGrafikParameter.Geb_H
        Dim Abstand_B As Single = WindsogDachGrafikParameter.Abstand_B
        Dim Abstand_L As Single = WindsogDachGrafikParameter.Abstand_L
        ' Das Vordach hat seinen eigenen Grundriss b1 x d1.
        If LastGenWind.Sonderfall_Dachform And LastGenWind.Backup_Dachform = 8 Then
            B = LastGenWindDaten.BF
            L = LastGenWindDaten.LF
        End If

        massstab = Math.Min((panGraphics.ClientSize.Width - 2 * Rand) / B, (panGraphics.ClientSize.Height - 2 * Rand) / L)
        start_X = (panGraphics.ClientSize.Width - B * massstab) / 2
        start_Y = (panGraphics.ClientSize.Height - L * massstab) / 2

        gebRect = New GraphicsPath
        gebRect.AddRectangle(New RectangleF(0, 0, B * massstab, L * massstab))
        Dim mitte As PointF = getMidPointF(gebRect)

        ' Der First liegt bei x = Abstand_B (senkrecht) oder y = Abstand_L (waagrecht).
        Dim firstSenkrecht As Boolean = (Abstand_B <> 0)
        gebFirst = New GraphicsPath
        If dachArt = 3 Then
            If firstSenkrecht Then
                gebFirst.AddLine(Abstand_B * massstab, 0, Abstand_B * massstab, L * massstab)
            Else
                gebFirst.AddLine(0, Abstand_L * massstab, B * massstab, Abstand_L * massstab)
            End If
        End If

        If LastGenWind.Sonderfall_Dachform Then
            ' Vordach und freistehendes Dach: die Bereiche des Ausdrucks, in jeder Richtung gleich;
            ' die Umrisse liefern die Bemaßung der Überlagerung.
            Dim Felder()() As GraphicsPath = {field_Fh, field_Ft, field_G, field_H, field_I, field_J}
            Dim Bez() As String = {field_Fh_Bez(0), field_Ft_Bez(0), field_G_Bez(0), field_H_Bez(0), field_I_Bez(0), field_J_Bez(0)}
            For Each z As KeyValuePair(Of Integer, RectangleF) In SonderDachBereiche(CInt(LastGenWind.Backup_Dachform), B, L, Bez)
                For i As Integer = 0 To 3
                    Rechteck(Felder(z.Key)(i), 0, 0, z.Value.Left, z.Value.Top, z.Value.Right, z.Value.Bottom)
                Next
            Next
            For i As Integer = 0 To 3
                field_G_Box(i) = CType(field_G(i).Clone(), GraphicsPath)
                field_Fh_Box(i) = CType(field_H(i).Clone(), GraphicsPath)
                field_Ft_Box(i) = CType(field_J(i).Clone(), GraphicsPath)
            Next
            Exit Sub
        End If

        For i As Integer = 0 To 3
            If i Mod 2 = 0 Then
                windr(i).d = B
                windr(i).b = L
            Else
                windr(i).d = L
                windr(i).b = B
            End If
            windr(i).e = Math.Min(windr(i).b, 2 * h)
        Next

        For i As Integer = 0 To 3
            Dim d As Single = windr(i).d
            Dim bq As Single = windr(i).b
            Dim e As Single = windr(i).e
            Dim eQuer As Single = windr((i + 1) Mod 4).e
            ' Ursprung der Richtung (linke obere Ecke des um die Mitte gelegten d x b)
            Dim ox As Single = mitte.X - d * massstab / 2
            Dim oy As Single = mitte.Y - bq * massstab / 2
            Dim FhOben As Boolean = (i < 2)

            Dim ef As Single = Math.Min(e / 10, d)
            Dim fOben As GraphicsPath = field_Fh(i)
            Dim fUnten As GraphicsPath = field_Ft(i)
            If Not FhOben Then
                fOben = field_Ft(i)
                fUnten = field_Fh(i)
            End If
            Rechteck(fOben, ox, oy, 0, 0, ef, e / 4)
            Rechteck(fUnten, ox, oy, 0, bq - e / 4, ef, bq)
            Rechteck(field_G(i), ox, oy, 0, e / 4, ef, bq - e / 4)

            If dachArt = 3 And firstSenkrecht = (i Mod 2 = 0) Then
                ' Satteldach, Wind quer zum First (0°): xF = Abstand des Firsts vom Luvrand
                Dim xF As Single
                Select Case i
                    Case 0 : xF = Abstand_B
                    Case 1 : xF = Abstand_L
                    Case 2 : xF = B - Abstand_B
                    Case Else : xF = L - Abstand_L
                End Select
                xF = Math.Max(ef, Math.Min(xF, d))
                Dim xJ As Single = Math.Min(xF + e / 10, d)
                Rechteck(field_H(i), ox, oy, ef, 0, xF, bq)
                Rechteck(field_J(i), ox, oy, xF, 0, xJ, bq)
                Rechteck(field_I(i), ox, oy, xJ, 0, d, bq)
            Else
                ' H bis e/2, I dahinter; beim Pultdach unter 0° und 180° führen die Tabellen
                ' diesen hinteren Teil mit den Werten und der Bezeichnung von H.
                Dim xH As Single = Math.Min(Math.Max(e / 2, ef), d)
                Rechteck(field_H(i), ox, oy, ef, 0, xH, bq)
                Rechteck(field_I(i), ox, oy, xH, 0, d, bq)
            End If

            ' Zusammengefasste Umrisse für die Überlagerung: der ganze Randstreifen (F, G, F) und
            ' je Ecke die Vereinigung der F-Bereiche dieser und der quer dazu liegenden Richtung.
            field_G_Box(i) = New GraphicsPath
            Rechteck(field_G_Box(i), ox, oy, 0, 0, ef, bq)
            Dim Ecke As GraphicsPath() = {New GraphicsPath, New GraphicsPath}
            For k As Integer = 0 To 1
                Ecke(k).AddPolygon(EckUmriss(ox, oy, bq, k = 1, ef, e / 4, Math.Min(eQuer / 4, d), Math.Min(eQuer / 10, bq)))
            Next
            If FhOben Then
                field_Fh_Box(i) = Ecke(0)
                field_Ft_Box(i) = Ecke(1)
            Else
                field_Fh_Box(i) = Ecke(1)
                field_Ft_Box(i) = Ecke(0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fügt das Rechteck x1..x2 / y1..y2 (in m, Richtungskoordinaten) als Pixel ab (ox, oy) hinzu;
    ''' ein leeres Rechteck bleibt weg, so dass der Pfad leer bleibt.
    ''' </summary>
    Private Sub Rechteck(ByVal p As GraphicsPath, ByVal ox As Single, ByVal oy As Single, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        If x2 <= x1 Or y2 <= y1 Then Exit Sub
        p.AddRectangle(New RectangleF(ox + x1 * massstab, oy + y1 * massstab, (x2 - x1) * massstab, (y2 - y1) * massstab))
    End Sub

    ''' <summary>
    ''' Umriss der Vereinigung zweier Rechtecke an der oberen (unten = False) oder unteren linken
    ''' Ecke: w1 x h1 (eigener F-Bereich) und w2 x h2 (F-Bereich der Querrichtung), in m.
    ''' </summary>
    Private Function EckUmriss(ByVal ox As Single, ByVal oy As Single, ByVal bq As Single, ByVal unten As Boolean, ByVal w1 As Single, ByVal h1 As Single, ByVal w2 As Single, ByVal h2 As Single) As PointF()
        Dim pkt As New List(Of PointF)
        Dim wMax As Single = Math.Max(w1, w2)
        Dim hMax As Single = Math.Max(h1, h2)
        If (w1 >= w2 And h1 >= h2) Or (w2 >= w1 And h2 >= h1) Then
            pkt.AddRange({New PointF(0, 0), New PointF(wMax, 0), New PointF(wMax, hMax), New PointF(0, hMax)})
        ElseIf w2 > w1 Then
            pkt.AddRange({New PointF(0, 0), New PointF(w2, 0), New PointF(w2, h2), New PointF(w1, h2), New PointF(w1, h1), New PointF(0, h1)})
        Else
            pkt.AddRange({New PointF(0, 0), New PointF(w1, 0), New PointF(w1, h1), New PointF(w2, h1), New PointF(w2, h2), New PointF(0, h2)})
        End If
        For k As Integer = 0 To pkt.Count - 1
            Dim y As Single = pkt(k).Y
            If unten Then y = bq - y
            pkt(k) = New PointF(ox + pkt(k).X * massstab, oy + y * massstab)
        Next
        Return pkt.ToArray
    End Function

    ''' <summary>
    ''' Dreht die Bereiche der Richtung i um i * 90° (im Uhrzeigersinn) um die Grundrissmitte:
    ''' aus "von links" wird "von oben", "von rechts" und "von unten". Die Bereiche von Vordach
    ''' und freistehendem Dach liegen schon richtig.
    ''' </summary>
    Private Sub rotWindrichtungen()
        If LastGenWind.Sonderfall_Dachform Then Exit Sub
        Dim mitte As PointF = getMidPointF(gebRect)
        For i As Integer = 1 To 3
            Dim m As New Matrix
            m.RotateAt(i * 90, mitte)
            For Each p As GraphicsPath In New GraphicsPath() {field_Fh(i), field_Ft(i), field_G(i), field_H(i), field_I(i), field_J(i), field_G_Box(i), field_Fh_Box(i), field_Ft_Box(i)}
                p.Transform(m)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Maßketten je Richtung aus den Bereichsgrenzen: die Kette quer zum Wind liegt auf der
    ''' angeströmten Seite, die andere oben bzw. links; gegenüber stehen die Gebäudemaße B und L.
    ''' Die Überlagerung bemaßt die Randbereiche F und G aller Richtungen.
    ''' </summary>
    Private Sub calcBemassung()
        Const Abst As Single = 20
        Dim geb As RectangleF = getBounds(gebRect)
        bemPfeileAll = New List(Of BemPfeil)
        bemPfeile0 = New List(Of BemPfeil)
        bemPfeile90 = New List(Of BemPfeil)
        bemPfeile180 = New List(Of BemPfeil)
        bemPfeile270 = New List(Of BemPfeil)
        Dim listen As List(Of BemPfeil)() = {bemPfeile0, bemPfeile90, bemPfeile180, bemPfeile270}

        For i As Integer = 0 To 4
            Dim pfade As New List(Of GraphicsPath)
            If i < 4 Then
                pfade.AddRange({field_Fh(i), field_Ft(i), field_G(i), field_H(i), field_I(i), field_J(i)})
            Else
                For k As Integer = 0 To 3
                    pfade.AddRange({field_G_Box(k), field_Fh_Box(k), field_Ft_Box(k)})
                Next
            End If
            Dim xs As New List(Of Single)({geb.Left, geb.Right})
            Dim ys As New List(Of Single)({geb.Top, geb.Bottom})
            For Each p As GraphicsPath In pfade
                If p.PointCount > 0 Then
                    Dim r As RectangleF = getBounds(p)
                    xs.AddRange({r.Left, r.Right})
                    ys.AddRange({r.Top, r.Bottom})
                End If
            Next
            Dim xOben As Boolean = (i <> 3)
            Dim yLinks As Boolean = (i <> 2)
            Dim liste As List(Of BemPfeil) = bemPfeileAll
            If i < 4 Then liste = listen(i)

            Dim yKette As Single = If(xOben, geb.Top - Abst, geb.Bottom + Abst)
            Dim xKette As Single = If(yLinks, geb.Left - Abst, geb.Right + Abst)
            Kette(liste, xs, yKette, True)
            Kette(liste, ys, xKette, False)
            Kette(liste, New List(Of Single)({geb.Left, geb.Right}), If(xOben, geb.Bottom + Abst, geb.Top - Abst), True)
            Kette(liste, New List(Of Single)({geb.Top, geb.Bottom}), If(yLinks, geb.Right + Abst, geb.Left - Abst), False)
        Next
    End Sub

    ''' <summary>
    ''' Hängt für die sortierten Grenzen eine Kette von Maßpfeilen an (waagrecht auf Höhe lage bzw.
    ''' senkrecht bei x = lage). Pfadpunkte 0/1 und 4/5 sind die Begrenzungsstriche, 2/3 die Maßlinie.
    ''' </summary>
    Private Sub Kette(ByVal liste As List(Of BemPfeil), ByVal grenzen As List(Of Single), ByVal lage As Single, ByVal waagrecht As Boolean)
        grenzen.Sort()
        Dim a As Single = grenzen(0)
        For k As Integer = 1 To grenzen.Count - 1
            Dim z As Single = grenzen(k)
            If z - a < 0.5 Then Continue For
            Dim p As New GraphicsPath
            If waagrecht Then
                p.AddLine(a, lage - 4, a, lage + 4)
                p.StartFigure()
                p.AddLine(a, lage, z, lage)
                p.StartFigure()
                p.AddLine(z, lage - 4, z, lage + 4)
            Else
                p.AddLine(lage - 4, a, lage + 4, a)
                p.StartFigure()
                p.AddLine(lage, a, lage, z)
                p.StartFigure()
                p.AddLine(lage - 4, z, lage + 4, z)
            End If
            liste.Add(New BemPfeil(p, (z - a) / massstab, waagrecht, True, True))
            a = z
        Next
    End Sub
#End Region

#Region "Grafik-Hilfen"
    ''' <summary>
    ''' Wendet m_MatrixMain (Verschieben) auf alle gezeichneten Pfade an.
    ''' </summary>
    Private Sub transformAnwenden()
        Dim pfade As New List(Of GraphicsPath)({gebRect, gebFirst, schnittLine, schnittTraeger, schnittBezPunkt})
        pfade.AddRange(field_Fh) : pfade.AddRange(field_Ft) : pfade.AddRange(field_G)
        pfade.AddRange(field_H) : pfade.AddRange(field_I) : pfade.AddRange(field_J)
        pfade.AddRange(field_G_Box) : pfade.AddRange(field_Fh_Box) : pfade.AddRange(field_Ft_Box)
        pfade.AddRange(schnittBoxes)
        For Each liste As List(Of BemPfeil) In New List(Of BemPfeil)() {bemPfeileAll, bemPfeile0, bemPfeile90, bemPfeile180, bemPfeile270}
            For Each pPfeil As BemPfeil In liste
                pfade.Add(pPfeil.p_Pfeil)
            Next
        Next
        For Each p As GraphicsPath In pfade
            If p IsNot Nothing Then p.Transform(m_MatrixMain)
        Next
    End Sub

    ''' <summary>
    ''' Verwirft Verschiebung, Zoom, Schnitt, Umrissmodus und Bemaßung vor einem neuen EingabeIni.
    ''' </summary>
    Private Sub resetGraphic()
        m_MatrixMain = New Matrix
        m_MatrixGraphics = New Matrix
        zoom_Status = 0
        moveStart_X = 0
        moveStart_Y = 0
        rotStart_X = 0
        isBoxed = False
        isGeschnitten = False
        schnittLine = New GraphicsPath
        schnittTraeger = New GraphicsPath
        schnittBezPunkt = New GraphicsPath
        schnittBoxes = New GraphicsPath() {}
        schnittResult_Bez = New String() {}
        schnittAnzHit = -1
        gebRect = New GraphicsPath
        gebFirst = New GraphicsPath
        bemPfeileAll = New List(Of BemPfeil)
        bemPfeile0 = New List(Of BemPfeil)
        bemPfeile90 = New List(Of BemPfeil)
        bemPfeile180 = New List(Of BemPfeil)
        bemPfeile270 = New List(Of BemPfeil)
    End Sub

    ''' <summary>Mitte der Umgrenzung; ein leerer Pfad ergibt (0, 0).</summary>
    Private Function getMidPointF(ByVal p As GraphicsPath) As PointF
        If p.PointCount = 0 Then Return New PointF(0, 0)
        Dim r As RectangleF = p.GetBounds()
        Return New PointF(r.Left + r.Width / 2, r.Top + r.Height / 2)
    End Function

    Private Function getBounds(ByVal p As GraphicsPath) As RectangleF
        Return p.GetBounds()
    End Function

    ''' <summary>Schraffur zur Bereichsbezeichnung (brushField: I, H, G, Fh, Ft).</summary>
    Private Function getBoxBrush(ByVal bez As String) As Brush
        If bez Is Nothing Then bez = ""
        If bez.StartsWith("Ft") Then Return brushField(4)
        If bez.StartsWith("F") Then Return brushField(3)
        If bez.StartsWith("G") Then Return brushField(2)
        If bez.StartsWith("H") Then Return brushField(1)
        If bez.StartsWith("J") Then Return brushJ
        Return brushField(0)
    End Function

    ''' <summary>
    ''' Vordach und freistehendes Dach: die Bereiche der Richtung 0 (in allen Richtungen gleich),
    ''' schraffiert und umrandet, die Bezeichnung in der Mitte des größten Teils.
    ''' </summary>
    Private Sub SonderBereicheZeichnen()
        Dim Pfade() As GraphicsPath = {field_Fh(0), field_Ft(0), field_G(0), field_H(0), field_I(0), field_J(0)}
        Dim Pinsel() As Brush = {brushFh, brushFt, brushG, brushH, brushI, brushJ}
        Dim Bez() As String = {field_Fh_Bez(0), field_Ft_Bez(0), field_G_Bez(0), field_H_Bez(0), field_I_Bez(0), field_J_Bez(0)}
        For k As Integer = 0 To 5
            ' Before the first timer tick a new screen has no paths yet.
            If Pfade(k) Is Nothing OrElse Pfade(k).PointCount = 0 Then Continue For
            g.FillPath(Pinsel(k), Pfade(k))
            g.DrawPath(New Pen(rahmen_Farbe), Pfade(k))
            ' Jedes Rechteck ist ein Teilpfad.
            Dim Teile As New GraphicsPathIterator(Pfade(k))
            Dim Teil As New GraphicsPath
            Dim Groesster As RectangleF = RectangleF.Empty
            Do While Teile.NextSubpath(Teil, True) > 0
                If Teil.GetBounds().Width * Teil.GetBounds().Height > Groesster.Width * Groesster.Height Then Groesster = Teil.GetBounds()
            Loop
            drawFeldBeschriftung(New PointF(Groesster.X + Groesster.Width / 2, Groesster.Y + Groesster.Height / 2), Bez(k))
        Next
    End Sub

    ''' <summary>True, wenn die G-Bereiche aller vier Richtungen gleich bezeichnet sind.</summary>
    Private Function sameG() As Boolean
        For i As Integer = 1 To 3
            If field_G_Bez(i) <> field_G_Bez(0) Then Return False
        Next
        Return True
    End Function

    ''' <summary>True, wenn alle F-Bereiche (Fh und Ft) aller vier Richtungen gleich bezeichnet sind.</summary>
    Private Function sameF() As Boolean
        For i As Integer = 0 To 3
            If field_Fh_Bez(i) <> field_Fh_Bez(0) Or field_Ft_Bez(i) <> field_Fh_Bez(0) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Zahl im Text (Str-Format, Punkt als Dezimalzeichen) auf Min..Max begrenzt und mit
    ''' Nachkomma Stellen ausgegeben; ein leerer Text gilt als Ersatzwert.
    ''' </summary>
    Private Function EingabeKontrolle(ByVal Eingabe As String, ByVal Min As Double, ByVal Max As Double, ByVal Nachkomma As Integer, ByVal Ersatzwert As Double) As String
        Dim Wert As Double = Ersatzwert
        If Trim(Eingabe) <> "" Then Wert = Val(Eingabe)
        If Wert < Min Then Wert = Min
        If Wert > Max Then Wert = Max
        Return Math.Round(Wert, Nachkomma).ToString("F" & Nachkomma)
    End Function
#End Region

End Class
