Option Strict Off
Option Explicit On
Module WindsogWandGrafik

    Public WindsogWandGrafikParameter As TypWindsogWandGrafikParameter

    ''' <summary>
    ''' A value type, so assigning it copies all fields. Singles start at 0 and strings at Nothing.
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
    ''' <summary>
    ''' Shared module-wide. Every call to ErmittleDachSchnittDaten overwrites it.
    ''' </summary>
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
    ''' Arrays are 1-based up to n_Abschnitte. AbschnittLang, Wert and Bez share one index per part.
    ''' </summary>
    Structure TypDachSchnittDaten
        Dim n_Abschnitte As Integer
        Dim AbschnittLang() As Single
        Dim Wert() As Single
        Dim Bez() As String
    End Structure

    ''' <summary>
    ''' Rebuilds DachSchnittDaten from scratch on each call, so any earlier section data is lost. It
    ''' fills five equal parts with values and labels, then shows them in a message box.
    ''' </summary>
    Public Sub ErmittleDachSchnittDaten(ByVal schnitt_ParallelB As Boolean, _
            ByVal schnitt_Lt As Single, _
            ByVal schnitt_ax As Single, _
            ByVal schnitt_ay As Single, _
            ByVal AnzTyp As String)

        Dim kk As Integer, s As String

        ' Runs first, with AnzTyp passed on unchanged. The loop below reads
        ' WindsogDachGrafikParameter as it stands after this call.
        WerteUebertragen(AnzTyp)

        DachSchnittDaten.n_Abschnitte = 5 'Für Teilsyst
        ' Upper bound is n_Abschnitte, so each array has indices 0..5. Index 0 stays unused and
        ' the parts sit at 1..5.
        ReDim DachSchnittDaten.AbschnittLang(DachSchnittDaten.n_Abschnitte)
        ReDim DachSchnittDaten.Wert(DachSchnittDaten.n_Abschnitte)
        ReDim DachSchnittDaten.Bez(DachSchnittDaten.n_Abschnitte)

        For kk = 1 To DachSchnittDaten.n_Abschnitte
            ' Every part gets the same length. For example, schnitt_Lt = 10 gives 2 per part. A
            ' length of 0 gives parts of 0, and n_Abschnitte is fixed at 5, so this never divides
            ' by zero.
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

        s = ""
        For kk = 1 To DachSchnittDaten.n_Abschnitte
            ' ToString follows the current culture, so the decimal separator can differ between
            ' machines. A label that is still Nothing adds nothing, and the line starts with ": ".
            s = s & DachSchnittDaten.Bez(kk) & ": " & "lg = " & DachSchnittDaten.AbschnittLang(kk).ToString & ", w = " & DachSchnittDaten.Wert(kk).ToString & vbCrLf
        Next


        ' MsgBox is modal, so this call blocks until the user closes it.
        MsgBox(s)
    End Sub
End Module
