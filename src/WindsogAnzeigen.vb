' Holds module-wide parameter records for the wind-suction graphics of walls and roofs, and
' derives drawing data from the roof record. ErmittleDachSchnittDaten first calls WerteUebertragen
' with the display type. It then copies five roof fields with their labels into the shared
' DachSchnittDaten and shows them in a message box. SonderDachBereiche splits a special roof plan
' into labelled rectangles. It hands each candidate rectangle to SonderZoneHinzu, which drops
' unlabelled or empty ones, so callers get only drawable zones.
Option Strict Off
Option Explicit On
Module WindsogWandGrafik

    Public WindsogWandGrafikParameter As TypWindsogWandGrafikParameter

    ''' <summary>
    ''' One shared record per program run. It pairs five values (A to E) for each of two wind
    ''' directions, WRA and WRB, with a label string for each value.
    ''' </summary>
    Structure TypWindsogWandGrafikParameter
        Dim Geb_B As Single
        Dim Geb_L As Single
        Dim Geb_H As Single
        Dim A_WRA As Single
        Dim B_WRA As Single
        Dim C_WRA As Single
        Dim D_WRA As Single
        Dim E_WRA As Single

        Dim A_WRB As Single
        Dim B_WRB As Single
        Dim C_WRB As Single
        Dim D_WRB As Single
        Dim E_WRB As Single

        'Bez
        Dim A_WRA_Bez As String
        Dim B_WRA_Bez As String
        Dim C_WRA_Bez As String
        Dim D_WRA_Bez As String
        Dim E_WRA_Bez As String

        Dim A_WRB_Bez As String
        Dim B_WRB_Bez As String
        Dim C_WRB_Bez As String
        Dim D_WRB_Bez As String
        Dim E_WRB_Bez As String
    End Structure

