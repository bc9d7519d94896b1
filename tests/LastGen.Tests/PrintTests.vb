''' <summary>
''' Renders the report into 827 x 1169 bitmaps, an A4 page at 100 pixels per inch, one DruckeSeite
''' call per page, and judges the layout by counting inked pixels in bands cut from the margin
''' rectangle. Seiten asks for pages until DruckeSeite reports no further page. Tinte counts dark or
''' strongly coloured pixels in a rectangle, and Zeilenhoehe gives one line height of the shared
''' font, so band positions follow the font rather than fixed pixels. Drucken.Startseite and the
''' project data are module state shared by all tests, so each printing test first calls DatenReset
''' and sets Startseite itself.
''' </summary>
Public Class PrintTests

    ' Druckbereich wie PrintPage ihn übergibt (MarginBounds einer A4-Seite in 1/100 Zoll).
    Private Shared ReadOnly Rand As New Rectangle(100, 100, 627, 969)
    Private Shared ReadOnly Schrift As New Font("Arial", 9.75F)

    ' Legt den Bericht wie PrintDocument Seite für Seite an, bis DruckeSeite keine weitere meldet.
    Private Shared Function Seiten() As List(Of Bitmap)
        Dim Liste As New List(Of Bitmap)
        Dim Weiter As Boolean = True
        ' The cap of 40 stops a DruckeSeite that never returns False; the tests accept at most 39
        ' pages, so reaching the cap fails them.
        While Weiter And Liste.Count < 40
            Dim Bild As New Bitmap(827, 1169)
            Using g As Graphics = Graphics.FromImage(Bild)
                g.Clear(Color.White)
                ' Page numbers start at 1; the return value says whether another page follows.
                Weiter = Drucken.DruckeSeite(g, Rand, Schrift, Liste.Count + 1, False)
            End Using
            ' The page that returned False is still kept, as it was drawn and is the last one.
            Liste.Add(Bild)
        End While
        Return Liste
    End Function

    ' Zahl der nicht weißen (oder nur der farbigen) Bildpunkte in R.
    Private Shared Function Tinte(ByVal Bild As Bitmap, ByVal R As Rectangle, Optional ByVal NurFarbe As Boolean = False) As Integer
        ' Locked as 32-bit ARGB so each pixel is exactly one Integer for Color.FromArgb.
        Dim Daten As Imaging.BitmapData = Bild.LockBits(R, Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim Px(R.Width * R.Height - 1) As Integer
        For Zeile As Integer = 0 To R.Height - 1
            ' Rows are copied one by one at Stride offsets, packing the rectangle into Px row
            ' after row with no padding.
            Runtime.InteropServices.Marshal.Copy(IntPtr.Add(Daten.Scan0, Zeile * Daten.Stride), Px, Zeile * R.Width, R.Width)
        Next
        Bild.UnlockBits(Daten)
        Dim n As Integer
        For Each p As Integer In Px
            Dim c As Color = Color.FromArgb(p)
            ' Spanne is the channel range: 0 for white, grey and black, 255 for pure red.
            Dim Spanne As Integer = Math.Max(c.R, Math.Max(c.G, c.B)) - Math.Min(c.R, Math.Min(c.G, c.B))
            ' Colour mode needs a range above 120, so black text and grey lines never count.
            ' Otherwise a pixel counts once its darkest channel is below 200: (210, 210, 210) does
            ' not count, while (150, 150, 150) and (255, 0, 0) do.
            If (NurFarbe And Spanne > 120) Or (Not NurFarbe And Math.Min(c.R, Math.Min(c.G, c.B)) < 200) Then n += 1
        Next
        Return n
    End Function

    Private Shared Function Zeilenhoehe() As Single
        Using Bild As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(Bild)
            ' Measured on a bitmap made like the pages, so the height is in the same pixel units
            ' as the bands cut with it.
            Return g.MeasureString("X", Schrift).Height
        End Using
    End Function

    <Fact>
    Public Sub Bericht_mit_Dach_und_Wandwind_Regelschnee_und_Schneeanhaeufung_seitenweise()
        Testumgebung.Starten()
        DatenReset()
        LastGenDaten.Projekt = "Lagerhalle"
        LastGenDaten.LastDach_Regelschnee = True
        LastGenDaten.LastDach_Schneeanh = 1
        LastGenSchneeDaten(0).SA_Opt = 1
        LastGenSchneeDaten(0).SA_deltaH = 3
        LastGenSchneeDaten(0).SA_B1 = 8
        LastGenSchneeDaten(0).SA_B2 = 12
        LastGenDaten.LastDach_Windsog = True
        LastGenDaten.LastDach_Winddruck = True
        LastGenDaten.LastWand_Windsog = True
        LastGenDaten.LastWand_Winddruck = True
        LastGenWindDaten.Dachform = 6
        LastGenWindDaten.B = 10
        LastGenWindDaten.L = 20
        LastGenWindDaten.h = 8
        LastGenWindDaten.DNG = 25
        LastGenWindDaten.LF = 10
        LastGenDaten.DruckOptionen.DruckFarbig = True
        LastGenDaten.DruckOptionen.WindDach_vl = True
        LastGenDaten.DruckOptionen.WindDach_SuperposSog = True
        LastGenDaten.DruckOptionen.WindWand_lang = True
        LastGenDaten.DruckOptionen.WindWand_Superpos = True
        Drucken.SWOption = False
        Drucken.Startseite = 1

        Dim Liste As List(Of Bitmap) = Seiten()

        ' Die letzte Seite meldet keine weitere; danach kommt nichts mehr.
        Assert.InRange(Liste.Count, 3, 39)
        Using Bild As New Bitmap(827, 1169), g As Graphics = Graphics.FromImage(Bild)
            g.Clear(Color.White)
            ' The page after the last must also return False and leave no ink anywhere on the
            ' page.
            Assert.False(Drucken.DruckeSeite(g, Rand, Schrift, Liste.Count + 1, False))
            Assert.Equal(0, Tinte(Bild, New Rectangle(0, 0, 827, 1169)))
        End Using
        ' Jede Seite trägt Kopf und Fuß; die farbigen Dach- und Wandpläne stehen nur auf einzelnen Seiten.
        Dim zh As Single = Zeilenhoehe()
        Dim MitPlan As Integer = 0
        For Each Bild As Bitmap In Liste
            ' The header band is the top three line heights of the margin area; the footer band
            ' below is its last line.
            Assert.True(Tinte(Bild, New Rectangle(Rand.X, Rand.Y, Rand.Width, CInt(3 * zh))) > 0)
            Assert.True(Tinte(Bild, New Rectangle(Rand.X, CInt(Rand.Bottom - zh), Rand.Width, CInt(zh))) > 0)
            ' More than 500 coloured pixels marks a page with a plan, so a few coloured edge
            ' pixels do not count.
            If Tinte(Bild, Rand, True) > 500 Then MitPlan += 1
        Next
        ' Between 1 and Count - 1: at least one page has a plan and at least one has none.
        Assert.InRange(MitPlan, 1, Liste.Count - 1)
    End Sub

    <Fact>
    Public Sub CheckPlatz_beginnt_die_neue_Seite_vor_der_Fusszeile()
        Testumgebung.Starten()
        DatenReset()
        LastGenDaten.DruckOptionen.KommentAnfangDrucken = True
        ReDim LastGenDaten.DruckOptionen.KommentAnfang(199)
        For i As Integer = 0 To 199
            LastGenDaten.DruckOptionen.KommentAnfang(i) = "Kommentarzeile " & i
        Next
        LastGenDaten.DruckOptionen.KommentAnfangNZeilen = 199
        ' Startseite 0 leaves page numbers out, as the page-number test shows.
        Drucken.Startseite = 0

        Dim Liste As List(Of Bitmap) = Seiten()
        Dim zh As Single = Zeilenhoehe()

        Assert.InRange(Liste.Count, 3, 39)
        ' Every page but the last should be full, so each is checked together with the page after
        ' it.
        For i As Integer = 0 To Liste.Count - 2
            ' Die volle Seite ist bis knapp über die zwei Fußzeilen beschrieben, die erste davon bleibt frei.
            Assert.True(Tinte(Liste(i), New Rectangle(Rand.X, CInt(Rand.Bottom - 4 * zh), Rand.Width, CInt(2 * zh))) > 0)
            ' The band is inset by 2 pixels at top and bottom so antialiased edges of neighbouring
            ' lines are not counted as ink.
            Assert.Equal(0, Tinte(Liste(i), New Rectangle(Rand.X, CInt(Rand.Bottom - 2 * zh) + 2, Rand.Width, CInt(zh) - 4)))
            ' Die Folgeseite geht gleich unter dem Kopf weiter.
            Assert.True(Tinte(Liste(i + 1), New Rectangle(Rand.X, CInt(Rand.Y + 4 * zh), Rand.Width, CInt(zh))) > 0)
        Next

        ' A word wider than the line cannot be broken: the report says so and goes on.
        LastGenDaten.DruckOptionen.KommentAnfang(0) = New String("W"c, 200)
        LastGenDaten.DruckOptionen.KommentAnfangNZeilen = 0
        ' Liste is reassigned inside the lambda so the pages can be counted afterwards; at least
        ' one message must have been raised.
        Assert.NotEmpty(MitMeldungen(Sub() Liste = Seiten()))
        Assert.Single(Liste)
    End Sub

    <Fact>
    Public Sub Seitennummer_nur_mit_Startseite()
        Testumgebung.Starten()
        DatenReset()
        Dim zh As Single = Zeilenhoehe()
        ' The right 100 pixels of the footer line, starting 2 pixels below its top.
        Dim FussRechts As New Rectangle(Rand.Right - 100, CInt(Rand.Bottom - zh) + 2, 100, CInt(zh) - 2)

        For Each Start As Integer In {0, 7}
            Drucken.Startseite = Start
            Using Bild As New Bitmap(827, 1169), g As Graphics = Graphics.FromImage(Bild)
                g.Clear(Color.White)
                Drucken.DruckeSeite(g, Rand, Schrift, 1, False)
                ' Ink appears there only when Startseite is not 0: none for 0, a page number for
                ' 7.
                Assert.Equal(Start <> 0, Tinte(Bild, FussRechts) > 0)
            End Using
        Next
        ' Reset to 0 because Startseite is shared with the other print tests.
        Drucken.Startseite = 0
    End Sub

    <Fact>
    Public Sub TextErsetzen_ersetzt_jedes_Vorkommen_genau_nach_Schreibweise()
        Testumgebung.Starten()
        Assert.Equal("Mär$A Mä", Drucken.TextErsetzen("M$ar$A M$a", "$a", "ä"))
        ' Ersatz, der den Suchtext enthält, wird nicht noch einmal ersetzt.
        Assert.Equal("&$m&#1 * c&#A = 0,80", Drucken.TextErsetzen("&$m&#1 = 0,80", "&$m&#1", "&$m&#1 * c&#A"))
        ' Without a match the text comes back unchanged.
        Assert.Equal("ohne Treffer", Drucken.TextErsetzen("ohne Treffer", "$u", "ü"))
    End Sub

End Class
