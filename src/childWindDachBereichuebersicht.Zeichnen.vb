' Draws a roof-zone overview of a building into panGraphics and handles the option, dialog and
' mouse events that drive it. The option handlers set toPaint and AnzTyp, rebuild the data with
' resetGraphic and EingabeIni, and invalidate the panel. The panel's Paint event then runs Draw,
' which paints fields, dimension arrows, ridge and eave labels and an optional section overlay.
' Draw stores the paint Graphics in the shared field g, and the label helpers use g and the fonts
' Draw creates, so they only work while Draw is running. A left-button drag pans the view through
' m_MatrixMain and transformAnwenden.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class childWindDachBereichuebersicht
    Inherits LastGen.childVORLAGE

    ''' <summary>
    ''' Switches to the combined view of all four directions (toPaint = 4) with AnzTyp "Sog10", then
    ''' rebuilds and repaints; it returns at once during initialisation (IniModus) or when this
    ''' option is being unchecked, so only the newly checked option does the work.
    ''' </summary>
    Private Sub Radio7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = True Or Radio7.Checked = False Then Exit Sub
        toPaint = 4
        ' In demo mode, with Dachform above 3 and Zusammenfassen off, the user is told and
        ' CheckZusammenfassen is checked; setting Checked raises that control's CheckedChanged
        ' event before AnzTyp is assigned below.
        If LastGenWindDaten.Zusammenfassen = False And DemoModus = True And LastGenWindDaten.Dachform > 3 Then
            MsgBox("Die Überlagerung ist in der DEMOVERSION nur bei zusammengefassten Bereichen möglich!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Überlagerung")
            CheckZusammenfassen.Checked = True
        End If
        ' Draw reads AnzTyp, and with "Druck" every I-field label is placed at the middle of its
        ' own field.
        AnzTyp = "Sog10"
        resetGraphic()
        EingabeIni()
        panGraphics.Invalidate()
    End Sub

    ''' <summary>
    ''' Same flow as Radio7_CheckedChanged, but it sets AnzTyp to "Druck".
    ''' </summary>
    Private Sub Radio6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniModus = True Or Radio6.Checked = False Then Exit Sub
        toPaint = 4
        If LastGenWindDaten.Zusammenfassen = False And DemoModus = True And LastGenWindDaten.Dachform > 3 Then
            MsgBox("Die Überlagerung ist in der DEMOVERSION nur bei zusammengefassten Bereichen möglich!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Überlagerung")
            CheckZusammenfassen.Checked = True
        End If

        AnzTyp = "Druck"
        resetGraphic()
        EingabeIni()
        panGraphics.Invalidate()
    End Sub

    Private Sub RadioCp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hands the event to the Zusammenfassen handler, so a change to this option rebuilds the
        ' view the same way.
        CheckZusammenfassen_CheckedChanged(sender, e)
    End Sub

    Private Sub btnLasteinzugsflaechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly;
        ' TabIni runs only when the user confirms with OK.
        Dim dlg As New dlgLasteinzugsflaechen()
        dlg.Init(True)
        If dlg.ShowDialog() = DialogResult.OK Then TabIni()
        dlg.Dispose()
    End Sub

    Private Overloads Sub panGraphics_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Draw(e.Graphics)
    End Sub

    Protected Overloads Sub Draw(ByRef arg_g As Graphics)

        ' Stored in the shared field so that drawFeldBeschriftung and drawMassBeschriftung draw on
        ' the same surface with the same transform.
        g = arg_g

        ' The pan offset start_X/start_Y is added to this paint's transform only, and resetting
        ' m_MatrixGraphics afterwards keeps the translation from piling up across repaints; for
        ' example, start_X = 30 and start_Y = -10 move everything 30 right and 10 up.
        m_MatrixGraphics.Translate(start_X, start_Y)
        g.MultiplyTransform(m_MatrixGraphics)
        m_MatrixGraphics.Reset()

        Dim schriftSize As Integer

        ' The font size follows zoom_Status: 0 to 4 gives 8, 5 and above gives 10, -1 and below
        ' gives 6; for example, zoom_Status = 7 gives 10-point labels.
        If zoom_Status < 5 And zoom_Status > -1 Then
            schriftSize = 8
        ElseIf zoom_Status >= 5 Then
            schriftSize = 10
        ElseIf zoom_Status <= -1 Then
            schriftSize = 6
        End If

        ' The fonts are created again on every paint, and the previous ones are disposed first so
        ' their GDI handles are released.
        If besFont IsNot Nothing Then besFont.Dispose()
        If massFont IsNot Nothing Then massFont.Dispose()
        besFont = New Font("Arial", schriftSize, FontStyle.Bold)
        massFont = New Font("Arial", schriftSize, FontStyle.Regular)

        ' In boxed mode only the building outline is drawn with the H brush, and fields, arrows
        ' and labels are skipped; the section overlay below can still appear.
        If isBoxed = True Then
            g.DrawPath(New Pen(brushH), gebRect)
        Else
            ' toPaint = 4 loops over all four directions 0 to 3, and any other value draws only
            ' that direction; for example, toPaint = 2 gives start_Index = end_Index = 2.
            If toPaint = 4 Then
                start_Index = 0
                end_Index = 3
            Else
                start_Index = toPaint
                end_Index = toPaint
            End If

            ' Canopy and free-standing roofs draw their own zones instead of the four directions.
            If LastGenWind.Sonderfall_Dachform Then
                SonderBereicheZeichnen()
                ' An end index below the start index makes the direction loop below run zero
                ' times, so only the special zones, the outline and the arrows remain.
                end_Index = start_Index - 1
            End If

            'Den Boden immer zuerst zeichnen
            For oz As Int16 = 24 To 1 Step -1
                For i As Int16 = start_Index To end_Index
                    If field_I_OZ(i) = oz Then
                        g.FillPath(brushI, field_I(i))

                        If AnzTyp <> "Druck" Then
                            Select Case toPaint
                                Case 0
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_H(2)).X, getMidPointF(field_I(i)).Y), field_I_Bez(i))
                                Case 1
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_I(i)).X, getMidPointF(field_H(3)).Y), field_I_Bez(i))
                                Case 2
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_H(0)).X, getMidPointF(field_I(i)).Y), field_I_Bez(i))
                                Case 3
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_I(i)).X, getMidPointF(field_H(1)).Y), field_I_Bez(i))
                                Case Else
                                    If WindsogDachGrafikParameter.Abstand_B <> 0 And WindsogDachGrafikParameter.Abstand_L = 0 Then
                                        drawFeldBeschriftung(New PointF(getMidPointF(field_H(0)).X, getMidPointF(field_I(i)).Y), field_I_Bez(i))
                                        drawFeldBeschriftung(New PointF(getMidPointF(field_H(2)).X, getMidPointF(field_I(i)).Y), field_I_Bez(i))
                                    Else
                                        drawFeldBeschriftung(getMidPointF(field_I(i)), field_I_Bez(i))
                                    End If
                            End Select
                        Else
                            drawFeldBeschriftung(getMidPointF(field_I(i)), field_I_Bez(i))
                        End If

                        ' Exit For leaves the whole direction loop for the current oz level, not
                        ' just the field checks for this direction.
                        Exit For
                    End If

                    If field_H_OZ(i) = oz Then
                        g.FillPath(brushH, field_H(i))
                        ' Under the same B-only spacing condition, each matching H field draws the
                        ' labels of H1 and H3 twice, at the X positions of H0 and H2.
                        If toPaint = 4 And WindsogDachGrafikParameter.Abstand_B <> 0 And WindsogDachGrafikParameter.Abstand_L = 0 Then
                            drawFeldBeschriftung(New PointF(getMidPointF(field_H(0)).X, getMidPointF(field_H(1)).Y), field_H_Bez(1))
                            drawFeldBeschriftung(New PointF(getMidPointF(field_H(2)).X, getMidPointF(field_H(1)).Y), field_H_Bez(1))

                            drawFeldBeschriftung(New PointF(getMidPointF(field_H(0)).X, getMidPointF(field_H(3)).Y), field_H_Bez(3))
                            drawFeldBeschriftung(New PointF(getMidPointF(field_H(2)).X, getMidPointF(field_H(3)).Y), field_H_Bez(3))
                        Else
                            ' A wide e moves the H label to the building's centre: with e = 10 and
                            ' d = 4, 5 ≥ 4 gives the centre; with e = 6 and d = 4, a single
                            ' direction uses the H field's middle (3 < 4), while the combined view
                            ' uses the centre (6 ≥ 4).
                            If (windr(i).e / 2 >= windr(i).d) Or (toPaint = 4 And windr(i).e >= windr(i).d) Then
                                drawFeldBeschriftung(getMidPointF(gebRect), field_H_Bez(i))
                            Else
                                drawFeldBeschriftung(getMidPointF(field_H(i)), field_H_Bez(i))
                            End If
                        End If
                        If toPaint <> 4 Then g.DrawPath(New Pen(rahmen_Farbe), field_H(i))

                        Exit For
                    End If

                    If field_G_OZ(i) = oz Then
                        g.FillPath(brushG, field_G(i))
                        drawFeldBeschriftung(getMidPointF(field_G(i)), field_G_Bez(i))
                        ' In the combined view of dachArt 1, when sameG holds, the outline comes
                        ' from field_G_Box instead of the G field path.
                        If sameG() = True And toPaint = 4 And dachArt = 1 Then
                            g.DrawPath(New Pen(rahmen_Farbe), field_G_Box(i))
                        Else
                            g.DrawPath(New Pen(rahmen_Farbe), field_G(i))
                        End If
                        Exit For
                    End If

                    If field_Fh_OZ(i) = oz Then
                        g.FillPath(brushFh, field_Fh(i))
                        If toPaint <> 4 Then g.DrawPath(New Pen(rahmen_Farbe), field_Fh(i))
                        ' When sameF is false, each F field is outlined and labelled at its own
                        ' middle; otherwise the combined view outlines the box path, and the label
                        ' is placed by crossing the middles of G fields.
                        If Not sameF() Then
                            g.DrawPath(New Pen(rahmen_Farbe), field_Fh(i))
                            Select Case i
                                Case 0
                                    drawFeldBeschriftung(getMidPointF(field_Fh(i)), field_Fh_Bez(i))
                                Case 1
                                    drawFeldBeschriftung(getMidPointF(field_Fh(i)), field_Fh_Bez(i))
                                Case 2
                                    drawFeldBeschriftung(getMidPointF(field_Fh(i)), field_Fh_Bez(i))
                                Case 3
                                    drawFeldBeschriftung(getMidPointF(field_Fh(i)), field_Fh_Bez(i))
                            End Select
                        Else
                            If toPaint = 4 Then g.DrawPath(New Pen(rahmen_Farbe), field_Fh_Box(i))
                            Select Case i
                                Case 0
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(0)).X, getMidPointF(field_G(1)).Y), field_Fh_Bez(i))
                                Case 1
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(2)).X, getMidPointF(field_G(1)).Y), field_Fh_Bez(i))
                                Case 2
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(2)).X, getMidPointF(field_G(1)).Y), field_Fh_Bez(i))
                                Case 3
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(2)).X, getMidPointF(field_G(3)).Y), field_Fh_Bez(i))
                            End Select
                        End If
                        Exit For
                    End If

                    If field_Ft_OZ(i) = oz Then
                        g.FillPath(brushFt, field_Ft(i))
                        If toPaint <> 4 Then g.DrawPath(New Pen(rahmen_Farbe), field_Ft(i))
                        If Not sameF() Then
                            g.DrawPath(New Pen(rahmen_Farbe), field_Ft(i))
                            Select Case i
                                Case 0
                                    drawFeldBeschriftung(getMidPointF(field_Ft(i)), field_Ft_Bez(i))
                                Case 1
                                    drawFeldBeschriftung(getMidPointF(field_Ft(i)), field_Ft_Bez(i))
                                Case 2
                                    drawFeldBeschriftung(getMidPointF(field_Ft(i)), field_Ft_Bez(i))
                                Case 3
                                    drawFeldBeschriftung(getMidPointF(field_Ft(i)), field_Ft_Bez(i))
                            End Select
                        Else
                            If toPaint = 4 Then g.DrawPath(New Pen(rahmen_Farbe), field_Ft_Box(i))
                            Select Case i
                                Case 0
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(0)).X, getMidPointF(field_G(3)).Y), field_Fh_Bez(i))
                                Case 1
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(0)).X, getMidPointF(field_G(1)).Y), field_Fh_Bez(i))
                                Case 2
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(2)).X, getMidPointF(field_G(3)).Y), field_Fh_Bez(i))
                                Case 3
                                    drawFeldBeschriftung(New PointF(getMidPointF(field_G(0)).X, getMidPointF(field_G(3)).Y), field_Fh_Bez(i))
                            End Select
                        End If
                        Exit For
                    End If

                    If field_J_OZ(i) = oz Then
                        ' J fields are painted only for dachArt 3, and this branch has no Exit
                        ' For, so the loop goes on to the next direction.
                        If dachArt = 3 Then
                            Try
                                g.FillPath(brushJ, field_J(i))
                                g.DrawPath(New Pen(rahmen_Farbe, 1), field_J(i))
                                drawFeldBeschriftung(getMidPointF(field_J(i)), field_J_Bez(i))
                            Catch ex As Exception

                            End Try

                        End If

                    End If
                Next
            Next

            ' The thick black building outline is drawn after all fields so that it stays visible
            ' over them.
            g.DrawPath(New Pen(Color.Black, 2), gebRect)

            ' Each single direction has its own arrow list, and the combined view uses
            ' bemPfeileAll; every arrow path is stroked and then labelled with its value.
            Select Case toPaint
                Case 4
                    For Each pPfeil As BemPfeil In bemPfeileAll
                        g.DrawPath(pen_MassPfeil, pPfeil.p_Pfeil)
                        drawMassBeschriftung(pPfeil)
                    Next
                Case 0
                    For Each pPfeil As BemPfeil In bemPfeile0
                        g.DrawPath(pen_MassPfeil, pPfeil.p_Pfeil)
                        drawMassBeschriftung(pPfeil)
                    Next
                Case 1
                    For Each pPfeil As BemPfeil In bemPfeile90
                        g.DrawPath(pen_MassPfeil, pPfeil.p_Pfeil)
                        drawMassBeschriftung(pPfeil)
                    Next
                Case 2
                    For Each pPfeil As BemPfeil In bemPfeile180
                        g.DrawPath(pen_MassPfeil, pPfeil.p_Pfeil)
                        drawMassBeschriftung(pPfeil)
                    Next
                Case 3
                    For Each pPfeil As BemPfeil In bemPfeile270
                        g.DrawPath(pen_MassPfeil, pPfeil.p_Pfeil)
                        drawMassBeschriftung(pPfeil)
                    Next
            End Select

            ' Anti-aliasing applies only to the ridge line and the labels after it, and is set
            ' back to Default before the section overlay.
            g.SmoothingMode = SmoothingMode.AntiAlias

            If dachArt = 3 Then g.DrawPath(Pens.Black, gebFirst)

            If dachArt = 3 Then
                ' When the spacing is only along L, the word "First" goes horizontally below the
                ' ridge, 0.7 text heights away; otherwise it is drawn vertically to the left of
                ' the ridge, level with G0's middle.
                If WindsogDachGrafikParameter.Abstand_B = 0 And WindsogDachGrafikParameter.Abstand_L <> 0 Then
                    drawFeldBeschriftung(New PointF(getMidPointF(field_I(0)).X, getBounds(gebFirst).Bottom + g.MeasureString("First", besFont).Height * 0.7), "First")
                Else
                    drawFeldBeschriftung(New PointF(getBounds(gebFirst).Left - g.MeasureString("First", besFont).Height * 0.7, getMidPointF(field_G(0)).Y), "First", True)
                End If
            End If

            If dachArt = 2 Then
                ' Without a spacing along L, the eave labels are drawn vertically to the right of
                ' G field 2 and the left of G field 0. Otherwise they go above and below the
                ' building, where G fields 1 and 3 lie (a canopy has no G field).
                If WindsogDachGrafikParameter.Abstand_L = 0 Then
                    drawFeldBeschriftung(New PointF(getBounds(field_G(2)).Right + g.MeasureString(Txt_hoheTraufe, besFont).Height * 0.7, getMidPointF(field_G(0)).Y), Txt_hoheTraufe, True)
                    drawFeldBeschriftung(New PointF(getBounds(field_G(0)).Left - g.MeasureString(Txt_niedrigeTraufe, besFont).Height * 0.7, getMidPointF(field_G(0)).Y), Txt_niedrigeTraufe, True)
                Else
                    drawFeldBeschriftung(New PointF(getMidPointF(gebRect).X, getBounds(gebRect).Top - g.MeasureString(Txt_hoheTraufe, besFont).Height * 0.7), Txt_hoheTraufe)
                    drawFeldBeschriftung(New PointF(getMidPointF(gebRect).X, getBounds(gebRect).Bottom + g.MeasureString(Txt_niedrigeTraufe, besFont).Height * 0.7), Txt_niedrigeTraufe)
                End If
            End If

            g.SmoothingMode = SmoothingMode.Default

        End If

        ' The section overlay appears only in the combined view and is drawn last so it lies on
        ' top. schnittAnzHit is an inclusive upper index, so a value of 2 handles boxes 0, 1 and
        ' 2; boxes are filled only when not boxed, with a brush chosen from their result label,
        ' and are always outlined in gray.
        If isGeschnitten And toPaint = 4 Then
            g.DrawPath(schnittLinePen, schnittLine)
            g.FillPath(schnittTraegerBrush, schnittTraeger)
            g.DrawPath(schnittTraegerPen, schnittTraeger)
            g.FillPath(schnittBezPunktBrush, schnittBezPunkt)
            g.DrawPath(schnittBezPunktPen, schnittBezPunkt)
            If isBoxed = False Then
                For index As Int16 = 0 To schnittAnzHit
                    g.FillPath(getBoxBrush(schnittResult_Bez(index)), schnittBoxes(index))
                Next
            End If
            For index As Int16 = 0 To schnittAnzHit
                g.DrawPath(Pens.Gray, schnittBoxes(index))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Zero values get no label, and negative values are shown as their absolute value in "N2"
    ''' format, which is culture-dependent; for example, -3.5 prints as 3.50 with two decimals.
    ''' PathPoints(2) and PathPoints(3) are taken as the two ends of the dimension line.
    ''' </summary>
    Private Sub drawMassBeschriftung(ByVal pPfeil As BemPfeil)
        Dim besStringFormat As StringFormat
        If pPfeil.p_Value = 0 Then Exit Sub
        If pPfeil.p_Value < 0 Then pPfeil.p_Value = pPfeil.p_Value * -1
        Dim offsetX As Integer = 0
        If (pPfeil.p_Pfeil.PathPoints(3).X - pPfeil.p_Pfeil.PathPoints(2).X > 20) Or (pPfeil.p_Pfeil.PathPoints(3).Y - pPfeil.p_Pfeil.PathPoints(2).Y > 20) Then
            offsetX = 0
        ElseIf Not pPfeil.p_Direction Then
            If pPfeil.p_Pfeil.PathPoints(3).X < gebRect.GetBounds.Width / 2 Then
                offsetX = 0
            Else
                offsetX = 0
            End If
        Else
            If pPfeil.p_Pfeil.PathPoints(3).Y < gebRect.GetBounds.Height / 2 Then
                offsetX = 0
            Else
                offsetX = 0
            End If
        End If

        ' When p_Direction is false, the text runs vertically, starting 12 units above the arrow's
        ' middle; the StringFormat created here is disposed after use.
        If Not pPfeil.p_Direction Then
            besStringFormat = New StringFormat(StringFormatFlags.DirectionVertical)
            g.DrawString(pPfeil.p_Value.ToString("N2"), massFont, brushBemassungBeschriftung, New PointF(getMidPointF(pPfeil.p_Pfeil).X + offsetX, getMidPointF(pPfeil.p_Pfeil).Y - 12), besStringFormat)
            besStringFormat.Dispose()
            ' End caps are filled circles 4 units wide, centred on the line ends by shifting 2
            ' units left and up.
            If pPfeil.leftCap Then g.FillEllipse(New SolidBrush(pen_MassPfeil.Color), pPfeil.p_Pfeil.PathPoints(2).X - 2, pPfeil.p_Pfeil.PathPoints(2).Y - 2, 4, 4)
            If pPfeil.rightCap Then g.FillEllipse(New SolidBrush(pen_MassPfeil.Color), pPfeil.p_Pfeil.PathPoints(3).X - 2, pPfeil.p_Pfeil.PathPoints(3).Y - 2, 4, 4)
        Else
            ' The horizontal branch passes Nothing, so DrawString uses its default format, and the
            ' text starts 12 units left of the middle.
            besStringFormat = Nothing
            g.DrawString(pPfeil.p_Value.ToString("N2"), massFont, brushBemassungBeschriftung, New PointF(getMidPointF(pPfeil.p_Pfeil).X - 12, getMidPointF(pPfeil.p_Pfeil).Y + offsetX), besStringFormat)
            If pPfeil.leftCap Then g.FillEllipse(New SolidBrush(pen_MassPfeil.Color), pPfeil.p_Pfeil.PathPoints(2).X - 2, pPfeil.p_Pfeil.PathPoints(2).Y - 2, 4, 4)
            If pPfeil.rightCap Then g.FillEllipse(New SolidBrush(pen_MassPfeil.Color), pPfeil.p_Pfeil.PathPoints(3).X - 2, pPfeil.p_Pfeil.PathPoints(3).Y - 2, 4, 4)
        End If

    End Sub

    ''' <summary>
    ''' Centres text on p: horizontal text shifts left by half its width and up by half its height,
    ''' and vertical text swaps the two measures because it runs top to bottom. For example, a 40×12
    ''' label at (100, 50) starts at (80, 44) horizontally and at (94, 30) vertically.
    ''' </summary>
    Private Sub drawFeldBeschriftung(ByVal p As PointF, ByVal text As String, _
                                     Optional ByVal vertikal As Boolean = False)
        ' A label point of exactly (0, 0) is taken as no position, and nothing is drawn.
        If p.X = 0 And p.Y = 0 Then Exit Sub
        Dim besStringFormat As StringFormat = StringFormatHorizontal
        Dim start As PointF
        If vertikal Then besStringFormat = StringFormatVertikal
        If Not vertikal Then
            start.X = p.X - g.MeasureString(text, besFont).Width / 2
            start.Y = p.Y - g.MeasureString(text, besFont).Height / 2
        Else
            start.X = p.X - g.MeasureString(text, besFont).Height / 2
            start.Y = p.Y - g.MeasureString(text, besFont).Width / 2
        End If
        g.DrawString(text, besFont, brushFeldBeschriftung, start, besStringFormat)
    End Sub

    ''' <summary>
    ''' Shows the cursor position, and while the left button is held pans by the offset since the
    ''' last move. For example, from (100, 100) to (110, 95) the translation is (10, -5), and
    ''' updating moveStart keeps each step incremental.
    ''' </summary>
    Private Sub panGraphics_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        lblMouseX.Text = "X: " & e.X
        lblMouseY.Text = "Y: " & e.Y

        If e.Button = MouseButtons.Left Then

            m_MatrixMain.Translate(CInt(e.X - moveStart_X), CInt(e.Y - moveStart_Y))
            moveStart_X = e.X
            moveStart_Y = e.Y

            ' transformAnwenden receives the step in m_MatrixMain, which is then reset so the next
            ' move starts again from the identity matrix.
            transformAnwenden()
            m_MatrixMain.Reset()

            panGraphics.Invalidate()

            Return

        ElseIf e.Button = MouseButtons.Right Then

            ' The right button only records the X position in rotStart_X and does not repaint.
            rotStart_X = e.X

        End If

    End Sub

End Class
