' Provides text and table output for printing: SmartPrintBedarf parses inline markers (&$, &# and
' &* for a single character with a special font or offset, &_ … _& for underlining) into styled
' segments, and then either measures them or wraps and draws them. SmartPrint, Bruch and
' DruckeTabelle all narrow EinzugLinks/EinzugRechts to a box, call SmartPrint, and afterwards
' restore the saved indents and DruckFont. DruckTabIni must run before DruckeTabelle, since it
' sizes strTabelle's arrays and sets its column widths. The two page-initialisation routines draw
' a header (plus a footer in one of them), shrink Druckbereich, and set X and Y to the start of
' the body.
Imports System.Drawing.Printing
Imports System.Drawing.Font

Partial Module Drucken

    ''' <summary>
    ''' Sizes strTabelle for nZeilen × nSpalten cells; all loops here and in DruckeTabelle start at
    ''' index 1, so row and column 0 of the arrays stay unused. nUeberschriften counts the header
    ''' rows grouped under a double rule, and nFettzeilen counts the leading rows printed bold.
    ''' </summary>
    Private Sub DruckTabIni(ByVal nZeilen As Integer, ByVal nSpalten As Integer, Optional ByVal nUeberschriften As Integer = 2, Optional ByVal nFettzeilen As Integer = 1)
        strTabelle.nSpalten = nSpalten
        strTabelle.nZeilen = nZeilen
        ReDim strTabelle.Spaltenbreite(strTabelle.nSpalten)
        ReDim strTabelle.Inhalt(strTabelle.nZeilen, strTabelle.nSpalten)
        strTabelle.nUeberschriften = nUeberschriften
        strTabelle.nFettzeilen = nFettzeilen

        ' A width of 0 marks a column whose width DruckeTabelle computes from its contents; a
        ' caller can set a nonzero width after this call to fix it.
        For Spalte As Integer = 1 To strTabelle.nSpalten
            strTabelle.Spaltenbreite(Spalte) = 0
        Next

        'Zeichen am Anfang von prinzipiell leeren Zellen
        For Spalte As Integer = 1 To strTabelle.nSpalten
            For Zeile As Integer = 1 To strTabelle.nZeilen
                ' Every cell starts as the text ";-(", which is printed as is if the caller never
                ' fills that cell.
                strTabelle.Inhalt(Zeile, Spalte) = ";-("
            Next Zeile
        Next Spalte
    End Sub

    Private Sub DruckeTabelle()
        ' Asks CheckPlatz for room for all rows at once, nZeilen row heights of HoehenFaktor plus
        ' half a line.
        CheckPlatz(strTabelle.nZeilen * HoehenFaktor + 0.5)
        ' Y, the indents and DruckFont are saved because the loops below overwrite them for each
        ' cell; they are restored at the end.
        Dim SkalY As Single = Y
        Dim SkalEL As Single = EinzugLinks
        Dim SkalER As Single = EinzugRechts
        Dim TabFont As Font = DruckFont
        Dim yUnten As Single

        'Spaltenbreite berechnen nur falls nicht vorgegeben
        For Spalte As Integer = 1 To strTabelle.nSpalten
            ' Auto width: each cell is measured with SmartPrintBedarf in the font it will be
            ' printed in (bold for the first nFettzeilen rows, plain if the bold font can't be
            ' created), and the widest value plus 6 becomes the column width; e.g. cells 40, 54
            ' and 31 wide give 60.
            If strTabelle.Spaltenbreite(Spalte) = 0 Then
                Dim Sbreite As Single = 0

                For Zeile As Integer = 1 To strTabelle.nZeilen
                    If Zeile <= strTabelle.nFettzeilen Then
                        Try
                            DruckFont = New Font(TabFont.Name, TabFont.Size, FontStyle.Bold)
                        Catch ex As Exception
                            DruckFont = TabFont
                        End Try
                    Else
                        DruckFont = TabFont
                    End If
                    Dim Breite As Single = SmartPrintBedarf(strTabelle.Inhalt(Zeile, Spalte))
                    If Breite > Sbreite Then Sbreite = Breite
                Next
                strTabelle.Spaltenbreite(Spalte) = Sbreite + 6
            End If
        Next

        ' Shifts down by half the extra row height so the text sits centred in rows taller than
        ' one line; with HoehenFaktor 1.5 this is 0.25 before the rows and the matching -0.25
        ' after them.
        Vorschub((HoehenFaktor - 1) / 2)
        'Tabelle drucken
        For Zeile As Integer = 1 To strTabelle.nZeilen
            If Zeile <= strTabelle.nFettzeilen Then
                Try
                    DruckFont = New Font(TabFont.Name, TabFont.Size, FontStyle.Bold)
                Catch ex As Exception
                    DruckFont = TabFont
                End Try
            Else
                DruckFont = TabFont
            End If

            For Spalte As Integer = 1 To strTabelle.nSpalten
                ' Each column's box starts at the left indent plus the widths of all earlier
                ' columns, and EinzugRechts is chosen so the width SmartPrint lays out in equals
                ' the column width; widths 60 and 80 give column 2 EinzugLinks = SkalEL + 60 and
                ' an available width of 80.
                EinzugLinks = SkalEL
                For i As Integer = 1 To Spalte - 1
                    EinzugLinks = EinzugLinks + strTabelle.Spaltenbreite(i)
                Next
                EinzugRechts = Druckbereich.Width - EinzugLinks - strTabelle.Spaltenbreite(Spalte)
                ' Centred, without a line feed and single-line, so a long cell never wraps and the
                ' row advance stays under this loop's control.
                SmartPrint(strTabelle.Inhalt(Zeile, Spalte), AusrichtungsTyp.AusrichtungZentriert, False, True)
            Next Spalte

            ' Adds an extra 0.2 gap after the last header row; the horizontal rule pass below adds
            ' the same 0.2, so its double rule lands in this gap.
            If Zeile = strTabelle.nUeberschriften Then
                Vorschub(0.2)
            End If
            Vorschub(HoehenFaktor)
        Next Zeile
        Vorschub(-(HoehenFaktor - 1) / 2)
        yUnten = Y

        'Vertikallinien
        EinzugLinks = Druckbereich.X + SkalEL
        ' EinzugLinks temporarily holds an absolute x coordinate (Druckbereich.X added) because
        ' DrawLine is called directly; nSpalten+1 vertical lines run from the saved top to yUnten,
        ' and they are drawn only when AktSeite equals SeitenNr.
        For Spalte As Integer = 0 To strTabelle.nSpalten
            If Spalte > 0 Then
                EinzugLinks = EinzugLinks + strTabelle.Spaltenbreite(Spalte)
            End If
            'Nur wenn auf dieser Seite
            If (AktSeite = SeitenNr) Then g.DrawLine(Pens.Black, EinzugLinks, SkalY, EinzugLinks, yUnten)
        Next

        EinzugLinks = SkalEL
        ' Rewinds Y to the table top to draw nZeilen+1 horizontal rules at row boundaries, without
        ' the half-row text offset.
        Y = SkalY
        For Zeile As Integer = 1 To strTabelle.nZeilen + 1
            ' Rows 2 to nUeberschriften get no rule, so the header rows read as one block; below
            ' the last header row a second rule 0.2 lower forms a double line. With
            ' nUeberschriften 2, rules are drawn above row 1 and a double rule above row 3.
            If Zeile > 1 And Zeile <= strTabelle.nUeberschriften Then
            Else
                HLinie()
                If Zeile - 1 = strTabelle.nUeberschriften Then
                    Vorschub(0.2)
                    HLinie()
                End If
            End If
            Vorschub(HoehenFaktor)
        Next

        ' Restores the font and indents saved at the start, because the cell loop left them set
        ' for the last cell.
        DruckFont = TabFont
        EinzugLinks = SkalEL
        EinzugRechts = SkalER
    End Sub

    ''' <summary>
    ''' Prints strZaehler over strNenner as a fraction starting at the current X.
    ''' </summary>
    Private Sub Bruch(ByVal strZaehler As String, ByVal strNenner As String)
        Call CheckPlatz(1.6)
        Dim SkalEL As Single = EinzugLinks
        Dim SkalER As Single = EinzugRechts
        ' The box starts at X, taken relative to Druckbereich, and is as wide as the wider of the
        ' two texts plus 6; EinzugRechts is set so the available width equals exactly that.
        EinzugLinks = X - Druckbereich.X
        Dim ZaehlerBreite As Single = SmartPrintBedarf(strZaehler)
        Dim NennerBreite As Single = SmartPrintBedarf(strNenner)
        If NennerBreite > ZaehlerBreite Then ZaehlerBreite = NennerBreite
        ZaehlerBreite += 6
        EinzugRechts = Druckbereich.Width - EinzugLinks - ZaehlerBreite
        ' The vertical moves sum to zero (0.5 - 1.1 + 1.2 - 0.6), so Y ends where it started: the
        ' rule half a line down, the numerator above it and the denominator below it.
        Vorschub(0.5)               'Vorschub um Bruchstrich zu vermeiden
        Call HLinie()
        Call Vorschub(-1.1)
        Call SmartPrint(strZaehler, AusrichtungsTyp.AusrichtungZentriert, False, True)
        Call Vorschub(1.2)
        Call SmartPrint(strNenner, AusrichtungsTyp.AusrichtungZentriert, False, True)
        Vorschub(-0.6)             'Vorschub zurück
        ' Sets X to the right end of the fraction box so later output on the same line follows it.
        X = Druckbereich.X + EinzugLinks + ZaehlerBreite
        EinzugLinks = SkalEL
        EinzugRechts = SkalER
    End Sub

    ''' <summary>
    ''' Prints by calling SmartPrintBedarf with OhneDruck False and discards the returned width.
    ''' </summary>
    Private Sub SmartPrint(ByVal strText As String, _
                           Optional ByVal Ausrichtung As AusrichtungsTyp = AusrichtungsTyp.AusrichtungLinks, _
                           Optional ByVal Zeilenwechsel As Boolean = True, _
    Optional ByVal Einzeilig As Boolean = False)
        Dim dummy As Single = SmartPrintBedarf(strText, Ausrichtung, Zeilenwechsel, False, Einzeilig)
    End Sub

    ''' <summary>
    ''' Splits strText into segments, each with its own font and flags. With OhneDruck True it only
    ''' returns the summed segment widths; otherwise it wraps the segments into lines within
    ''' Druckbereich.Width minus both indents, draws them, advances Y and returns the width of the
    ''' widest line. The work arrays hold indices up to 1000 and are used from index 1.
    ''' </summary>
    Private Function SmartPrintBedarf(ByVal strText As String, _
                                 Optional ByVal Ausrichtung As AusrichtungsTyp = AusrichtungsTyp.AusrichtungLinks, _
                                 Optional ByVal Zeilenwechsel As Boolean = True, _
                                 Optional ByVal OhneDruck As Boolean = True, _
        Optional ByVal Einzeilig As Boolean = False) _
    As Single
        Dim i, j, k, m As Integer
        Dim Neustarts As Integer
        Dim iWO, iWU As Integer
        Dim strNeu As String = strText
        Dim sx As Single ' position
        Dim Platz As Single
        Dim Durchlauf As Integer
        Dim AnzZeilen As Integer
        Dim DruckFontNeu As System.Drawing.Font
        Dim Text(1000) As Single
        Dim TextZeile(1000) As Integer
        Dim TextIst(1000) As Integer
        Dim RowTxt(1000) As String
        Dim TextFont(1000) As System.Drawing.Font
        Dim Unterstreichen(1000) As Boolean
        Dim Fett(1000) As Boolean
        Dim Zeilenende(1000) As Boolean
        Dim sf As StringFormat
        Dim Layout_Rectangle As System.Drawing.RectangleF
        Dim BerechnungsReturn As Single


        ReDim Text(1000)
        ReDim TextZeile(1000)
        ReDim TextIst(1000)
        ReDim RowTxt(1000)
        ReDim TextFont(1000)
        ReDim Unterstreichen(1000)
        ReDim Fett(1000)
        ReDim Zeilenende(1000)

        sf = New StringFormat()
        sf.Alignment = StringAlignment.Near
        sf.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        sf.Trimming = StringTrimming.None

        k = 1

        'Sonderfunktionen erkennen
        For i = 1 To 100
            Dim TypNr As Integer = 1
            Dim TxStart As Integer = InStr(strNeu, "&$")

            If InStr(strNeu, "&#") Then
                If TxStart = 0 Or InStr(strNeu, "&#") < TxStart Then
                    TxStart = InStr(strNeu, "&#")
                    TypNr = 2
                End If
            End If

            If InStr(strNeu, "&*") Then
                If TxStart = 0 Or InStr(strNeu, "&*") < TxStart Then
                    TxStart = InStr(strNeu, "&*")
                    TypNr = 3
                End If
            End If

            If TxStart = 0 Then     'keine Sonderfunktion mehr vorhanden
                TextFont(k) = DruckFont
                Unterstreichen(k) = False
                Fett(k) = False
                RowTxt(k) = strNeu
                Exit For
            ElseIf TxStart = 1 Then    'Sonderfunktion gefunden
                Select Case TypNr
                    ' &$ prints its character in the Symbol font. &# uses a font 2 points smaller
                    ' and sets the Unterstreichen flag, while &* uses the same smaller font and
                    ' sets Fett. The flags only shift Y at draw time, and a failed font creation
                    ' falls back to DruckFont.
                    Case 1          ' Symbolfont 
                        Try
                            DruckFontNeu = New Font("Symbol", DruckFont.Size)
                        Catch ex As Exception
                            DruckFontNeu = DruckFont
                        End Try
                        TextFont(k) = DruckFontNeu
                        Unterstreichen(k) = False
                        Fett(k) = False
                    Case 2          ' Hochstellungen 
                        Try
                            DruckFontNeu = New Font(DruckFont.Name, DruckFont.Size - 2)
                        Catch ex As Exception
                            DruckFontNeu = DruckFont
                        End Try
                        TextFont(k) = DruckFontNeu
                        Unterstreichen(k) = True
                        Fett(k) = False
                    Case 3          ' Tiefstellungen
                        Try
                            DruckFontNeu = New Font(DruckFont.Name, DruckFont.Size - 2)
                        Catch ex As Exception
                            DruckFontNeu = DruckFont
                        End Try
                        TextFont(k) = DruckFontNeu
                        Unterstreichen(k) = False
                        Fett(k) = True
                End Select
                ' Exactly one character after the two-character marker is taken, and all three
                ' characters are removed from the rest.
                RowTxt(k) = Mid(strNeu, 3, 1)
                strNeu = Right(strNeu, Len(strNeu) - 3)
            Else            'also Sonderfunktion ab TxStart-1 NICHT starten
                TextFont(k) = DruckFont
                Unterstreichen(k) = False
                Fett(k) = False
                ' A marker further in is not handled in this pass; the text before it becomes a
                ' plain segment, and the next pass sees the marker at position 1.
                RowTxt(k) = Left(strNeu, TxStart - 1)
                strNeu = Right(strNeu, Len(strNeu) - (TxStart - 1))
            End If
            k = k + 1

        Next

        'Unterstreichungsanfang/-ende umsetzen
        For i = 1 To k
            strNeu = RowTxt(i)
            iWO = InStr(strNeu, "&_")
            iWU = InStr(strNeu, "_&")
            If iWO Then
                ' If the closing marker is missing or comes before the opening one, a message is
                ' shown and the function is left without printing.
                If iWU < iWO Then
                    MessageBox.Show("Sub SmartPrint: nicht gefundenes Unterstreichungsende!")
                    GoTo AusgangK
                ElseIf iWO = 1 Then
                    'Bereich beginnt am Anfang
                    If iWU = (Len(strNeu) - 1) Then
                        'kompletter Bereich ist zu unterstreichen
                        RowTxt(i) = Mid(strNeu, 3, Len(strNeu) - 4)
                        Try
                            TextFont(i) = New Font(TextFont(i).Name, TextFont(i).Size, FontStyle.Underline)
                        Catch ex As Exception
                            TextFont(i) = TextFont(i)
                        End Try
                    Else
                        'Text nach Unterstreichung einfügen
                        k = k + 1
                        ' After the shift, slot i+1 holds the original segment's font and flags,
                        ' which the new pieces copy from.
                        For j = k To i + 1 Step -1
                            RowTxt(j) = RowTxt(j - 1)
                            TextFont(j) = TextFont(j - 1)
                            Unterstreichen(j) = Unterstreichen(j - 1)
                            Fett(j) = Fett(j - 1)
                        Next
                        RowTxt(i) = Mid(strNeu, 3, iWU - 3)
                        Try
                            TextFont(i) = New Font(TextFont(i + 1).Name, TextFont(i + 1).Size, FontStyle.Underline)
                        Catch ex As Exception
                            TextFont(i) = TextFont(i + 1)
                        End Try

                        RowTxt(i + 1) = Mid(strNeu, iWU + 2, Len(strNeu) - iWU)
                    End If
                Else
                    If iWU = (Len(strNeu) - 1) Then
                        'Text nach Unterstreichung einfügen
                        k = k + 1
                        For j = k To i + 1 Step -1
                            RowTxt(j) = RowTxt(j - 1)
                            TextFont(j) = TextFont(j - 1)
                            Unterstreichen(j) = Unterstreichen(j - 1)
                            Fett(j) = Fett(j - 1)
                        Next
                        RowTxt(i) = Left(strNeu, iWO - 1)
                        TextFont(i) = TextFont(i + 1)
                        RowTxt(i + 1) = Mid(strNeu, iWO + 2, Len(strNeu) - iWO - 3)
                        Try
                            TextFont(i + 1) = New Font(TextFont(i + 1).Name, TextFont(i + 1).Size, FontStyle.Underline)
                        Catch ex As Exception
                            TextFont(i + 1) = TextFont(i + 1)
                        End Try
                    Else
                        ' Text nach Unterstreichungsende einfügen 
                        k = k + 2
                        ' After shifting by two, slot i+2 holds the original style that the
                        ' before-text, the underlined part and the after-text take over.
                        For j = k To i + 2 Step -1
                            RowTxt(j) = RowTxt(j - 2)
                            TextFont(j) = TextFont(j - 2)
                            Unterstreichen(j) = Unterstreichen(j - 2)
                            Fett(j) = Fett(j - 2)
                        Next
                        RowTxt(i) = Left(strNeu, iWO - 1)
                        TextFont(i) = TextFont(i + 2)
                        RowTxt(i + 1) = Mid(strNeu, iWO + 2, iWU - iWO - 2)
                        Try
                            TextFont(i + 1) = New Font(TextFont(i + 2).Name, TextFont(i + 2).Size, FontStyle.Underline)
                        Catch ex As Exception
                            TextFont(i + 1) = TextFont(i + 2)
                        End Try
                        Unterstreichen(i + 1) = Unterstreichen(i)
                        Fett(i + 1) = Fett(i)
                        RowTxt(i + 2) = Mid(strNeu, iWU + 2, Len(strNeu) - iWU)
                    End If
                End If
            End If
        Next



        ' Measuring only: each segment's MeasureString width is passed through KorrBreite with its
        ' font and summed. No line breaking happens, so the result is the width as if on one line.
        If OhneDruck Then       ' Ohne Ausdruck Platzbedarf berechnen 
            Platz = 0
            For i = 1 To k
                BerechnungsReturn = g.MeasureString(RowTxt(i), TextFont(i), New PointF(0, 0), sf).Width
                'Schriftlage berechnen
                Platz += KorrBreite(BerechnungsReturn, TextFont(i))
            Next
            SmartPrintBedarf = Platz
            Exit Function
        End If

        For i = 1 To k
            Zeilenende(i) = False
        Next

        ' The available width between the indents, used by both wrapping and alignment.
        Platz = Druckbereich.Width - EinzugLinks - EinzugRechts

        'Einfügen von Zeilenwechsel
L20:    j = 0
        sx = 0
        AnzZeilen = 1
        For i = 1 To k
            BerechnungsReturn = g.MeasureString(RowTxt(i), TextFont(i), New PointF(0, 0), sf).Width
            sx = sx + BerechnungsReturn
            TextZeile(i) = AnzZeilen
            ' TextZeile is set before the counter advances, so a segment flagged in Zeilenende stays on
            ' the current line and the next segment starts a new one.
            If Zeilenende(i) Then
                AnzZeilen = AnzZeilen + 1
                sx = 0
            End If


            If sx > Platz And Not Einzeilig Then    'Text zu lang und nicht einzeilig ==> Zeilenumbruch
                ' Einfügen von Zeilenwechsel
                GoTo L25
            End If
        Next
        GoTo L47
' Scans the overflowing segment backwards for a space at which the text before it still fits; the
' space itself is dropped, the rest moves into a new segment i+1 and Zeilenende(i) ends the line, then
' line assignment restarts from scratch at L20.
L25:    m = Len(RowTxt(i))
L30:    'Suche letzter Text der in Zeile passt
        If Mid(RowTxt(i), m, 1) = " " Then
            ' E.g. with Platz 100, sx 120 and the segment "aaa bbb", the space at m = 4 leaves 120
            ' minus the width of "bbb" (say 40), which is 80 and fits, so "aaa" ends the line and
            ' "bbb" starts the next one.
            If sx - g.MeasureString(Right(RowTxt(i), Len(RowTxt(i)) - m), TextFont(i), New PointF(0, 0), sf).Width <= Platz Then       ' Text zu lang , einfügen 
                k += 1
                For j = k To (i + 2) Step -1
                    RowTxt(j) = RowTxt(j - 1)
                    TextFont(j) = TextFont(j - 1)
                    Unterstreichen(j) = Unterstreichen(j - 1)
                    Fett(j) = Fett(j - 1)
                    Zeilenende(j) = False
                Next
                RowTxt(i + 1) = Right(RowTxt(i), Len(RowTxt(i)) - m)
                TextFont(i + 1) = TextFont(i)
                Unterstreichen(i + 1) = Unterstreichen(i)
                Fett(i + 1) = Fett(i)
                Zeilenende(i + 1) = False

                RowTxt(i) = Left(RowTxt(i), m - 1)
                Zeilenende(i) = True

                GoTo L20
            End If
        End If
        ' When the segment has no usable space, the line is ended after the previous segment
        ' instead, so the whole segment moves to the next line. Neustarts counts these restarts
        ' across the call; at 1000 a message is shown and nothing is drawn.
        If m = 1 Then       'einzeilig
            Zeilenende(i - 1) = True
            Neustarts += 1
            If Neustarts = 1000 Then
                MessageBox.Show("Sub SmartPrint: Text zu lang!")
                GoTo AusgangK
            End If
            GoTo L20
        End If
        m -= 1
        GoTo L30
L47:
        'Text und Zeilenwechsel eingebaut, Text ausdrucken
        For i = 1 To k
            BerechnungsReturn = g.MeasureString(RowTxt(i), TextFont(i), New PointF(0, 0), sf).Width
            Text(i) = KorrBreite(BerechnungsReturn, TextFont(i))
        Next
        'Ende Zeilenwechsel eingebaut
        Call CheckPlatz(AnzZeilen)
        Dim Hoehe As Single = 0
        ' For each line, the segment widths are summed into sx, the largest sum is kept as the
        ' return value, and X is set by the alignment; centred with Platz 400, sx 100 and
        ' EinzugLinks 20 gives X = Druckbereich.X + 170.
        For Durchlauf = 1 To AnzZeilen
            sx = 0
            For i = 1 To k
                If TextZeile(i) = Durchlauf Then sx = sx + Text(i)
            Next i
            If sx > Hoehe Then Hoehe = sx

            'Ausrichtung
            Select Case Ausrichtung
                Case AusrichtungsTyp.AusrichtungZentriert
                    X = Druckbereich.X + EinzugLinks + ((Platz - sx) / 2)
                Case AusrichtungsTyp.AusrichtungLinks
                    X = Druckbereich.X + EinzugLinks
                Case AusrichtungsTyp.AusrichtungRechts
                    X = Druckbereich.X + EinzugLinks + (Platz - sx)
                Case 0
            End Select

            For i = 1 To k
                If TextZeile(i) = Durchlauf Then

                    ' ausdrucken
                    Dim SkalY As Single
                    ' Unterstreichen moves Y by 0.3 ZeilenHoehe and Fett by -0.1 ZeilenHoehe for
                    ' this segment only; SkalY keeps the earlier Y, which is restored after
                    ' drawing.
                    If Unterstreichen(i) Then
                        SkalY = Y
                        Y += 0.1 * ZeilenHoehe + 0.2 * ZeilenHoehe
                    End If
                    If Fett(i) Then
                        SkalY = Y
                        Y -= 0.1 * ZeilenHoehe
                    End If
                    sx = Text(i)
                    ' Höhe des Zeichensatzes bestimmen
                    Dim GroesseX As SizeF = g.MeasureString("X", DruckFont)
                    Dim zhoehe As Single = GroesseX.Height
                    Dim indenty As Single = 0.2 * DruckFont.Size ^ 1.1

                    Layout_Rectangle = New System.Drawing.RectangleF(X - indenty, Y, sx * 10, zhoehe)
                    ' Seite drucken, falls notwendig
                    If AktSeite = SeitenNr Then g.DrawString(RowTxt(i), TextFont(i), System.Drawing.Brushes.Black, Layout_Rectangle, sf)
                    If Unterstreichen(i) Or Fett(i) Then Y = SkalY
                    X += sx
                End If
            Next i
            ' Every line after the first is preceded by a line feed; after the last line one
            ' follows only if Zeilenwechsel is True, which lets table cells and fractions keep Y
            ' unchanged.
            If Durchlauf < AnzZeilen Or Zeilenwechsel Then
                Vorschub(1)
            End If
        Next Durchlauf
        SmartPrintBedarf = Hoehe

AusgangK:
    End Function

    ''' <summary>
    ''' Draws the page header: a rule 2 line heights below the top, an embedded logo bitmap scaled
    ''' to 1.9 line heights high, and a text line at 2 line heights with a program label on the left
    ''' and today's date on the right. X and Y then point to the body start, KopfHoehe (4 line
    ''' heights) below the top.
    ''' </summary>
    Private Sub HardlockDruckSeiteInitialisieren()
        Dim LayoutRechteck As System.Drawing.RectangleF
        Dim pic As Image
        Dim iRelationsbreite As Integer
        Dim iRelationsHoehe As Integer
        Dim iAbzugUnten As Integer
        Dim sf As StringFormat

        sf = New StringFormat()
        KopfHoehe = Convert.ToInt32((ZeilenHoehe * 4)) 'KopfHoehe initialisiert
        iAbzugUnten = Convert.ToInt32(ZeilenHoehe * 0.1)
        X = Druckbereich.X
        Y = Druckbereich.Y
        ' Druckbereich.Height itself is reduced by 0.1 line height, so all later code that reads
        ' it sees the smaller area.
        Druckbereich.Height = Druckbereich.Height - iAbzugUnten

        ' Linie setzen
        g.DrawLine(New Pen(Color.Black), Druckbereich.X, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)), Druckbereich.X + Druckbereich.Width, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)))
        ' LOGO einfuegen aus eingebetteter Ressource
        pic = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("LastGen.Logo.bmp"))

        'relative Anpassung des LOGOs
        iRelationsHoehe = CInt(ZeilenHoehe * 1.9)
        ' The width keeps the bitmap's aspect ratio: a 200×100 image with ZeilenHoehe 20 is drawn
        ' 38 high and 76 wide.
        iRelationsbreite = iRelationsHoehe * pic.Width / pic.Height
        g.DrawImage(pic, X, Y, iRelationsbreite, iRelationsHoehe)
        pic.Dispose()
        ' Position des Ausdrucktextes definieren
        LayoutRechteck = New System.Drawing.RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y + (ZeilenHoehe * 2)), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))

        ' Schreiben von Datum und Version
        sf.Alignment = StringAlignment.Near
        g.DrawString("LastGen V.3.9.0 (04/2024)", DruckFont, Brushes.Black, LayoutRechteck, sf)
        sf.Alignment = StringAlignment.Far
        g.DrawString(Date.Now.ToShortDateString, DruckFont, Brushes.Black, LayoutRechteck, sf)

        'Schreib- und Seitenposition auf "NeZeile" setzen
        X = Druckbereich.X
        Y = Druckbereich.Y + KopfHoehe
    End Sub

    Private Sub KurzDruckSeiteInitialisieren()
        Dim LayoutRechteck As System.Drawing.RectangleF
        Dim pic As System.Drawing.Image
        Dim Relationsbreite As Integer
        Dim RelationsHoehe As Integer
        Dim AbzugUnten As Integer
        Dim sf As StringFormat

        sf = New StringFormat()
        KopfHoehe = Convert.ToInt32(ZeilenHoehe * 4) 'KopfHoehe initialisiert
        AbzugUnten = Convert.ToInt32(ZeilenHoehe * 2) 'Reserve für die Fußzeile 
        X = Druckbereich.X
        Y = Druckbereich.Y
        Druckbereich.Height -= AbzugUnten

        ' Linie setzen
        g.DrawLine(New Pen(Color.Black), Druckbereich.X, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)), Druckbereich.X + Druckbereich.Width, CInt(Druckbereich.Y + KopfHoehe - (2 * ZeilenHoehe)))
        ' Druckbereich.Height is already reduced here, so adding AbzugUnten back gives the
        ' original bottom edge; the rule sits one line height above it.
        g.DrawLine(New Pen(Color.Black), Druckbereich.X, CInt(Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe), Druckbereich.X + Druckbereich.Width, CInt(Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe))
        ' LOGO einfuegen aus eingebetteter Ressource
        pic = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("DaWa.Logo.bmp"))
        'relative Anpassung des LOGOs
        RelationsHoehe = CInt(ZeilenHoehe * 1.9)
        Relationsbreite = RelationsHoehe * pic.Width / pic.Height
        g.DrawImage(pic, X, Y, Relationsbreite, RelationsHoehe)
        pic.Dispose()
        ' Position des Ausdrucktextes definieren
        LayoutRechteck = New RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
        ' Hardlockinfo Projektinfo
        LayoutRechteck = New RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y + (ZeilenHoehe * 1)), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
        sf.Alignment = StringAlignment.Far
        ' The later assignment wins, so the project name is centred.
        sf.Alignment = StringAlignment.Center
        g.DrawString(Datei.LastGenDaten.Projekt, DruckFont, Brushes.Black, LayoutRechteck, sf)
        ' Position des Ausdrucktextes definieren
        LayoutRechteck = New RectangleF(Druckbereich.X, Convert.ToInt32(Druckbereich.Y + (ZeilenHoehe * 2)), Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
        ' Schreiben von Datum und Version
        sf.Alignment = StringAlignment.Near
        g.DrawString("LastGen V.3.9.0 (04/2024) " & Chr(149) & " " & Hardlock.UserInfo.BenutzerName & " (" & Hardlock.UserInfo.KdNr & "-" & Hardlock.UserInfo.HardlockNr.ToString & ")", DruckFont, Brushes.Black, LayoutRechteck, sf)
        sf.Alignment = StringAlignment.Far
        g.DrawString(Date.Now.ToShortDateString, DruckFont, Brushes.Black, LayoutRechteck, sf)
        ' Position des Ausdrucktextes definieren
        LayoutRechteck = New RectangleF(Druckbereich.X, Druckbereich.Y + Druckbereich.Height + AbzugUnten - ZeilenHoehe, Druckbereich.Width, Convert.ToInt32(ZeilenHoehe))
        ' Fusszeile
        sf.Alignment = StringAlignment.Near
        g.DrawString(Chr(169) & " www.Briralor.de", DruckFont, Brushes.Black, LayoutRechteck, sf)

        'Schreib- und Seitenposition auf "NeZeile" setzen
        X = Druckbereich.X
        Y = Druckbereich.Y + KopfHoehe
    End Sub

End Module