End Module
Module WindsogDachGrafik

    Public WindsogDachGrafikParameter As TypWindsogDachGrafikParameter
    Public DachSchnittDaten As TypDachSchnittDaten

    Structure TypWindsogDachGrafikParameter
        Dim Geb_B As Single 'Gesamtbreite
        Dim Geb_L As Single
        Dim Geb_H As Single
        Dim Abstand_B As Single 'Abstand gg Ende vereinbartes längsschwingendes Syst
        Dim Abstand_L As Single 'Abstand gg Ende vereinbartes quersch. Syst

        Dim Fh_WRA As Single    'Abstand Fahhzeug-Fahrzeug in Längsrichtung Abschnitt A der Wind----Richtung
        Dim Ft_WRA As Single    'Abstand Fahhzeug-Fahrzeug in Tiefe
        Dim G_WRA As Single
        Dim H_WRA As Single
        Dim I_WRA As Single
        Dim J_WRA As Single
        Dim Fh_WRB As Single
        Dim Ft_WRB As Single
        Dim G_WRB As Single
        Dim H_WRB As Single
        Dim I_WRB As Single
        Dim J_WRB As Single
        Dim Fh_WRC As Single
        Dim Ft_WRC As Single
        Dim G_WRC As Single
        Dim H_WRC As Single
        Dim I_WRC As Single
        Dim J_WRC As Single
        Dim Fh_WRD As Single
        Dim Ft_WRD As Single
        Dim G_WRD As Single
        Dim H_WRD As Single
        Dim I_WRD As Single
        Dim J_WRD As Single

        'Texte
        Dim Fh_WRA_Bez As String
        Dim Ft_WRA_Bez As String    'Abstand Fahhzeug-Fahrzeug in Tiefe
        Dim G_WRA_Bez As String
        Dim H_WRA_Bez As String
        Dim I_WRA_Bez As String
        Dim J_WRA_Bez As String
        Dim Fh_WRB_Bez As String
        Dim Ft_WRB_Bez As String
        Dim G_WRB_Bez As String
        Dim H_WRB_Bez As String
        Dim I_WRB_Bez As String
        Dim J_WRB_Bez As String
        Dim Fh_WRC_Bez As String
        Dim Ft_WRC_Bez As String
        Dim G_WRC_Bez As String
        Dim H_WRC_Bez As String
        Dim I_WRC_Bez As String
        Dim J_WRC_Bez As String
        Dim Fh_WRD_Bez As String
        Dim Ft_WRD_Bez As String
        Dim G_WRD_Bez As String
        Dim H_WRD_Bez As String
        Dim I_WRD_Bez As String
        Dim J_WRD_Bez As String

        'Einheitszeichen 1..8
        Dim Fh_WRA_OZ As Integer    'Abstand Fahhzeug-Fahrzeug in Längsrichtung Abschnitt A der Wind----Richtung
        Dim Ft_WRA_OZ As Integer    'Abstand Fahhzeug-Fahrzeug in Tiefe
        Dim G_WRA_OZ As Integer
        Dim H_WRA_OZ As Integer
        Dim I_WRA_OZ As Integer
        Dim J_WRA_OZ As Integer
        Dim Fh_WRB_OZ As Integer
        Dim Ft_WRB_OZ As Integer
        Dim G_WRB_OZ As Integer
        Dim H_WRB_OZ As Integer
        Dim I_WRB_OZ As Integer
        Dim J_WRB_OZ As Integer
        Dim Fh_WRC_OZ As Integer
        Dim Ft_WRC_OZ As Integer
        Dim G_WRC_OZ As Integer
        Dim H_WRC_OZ As Integer
        Dim I_WRC_OZ As Integer
        Dim J_WRC_OZ As Integer
        Dim Fh_WRD_OZ As Integer
        Dim Ft_WRD_OZ As Integer
        Dim G_WRD_OZ As Integer
        Dim H_WRD_OZ As Integer
        Dim I_WRD_OZ As Integer
        Dim J_WRD_OZ As Integer
    End Structure

    ''' <summary>
    ''' The arrays are used from index 1 to n_Abschnitte. Index 0 exists after ReDim but stays
    ''' unset.
    ''' </summary>
    Structure TypDachSchnittDaten
        Dim n_Abschnitte As Integer
        Dim AbschnittLang() As Single
        Dim Wert() As Single
        Dim Bez() As String
    End Structure

    Public Sub ErmittleDachSchnittDaten(ByVal schnitt_ParallelB As Boolean, _
            ByVal schnitt_Lt As Single, _
            ByVal schnitt_ax As Single, _
            ByVal schnitt_ay As Single, _
            ByVal AnzTyp As String)

        Dim kk As Integer, s As String

        ' Runs before the arrays are filled, because the Select below reads
        ' WindsogDachGrafikParameter.
        WerteUebertragen(AnzTyp)

        ' The cut always has five sections of equal length. With schnitt_Lt = 20 each
        ' AbschnittLang is 4.
        DachSchnittDaten.n_Abschnitte = 5 'Für Teilsyst
        ' ReDim without Preserve discards any earlier cut, so each call rebuilds DachSchnittDaten
        ' from scratch.
        ReDim DachSchnittDaten.AbschnittLang(DachSchnittDaten.n_Abschnitte)
        ReDim DachSchnittDaten.Wert(DachSchnittDaten.n_Abschnitte)
        ReDim DachSchnittDaten.Bez(DachSchnittDaten.n_Abschnitte)

        For kk = 1 To DachSchnittDaten.n_Abschnitte
            DachSchnittDaten.AbschnittLang(kk) = schnitt_Lt / DachSchnittDaten.n_Abschnitte
            Select Case kk
                Case 1
                    DachSchnittDaten.Wert(kk) = WindsogDachGrafikParameter.Fh_WRA
                    DachSchnittDaten.Bez(kk) = WindsogDachGrafikParameter.Fh_WRA_Bez
                Case 2
                    DachSchnittDaten.Wert(kk) = WindsogDachGrafikParameter.Ft_WRA
                    DachSchnittDaten.Bez(kk) = WindsogDachGrafikParameter.Ft_WRA_Bez
                Case 3
                    DachSchnittDaten.Wert(kk) = WindsogDachGrafikParameter.G_WRA
                    DachSchnittDaten.Bez(kk) = WindsogDachGrafikParameter.G_WRA_Bez
                Case 4
                    DachSchnittDaten.Wert(kk) = WindsogDachGrafikParameter.H_WRA
                    DachSchnittDaten.Bez(kk) = WindsogDachGrafikParameter.H_WRA_Bez
                Case 5
                    DachSchnittDaten.Wert(kk) = WindsogDachGrafikParameter.I_WRA
                    DachSchnittDaten.Bez(kk) = WindsogDachGrafikParameter.I_WRA_Bez
            End Select
        Next

        ' Builds one text line per section, such as "G: lg = 4, w = 1.2", for the message box
        ' below.
        s = ""
        For kk = 1 To DachSchnittDaten.n_Abschnitte
            s = s & DachSchnittDaten.Bez(kk) & ": " & "lg = " & DachSchnittDaten.AbschnittLang(kk).ToString & ", w = " & DachSchnittDaten.Wert(kk).ToString & vbCrLf
        Next


        MsgBox(s)
    End Sub

    ''' <summary>
    ''' Zones of a canopy (Dachform 8) or free-standing roof (14 to 17) on its plan GebB x GebL in m,
    ''' for the screen and the printout alike, placed by the labels of the first wind direction
    ''' (Bez(0..5) of the fields Fh, Ft, G, H, I, J). Each entry is a field and its rectangle from
    ''' the top left corner. Canopy: B strips e = min(b1/2, d1/4) wide along both sides, A between.
    ''' Free-standing roofs (EN 1991-1-4, 7.3): B/C along the edges (L/10 at the top and bottom,
    ''' B/10 at the sides), A inside, and D as a strip d/10 wide along the ridge of a duopitch roof
    ''' (at LF from the top for 16, at BF from the left for 17).
    ''' </summary>
    Public Function SonderDachBereiche(ByVal Dachform As Integer, ByVal GebB As Single, ByVal GebL As Single, ByVal Bez() As String) As List(Of KeyValuePair(Of Integer, RectangleF))
        ' Each entry is the index of a field in Bez (0 to 5) together with its rectangle in plan
        ' metres.
        Dim Zonen As New List(Of KeyValuePair(Of Integer, RectangleF))
        ' A value of -1 means no field carries that label. SonderZoneHinzu then skips every
        ' rectangle of that kind.
        Dim FeldA As Integer = -1
        Dim FeldRand As Integer = -1
        Dim FeldD As Integer = -1
        Dim rx, ry, ax0, ay0, ax1, ay1, D0, D1 As Single

        ' Counts down, so when a label appears twice the lowest index wins. Bez must hold at least
        ' indices 0 to 5.
        For Feld As Integer = 5 To 0 Step -1
            Select Case Trim(Bez(Feld))
                Case "A"
                    FeldA = Feld
                Case "B", "C", "B/C"
                    FeldRand = Feld
                Case "D"
                    FeldD = Feld
            End Select
        Next

        ' Canopy case. With GebB = 10 and GebL = 12, rx = min(5, 3) = 3, giving edge strips at x
        ' 0..3 and 7..10 and the inner area at x 3..7. If GebB/2 is the smaller value, the inner
        ' area has zero width and is dropped.
        If Dachform = 8 Then
            rx = Math.Min(GebB / 2, GebL / 4)
            SonderZoneHinzu(Zonen, FeldRand, 0, 0, rx, GebL)
            SonderZoneHinzu(Zonen, FeldRand, GebB - rx, 0, GebB, GebL)
            ax0 = rx
            ay0 = 0
            ax1 = GebB - rx
            ay1 = GebL
        Else
            ' With GebB = 10 and GebL = 20, rx = 1 and ry = 2. The top and bottom strips span the
            ' full width. The side strips then fill y 2..18 only, so no strips overlap at the
            ' corners.
            rx = GebB / 10
            ry = GebL / 10
            SonderZoneHinzu(Zonen, FeldRand, 0, 0, GebB, ry)
            SonderZoneHinzu(Zonen, FeldRand, 0, GebL - ry, GebB, GebL)
            SonderZoneHinzu(Zonen, FeldRand, 0, ry, rx, GebL - ry)
            SonderZoneHinzu(Zonen, FeldRand, GebB - rx, ry, GebB, GebL - ry)
            ax0 = rx
            ay0 = ry
            ax1 = GebB - rx
            ay1 = GebL - ry
        End If

        ' The ridge strip is one tenth of the plan length wide, centred on LF. It is clamped to
        ' the inner area, which is split around it. With LF = 10 and GebL = 20, D spans y 9..11
        ' and A spans y 2..9 and 11..18. With LF = 1, D0 and D1 both become 2, so D and the upper
        ' A are empty and dropped, and A spans y 2..18.
        If FeldD >= 0 And Dachform = 16 Then
            D0 = Math.Max(LastGenWind.LastGenWindDaten.LF - GebL / 20, ay0)
            D1 = Math.Min(LastGenWind.LastGenWindDaten.LF + GebL / 20, ay1)
            SonderZoneHinzu(Zonen, FeldD, ax0, D0, ax1, D1)
            SonderZoneHinzu(Zonen, FeldA, ax0, ay0, ax1, D0)
            SonderZoneHinzu(Zonen, FeldA, ax0, D1, ax1, ay1)
        ElseIf FeldD >= 0 And Dachform = 17 Then
            D0 = Math.Max(LastGenWind.LastGenWindDaten.BF - GebB / 20, ax0)
            D1 = Math.Min(LastGenWind.LastGenWindDaten.BF + GebB / 20, ax1)
            SonderZoneHinzu(Zonen, FeldD, D0, ay0, D1, ay1)
            SonderZoneHinzu(Zonen, FeldA, ax0, ay0, D0, ay1)
            SonderZoneHinzu(Zonen, FeldA, D1, ay0, ax1, ay1)
        Else
            SonderZoneHinzu(Zonen, FeldA, ax0, ay0, ax1, ay1)
        End If
        Return Zonen
    End Function

    Private Sub SonderZoneHinzu(ByVal Zonen As List(Of KeyValuePair(Of Integer, RectangleF)), ByVal Feld As Integer, ByVal x0 As Single, ByVal y0 As Single, ByVal x1 As Single, ByVal y1 As Single)
        ' Filters out fields whose label was not found (-1), as well as zero-size or inverted
        ' rectangles produced by clamping or by a zero-width inner area.
        If Feld < 0 Or x1 <= x0 Or y1 <= y0 Then Exit Sub
        Zonen.Add(New KeyValuePair(Of Integer, RectangleF)(Feld, RectangleF.FromLTRB(x0, y0, x1, y1)))
    End Sub
End Module
