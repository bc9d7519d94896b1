' Lays out the hardlock control sheet on a supplied Graphics surface and sizes the per-item arrays
' of the shared print block. The page state lives in module-level fields rather than being passed
' along, so HardlockAusdruck assigns them before its first SmartPrint, Vorschub or HLinie call.
' The sheet is written in sections: a title, hardlock state, user data, enabled modules, a
' checklist and a signature line. DruckBlockIni is independent of the printing path and only
' re-dimensions the arrays inside DruckBlock.
Imports System.Windows.Forms
Imports System.Drawing

Partial Module Drucken

    Public Druckauftrag As String

    Public strTabelle As TypTabelle

    Public AktDrucker As String = ""

    ''' <summary>
    ''' Drawing surface of the current print call, replaced at the start of every HardlockAusdruck
    ''' call.
    ''' </summary>
    Private g As Graphics

    Private SeitenNr As Integer
    Private Druckbereich As Rectangle
    Private X As Single
    Private Y As Single
    Private KopfHoehe As Integer
    Private DruckFont As Font
    Private ZeilenHoehe As Single
    ''' <summary>
    ''' Page counter reset to 1 by HardlockAusdruck and compared with SeitenNr to form its return
    ''' value.
    ''' </summary>
    Private AktSeite As Integer

    ''' <summary>
    ''' Left indent for the next printed text; HardlockAusdruck switches it between 0 cm for labels
    ''' and 7 cm for values.
    ''' </summary>
    Private EinzugLinks As Single
    Private EinzugRechts As Single

    Private Const HoehenFaktor As Single = 1.1

    Private SATypVorh1 As Boolean = False
    Private SATypVorh2 As Boolean = False
    Private SATypVorh3 As Boolean = False
    Private SATypVorh4 As Boolean = False
    Private SATypVorh5 As Boolean = False
    Private SAGrafikDrucken() As Boolean
    Public StrGrundlage_Schnee As String
    Public StrGrundlage_Wind As String

    Public DruckBlock As TypDruckBloecke

    Private eVordach As Single

    Public Startseite As Integer = 0
    Public SWOption As Boolean = True

    Public HuNN_unterdruecken As Boolean = False

    ''' <summary>
    ''' ReDim without Preserve discards earlier contents, and each array gets indices 0 to AnzSA, so
    ''' AnzSA = 3 gives four elements per array.
    ''' </summary>
    Public Sub DruckBlockIni(ByVal AnzSA As Integer)

        ReDim DruckBlock.SA_LS(AnzSA)
        ReDim DruckBlock.SA_Mue1a(AnzSA)
        ReDim DruckBlock.SA_MueS(AnzSA)
        ReDim DruckBlock.SA_MueW(AnzSA)
        ReDim DruckBlock.SA_Mue4s(AnzSA)
        ReDim DruckBlock.SA_Mue4a(AnzSA)
        ReDim DruckBlock.SA_Mue2s(AnzSA)
        ReDim DruckBlock.SA_Mue2a(AnzSA)
        ReDim DruckBlock.SA_Mue3s(AnzSA)
        ReDim DruckBlock.SA_Mue3a(AnzSA)
        ReDim DruckBlock.SA_Traufe(AnzSA)

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function HardlockAusdruck(ByVal GraphicsObjekt As Graphics, ByVal InDruckbereich As Rectangle, ByVal InDruckFont As Font, ByVal InSeitenNr As Integer) As Boolean
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim EinzelString As String

        ' The arguments are copied into module fields first so that every later call in this
        ' method uses this call's surface, area and font, not values left from a previous print.
        g = GraphicsObjekt
        SeitenNr = InSeitenNr
        Druckbereich = InDruckbereich
        DruckFont = InDruckFont

        ' Line height is measured once with the caller's font, before the title font swap below,
        ' and is not measured again in this method.
        ZeilenHoehe = g.MeasureString("X", DruckFont).Height
        AktSeite = 1
        ' Both indents start at 0 cm before the page is initialised.
        EinzugLinks = cmtopix(0)
        EinzugRechts = cmtopix(0)
        HardlockDruckSeiteInitialisieren()

        ' If creating the larger title font throws, the catch keeps the caller's font so the title
        ' is still printed.
        Try
            DruckFont = New Font("Arial Black", DruckFont.Size + 1)
        Catch e As Exception
            DruckFont = InDruckFont
        End Try
        EinzelString = "Hardlock-Kontrollzettel Nr. " & Hardlock.UserInfo.KdNr & "-" & Hardlock.UserInfo.HardlockNr
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungZentriert, True, False)
        Vorschub(1)

        ' The caller's font is restored after the title, so all following sections use it.
        DruckFont = InDruckFont
        EinzelString = "&_Hardlock-Informationen_& "
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Seriennummer (Ist):"
        ' Labels are printed with the third argument False, then the indent moves to 7 cm and the
        ' value follows with True; every label/value pair below repeats this sequence.
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.CurrHardlockSN
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Hardlock-Status:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        ' The status text depends only on CurrHardlockOK.
        EinzelString = IIf(Hardlock.CurrHardlockOK, "o.k.", "U N G Ü L T I G ! ! !")
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)

        Vorschub(1)
        EinzugLinks = cmtopix(0)
        EinzelString = "&_Benutzer-Informationen (UserInfo.dat)_& "
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzelString = "Seriennummer (Soll):"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.UserInfo.SollSerienNummer
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Kunden- / Hardlock-Nr.:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.UserInfo.KdNr & "-" & Hardlock.UserInfo.HardlockNr
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Anwender:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.UserInfo.BenutzerName
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Administrator-Status (Zusatzmenü):"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        ' The administrator flag is printed with a warning suffix when set, so it stands out on
        ' the sheet.
        EinzelString = IIf(Hardlock.UserInfo.Administrator, "ja    -    A C H T U N G ! ! !", "nein")
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Hardlockerstellungs-Datum:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.UserInfo.ErstellungsDatum
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)

        Vorschub(1)
        EinzugLinks = cmtopix(0)
        EinzelString = "&_Freischaltungen (LastGenLock.dat)_& "
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzelString = "Seriennummer (Soll):"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        EinzelString = Hardlock.LastGenFreischaltungen.SollSerienNummer
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        EinzugLinks = cmtopix(0)
        EinzelString = "Freigeschaltete Module:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, False, False)
        EinzugLinks = cmtopix(7)
        ' Only indices 1 to 99 are checked, so Schalter and LastGenSchalterInfo must reach index
        ' 99; switched-off modules print nothing and index 0 is never read.
        For i As Integer = 1 To 99
            If Hardlock.LastGenFreischaltungen.Schalter(i) = True Then
                EinzelString = Chr(149) & " " & Hardlock.LastGenSchalterInfo(i)
                SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
            End If
        Next

        Vorschub(5)
        EinzugLinks = cmtopix(0)
        EinzelString = "&_Checkliste_& "
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        Vorschub(0.5)
        ' Each checklist entry is preceded by a half-step Vorschub to separate the items.
        EinzelString = Chr(144) & "   Kontrollzettel geprüft"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        Vorschub(0.5)
        EinzelString = Chr(144) & "   Sicherungskopie der Dateien auf Festplatte erstellt"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        Vorschub(0.5)
        EinzelString = Chr(144) & "   USB-Stick beschriftet"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        Vorschub(0.5)
        EinzelString = Chr(144) & "   Anwender in Datenbank eingetragen"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)

        Vorschub(4)
        EinzelString = "Datum, Unterschrift:"
        SmartPrint(EinzelString, AusrichtungsTyp.AusrichtungLinks, True, False)
        ' The horizontal line follows the signature label as the final output of the sheet.
        HLinie()

        ' The result is True only when the requested page number is below the current page
        ' counter, e.g. InSeitenNr 0 with AktSeite still 1 returns True, while InSeitenNr 1 with
        ' AktSeite 1 returns False.
        If SeitenNr < AktSeite Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
