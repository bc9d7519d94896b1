Imports VB = Microsoft.VisualBasic
Imports LastGen.Drucken.AusrichtungsTyp

Partial Module Drucken

#Region "DruckeSeite vom Datenbestand unabhängige Formularinhalte"

    ''' <summary>
    ''' Every call lays out the whole report from the top, because AktSeite restarts at 1 whatever
    ''' page is asked for. The pictures below are drawn only when AktSeite equals SeitenNr, so every
    ''' page call must see the same data and options or the content shifts between pages.
    ''' </summary>
    Public Function DruckeSeite(ByVal GraphicsObjekt As Drawing.Graphics, ByVal InDruckbereich As Drawing.Rectangle, ByVal InDruckFont As Drawing.Font, ByVal InSeitenNr As Integer, ByVal VorDimMod As Boolean) As Boolean
        ' druckt den (Rest des) Formulars auf die akt. Seite
        ' gibt True zurück, wenn noch Daten folgen

        Dim Kopie As String
        ' ZeilenIndex is reused as the counter of many loops in this function: the opening comment
        ' lines, the drift type scan, the region searches for the special-roof table and the roof
        ' and wall plan loops. Each loop sets it fresh, so no value carries from one loop to the
        ' next. MaxIndex holds the whole lines left below the starting Y, rounded on assignment to
        ' Integer. It is computed once after SeiteInitialisieren and later sizes the roof and wall
        ' plans.
        Dim ZeilenIndex, MaxIndex As Integer
        ' GroesseLangeSeite is the X position of the value column. It is measured once near the
        ' top of every call and then copied into X before each value, so every value on every page
        ' starts at the same horizontal position.
        Dim GroesseLangeSeite As Single
        ' Y_neu remembers where each drift started before the picture height is added to Y for the
        ' room test. This lets the layout go back to that position afterwards.
        Dim Y_neu As Single
        ' Both plan sizes are Integer, so every Single expression stored in them is rounded on
        ' assignment. Grafikhoehe counts lines, because it is handed to CheckPlatz and to the plan
        ' routines. GrafikBreite counts pixels and is compared with Druckbereich.Width.
        Dim Grafikhoehe, GrafikBreite As Integer
        ' CalculateMode is used here only as the on/off switch for each optional plan. It is read
        ' from the matching print option inside the roof and wall plan loops.
        Dim CalculateMode As Boolean
        ' BereichOrdnung maps a table column number, counted from 1 after the label and unit
        ' columns, to an index into the wind region arrays. Its size is set by ReDim just before
        ' each use, with upper bound 3 or 5.
        Dim BereichOrdnung() As Integer

        ' The rest of this function works on these module fields rather than on the parameters, so
        ' they are set before the first output call.
        g = GraphicsObjekt
        ' The print rectangle supplies the page height for MaxIndex. Its X and Width are passed to
        ' the plan routines and limit the plan width.
        Druckbereich = InDruckbereich
        ' DruckFont is the shared current font for all output calls. Headings replace it for a
        ' moment, and InDruckFont stays the fixed reference it is reset to afterwards.
        DruckFont = InDruckFont
        ' SeitenNr is compared with AktSeite before every DrawImage and sketch call, so only the
        ' content that falls on the requested page is drawn.
        SeitenNr = InSeitenNr

        ' Falls noch nicht geschehen: Font um wohldefinierten Betrag im Vergleich 
        ' zum Druck-Font reduzieren für VorDimMod-Ausgaben:
        Dim KleinerFont As New System.Drawing.Font(InDruckFont.Name, DruckFont.Size - 1)

        ' The height of one text line in pixels is the unit for all vertical spacing. Vorschub and
        ' CheckPlatz take line counts, and picture heights are turned into lines by dividing by
        ' ZeilenHoehe.
        ZeilenHoehe = g.MeasureString("X", DruckFont).Height  'Pixel

        ' Seite initialisieren:
        AktSeite = 1
        ' The right indent is set to zero centimetres on every call, before SeiteInitialisieren
        ' and any output.
        EinzugRechts = cmtopix(00)


        ' This block runs only for page 1, so SAGrafikDrucken and the SATypVorh flags set here are
        ' what later page calls read.
        If SeitenNr = 1 Then

            ' Each of the five flags stands for one SA_Opt value from 1 to 5 and starts False
            ' here. The Select below sets a flag at the first drift of its type, so it tells
            ' whether that type has already appeared.
            SATypVorh1 = False
            SATypVorh2 = False
            SATypVorh3 = False
            SATypVorh4 = False
            SATypVorh5 = False

            ' The drift index starts at zero before DruckBlockIni runs. The loop below then uses
            ' this same shared field as its counter.
            LastGenSchnee.AktSchneeanhaufung = 0

            ' ReDim takes the upper bound, so the array has one slot more than there are drifts.
            ' Indices 0 to n - 1 are filled here.
            ReDim SAGrafikDrucken(LastGen.Datei.LastGenDaten.LastDach_Schneeanh)

            ' This call runs only while page 1 is being built, after the drift index has been set
            ' to 0.
            DruckBlockIni(9)

            ' With LastDach_Schneeanh = 0 the body never runs, and SAGrafikDrucken keeps its
            ' single default slot. Because the shared field is the loop counter, it ends one past
            ' the last index. For three drifts it holds 3 after the loop.
            For LastGenSchnee.AktSchneeanhaufung = 0 To (Datei.LastGenDaten.LastDach_Schneeanh - 1)

                ' Only SA_Opt values 1 to 5 have a case here. Any other value, such as 6 which the
                ' printout below names as the eave overhang, matches nothing and sets no flag.
                Select Case LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt

                    ' First-seen rule for type 1: the first type-1 drift gets True and sets
                    ' SATypVorh1, and every later type-1 drift finds the flag set and gets False.
                    Case 1
                        If SATypVorh1 Then
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = False
                        Else
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True
                            SATypVorh1 = True
                        End If
                    ' Same first-seen rule as type 1, kept separately in SATypVorh2 for type 2.
                    Case 2
                        If SATypVorh2 Then
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = False
                        Else
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True
                            SATypVorh2 = True
                        End If
                    ' Same first-seen rule, kept in SATypVorh3 for type 3.
                    Case 3
                        If SATypVorh3 Then
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = False
                        Else
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True
                            SATypVorh3 = True
                        End If
                    ' Same first-seen rule, kept in SATypVorh4 for type 4.
                    Case 4
                        If SATypVorh4 Then
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = False
                        Else
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True
                            SATypVorh4 = True
                        End If
                    ' Same first-seen rule, kept in SATypVorh5 for type 5.
                    Case 5
                        If SATypVorh5 Then
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = False
                        Else
                            SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True
                            SATypVorh5 = True
                        End If

                End Select

                SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) = True


            Next


        End If

        ' SeiteInitialisieren runs after the font, the line height and the indents are set.
        ' MaxIndex, computed next, reads the Y that this call leaves.
        SeiteInitialisieren()

        ' Platzmaße für den seitenweisen Druck definieren:
        MaxIndex = (Druckbereich.Height - Y) / ZeilenHoehe
        ' This 0.5 cm indent applies to the blank SmartPrint just below. The X left by that call
        ' becomes the start of the value column.
        EinzugLinks = cmtopix(0.5)


        ' --- dynamische Vorspann-Angaben


        SmartPrint("  ", AusrichtungLinks, False)


        ' This is the value column: the starting X plus the printed width of a fixed sample label.
        ' Every value line resets X to it before printing with AusrichtungWeiter, so values line
        ' up.
        GroesseLangeSeite = X
        ' The column is measured from a fixed sample, so its position does not depend on the data.
        ' The sample is the sliding-snow width label followed by eleven dashes, which add a gap
        ' before the value.
        GroesseLangeSeite = GroesseLangeSeite + g.MeasureString("Breite für abrutschenden Schnee:-----------", DruckFont).Width

        ' The report heading starts at the left margin with no indent.
        EinzugLinks = cmtopix(0)
        ' Without a heading text, the heading, its blank line and the font change are all skipped.
        ' The indent also stays at zero, so the comment lines and the location block then start at
        ' the margin.
        If LastGen.Datei.LastGenDaten.DruckOptionen.Ueberschrift <> "" Then
            Try
                ' Any failure building the heading font falls back to the caller's font so the
                ' report still prints. The same pattern guards every bold switch below.
                DruckFont = New System.Drawing.Font("Arial Black", DruckFont.Size + 1)
            Catch ex As Exception
                DruckFont = InDruckFont
            End Try
            ' The heading is wrapped in the same '&_' and '_&' markers that enclose every label in
            ' this report, with a trailing space after the closing marker.
            Kopie = "&_" & LastGen.Datei.LastGenDaten.DruckOptionen.Ueberschrift & "_& "
            ' True ends the line after the heading. Labels below are printed with False, and their
            ' values then follow on the same line with True.
            SmartPrint(Kopie, AusrichtungLinks, True)

            ' Vorschub accepts fractions: 1.0 between blocks, 0.5 and 0.2 between entries, and
            ' negative values further down to move back up.
            Vorschub(1.0) ' eine Leerzeile
            ' DruckFont is shared state read by each later output call, so every font change is
            ' undone right after the text it was meant for.
            DruckFont = InDruckFont

            EinzugLinks = cmtopix(0.5)
        End If

        ' The opening comment is printed only when its option is on. Each stored line gets its own
        ' SmartPrint at the current left indent, and one blank line follows the block.
        If LastGen.Datei.LastGenDaten.DruckOptionen.KommentAnfangDrucken Then
            ' KommentAnfangNZeilen is used as the last index, not as a count, so the loop runs
            ' from 0 to that value inclusive.
            For ZeilenIndex = 0 To LastGen.Datei.LastGenDaten.DruckOptionen.KommentAnfangNZeilen
                ' For example, KommentAnfangNZeilen = 2 prints entries 0, 1 and 2, three lines in
                ' all.
                Kopie = LastGen.Datei.LastGenDaten.DruckOptionen.KommentAnfang(ZeilenIndex)
                SmartPrint(Kopie, AusrichtungLinks, True)
            Next

            Vorschub(1.0) ' eine Leerzeile
        End If

        ' Standort und Standortkoordinaten:
        CheckPlatz(3)
        SmartPrint("&_Standort:_& ", AusrichtungLinks, False)
        ' Place name and country both come from GeodatenAccess with the same OrtIndex and are
        ' joined with a comma and a space.
        Kopie = GeodatenAccess.GeoDatenInfoStr(Datei.LastGenDaten.OrtIndex) & ", "
        Kopie = Kopie & GeodatenAccess.GeoDatenInfoLandStr(Datei.LastGenDaten.OrtIndex)
        X = GroesseLangeSeite
        SmartPrint(Kopie, AusrichtungWeiter, True)

        ' Entries within a block are separated by half a line, and blocks are separated by a full
        ' line.
        Vorschub(0.5)
        ' The altitude line is printed only when HuNN_unterdruecken is False; the empty Then
        ' branch prints nothing.
        If HuNN_unterdruecken = True Then
        Else
            ' HuNN is turned into text with plain ToString and no format string, so its decimals
            ' and separator follow the current culture.
            SmartPrint("&_Höhenlage:_& ", AusrichtungLinks, False)
            Kopie = "HüNN = " & Datei.LastGenDaten.HuNN.ToString & " m"

            X = GroesseLangeSeite
            SmartPrint(Kopie, AusrichtungWeiter, True)

        End If


        ' The snow section appears when the regular roof snow load is selected or at least one
        ' drift exists.
        If Datei.LastGenDaten.LastDach_Regelschnee Or Datei.LastGenDaten.LastDach_Schneeanh > 0 Then

            ' A full line separates the location block from the snow section.
            Vorschub(1.0)
            Dim RelevantText As Boolean = False
            Dim SchneeanhaeufungImWerk As Boolean = False

            ' Zeilenweises Abfrüfen an Hand Schneeanhäufung 
            For ZeilenIndex = 0 To (Datei.LastGenDaten.LastDach_Schneeanh - 1)
                If LastGenSchnee.LastGenSchneeDaten(ZeilenIndex).SA_Opt = 3 Then
                    SchneeanhaeufungImWerk = True
                End If
            Next


            ' When both the regular snow load and drifts are present, bullet sub-headings mark
            ' where each part starts. With only one of them, the headings are left out.
            If Datei.LastGenDaten.LastDach_Regelschnee And Datei.LastGenDaten.LastDach_Schneeanh > 0 Then
                RelevantText = True
            Else
                RelevantText = False
            End If


            ' The snow heading starts at the left margin in Arial Black at the current size. The
            ' caller's font is restored before StrGrundlage_Schnee, which continues the heading
            ' line and ends it.
            EinzugLinks = cmtopix(0)
            Try
                DruckFont = New System.Drawing.Font("Arial Black", DruckFont.Size)
            Catch ex As Exception
                DruckFont = InDruckFont
            End Try
            SmartPrint("&_Charakteristische Schneelasten_& ", AusrichtungLinks, False)
            DruckFont = InDruckFont
            ' After this line the indent goes back to 0.5 cm for all snow entries.
            SmartPrint(StrGrundlage_Schnee, AusrichtungWeiter, True)

            Vorschub(0.5)
            EinzugLinks = cmtopix(0.5)

            ' The northern lowland note is printed once, before the standard-specific zone lines.
            ' The factor 2.3 it names is the same factor the accidental load lines below apply.
            If LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Norddeutschland Then
                Kopie = "Aufgrund der Lage im norddeutschen Tiefland ist eine außergewöhnliche Bemessungssituation mit 2,3-facher Schneelast zu berücksichtigen."
                SmartPrint(Kopie, AusrichtungLinks, True)

                Vorschub(0.5)
            End If


            ' The standard is chosen by exact string. "ÖNORM" and "ÖNORM_2013" have their own
            ' branches, and every other value is printed as DIN EN.
            Select Case Datei.LastGenDaten.Zusatzoptionen
                ' For ÖNORM no zone label is printed. A fixed note on the map annexes comes first,
                ' and SchneeBoden follows it directly.
                Case "ÖNORM" ' Österreich

                    Kopie = "Die Schneelast wird anhand von Schneelastkarten gem. Anhang B bzw. C oder https://hora.gv.at ermittelt."
                    SmartPrint(Kopie, AusrichtungLinks, True)


                    Vorschub(0.4)

                    SchneeBoden()
                Case "ÖNORM_2013" ' Österreich

                    SmartPrint("&_Schneelastzone:_& ", AusrichtungLinks, False)

                    ' Zone codes 1 to 7 map to the Austrian zone labels, and any other code prints
                    ' "-". The zone is taken from entry 0 for the whole site.
                    Select Case LastGenSchnee.LastGenSchneeDaten(0).Zone
                        ' For example, Zone = 4 prints "2/3" and Zone = 0 prints "-".
                        Case 1
                            Kopie = "2*"
                        Case 2
                            Kopie = "2*/2"
                        Case 3
                            Kopie = "2"
                        Case 4
                            Kopie = "2/3"
                        Case 5
                            Kopie = "3"
                        Case 6
                            Kopie = "3/4"
                        Case 7
                            Kopie = "4"
                        Case Else

                            Kopie = "-"
                    End Select

                    SchneeBoden()
                    ' X is reset after SchneeBoden so the zone value still lands in the value
                    ' column.
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    Vorschub(0.5)


                Case Else ' DIN EN


                    SmartPrint("&_Schneelastzone:_& ", AusrichtungLinks, False)
                    ' A directly assigned sk for the location replaces the zone text with a note
                    ' and skips SchneeBoden.
                    If GeodatenAccess.GeoDaten.sk_direkt(Datei.LastGenDaten.OrtIndex) > 0 Then
                        Kopie = "Sonderregelung, siehe SLZ-Zuordnung des DIBt"
                    Else
                        ' The zone text comes from entry 0 through SLZInt_to_SLZStr, followed by
                        ' this location's comment from GetSLZ_Kommentar in parentheses.
                        Kopie = LastGenSchnee.SLZInt_to_SLZStr(LastGenSchnee.LastGenSchneeDaten(0).Zone) & " ("
                        Kopie = Kopie & LastGenSchnee.GetSLZ_Kommentar(Datei.LastGenDaten.OrtIndex, 0) & ")"
                        SchneeBoden()
                    End If


                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    Vorschub(0.5)

            End Select

            ' The ground snow load line is printed for every standard, with sk from the record at
            ' the current drift index.
            SmartPrint("&_Schneelast auf dem Boden:_& ", AusrichtungLinks, False)

            ' Format with "0.00" always gives two decimals, and the separator follows the current
            ' culture, for example 0.85 kN/m² or 0,85 kN/m².
            Kopie = "s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " kN/m²"
            ' The comparison is exact, so only "ÖNORM" gets the user-defined suffix and
            ' "ÖNORM_2013" does not.
            If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                Kopie = Kopie & " (benutzerdefiniert)"
            End If
            X = GroesseLangeSeite
            SmartPrint(Kopie, AusrichtungWeiter, True)


            Vorschub(0.5)


            ' This test compares the exact text "DIN EN". The zone Select above treats every
            ' unmatched standard as DIN EN, so another value gets the DIN EN zone line but not
            ' this accidental block.
            If LastGenSchnee.LastGenSchneeDaten(0).Norddeutschland And Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
                ' This moves back up half a line so the accidental value sits directly under the
                ' sk line. For example, sk = 0.80 prints 0.80 * 2.3 = 1.84 kN/m².
                Vorschub(-0.5)

                Kopie = "s&#a&#d = C&#e&#s&#l * s&#k = 2,3 * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * 2.3, "0.00") & " kN/m² (mit &$g&#F = 1,0)"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)


                Vorschub(0.5)

                Kopie = "Zur besseren Vergleichbarkeit wird der Beiwert C&#e&#s&#l nachfolgend jeweils in den Formbeiwert &$m&#a eingerechnet. Die Schneelast wird dann analog zur Bemessungssituation 'ständig/vorübergehend' durch Multiplikation mit s&#k ermittelt."
                EinzugLinks = cmtopix(0.5)
                SmartPrint(Kopie, AusrichtungLinks, True)


                Vorschub(0.5)

            End If

            ' Only the ÖNORM branch of the regular snow load below overwrites this text. The ÖNORM
            ' drift sections print it as their minimum load, so without the regular snow load they
            ' print this text as it stands.
            Dim Schneelast_min As String = "min.s&#K = ?"

            ' RelevantText already requires the regular load, so this test holds exactly when the
            ' regular load and at least one drift are both present.
            If RelevantText And LastGen.Datei.LastGenDaten.LastDach_Regelschnee Then
                Vorschub(0.5)
                Try
                    ' Sub-headings use the caller's font family and size in bold, while section
                    ' headings use Arial Black.
                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                Catch ex As Exception
                    DruckFont = InDruckFont
                End Try


                ' Chr converts through the current ANSI code page. On Windows-1252, code 149 is
                ' the bullet that starts the sub-heading.
                Kopie = Chr(149) & " Regelschneelast:"
                ' Zero is assigned directly, without cmtopix, which puts the bullet at the left
                ' margin. The usual 0.5 cm indent comes back right after this line.
                EinzugLinks = 0
                SmartPrint(Kopie, AusrichtungLinks, True)
                EinzugLinks = cmtopix(0.5)

                Vorschub(0.5)
                DruckFont = InDruckFont
            End If

            If LastGen.Datei.LastGenDaten.LastDach_Regelschnee Then
                ' In diesem Block: temporäres Setzen auf Regelschneelast, um Cpe-Faktor und Schneehöhe bestimmen zu können.
                ' Rücksetzen auf Altwert am Ende des Blocks

                Dim SAak As Integer = LastGenSchnee.AktSchneeanhaufung
                ' All LastGenSchnee routines below read the record at AktSchneeanhaufung, and
                ' entry 0 holds the roof for the regular snow load. The saved index is restored at
                ' the end of this block.
                LastGenSchnee.AktSchneeanhaufung = 0

                ' This call comes first so that MueMin, read on the next line, captures the Mue1
                ' field exactly as FormbeiwertMue1 leaves it for entry 0.
                LastGenSchnee.FormbeiwertMue1()
                ' MueMin is read before FormbeiwertMue5 runs. The same field is read again
                ' afterwards into Mue1 and printed as the mu5 value, so these two reads must keep
                ' this order.
                Dim MueMin As Single = LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1
                LastGenSchnee.FormbeiwertMue5(True)
                ' Cpmax berechnen. StehendeSolarModule=True: Es geht um Cpmax, nicht Cpmin!
                Dim Mue1 As Single = LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1

                ' A non-empty DruckBlock_Mue5 switches on the solar-array text and every mu5 line
                ' in this section.
                If LastGenSchnee.DruckBlock_Mue5 <> "" Then

                    ' For ÖNORM the solar case is a single sentence with mu5 = 1.0. The other
                    ' standards show a sentence, the solar picture and the array height instead.
                    If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                        Kopie = "Das Abwehen des Schnees wird behindert (z.B. durch eine aufgeständerte PV-Anlage oder durch eine Begrünung) => &$m&#5 = 1,0"
                        SmartPrint(Kopie, AusrichtungLinks, True)


                        Vorschub(0.5)

                    Else
                        Kopie = "Bei der Regelschneelast wird eine aufgeständerte Solaranlage berücksichtigt. "
                        SmartPrint(Kopie, AusrichtungLinks, True)

                        Vorschub(0.4)

                        ' This is the same empty SmartPrint with False that comes before each
                        ' drift picture below, placed right before the picture is drawn at X and
                        ' Y.
                        SmartPrint("", AusrichtungLinks, False)


                        Dim objImage As Image
                        Dim nBildbreite As Integer
                        Dim nBildhoehe As Integer

                        ' This picture block has no Try, unlike the drift pictures, so an
                        ' exception from a missing image here leaves DruckeSeite.
                        objImage = LastGen.MDIMain.DefInstance.PicSA_Solar.Image

                        ' The picture is ten lines tall and keeps its aspect ratio. With 18 pixel
                        ' lines, a 400 x 200 image becomes 180 pixels high and 360 wide.
                        nBildhoehe = ZeilenHoehe * 10
                        nBildbreite = nBildhoehe * objImage.Width / objImage.Height

                        ' Room for the picture plus one line is requested first, so a page break
                        ' does not split the picture.
                        CheckPlatz((nBildhoehe / ZeilenHoehe) + 1)

                        ' The picture is drawn only on the page being printed, but the Vorschub
                        ' below runs on every page so the layout stays the same.
                        If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                        ' For example, with 18-pixel lines the picture is 180 pixels high, so
                        ' CheckPlatz and Vorschub both get 180 / 18 + 1 = 11 lines, and text
                        ' continues one line below the picture.
                        Vorschub((nBildhoehe / ZeilenHoehe) + 1)

                        SmartPrint("&_Höhe der Solaranlage:_& ", AusrichtungLinks, False)
                        ' The sign of EN_hSolar carries meaning: positive means the solar array is
                        ' considered, negative means it is not. Only its magnitude is printed as
                        ' the height.
                        Kopie = "h = " & Format(Math.Abs(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar), "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)

                    End If
                End If

                ' The flag starts True and only a negative pitch clears it. It only chooses which
                ' sentence of the sliding note below is printed.
                Dim Su1x_unbeeintraechtigt As Boolean = True

                ' A negative pitch in DNG marks that the snow cannot slide off freely. Its
                ' magnitude is the roof pitch, printed with Math.Abs below.
                If LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG < 0 Then Su1x_unbeeintraechtigt = False

                SmartPrint("&_Dachneigung:_& ", AusrichtungLinks, False)
                Kopie = "&$a = " & Format(Math.Abs(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG), "0.0") & "°"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)


                Vorschub(0.5)

                ' AbrutschenRelevant decides whether any sliding note appears, and
                ' Su1x_unbeeintraechtigt picks its wording. A True flag replaces the default
                ' "hindered" sentence with the "free" one.
                If LastGenSchnee.AbrutschenRelevant Then
                    Kopie = "Das Abrutschen des Schnees wird behindert (Schneefang o.Ä)."
                    If Su1x_unbeeintraechtigt Then
                        Kopie = "Der Schnee kann unbehindert Abrutschen."
                    End If

                    ' This moves back up half a line so the sliding note lands in the value column
                    ' of the pitch line above.
                    Vorschub(-0.5)
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    Vorschub(0.5)
                End If

                ' Mue1a_noSolar is requested with the arguments False and True. It is used twice:
                ' in the test on the next lines and as the factor of the accidental mu5 load line.
                Dim Mue1a_noSolar As Single = LastGenSchnee.FormbeiwertMue1a(False, True)

                ' When the accidental coefficient without solar exceeds mu1, or the site lies in
                ' the northern lowland, the persistent and accidental design situations are
                ' printed separately. Otherwise only one block follows.
                If Mue1a_noSolar > LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1 Or LastGenSchnee.LastGenSchneeDaten(0).Norddeutschland Then ' Regelschneelast wurde nicht relevant! (Z.B.: DIN EN, Solaranlage vorhanden, 45°, Norddeutschland, L&W-Zone (3))
                    ' In the two-situation layout, headings sit at 0.5 cm and their entries at 1
                    ' cm. The single-situation Else branch keeps the 0.5 cm indent for everything.
                    EinzugLinks = cmtopix(0.5)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    SmartPrint("Schneelast (ständig/vorübergehend):", AusrichtungLinks, True)
                    Vorschub(0.5)
                    EinzugLinks = cmtopix(1)
                    DruckFont = InDruckFont


                    SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)

                    ' This is called again so the Mue1 field printed next comes from
                    ' FormbeiwertMue1 and not from the FormbeiwertMue5 call above.
                    LastGenSchnee.FormbeiwertMue1()
                    Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00")
                    ' With a Bmin note, the value gets a footnote marker and the note follows
                    ' under the loads. Otherwise the whole line is replaced by the DruckBlock_Mue1
                    ' text.
                    If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt <> "" Then
                        Kopie = Kopie & " &**&*)"
                    Else
                        Kopie = LastGenSchnee.DruckBlock_Mue1
                    End If
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)
                    ' The mu5 text is printed as an extra value line under mu1, with no label of
                    ' its own, and only when DruckBlock_Mue5 is not empty.
                    If LastGenSchnee.DruckBlock_Mue5 <> "" Then
                        X = GroesseLangeSeite
                        SmartPrint(LastGenSchnee.DruckBlock_Mue5, AusrichtungWeiter, True)
                    End If
                    Vorschub(0.5)

                    SmartPrint("&_Schneelast:_& ", AusrichtungLinks, False)

                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try
                    ' s1 uses MueMin, captured before FormbeiwertMue5, and s5 uses the later Mue1.
                    ' With sk = 0.85, MueMin = 0.80 and Mue1 = 1.00 they print 0.68 and 0.85
                    ' kN/m².
                    Kopie = "s&#1&#,&#k = &$m&#1 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * MueMin, "0.00") & " kN/m²"
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)
                    If LastGenSchnee.DruckBlock_Mue5 <> "" Then
                        Kopie = "s&#5&#,&#k = &$m&#5 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * Mue1, "0.00") & " kN/m²"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                    End If
                    ' A full line follows the load lines. The Bmin footnote then moves back half a
                    ' line, which leaves half a line between the loads and the footnote.
                    Vorschub(1)
                    DruckFont = InDruckFont

                    If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt <> "" Then
                        Vorschub(-0.5)
                        Kopie = "*) " & LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt
                        SmartPrint(Kopie, AusrichtungLinks, True)

                        Vorschub(1)
                    End If


                    ' Schneelast:

                    EinzugLinks = cmtopix(0.5)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    SmartPrint("Schneelast (außergewöhnlich):", AusrichtungLinks, True)
                    Vorschub(0.5)
                    EinzugLinks = cmtopix(1)
                    DruckFont = InDruckFont


                    SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)

                    ' The drift index is 0 throughout this block, so DruckBlock.SA_Mue1a returns
                    ' the text built for entry 0, the regular-load roof.
                    Kopie = DruckBlock.SA_Mue1a(LastGenSchnee.AktSchneeanhaufung)

                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)
                    ' DruckBlock_Mue5a is tested separately from DruckBlock_Mue5, so the
                    ' accidental mu5 line can be missing even when the persistent one was printed.
                    If LastGenSchnee.DruckBlock_Mue5a <> "" Then
                        X = GroesseLangeSeite
                        SmartPrint(LastGenSchnee.DruckBlock_Mue5a, AusrichtungWeiter, True)
                    End If
                    Vorschub(0.5)

                    SmartPrint("&_Schneelast:_& ", AusrichtungLinks, False)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    ' The factor 2.3 is applied to MueMin here. For sk = 0.85 and MueMin = 0.80
                    ' this prints 1.56 kN/m².
                    Kopie = "s&#1&#,&#a&#d = &$m&#1&#a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * MueMin * 2.3, "0.00") & " kN/m²"
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)
                    If LastGenSchnee.DruckBlock_Mue5a <> "" Then
                        ' The accidental mu5 load uses Mue1a_noSolar directly, with no factor 2.3,
                        ' while the accidental mu1 line above multiplies MueMin by 2.3.
                        Kopie = "s&#5&#,&#a&#d = &$m&#5&#a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * Mue1a_noSolar, "0.00") & " kN/m²"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                    End If
                    Vorschub(1)
                    DruckFont = InDruckFont

                Else

                    ' Single-situation layout: the coefficient line, optional ÖNORM and mu5 lines,
                    ' then one load line whose formula depends on the standard.
                    SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)


                    ' This is called again so the Mue1 field printed next comes from
                    ' FormbeiwertMue1 and not from the FormbeiwertMue5 call above.
                    LastGenSchnee.FormbeiwertMue1()
                    Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00")
                    ' Same footnote rule as in the two-situation branch: a Bmin note adds the
                    ' marker to the value, otherwise the DruckBlock_Mue1 text replaces the whole
                    ' line.
                    If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt <> "" Then
                        Kopie = Kopie & " &**&*)"
                    Else

                        Kopie = LastGenSchnee.DruckBlock_Mue1
                    End If
                    If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                        ' The replacement text contains the search text itself, so the change goes
                        ' through the placeholder "<!>" in two steps.
                        Kopie = TextErsetzen(Kopie, "&$m&#1", "<!>")
                        Kopie = TextErsetzen(Kopie, "<!>", "&$m&#1 * c&#A")
                        ' The second pair inserts the cA factor after the pitch in the same way.
                        ' If "° = " does not occur in the text, the text is left unchanged.
                        Kopie = TextErsetzen(Kopie, "° = ", "<!>")
                        Kopie = TextErsetzen(Kopie, "<!>", "° * c&#A = ")
                        ' This appends the cA factor and the product. With MueMin = 0.80 and cA =
                        ' 1.25 the line ends with 1.25 and 1.00, using the decimal separator of
                        ' the current culture.
                        Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA, "0.00")
                        Kopie = Kopie & " = " & Format(MueMin * LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA, "0.00")
                    End If
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    ' ÖNORM prints the A1 note here under the coefficient line. ÖNORM_2013 prints
                    ' the same note later, as part of its load line group.
                    If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" And LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A1_Txt <> "" Then
                        Kopie = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A1_Txt
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                    End If


                    If LastGenSchnee.DruckBlock_Mue5 <> "" Then
                        X = GroesseLangeSeite
                        SmartPrint(LastGenSchnee.DruckBlock_Mue5, AusrichtungWeiter, True)
                    End If
                    Vorschub(0.5)


                    SmartPrint("&_Schneelast:_& ", AusrichtungLinks, False)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try


                    If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                        Dim ce As Single = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA

                        ' The larger of mu5 and mu1 * cA governs. With mu5 = 1.00, MueMin = 0.80
                        ' and cA = 1.20 the mu5 line is printed, since 1.00 >= 0.96.
                        If LastGenSchnee.DruckBlock_Mue5 <> "" And Mue1 >= MueMin * ce Then
                            Kopie = "s&#1&#,&#k = " & Format(Mue1, "0.00") & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " = "
                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * Mue1, "0.00") & " kN/m²"

                        Else
                            ' This path uses the Mue1 field refreshed by the second
                            ' FormbeiwertMue1 call. For example, 0.80 * 1.20 * 0.85 gives 0.82
                            ' kN/m².
                            Kopie = "s&#1&#,&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00") & " * " & Format(ce, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " = "

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1 * ce, "0.00") & " kN/m²"
                        End If
                        ' The printed line is kept, with its symbol renamed to the minimum load,
                        ' so the ÖNORM drift sections below can repeat it.
                        Schneelast_min = TextErsetzen(Kopie, "s&#1&#,&#k", "min.s&#k")
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        DruckFont = InDruckFont

                    Else
                        ' ÖNORM_2013 multiplies four factors: Mue1, c0, cA and sk, all taken from
                        ' entry 0. For example, 0.80 * 1.00 * 1.20 * 0.85 prints 0.82 kN/m².
                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM_2013" Then
                            ' da_c0 und  da_cA
                            Dim sc0 As Single = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_c0
                            Dim sca As Single = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA

                            'ÖNORM 2013

                            Kopie = "s&#1&#,&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00") & " * " & Format(sc0, "0.00") & " * " & Format(sca, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " = "
                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1 * sc0 * sca, "0.00") & " kN/m²"

                            X = GroesseLangeSeite

                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            DruckFont = InDruckFont

                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A2_Txt <> "" Then
                                ' The A2 and A1 texts form one remark in parentheses. The first
                                ' begins with "(mit" and the second ends with ")", and each is
                                ' printed on its own value line.
                                Kopie = "(mit " & LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A2_Txt
                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)

                            End If

                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A1_Txt <> "" Then
                                Kopie = " und " & LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_Oenorm_A1_Txt & ")"
                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)

                            End If

                        Else

                            ' DIN EN and every other standard not matched above print MueMin, the
                            ' value captured before FormbeiwertMue5, times sk.
                            Kopie = "s&#1&#,&#k = &$m&#1 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * MueMin, "0.00") & " kN/m²"

                            X = GroesseLangeSeite

                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            If LastGenSchnee.DruckBlock_Mue5 <> "" Then
                                ' Hierher gebracht, damit für OeNorm kein "min." im Druck angezeigt wird.
                                Kopie = "s&#5&#,&#k = &$m&#5 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * Mue1, "0.00") & " kN/m²"
                                X = GroesseLangeSeite

                                SmartPrint(Kopie, AusrichtungWeiter, True)
                            End If
                            DruckFont = InDruckFont
                            ' The footnote follows half a line below the loads and belongs to the
                            ' marker that was added to the mu1 line above.
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt <> "" Then
                                Vorschub(0.5)
                                Kopie = "*) " & LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Mue1_DIN_Bmin_Txt
                                SmartPrint(Kopie, AusrichtungLinks, True)
                            End If
                        End If

                    End If
                    ' One full line ends the regular snow block in every standard branch.
                    Vorschub(1)

                End If

                ' This puts the drift index back to the value saved on entry to this block.
                LastGenSchnee.AktSchneeanhaufung = SAak

            End If


            ' Drifts are printed even without the regular snow load, because the snow section
            ' opens for either of the two.
            If Datei.LastGenDaten.LastDach_Schneeanh > 0 Then
            ' The drift loop runs on the shared AktSchneeanhaufung itself, because the
            ' LastGenSchnee and DruckBlock routines read the current drift from it. The saved
            ' value is restored after the loop.
            Dim SAak As Integer = LastGenSchnee.AktSchneeanhaufung

            ' Drifts are printed in stored order starting at 0, and the headings number them from
            ' 1.
            For LastGenSchnee.AktSchneeanhaufung = 0 To Datei.LastGenDaten.LastDach_Schneeanh - 1
                Y_neu = Y
                ' Höchsten y-Wert merken. Da Abrutschgrafik, Traufe, SA-Solar etc. von links nach rechts dargestellt werden und nötigenfalls in neue Zeile hinein
                ' noch nicht bekannt ist, ob neue Zeile begonnen werden soll, wird für den oberen Block der y-Wert aus Y_neu aktualisiert.

                Dim objImage As Drawing.Image = Nothing
                ' VB locals declared in a loop body without an initializer keep their value from
                ' the previous pass. objImage is reset to Nothing on each pass, but the two sizes
                ' are not.
                Dim nBildbreite As Integer
                Dim nBildhoehe As Integer

                Try
                    Select Case LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt

                        Case 1
                            objImage = LastGen.MDIMain.DefInstance.PicSADach.Image
                        Case 2
                            objImage = LastGen.MDIMain.DefInstance.PicSAWand.Image
                        Case 3
                            objImage = LastGen.MDIMain.DefInstance.PicSASattel.Image
                        Case 4
                            objImage = LastGen.MDIMain.DefInstance.PicSAShed.Image

                        Case 5
                            objImage = LastGen.MDIMain.DefInstance.PicSATonne1.Image
                    End Select
                    ' The picture is 10 cm wide and keeps its aspect ratio, so a 600 x 300 image
                    ' gets half its width as height. A drift type without a picture here makes
                    ' objImage.Height throw, and the empty Catch swallows it, so nBildhoehe keeps
                    ' whatever it held before.
                    nBildbreite = cmtopix(10)
                    nBildhoehe = nBildbreite * objImage.Height / objImage.Width
                Catch
                End Try

                ' Y is moved down by the picture height before CheckPlatz, so the room test covers
                ' the picture too. Afterwards Y goes back to Y_neu unless it ended up higher,
                ' which keeps a position set by CheckPlatz.
                Y = Y + nBildhoehe
                CheckPlatz(14)
                If Y > Y_neu Then Y = Y_neu



                ' Inside this loop the Schneeanh > 0 part is always met, so this test is decided
                ' by RelevantText alone.
                If RelevantText And Datei.LastGenDaten.LastDach_Schneeanh > 0 Then
                    Vorschub(0.5)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    ' With several drifts, each heading is numbered from 1 (SA1, SA2, ...); a
                    ' single drift gets a plain heading. Both headings carry the drift's
                    ' Kommentar.
                    If Datei.LastGenDaten.LastDach_Schneeanh > 1 Then
                        Kopie = Chr(149) & " SA" & (LastGenSchnee.AktSchneeanhaufung + 1) & ": " & LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Kommentar
                    Else
                        Kopie = Chr(149) & " Schneeanhäufung: " & LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Kommentar
                    End If
                    EinzugLinks = 0
                    SmartPrint(Kopie, AusrichtungLinks, True)
                    EinzugLinks = cmtopix(0.5)
                    Vorschub(0.5)
                    DruckFont = InDruckFont
                End If

                ' SoH_Txt starts empty. When no solar note applies, the type title below is
                ' printed alone.
                Dim SoH_Txt = ""
                ' The solar note depends on the sign of EN_hSolar. It is left out for ÖNORM and
                ' when EN_hSolar is zero.
                If Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
                    If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then SoH_Txt = " (unter Berücksichtigung der Solaranlage)"
                    If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar < 0 Then SoH_Txt = " (ohne Berücksichtigung der Solaranlage)"
                End If

                ' Types 1 to 4 and 6 append the solar note to their title. Type 5, the barrel
                ' roof, never does.
                Select Case LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt
                    Case 1

                        SmartPrint("Schneeanhäufung an einem aufgehenden Gebäude" & SoH_Txt, AusrichtungLinks, True)

                    Case 2
                        SmartPrint("Schneeanhäufung an Wand, Attika oder Dachaufbau" & SoH_Txt, AusrichtungLinks, True)
                    Case 3
                        SmartPrint("Schneeanhäufung für gereihte Satteldächer" & SoH_Txt, AusrichtungLinks, True)
                    Case 4
                        SmartPrint("Schneeanhäufung für gereihte Sheddächer" & SoH_Txt, AusrichtungLinks, True)
                    Case 5
                        SmartPrint("Schneeanhäufung für Tonnendächer (Kreisbogen)", AusrichtungLinks, True)

                    Case 6
                        SmartPrint("Schneeüberhang an der Traufe" & SoH_Txt, AusrichtungLinks, True)

                End Select

                ' An exception anywhere in this drawing block ends the pictures for this drift,
                ' but its text still follows after the Catch.
                Try
                    ' Types 1 to 4 share one sequence: start a line, draw the sketch, advance,
                    ' draw the picture, advance again and set the type flag. Types 5 and 6 draw no
                    ' sketch.
                    Select Case LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt
                        Case 1

                            ' Both the drift sketch and the picture are given the picture height
                            ' plus one line.
                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)
                                ' The sketch is placed three pixels left of the current X and,
                                ' like the picture, is drawn only on the page being printed.
                                If AktSeite = SeitenNr Then printSchneekeilGrafik(X - 3, Y)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)


                                ' The picture is drawn at the Y reached after the first advance,
                                ' so it sits below the space kept for the sketch.
                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)
                                SATypVorh1 = True
                            End If


                        Case 2

                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)
                                If AktSeite = SeitenNr Then printSchneekeilGrafik(X - 3, Y)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)


                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)
                                SATypVorh2 = True
                            End If


                        Case 3

                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)
                                If AktSeite = SeitenNr Then printSchneekeilGrafik(X - 3, Y)
                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)


                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)
                                SATypVorh3 = True
                            End If


                        Case 4

                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)

                                If AktSeite = SeitenNr Then printSchneekeilGrafik(X - 3, Y)
                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)


                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)
                                SATypVorh4 = True
                            End If

                        Case 5

                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)

                                ' The barrel roof has no sketch. It advances one line and then
                                ' draws two pictures, one under the other.
                                Vorschub(1)

                                If Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
                                    ' DIN EN uses its own pair of pictures, and every other
                                    ' standard uses PicSATonne1 and PicSATonne2. Both pictures are
                                    ' drawn at the size computed earlier from PicSATonne1.
                                    objImage = LastGen.MDIMain.DefInstance.PicSATonne1_DINEN.Image
                                Else
                                    objImage = LastGen.MDIMain.DefInstance.PicSATonne1.Image
                                End If

                                ' Bild gem. Höhe/Breite-Mitte ausrichten:
                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y - 25, nBildbreite, nBildhoehe)

                                ' Each advance counts from the current line, even though the
                                ' picture was drawn 25 pixels above it.
                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)

                                If Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
                                    objImage = LastGen.MDIMain.DefInstance.PicSATonne2_DINEN.Image
                                Else
                                    objImage = LastGen.MDIMain.DefInstance.PicSATonne2.Image
                                End If

                                ' Bild gem. Höhe/Breite-Mitte ausrichten:
                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y - 25, nBildbreite, nBildhoehe)

                                Vorschub((nBildhoehe / ZeilenHoehe) + 1)
                                SATypVorh5 = True

                            End If

                        Case 6

                            If SAGrafikDrucken(LastGenSchnee.AktSchneeanhaufung) Then
                                SmartPrint("", AusrichtungLinks, True)
                                Vorschub(1)
                                objImage = LastGen.MDIMain.DefInstance.PicSATraufe.Image
                                ' The eave picture is drawn at its own pixel size, so the advance
                                ' is taken from objImage.Height rather than from nBildhoehe.
                                If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y - 25, objImage.Width, objImage.Height)
                                ' For example, a 160-pixel picture with 20-pixel lines advances
                                ' 160 / 20 - 2 = 6 lines.
                                Vorschub(((objImage.Height) / ZeilenHoehe) - 2)
                                SATypVorh5 = True
                            End If


                    End Select
                Catch
                End Try



                ' One line separates the picture area from the value lines, whether or not a
                ' picture was drawn.
                Vorschub(1)


                ' This runs for the current drift before any of its values are read below.
                LastGenSchnee.SchneekeilBerechnen()


                Dim sc0 As Single = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_c0
                Dim sca As Single = LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(0).Oenorm_cA

                sca = sca * sc0

                ' Each type prints its geometry first, then the persistent loads and, where
                ' present, the accidental ones. CheckPlatz calls of 2 to 10 lines come before each
                ' group.
                Select Case LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Opt


                    Case 1
                        SmartPrint("&_Höhenversprung:_& ", AusrichtungLinks, False)
                        ' Heights and widths are printed in metres with two decimals, and pitches
                        ' in degrees with one decimal.
                        Kopie = "h = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_deltaH, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        SmartPrint("&_Schneekeillänge:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)
                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try
                        ' The drift length text comes ready-made from DruckBlock.SA_LS for the
                        ' current drift index and is printed in bold.
                        Kopie = DruckBlock.SA_LS(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        DruckFont = InDruckFont


                        CheckPlatz(4)

                        SmartPrint("&_Neigung des oberen Daches:_& ", AusrichtungLinks, False)
                        ' A positive SA_B1Stern stands for an upper roof steeper than 15° with a
                        ' width of sliding snow. Otherwise only the pitch bound is printed.
                        If LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1Stern > 0 Then
                            Kopie = "&$a > 15°"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.2)

                            SmartPrint("&_Breite für abrutschenden Schnee:_& ", AusrichtungLinks, False)
                            Kopie = "b&#1&** = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1Stern, "0.00") & " m"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.2)
                        Else
                            Kopie = "&$a &_<_& 15°"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.2)
                        End If

                        SmartPrint("&_Beiwert abrutschender Schnee:_& ", AusrichtungLinks, False)
                        Kopie = DruckBlock.SA_MueS(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)

                        CheckPlatz(2)

                        SmartPrint("&_Bauteilbreiten:_& ", AusrichtungLinks, False)
                        ' For example, b1 = 4.5 and b2 = 6 print 4.50 m / 6.00 m.
                        Kopie = "b&#1 / b&#2 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1, "0.00") & " m / " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B2, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)

                        SmartPrint("&_Beiwert Schneeverwehung:_& ", AusrichtungLinks, False)
                        Kopie = DruckBlock.SA_MueW(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        CheckPlatz(4)


                        ' Under ÖNORM, type 1 prints one load group with maximum and minimum.
                        ' Every other standard prints a persistent group and an accidental group.
                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                            ' Schneelast:

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast:", AusrichtungLinks, True)
                            Vorschub(0.5)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont


                            SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)

                            ' The same SA_Mue4s text serves both branches, and only its label
                            ' differs.
                            Kopie = DruckBlock.SA_Mue4s(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_max. Schneelast:_& ", AusrichtungLinks, False)

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' The coefficient is shown as MaxSchneelast divided by sk, so 2.40 /
                            ' 1.20 prints 2.00 * 1.20 = 2.40. With sk = 0 the Single division
                            ' gives a non-finite value rather than an exception.
                            Kopie = "max.s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"


                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont

                            CheckPlatz(6)
                            SmartPrint("&_min. Schneelast:_& ", AusrichtungLinks, False)

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            Kopie = Schneelast_min
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont


                            ' Schneelast:
                            CheckPlatz(6)
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                        Else
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast (ständig/vorübergehend):", AusrichtungLinks, True)
                            Vorschub(0.5)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont


                            SmartPrint("&_max .Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue4s(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_max. Schneelast:_& ", AusrichtungLinks, False)

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' Outside ÖNORM the maximum is printed as the stored MaxSchneelast
                            ' behind a fixed formula text. Only ÖNORM shows the ratio to sk.
                            Kopie = "max.s&#k = &$m&#2 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont
                            SmartPrint("&_min. Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")

                            ' With a solar array the label becomes mu5, while the value stays
                            ' SA_Mue1.
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = "&$m&#5 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)

                            SmartPrint("&_min. Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' The symbol of the minimum load follows the same EN_hSolar sign test
                            ' as the coefficient line above. Zero or a negative value gives mu1.
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#k = &$m&#5 * s&#k = "
                            Else
                                Kopie = "min.s&#k = &$m&#1 * s&#k = "
                            End If

                            ' MinSchneelast is printed as stored; nothing is multiplied here.
                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelast, "0.00") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(1)
                            DruckFont = InDruckFont


                            ' The accidental group asks for ten lines before its heading.
                            CheckPlatz(10)
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast (außergewöhnlich):", AusrichtungLinks, True)
                            Vorschub(0.5)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont

                            ' A positive SA_Mue4a means an accidental case exists, and its max and
                            ' min lines follow. Otherwise the DruckBlock.SA_Mue4a text is printed
                            ' as a single line.
                            If LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue4a > 0 Then
                                SmartPrint("&_max. Formbeiwert:_& ", AusrichtungLinks, False)
                                Kopie = DruckBlock.SA_Mue4a(LastGenSchnee.AktSchneeanhaufung)
                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)

                                Vorschub(0.2)
                                SmartPrint("&_max. Schneelast:_& ", AusrichtungLinks, False)

                                Try
                                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                                Catch ex As Exception
                                    DruckFont = InDruckFont
                                End Try

                                ' MaxSchneelastAussergewoehnlich is printed as stored with two
                                ' decimals.
                                Kopie = "max.s&#a&#d = &$m&#2&#a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "0.00") & " kN/m²"
                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)

                                Vorschub(0.5)
                                DruckFont = InDruckFont
                                SmartPrint("&_min. Formbeiwert:_& ", AusrichtungLinks, False)

                                Kopie = DruckBlock.SA_Mue1a(LastGenSchnee.AktSchneeanhaufung)

                                ' With a solar array, the DruckBlock_Mue5a text replaces the
                                ' accidental mu1 text.
                                If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = LastGenSchnee.DruckBlock_Mue5a

                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)

                                Vorschub(0.2)
                                SmartPrint("&_min. Schneelast:_& ", AusrichtungLinks, False)
                                Try
                                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                                Catch ex As Exception
                                    DruckFont = InDruckFont
                                End Try

                                If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                    Kopie = "min.s&#a&#d = &$m&#5&#a * s&#k = "
                                Else
                                    Kopie = "min.s&#a&#d = &$m&#1&#a * s&#k = "
                                End If

                                Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelastAussergewoehnlich, "0.00") & " kN/m²"
                                X = GroesseLangeSeite
                                SmartPrint(Kopie, AusrichtungWeiter, True)
                                Vorschub(1)
                                DruckFont = InDruckFont


                                CheckPlatz(6)

                            Else
                                ' Without an accidental coefficient, the SA_Mue4a text is printed
                                ' as a full line at the left indent rather than in the value
                                ' column.
                                SmartPrint(DruckBlock.SA_Mue4a(LastGenSchnee.AktSchneeanhaufung), AusrichtungLinks, True)

                                Vorschub(0.5)
                            End If
                        End If


                    ' Type 2 prints height and drift length, then the maximum and minimum groups.
                    ' Its accidental group depends on SA_Mue2a from the Zusatzwerte record, while
                    ' type 1 tests SA_Mue4a from the main record.
                    Case 2
                        SmartPrint("&_Höhenversprung:_& ", AusrichtungLinks, False)
                        Kopie = "h = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_deltaH, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        SmartPrint("&_Schneekeillänge:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try
                        Kopie = DruckBlock.SA_LS(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        DruckFont = InDruckFont


                        CheckPlatz(6)

                        ' A positive SA_Mue2a means an accidental situation follows, so the
                        ' persistent block gets its own heading. ÖNORM drops the
                        ' "(ständig/vorübergehend)" suffix.
                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' IIf returns Object, so ToString turns the suffix into a String. Both
                            ' branches are evaluated, which costs nothing with constant texts.
                            SmartPrint("Schneelast" & IIf(Datei.LastGenDaten.Zusatzoptionen = "ÖNORM", "", " (ständig/vorübergehend)").ToString & ":", AusrichtungLinks, True)
                            Vorschub(0.5)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont
                        End If

                        SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                        Kopie = DruckBlock.SA_Mue2s(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.2)
                        SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        ' ÖNORM shows the maximum as a ratio times sk. For example, MaxSchneelast
                        ' = 2.10 and sk = 0.85 print 2.47 * 0.85 = 2.10 kN/m².
                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            Kopie = "max.s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"

                        Else


                            ' The wall drift maximum is labelled with mu2 here, while types 3 and
                            ' 4 use mu3.
                            Kopie = "max.s&#k = &$m&#2 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"
                        End If
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        DruckFont = InDruckFont
                        CheckPlatz(4)

                        ' ÖNORM has no minimum coefficient line; its minimum load is the
                        ' Schneelast_min line kept from the regular snow load.
                        If Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then


                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = "&$m&#5 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.2)
                        End If

                        SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                            Kopie = Schneelast_min
                        Else
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#k = &$m&#5 * s&#k = "
                            Else
                                Kopie = "min.s&#k = &$m&#1 * s&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelast, "0.00") & " kN/m²"
                        End If
                        X = GroesseLangeSeite

                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        DruckFont = InDruckFont

                        CheckPlatz(6)

                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then

                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast (außergewöhnlich):", AusrichtungLinks, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont
                            EinzugLinks = cmtopix(1)
                            SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                            ' The text comes from the DruckBlock.SA_Mue2a method, while the test
                            ' above reads the SA_Mue2a field of the Zusatzwerte record. The two
                            ' only share a name.
                            Kopie = DruckBlock.SA_Mue2a(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            Kopie = "max.s&#a&#d = &$m&#2a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "0.00") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont
                            CheckPlatz(4)

                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue1a(LastGenSchnee.AktSchneeanhaufung)
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = LastGenSchnee.DruckBlock_Mue5a
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#a&#d = &$m&#5a * s&#k = "
                            Else
                                Kopie = "min.s&#a&#d = &$m&#1a * s&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelastAussergewoehnlich, "0.00") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont
                        End If

                    ' Type 3 prints height, mean pitch and width, then the same maximum and
                    ' minimum groups as type 2, with mu3 in place of mu2.
                    Case 3
                        SmartPrint("&_Höhenversprung:_& ", AusrichtungLinks, False)
                        Kopie = "h = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_deltaH, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try
                        SmartPrint("&_Neigungswinkel:_& ", AusrichtungLinks, False)
                        ' This is the mean pitch of the two roof faces, for example (30.0° +
                        ' 20.0°) / 2 = 25.0°.
                        Kopie = "&$a&#M = (&$a&#1 + &$a&#2) / 2 = (" & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG1, "0.0") & " ° + " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG2, "0.0") & " °) / 2 = "
                        Kopie = Kopie & Format((LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG1 + LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG2) / 2, "0.0") & " °"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)
                        SmartPrint("&_Bauteilbreite:_& ", AusrichtungLinks, False)
                        Kopie = "b&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1, "0.00") & " m "
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)

                        CheckPlatz(6)

                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast" & IIf(Datei.LastGenDaten.Zusatzoptionen = "ÖNORM", "", " (ständig/vorübergehend)").ToString & ":", AusrichtungLinks, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont

                            EinzugLinks = cmtopix(1)


                        End If


                        SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                        ' Types 2, 3 and 4 all take their maximum coefficient text from
                        ' DruckBlock.SA_Mue2s.
                        Kopie = DruckBlock.SA_Mue2s(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.2)
                        SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            Kopie = "max.s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"

                        Else


                            Kopie = "max.s&#k = &$m&#3 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"
                        End If
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        DruckFont = InDruckFont

                        CheckPlatz(4)

                        If Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = "&$m&#5 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)

                        End If

                        SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            Kopie = Schneelast_min
                        Else
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#k = &$m&#5 * s&#k = "
                            Else
                                Kopie = "min.s&#k = &$m&#1 * s&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelast, "0.00") & " kN/m²"
                        End If

                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        DruckFont = InDruckFont

                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then
                            ' Type 3 asks for six lines inside the accidental test, while type 2
                            ' asks before its test.
                            CheckPlatz(6)

                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try
                            SmartPrint("Schneelast (außergewöhnlich):", AusrichtungLinks, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont

                            EinzugLinks = cmtopix(1)

                            SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue2a(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' "N2" prints two decimals like "0.00", and from 1000 up it also
                            ' inserts group separators.
                            Kopie = "max.s&#a&#d = &$m&#3&#a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont
                            CheckPlatz(4)


                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue1a(LastGenSchnee.AktSchneeanhaufung)
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = LastGenSchnee.DruckBlock_Mue5a
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)

                            SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#a&#d = &$m&#5&#a * s&#k = "
                            Else
                                Kopie = "min.s&#a&#d = &$m&#1&#a * s&#k = "
                            End If

                            ' The accidental lines of types 3 and 4 use "N2", so they may show
                            ' group separators where the persistent lines, formatted "0.00", do
                            ' not.
                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont
                        End If

                    ' Type 4 uses the same layout as type 3, but prints a single pitch, the
                    ' magnitude of DNG.
                    Case 4
                        SmartPrint("&_Höhenversprung:_& ", AusrichtungLinks, False)
                        Kopie = "h = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_deltaH, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try
                        SmartPrint("&_Neigungswinkel:_& ", AusrichtungLinks, False)
                        ' Math.Abs drops the sign of DNG. This is the same field name whose sign
                        ' marks hindered sliding in the regular-load block.
                        Kopie = "&$a&#1 = " & Format(Math.Abs(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).DNG), "0.0") & " ° "
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)
                        SmartPrint("&_Bauteilbreite:_& ", AusrichtungLinks, False)
                        Kopie = "b&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1, "0.00") & " m "
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)

                        CheckPlatz(6)

                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast" & IIf(Datei.LastGenDaten.Zusatzoptionen = "ÖNORM", "", " (ständig/vorübergehend)").ToString & ":", AusrichtungLinks, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont

                            EinzugLinks = cmtopix(1)


                        End If


                        SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                        Kopie = DruckBlock.SA_Mue2s(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.2)
                        SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            Kopie = "max.s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"

                        Else


                            Kopie = "max.s&#k = &$m&#3 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"
                        End If
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        DruckFont = InDruckFont

                        CheckPlatz(4)

                        If Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = "&$m&#1 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = "&$m&#5 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_Mue1, "0.00")
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)

                        End If

                        SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            Kopie = Schneelast_min
                        Else
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#k = &$m&#5 * s&#k = "
                            Else
                                Kopie = "min.s&#k = &$m&#1 * s&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelast, "0.00") & " kN/m²"
                        End If

                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        DruckFont = InDruckFont

                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue2a > 0 Then
                            CheckPlatz(6)

                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try
                            SmartPrint("Schneelast (außergewöhnlich):", AusrichtungLinks, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont

                            EinzugLinks = cmtopix(1)

                            SmartPrint("&_maximaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue2a(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_maximale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            Kopie = "max.s&#a&#d = &$m&#3&#a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont
                            CheckPlatz(4)


                            SmartPrint("&_minimaler Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue1a(LastGenSchnee.AktSchneeanhaufung)
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then Kopie = LastGenSchnee.DruckBlock_Mue5a
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)

                            SmartPrint("&_minimale Schneelast:_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "min.s&#a&#d = &$m&#5&#a * s&#k = "
                            Else
                                Kopie = "min.s&#a&#d = &$m&#1&#a * s&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MinSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont
                        End If



                    ' Type 5 prints height, width and the load width li / 4. It then prints one
                    ' persistent load line and, when SA_Mue3a > 0, one accidental line, with no
                    ' minimum values.
                    Case 5
                        SmartPrint("&_Höhenversprung:_& ", AusrichtungLinks, False)
                        Kopie = "h = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_deltaH, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)
                        SmartPrint("&_Bauteilbreite:_& ", AusrichtungLinks, False)
                        Kopie = "b = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).SA_B1, "0.00") & " m "
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)
                        SmartPrint("&_Schneelastbreite:_& ", AusrichtungLinks, False)
                        ' The drift load width is a quarter of Li, so Li = 12.00 m prints 3.00 m.
                        Kopie = "li / 4 = " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Li / 4, "0.00") & " m"
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.5)


                        CheckPlatz(4)


                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue3a > 0 Then
                            EinzugLinks = cmtopix(0.5)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            ' Unlike types 2 to 4, no Vorschub follows this heading, so the
                            ' coefficient line comes right under it.
                            SmartPrint("Schneelast" & IIf(Datei.LastGenDaten.Zusatzoptionen = "ÖNORM", "", " (ständig/vorübergehend)").ToString & ": ", AusrichtungLinks, True)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont

                        End If

                        SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)
                        Kopie = DruckBlock.SA_Mue3s(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)
                        SmartPrint("&_Schneelast:_& ", AusrichtungLinks, False)

                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then

                            ' ÖNORM uses its own load symbol here and shows the ratio form. Other
                            ' standards print MaxSchneelast with "N2".
                            Kopie = "s&#T&#,&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast / LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00")
                            Kopie = Kopie & " = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "0.00") & " kN/m²"

                        Else
                            Kopie = "s&#4&#,&#k = &$m&#4 * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelast, "N2") & " kN/m²"
                        End If
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Vorschub(0.5)
                        DruckFont = InDruckFont


                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).SA_Mue3a > 0 Then
                            CheckPlatz(4)


                            EinzugLinks = cmtopix(0.5)

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            SmartPrint("Schneelast (außergewöhnlich): ", AusrichtungLinks, True)
                            EinzugLinks = cmtopix(1)
                            DruckFont = InDruckFont

                            SmartPrint("&_Formbeiwert:_& ", AusrichtungLinks, False)
                            Kopie = DruckBlock.SA_Mue3a(LastGenSchnee.AktSchneeanhaufung)
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.2)
                            SmartPrint("&_Schneelast:_& ", AusrichtungLinks, False)

                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            Kopie = "s&#4&#,&#a&#d = &$m&#4a * s&#k = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)

                            Vorschub(0.5)
                            DruckFont = InDruckFont

                        End If

                    ' Type 6 prints an optional regular-load line, the overhang text from
                    ' DruckBlock.SA_Traufe and an optional accidental line.
                    Case 6

                        LastGenSchnee.SchneekeilBerechnen()
                        If Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
                            SmartPrint("&_Regelschneelast:_& ", AusrichtungLinks, False)
                            ' The symbol follows the sign of EN_hSolar as elsewhere, while the
                            ' product uses this drift's own Mue1 and sk.
                            If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).EN_hSolar > 0 Then
                                Kopie = "s&#5&#,&#k = "
                            Else
                                Kopie = "s&#1&#,&#k = "
                            End If

                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00") & " * " & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk, "0.00") & " = "
                            ' For example, Mue1 = 0.80 and sk = 0.85 give 0.68 kN/m².
                            Kopie = Kopie & Format(LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).sk * LastGenSchnee.LastGenSchneeDaten(LastGenSchnee.AktSchneeanhaufung).Mue1, "0.00") & " kN/m²"
                            X = GroesseLangeSeite

                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.2)
                        End If


                        ' ÖNORM drops the persistent-situation suffix through the same IIf pattern
                        ' used in the headings.
                        SmartPrint("&_Schneeüberhang" & IIf(Datei.LastGenDaten.Zusatzoptionen = "ÖNORM", "", " (ständig/vorübergehend)").ToString & ":_& ", AusrichtungLinks, False)

                        Try
                            DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                        Catch ex As Exception
                            DruckFont = InDruckFont
                        End Try

                        ' max. möglicher Schneeüberhang (von zwei Randfeldern, die entgegengesetzte Neigungen aufweisen):
                        Kopie = DruckBlock.SA_Traufe(LastGenSchnee.AktSchneeanhaufung)
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        Vorschub(0.2)

                        DruckFont = InDruckFont

                        ' The accidental overhang is printed only when its load is positive.
                        If LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich > 0 Then

                            CheckPlatz(4)


                            SmartPrint("&_Schneeüberhang (außergewöhnlich):_& ", AusrichtungLinks, False)
                            Try
                                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                            Catch ex As Exception
                                DruckFont = InDruckFont
                            End Try

                            Kopie = "S&#e&#,&#a&#d = S&#e&#,&#k * C&#e&#s&#l² = " & Format(LastGenSchnee.LastGenSchneeDaten_Zusatzwerte_DaWa(LastGenSchnee.AktSchneeanhaufung).MaxSchneelastAussergewoehnlich, "N2") & " kN/m²"
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Vorschub(0.5)
                            DruckFont = InDruckFont
                        End If

                        ' One full line ends each eave entry.
                        Vorschub(1)
                End Select

            Next

            LastGenSchnee.AktSchneeanhaufung = SAak
            End If
        End If


        ' The wind section appears when any of the four roof or wall wind options is selected.
        If Datei.LastGenDaten.LastDach_Windsog Or Datei.LastGenDaten.LastWand_Windsog Or Datei.LastGenDaten.LastDach_Winddruck Or Datei.LastGenDaten.LastWand_Winddruck Then
            ' Canopy and free-standing roofs print as Dachform 4 to 7 with Sonderfall_Dachform set.
            LastGenWind.Sonderfall_Dachform_aktivieren(True)


            ' The wind section starts after a full line and asks for six lines before its heading.
            Vorschub(1)
            CheckPlatz(6)


            EinzugLinks = cmtopix(0)
            Try
                ' As with the snow heading, the wind heading uses Arial Black at the current size,
                ' and the caller's font is restored before StrGrundlage_Wind.
                DruckFont = New System.Drawing.Font("Arial Black", DruckFont.Size)

            Catch ex As Exception
                DruckFont = InDruckFont
            End Try

            SmartPrint("&_Charakteristische Windlasten_& ", AusrichtungLinks, False)
            DruckFont = InDruckFont
            SmartPrint(StrGrundlage_Wind, AusrichtungWeiter, True)

            Vorschub(0.5)
            EinzugLinks = cmtopix(0.5)

            ' ÖNORM gives the basic wind velocity and pressure; the other standards give the wind
            ' zone.
            Select Case Datei.LastGenDaten.Zusatzoptionen
                Case "ÖNORM"
                    ' The simplified-method note is printed here only for ÖNORM. The other
                    ' standards state their method next to the pressure value below.
                    If LastGenWind.LastGenWindDaten.StaudruckVerfahrenVereinfacht Then
                        Kopie = "Die Ermittlung erfolgt höhenlagenabhängig nach Tabelle A.2."
                        SmartPrint(Kopie, AusrichtungLinks, True)
                        Vorschub(0.5)
                    End If


                    SmartPrint("&_Basiswindgeschwindigkeit:_& ", AusrichtungLinks, False)
                    ' Both ÖNORM values are read from LastGenWind properties and printed with two
                    ' decimals.
                    Kopie = "v&#b = " & Format(LastGenWind.BasiswindgeschwindigkeitAT, "0.00") & " m/s"  'Basiswindgeschwindigkeit AT
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)
                    Vorschub(0.5)

                    SmartPrint("&_Basisgeschwindigkeitsdruck:_& ", AusrichtungLinks, False)
                    Kopie = "q&#b = " & Format(LastGenWind.BasisgeschwindigkeitsdruckAT, "0.00") & " kN/m²"  'Basisgeschwindigkeitsdruck AT
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    Vorschub(0.5)
                Case Else
                    SmartPrint("&_Windzone:_& ", AusrichtungLinks, False)
                    ' Windzone is printed with plain ToString and no fixed format.
                    Kopie = LastGenWind.LastGenWindDaten.Windzone.ToString
                    X = GroesseLangeSeite
                    SmartPrint(Kopie, AusrichtungWeiter, True)

                    Vorschub(0.5)
            End Select

            SmartPrint("&_Geländekategorie:_& ", AusrichtungLinks, False)

            Select Case Datei.LastGenDaten.Zusatzoptionen
                Case "ÖNORM"
                    Select Case LastGenWind.LastGenWindDaten.Gelaendekategorie
                        Case 1
                            Kopie = "Geländekategorie I"
                        Case 2
                            Kopie = "Geländekategorie II"
                        Case 3
                            Kopie = "Geländekategorie III"
                        Case 4
                            Kopie = "Geländekategorie IV"
                    End Select
                Case Else
                    Select Case LastGenWind.LastGenWindDaten.Gelaendekategorie
                        Case 1
                            Kopie = "Mischprofil - Binnenland"
                        Case 2
                            Kopie = "Mischprofil - Ostseeinseln (z.T. auch Binnengewässer)"
                        Case 3
                            Kopie = "Mischprofil - Nordseeinseln"
                        Case 4
                            Kopie = "Geländekategorie I"
                        Case 5
                            Kopie = "Geländekategorie II"
                        Case 6
                            Kopie = "Geländekategorie III"
                        Case 7
                            Kopie = "Geländekategorie IV"
                    End Select
            End Select

            X = GroesseLangeSeite
            SmartPrint(Kopie, AusrichtungWeiter, True)
            Vorschub(0.5)

            ' Hier wurde die Anzeige "Gebäudeabmessungen" an den Anfang der Zeile verschoben, da im Fall der
            ' "Freistehenden Trogdächer" fälschlicherweise die Überschrift "Dachabmessungen" steht, da die hier
            ' folgenden Abmessungen nur die Unterflanschbreite des Trogs darstellt (aber nicht die "Gebäudeabmessung").
            If LastGenWind.Sonderfall_Dachform And LastGenWind.Backup_Dachform = 8 Then
                SmartPrint("&_Gebäudehöhe:_& ", AusrichtungLinks, False)
                ' For the canopy only the height Backup_h is printed, not the B / L / H triple.
                Kopie = "h = " & Format(LastGenWind.Backup_h, "0.00") & " m"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)
                SmartPrint("&_Böengeschwindigkeitsdruck:_& ", AusrichtungLinks, False)
                ' StaudruckErmitteln runs before Staudruck is read, because every wind load in the
                ' tables below is a coefficient times this value.
                LastGenWind.StaudruckErmitteln()
                Kopie = "q = " & Format(LastGenWind.LastGenWindDaten.Staudruck, "0.00") & " kN/m² "
            Else
                If LastGenWind.Sonderfall_Dachform Then
                    SmartPrint("&_Dachabmessungen:_& ", AusrichtungLinks, False)
                Else
                    SmartPrint("&_Gebäudeabmessungen:_& ", AusrichtungLinks, False)
                End If
                ' For example, B = 10, L = 20 and h = 6 print 10.00 m / 20.00 m / 6.00 m.
                Kopie = "B / L / H = " & Format(LastGenWind.LastGenWindDaten.B, "0.00") & " m / " & Format(LastGenWind.LastGenWindDaten.L, "0.00") & " m / " & Format(LastGenWind.LastGenWindDaten.h, "0.00") & " m"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)
                SmartPrint("&_Böengeschwindigkeitsdruck:_& ", AusrichtungLinks, False)
                ' StaudruckErmitteln runs before Staudruck is read, because every wind load in the
                ' tables below is a coefficient times this value.
                LastGenWind.StaudruckErmitteln()
                Kopie = "q = " & Format(LastGenWind.LastGenWindDaten.Staudruck, "0.00") & " kN/m² "
            End If

            Try
                DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

            Catch ex As Exception
                DruckFont = InDruckFont
            End Try

            X = GroesseLangeSeite
            ' The value is printed without ending the line, so the method note continues on it.
            ' Without a note, Vorschub(1) ends the line instead.
            SmartPrint(Kopie, AusrichtungWeiter, False)
            DruckFont = InDruckFont

            ' Only the mixed profiles (codes 1 to 3 outside ÖNORM) get the method note. DIN EN
            ' cites NA.B.3.2 or NA.B.3.3, other standards cite 10.2 or 10.3, and an altitude above
            ' 800 m is added to the note.
            If LastGenWind.LastGenWindDaten.Gelaendekategorie < 4 And Datei.LastGenDaten.Zusatzoptionen <> "ÖNORM" Then
                If LastGenWind.LastGenWindDaten.StaudruckVerfahrenVereinfacht Then
                    Kopie = "(Vereinfachte Ermittlung nach "
                    Kopie = Kopie & IIf(Datei.LastGenDaten.Zusatzoptionen = "DIN EN", "NA.B.3.2", "10.2")
                Else
                    Kopie = "(Ermittlung im Regelfall nach "
                    Kopie = Kopie & IIf(Datei.LastGenDaten.Zusatzoptionen = "DIN EN", "NA.B.3.3", "10.3")
                End If
                ' The altitude test is strict, so HuNN = 800 still closes the note without the
                ' altitude remark.
                If Datei.LastGenDaten.HuNN > 800 Then
                    Kopie = Kopie & " mit HüNN > 800 m)"
                Else
                    Kopie = Kopie & ")"
                End If
                SmartPrint(Kopie, AusrichtungWeiter, True)
            Else
                ' Without a note, this full line ends the open pressure line. Both paths then add
                ' half a line.
                Vorschub(1)
            End If
            Vorschub(0.5)

            Dim Sog_und_Druck As Boolean

            ' Special roof shapes use net coefficients with no separate internal pressure. They
            ' therefore get no internal pressure lines and no split into roof and wall headings.
            If LastGenWind.Sonderfall_Dachform Then
                Sog_und_Druck = False

                ' Special roof shapes show a single net formula: the net coefficient times q, with
                ' no internal pressure term.
                SmartPrint("&_Windlast im Bereich X (s.u.):_& ", AusrichtungLinks, False)
                Try
                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                Catch ex As Exception
                    DruckFont = InDruckFont
                End Try

                Kopie = "w&#k&*X = c&#p&#,&#n&#e&#t&*X * q"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)
                DruckFont = InDruckFont

            Else

                ' The internal pressure text is chosen by standard. The two coefficient values
                ' then follow on their own value line.
                SmartPrint("&_Innendruckbeiwerte:_& ", AusrichtungLinks, False)
                If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then
                    ' InnendruckOpt codes are read per standard. Code 1 and any code without its
                    ' own case print as user-defined values.
                    Select Case LastGenWind.LastGenWindDaten.InnendruckOpt
                        Case 0
                            Kopie = "Gebäude ohne Innendruck"
                        Case 2
                            Kopie = "geschlossenes Wohn- und Bürogebäude"
                        Case 3
                            Kopie = "Gebäude ohne dominante Seite (Öffnungen ungünstig verteilt)"
                        Case 4
                            Kopie = "Gebäude mit dominanter Seite, c&#p&#i = 0,75 * c&#p&#e"
                        Case 5
                            Kopie = "Gebäude mit dominanter Seite, c&#p&#i = 0,90 * c&#p&#e"
                        Case Else
                            Kopie = "gem. Benutzereingabe"
                    End Select
                Else
                    If Datei.LastGenDaten.Zusatzoptionen = "DIN EN" Then
                        Select Case LastGenWind.LastGenWindDaten.InnendruckOpt
                            Case 0
                                Kopie = "Gebäude ohne Innendruck"
                            Case 2
                                ' Only DIN EN code 2 carries an asterisk, and its footnote on the
                                ' area parameter is printed right under it.
                                Kopie = "Gebäude ohne dominante Seite, Öffnungen günstig verteilt*"
                            Case 3
                                Kopie = "Gebäude ohne dominante Seite, Öffnungen ungünstig verteilt"
                            Case 4
                                Kopie = "Gebäude mit dominanter Seite, c&#p&#i = 0,75 * c&#p&#e"
                            Case 5
                                Kopie = "Gebäude mit dominanter Seite, c&#p&#i = 0,90 * c&#p&#e"
                            Case Else
                                Kopie = "gem. Benutzereingabe"
                        End Select
                    Else
                        ' The remaining standards read codes 2 to 6 as open-side cases, and only
                        ' this list has a code 6.
                        Select Case LastGenWind.LastGenWindDaten.InnendruckOpt
                            Case 0
                                Kopie = "Gebäude ohne Innendruck"
                            Case 2
                                Kopie = "geschlossenes Gebäude, mit ungünstig verteilten Öffnungen"
                            Case 3
                                Kopie = "Gebäude mit einer offenen Seite"
                            Case 4
                                Kopie = "Gebäude mit zwei benachbarten, offenen Seiten"
                            Case 5
                                Kopie = "Gebäude mit zwei gegenüberliegenden, offenen Seiten"
                            Case 6
                                Kopie = "Gebäude mit drei offenen Seiten"
                            Case Else
                                Kopie = "gem. Benutzereingabe"

                        End Select
                    End If
                End If

                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)
                If Datei.LastGenDaten.Zusatzoptionen = "DIN EN" And LastGenWind.LastGenWindDaten.InnendruckOpt = 2 Then
                    X = GroesseLangeSeite
                    SmartPrint("*) Flächenparameter 0,45 < &$m < 0,80", AusrichtungWeiter, True)
                End If

                ' For example, cpi_Sog = -0.30 and cpi_Druck = 0.20 print both values on this one
                ' line, suction first.
                Kopie = "c&#p&#,&#i&#,&#S = " & Format(LastGenWind.LastGenWindDaten.cpi_Sog, "0.00") & " (Unterdruck) / "
                Kopie = Kopie & "c&#p&#,&#i&#,&#D = " & Format(LastGenWind.LastGenWindDaten.cpi_Druck, "0.00") & " (Überdruck)"

                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)

                SmartPrint("&_Winddrucklast im Bereich X (s.u.):_& ", AusrichtungLinks, False)
                Try
                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                Catch ex As Exception
                    DruckFont = InDruckFont
                End Try

                Kopie = "w&#D&#,&#k&*X = (c&#p&#,&#a&*X - c&#p&#,&#i&#,&#S) * q"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)

                DruckFont = InDruckFont
                SmartPrint("&_Windsoglast im Bereich X (s.u.):_& ", AusrichtungLinks, False)
                Try
                    DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                Catch ex As Exception
                    DruckFont = InDruckFont
                End Try

                Kopie = "w&#D&#,&#k&*X = (c&#p&#,&#a&*X - c&#p&#,&#i&#,&#D) * q"
                X = GroesseLangeSeite
                SmartPrint(Kopie, AusrichtungWeiter, True)

                Vorschub(0.5)
                DruckFont = InDruckFont
                ' The roof and wall bullet headings appear only when both roof and wall suction
                ' are printed.
                If Datei.LastGenDaten.LastDach_Windsog And Datei.LastGenDaten.LastWand_Windsog Then
                    Sog_und_Druck = True
                Else
                    Sog_und_Druck = False
                End If
            End If

            ' Roof tables and plans are printed only when roof suction is selected. Roof pressure
            ' alone opens the wind section but prints none of them.
            If Datei.LastGenDaten.LastDach_Windsog Then

                ' Da die Anzahl der cpe10-flächen zu Projektbeginn festgelegt wird, lässt sich die Bereichsordnung
                ' der Flächenbezeichner bereits hier individuell bestimmen:
                LastGenWind.cpWerteErmitteln(False)
                ' The roof part calls cpWerteErmitteln with False and then sorts. The wall part
                ' below calls it with True and does not sort.
                LastGenWind.BereicheSortieren()


                If Sog_und_Druck Then

                    ' With headings, ten lines are requested and a blank line comes before the
                    ' bullet. Without headings, nine lines are requested.
                    CheckPlatz(10)
                    Vorschub(1)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    Kopie = Chr(149) & " Windlasten und c&#p&#,&#a-Werte auf dem Dach:"
                    EinzugLinks = 0
                    SmartPrint(Kopie, AusrichtungLinks, True)
                    EinzugLinks = cmtopix(0.5)
                    Vorschub(0.5)
                    DruckFont = InDruckFont

                Else
                    CheckPlatz(9)
                End If
                SmartPrint("&_Dachtyp:_&   ", AusrichtungLinks, False)
                ' Dachform codes: 0 to 3 are flat roofs with different edges, 4 and 5 are
                ' monopitch, and 6 and 7 are duopitch or trough. The edge value is printed from
                ' hp, r or DNG.
                Select Case LastGenWind.LastGenWindDaten.Dachform
                    Case 0
                        Kopie = "Flachdach mit scharfkantigem Traufbereich"
                    Case 1
                        Kopie = "Flachdach mit Attika h&#p = " & Format(LastGenWind.LastGenWindDaten.hp, "0.00") & " m"
                    Case 2
                        Kopie = "Flachdach mit abgerundetem Traufbereich r = " & Format(LastGenWind.LastGenWindDaten.r, "0.00") & " m"
                    Case 3
                        Kopie = "Flachdach mit abgeschrägtem Traufbereich &$a = " & Format(LastGenWind.LastGenWindDaten.DNG, "0.0") & "°"
                    Case 4, 5
                        Kopie = "Pultdach mit Dachneigung &$a = " & Format(LastGenWind.LastGenWindDaten.DNG, "0.0") & "°"
                        ' For free-standing roofs, the first line is printed here and Kopie
                        ' becomes the note printed after the Select.
                        If LastGenWind.Sonderfall_Dachform Then
                            Kopie = "Freistehendes " & Kopie
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Kopie = "(für jeweils ungünstigsten Versperrungsgrad)"
                        End If
                    Case 6, 7
                        ' A negative pitch is printed as a trough roof, and the sign stays in the
                        ' printed angle because no Math.Abs is applied.
                        If LastGenWind.LastGenWindDaten.DNG < 0 Then
                            Kopie = "Trogdach"
                        Else
                            Kopie = "Satteldach"
                        End If
                        Kopie = Kopie & " mit Dachneigung &$a = " & Format(LastGenWind.LastGenWindDaten.DNG, "0.0") & "°"
                        If LastGenWind.Sonderfall_Dachform Then
                            Kopie = "Freistehendes " & Kopie
                            X = GroesseLangeSeite
                            SmartPrint(Kopie, AusrichtungWeiter, True)
                            Kopie = "(für jeweils ungünstigsten Versperrungsgrad)"
                        End If
                End Select

                ' For a canopy, the roof-type text is replaced by the clause reference, and ten
                ' lines are requested for the picture and values that follow.
                If LastGenWind.Sonderfall_Dachform And LastGenWind.Backup_Dachform = 8 Then
                    Kopie = "Vordach gem. Anhang NA.V"
                    ' Only ÖNORM has its own clause text, and every other standard keeps the DIN
                    ' reference.
                    If Datei.LastGenDaten.Zusatzoptionen = "ÖNORM" Then Kopie = "Vordach gem. Abschnitt 9.2.9.1"
                    CheckPlatz(10)
                End If

                X = GroesseLangeSeite


                SmartPrint(Kopie, AusrichtungWeiter, True)
                Vorschub(1)

                If LastGenWind.Sonderfall_Dachform Then
                    If LastGenWind.Backup_Dachform = 8 Then
                        X = GroesseLangeSeite

                        Dim objImage As Drawing.Image = Nothing

                        Dim nBildbreite As Integer
                        Dim nBildhoehe As Integer

                        Try
                            objImage = LastGen.MDIMain.DefInstance.PicVordach.Image

                            nBildbreite = cmtopix(7)
                            ' For example, a 500 x 250 image drawn 7 cm wide becomes half as tall
                            ' as it is wide.
                            nBildhoehe = nBildbreite * objImage.Height / objImage.Width

                            ' This undoes the blank line above so the picture starts right under
                            ' the roof-type text.
                            Vorschub(-1)

                            ' The empty Catch means a missing picture only drops the drawing, and
                            ' the dimension lines below still print.
                            If AktSeite = SeitenNr Then g.DrawImage(objImage, X, Y, nBildbreite, nBildhoehe)

                            Vorschub(nBildhoehe / ZeilenHoehe)

                        Catch
                        End Try


                        LastGenWind.Sonderfall_Vordach_aktivieren(True) ' muss für die Formatierung des Grafikteils richtig gesetzt sein

                        ' For the canopy, r and hp hold the heights h1 and h'. For example, 3.00 m
                        ' / 4.00 m prints 0.750.
                        Kopie = "h&#1 / h' = " & Format(LastGenWind.LastGenWindDaten.r, "0.00") & " m / " & Format(LastGenWind.LastGenWindDaten.hp, "0.00") & " m = " & Format(LastGenWind.LastGenWindDaten.r / LastGenWind.LastGenWindDaten.hp, "0.000")
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)
                        ' In LastGenWind.Unterseitenwindlast_Vordach ist Dachform nicht mehr verfügbar für Sonderfall Vordach.
                        ' Darum muss hier auch die Gebäudetiefe genauso aussehen wie dort und nicht normal sein:
                        Kopie = "h&#1 / d&#1 = " & Format(LastGenWind.LastGenWindDaten.r, "0.00") & " m / " & Format(LastGenWind.LastGenWindDaten.LF, "0.00") & " m = " & Format(LastGenWind.LastGenWindDaten.r / LastGenWind.LastGenWindDaten.LF, "0.000")
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        Kopie = "b&#1 = " & Format(LastGenWind.LastGenWindDaten.BF, "0.00") & " m "
                        X = GroesseLangeSeite
                        SmartPrint(Kopie, AusrichtungWeiter, True)

                        ' eVordach is the smaller of BF / 2 and LF / 4, so BF = 6 m and LF = 8 m
                        ' give 2 m.
                        eVordach = LastGenWind.LastGenWindDaten.BF / 2
                        If LastGenWind.LastGenWindDaten.LF / 4 < eVordach Then eVordach = LastGenWind.LastGenWindDaten.LF / 4
                        ' The hatching count depends on the plan proportions and on GrafikDivisor.
                        ' With GrafikDivisor = 2 it is 100 / 4 = 25 when BF > LF, and otherwise 60
                        ' / 2^1.5, about 21.
                        If LastGenWind.LastGenWindDaten.BF > LastGenWind.LastGenWindDaten.LF Then
                            LastGenWind.nSchraffurenGebaeude = 100 / Datei.LastGenDaten.DruckOptionen.GrafikDivisor ^ 2
                        Else
                            LastGenWind.nSchraffurenGebaeude = 60 / Datei.LastGenDaten.DruckOptionen.GrafikDivisor ^ 1.5
                        End If
                        LastGenWind.Sonderfall_Vordach_aktivieren(False)
                        LastGenWind.nSchraffurenGebaeude = 30

                        Vorschub(0.5)
                    End If
                    ' Columns are label, unit, then at most one region each named A, B or B/C, and
                    ' D, in that order. BereichOrdnung maps each column to its region index, and a
                    ' region that is not found just drops its column.
                    DruckTabIni(5, 5, 1, 1)
                    strTabelle.Inhalt(1, 1) = "Windbereich"
                    strTabelle.Inhalt(1, 2) = ""
                    strTabelle.nSpalten = 2
                    ' The upper bound 3 gives indices 0 to 3, and the region columns use indices 1
                    ' to 3.
                    ReDim BereichOrdnung(3)

                    ' Only the first of regions 1 to 24 named "A" is taken, through Exit For; any
                    ' later "A" is ignored.
                    For ZeilenIndex = 1 To 24
                        If LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex) = "A" Then
                            strTabelle.nSpalten = strTabelle.nSpalten + 1
                            BereichOrdnung(strTabelle.nSpalten - 2) = ZeilenIndex
                            strTabelle.Inhalt(1, strTabelle.nSpalten) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                            ' Each column is as wide as "-999.99" needs, which fits every value
                            ' down to -999.99 in the "0.00" format.
                            strTabelle.Spaltenbreite(strTabelle.nSpalten) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                            Exit For
                        End If
                    Next

                    For ZeilenIndex = 1 To 24
                        ' "B" and "B/C" share one column, and whichever comes first in index order
                        ' is used.
                        If LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex) = "B" Or LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex) = "B/C" Then
                            strTabelle.nSpalten = strTabelle.nSpalten + 1
                            BereichOrdnung(strTabelle.nSpalten - 2) = ZeilenIndex
                            strTabelle.Inhalt(1, strTabelle.nSpalten) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                            strTabelle.Spaltenbreite(strTabelle.nSpalten) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                            Exit For
                        End If
                    Next

                    For ZeilenIndex = 1 To 24
                        If LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex) = "D" Then
                            strTabelle.nSpalten = strTabelle.nSpalten + 1
                            BereichOrdnung(strTabelle.nSpalten - 2) = ZeilenIndex
                            strTabelle.Inhalt(1, strTabelle.nSpalten) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                            strTabelle.Spaltenbreite(strTabelle.nSpalten) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                            Exit For
                        End If
                    Next

                    strTabelle.Inhalt(2, 1) = " Winddruckbeiwert c&#p&#,&#D,&#n&#e&#t"
                    strTabelle.Inhalt(2, 2) = "[-]"
                    ' If no region matched, nSpalten stays 2 and these loops do not run, which
                    ' leaves a table with labels only.
                    For ZeilenIndex = 1 To (strTabelle.nSpalten - 2)
                        strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)), "0.00")
                    Next


                    strTabelle.Inhalt(3, 1) = " Windsogbeiwert c&#p&#,&#S,&#n&#e&#t"
                    strTabelle.Inhalt(3, 2) = "[-]"
                    For ZeilenIndex = 1 To (strTabelle.nSpalten - 2)
                        strTabelle.Inhalt(3, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), "0.00")
                    Next

                    strTabelle.Inhalt(4, 1) = "Winddrucklast w&#D&#,&#k"
                    strTabelle.Inhalt(4, 2) = " [kN/m²] "


                    For ZeilenIndex = 1 To (strTabelle.nSpalten - 2)
                        ' These are net values: the coefficient times q with no internal pressure.
                        ' For example, -1.20 * 0.65 = -0.78 kN/m².
                        strTabelle.Inhalt(4, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                    Next

                    strTabelle.Inhalt(5, 1) = "Windsoglast w&#S&#,&#k"
                    strTabelle.Inhalt(5, 2) = " [kN/m²] "

                    For ZeilenIndex = 1 To (strTabelle.nSpalten - 2)
                        strTabelle.Inhalt(5, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                    Next
                    DruckeTabelle()
                Else


                    Select Case LastGenWind.LastGenWindDaten.Dachform

                        Case 0, 1, 2, 3


                            ' Rows are: 1 headings, 2 cp10, 3 to 2+n one per extra area, 3+n cp1,
                            ' 4+n pressure cp, 5+n suction w10, 6+n to 5+2n one per extra area,
                            ' 6+2n w1, 7+2n pressure load. Here n is cp_AnzZusatzflaechen_Dach, so
                            ' n = 2 gives 11 rows. Columns are label, unit and one per region.
                            DruckTabIni(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, LastGenWind.LastGenWindDaten.nBereiche + 2, 1, 1)

                            strTabelle.Inhalt(1, 1) = "Windbereich"
                            strTabelle.Inhalt(1, 2) = ""

                            ' Columns follow region order 1 to nBereiche, as BereicheSortieren
                            ' left it, with BereichBez as each column header.
                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                strTabelle.Inhalt(1, 2 + ZeilenIndex) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                                strTabelle.Spaltenbreite(2 + ZeilenIndex) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                            Next

                            strTabelle.Inhalt(2, 1) = " Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1&#0 (A > 10 m²)"
                            strTabelle.Inhalt(2, 2) = "[-]"
                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), "0.00")
                            Next

                            ' With cp_AnzZusatzflaechen_Dach = 0 this loop does not run, and the
                            ' cp1 row moves up to row 3.
                            For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"
                                strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    ' Each extra area gets a coefficient from
                                    ' cpWert_Lasteinzugsflaechen, using that area and the region's
                                    ' cp10 and cp1.
                                    strTabelle.Inhalt(3 + ZeilenZaehler, 2 + ZeilenIndex) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)), "0.00")
                                Next
                            Next
                            strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1 (A ≤ 1 m²)"
                            strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"

                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex), "0.00")
                            Next

                            strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Winddruckbeiwert c&#p&#,&#a&#,&#D"
                            strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex), "0.00")
                            Next

                            strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsoglast w&#S&#,&#1&#0&#,&#k (A > 10 m²)"
                            strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = " [kN/m²] "
                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                ' Suction loads subtract the internal overpressure cpi_Druck, and
                                ' the pressure load subtracts cpi_Sog. For example, (-1.20 - 0.20)
                                ' * 0.65 = -0.91 kN/m².
                                strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Next


                            For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 1) = "Windsoglast w&#S&#,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"""
                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2) = " [kN/m²] "
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    ' Extra-area suction loads use the interpolated coefficient
                                    ' minus cpi_Druck, the same rule as the cp10 row.
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2 + ZeilenIndex) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next
                            Next


                            strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Windsoglast w&#S&#,&#1&#,&#k (A ≤ 1 m²)"
                            strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Next


                            strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Winddrucklast w&#D&#,&#k"
                            strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"

                            For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                ' Only the pressure row subtracts cpi_Sog. For example, (0.40 -
                                ' (-0.20)) * 0.50 = 0.30 kN/m².
                                strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Next

                            DruckeTabelle()

                        ' Monopitch roofs print either one combined table with the same rows as
                        ' flat roofs, or one table per wind direction.
                        Case 4, 5


                            ' Zusammenfassen puts all regions into one table and adds a note that
                            ' the worst loads were combined.
                            If LastGenWind.LastGenWindDaten.Zusammenfassen Then

                                DruckTabIni(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, LastGenWind.LastGenWindDaten.nBereiche + 2, 1, 1)

                                strTabelle.Inhalt(1, 1) = "Windbereich"
                                strTabelle.Inhalt(1, 2) = ""
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(1, 2 + ZeilenIndex) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                                    strTabelle.Spaltenbreite(2 + ZeilenIndex) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                                Next


                                strTabelle.Inhalt(2, 1) = " Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1&#0 (A > 10 m²)"
                                strTabelle.Inhalt(2, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), "0.00")
                                Next


                                For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                    strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"
                                    strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                                    For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 2 + ZeilenIndex) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)), "0.00")
                                    Next
                                Next


                                strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1 (A ≤ 1 m²)"
                                strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex), "0.00")
                                Next


                                strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Winddruckbeiwert c&#p&#,&#a&#,&#D"
                                strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex), "0.00")
                                Next

                                strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsoglast w&#S&#,&#1&#0&#,&#k (A > 10 m²)"
                                strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = " [kN/m²] "
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next

                                For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 1) = "Windsoglast w&#S&#,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"""
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2) = " [kN/m²] "
                                    For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2 + ZeilenIndex) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next
                                Next

                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Windsoglast w&#S&#,&#1&#,&#k (A ≤ 1 m²)"
                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next

                                strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Winddrucklast w&#D&#,&#k"
                                strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next


                                DruckeTabelle()

                                Kopie = "Die Bereiche F, G und H wurden jeweils ohne Unterscheidung der Anströmrichtung zusammengefasst. Es werden die ungünstigsten Lasten, die sich in den einzelnen Bereichen ergeben können, angesetzt."
                                SmartPrint(Kopie, AusrichtungLinks, True)

                                Vorschub(1)


                            Else


                                ' These fixed region indices pick the columns for each wind
                                ' direction from the order BereicheSortieren leaves. For 0° and
                                ' 180° the two index sets swap between Dachform 4 and 5.
                                ReDim BereichOrdnung(5)

                                Dim AktAnstroemwinkel As Integer
                                Dim nBereicheSortieren As Integer = 0
                                ' Each direction, 0°, 90° and 180°, gets its own CheckPlatz(10),
                                ' heading and table.
                                For AktAnstroemwinkel = 1 To 3
                                    CheckPlatz(10)
                                    Select Case AktAnstroemwinkel
                                        Case 1
                                            Kopie = "&_a) Wind auf niedrige Traufe (Anströmwinkel 0°):_& "
                                        Case 2
                                            Kopie = "&_b) Wind parallel zu den Traufen (Anströmwinkel 90°):_& "
                                        Case 3
                                            Kopie = "&_c) Wind auf hohe Traufe (Anströmwinkel 180°):_& "
                                    End Select
                                    SmartPrint(Kopie, AusrichtungLinks, True)
                                    Vorschub(0.5)


                                    Select Case AktAnstroemwinkel
                                        Case 1
                                            ' At 0° and 180° there are three columns, at 90° five.
                                            ' Dachform 4 takes regions 3, 6 and 9 at 0° and 4, 7
                                            ' and 10 at 180°, and Dachform 5 the reverse.
                                            nBereicheSortieren = 3
                                            If LastGenWind.LastGenWindDaten.Dachform = 4 Then
                                                BereichOrdnung(1) = 3
                                                BereichOrdnung(2) = 6
                                                BereichOrdnung(3) = 9
                                            Else
                                                BereichOrdnung(1) = 4
                                                BereichOrdnung(2) = 7
                                                BereichOrdnung(3) = 10
                                            End If
                                        Case 2
                                            nBereicheSortieren = 5
                                            BereichOrdnung(1) = 1
                                            BereichOrdnung(2) = 2
                                            BereichOrdnung(3) = 5
                                            BereichOrdnung(4) = 8
                                            BereichOrdnung(5) = 11
                                        Case 3
                                            nBereicheSortieren = 3
                                            If LastGenWind.LastGenWindDaten.Dachform = 5 Then

                                                BereichOrdnung(1) = 3
                                                BereichOrdnung(2) = 6
                                                BereichOrdnung(3) = 9
                                            Else
                                                BereichOrdnung(1) = 4
                                                BereichOrdnung(2) = 7
                                                BereichOrdnung(3) = 10
                                            End If
                                    End Select


                                    ' The table width is the column count plus 2, which gives 5
                                    ' columns at 0° and 180° and 7 at 90°.
                                    DruckTabIni(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, nBereicheSortieren + 2, 1, 1)

                                    strTabelle.Inhalt(1, 1) = "Windbereich"
                                    strTabelle.Inhalt(1, 2) = ""
                                    For zeile = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(1, 2 + zeile) = LastGenWind.LastGenWindDaten.BereichBez(BereichOrdnung(zeile))
                                        strTabelle.Spaltenbreite(2 + zeile) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                                    Next

                                    strTabelle.Inhalt(2, 1) = " Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1&#0 (A > 10 m²)"
                                    strTabelle.Inhalt(2, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next


                                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                                        For ZeilenIndex = 1 To nBereicheSortieren
                                            strTabelle.Inhalt(3 + ZeilenZaehler, 2 + ZeilenIndex) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex))), "0.00")
                                        Next
                                    Next
                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1 (A ≤ 1 m²)"
                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next

                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Winddruckbeiwert c&#p&#,&#a&#,&#D"
                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next

                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsoglast w&#S&#,&#1&#0&#,&#k (A > 10 m²)"
                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = " [kN/m²] "
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next
                                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 1) = "Windsoglast w&#S&#,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"""
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2) = " [kN/m²] "
                                        For ZeilenIndex = 1 To nBereicheSortieren
                                            strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2 + ZeilenIndex) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex))) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                        Next
                                    Next

                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Windsoglast w&#S&#,&#1&#,&#k (A ≤ 1 m²)"
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next


                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Winddrucklast w&#D&#,&#k"
                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next

                                    DruckeTabelle()
                                Next
                            End If

                        Case 6, 7

                            If LastGenWind.LastGenWindDaten.Zusammenfassen Then

                                DruckTabIni(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, LastGenWind.LastGenWindDaten.nBereiche + 2, 1, 1)

                                strTabelle.Inhalt(1, 1) = "Windbereich"
                                strTabelle.Inhalt(1, 2) = ""
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(1, 2 + ZeilenIndex) = LastGenWind.LastGenWindDaten.BereichBez(ZeilenIndex)
                                    strTabelle.Spaltenbreite(2 + ZeilenIndex) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                                Next


                                strTabelle.Inhalt(2, 1) = " Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1&#0 (A > 10 m²)"
                                strTabelle.Inhalt(2, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), "0.00")
                                Next


                                For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                    strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"
                                    strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                                    For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 2 + ZeilenIndex) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)), "0.00")
                                    Next
                                Next


                                strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1 (A ≤ 1 m²)"
                                strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex), "0.00")
                                Next


                                strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Winddruckbeiwert c&#p&#,&#a&#,&#D"
                                strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex), "0.00")
                                Next

                                strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsoglast w&#S&#,&#1&#0&#,&#k (A > 10 m²)"
                                strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = " [kN/m²] "
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next


                                For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 1) = "Windsoglast w&#S&#,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"""
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2) = " [kN/m²] "
                                    For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2 + ZeilenIndex) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(ZeilenIndex), LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next
                                Next


                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Windsoglast w&#S&#,&#1&#,&#k (A ≤ 1 m²)"
                                strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next


                                strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Winddrucklast w&#D&#,&#k"
                                strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                For ZeilenIndex = 1 To LastGenWind.LastGenWindDaten.nBereiche
                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cpD_Dach(ZeilenIndex) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Next


                                DruckeTabelle()

                                Kopie = "Die Bereiche F, G, H und I wurden jeweils ohne Unterscheidung der Anströmrichtung zusammengefasst. Es werden die ungünstigsten Lasten, die sich in den einzelnen Bereichen ergeben können, angesetzt."
                                SmartPrint(Kopie, AusrichtungLinks, True)

                                Vorschub(1)
                            Else


                                ReDim BereichOrdnung(5)

                                Dim AktAnstroemwinkel As Integer
                                Dim nBereicheSortieren As Integer = 0
                                ' Duopitch roofs have two directions, 0° and 90°, instead of
                                ' three.
                                For AktAnstroemwinkel = 1 To 2
                                    CheckPlatz(10)
                                    Select Case AktAnstroemwinkel
                                        Case 1
                                            Kopie = "&_a) Wind orthogonal zum First (Anströmwinkel 0°):_& "
                                        Case 2
                                            Kopie = "&_b) Wind parallel zum First (Anströmwinkel 90°):_& "
                                    End Select
                                    SmartPrint(Kopie, AusrichtungLinks, True)
                                    Vorschub(0.5)


                                    Select Case AktAnstroemwinkel
                                        Case 1
                                            ' Duopitch roofs show regions 2, 4, 6, 8 and 9 for 0°,
                                            ' and regions 1, 3, 5 and 7 for 90°.
                                            nBereicheSortieren = 5
                                            BereichOrdnung(1) = 2
                                            BereichOrdnung(2) = 4
                                            BereichOrdnung(3) = 6
                                            BereichOrdnung(4) = 8
                                            BereichOrdnung(5) = 9
                                        Case 2
                                            nBereicheSortieren = 4
                                            BereichOrdnung(1) = 1
                                            BereichOrdnung(2) = 3
                                            BereichOrdnung(3) = 5
                                            BereichOrdnung(4) = 7
                                    End Select


                                    ' This gives 7 columns at 0° and 6 at 90°.
                                    DruckTabIni(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, nBereicheSortieren + 2, 1, 1)

                                    strTabelle.Inhalt(1, 1) = "Windbereich"
                                    strTabelle.Inhalt(1, 2) = ""
                                    For zeile = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(1, 2 + zeile) = LastGenWind.LastGenWindDaten.BereichBez(BereichOrdnung(zeile))
                                        strTabelle.Spaltenbreite(2 + zeile) = SmartPrintBedarf("-999.99", AusrichtungLinks, True, True, False)
                                    Next

                                    strTabelle.Inhalt(2, 1) = " Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1&#0 (A > 10 m²)"
                                    strTabelle.Inhalt(2, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(2, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next


                                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"
                                        strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                                        For ZeilenIndex = 1 To nBereicheSortieren
                                            strTabelle.Inhalt(3 + ZeilenZaehler, 2 + ZeilenIndex) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex))), "0.00")
                                        Next
                                    Next

                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsogbeiwert c&#p&#,&#a&#,&#S&#,&#1 (A ≤ 1 m²)"
                                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next

                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Winddruckbeiwert c&#p&#,&#a&#,&#D"
                                    strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = "[-]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(4 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format(LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)), "0.00")
                                    Next

                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 1) = "Windsoglast w&#S&#,&#1&#0&#,&#k (A > 10 m²)"
                                    strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2) = " [kN/m²] "
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(5 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next
                                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach - 1)
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 1) = "Windsoglast w&#S&#,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), "0.00") & " m²)"""
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2) = " [kN/m²] "
                                        For ZeilenIndex = 1 To nBereicheSortieren
                                            strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach + ZeilenZaehler, 2 + ZeilenIndex) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(BereichOrdnung(ZeilenIndex)), LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex))) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                        Next
                                    Next

                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Windsoglast w&#S&#,&#1&#,&#k (A ≤ 1 m²)"
                                    strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(6 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next


                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 1) = "Winddrucklast w&#D&#,&#k"
                                    strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2) = "[kN/m²]"
                                    For ZeilenIndex = 1 To nBereicheSortieren
                                        strTabelle.Inhalt(7 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach * 2, 2 + ZeilenIndex) = Format((LastGenWind.LastGenWindDaten.cpD_Dach(BereichOrdnung(ZeilenIndex)) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                    Next

                                    DruckeTabelle()
                                Next
                            End If

                    End Select
                End If


                ' Up to seven roof plans are available, each switched on by its own print option.
                ' Plan 6 is drawn through printDachGrafik with type 4 and the last argument True.
                For ZeilenIndex = 0 To 6

                    ' Each pass starts switched off and then takes the print option that belongs
                    ' to its plan.
                    CalculateMode = False
                    Select Case ZeilenIndex

                        Case 0
                            Kopie = "&_Dachgrundriss bei Anströmung von links:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_vl

                        Case 1
                            Kopie = "&_Dachgrundriss bei Anströmung von oben:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_vo

                        Case 2
                            Kopie = "&_Dachgrundriss bei Anströmung von rechts:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_vr

                        Case 3
                            Kopie = "&_Dachgrundriss bei Anströmung von unten:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_vu

                        Case 4
                            Kopie = "&_Dachgrundriss, überlagerte cp1-Soglasten für alle Anströmrichtungen:_& "
                            ' Special roof shapes drop "cp1" from the superposed suction title.
                            If LastGenWind.Sonderfall_Dachform Then Kopie = "&_Dachgrundriss, überlagerte Soglasten für alle Anströmrichtungen:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_SuperposSog

                        Case 5
                            Kopie = "&_Dachgrundriss, überlagerte cp10-Soglasten für alle Anströmrichtungen:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_SuperposSog10

                        Case 6
                            Kopie = "&_Dachgrundriss, überlagerte Drucklasten für alle Anströmrichtungen:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindDach_SuperposDruck

                    End Select

                    If CalculateMode Then


                        ' Plan height is in lines. With MaxIndex = 45 and GrafikDivisor = 2 it is
                        ' CInt(22.5) - 1 = 21, since CInt rounds 22.5 to the even 22; one more
                        ' line is taken off when GrafikDivisor is 4. Width is in pixels and
                        ' follows B / L, so 21 lines * 20 px * 2 = 840.
                        Grafikhoehe = CInt(MaxIndex / Datei.LastGenDaten.DruckOptionen.GrafikDivisor) - 1

                        If Datei.LastGenDaten.DruckOptionen.GrafikDivisor = 4 Then Grafikhoehe = Grafikhoehe - 1
                        GrafikBreite = Grafikhoehe * ZeilenHoehe * LastGenWind.LastGenWindDaten.B / LastGenWind.LastGenWindDaten.L

                        If GrafikBreite > Druckbereich.Width Then
                            ' A plan wider than the print area is scaled down through its height.
                            ' For example, 21 * 700 / 840 = 17.5, which the Integer stores as 18.
                            Grafikhoehe = (Grafikhoehe * Druckbereich.Width) / GrafikBreite
                        End If
                        ' The request equals the plan height in lines. The heading line and the
                        ' Vorschub(1) after it are not counted.
                        CheckPlatz(Grafikhoehe)

                        SmartPrint(Kopie, AusrichtungLinks, False)
                        Vorschub(1)
                        If ZeilenIndex < 6 Then
                            printDachGrafik(Grafikhoehe, Druckbereich.X, Druckbereich.Width, ZeilenIndex, False)
                        Else
                            printDachGrafik(Grafikhoehe, Druckbereich.X, Druckbereich.Width, 4, True)
                        End If
                    End If

                Next ZeilenIndex


            End If


            ' Roof and wall tables read the same cp10_DachWand and cp1_DachWand arrays.
            ' cpWerteErmitteln is called with False before the roof part and with True before the
            ' wall part.
            If Datei.LastGenDaten.LastWand_Windsog Then


                ' Da die Anzahl der cpe10-flächen zu Projektbeginn festgelegt wird, lässt sich die Bereichsordnung
                ' der Flächenbezeichner bereits hier individuell bestimmen:

                LastGenWind.cpWerteErmitteln(True)


                ' Unlike the roof part, the blank line here comes before the ten-line request.
                If Sog_und_Druck Then

                    ' The blank line is printed first, then ten lines are requested for the bullet
                    ' heading and the table that follows.
                    Vorschub(1)
                    CheckPlatz(10)
                    Try
                        DruckFont = New System.Drawing.Font(InDruckFont.Name, InDruckFont.Size, FontStyle.Bold)

                    Catch ex As Exception
                        DruckFont = InDruckFont
                    End Try

                    Kopie = Chr(149) & " Windlasten und c&#p&#,&#a-Werte auf die Wand:"
                    EinzugLinks = 0
                    SmartPrint(Kopie, AusrichtungLinks, True)
                    EinzugLinks = cmtopix(0.5)
                    Vorschub(0.5)
                    DruckFont = InDruckFont
                Else

                    CheckPlatz(9)
                End If

                If LastGenWind.LastGenWindDaten.Zusammenfassen Then

                    ' The table has seven columns: label, unit and five regions. Combined tables
                    ' use the odd region indices 1, 3, 5, 7 and 9.
                    DruckTabIni(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) * 2, 7, 1, 1)
                    strTabelle.Inhalt(1, 1) = "Windbereich"
                    strTabelle.Inhalt(1, 2) = ""
                    For zeile = 1 To 5

                        strTabelle.Inhalt(1, 2 + zeile) = LastGenWind.LastGenWindDaten.BereichBez(((zeile - 1) * 2) + 1)
                        ' The widest header text sets the width of every region column.
                        strTabelle.Spaltenbreite(2 + zeile) = SmartPrintBedarf(" D (Luv) ", AusrichtungLinks, True, True, False)
                    Next

                    strTabelle.Inhalt(2, 1) = " Windbeiwert c&#p&#,&#a&#,&#1&#0 (A > 10 m²)"
                    strTabelle.Inhalt(2, 2) = "[-]"
                    For zeile = 1 To 5
                        strTabelle.Inhalt(2, 2 + zeile) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), "0.00")
                    Next


                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand - 1)
                        strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), "0.00") & " m²)"
                        strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                        For zeile = 1 To 5
                            strTabelle.Inhalt(3 + ZeilenZaehler, 2 + zeile) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1)), "0.00")
                        Next
                    Next

                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 1) = "Windbeiwert c&#p&#,&#a&#,&#1 (A ≤ 1 m²)"
                    strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 2) = "[-]"
                    For zeile = 1 To 5
                        strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 2 + zeile) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1), "0.00")
                    Next

                    strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 1) = "Windlast w&#1&#0&#,&#k (A > 10 m²)"
                    strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2) = " [kN/m²] "
                    For zeile = 1 To 5
                        ' Positive coefficients subtract cpi_Sog and negative ones subtract
                        ' cpi_Druck. For example, (0.80 - (-0.30)) * 0.50 = 0.55 kN/m².
                        If LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) > 0 Then
                            strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                        Else
                            strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                        End If
                    Next
                    For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand - 1)
                        strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 1) = "Windlast w,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), "0.00") & " m²)"
                        strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2) = " [kN/m²] "
                        For zeile = 1 To 5
                            ' For extra areas the sign test uses the interpolated coefficient
                            ' itself, so one column can subtract cpi_Sog in one row and cpi_Druck
                            ' in another.
                            If LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1)) > 0 Then
                                strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2 + zeile) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1)) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Else
                                strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2 + zeile) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            End If
                        Next
                    Next

                    strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 1) = "Windlast w&#1&#,&#k (A ≤ 1 m²)"
                    strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2) = "[kN/m²]"
                    For zeile = 1 To 5
                        ' The cp1 row chooses the subtracted internal pressure by the sign of cp10
                        ' in the same column, not by the sign of cp1.
                        If LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) > 0 Then
                            strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                        Else
                            strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                        End If
                    Next

                    DruckeTabelle()


                    Kopie = "Die Windbereiche wurden jeweils ohne Unterscheidung der Anströmrichtung zusammengefasst. Es werden die ungünstigsten Lasten, die sich in den einzelnen Bereichen ergeben können, angesetzt."
                    SmartPrint(Kopie, AusrichtungLinks, True)
                    Vorschub(1)

                Else

                    Dim AktAnstroemwinkel As Integer
                    ' There are two wall tables, one for the long side and one for the short side,
                    ' each preceded by a request for eight lines.
                    For AktAnstroemwinkel = 1 To 2
                        CheckPlatz(8)
                        Select Case AktAnstroemwinkel
                            Case 1
                                Kopie = "&_a) Lange Gebäudeseite angeströmt:_& "
                            Case 2
                                Kopie = "&_b) Kurze Gebäudeseite angeströmt:_& "
                        End Select
                        SmartPrint(Kopie, AusrichtungLinks, True)
                        Vorschub(0.5)

                        DruckTabIni(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) * 2, 7, 1, 1)
                        strTabelle.Inhalt(1, 1) = "Windbereich"
                        strTabelle.Inhalt(1, 2) = ""
                        For zeile = 1 To 5

                            ' For each direction the region index is (column - 1) * 2 + direction.
                            ' Direction 1 uses 1, 3, 5, 7, 9 and direction 2 uses 2, 4, 6, 8, 10.
                            strTabelle.Inhalt(1, 2 + zeile) = LastGenWind.LastGenWindDaten.BereichBez(((zeile - 1) * 2) + AktAnstroemwinkel)
                            strTabelle.Spaltenbreite(2 + zeile) = SmartPrintBedarf(" D (Luv) ", AusrichtungLinks, True, True, False)
                        Next

                        strTabelle.Inhalt(2, 1) = " Windbeiwert c&#p&#,&#a&#,&#1&#0 (A > 10 m²)"
                        strTabelle.Inhalt(2, 2) = "[-]"
                        For zeile = 1 To 5
                            strTabelle.Inhalt(2, 2 + zeile) = Format(LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel), "0.00")
                        Next


                        For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand - 1)
                            strTabelle.Inhalt(3 + ZeilenZaehler, 1) = "Windsogbeiwert c&#p&#,&#a&# (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), "0.00") & " m²)"
                            strTabelle.Inhalt(3 + ZeilenZaehler, 2) = "[-]"
                            For zeile = 1 To 5
                                strTabelle.Inhalt(3 + ZeilenZaehler, 2 + zeile) = Format(LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel)), "0.00")
                            Next
                        Next

                        strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 1) = "Windbeiwert c&#p&#,&#a&#,&#1 (A ≤ 1 m²)"
                        strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 2) = "[-]"
                        For zeile = 1 To 5
                            strTabelle.Inhalt(3 + LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand, 2 + zeile) = Format(LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel), "0.00")
                        Next
                        strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 1) = "Windlast w&#1&#0&#,&#k (A > 10 m²)"
                        strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2) = " [kN/m²] "
                        For zeile = 1 To 5
                            If LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) > 0 Then
                                strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Else
                                strTabelle.Inhalt(4 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            End If
                        Next
                        For ZeilenZaehler = 0 To (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand - 1)
                            strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 1) = "Windlast w,&#k (A = " & Format(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), "0.00") & " m²)"
                            strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2) = " [kN/m²] "
                            For zeile = 1 To 5
                                If LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + 1)) > 0 Then
                                    strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2 + zeile) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel)) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                Else
                                    strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand) + ZeilenZaehler, 2 + zeile) = Format((LastGenWind.cpWert_Lasteinzugsflaechen(LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand(ZeilenZaehler), LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel), LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel)) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                                End If
                            Next
                        Next

                        strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 1) = "Windlast w&#1&#,&#k (A ≤ 1 m²)"
                        strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2) = "[kN/m²]"
                        For zeile = 1 To 5
                            If LastGenWind.LastGenWindDaten.cp10_DachWand(((zeile - 1) * 2) + 1) > 0 Then
                                strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel) - LastGenWind.LastGenWindDaten.cpi_Sog) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            Else
                                strTabelle.Inhalt(5 + (LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand * 2), 2 + zeile) = Format((LastGenWind.LastGenWindDaten.cp1_DachWand(((zeile - 1) * 2) + AktAnstroemwinkel) - LastGenWind.LastGenWindDaten.cpi_Druck) * LastGenWind.LastGenWindDaten.Staudruck, "0.00")
                            End If
                        Next

                        DruckeTabelle()

                    Next
                End If


                ' There are three optional wall plans, each with its own print option.
                For ZeilenIndex = 0 To 2


                    CalculateMode = False

                    Select Case ZeilenIndex
                        Case 0
                            Kopie = "&_Gebäudegrundriss bei Anströmung auf lange Seite:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindWand_lang
                        Case 1
                            Kopie = "&_Gebäudegrundriss bei Anströmung auf kurze Seite:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindWand_kurz
                        Case 2
                            Kopie = "&_Gebäudegrundriss, überlagerte Soglasten für alle Anströmrichtungen:_& "
                            CalculateMode = Datei.LastGenDaten.DruckOptionen.WindWand_Superpos
                    End Select

                    ' For example, MaxIndex = 45 and GrafikDivisor = 2 give CInt(22.5) - 3 = 19
                    ' lines, because CInt rounds 22.5 to 22.
                    If CalculateMode Then


                        ' Wall plans take three lines less than the page share, and the same width
                        ' rule as for the roof plans applies.
                        Grafikhoehe = CInt(MaxIndex / Datei.LastGenDaten.DruckOptionen.GrafikDivisor) - 3
                        GrafikBreite = Grafikhoehe * ZeilenHoehe * LastGenWind.LastGenWindDaten.B / LastGenWind.LastGenWindDaten.L


                        If GrafikBreite > Druckbereich.Width Then
                            Grafikhoehe = (Grafikhoehe * Druckbereich.Width) / GrafikBreite
                        End If


                        ' Unlike the roof plans, the heading here ends its own line, and the
                        ' Vorschub(1) comes after the plan.
                        CheckPlatz(Grafikhoehe)

                        SmartPrint(Kopie, AusrichtungLinks, True)
                        ' The loop index 0 to 2 is passed as the kind of wall plan.
                        printWandGrafik(Grafikhoehe, Druckbereich.X, Druckbereich.Width, ZeilenIndex)
                        Vorschub(1)
                    End If
                Next ZeilenIndex


            End If
            ' This undoes the Sonderfall_Dachform_aktivieren(True) call made at the start of the
            ' wind section.
            LastGenWind.Sonderfall_Dachform_aktivieren(False)
        End If


        ' AktSeite has counted past SeitenNr when the layout ran onto a later page. For example,
        ' SeitenNr = 2 with the layout ending on page 3 returns True, and the caller asks for
        ' another page.
        If SeitenNr < AktSeite Then
            DruckeSeite = True
        Else
            DruckeSeite = False
        End If
    End Function


#End Region

End Module
