''' <summary>
''' Edits the basic load-generation settings held in LastGenDaten and LastGenWindDaten: the design
''' standard, the kind of structure, which snow and wind loads to generate, and the project name.
''' EingabeIni writes the data into the controls after normalizing it, and it runs with IniModus set
''' so that the change handlers it triggers do nothing. Once IniModus is off, each handler writes
''' its control's value back to the data and often reruns EingabeIni to re-derive dependent
''' controls. It then refreshes navigation through NaviAktualisieren, NavigationIni(0) and
''' ChildNavigationSperren, and sets DateiGeaendert. OnActivated repeats the load every time the
''' form becomes active.
''' </summary>
Public Class childBasis

  ''' <summary>
  ''' Starts True, so change events raised while the designer sets up the controls in the
  ''' constructor are ignored. EingabeIni sets it True while it writes the controls and False at its
  ''' end.
  ''' </summary>
  Private IniModus As Boolean = True
  ''' <summary>
  ''' Cleared after the first DIN 1055 warning, so that message box appears at most once per form
  ''' instance, even though EingabeIni runs on every activation and after many changes.
  ''' </summary>
  Private MeldungDIN1055 As Boolean = True

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form Designer erforderlich.
        InitializeComponent()

        'Fügen Sie die Initialisierung irgendwelcher Komponenten nach dem Aufruf InitializeComponent() hinzu.
    End Sub

  Private Sub FreischaltungenAktivieren()
  End Sub

  Private Sub EingabeIni()
    ' Setting Checked, Value and Text below raises this form's own handlers. While IniModus is
    ' True they return at once, so no handler writes half-loaded values back or re-enters
    ' EingabeIni.
    IniModus = True

    ' Outside demo mode with switch 98 off, ÖNORM cannot be chosen, and any stored ÖNORM variant
    ' is moved to DIN EN.
    If (DemoModus = False) And (Hardlock.LastGenFreischaltungen.Schalter(98) = False) Then
      'Kein DemoModus aber keine Freischaltung für ÖNORM
      If (LastGenDaten.Zusatzoptionen = "ÖNORM") Or (LastGenDaten.Zusatzoptionen = "ÖNORM_2013") Then LastGenDaten.Zusatzoptionen = "DIN EN"
      RadioÖNORM.Enabled = False
    End If

    ' Runs after the ÖNORM check, so when switches 98 and 99 are both off outside demo mode the
    ' stored value ends as ÖNORM.
    If (DemoModus = False) And (Hardlock.LastGenFreischaltungen.Schalter(99) = False) Then
      'Kein DemoModus aber keine Freischaltung für DINEN
      LastGenDaten.Zusatzoptionen = "ÖNORM"
      RadioDIN.Enabled = False
      RadioDINEN.Enabled = False
    End If

    txtProjekt.Text = LastGenDaten.Projekt
    ' ÖNORM_2013 is stored as ÖNORM, so it takes the ÖNORM branch below.
    If (LastGenDaten.Zusatzoptionen = "ÖNORM_2013") Then LastGenDaten.Zusatzoptionen = "ÖNORM"

    If LastGenDaten.Zusatzoptionen = "ÖNORM" Then
      RadioDIN.Checked = False
      RadioÖNORM.Checked = True
      RadioDINEN.Checked = False

      Label1.Text = "Schneelast (ÖNORM B 1991-1-3:2022-05)"
      CheckWindDach.Text = "Windlast (ÖNORM B 1991-1-4:2023-04)"
      StrGrundlage_Schnee = "  (gem. ÖNORM B 1991-1-3:2022-05)"
      StrGrundlage_Wind = "  (gem. ÖNORM B 1991-1-4:2023-04)"

      ' Clears the Norddeutschland flag on entries 0 to 8 of LastGenSchneeDaten each time ÖNORM is
      ' loaded.
      For i As Integer = 0 To 8
        'Norddeutschland bei der ÖNORM deaktivieren
        LastGenSchneeDaten(i).Norddeutschland = False
      Next

    ElseIf LastGenDaten.Zusatzoptionen = "DIN EN" Then
      RadioDIN.Checked = False
      RadioÖNORM.Checked = False
      RadioDINEN.Checked = True

      Label1.Text = "Schneelast (DIN EN 1991-1-3:2015 u. NA:2019)"
      CheckWindDach.Text = "Windlast (DIN EN 1991-1-4:2010 u. NA:2010)"
      StrGrundlage_Schnee = "  (gem. DIN EN 1991-1-3:2010-12 + A1:2015-12 und NA:2019-04)"
      StrGrundlage_Wind = "  (gem. DIN EN 1991-1-4:2010-12 und NA:2010-12)"
    Else
      ' Any value other than ÖNORM or DIN EN, including an empty one, is normalized to DIN here.
      LastGenDaten.Zusatzoptionen = "DIN"
      RadioDIN.Checked = True
      RadioÖNORM.Checked = False
      RadioDINEN.Checked = False

      Label1.Text = "Schneelast (DIN 1055-5:2005-07)"
      CheckWindDach.Text = "Windlast (DIN 1055-4:2005-03)"
      If MeldungDIN1055 Then MsgBox("Die Lastgenerierung nach DIN 1055 entspricht nicht mehr dem Stand der Technik!", MsgBoxStyle.Exclamation, "Hinweis")
      MeldungDIN1055 = False

      ' Only the hall case is offered under DIN 1055. A canopy (8) returns to the shape saved in
      ' BackupDachform, and a freestanding shape drops its offset of 10, e.g. 15 becomes 5. This
      ' normally lets the check below select RadioHalle.
      If LastGenWindDaten.Dachform = 8 Then LastGenWindDaten.Dachform = BackupDachform
      If LastGenWindDaten.Dachform >= 10 Then LastGenWindDaten.Dachform = LastGenWindDaten.Dachform - 10
      RadioVordach.Enabled = False
      RadioFreistehend.Enabled = False

      StrGrundlage_Schnee = "  (gem. DIN 1055-5:2005-07)"
      StrGrundlage_Wind = "  (gem. DIN 1055-4:2005-03)"
    End If

    ' The wall wind caption always matches the roof wind caption set for the chosen standard.
    CheckWindWand.Text = CheckWindDach.Text

    ' Dachform 8 marks a canopy and values of 10 and above a freestanding roof. Neither has wall
    ' wind, so the wall option is disabled and both wall flags are cleared in the data itself, not
    ' only on screen.
    If LastGenWindDaten.Dachform = 8 Then
      RadioVordach.Checked = True
      CheckWindWand.Enabled = False
      LastGenDaten.LastWand_Winddruck = False
      LastGenDaten.LastWand_Windsog = False
    ElseIf LastGenWindDaten.Dachform >= 10 Then
      RadioFreistehend.Checked = True
      CheckWindWand.Enabled = False
      LastGenDaten.LastWand_Winddruck = False
      LastGenDaten.LastWand_Windsog = False
    Else
      RadioHalle.Checked = True
      CheckWindWand.Enabled = True
    End If

    NumAnzSchneeanh.Value = LastGenDaten.LastDach_Schneeanh

    ' A positive drift count forces Regelschnee on. For example, with two drifts CheckLastDachSR
    ' stays checked even after the user unchecks it. Check1 is checked when either snow input is
    ' active.
    If LastGenDaten.LastDach_Schneeanh > 0 Then LastGenDaten.LastDach_Regelschnee = True
    CheckLastDachSR.Checked = LastGenDaten.LastDach_Regelschnee
    If LastGenDaten.LastDach_Regelschnee Or LastGenDaten.LastDach_Schneeanh > 0 Then
      Check1.Checked = True
    Else
      Check1.Checked = False
    End If
    CheckLastDachWD.Checked = LastGenDaten.LastDach_Winddruck
    CheckLastDachWS.Checked = LastGenDaten.LastDach_Windsog
    CheckLastWandWD.Checked = LastGenDaten.LastWand_Winddruck
    CheckLastWandWS.Checked = LastGenDaten.LastWand_Windsog
    ' Each group check box is checked when either pressure or suction is set for that surface.
    If LastGenDaten.LastDach_Winddruck Or LastGenDaten.LastDach_Windsog Then
      CheckWindDach.Checked = True
    Else
      CheckWindDach.Checked = False
    End If
    If LastGenDaten.LastWand_Winddruck Or LastGenDaten.LastWand_Windsog Then
      CheckWindWand.Checked = True
    Else
      CheckWindWand.Checked = False
    End If


    IniModus = False
  End Sub

  ''' <summary>
  ''' Enables each navigation button unless NaviPerButton, called with the step -1 or +1 and True as
  ''' its second argument, returns True.
  ''' </summary>
  Private Sub ChildNavigationSperren()
    If NaviPerButton(-1, True) = True Then
      'Navigation zurück bis Child 0 gesperrt
      Me.ButtonZurueck.Enabled = False
    Else
      Me.ButtonZurueck.Enabled = True
    End If

    If NaviPerButton(1, True) = True Then
      'Navigation vor bis Ende gesperrt
      Me.ButtonWeiter.Enabled = False
    Else
      Me.ButtonWeiter.Enabled = True
    End If
  End Sub

  Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
    ' The DIN 1055 option is visible only to administrators. The data is reloaded on every
    ' activation, so changes made elsewhere show up here.
    RadioDIN.Visible = Hardlock.UserInfo.Administrator
    PicDach.Image = ImageListVerlegetyp.Images(5)
    PicWand.Image = ImageListVerlegetyp.Images(6)
    EingabeIni()
    ChildNavigationSperren()
    IniModus = False
  End Sub

  Private Sub CMDach1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDach1.Click
  End Sub


  Private Sub CheckLastDachSR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastDachSR.CheckedChanged

    ' Writes the regular-snow flag, then reruns EingabeIni so Check1 and the drift rule are
    ' applied again. The navigation calls come after the write, so they run against the new flags.
    If IniModus = False Then
      LastGenDaten.LastDach_Regelschnee = CheckLastDachSR.Checked
      EingabeIni()
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If


  End Sub

  Private Sub CheckLastDachSA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastDachSA.CheckedChanged
  End Sub

  Private Sub CheckLastDachWD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastDachWD.CheckedChanged
    ' Same pattern as the other load handlers: write the flag, refresh navigation, then mark the
    ' file as changed.
    If IniModus = False Then
      LastGenDaten.LastDach_Winddruck = CheckLastDachWD.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  Private Sub CheckLastDachWS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastDachWS.CheckedChanged
    If IniModus = False Then
      LastGenDaten.LastDach_Windsog = CheckLastDachWS.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  Private Sub CheckLastWandWD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastWandWD.CheckedChanged
    If IniModus = False Then
      LastGenDaten.LastWand_Winddruck = CheckLastWandWD.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  Private Sub CheckLastWandWS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckLastWandWS.CheckedChanged
    If IniModus = False Then
      LastGenDaten.LastWand_Windsog = CheckLastWandWS.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  ''' <summary>
  ''' Only the project name and the modified flag change here; navigation is not refreshed.
  ''' </summary>
  Private Sub txtProjekt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjekt.TextChanged
    If IniModus = False Then
      LastGenDaten.Projekt = txtProjekt.Text
      DateiGeaendert = True
    End If
  End Sub

  Private Sub CheckWindDach_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckWindDach.CheckedChanged
    If IniModus = False Then
      ' The roof group box sets pressure and suction together. The separate check boxes show the
      ' new state on the next EingabeIni run, for example on activation.
      LastGenDaten.LastDach_Winddruck = CheckWindDach.Checked
      LastGenDaten.LastDach_Windsog = CheckWindDach.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  Private Sub CheckWindWand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckWindWand.CheckedChanged
    If IniModus = False Then
      ' Same rule as for the roof: both wall flags follow the group box.
      LastGenDaten.LastWand_Winddruck = CheckWindWand.Checked
      LastGenDaten.LastWand_Windsog = CheckWindWand.Checked
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
      DateiGeaendert = True
    End If
  End Sub

  Private Sub NumAnzSchneeanh_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumAnzSchneeanh.ValueChanged

    If IniModus = False Then
      ' Counts outside 0 to 9 are ignored and leave the data unchanged. A valid count reruns
      ' EingabeIni, so raising it from 0 to 1 also turns Regelschnee on.
      If NumAnzSchneeanh.Value >= 0 And NumAnzSchneeanh.Value <= 9 Then
        LastGenDaten.LastDach_Schneeanh = NumAnzSchneeanh.Value
        EingabeIni()
        NaviAktualisieren()
        Call NavigationIni(0)
        ChildNavigationSperren()
        DateiGeaendert = True
      End If
    End If

  End Sub

  Private Sub RadioNORM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioÖNORM.CheckedChanged, RadioDIN.CheckedChanged, RadioDINEN.CheckedChanged
    If IniModus = False Then
      ' Read before the new radio state is written, so it records the standard in force before
      ' this change.
      Dim WarOENORM As Boolean = (LastGenDaten.Zusatzoptionen = "ÖNORM")
      ' Choosing ÖNORM also turns on Zusammenfassen. Any change of standard resets InnendruckOpt
      ' to 0.
      If RadioÖNORM.Checked Then LastGenDaten.Zusatzoptionen = "ÖNORM" : LastGenWindDaten.Zusammenfassen = True
      If RadioDIN.Checked Then LastGenDaten.Zusatzoptionen = "DIN"
      If RadioDINEN.Checked Then LastGenDaten.Zusatzoptionen = "DIN EN"
      LastGenWindDaten.InnendruckOpt = 0
      ' Leaving ÖNORM: no screen sets a German site, so the Austrian site's values give way to a
      ' new project's; the roof inputs stay.
      If WarOENORM And LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
        WindStandortIni()
        SchneeStandortIni()
        LastGenDaten.HuNN = 0
        LastGenDaten.OrtIndex = 56897
        LastGenDaten_Zusatzwerte_DaWa = New TypLastGen_Zusatzwerte_DaWa
      End If
      DateiGeaendert = True
      ' EingabeIni normalizes the new choice before navigation is rebuilt. When DIN is chosen,
      ' this can change Dachform and the wall flags.
      EingabeIni()
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
    End If
  End Sub

  Private Sub RadioBauwerk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioHalle.CheckedChanged, RadioFreistehend.CheckedChanged, RadioVordach.CheckedChanged

    If IniModus = False Then

      ' BackupDachform keeps the last non-canopy shape, so leaving the canopy restores the shape
      ' that was used before it.
      If LastGenWindDaten.Dachform <> 8 Then
        BackupDachform = LastGenWindDaten.Dachform
      End If

      If RadioHalle.Checked = True Then

        ' Switching to a hall removes the offset of 10 and sets hp and r to 1, e.g. a backup of 13
        ' gives Dachform 3.
        If BackupDachform < 10 Then
          LastGenWindDaten.Dachform = BackupDachform
        Else
          LastGenWindDaten.Dachform = BackupDachform - 10
          LastGenWindDaten.hp = 1
          LastGenWindDaten.r = 1
        End If

      ElseIf RadioFreistehend.Checked = True Then

        If BackupDachform >= 10 Then
          LastGenWindDaten.Dachform = BackupDachform
        Else

          ' Adding 10 and then clamping keeps freestanding shapes in the range 14 to 17: a backup
          ' of 2 gives 14, 5 gives 15, and 9 gives 17.
          LastGenWindDaten.Dachform = BackupDachform + 10

          If LastGenWindDaten.Dachform < 14 Then LastGenWindDaten.Dachform = 14
          If LastGenWindDaten.Dachform > 17 Then LastGenWindDaten.Dachform = 17

          LastGenWindDaten.hp = 0
          LastGenWindDaten.r = 1

        End If

      ElseIf RadioVordach.Checked = True Then

        LastGenWindDaten.Dachform = 8

      End If
      ' A repeated call with the same radio leaves Dachform unchanged, because BackupDachform then
      ' equals the current shape.
      DateiGeaendert = True

      EingabeIni()
      NaviAktualisieren()
      Call NavigationIni(0)
      ChildNavigationSperren()
    End If

  End Sub

End Class
