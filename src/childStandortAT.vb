' Lets the user fix a building site either by picking a place from the GeoDatAT table or by free
' entry, and derives snow and wind base values from it. A search fills GeoDatenZeiger with
' matching table rows, ListBoxOrteFuellen sorts and lists them, and selecting an entry sets Index
' and LastGenDaten.OrtIndex, after which OrtSetzen copies the place data and calls SchneeAnpassen
' and then WindAnpassen. Index is the shared state: a table row in database mode, -1 in free mode.
' IniModus is set True while code itself changes controls, so the event handlers skip writing user
' input back. OnActivated restores the mode from LastGenDaten.OrtIndex when the form comes to the
' front.
Option Strict Off
Option Explicit On

Public Class childStandortAT
    Inherits LastGen.childVORLAGE
#Region "Allgemeine Variablen..."
    ''' <summary>
    ''' Index is the GeoDatAT row of the current place, or -1 in free-entry mode; BackupIndex keeps
    ''' the value read on activation so that switching back to the database can restore it.
    ''' </summary>
    Private Index, BackupIndex As Integer
    ''' <summary>
    ''' Checked by every input handler: while True, control changes come from code and are not
    ''' stored as user input.
    ''' </summary>
    Private IniModus As Boolean = True
#End Region
#Region "Ortssuche..."
    ''' <summary>
    ''' One-based list of GeoDatAT row numbers; slots 1 to GeoDatenZeiger_n are used and slot 0 is
    ''' not.
    ''' </summary>
    Private GeoDatenZeiger() As Integer
    Private GeoDatenZeiger_n As Integer
