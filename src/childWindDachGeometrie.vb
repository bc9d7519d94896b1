' Edits the roof shape and roof geometry in the shared LastGenWindDaten record for wind load
' generation. OnActivated sets the navigation buttons and the layout, then calls EingabeIni.
' EingabeIni chooses the picture, the visible panels, label texts and input limits for the current
' shape code, clamps the stored values and loads them into the input boxes. The radio handlers
' write a new shape code and rerun EingabeIni. The input boxes copy checked values back and set
' DateiGeaendert. IniModus is raised around each refresh so that control events fired by code
' write nothing back.
Partial Public Class childWindDachGeometrie

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Starts True, so the first activation is handled as initialization. OnActivated clears it at
    ''' its end, and each radio handler raises it again only while EingabeIni runs.
    ''' </summary>
    Private IniModus As Boolean = True

    '
    ' Activated
    '
    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)

        ' Runs on every activation, so the back and forward buttons follow the navigation state
        ' each time the form gets focus.
        Call ChildNavigationSperren()

        'Grundeinstellungen Dachform
        If LastGenWindDaten.Dachform = 8 Then
            ' The canopy has no shape choice, so the selection panel is hidden and the picture,
            ' input fields and demo label move left by its width.
            ' Only on the first activation; later ones find the controls moved already.
            If IniModus Then
                Me.PanelAuswahl.Visible = False
                Me.PicDachform.Left -= Me.PanelAuswahl.Width
                Me.PanelEingabe.Left -= Me.PanelAuswahl.Width
                Me.LabelDEMO.Left -= Me.PanelAuswahl.Width
            End If
        Else
            ' Any shape other than the canopy shows the selection panel again.
            Me.PanelAuswahl.Visible = True
        End If

        ' On the first activation IniModus is still True here, so the AfterKontrolle and
        ' CheckedChanged handlers ignore the events raised while the controls are filled.
        Call EingabeIni()                           'Eingabefeld Initialisieren

        ' From here on, events from the input boxes and radio buttons count as user input.
        IniModus = False

    End Sub
    '
    ' EingabeIni
    '
    Private Sub EingabeIni()

        Dim Form As Integer

        'Dachform Initialisieren
        Form = LastGenWindDaten.Dachform
        ' Freestanding codes 14 to 17 reuse the pictures of codes 4 to 7, so the image list is
        ' indexed 0 to 8. For example, code 16 shows image 6, the same picture as the attached
        ' gable roof.
        If LastGenWindDaten.Dachform >= 10 Then Form -= 10
        Me.PicDachform.Image = Me.ImageListDachform.Images.Item(Form)

        'Attika für Demonstrationsversion sperren
        If DemoModus = True Then
            ' In demo mode the parapet, radius and pitch boxes are marked with an asterisk and
            ' disabled. The shape cases below may then hide the demo label again.
            Me.Label3.Text = "Attikaüberstand*"
            Me.Label12.Text = "Radius*"
            Me.Label14.Text = "Neigung*"
            Me.MibHP.Enabled = False
            Me.MibR.Enabled = False
            Me.MibDNG.Enabled = False
            Me.LabelDEMO.Visible = True
        End If

        ' Each case checks its radio button and shows only the panels it needs. Checked is set
        ' only when it is False, so an already selected button raises no CheckedChanged. PanelHP
        ' and PanelR and their labels are reused with different meanings (parapet overhang,
        ' radius, canopy heights), so each case rewrites the label texts it uses.
        Select Case LastGenWindDaten.Dachform
            Case 0 '1. scharfer Traufbereich
                If Me.RadioButton1.Checked = False Then Me.RadioButton1.Checked = True
                ' The sharp eave needs no field that demo mode locks, so the demo notice is hidden
                ' for this shape.
                Me.LabelDEMO.Visible = False
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = False
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = False
                Me.PanelL.Visible = False

            Case 1 '2. mit Attika
                If Me.RadioButton2.Checked = False Then Me.RadioButton2.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = True
                Me.Label3.Text = "Attikaübertstand"
                Me.Label11.Text = "hp ="
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = False
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = False
                Me.PanelL.Visible = False

            Case 2 '3. abgerundeter Traufbereich
                If Me.RadioButton3.Checked = False Then Me.RadioButton3.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = True
                Me.Label12.Text = "Radius"
                Me.Label13.Text = "r ="
                Me.PanelDNG.Visible = False
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = False
                Me.PanelL.Visible = False

            Case 3 '4. abgeschrägter Traufbereich
                If Me.RadioButton4.Checked = False Then Me.RadioButton4.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = True
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = False
                Me.PanelL.Visible = False

            ' Monopitch codes show the pitch and the length L. The shapes parallel to L (5, 15)
            ' show B instead.
            Case 4, 14 'Pultdach parallel zur kurzen Seite B
                If Me.RadioButton5.Checked = False Then Me.RadioButton5.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = True
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = False
                Me.PanelL.Visible = True

            Case 5, 15 'Pultdach parallel zur langen Seite L
                If Me.RadioButton6.Checked = False Then Me.RadioButton6.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = True
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = True
                Me.PanelL.Visible = False

            ' Duopitch codes add the ridge distance. PanelLS is used with L' here, and PanelBS
            ' with B' for codes 7 and 17.
            Case 6, 16 'Satteldach parallel zur kurzen Seite B
                If Me.RadioButton7.Checked = False Then Me.RadioButton7.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = True
                Me.PanelBS.Visible = False
                Me.PanelLS.Visible = True
                Me.Label18.Text = "Firstabstand"
                Me.Label19.Text = "L' ="
                Me.PanelB.Visible = False
                Me.PanelL.Visible = True

            Case 7, 17 'Satteldach parallel zur langen Seite L
                If Me.RadioButton8.Checked = False Then Me.RadioButton8.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = False
                Me.PanelR.Visible = False
                Me.PanelDNG.Visible = True
                Me.PanelBS.Visible = True
                Me.Label16.Text = "Firstabstand"
                Me.Label17.Text = "B' ="
                Me.PanelLS.Visible = False
                Me.PanelB.Visible = True
                Me.PanelL.Visible = False

            ' The canopy reuses each input panel. HP holds the reference height h', R the canopy
            ' height h1, BS the width b1 and LS the projection d1.
            Case 8 'Vordach
                If Me.RadioButton9.Checked = False Then Me.RadioButton9.Checked = True
                Me.PanelH.Visible = True
                Me.PanelHP.Visible = True
                Me.Label3.Text = "Bezugshöhe"
                Me.Label11.Text = "h' ="
                Me.PanelR.Visible = True
                Me.Label12.Text = "Vordachhöhe"
                Me.Label13.Text = "h1 ="
                Me.PanelDNG.Visible = False
                Me.PanelBS.Visible = True
                Me.Label16.Text = "Breite"
                Me.Label17.Text = "b1 ="
                Me.PanelLS.Visible = True
                Me.Label18.Text = "Auskragung"
                Me.Label19.Text = "d1 ="
                Me.PanelB.Visible = False
                Me.PanelL.Visible = False

        End Select

        'Freistehendes Dach
        If LastGenWindDaten.Dachform >= 10 Then
            ' Freestanding roofs hide the four eave options and their label, so only buttons 5 to
            ' 8 can be chosen. HP and R then hold the minimum and maximum blockage ratio, without
            ' units.
            Me.Label5.Visible = False
            Me.RadioButton1.Visible = False
            Me.RadioButton2.Visible = False
            Me.RadioButton3.Visible = False
            Me.RadioButton4.Visible = False
            Me.GroupBox2.Text = "Dachform - freistehendes Dach"
            If FreistehendesDachVersperrungsgradVerstecken = False Then
                Me.Label3.Text = "Versperrungsgrad"
                Me.Label12.Text = ""
                Me.PanelHP.Visible = True
                Me.Label11.Text = "min ="
                Me.PanelR.Visible = True
                Me.Label13.Text = "max ="
                Me.MibHP.Einheit = ""
                Me.MibR.Einheit = ""
                Me.PicInfoWand.Visible = True
            Else
                ' With the blockage input hidden, only the note text stays visible. The HP box and
                ' its label are hidden, and PanelR keeps the state set by the shape case.
                Me.Label3.Text = "(jeweils ungünstigster Versperrungsgrad)"
                Me.PanelHP.Visible = True
                Me.Label11.Visible = False
                Me.MibHP.Visible = False
            End If
        End If

        'Breite und Länge tauschen, falls B > L
        Dim b As Single
        ' Keeps B as the shorter side in the shared data itself. For example, B = 20 and L = 12
        ' are stored as B = 12 and L = 20 before any limit below uses them.
        If LastGenWindDaten.B > LastGenWindDaten.L Then
            b = LastGenWindDaten.B
            LastGenWindDaten.B = LastGenWindDaten.L
            LastGenWindDaten.L = b
        End If

        'Neigung
        If LastGenWindDaten.Dachform = 4 Or LastGenWindDaten.Dachform = 5 Then
            ' Pitch limits depend on the code: attached monopitch 5 to 75, attached duopitch -45
            ' to 75, freestanding monopitch 0 to 30 and freestanding duopitch -20 to 30. Other
            ' codes keep the limits the box already has.
            Me.MibDNG.Min = 5
            Me.MibDNG.Max = 75
        ElseIf LastGenWindDaten.Dachform = 6 Or LastGenWindDaten.Dachform = 7 Then
            Me.MibDNG.Min = -45
            Me.MibDNG.Max = 75
        ElseIf LastGenWindDaten.Dachform = 14 Or LastGenWindDaten.Dachform = 15 Then
            Me.MibDNG.Min = 0
            Me.MibDNG.Max = 30
        ElseIf LastGenWindDaten.Dachform = 16 Or LastGenWindDaten.Dachform = 17 Then
            Me.MibDNG.Min = -20
            Me.MibDNG.Max = 30
        End If


        If LastGenWindDaten.Dachform = 8 Then 'Vordach

            'Ausmaße Vordach
            If DemoModus = True Then
                ' In demo mode the canopy heights are fixed from h, since their boxes are
                ' disabled. For example, h = 8 gives hp = 8 and r = 4.
                LastGenWindDaten.hp = LastGenWindDaten.h
                LastGenWindDaten.r = LastGenWindDaten.h / 2
            End If

            Me.MibBS.Max = 9999
            Me.MibLS.Max = 10

            ' The reference height may not exceed the building height. Both height boxes are
            ' capped at h.
            If LastGenWindDaten.hp > LastGenWindDaten.h Then LastGenWindDaten.hp = LastGenWindDaten.h
            Me.MibHP.Max = LastGenWindDaten.h
            Me.MibR.Max = LastGenWindDaten.h

            ' BF, loaded into the b1 box, is set to L when it is not below L. LF, loaded into the
            ' d1 box, is set to 10 to match that box's maximum of 10.
            If Not (LastGenWindDaten.BF < LastGenWindDaten.L) Then LastGenWindDaten.BF = LastGenWindDaten.L 'Auskragung Vordach < Gesamttiefe
            If Not (LastGenWindDaten.LF < 10) Then LastGenWindDaten.LF = 10

        Else

            'Firstabstand max. B-0,01 bzw. L-0,01
            Me.MibBS.Max = LastGenWindDaten.B - 0.01
            ' The ridge distance must stay 0.01 below the side length. For example, B = 12 gives a
            ' maximum of 11.99.
            Me.MibLS.Max = LastGenWindDaten.L - 0.01

            'Firstabstand begrenzen
            If Not (LastGenWindDaten.BF < LastGenWindDaten.B) Then LastGenWindDaten.BF = LastGenWindDaten.B - 0.01
            ' A stored ridge distance at or above the side length is reset to that side minus
            ' 0.01, so it fits the new box maximum.
            If Not (LastGenWindDaten.LF < LastGenWindDaten.L) Then LastGenWindDaten.LF = LastGenWindDaten.L - 0.01

            'Freistehendes Dach
            If LastGenWindDaten.Dachform >= 10 Then
                ' Blockage ratios are clamped to the range 0 to 1. If min exceeds max they are
                ' swapped, so hp <= r always holds afterwards. For example, hp = 0.8 and r = 0.3
                ' become hp = 0.3 and r = 0.8, with b reused as the temporary.
                Me.MibHP.Min = 0
                Me.MibHP.Max = 1
                Me.MibR.Min = 0
                Me.MibR.Max = 1
                If LastGenWindDaten.hp < 0 Then LastGenWindDaten.hp = 0
                If LastGenWindDaten.hp > 1 Then LastGenWindDaten.hp = 1
                If LastGenWindDaten.r < 0 Then LastGenWindDaten.r = 0
                If LastGenWindDaten.r > 1 Then LastGenWindDaten.r = 1
                If LastGenWindDaten.hp > LastGenWindDaten.r Then
                    b = LastGenWindDaten.r : LastGenWindDaten.r = LastGenWindDaten.hp : LastGenWindDaten.hp = b
                End If
            Else
                ' Attached shapes use the limits for parapet overhang and radius.
                Me.MibHP.Min = 0.1
                Me.MibHP.Max = 99
                Me.MibR.Min = 0.1
                Me.MibR.Max = 9999
            End If
        End If

        ' The values are loaded only after all clamping, so the boxes show the corrected data and
        ' the limits set above already apply.
        Me.MibH.Wert = LastGenWindDaten.h
        Me.MibB.Wert = LastGenWindDaten.B
        Me.MibL.Wert = LastGenWindDaten.L
        Me.MibHP.Wert = LastGenWindDaten.hp
        Me.MibR.Wert = LastGenWindDaten.r
        Me.MibDNG.Wert = LastGenWindDaten.DNG
        Me.MibBS.Wert = LastGenWindDaten.BF
        Me.MibLS.Wert = LastGenWindDaten.LF

    End Sub

    '
    ' ChildNavigationSperren
    '
    Private Sub ChildNavigationSperren()

        Dim Status As Boolean

        ' Each button is disabled when NaviPerButton returns True for its direction: -1 for back,
        ' 1 for forward.
        Status = NaviPerButton(-1, True)
        If Status = True Then Me.ButtonZurueck.Enabled = False Else Me.ButtonZurueck.Enabled = True

        Status = NaviPerButton(1, True)
        If Status = True Then Me.ButtonWeiter.Enabled = False Else Me.ButtonWeiter.Enabled = True

    End Sub

    '
    ' RadioButton1_CheckedChanged
    '
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Acts only on user changes, and only for the button that becomes checked, since
        ' unchecking the previous button also raises CheckedChanged. IniModus is raised around
        ' EingabeIni so its own Checked and Wert assignments do not re-enter the handlers.
        If IniModus = False And Me.RadioButton1.Checked = True Then
            LastGenWindDaten.Dachform = 0
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton2_CheckedChanged
    '
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If IniModus = False And Me.RadioButton2.Checked = True Then
            LastGenWindDaten.Dachform = 1
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton3_CheckedChanged
    '
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If IniModus = False And Me.RadioButton3.Checked = True Then
            LastGenWindDaten.Dachform = 2
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton4_CheckedChanged
    '
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If IniModus = False And Me.RadioButton4.Checked = True Then
            LastGenWindDaten.Dachform = 3
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton5_CheckedChanged
    '
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If IniModus = False And Me.RadioButton5.Checked = True Then
            ' Keeps the roof freestanding or attached: code 14 if the current code is 10 or above,
            ' otherwise code 4. Attached monopitch needs a pitch of at least 5, so a stored 2
            ' becomes 5.
            If LastGenWindDaten.Dachform >= 10 Then
                LastGenWindDaten.Dachform = 14
            Else
                LastGenWindDaten.Dachform = 4
                If LastGenWindDaten.DNG < 5 Then LastGenWindDaten.DNG = 5
            End If
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton6_CheckedChanged
    '
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If IniModus = False And Me.RadioButton6.Checked = True Then
            If LastGenWindDaten.Dachform >= 10 Then
                LastGenWindDaten.Dachform = 15
            Else
                LastGenWindDaten.Dachform = 5
                If LastGenWindDaten.DNG < 5 Then LastGenWindDaten.DNG = 5
            End If
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton7_CheckedChanged
    '
    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If IniModus = False And Me.RadioButton7.Checked = True Then
            ' Duopitch allows negative and small pitches in both variants, so the pitch is left
            ' unchanged here.
            If LastGenWindDaten.Dachform >= 10 Then
                LastGenWindDaten.Dachform = 16
            Else
                LastGenWindDaten.Dachform = 6
            End If
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton8_CheckedChanged
    '
    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If IniModus = False And Me.RadioButton8.Checked = True Then
            If LastGenWindDaten.Dachform >= 10 Then
                LastGenWindDaten.Dachform = 17
            Else
                LastGenWindDaten.Dachform = 7
            End If
            IniModus = True
            Call EingabeIni()
            IniModus = False
        End If
    End Sub

    '
    ' RadioButton9_CheckedChanged
    '
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If IniModus = False And Me.RadioButton9.Checked = True Then
            ' The message shows every time the canopy is chosen, but the wall flags are changed
            ' only if one was set. Navigation is then rebuilt in this order (NaviAktualisieren,
            ' NavigationIni(0), ChildNavigationSperren), so the buttons reflect the removed wall
            ' steps.
            LastGenWindDaten.Dachform = 8
            IniModus = True
            Call EingabeIni()
            IniModus = False
            MsgBox("Die Generierung von Windlasten auf Wände wird deaktiviert!", MsgBoxStyle.Information, "Hinweis")
            If LastGenDaten.LastWand_Winddruck = True Or LastGenDaten.LastWand_Windsog = True Then
                LastGenDaten.LastWand_Winddruck = False
                LastGenDaten.LastWand_Windsog = False
                NaviAktualisieren()
                NavigationIni(0)
                Call ChildNavigationSperren()
            End If
        End If
    End Sub

    '
    ' MibH_AfterKontrolle
    ' MibH_EingabeGeaendert
    '
    Private Sub MibH_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibH.AfterKontrolle
        ' Writes back only outside initialization. While EingabeIni fills the box, the stored
        ' value is already the source.
        If IniModus = False Then LastGenWindDaten.h = Me.MibH.Wert
    End Sub
    Private Sub MibH_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibH.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' MibHP_AfterKontrolle
    ' MibHP_EingabeGeaendert
    '
    Private Sub MibHP_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibHP.AfterKontrolle
        If IniModus = False Then
            If LastGenWindDaten.Dachform >= 10 Then
                ' For freestanding roofs a minimum above the current maximum is rejected and the
                ' box shows the stored hp again. For example, with max 0.6 an entry of 0.9
                ' reverts, while 0.4 is stored.
                If Me.MibR.Wert < Me.MibHP.Wert Then
                    Me.MibHP.Wert = LastGenWindDaten.hp
                Else
                    LastGenWindDaten.hp = Me.MibHP.Wert
                End If
            Else
                LastGenWindDaten.hp = Me.MibHP.Wert
            End If
        End If
    End Sub
    Private Sub MibHP_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibHP.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' MibR_AfterKontrolle
    ' MibR_EingabeGeaendert
    '
    Private Sub MibR_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibR.AfterKontrolle
        If IniModus = False Then
            If LastGenWindDaten.Dachform >= 10 Then
                ' Mirrors the minimum check. A maximum below the current minimum reverts to the
                ' stored r, so hp <= r keeps holding.
                If Me.MibR.Wert < Me.MibHP.Wert Then
                    Me.MibR.Wert = LastGenWindDaten.r
                Else
                    LastGenWindDaten.r = Me.MibR.Wert
                End If
            Else
                LastGenWindDaten.r = Me.MibR.Wert
            End If
        End If
    End Sub
    Private Sub MibR_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibR.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' MibDNG_AfterKontrolle
    ' MibDNG_EingabeGeaendert
    '
    Private Sub MibDNG_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibDNG.AfterKontrolle
        If IniModus = False Then
            LastGenWindDaten.DNG = Me.MibDNG.Wert
            ' Attached roofs reject pitches below 5 in magnitude, for example -3 or 4. The pitch
            ' becomes 5 and shape 0 is selected. With IniModus False, that Checked change runs
            ' RadioButton1's handler, which sets code 0 and reruns EingabeIni. Freestanding roofs
            ' have no such lower bound here.
            If Math.Abs(LastGenWindDaten.DNG) < 5 And LastGenWindDaten.Dachform < 10 Then
                LastGenWindDaten.DNG = 5
                Me.MibDNG.Wert = 5
                IniModus = False
                Me.RadioButton1.Checked = True
            End If
        End If
    End Sub
    Private Sub MibDNG_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibDNG.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' MibBS_AfterKontrolle
    ' MibBS_EingabeGeaendert
    '
    Private Sub MibBS_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibBS.AfterKontrolle
        ' BF is copied only outside initialization. Its upper limit comes from the box maximum set
        ' in EingabeIni.
        If IniModus = False Then LastGenWindDaten.BF = Me.MibBS.Wert
    End Sub
    Private Sub MibBS_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibBS.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' MibLS_AfterKontrolle
    ' MibLS_EingabeGeaendert
    '
    Private Sub MibLS_AfterKontrolle(ByVal Sender As Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibLS.AfterKontrolle
        ' LF follows the same rule. Its limit is L - 0.01, or 10 for the canopy.
        If IniModus = False Then LastGenWindDaten.LF = Me.MibLS.Wert
    End Sub
    Private Sub MibLS_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibLS.EingabeGeaendert
        DateiGeaendert = True
    End Sub

    '
    ' PicInfoWand_Click
    '
    Private Sub PicInfoWand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoWand.Click
        Dim s As String
        ' The help icon is made visible only for freestanding roofs with the blockage inputs
        ' shown. The text explains that the less favourable of the min and max ratios is used for
        ' each roof zone.
        s = "Bei der Ermittlung der aerodynamischen Beiwerte wird für jeden Dachbereich jeweils der ungünstigste aus den beiden vorgegebenen Versperrungsgraden zu Grunde gelegt. "
        s &= "Ist der Versperrungsgrad nicht bekannt oder variiert (z.B. durch gestapelte Waren) wird empfohlen die Versperrungsgrade von min = 0 bis max = 1 anzusetzen."
        MsgBox(s, MsgBoxStyle.Information, "Hinweis")
    End Sub
End Class
