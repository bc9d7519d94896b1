''' <summary>
''' Snow loads after DIN EN 1991-1-3 with DIN EN 1991-1-3/NA:2019-04 ("DIN EN"), ÖNORM B 1991-1-3
''' ("ÖNORM" = 2022-05, "ÖNORM_2013") and DIN 1055-5:2005-07 ("DIN"). Record 0 of
''' LastGenSchneeDaten is the roof of the regular snow load and also drift area SA1; record i is
''' drift area SA(i+1). Every routine works on the record at AktSchneeanhaufung.
''' Option flags live in signs: DNG &lt; 0 = the snow cannot slide off, EN_Bmin &lt; 0 = width from the
''' floor plan, EN_hSolar &lt; 0 = solar array not considered for that record.
''' </summary>
Module LastGenSchnee

    ''' <summary>
    ''' Snow record of the 0.7 file format (one record at position 20000).
    ''' </summary>
    Structure TypLastGenSchnee07
        Dim Zone As Integer
        Dim sk As Single
        Dim Norddeutschland As Boolean
        Dim DNG As Single
        Dim Mue1 As Single
        Dim SA_Opt As Integer
        Dim SA_B1 As Single
        Dim SA_B2 As Single
        Dim SA_B1Stern As Single
        Dim SA_deltaH As Single
        Dim SA_MueS As Single
        Dim SA_MueW As Single
        Dim SA_Mue4 As Single
        Dim SA_Mue2 As Single
        Dim SA_LS As Single
    End Structure

    ''' <summary>
    ''' Snow record of the 0.8 file format: the 0.7 fields plus the two pitches of multi-span roofs.
    ''' </summary>
    Structure TypLastGenSchnee08
        Dim Zone As Integer
        Dim sk As Single
        Dim Norddeutschland As Boolean
        Dim DNG As Single
        Dim Mue1 As Single
        Dim SA_Opt As Integer
        Dim SA_B1 As Single
        Dim SA_B2 As Single
        Dim SA_B1Stern As Single
        Dim SA_deltaH As Single
        Dim SA_MueS As Single
        Dim SA_MueW As Single
        Dim SA_Mue4 As Single
        Dim SA_Mue2 As Single
        Dim SA_LS As Single
        Dim DNG1 As Single
        Dim DNG2 As Single
    End Structure

    ''' <summary>
    ''' Current snow record: the 0.8 fields in their order, then the newer ones.
    ''' Zone: ÖNORM 0 = sk entered by the user, 1..7 = 2*, 2*/2, 2, 2/3, 3, 3/4, 4;
    ''' DIN EN / DIN 0 = sk entered by the user, 1..5 = 1, 1a, 2, 2a, 3.
    ''' SA_Opt: 1 height step, 2 wall or parapet, 3 multi-span roof, 4 shed roof, 5 barrel roof,
    ''' 6 eaves overhang.
    ''' </summary>
    Structure TypLastGenSchnee
        Dim Zone As Integer
        Dim sk As Single
        Dim Norddeutschland As Boolean
        Dim DNG As Single
        Dim Mue1 As Single
        Dim SA_Opt As Integer
        Dim SA_B1 As Single
        Dim SA_B2 As Single
        Dim SA_B1Stern As Single
        Dim SA_deltaH As Single
        Dim SA_MueS As Single
        Dim SA_MueW As Single
        Dim SA_Mue4 As Single
        Dim SA_Mue2 As Single
        Dim SA_LS As Single
        Dim DNG1 As Single
        Dim DNG2 As Single
        Dim SA_Mue1 As Single
        Dim SA_Mue4a As Single
        Dim Li As Single
        Dim Kommentar As String
    End Structure

    ''' <summary>
    ''' Stored as its own block at position 50000. Index 0 holds the factors of the regular roof,
    ''' index AktSchneeanhaufung the results of that drift area.
    ''' </summary>
    Structure TypLastGenSchnee_Zusatzwerte_DaWa
        Dim EN_Bmin As Single
        Dim EN_hSolar As Single
        Dim Oenorm_A0 As Single
        Dim Oenorm_A1 As Single
        Dim Oenorm_c0 As Single
        Dim Oenorm_cA As Single
        Dim Mue1_DIN_Bmin_Txt As String
        Dim Mue1_Oenorm_A1_Txt As String
        Dim Mue1_Oenorm_A2_Txt As String
        Dim MaxSchneelast As Single
        Dim MinSchneelast As Single
        Dim MaxSchneelastAussergewoehnlich As Single
        Dim MinSchneelastAussergewoehnlich As Single
        Dim SA_Mue2a As Single
        Dim SA_Mue3a As Single
    End Structure

    ' FileGet and FilePut move exactly as many records as the arrays hold, so both stay allocated.
    Public LastGenSchneeDaten(8) As TypLastGenSchnee
    Public LastGenSchneeDaten_Zusatzwerte_DaWa(8) As TypLastGenSchnee_Zusatzwerte_DaWa
    Public Lastgenschneedaten08 As TypLastGenSchnee08
    Public LastGenSchneedaten07 As TypLastGenSchnee07

    ''' <summary>
    ''' The record every routine works on. A field, because the printout runs For loops on it.
    ''' </summary>
    Public AktSchneeanhaufung As Integer

    ''' <summary>
    ''' Print texts of the last FormbeiwertMue1 / FormbeiwertMue5 / FormbeiwertMue1a call. A
    ''' non-empty DruckBlock_Mue5 means that μ5 (solar array, hindered drift) applies.
    ''' </summary>
    Public DruckBlock_Mue1 As String = ""
    Public DruckBlock_Mue5 As String = ""
    Public DruckBlock_Mue5a As String = ""

    ''' <summary>
    ''' True when the pitch of the current record exceeds 30°, so that sliding changes μ1.
    ''' </summary>
    Public AbrutschenRelevant As Boolean

    ' Weight density of snow for drifts and solar arrays (EN 1991-1-3 5.3.6, 6.2; NA Gl. NA.4)
    ' and for the eaves overhang (EN 1991-1-3 6.3), in kN/m³.
    Private Const GammaVerwehung As Single = 2.0
    Private Const GammaUeberhang As Single = 3.0
    ' Accidental design situation in the North German lowland: sAd = Cesl * sk.
    Private Const Cesl As Single = 2.3

#Region "Initialisierung"
    ''' <summary>
    ''' Values of a new project: German zone 2 at its minimum 0.85 kN/m², flat roof, drift type 1.
    ''' </summary>
    Public Sub LastGenSchneeIni()
        SchneeStandortIni()
        For i As Integer = 0 To 8
            With LastGenSchneeDaten(i)
                .DNG = 0
                .Mue1 = 0.8
                .SA_Opt = 1
                .SA_B1 = 0
                .SA_B2 = 0
                .SA_B1Stern = 0
                .SA_deltaH = 0
                .SA_MueS = 0
                .SA_MueW = 0
                .SA_Mue4 = 0
                .SA_Mue2 = 0
                .SA_LS = 0
                .DNG1 = 25
                .DNG2 = 40
                .SA_Mue1 = 0.8
                .SA_Mue4a = 0
                .Li = 0
                .Kommentar = ""
            End With
        Next
        AktSchneeanhaufung = 0
    End Sub

    ''' <summary>
    ''' Site values of a new project in all records: German zone 2 at its minimum 0.85 kN/m².
    ''' </summary>
    Public Sub SchneeStandortIni()
        For i As Integer = 0 To 8
            LastGenSchneeDaten(i).Zone = 3
            LastGenSchneeDaten(i).sk = 0.85
            LastGenSchneeDaten(i).Norddeutschland = False
        Next
    End Sub

    ''' <summary>
    ''' No large-roof width, no solar array, ÖNORM 2013 areas without increase (c0 = cA = 1).
    ''' </summary>
    Public Sub LastGenSchnee_ZusatzwerteDaWa_Ini()
        For i As Integer = 0 To 8
            With LastGenSchneeDaten_Zusatzwerte_DaWa(i)
                .EN_Bmin = 0
                .EN_hSolar = 0
                .Oenorm_A0 = 10
                .Oenorm_A1 = 0
                .Oenorm_c0 = 1
                .Oenorm_cA = 1
                .Mue1_DIN_Bmin_Txt = ""
                .Mue1_Oenorm_A1_Txt = ""
                .Mue1_Oenorm_A2_Txt = ""
                .MaxSchneelast = 0
                .MinSchneelast = 0
                .MaxSchneelastAussergewoehnlich = 0
                .MinSchneelastAussergewoehnlich = 0
                .SA_Mue2a = 0
                .SA_Mue3a = 0
            End With
        Next
    End Sub
