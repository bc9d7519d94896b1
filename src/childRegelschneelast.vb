''' <summary>
''' Drives the form for entering the standard snow load: it loads the stored roof and snow values
''' into the input boxes, shows the option groups that apply, and writes each edit back to the
''' shared snow data. The selected set of additional options picks one of three layouts: the older
''' Austrian one with area factors, the newer Austrian one, or the German one. EingabeIni rebuilds
''' the whole form from the data. Each edit handler changes the data and then calls EingabeIni
''' again. While IniModus is True, every handler ignores events, so values set during a rebuild are
''' not written back and do not start another rebuild.
''' </summary>
Public Class childRegelschneelast
    Inherits childVORLAGE
    ''' <summary>
    ''' Starts True so that events fired while the form is being built are ignored until the first
    ''' EingabeIni finishes.
    ''' </summary>
    Private IniModus As Boolean = True
    ''' <summary>
    ''' Height shown when no solar height is stored, and the last height remembered when the solar
    ''' option is switched off, so switching it on again restores it.
    ''' </summary>
    Private Backup_hSolar As Single = 0.5

#Region "AllgemeineProzeduren"
    ''' <summary>
    ''' The StartsWith checks make the label prefixes run only once, so activating the form again
    ''' does not stack them; for example, the text "x" becomes three lines: the A0 caption, "x"
    ''' indented by seven spaces, and the c0 caption.
    ''' </summary>
    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
        If Not LblA0.Text.StartsWith("A0:") Then
            LblA0.Text = "A0: Lasteinflussfläche" & vbNewLine & New String(" "c, 7) & LblA0.Text & vbNewLine & "c0:  Erhöhungsfaktor"
        End If
        If Not LblA1.Text.StartsWith("A1:") Then
            LblA1.Text = "A1: Gesamtdachfläche" & vbNewLine & New String(" "c, 7) & LblA1.Text & vbNewLine & "c1:  Erhöhungsfaktor"
        End If

        SchneeBoden()
        ChildNavigationSperren()
        EingabeIni()
    End Sub
    ''' <summary>
    ''' Rebuilds every control from element 0 of the snow data and the additional values; the data's
    ''' layout and signs decide which groups show and which radio buttons are set.
    ''' </summary>
    Private Sub EingabeIni()
        Dim index As Integer
        AktSchneeanhaufung = 0
        Me.IniModus = True

        FormbeiwertMue1()

        index = 0
        ' The original signed pitch is kept here and restored near the end, because the rest of
        ' setup works with the pitch made positive.
        Dim DNG As Single = LastGenSchneeDaten(index).DNG
        Dim UnbAbr As Boolean = True
        ' A negative stored pitch means the free-sliding box is unchecked; the sign is removed so
        ' the controls and the formula calls below see the plain angle.
        If LastGenSchneeDaten(index).DNG < 0 Then
            LastGenSchneeDaten(index).DNG = LastGenSchneeDaten(index).DNG * -1
            UnbAbr = False
        End If
        Me.CheckUnbAbr.Checked = UnbAbr
        ' The free-sliding option is only offered for pitches above 30°.
        Me.CheckUnbAbr.Visible = LastGenSchneeDaten(index).DNG > 30
        Me.PicInfoUnbAbr.Visible = Me.CheckUnbAbr.Visible
        Me.MibDNG.Wert = LastGenSchneeDaten(index).DNG
        Me.MibMue1.Wert = LastGenSchneeDaten(index).Mue1
        Me.MibSk.Wert = LastGenSchneeDaten(index).sk
        ' The characteristic roof load is the shape coefficient times the ground load, for example
        ' 0.8 × 0.85 = 0.68.
        Me.MibSk1.Wert = LastGenSchneeDaten(index).Mue1 * LastGenSchneeDaten(index).sk
        Me.PicSolar.Visible = False

        ' The layout is chosen by exact string match; any value other than the two Austrian ones
        ' falls through to the German layout.
        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM_2013" Then
            '-----------------------------------------------------Österreichische Norm (alt) 
            Dim Oen_c0, OenCA As Single
            Me.GrpErhoehungDIN.Visible = False
            Me.GrpSolar.Visible = False
            Oen_c0 = LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_c0
            OenCA = LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA
            Me.PanelOENORM.Visible = True

            Me.MIB_A0.Wert = LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A0
            Me.MIB_C0.Wert = Oen_c0
            Me.MIB_A1.Wert = LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A1
            Me.MIB_C1.Wert = OenCA

            ' Both area factors multiply the roof load, for example 0.8 × 1.25 × 1.0 × 2.0 = 2.0.
            Me.MibSk1.Wert = LastGenSchneeDaten(index).Mue1 * Oen_c0 * OenCA * LastGenSchneeDaten(index).sk
        ElseIf Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            '-----------------------------------------------------Österreichische Norm (neu)
            Me.PanelOENORM.Visible = False
            ' The Austrian increase for large roofs applies up to 15°, while the German one
            ' further down applies up to 30°.
            Me.GrpErhoehungDIN.Visible = LastGenSchneeDaten(index).DNG <= 15

            If Me.GrpErhoehungDIN.Visible Then
                Me.Label22.Text = "(ÖNORM B 1991-1-3:2022-05)"
                ' A negative stored width means the width is taken over from elsewhere; only its
                ' magnitude is displayed, and the box is locked in that mode.
                Me.Mib_Bmin.Wert = Math.Abs(LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin)
                If LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin < 0 Then
                    Me.RadioUebernahme.Checked = True
                    Me.Mib_Bmin.Enabled = False
                Else
                    Me.RadioFrei.Checked = True
                    Me.Mib_Bmin.Enabled = True
                End If
                ' Taking over the width is only allowed when at least one of the wind pressure or
                ' wind suction flags is set.
                If Not Datei.LastGenDaten.LastDach_Winddruck And Not Datei.LastGenDaten.LastDach_Windsog Then
                    Me.RadioUebernahme.Enabled = False
                Else
                    Me.RadioUebernahme.Enabled = True
                End If
            End If

            ' The displayed coefficient already includes the cA factor, so the displayed roof load
            ' equals it times the ground load.
            Me.MibMue1.Wert = LastGenSchneeDaten(index).Mue1 * LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA
            Me.MibSk1.Wert = LastGenSchneeDaten(index).Mue1 * LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA * LastGenSchneeDaten(index).sk

            Me.PicInfoMueÖNORM.Visible = False

            Me.GrpSolar.Visible = True
            Me.GrpSolar.Text = "Behinderung des Abwehens des Schnees"

            Me.Label24.Text = "(ÖNORM B 1991-1-3:2022-05)"
            Me.Mib_hSolar.Visible = False
            Me.Label17.Visible = False
            Me.CheckSolar.Text = "Das Abwehen des Schnees wird behindert"
            Me.Label23.Text = "(Gründach, aufgeständerte PV-Anlage o.Ä.)"
            Me.Label23.Top = 48

            ' Any nonzero stored height, whatever its sign, marks snow drift as obstructed.
            If Math.Abs(LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_hSolar) > 0 Then
                Me.CheckSolar.Checked = True
                FormbeiwertMue5(True)
                ' Reads Mue1 after the FormbeiwertMue5 call and before FormbeiwertMue1 runs again,
                ' so this box shows the value as it stands between the two calls.
                Me.MibMueSolar.Wert = LastGenSchneeDaten(index).Mue1
                FormbeiwertMue1()
            Else
                Me.CheckSolar.Checked = False
                Me.MibMueSolar.Wert = Me.MibMue1.Wert
            End If
        Else
            '-----------------------------------------------------Deutschland
            Me.PanelOENORM.Visible = False
            Me.GrpErhoehungDIN.Visible = LastGenSchneeDaten(index).DNG <= 30
            Me.GrpSolar.Visible = LastGenSchneeDaten(index).DNG <= 10
            If Me.GrpErhoehungDIN.Visible Then
                Me.Label22.Text = "(DIN EN 1991-1-3/NA:2019-04)"
                Me.Mib_Bmin.Wert = Math.Abs(LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin)
                If LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin < 0 Then
                    Me.RadioUebernahme.Checked = True
                    Me.Mib_Bmin.Enabled = False
                Else
                    Me.RadioFrei.Checked = True
                    Me.Mib_Bmin.Enabled = True
                End If
                If Not Datei.LastGenDaten.LastDach_Winddruck And Not Datei.LastGenDaten.LastDach_Windsog Then
                    Me.RadioUebernahme.Enabled = False
                Else
                    Me.RadioUebernahme.Enabled = True
                End If
            End If

            Dim hSolar As Single = Math.Abs(LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_hSolar)
            ' The stored height wins when it is positive; otherwise the remembered backup is
            ' shown, 0.5 at first.
            Me.Mib_hSolar.Wert = CSng(IIf(hSolar > 0, hSolar, Backup_hSolar))

            ' The German solar group only appears for pitches up to 10°.
            If Me.GrpSolar.Visible Then
                If hSolar > 0 Then
                    Me.CheckSolar.Checked = True
                    FormbeiwertMue5(True)
                    Me.Mib_hSolar.Enabled = True
                Else
                    Me.CheckSolar.Checked = False
                    Me.Mib_hSolar.Enabled = False
                End If
                Me.MibMueSolar.Wert = LastGenSchneeDaten(index).Mue1
                Me.PicSolar.Visible = Me.CheckSolar.Checked
                Me.PicSolar.BringToFront()
                Me.PicSolar.Image = MDIMain.DefInstance.PicSA_Solar.Image
            Else
                ' With the group hidden, the stored heights of elements 1 to 8 are zeroed.
                For t As Integer = 1 To 8
                    LastGenSchneeDaten_Zusatzwerte_DaWa(t).EN_hSolar = 0
                Next
            End If
        End If
        ' Puts back the signed pitch so that the free-sliding choice survives the rebuild.
        LastGenSchneeDaten(index).DNG = DNG

        ' Handlers respond again from here on.
        Me.IniModus = False
    End Sub
    ''' <summary>
    ''' Each navigation button is disabled when Navigation.NaviPerButton returns True for its
    ''' direction (-1 back, 1 forward).
    ''' </summary>
    Private Sub ChildNavigationSperren()
        ' Buttons Zurück, weiter in der Navigationsbar sperren
        If Navigation.NaviPerButton(-1, True) Then
            ButtonZurueck.Enabled = False
        Else
            ButtonZurueck.Enabled = True
        End If
        If Navigation.NaviPerButton(1, True) Then
            ButtonWeiter.Enabled = False
        Else
            ButtonWeiter.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Copies the new height into all nine elements, keeping each element's existing sign, and
    ''' remembers it as the backup before rebuilding.
    ''' </summary>
    Private Sub Mib_hSolar_AfterKontrolle(ByVal Sender As System.Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles Mib_hSolar.AfterKontrolle
        If Not IniModus Then
            For i As Integer = 0 To 8
                If LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar >= 0 Then
                    LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar = Me.Mib_hSolar.Wert
                Else
                    LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar = Me.Mib_hSolar.Wert * -1
                End If
            Next
            Backup_hSolar = Me.Mib_hSolar.Wert
            Me.EingabeIni()
        End If
    End Sub
    ''' <summary>
    ''' Spreads the new pitch over all nine elements, then rebuilds so the group visibility follows
    ''' the new angle.
    ''' </summary>
    Private Sub MibDNG_AfterKontrolle(ByVal Sender As System.Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MibDNG.AfterKontrolle
        If Not IniModus Then
            For i As Integer = 0 To 8
                ' The sign keeps the free-sliding option.
                LastGenSchneeDaten(i).DNG = Me.MibDNG.Wert * If(LastGenSchneeDaten(i).DNG < 0, -1, 1)
                ' Above 10° the German solar group is hidden, so the stored height is cleared to
                ' match. The ÖNORM group shows at any pitch.
                If Me.MibDNG.Wert > 10 And Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar = 0
            Next
            Me.EingabeIni()
        End If
    End Sub
    ''' <summary>
    ''' Any edit in these five boxes marks the file as changed, even before the value is checked.
    ''' </summary>
    Private Sub Mib_EingabeGeaendert(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MibDNG.EingabeGeaendert, MIB_A0.EingabeGeaendert, MIB_A1.EingabeGeaendert, Mib_Bmin.EingabeGeaendert, Mib_hSolar.EingabeGeaendert
        Datei.DateiGeaendert = True
    End Sub
    ''' <summary>
    ''' Both areas are stored in element 0 only; the rebuild then shows the values as stored.
    ''' </summary>
    Private Sub MibA_AfterKontrolle(ByVal Sender As System.Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles MIB_A0.AfterKontrolle, MIB_A1.AfterKontrolle
        If Not IniModus Then
            LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A0 = Me.MIB_A0.Wert
            LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_A1 = Me.MIB_A1.Wert
            Me.EingabeIni()
        End If
    End Sub
    ''' <summary>
    ''' Shows the rule behind the A0 area factor: +25 % below 5 m², none above 10 m², linear in
    ''' between.
    ''' </summary>
    Private Sub PicInfoA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoA0.Click
        Dim MSGTXT As String
        MSGTXT = "Für den Nachweis im Grenzzustand der Tragsicherheit von einzelnen Tragwerksteilen mit einer Einflussfläche unter 5 m² ist zur Berücksichtigung lokaler Einflüsse " & _
                 "die Schneelast um 25 % zu erhöhen. Bei Einflussflächen über 10 m² ist keine Erhöhung vorzusehen. Zwischenwerte sind linear zu interpolieren. Bei einachsig " & _
                 "gespannten Flächentragwerken (z. B. Trapezbleche) gilt für die Berechnung der Einflussbreite eine Streifenbreite von 1 m."
        MsgBox(MSGTXT, MsgBoxStyle.Information, "ÖNORM B 1991-1-3:2013, 9.2.1.1")
    End Sub
    ''' <summary>
    ''' Shows the rule behind the A1 area factor: +25 % above 4000 m², none below 2000 m², linear in
    ''' between.
    ''' </summary>
    Private Sub PicInfoA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoA1.Click
        Dim MSGTXT As String
        MSGTXT = "Bei zusammenhängenden Dachflächen mit einer mittleren Dachneigungen von 10° oder flacher ist die Größe der Grundfläche des Daches bei der Ermittlung der " & _
                 "Formbeiwerte zu berücksichtigen. Bei einer Dachfläche über 4000 m² ist die Schneelast um 25 % zu erhöhen. Bei Einflussflächen unter 2000 m² ist keine " & _
                 "Erhöhung vorzusehen. Zwischenwerte sind linear zu interpolieren."
        MsgBox(MSGTXT, MsgBoxStyle.Information, "ÖNORM B 1991-1-3:2013, 9.2.1.2")
    End Sub
    ''' <summary>
    ''' The box state is kept only as the sign of element 0's pitch: unchecked gives a negative
    ''' value and checked a positive one; the other elements are not changed here.
    ''' </summary>
    Private Sub CheckUnbAbr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUnbAbr.CheckedChanged
        Dim index As Integer
        If Me.IniModus Then Exit Sub

        index = 0
        If Not Me.CheckUnbAbr.Checked Then
            If LastGenSchneeDaten(index).DNG > 0 Then LastGenSchneeDaten(index).DNG = LastGenSchneeDaten(index).DNG * -1
        Else
            If LastGenSchneeDaten(index).DNG < 0 Then LastGenSchneeDaten(index).DNG = LastGenSchneeDaten(index).DNG * -1
        End If
        Datei.DateiGeaendert = True
        EingabeIni()
    End Sub
    ''' <summary>
    ''' Explains that coefficients below 0.8 apply only when nothing stops the snow from sliding
    ''' off.
    ''' </summary>
    Private Sub PicInfoUnbAbr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicInfoUnbAbr.Click
        Dim MSGTXT As String
        MSGTXT = "Formbeiwerte kleiner 0,8 sollten nur angesetzt werden, wenn der Schnee am Abgleiten vom Dach nicht gehindert wird. Liegen Schneegitter " & _
                 "oder Dachaufbauten vor, oder ist die Dachtraufe mit einer Aufkantung versehen, sollte der Formbeiwert dagegen mindestens mit 0,8 angesetzt werden."
        MsgBox(MSGTXT, MsgBoxStyle.Information, "Abgleiten des Schnees")
    End Sub
    ''' <summary>
    ''' Stores the entered width in element 0 only; the box can only be edited in free mode, so the
    ''' stored value keeps the free-mode sign.
    ''' </summary>
    Private Sub Mib_Bmin_AfterKontrolle(ByVal Sender As System.Object, ByVal e As ActiveXInputBox.MIFInputBox.AfterKontrolleEventArgs) Handles Mib_Bmin.AfterKontrolle
        If Not IniModus Then
            LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = Me.Mib_Bmin.Wert
            Me.EingabeIni()
        End If
    End Sub
    ''' <summary>
    ''' The message follows the active layout: 15° and equation 1 for the newer Austrian layout, 30°
    ''' and NA.5 otherwise.
    ''' </summary>
    Private Sub PicInfoDIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoDIN.Click
        Dim MSGTXT As String

        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            MSGTXT = "Bei zusammenhängenden Dachflächen mit einer Dachneigungen von 15° oder flacher, deren kleinste Grundrissabmessung mehr als 50 m beträgt, " & _
                     "ist der Formbeiwert für die Schneelast auf dem Dach zu erhöhen."
            MsgBox(MSGTXT, MsgBoxStyle.Information, "ÖNORM B 1991-1-3:2022-05 Gl. 1")
        Else
            MSGTXT = "Bei zusammenhängenden Dachflächen mit einer Dachneigungen von 30° oder flacher, deren kleinste Grundrissabmessung mehr als 50 m beträgt, " & _
                     "ist der Formbeiwert für die Schneelast auf dem Dach zu erhöhen."
            MsgBox(MSGTXT, MsgBoxStyle.Information, "DIN EN 1991-1-3/NA:2019-04 Gl. NA.5")
        End If


    End Sub
    ''' <summary>
    ''' Free mode stores the box value; otherwise -1 is stored as the takeover marker, and after the
    ''' rebuild the locked box shows 1.
    ''' </summary>
    Private Sub RadioFrei_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioFrei.CheckedChanged
        If Not IniModus Then
            If Me.RadioFrei.Checked Then
                LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = Me.Mib_Bmin.Wert
            Else
                LastGenSchneeDaten_Zusatzwerte_DaWa(0).EN_Bmin = -1
            End If
            Datei.DateiGeaendert = True
            Me.EingabeIni()
        End If
    End Sub

    ''' <summary>
    ''' Checking writes the backup height, as a positive value, to all nine elements; unchecking
    ''' first saves the current height as the backup and then zeros all nine.
    ''' </summary>
    Private Sub CheckSolar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckSolar.CheckedChanged
        Dim i As Integer
        If Me.IniModus Then Exit Sub
        If Me.CheckSolar.Checked Then
            For i = 0 To 8
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar = Backup_hSolar
            Next
        Else
            Backup_hSolar = Me.Mib_hSolar.Wert
            For i = 0 To 8
                LastGenSchneeDaten_Zusatzwerte_DaWa(i).EN_hSolar = 0
            Next
        End If
        Datei.DateiGeaendert = True
        Me.EingabeIni()
    End Sub

#End Region

#Region "Formular Control - Prozeduren"
    ''' <summary>
    ''' Shows the obstructed-drift rule for the newer Austrian layout and the raised coefficient for
    ''' raised solar systems otherwise.
    ''' </summary>
    Private Sub PicInfoSolar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoSolar.Click
        Dim MSGTXT As String = ""

        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
            MSGTXT &= "Bei Behinderung des Abwehens des Schnees ist auf der betroffenen Dachfläche die Bodenschneelast Anzusetzen (µ5 = 1). "
            MSGTXT &= "Bei PV-Anlagen mit Anlagenhöhen von h < sk / 2 (mit h in [m] und sk in [kN/m²]) liegt keine Behinderung vor."
            MsgBox(MSGTXT, MsgBoxStyle.Information, "Behinderung von abwehenden Schnee")
        Else
            MSGTXT &= "Bei aufgeständerten Solarthermie- und Photovoltaikanlagen ist der " _
                & "Formbeiwert gem. DIN EN 1991-1-3/NA:2019-04 Gleichung NA.4 in Abhängigkeit von der Anlagenhöhe h zu erhöhen."
            MsgBox(MSGTXT, MsgBoxStyle.Information, "Erhöhter Formbeiwert für aufgeständerte Solaranlagen")
        End If
    End Sub

    ''' <summary>
    ''' Explains that µ1 and µ2 are unified to the less favourable value.
    ''' </summary>
    Private Sub PicInfoMueÖNORM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfoMueÖNORM.Click
        Dim MSGTXT As String = ""

        MSGTXT &= "Im Sinne der Sicherheit werden die Formbeiwerte µ1 und µ2 unter " _
                & "Ansatz des ungünstigeren Wertes vereinheitlicht."
        MsgBox(MSGTXT, MsgBoxStyle.Information, "vereinfachter Ansatz der Formbeiwerte")
    End Sub
#End Region

End Class