#End Region
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Each button is disabled when NaviPerButton for its direction (-1 back, 1 forward) returns
    ''' True with the second argument True.
    ''' </summary>
    Private Sub ChildNavigationSperren()
        If NaviPerButton(-1, True) Then
            ButtonZurueck.Enabled = False
        Else
            ButtonZurueck.Enabled = True
        End If
        If NaviPerButton(1, True) Then
            ButtonWeiter.Enabled = False
        Else
            ButtonWeiter.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Prefix search on the place name in column 1, with both sides upper-cased; if nothing
    ''' matches, the term is shortened by one character and the scan repeats, e.g. "GRAZX" finds
    ''' nothing and "GRAZ" is tried next.
    ''' </summary>
    Private Sub CmdSuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSuch.Click
        Dim Zeichen As Integer
        Dim SpalteName, Akt As String
        Dim SuchBegriff As String = UCase(TxtSuch.Text)
        If SuchBegriff = "" Then
            Exit Sub
        End If
        SpalteName = "Ort"
        IniModus = True
        ' Leaves IniModus False, so the selection made when the list is filled also shows
        ' PanelSchneeHinweis.
        IniModus = False
Redo:
        Zeichen = Len(SuchBegriff)
        ' Cleared on every pass, so only the matches of the last, possibly shortened, term
        ' survive.
        ReDim GeoDatenZeiger(GeoDatAT.AnzBloecke)
        GeoDatenZeiger_n = 0
        Dim Pos As Integer
        Dim Oeffnen As Boolean
        For Pos = 0 To GeoDatAT.AnzBloecke
            Oeffnen = False
            Akt = UCase(GeoDatAT.Inhalt(Pos, 1))
            Akt = Strings.Left(Akt, Zeichen)
            If Akt = SuchBegriff And Not Oeffnen Then
                GeoDatenZeiger_n = GeoDatenZeiger_n + 1
                GeoDatenZeiger(GeoDatenZeiger_n) = Pos
            End If
        Next
        If GeoDatenZeiger_n = 0 Then
            ' The term is only shortened while more than one character remains; a one-character
            ' term with no match ends the search with the message.
            If Zeichen > 1 Then
                SuchBegriff = Strings.Left(SuchBegriff, Zeichen - 1)
                GoTo Redo
            Else
                MsgBox("Es wurden keine Einträge gefunden." & vbNewLine & vbNewLine & "Bei Ortsnamen bitte Groß- und Kleinschreibung beachten!", MsgBoxStyle.Information, "Suche erfolglos")
                Exit Sub
            End If
        End If
        ListBoxOrteFuellen()
    End Sub
    ''' <summary>
    ''' Sorts the matched rows by place name with an insertion sort, then fills the list box in that
    ''' order so that list position p corresponds to GeoDatenZeiger(p + 1).
    ''' </summary>
    Private Sub ListBoxOrteFuellen()
        If GeoDatenZeiger_n = 0 Then
            Exit Sub
        End If
#Region "Einfügen im Vergleich"
        Dim GeoDatenZeiger_Temp() As Integer
        Dim LeftJ As String
        Dim J, Pos As Integer
        Dim Akt As String
        Dim i As Integer
        ReDim GeoDatenZeiger_Temp(GeoDatenZeiger_n)
        GeoDatenZeiger_Temp(1) = GeoDatenZeiger(1)
        ' Trace for names B, A, C: Temp starts as B; A is smaller than B, so B shifts to slot 2
        ' and A goes to slot 1; C is larger than both and is appended at slot 3, giving A, B, C.
        For J = 2 To GeoDatenZeiger_n
            LeftJ = GeoDatAT.Inhalt(GeoDatenZeiger(J), 1)
            For Pos = 1 To (J - 1)
                Akt = GeoDatAT.Inhalt(GeoDatenZeiger_Temp(Pos), 1)
                ' The comparison is strictly greater, so equal names keep their table order.
                If Akt > LeftJ Then
                    For i = J To (Pos + 1) Step -1
                        GeoDatenZeiger_Temp(i) = GeoDatenZeiger_Temp(i - 1)
                    Next i
                    GeoDatenZeiger_Temp(Pos) = GeoDatenZeiger(J)
                    Exit For
                End If
                ' No larger name was found before J, so the new row goes at the end of the sorted
                ' part.
                If Pos = J - 1 Then GeoDatenZeiger_Temp(J) = GeoDatenZeiger(J)
            Next Pos
        Next J
        For J = 1 To GeoDatenZeiger_n
            GeoDatenZeiger(J) = GeoDatenZeiger_Temp(J)
        Next J
#End Region
        ListBoxOrte.Items.Clear()
        For Pos = 1 To GeoDatenZeiger_n
            ListBoxOrte.Items.Add(GeoDatAT.Inhalt(GeoDatenZeiger(Pos), 1))
        Next Pos
        ' Selecting the first sorted place raises SelectedIndexChanged, which loads that place.
        ListBoxOrte.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Re-runs the selection logic so that clicking the already selected entry still reloads the
    ''' place.
    ''' </summary>
    Private Sub ListBoxOrte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxOrte.Click
        ListBoxOrte_SelectedIndexChanged(sender, e)
    End Sub
    Private Sub ListBoxOrte_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxOrte.SelectedIndexChanged
        ' Any exception is swallowed, for example when GeoDatenZeiger has not been filled by a
        ' search yet.
        Try
            Index = ListBoxOrte.SelectedIndex
            ' List positions are zero-based and the pointer list is one-based, hence the +1.
            Index = GeoDatenZeiger(Index + 1)
            LastGenDaten.OrtIndex = Index
            ' Column 2 of the table holds the height in metres; in demo mode the height is always
            ' 99.
            If Not DemoModus Then LastGenDaten.HuNN = GeoDatAT.Inhalt(Index, 2) Else LastGenDaten.HuNN = 99
            OrtSetzen()

            If Not IniModus Then
                PanelSchneeHinweis.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the row Index and copies its country, name, part of town and height into
    ''' LastGenDaten_Zusatzwerte_DaWa, then recomputes snow before wind.
    ''' </summary>
    Private Sub OrtSetzen()
        Try
            GrpOrt.Text = GeoDatAT.Inhalt(Index, 1)
        Catch ex As Exception
            ' If the name cannot be read, for example because Index is out of range, the method
            ' falls back to row 1 for everything below.
            Index = 1
        End Try
        LblLand.Text = GeoDatAT.Inhalt(Index, 0)
        LblOrt.Text = GeoDatAT.Inhalt(Index, 1)
        LblH.Text = GeoDatAT.Inhalt(Index, 2) & " m"
        ' The input box shows LastGenDaten.HuNN, which may differ from the table height shown in
        ' LblH.
        MibH.Wert = LastGenDaten.HuNN
        LblHKomm.Text = ""
        'demo
        If DemoModus Then
            LastGenDaten.HuNN = 99
            LblH.Text = "99 m *)"
            MibH.Wert = 99
            LblHKomm.Text = "*) DEMOVERSION - verfälscht!" & vbNewLine
        End If
        LblHKomm.Text &= "Hinweis: Die Höhenangabe ist als Anhaltswert zu verstehen. Insbesondere in hügeligen Gebieten kann bei Berücksichtigung der tatsächlichen Lage im Ort die Höhe abweichen."

        'Daten kopieren
        LastGenDaten_Zusatzwerte_DaWa.Standort_InfoString = GeoDatAT.Inhalt(Index, 1)
        LastGenDaten_Zusatzwerte_DaWa.Standort_Land = GeoDatAT.Inhalt(Index, 0)
        LastGenDaten_Zusatzwerte_DaWa.Standort_Ort = GeoDatAT.Inhalt(Index, 1)
        LastGenDaten_Zusatzwerte_DaWa.Standort_Ortsteil = GeodatenAccess.GeoDaten.Ortsteil(Index)
        Try
            ' A table height that is not an integer is stored as 0.
            LastGenDaten_Zusatzwerte_DaWa.Standort_Hohe = Integer.Parse(GeoDatAT.Inhalt(Index, 2))
        Catch ex As Exception
            LastGenDaten_Zusatzwerte_DaWa.Standort_Hohe = 0
        End Try

        SchneeAnpassen()
        WindAnpassen()
    End Sub
    ''' <summary>
    ''' Sets the snow zone for all nine LastGenSchneeDaten entries according to the mode: database
    ''' place (zones reset to 0), free entry (entry 0 copied to 1 to 8), or demo (fixed zone 7). It
    ''' then reflects the zone in the radio buttons and ends with IniModus False, whatever its value
    ''' on entry.
    ''' </summary>
    Private Sub SchneeAnpassen()
        Dim i, Zone As Integer
        IniModus = True
        If Not DemoModus And Index > -1 Then 'genau
            For i = 0 To 8
                LastGenSchneeDaten(i).Zone = 0
            Next i
            Mib_sk.Enabled = True
            SchneeBodenAT()
        Else
            If Not DemoModus Then 'normal
                For i = 0 To 8
                    LastGenSchneeDaten(i).Zone = LastGenSchneeDaten(0).Zone
                Next i
                ' In free mode the sk field can be edited only when zone 0 is selected.
                If LastGenSchneeDaten(0).Zone = 0 Then
                    Mib_sk.Enabled = True
                Else
                    Mib_sk.Enabled = False
                End If
                SchneeBodenAT()
            Else 'demo
                For i = 0 To 8
                    LastGenSchneeDaten(i).Zone = 7
                Next i
                Mib_sk.Enabled = False
                SchneeBodenAT()
                GroupBoxSchnee.Text = "Basisdaten Schnee (verfälscht)"
            End If
        End If
        Zone = LastGenSchneeDaten(0).Zone
        Select Case Zone
            Case 1 : RadioSLZ1.Checked = True
            Case 2 : RadioSLZ2.Checked = True
            Case 3 : RadioSLZ3.Checked = True
            Case 4 : RadioSLZ4.Checked = True
            Case 5 : RadioSLZ5.Checked = True
            Case 6 : RadioSLZ6.Checked = True
            Case 7 : RadioSLZ7.Checked = True
            ' Any zone outside 1 to 7, including 0, checks RadioSLZ0.
            Case Else : RadioSLZ0.Checked = True
        End Select
        Mib_sk.Wert = LastGenSchneeDaten(0).sk
        IniModus = False
    End Sub
    ''' <summary>
    ''' Chooses the wind procedure and vref for the mode, then shows vb, qb, the pressure from
    ''' StaudruckErmitteln and the reference height. Like SchneeAnpassen, it leaves IniModus False
    ''' on exit.
    ''' </summary>
    Private Sub WindAnpassen()
        Dim vref As Single
        Dim temp As Single
        IniModus = True
        MibH.Enabled = True
        If Not DemoModus And Index > -1 Then 'genau
            vref = GeoDatAT.Inhalt(Index, 5)
            ' If the entered height is more than 250 m above the table height, the simplified
            ' procedure is forced. Example: with a table height of 400 m, a HuNN of 651 gives 401
            ' > 400, so BasiswindgeschwindigkeitAT replaces the table vref from column 5.
            If LastGenDaten.HuNN - 250 > CSng(GeoDatAT.Inhalt(Index, 2)) Then
                LastGenWindDaten.StaudruckVerfahrenVereinfacht = True
                vref = BasiswindgeschwindigkeitAT()
            Else
                LastGenWindDaten.StaudruckVerfahrenVereinfacht = False
            End If
            ' Windzone stores the velocity scaled by 1000; the demo value 28000 and
            ' Mib_vb_AfterKontrolle use the same scale.
            LastGenWindDaten.Windzone = Runden(vref, 3) * 1000
            RadioWindEinfach.Enabled = False
            RadioWindGenau.Enabled = False
            Mib_vb.Enabled = False
        Else
            If Not DemoModus Then 'normal
                ' In free mode the detailed procedure lets the user enter vb and locks the height
                ' field.
                If LastGenWindDaten.StaudruckVerfahrenVereinfacht Then
                    Mib_vb.Enabled = False
                Else
                    Mib_vb.Enabled = True
                    MibH.Enabled = False
                    'unterdrücken
                    HuNN_unterdruecken = True
                End If
                RadioWindEinfach.Enabled = True
                RadioWindGenau.Enabled = True
            Else 'demo
                LastGenWindDaten.StaudruckVerfahrenVereinfacht = False
                LastGenWindDaten.Windzone = 28000
                Mib_vb.Enabled = False
                RadioWindEinfach.Enabled = False
                RadioWindGenau.Enabled = False
                GroupBoxWind.Text = "Basisdaten Wind (verfälscht)"
            End If
        End If
        RadioWindEinfach.Checked = LastGenWindDaten.StaudruckVerfahrenVereinfacht
        RadioWindGenau.Checked = Not RadioWindEinfach.Checked
        Mib_vb.Wert = BasiswindgeschwindigkeitAT()
        mib_qb.Wert = BasisgeschwindigkeitsdruckAT()
        StaudruckErmitteln()
        Mib_qp.Wert = LastGenWindDaten.Staudruck

        ' The reference height z is h, plus hp when Dachform is 1; for example, h 6 and hp 1.5
        ' display as "7.50 m".
        temp = LastGenWindDaten.h
        If (1 = LastGenWindDaten.Dachform) Then
            temp += LastGenWindDaten.hp
        End If
        LblZBezug.Text = "(Bezugshöhe z = " & Format(temp, "0.00") & " m)"

        IniModus = False
    End Sub
    ''' <summary>
    ''' The warning only informs the user; the switch to the simplified procedure when the height
    ''' exceeds the table value by more than 250 m happens in WindAnpassen.
    ''' </summary>
    Private Sub MibH_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibH.AfterKontrolle
        Dim str As String
        If Not IniModus Then
            LastGenDaten.HuNN = MibH.Wert
            If Index > -1 Then
                If LastGenDaten.HuNN - CInt(GeoDatAT.Inhalt(Index, 2)) > 250 Then
                    str = "Liegt die Seehöhe des Standortes mehr als 250 m über jener des nächstgelegenen Ortes, ist das ortsunabhängige Verfahren anzuwenden!"
                    MsgBox(str, MsgBoxStyle.Exclamation, "Warnung")
                End If
            End If

            SchneeAnpassen()
            WindAnpassen()
        End If
    End Sub
    Private Sub MibH_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibH.EingabeGeaendert
        DateiGeaendert = True
    End Sub
    ''' <summary>
    ''' Both radios raise CheckedChanged on each switch, one unchecking and one checking, so this
    ''' runs twice and acts on the radio that is checked at that moment.
    ''' </summary>
    Private Sub RadioOrt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioOrtDB.CheckedChanged, RadioOrtFrei.CheckedChanged
        If Not IniModus Then
            PanelSchneeHinweis.Visible = True
        End If

        If RadioOrtDB.Checked Then
            ' Free mode left Index at -1; the row read on activation is restored, or row 1 if that
            ' was also negative.
            If Index < 0 Then
                Index = IIf(BackupIndex < 0, 1, BackupIndex)
            End If
            TxtSuch.Enabled = True
            CmdSuch.Enabled = True
            LinkHORA.Visible = False
            ' In database mode the snow zone comes from the place, so manual zone choice is
            ' blocked.
            RadioSLZ0.Enabled = False
            RadioSLZ1.Enabled = False
            RadioSLZ2.Enabled = False
            RadioSLZ3.Enabled = False
            RadioSLZ4.Enabled = False
            RadioSLZ5.Enabled = False
            RadioSLZ6.Enabled = False
            RadioSLZ7.Enabled = False
            OrtSetzen()
        Else
            ' -1 marks free mode for SchneeAnpassen, WindAnpassen and the radio handlers.
            Index = -1
            TxtSuch.Enabled = False
            CmdSuch.Enabled = False
            If musrNavigation.aktiviert(9) Then
                LinkHORA.Visible = True
            Else
                LinkHORA.Visible = False
            End If
            RadioSLZ0.Enabled = True
            RadioSLZ1.Enabled = True
            RadioSLZ2.Enabled = True
            RadioSLZ3.Enabled = True
            RadioSLZ4.Enabled = True
            RadioSLZ5.Enabled = True
            RadioSLZ6.Enabled = True
            RadioSLZ7.Enabled = True
            LblLand.Text = "-"
            LblOrt.Text = "-"
            LblH.Text = "-"
            MibH.Wert = LastGenDaten.HuNN
            SchneeAnpassen()
            WindAnpassen()
        End If
        ' Stores the mode in LastGenDaten: -1 for free entry, otherwise the table row.
        LastGenDaten.OrtIndex = Index
    End Sub
    Private Sub RadioSLZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioSLZ0.CheckedChanged, RadioSLZ1.CheckedChanged, RadioSLZ2.CheckedChanged, RadioSLZ3.CheckedChanged, RadioSLZ4.CheckedChanged, RadioSLZ5.CheckedChanged, RadioSLZ6.CheckedChanged, RadioSLZ7.CheckedChanged
        ' Manual zone choice is stored only in free mode; each switch fires twice, and both runs
        ' set the same zone from the checked radio.
        If Index < 0 And Not IniModus Then
            If RadioSLZ0.Checked Then LastGenSchneeDaten(0).Zone = 0
            If RadioSLZ1.Checked Then LastGenSchneeDaten(0).Zone = 1
            If RadioSLZ2.Checked Then LastGenSchneeDaten(0).Zone = 2
            If RadioSLZ3.Checked Then LastGenSchneeDaten(0).Zone = 3
            If RadioSLZ4.Checked Then LastGenSchneeDaten(0).Zone = 4
            If RadioSLZ5.Checked Then LastGenSchneeDaten(0).Zone = 5
            If RadioSLZ6.Checked Then LastGenSchneeDaten(0).Zone = 6
            If RadioSLZ7.Checked Then LastGenSchneeDaten(0).Zone = 7

            Dim i As Integer
            ' Entry 0 is copied to entries 1 to 8, matching what SchneeAnpassen does in free mode.
            For i = 1 To 8
                LastGenSchneeDaten(i).Zone = LastGenSchneeDaten(0).Zone
            Next i

            SchneeAnpassen()
        End If
    End Sub
    Private Sub Mib_sk_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles Mib_sk.AfterKontrolle
        If Not IniModus Then
            Dim A As Integer
            ' The same sk value is written to all nine snow entries.
            For A = 0 To 8
                LastGenSchneeDaten(A).sk = Mib_sk.Wert
            Next A
            DateiGeaendert = True
            PanelSchneeHinweis.Visible = False
        End If
    End Sub
    Private Sub Mib_vb_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles Mib_vb.AfterKontrolle
        If Not IniModus Then
            ' Stores the entered vb with the same ×1000 scaling used in WindAnpassen, then
            ' recomputes.
            LastGenWindDaten.Windzone = Runden(Mib_vb.Wert, 3) * 1000
            WindAnpassen()
            DateiGeaendert = True
        End If
    End Sub
    Private Sub RadioWind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioWindEinfach.CheckedChanged, RadioWindGenau.CheckedChanged
        ' The procedure can be changed by hand only in free mode; in database mode it follows the
        ' height rule.
        If Index < 0 And Not IniModus Then
            LastGenWindDaten.StaudruckVerfahrenVereinfacht = RadioWindEinfach.Checked
            WindAnpassen()
        End If
    End Sub
    ''' <summary>
    ''' Stores the terrain category and recomputes wind only for user changes, but always updates
    ''' the picture and caption, so they also match when OnActivated sets the radio.
    ''' </summary>
    Private Sub RadioGK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGK_B_1.CheckedChanged, RadioGK_B_2.CheckedChanged, RadioGK_B_3.CheckedChanged, RadioGK_B_4.CheckedChanged
        If Not IniModus Then
            If RadioGK_B_1.Checked Then LastGenWindDaten.Gelaendekategorie = 1
            If RadioGK_B_2.Checked Then LastGenWindDaten.Gelaendekategorie = 2
            If RadioGK_B_3.Checked Then LastGenWindDaten.Gelaendekategorie = 3
            If RadioGK_B_4.Checked Then LastGenWindDaten.Gelaendekategorie = 4
            WindAnpassen()
        End If
        Select Case LastGenWindDaten.Gelaendekategorie
            Case 1
                PicGKat.Visible = True
                Try
                    ' Images 0 to 3 correspond to categories 1 to 4; a missing image is ignored
                    ' and the caption is still shown.
                    PicGKat.Image = GKat.Images(0)
                Catch ex As Exception
                End Try
                LbLGKatPic.Visible = True
                LbLGKatPic.Text = "Glattes, flaches Land ohne Hindernisse"
            Case 2
                PicGKat.Visible = True
                Try
                    PicGKat.Image = GKat.Images(1)
                Catch ex As Exception
                End Try
                LbLGKatPic.Visible = True
                LbLGKatPic.Text = "Gelände mit Hecken, einzelnen Gehöften, Häusern oder Bäumen"
            Case 3
                PicGKat.Visible = True
                Try
                    PicGKat.Image = GKat.Images(2)
                Catch ex As Exception
                End Try
                LbLGKatPic.Visible = True
                LbLGKatPic.Text = "Vorstädte, Industrie- und Gewerbegebiete, Wälder"
            Case 4
                PicGKat.Visible = True
                Try
                    PicGKat.Image = GKat.Images(3)
                Catch ex As Exception
                End Try
                LbLGKatPic.Visible = True
                LbLGKatPic.Text = "Stadtgebiete,bei denen mind. 15% der Fläche mit Gebäuden bebaut sind, deren mittlere Höhe 15m überschreitet"
        End Select
    End Sub
    ''' <summary>
    ''' Opens the HORA website in the default browser only after the user confirms, then marks both
    ''' links as visited.
    ''' </summary>
    Private Sub LinkHORA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkHORA.LinkClicked, LinkLabel1.LinkClicked
        Dim str As String = "Sie werden nun auf die Website des HORA (Natural Hazard Overview and Risk Assesment Austria) vom österreichischen Bundesministerium für Landwirtschaft, Regionen und Tourismus weitergeleitet."
        Dim result As MsgBoxResult
        result = MsgBox(str, MsgBoxStyle.OkCancel, "Weiterleitung auf externe Website")
        If result = MsgBoxResult.Ok Then
            Process.Start("http://www.hora.gv.at")
            LinkHORA.LinkVisited = True
            LinkLabel1.LinkVisited = True
        End If
    End Sub