#End Region

#Region "Schneelast auf dem Boden"
    ''' <summary>
    ''' Ground snow load sk of all records. ÖNORM 2022: sk comes from the digital snow map and stays
    ''' as entered (childStandortAT applies a zone through SchneeBodenAT itself). ÖNORM 2013: the
    ''' zones of SchneeBodenAT. DIN EN / DIN 1055: a special DIBt value of the place (sk_direkt)
    ''' wins; otherwise the zone formula of DIN EN 1991-1-3/NA Gl. NA.1 to NA.3 (identical in
    ''' DIN 1055-5, 4.1) at the altitude HuNN. Zone 0 keeps the sk entered by the user.
    ''' </summary>
    Public Sub SchneeBoden()
        Select Case Datei.LastGenDaten.Zusatzoptionen
            Case "ÖNORM"
            Case "ÖNORM_2013"
                SchneeBodenAT()
            Case Else
                Dim skDirekt As Single = GeodatenAccess.GeoDaten.sk_direkt(Datei.LastGenDaten.OrtIndex)
                For i As Integer = 0 To 8
                    If skDirekt > 0 Then
                        LastGenSchneeDaten(i).sk = skDirekt
                    ElseIf LastGenSchneeDaten(i).Zone >= 1 And LastGenSchneeDaten(i).Zone <= 5 Then
                        LastGenSchneeDaten(i).sk = SchneelastZoneDE(LastGenSchneeDaten(i).Zone, Datei.LastGenDaten.HuNN)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' ÖNORM B 1991-1-3 (2006/2013 zone map, Anhang C): sk = (0.642 Z + 0.009) (1 + (A/728)²)
    ''' with Z = 1.6 (zone 2*), 2 (2), 3 (3), 4.5 (4). Within a tolerance strip between two zones
    ''' sk is the mean of both, i.e. the formula with the mean Z. Zone 0 keeps the sk entered by
    ''' the user (ÖNORM 2022: value from the digital snow map).
    ''' </summary>
    Public Sub SchneeBodenAT()
        For i As Integer = 0 To 8
            Dim Z As Single
            Select Case LastGenSchneeDaten(i).Zone
                Case 1 : Z = 1.6
                Case 2 : Z = (1.6 + 2.0) / 2
                Case 3 : Z = 2.0
                Case 4 : Z = (2.0 + 3.0) / 2
                Case 5 : Z = 3.0
                Case 6 : Z = (3.0 + 4.5) / 2
                Case 7 : Z = 4.5
                Case Else : Z = 0
            End Select
            If Z > 0 Then
                Dim A As Double = Datei.LastGenDaten.HuNN
                LastGenSchneeDaten(i).sk = Runden((0.642 * Z + 0.009) * (1 + (A / 728) ^ 2), 2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' DIN EN 1991-1-3/NA Gl. NA.1 to NA.3 (DIN 1055-5, Gl. 1 to 3), A = altitude in m:
    ''' zone 1: 0.19 + 0.91 ((A+140)/760)² ≥ 0.65; zone 2: 0.25 + 1.91 (...)² ≥ 0.85;
    ''' zone 3: 0.31 + 2.91 (...)² ≥ 1.10; zones 1a and 2a: 1.25 times zone 1 / 2 (≥ 0.81 / 1.06).
    ''' </summary>
    Private Function SchneelastZoneDE(ByVal Zone As Integer, ByVal A As Single) As Single
        Dim f As Double = ((A + 140) / 760) ^ 2
        Dim sk As Double
        Select Case Zone
            Case 1 : sk = Math.Max(0.19 + 0.91 * f, 0.65)
            Case 2 : sk = Math.Max(1.25 * (0.19 + 0.91 * f), 0.81)
            Case 3 : sk = Math.Max(0.25 + 1.91 * f, 0.85)
            Case 4 : sk = Math.Max(1.25 * (0.25 + 1.91 * f), 1.06)
            Case Else : sk = Math.Max(0.31 + 2.91 * f, 1.1)
        End Select
        Return Runden(sk, 2)
    End Function

    ''' <summary>
    ''' German zone code (see TypLastGenSchnee.Zone) as printed.
    ''' </summary>
    Public Function SLZInt_to_SLZStr(ByVal Zone As Integer) As String
        Select Case Zone
            Case 1 : Return "1"
            Case 2 : Return "1a"
            Case 3 : Return "2"
            Case 4 : Return "2a"
            Case 5 : Return "3"
            Case Else : Return "-"
        End Select
    End Function

    ''' <summary>
    ''' Comment on the zone of record n for the place OrtIndex (-1 = free entry), printed in
    ''' brackets after the zone.
    ''' </summary>
    Public Function GetSLZ_Kommentar(ByVal OrtIndex As Integer, ByVal n As Integer) As String
        Dim Txt As String
        If OrtIndex < 0 Or LastGenSchneeDaten(n).Zone < 1 Or LastGenSchneeDaten(n).Zone > 5 Then
            Txt = "benutzerdefiniert"
        Else
            Txt = "gem. DIBt-Zuordnung"
        End If
        If LastGenSchneeDaten(n).Norddeutschland Then Txt = Txt & ", norddeutsches Tiefland"
        Return Txt
    End Function
#End Region

#Region "Formbeiwerte"
    ''' <summary>
    ''' μ1 of record AktSchneeanhaufung from its pitch (EN 1991-1-3 Tab. 5.2, DIN 1055-5 Tab. 1):
    ''' 0.8 up to 30°, 0.8 (60° - α) / 30° up to 60°, 0 above; at least 0.8 when the snow cannot
    ''' slide off (DNG &lt; 0). For the regular roof (record 0) also the large-roof surcharge (DIN
    ''' EN NA Gl. NA.5) and the ÖNORM factors c0 and cA. Writes Mue1, DruckBlock_Mue1,
    ''' AbrutschenRelevant and the explanation texts.
    ''' </summary>
    Public Sub FormbeiwertMue1()
        Dim i As Integer = AktSchneeanhaufung
        Dim Txt As String = ""
        Dim BminTxt As String = ""

        If i = 0 Then ErhoehungsfaktorenOENORM()
        LastGenSchneeDaten(i).Mue1 = Mue1Berechnen(i, Txt, BminTxt)
        LastGenSchneeDaten_Zusatzwerte_DaWa(i).Mue1_DIN_Bmin_Txt = BminTxt
        DruckBlock_Mue1 = Txt
        AbrutschenRelevant = Math.Abs(LastGenSchneeDaten(i).DNG) > 30
    End Sub

    ''' <summary>
    ''' μ1 of record i without changing it. Txt gets the print text; the ÖNORM printout extends its
    ''' one "&amp;$m&amp;#1" (and its one "° = " where there is one) by cA. BminTxt gets the footnote
    ''' of the large-roof surcharge when it applies.
    ''' </summary>
    Private Function Mue1Berechnen(ByVal i As Integer, ByRef Txt As String, ByRef BminTxt As String) As Single
        Dim alpha As Single = Math.Abs(LastGenSchneeDaten(i).DNG)
        Dim Abrutschen As Boolean = LastGenSchneeDaten(i).DNG >= 0
        Dim Mue As Single

        BminTxt = ""
        If alpha <= 30 Then
            Mue = 0.8
            Txt = "&$a = " & Format(alpha, "0.0") & "° &_<_& 30° => &$m&#1 = " & Format(Mue, "0.00")
        ElseIf Not Abrutschen Then
            Mue = 0.8
            Txt = "Abrutschen behindert => &$m&#1 = " & Format(Mue, "0.00")
        ElseIf alpha < 60 Then
            Mue = 0.8 * (60 - alpha) / 30
            Txt = "&$m&#1 = 0,8 * (60° - " & Format(alpha, "0.0") & "°) / 30° = " & Format(Mue, "0.00")
        Else
            Mue = 0
            Txt = "&$a = " & Format(alpha, "0.0") & "° &_>_& 60° => &$m&#1 = " & Format(Mue, "0.00")
        End If

        ' Large roofs (DIN EN 1991-1-3/NA:2019-04 Gl. NA.5): α ≤ 30° and smallest plan dimension
        ' B > 50 m give μ1 = 0.8 + (B - 50 m) / 1000 m ≤ 1.0 (0.85 at 100 m, 1.0 from 250 m).
        If i = 0 And alpha <= 30 And Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
            Dim B As Single = BminErmitteln()
            If B > 50 Then
                Dim MueB As Single = Math.Min(0.8 + (B - 50) / 1000, 1.0)
                If MueB > Mue Then
                    Mue = MueB
                    BminTxt = "Zuschlag für große Dachflächen (DIN EN 1991-1-3/NA, Gl. NA.5): &$m&#1 = 0,8 + (B - 50) / 1000 = 0,8 + (" & _
                              Format(B, "0.00") & " - 50) / 1000 = " & Format(Mue, "0.00") & " &_<_& 1,0 (B = " & Format(B, "0.00") & " m kleinste Grundrissabmessung)"
                End If
            End If
        End If
        Return Mue
    End Function

    ''' <summary>
    ''' Smallest plan dimension for the large-roof surcharge: EN_Bmin(0), or from the floor plan of
    ''' the wind geometry when EN_Bmin(0) is negative.
    ''' </summary>
    Private Function BminErmitteln() As Single
        If LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin < 0 Then
            Return Math.Min(LastGenWindDaten.B, LastGenWindDaten.L)
        End If
        Return LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin
    End Function

    ''' <summary>
    ''' Factors of the regular roof in Zusatzwerte(0).
    ''' ÖNORM 2013 (9.2.1.1/9.2.1.2): c0 = 1.25 for A0 &lt; 5 m², 1.0 for A0 &gt; 10 m², linear in
    ''' between; cA = 1.0 for A1 &lt; 2000 m², 1.25 for A1 &gt; 4000 m², linear in between, only
    ''' for α ≤ 10°. ÖNORM 2022 (Gl. 1): for α ≤ 15° and a smallest plan dimension B &gt; 50 m
    ''' cA = 1 + (B - 50 m) / 800 m ≤ 1.25 (the same increase as DIN EN NA Gl. NA.5). Otherwise 1.
    ''' </summary>
    Private Sub ErhoehungsfaktorenOENORM()
        Dim c0 As Single = 1
        Dim cA As Single = 1
        Dim alpha As Single = Math.Abs(LastGenSchneeDaten(0).DNG)

        With LastGenSchneeDaten_Zusatzwerte_DaWa(0)
            .Mue1_Oenorm_A1_Txt = ""
            .Mue1_Oenorm_A2_Txt = ""
            If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM_2013" Then
                If .Oenorm_A0 <= 5 Then
                    c0 = 1.25
                ElseIf .Oenorm_A0 < 10 Then
                    c0 = InPol(5, 1.25, 10, 1.0, .Oenorm_A0)
                End If
                If alpha <= 10 Then
                    If .Oenorm_A1 >= 4000 Then
                        cA = 1.25
                    ElseIf .Oenorm_A1 > 2000 Then
                        cA = InPol(2000, 1.0, 4000, 1.25, .Oenorm_A1)
                    End If
                End If
                .Mue1_Oenorm_A2_Txt = "c&#0 = " & Format(c0, "0.00") & " für A&#0 = " & Format(.Oenorm_A0, "0.00") & " m²"
                .Mue1_Oenorm_A1_Txt = "c&#A = " & Format(cA, "0.00") & " für A&#1 = " & Format(.Oenorm_A1, "0") & " m²"
            ElseIf Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" And alpha <= 15 Then
                Dim B As Single = BminErmitteln()
                If B > 50 Then
                    cA = Math.Min(1 + (B - 50) / 800, 1.25)
                    .Mue1_Oenorm_A1_Txt = "(c&#A = 1 + (B - 50) / 800 = " & Format(cA, "0.00") & " mit B = " & Format(B, "0.00") & " m)"
                End If
            End If
            .Oenorm_c0 = c0
            .Oenorm_cA = cA
        End With
    End Sub

    ''' <summary>
    ''' μ5 of record AktSchneeanhaufung for a raised solar array or hindered drift. It replaces Mue1
    ''' and fills DruckBlock_Mue5; without one both texts are emptied and Mue1 stays. With
    ''' StehendeSolarModule = False no array is assumed (the minimum case).
    ''' DIN EN NA Gl. NA.4 (α ≤ 10°, EN_hSolar &gt; 0): μ5 = γ h / sk with γ = 2 kN/m³,
    ''' μ1 ≤ μ5 ≤ 1.0, increased by 10 % for h &gt; 0.5 m. ÖNORM 2022: μ5 = 1.0 (ground snow load).
    ''' </summary>
    Public Sub FormbeiwertMue5(ByVal StehendeSolarModule As Boolean)
        Dim i As Integer = AktSchneeanhaufung
        Dim Txt As String = ""
        DruckBlock_Mue5 = ""
        DruckBlock_Mue5a = ""
        If Not StehendeSolarModule Or Not SolarAnzusetzen(i) Then Exit Sub

        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            LastGenSchneeDaten(i).Mue1 = Math.Max(1.0, LastGenSchneeDaten(i).Mue1)
            DruckBlock_Mue5 = "&$m&#5 = " & Format(LastGenSchneeDaten(i).Mue1, "0.00") & " (Abwehen des Schnees behindert)"
        Else
            LastGenSchneeDaten(i).Mue1 = MueSolar(LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar, LastGenSchneeDaten(i).sk, LastGenSchneeDaten(i).Mue1, "s&#k", Txt)
            DruckBlock_Mue5 = Txt
        End If
    End Sub

    ''' <summary>
    ''' Whether μ5 applies to record i: ÖNORM any nonzero EN_hSolar ("Abwehen behindert"), the
    ''' German norms a positive height on a roof of at most 10°.
    ''' </summary>
    Private Function SolarAnzusetzen(ByVal i As Integer) As Boolean
        Select Case Datei.LastGenDaten.Zusatzoptionen
            Case "ÖNORM"
                Return LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar <> 0
            Case "ÖNORM_2013"
                Return False
            Case Else
                Return LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar > 0 And Math.Abs(LastGenSchneeDaten(i).DNG) <= 10 And LastGenSchneeDaten(i).sk > 0
        End Select
    End Function

    ''' <summary>
    ''' DIN EN 1991-1-3/NA Gl. NA.4: μ5 = γ h / s, not below μ1, not above 1.0; h &gt; 0.5 m adds
    ''' 10 %. s is sk, or sAd for the accidental case (sName is its print symbol).
    ''' </summary>
    Private Function MueSolar(ByVal h As Single, ByVal s As Single, ByVal Mue1 As Single, ByVal sName As String, ByRef Txt As String) As Single
        Dim Wert As Single = GammaVerwehung * h / s
        Dim Mue As Single = Wert
        Txt = "&$m&#5 = &$g h / " & sName & " = " & Format(Wert, "0.00")
        If Mue > 1 Then
            Mue = 1
            Txt = Txt & " > 1,0"
        ElseIf Mue < Mue1 Then
            Mue = Mue1
            Txt = Txt & " < &$m&#1"
        End If
        If h > 0.5 Then
            Mue = Mue * 1.1
            Txt = Txt & " => 1,1 * " & Format(Mue / 1.1, "0.00") & " = " & Format(Mue, "0.00") & " (h > 0,5 m)"
        ElseIf Mue <> Wert Then
            Txt = Txt & " => " & Format(Mue, "0.00")
        End If
        Return Mue
    End Function

    ''' <summary>
    ''' Shape coefficient of the accidental design situation (North German lowland, German norms
    ''' only) with Cesl = 2.3 included, so that sAd = μa * sk. Returns 0 where there is none.
    ''' Fills DruckBlock.SA_Mue1a(AktSchneeanhaufung) with μ1a = Cesl * μ1 and, when a solar array
    ''' counts (Not OhneSolar, StehendeSolarModule), DruckBlock_Mue5a with μ5a = Cesl * μ5(sAd);
    ''' the result is then μ5a, else μ1a. Record values stay unchanged.
    ''' </summary>
    Public Function FormbeiwertMue1a(ByVal OhneSolar As Boolean, ByVal StehendeSolarModule As Boolean) As Single
        Dim i As Integer = AktSchneeanhaufung
        Dim Txt As String = ""
        Dim BminTxt As String = ""
        DruckBlockPruefen()
        DruckBlock.SA_Mue1a(i) = ""
        DruckBlock_Mue5a = ""
        If Not Aussergewoehnlich(i) Then Return 0

        Dim Mue1 As Single = Mue1Berechnen(i, Txt, BminTxt)
        Dim Mue1a As Single = Cesl * Mue1
        DruckBlock.SA_Mue1a(i) = "&$m&#1&#a = C&#e&#s&#l * &$m&#1 = " & Format(Cesl, "0.0") & " * " & Format(Mue1, "0.00") & " = " & Format(Mue1a, "0.00")
        If OhneSolar Or Not StehendeSolarModule Or Not SolarAnzusetzen(i) Then Return Mue1a

        Dim sAd As Single = Cesl * LastGenSchneeDaten(i).sk
        Dim Mue5 As Single = MueSolar(LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar, sAd, Mue1, "s&#A&#d", Txt)
        Dim Mue5a As Single = Cesl * Mue5
        DruckBlock_Mue5a = "&$m&#5&#a = C&#e&#s&#l * &$m&#5(s&#A&#d) = " & Format(Cesl, "0.0") & " * " & Format(Mue5, "0.00") & " = " & Format(Mue5a, "0.00")
        Return Mue5a
    End Function

    ''' <summary>
    ''' Accidental design situation for record i: North German lowland under DIN EN or DIN 1055.
    ''' </summary>
    Private Function Aussergewoehnlich(ByVal i As Integer) As Boolean
        Return LastGenSchneeDaten(i).Norddeutschland And Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" And Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM_2013"
    End Function
#End Region

#Region "Schneeanhäufungen"
    ''' <summary>
    ''' Computes all drift areas of the project, e.g. before saving. AktSchneeanhaufung is left as
    ''' it was.
    ''' </summary>
    Public Sub SchneekeilBerechnen_komplett()
        Dim Backup As Integer = AktSchneeanhaufung
        For AktSchneeanhaufung = 0 To Math.Min(Datei.LastGenDaten.LastDach_Schneeanh, 9) - 1
            SchneekeilBerechnen()
        Next
        AktSchneeanhaufung = Backup
    End Sub

    ''' <summary>
    ''' Drift of area AktSchneeanhaufung after its SA_Opt into the record, Zusatzwerte and the print
    ''' texts Drucken.DruckBlock.SA_*(AktSchneeanhaufung). The minimum coefficient SA_Mue1 is μ1 of
    ''' the roof (μ5 with a solar array); Min-/MaxSchneelast are in kN/m² (eaves overhang: kN/m).
    ''' The accidental values (North German lowland) carry Cesl = 2.3 in their coefficients.
    ''' </summary>
    Public Sub SchneekeilBerechnen()
        Dim i As Integer = AktSchneeanhaufung
        Dim Oenorm As Boolean = Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Or Datei.LastGenDaten.Zusatzoptionen = "ÖNORM_2013"

        DruckBlockPruefen()
        DruckBlock.SA_LS(i) = ""
        DruckBlock.SA_MueS(i) = ""
        DruckBlock.SA_MueW(i) = ""
        DruckBlock.SA_Mue4s(i) = ""
        DruckBlock.SA_Mue4a(i) = ""
        DruckBlock.SA_Mue2s(i) = ""
        DruckBlock.SA_Mue2a(i) = ""
        DruckBlock.SA_Mue3s(i) = ""
        DruckBlock.SA_Mue3a(i) = ""
        DruckBlock.SA_Traufe(i) = ""

        ' Undrifted coefficient of this roof.
        FormbeiwertMue1()
        FormbeiwertMue5(True)
        Dim Mue1 As Single = LastGenSchneeDaten(i).Mue1
        Dim Ad As Boolean = Aussergewoehnlich(i)
        Dim Mue1a As Single = FormbeiwertMue1a(False, True)
        Dim sk As Single = LastGenSchneeDaten(i).sk
        Dim sAd As Single = Cesl * sk
        Dim h As Single = LastGenSchneeDaten(i).SA_deltaH

        With LastGenSchneeDaten(i)
            .SA_Mue1 = Mue1
            .SA_Mue4a = 0
        End With
        With LastGenSchneeDaten_Zusatzwerte_DaWa(i)
            .MaxSchneelast = 0
            .MinSchneelast = Mue1 * sk
            .MaxSchneelastAussergewoehnlich = 0
            .MinSchneelastAussergewoehnlich = 0
            .SA_Mue2a = 0
            .SA_Mue3a = 0
            If Ad Then .MinSchneelastAussergewoehnlich = Mue1a * sk
        End With

        Select Case LastGenSchneeDaten(i).SA_Opt
            Case 1
                HoehensprungBerechnen(i, Mue1, sk, sAd, Ad, Oenorm)
            Case 2
                ' Wall, parapet or roof structure (EN 1991-1-3 6.2): μ2 = γ h / sk, 0.8 ≤ μ2 ≤ 2.0,
                ' ls = 2 h with 5 m ≤ ls ≤ 15 m.
                Dim Txt As String = ""
                LastGenSchneeDaten(i).SA_LS = Verwehungslaenge(h, DruckBlock.SA_LS(i))
                Dim Mue2 As Single = MueWand(h, sk, "s&#k", "&$m&#2", Txt)
                DruckBlock.SA_Mue2s(i) = Txt
                LastGenSchneeDaten(i).SA_Mue2 = Mue2
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelast = Mue2 * sk
                If Ad Then
                    Dim Mue2ad As Single = MueWand(h, sAd, "s&#A&#d", "&$m&#2", Txt)
                    AussergewoehnlichSetzen(i, "&$m&#2&#a", Mue2ad, "&$m&#2(s&#A&#d)", sk, 2)
                End If
            Case 3, 4
                KehleBerechnen(i, Mue1, sk, sAd, Ad, Oenorm)
            Case 5
                ' Barrel roof (EN 1991-1-3 5.3.5, DIN 1055-5 μ4): μ = 0.2 + 10 h / b ≤ 2.0 on one
                ' half, half of it on the other.
                Dim b As Single = LastGenSchneeDaten(i).SA_B1
                Dim Name As String = IIf(Oenorm, "&$m&#3", "&$m&#4").ToString
                Dim Mue3 As Single = 2.0
                Dim Txt As String = Name & " = 2,00"
                If b > 0 Then
                    Mue3 = 0.2 + 10 * h / b
                    Txt = Name & " = 0,2 + 10 * h / b = 0,2 + 10 * " & Format(h, "0.00") & " / " & Format(b, "0.00") & " = " & Format(Mue3, "0.00")
                End If
                If Mue3 > 2.0 Then
                    Txt = Name & " = 0,2 + 10 * h / b = " & Format(Mue3, "0.00") & " > 2,0 => " & Name & " = 2,00"
                    Mue3 = 2.0
                End If
                DruckBlock.SA_Mue3s(i) = Txt
                LastGenSchneeDaten(i).SA_Mue2 = Mue3
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelast = Mue3 * sk
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).MinSchneelast = 0.5 * Mue3 * sk
                If Ad Then
                    AussergewoehnlichSetzen(i, Name & "&#a", Mue3, Name, sk, 5)
                End If
            Case 6
                ' Eaves overhang (EN 1991-1-3 6.3): Se = k s² / γ with γ = 3 kN/m³, s = μ sk of the
                ' roof, d = s / γ the snow depth and k = 3 / d ≤ d γ.
                Dim s As Single = Mue1 * sk
                Dim d As Single = s / GammaUeberhang
                Dim k As Single = s
                If d > 0 Then k = Math.Min(3 / d, d * GammaUeberhang)
                Dim Se As Single = k * s ^ 2 / GammaUeberhang
                DruckBlock.SA_Traufe(i) = "S&#e&#,&#k = k * s² / &$g = " & Format(k, "0.00") & " * " & Format(s, "0.00") & "² / " & Format(GammaUeberhang, "0.0") & " = " & _
                                          Format(Se, "0.00") & " kN/m"
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelast = Se
                If Ad Then LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelastAussergewoehnlich = Se * Cesl ^ 2
        End Select
    End Sub

    ''' <summary>
    ''' Height step (EN 1991-1-3 5.3.6 with DIN EN NA Gl. NA.4/NA.5, DIN 1055-5 4.2.7):
    ''' μ2 = μs + μw at the step, falling to μ1 over ls = 2 h (5 m ≤ ls ≤ 15 m).
    ''' μs: snow sliding from an upper roof steeper than 15° (width b1*): half its load
    ''' 0.8 sk b1* spread as a triangle over ls, μs = 0.8 b1* / ls.
    ''' μw = (b1 + b2) / (2 h) ≤ γ h / sk - μs (German norms: only for h &gt; 0.5 m,
    ''' 0.8 ≤ μs + μw ≤ 2.4; ÖNORM after EN: μw ≤ γ h / sk, 0.8 ≤ μw ≤ 4.0).
    ''' </summary>
    Private Sub HoehensprungBerechnen(ByVal i As Integer, ByVal Mue1 As Single, ByVal sk As Single, ByVal sAd As Single, ByVal Ad As Boolean, ByVal Oenorm As Boolean)
        Dim h As Single = LastGenSchneeDaten(i).SA_deltaH
        Dim b1 As Single = LastGenSchneeDaten(i).SA_B1
        Dim b2 As Single = LastGenSchneeDaten(i).SA_B2
        Dim b1s As Single = LastGenSchneeDaten(i).SA_B1Stern
        Dim Txt As String = ""
        Dim MueS As Single = 0

        Dim ls As Single = Verwehungslaenge(h, DruckBlock.SA_LS(i))
        If b1s > 0 Then
            MueS = 0.8 * b1s / ls
            DruckBlock.SA_MueS(i) = "&$m&#s = 2 * 0,5 * 0,8 * b&#1&** / l&#s = 0,8 * " & Format(b1s, "0.00") & " / " & Format(ls, "0.00") & " = " & Format(MueS, "0.00")
        Else
            DruckBlock.SA_MueS(i) = "&$m&#s = 0 (kein abrutschender Schnee)"
        End If

        Dim MueW As Single = MueWHoehensprung(h, b1, b2, sk, "s&#k", MueS, Oenorm, Txt)
        DruckBlock.SA_MueW(i) = Txt
        Dim Mue2 As Single = SummeHoehensprung(MueS, MueW, Oenorm, "&$m&#2", Txt)
        DruckBlock.SA_Mue4s(i) = Txt

        With LastGenSchneeDaten(i)
            .SA_LS = ls
            .SA_MueS = MueS
            .SA_MueW = MueW
            .SA_Mue4 = Mue2
        End With
        LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelast = Mue2 * sk

        If Ad Then
            Dim MueWad As Single = MueWHoehensprung(h, b1, b2, sAd, "s&#A&#d", MueS, Oenorm, Txt)
            Dim Mue2ad As Single = SummeHoehensprung(MueS, MueWad, Oenorm, "&$m&#2", Txt)
            LastGenSchneeDaten(i).SA_Mue4a = Cesl * Mue2ad
            DruckBlock.SA_Mue4a(i) = "&$m&#2&#a = C&#e&#s&#l * &$m&#2(s&#A&#d) = " & Format(Cesl, "0.0") & " * " & Format(Mue2ad, "0.00") & " = " & Format(Cesl * Mue2ad, "0.00")
            LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelastAussergewoehnlich = Cesl * Mue2ad * sk
        Else
            DruckBlock.SA_Mue4a(i) = "nicht maßgebend (keine Lage im norddeutschen Tiefland)"
        End If
    End Sub

    Private Function MueWHoehensprung(ByVal h As Single, ByVal b1 As Single, ByVal b2 As Single, ByVal s As Single, ByVal sName As String, ByVal MueS As Single, ByVal Oenorm As Boolean, ByRef Txt As String) As Single
        If Not Oenorm And h <= 0.5 Then
            Txt = "&$m&#w = 0 (h &_<_& 0,5 m)"
            Return 0
        End If
        Dim MueW As Single = 0
        If h > 0 Then MueW = (b1 + b2) / (2 * h)
        Txt = "&$m&#w = (b&#1 + b&#2) / 2h = (" & Format(b1, "0.00") & " + " & Format(b2, "0.00") & ") / " & Format(2 * h, "0.00") & " = " & Format(MueW, "0.00")
        Dim Grenze As Single
        Dim GrenzeTxt As String
        If Oenorm Then
            Grenze = GammaVerwehung * h / s
            GrenzeTxt = "&$g h / " & sName
        Else
            Grenze = GammaVerwehung * h / s - MueS
            GrenzeTxt = "&$g h / " & sName & " - &$m&#s"
        End If
        If MueW > Grenze Then
            MueW = Math.Max(Grenze, 0)
            Txt = "&$m&#w = (b&#1 + b&#2) / 2h > " & GrenzeTxt & " => &$m&#w = " & Format(MueW, "0.00")
        End If
        If Oenorm Then
            If MueW < 0.8 Then
                MueW = 0.8
                Txt = Txt & " < 0,8 => 0,80"
            ElseIf MueW > 4 Then
                MueW = 4
                Txt = Txt & " > 4,0 => 4,00"
            End If
        End If
        Return MueW
    End Function

    Private Function SummeHoehensprung(ByVal MueS As Single, ByVal MueW As Single, ByVal Oenorm As Boolean, ByVal Name As String, ByRef Txt As String) As Single
        Dim Mue2 As Single = MueS + MueW
        Txt = Name & " = &$m&#s + &$m&#w = " & Format(MueS, "0.00") & " + " & Format(MueW, "0.00") & " = " & Format(Mue2, "0.00")
        If Not Oenorm Then
            If Mue2 < 0.8 Then
                Mue2 = 0.8
                Txt = Txt & " < 0,8 => " & Name & " = 0,80"
            ElseIf Mue2 > 2.4 Then
                Mue2 = 2.4
                Txt = Txt & " > 2,4 => " & Name & " = 2,40"
            End If
        End If
        Return Mue2
    End Function

    ''' <summary>
    ''' ls = 2 h with 5 m ≤ ls ≤ 15 m (EN 1991-1-3 5.3.6 and 6.2).
    ''' </summary>
    Private Function Verwehungslaenge(ByVal h As Single, ByRef Txt As String) As Single
        Dim ls As Single = 2 * h
        Txt = "l&#s = 2 * h = 2 * " & Format(h, "0.00") & " = " & Format(ls, "0.00") & " m"
        If ls < 5 Then
            ls = 5
            Txt = Txt & " < 5 m => l&#s = 5,00 m"
        ElseIf ls > 15 Then
            ls = 15
            Txt = Txt & " > 15 m => l&#s = 15,00 m"
        End If
        Return ls
    End Function

    ''' <summary>
    ''' Wall or parapet: μ2 = γ h / s with 0.8 ≤ μ2 ≤ 2.0 (EN 1991-1-3 6.2(2)).
    ''' </summary>
    Private Function MueWand(ByVal h As Single, ByVal s As Single, ByVal sName As String, ByVal Name As String, ByRef Txt As String) As Single
        Dim Mue As Single = 0
        If s > 0 Then Mue = GammaVerwehung * h / s
        Txt = Name & " = &$g * h / " & sName & " = " & Format(GammaVerwehung, "0.0") & " * " & Format(h, "0.00") & " / " & Format(s, "0.00") & " = " & Format(Mue, "0.00")
        If Mue < 0.8 Then
            Mue = 0.8
            Txt = Txt & " < 0,8 => " & Name & " = 0,80"
        ElseIf Mue > 2 Then
            Mue = 2
            Txt = Txt & " > 2,0 => " & Name & " = 2,00"
        End If
        Return Mue
    End Function

    ''' <summary>
    ''' Valley of multi-span (3) and shed roofs (4) (EN 1991-1-3 5.3.4 Tab. 5.2, DIN 1055-5 4.2.5):
    ''' μ = 0.8 + 0.8 αM / 30 for αM ≤ 30°, 1.6 above, with αM = (α1 + α2) / 2 (shed: the steep
    ''' face counts as 90°), limited to what the valley of depth h holds: μ ≤ γ h / sk + μ1.
    ''' </summary>
    Private Sub KehleBerechnen(ByVal i As Integer, ByVal Mue1 As Single, ByVal sk As Single, ByVal sAd As Single, ByVal Ad As Boolean, ByVal Oenorm As Boolean)
        Dim h As Single = LastGenSchneeDaten(i).SA_deltaH
        Dim Name As String = IIf(Oenorm, "&$m&#2", "&$m&#3").ToString
        Dim aM As Single
        Dim Txt As String
        If LastGenSchneeDaten(i).SA_Opt = 3 Then
            aM = (LastGenSchneeDaten(i).DNG1 + LastGenSchneeDaten(i).DNG2) / 2
            Txt = "&$a&#M = " & Format(aM, "0.0") & "°"
        Else
            aM = (Math.Abs(LastGenSchneeDaten(i).DNG) + 90) / 2
            Txt = "&$a&#M = (&$a&#1 + 90°) / 2 = " & Format(aM, "0.0") & "°"
        End If
        Dim Mue As Single
        If aM <= 30 Then
            Mue = 0.8 + 0.8 * aM / 30
            Txt = Txt & " &_<_& 30° => " & Name & " = 0,8 + 0,8 * &$a&#M / 30° = " & Format(Mue, "0.00")
        Else
            Mue = 1.6
            Txt = Txt & " > 30° => " & Name & " = 1,60"
        End If

        Dim MueMax As Single = KehleBegrenzen(Mue, h, sk, "s&#k", Mue1, Name, Txt)
        DruckBlock.SA_Mue2s(i) = Txt
        LastGenSchneeDaten(i).SA_Mue2 = MueMax
        LastGenSchneeDaten_Zusatzwerte_DaWa(i).MaxSchneelast = MueMax * sk

        If Ad Then
            Dim Muead As Single = KehleBegrenzen(Mue, h, sAd, "s&#A&#d", Mue1, Name, Txt)
            AussergewoehnlichSetzen(i, Name & "&#a", Muead, Name & "(s&#A&#d)", sk, 3)
        End If
    End Sub

    ''' <summary>
    ''' μ ≤ γ h / s + μ1. Txt (the derivation of μ) is replaced by the limit when it governs.
    ''' </summary>
    Private Function KehleBegrenzen(ByVal Mue As Single, ByVal h As Single, ByVal s As Single, ByVal sName As String, ByVal Mue1 As Single, ByVal Name As String, ByRef Txt As String) As Single
        Dim Grenze As Single = Mue
        If s > 0 Then Grenze = GammaVerwehung * h / s + Mue1
        If Grenze < Mue Then
            Txt = Name & " = min(" & Format(Mue, "0.00") & "; &$g h / " & sName & " + &$m&#1) = " & Format(Grenze, "0.00")
            Return Grenze
        End If
        Return Mue
    End Function

    ''' <summary>
    ''' Accidental coefficient of drift types 2 to 5: μa = Cesl * μ(sAd) into the Zusatzwerte
    ''' (SA_Mue2a for types 2 to 4, SA_Mue3a for type 5), the print text and the maximum load.
    ''' </summary>
    Private Sub AussergewoehnlichSetzen(ByVal i As Integer, ByVal Name As String, ByVal Muead As Single, ByVal Basis As String, ByVal sk As Single, ByVal Typ As Integer)
        Dim Muea As Single = Cesl * Muead
        Dim Txt As String = Name & " = C&#e&#s&#l * " & Basis & " = " & Format(Cesl, "0.0") & " * " & Format(Muead, "0.00") & " = " & Format(Muea, "0.00")
        With LastGenSchneeDaten_Zusatzwerte_DaWa(i)
            .MaxSchneelastAussergewoehnlich = Muea * sk
            If Typ = 5 Then
                .SA_Mue3a = Muea
                DruckBlock.SA_Mue3a(i) = Txt
            Else
                .SA_Mue2a = Muea
                DruckBlock.SA_Mue2a(i) = Txt
            End If
        End With
    End Sub

    ''' <summary>
    ''' Drucken.DruckBlockIni allocates the print texts when a printout starts; a computation
    ''' before that (e.g. on saving) allocates them here.
    ''' </summary>
    Private Sub DruckBlockPruefen()
        If DruckBlock.SA_LS Is Nothing OrElse UBound(DruckBlock.SA_LS) < AktSchneeanhaufung Then DruckBlockIni(9)
    End Sub
#End Region

End Module
