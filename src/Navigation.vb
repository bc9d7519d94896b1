Module Navigation

    ''' <summary>
    ''' markiert is the screen on show, aktiviert(n) says whether screen n is switched on.
    ''' Screens: 1 childBasis, 2 childStandortAT (ÖNORM), 3 childWindDachGeometrie and
    ''' 4 childWindDachBereichuebersicht (wind on the roof), 9 childRegelschneelast (snow).
    ''' </summary>
    Public Structure TypNavigation
        Dim markiert As Integer
        Dim aktiviert() As Boolean
    End Structure

    Public musrNavigation As TypNavigation

    Private Const nMasken As Integer = 9

    Private Function MaskenTitel(ByVal Maske As Integer) As String
        Select Case Maske
            Case 1 : Return "Projekt und Lastarten"
            Case 2 : Return "Standort"
            Case 3 : Return "Wind: Dachform"
            Case 4 : Return "Wind: Dachbereiche"
            Case 9 : Return "Schnee: Regelschneelast"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Looks for the next switched-on screen in the direction of Schritt. Returns True when there is
    ''' none. With NurPruefen = False a screen that is found is shown.
    ''' </summary>
    Public Function NaviPerButton(ByVal Schritt As Integer, ByVal NurPruefen As Boolean) As Boolean
        Dim i As Integer = musrNavigation.markiert + Schritt
        Do While i >= 1 And i <= nMasken
            If musrNavigation.aktiviert(i) Then
                If Not NurPruefen Then
                    musrNavigation.markiert = i
                    MDIMain.DefInstance.Anzeige()
                End If
                Return False
            End If
            i += Math.Sign(Schritt)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Fills the navigator on MDIMain with the switched-on screens from screen Start on and marks
    ''' the current one.
    ''' </summary>
    Public Sub NavigationIni(ByVal Start As Integer)
        Dim Knoten As TreeNode
        With MDIMain.DefInstance.TreeNavi
            .BeginUpdate()
            .Nodes.Clear()
            For i As Integer = Math.Max(Start, 1) To nMasken
                If musrNavigation.aktiviert(i) Then
                    Knoten = .Nodes.Add(MaskenTitel(i))
                    Knoten.Tag = i
                    If i = musrNavigation.markiert Then .SelectedNode = Knoten
                End If
            Next
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Switches the screens on and off from LastGenDaten: the site for ÖNORM, the roof wind screens
    ''' with a roof wind load, the snow screen with the standard snow load or drifts.
    ''' </summary>
    Public Sub NaviAktualisieren()
        Dim WindDach, WindDachVorher As Boolean

        If musrNavigation.aktiviert Is Nothing Then ReDim musrNavigation.aktiviert(nMasken)
        WindDachVorher = musrNavigation.aktiviert(4)
        For i As Integer = 0 To nMasken
            musrNavigation.aktiviert(i) = False
        Next

        WindDach = LastGenDaten.LastDach_Winddruck Or LastGenDaten.LastDach_Windsog

        musrNavigation.aktiviert(1) = True
        musrNavigation.aktiviert(2) = (LastGenDaten.Zusatzoptionen = "ÖNORM") Or (LastGenDaten.Zusatzoptionen = "ÖNORM_2013")
        musrNavigation.aktiviert(3) = WindDach
        musrNavigation.aktiviert(4) = WindDach
        musrNavigation.aktiviert(9) = LastGenDaten.LastDach_Regelschnee Or (LastGenDaten.LastDach_Schneeanh > 0)

        ' Roof wind loads are printable once childWindDachBereichuebersicht has calculated them, so
        ' printing is switched off when they are switched on. Without them nothing waits.
        If Not WindDach Then
            MDIMain.DefInstance.cmdDrucken.Enabled = True
            MDIMain.DefInstance.MnuDrucken.Enabled = True
        ElseIf Not WindDachVorher Then
            MDIMain.DefInstance.cmdDrucken.Enabled = False
            MDIMain.DefInstance.MnuDrucken.Enabled = False
        End If
    End Sub

End Module