#Region "Benutzeroberfläche"
    ''' <summary>
    ''' Restores the page state from the shared data each time the form is activated; IniModus is
    ''' set False only at the end.
    ''' </summary>
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        ChildNavigationSperren()
        If DemoModus Then
            RadioOrtFrei.Enabled = False
            RadioOrtFrei.Text = "freie Eingabe (in DEMOVERSION nicht verfügbar)"
        End If
        ' The category is clamped to 2 to 4, with any value outside that range becoming 2, so
        ' RadioGK_B_1 is never selected here.
        If LastGenWindDaten.Gelaendekategorie < 2 Then LastGenWindDaten.Gelaendekategorie = 2
        If LastGenWindDaten.Gelaendekategorie > 4 Then LastGenWindDaten.Gelaendekategorie = 2
        If LastGenWindDaten.Gelaendekategorie = 2 Then RadioGK_B_2.Checked = True
        If LastGenWindDaten.Gelaendekategorie = 3 Then RadioGK_B_3.Checked = True
        If LastGenWindDaten.Gelaendekategorie = 4 Then RadioGK_B_4.Checked = True

        ' Without navigation item 9 the snow box is hidden and the wind box moves up into its
        ' place; otherwise the wind box is hidden if item 3 is not active.
        If Not musrNavigation.aktiviert(9) Then
            GroupBoxSchnee.Visible = False
            GroupBoxWind.Top = GroupBoxSchnee.Top
        ElseIf Not musrNavigation.aktiviert(3) Then
            GroupBoxWind.Visible = False
        End If

        ' Checking a radio that is already checked raises no CheckedChanged, so when the mode is
        ' unchanged nothing is recomputed here.
        Index = LastGenDaten.OrtIndex
        BackupIndex = Index
        If Index < 0 Then
            RadioOrtFrei.Checked = True
        Else
            RadioOrtDB.Checked = True
        End If
        IniModus = False
    End Sub
#End Region
End Class
