Imports System.Drawing.Drawing2D
Imports System.Reflection

''' <summary>
''' The roof-zone screen childWindDachBereichuebersicht as the navigator opens it (screen 4): zone
''' plan after EN 1991-1-4 (e = min(b, 2h)), the cp and load tables and the load-area dialog.
''' Building 10 m x 20 m (x along B, y along L), h = 6 m: wind from left/right has b = 20, e = 12;
''' wind from top/bottom has b = 10, e = 10.
''' </summary>
Public Class WindDachTests

    Private Shared Sub Nah(ByVal Erwartet As Double, ByVal Wert As Double)
        Assert.InRange(Wert, Erwartet - 0.001, Erwartet + 0.001)
    End Sub

    Private Shared Function Feld(ByVal f As childWindDachBereichuebersicht, ByVal Name As String) As Object
        Return GetType(childWindDachBereichuebersicht).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Waits until the screen's timer has run EingabeIni, WindlastAnpassen and TabIni.</summary>
    Private Shared Sub Warten(ByVal f As childWindDachBereichuebersicht)
        Dim Ende As Date = Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop Until (Not f.Timer1.Enabled And f.PanelErgTab.Controls.Count > 0) Or Now > Ende
    End Sub

    ''' <summary>Opens the screen for the given roof through the navigator, as the user does.</summary>
    Private Shared Function Zeigen(ByVal Dachform As Integer, ByVal DNG As Single, ByVal BF As Single, ByVal Zusammenfassen As Boolean) As childWindDachBereichuebersicht
        LastGenDaten.LastDach_Windsog = True
        NaviAktualisieren()
        With LastGenWindDaten
            .Dachform = Dachform : .DNG = DNG : .BF = BF : .Zusammenfassen = Zusammenfassen
            .B = 10 : .L = 20 : .h = 6
        End With
        musrNavigation.markiert = 3
        NaviPerButton(1, False)
        Dim Maske As childWindDachBereichuebersicht = Nothing
        For Each k As Form In MDIMain.DefInstance.MdiChildren
            If TypeOf k Is childWindDachBereichuebersicht AndAlso Not k.IsDisposed Then Maske = k
        Next
        Warten(Maske)
        Return Maske
    End Function

    ''' <summary>Zone i of the given kind in m: x, y from the building's top left corner, width, height.</summary>
    Private Shared Function Zone(ByVal f As childWindDachBereichuebersicht, ByVal Name As String, ByVal i As Integer) As Single()
        Dim s As Single = CSng(Feld(f, "massstab"))
        Dim geb As RectangleF = CType(Feld(f, "gebRect"), GraphicsPath).GetBounds()
        Dim r As RectangleF = CType(Feld(f, Name), GraphicsPath())(i).GetBounds()
        Return New Single() {(r.X - geb.X) / s, (r.Y - geb.Y) / s, r.Width / s, r.Height / s}
    End Function

    Private Shared Sub ZoneIst(ByVal f As childWindDachBereichuebersicht, ByVal Name As String, ByVal i As Integer, ByVal ParamArray Erwartet() As Single)
        Dim z() As Single = Zone(f, Name, i)
        For k As Integer = 0 To 3
            Nah(Erwartet(k), z(k))
        Next
    End Sub

    ''' <summary>Texts of table row Zeile (the labels' Tag), from left to right.</summary>
    Private Shared Function Zeile(ByVal f As childWindDachBereichuebersicht, ByVal Nr As Integer) As String()
        Dim Zellen As New List(Of Label)
        For Each c As Control In f.PanelErgTab.Controls
            If CInt(c.Tag) = Nr Then Zellen.Add(CType(c, Label))
        Next
        Zellen.Sort(Function(a, b) a.Left.CompareTo(b.Left))
        Return Zellen.ConvertAll(Of String)(Function(c) c.Text).ToArray()
    End Function

    Private Shared Function Zahl(ByVal x As Double) As String
        Return Math.Round(x, 2).ToString("F2")
    End Function

    <Fact>
    Public Sub Flachdach_Bereiche_aus_e_und_Beiwerttabelle()
        Testumgebung.Starten()
        Dim f As childWindDachBereichuebersicht = Zeigen(0, 0, 5, False)

        ' From the left, e = 12: F e/4 x e/10 at the corners, G between, H to e/2, I beyond.
        ZoneIst(f, "field_Fh", 0, 0, 0, 1.2, 3)
        ZoneIst(f, "field_Ft", 0, 0, 17, 1.2, 3)
        ZoneIst(f, "field_G", 0, 0, 3, 1.2, 14)
        ZoneIst(f, "field_H", 0, 1.2, 0, 4.8, 20)
        ZoneIst(f, "field_I", 0, 6, 0, 4, 20)
        ' From the top, e = b = 10; from the right, mirrored.
        ZoneIst(f, "field_Fh", 1, 7.5, 0, 2.5, 1)
        ZoneIst(f, "field_G", 1, 2.5, 0, 5, 1)
        ZoneIst(f, "field_H", 1, 0, 1, 10, 4)
        ZoneIst(f, "field_I", 1, 0, 5, 10, 15)
        ZoneIst(f, "field_H", 2, 4, 0, 4.8, 20)
        ZoneIst(f, "field_Ft", 3, 0, 19, 2.5, 1)
        Assert.Equal(0, CType(Feld(f, "field_J"), GraphicsPath())(0).PointCount)
        ' Dimension chains of the view from the left: depth 1.2 / 4.8 / 4, width 3 / 14 / 3, B and L.
        Dim Masse As New List(Of String)
        For Each p As BemPfeil In CType(Feld(f, "bemPfeile0"), List(Of BemPfeil))
            Masse.Add(Zahl(p.p_Value))
        Next
        Masse.Sort()
        Dim Soll As New List(Of String)(New String() {Zahl(1.2), Zahl(4.8), Zahl(4), Zahl(3), Zahl(14), Zahl(3), Zahl(10), Zahl(20)})
        Soll.Sort()
        Assert.Equal(Soll, Masse)

        ' cp table (DIN EN, sharp eaves): header, cpS10, cpS1, cpDi, cpD, cpSi.
        Assert.Equal(New String() {"Windbereich", "", "F", "G", "H", "I"}, Zeile(f, 1))
        Assert.Equal(New String() {"Windsogbeiwert cpS10 (A > 10 m²)", "[-]", Zahl(-1.8), Zahl(-1.2), Zahl(-0.7), Zahl(-0.6)}, Zeile(f, 3))
        Assert.Equal(New String() {"Windsogbeiwert cpS1 (A ≤ 1 m²)", "[-]", Zahl(-2.5), Zahl(-2), Zahl(-1.2), Zahl(-0.6)}, Zeile(f, 4))
        Assert.Equal(New String() {"Innendruckbeiwert cpDi (Überdruck)", "[-]", Zahl(-LastGenWindDaten.cpi_Druck)}, Zeile(f, 5))
        Assert.Equal(New String() {"Winddruckbeiwert cpD", "[-]", Zahl(0), Zahl(0), Zahl(0), Zahl(0.2)}, Zeile(f, 7))
        Assert.Equal(New String() {"Innendruckbeiwert cpSi (Unterdruck)", "[-]", Zahl(-LastGenWindDaten.cpi_Sog)}, Zeile(f, 8))
        ' Zones of a flat roof are always merged.
        Assert.False(f.CheckZusammenfassen.Enabled)
        Assert.True(MDIMain.DefInstance.cmdDrucken.Enabled)

        ' A canopy b1 = 8 m, d1 = 10 m is drawn on its own plan as the printout draws it: B strips
        ' e = min(b1/2, d1/4) = 2.5 m along both sides, A between, alike in every direction.
        f = Zeigen(8, 0, 8, False)
        Dim Plan As RectangleF = CType(Feld(f, "gebRect"), GraphicsPath).GetBounds()
        Nah(8, Plan.Width / CSng(Feld(f, "massstab"))) : Nah(10, Plan.Height / CSng(Feld(f, "massstab")))
        ZoneIst(f, "field_I", 0, 0, 0, 8, 10)
        ZoneIst(f, "field_H", 3, 2.5, 0, 3, 10)
        Assert.Equal(4, CType(Feld(f, "field_H"), GraphicsPath())(1).PointCount)
        Assert.Equal(0, CType(Feld(f, "field_G"), GraphicsPath())(0).PointCount)
        Assert.Equal(New String() {"Windbereich", "", "A", "B"}, Zeile(f, 1))

        ' The canopy's geometry screen hides the shape choice and moves the picture into its place
        ' once, however often it is activated.
        musrNavigation.markiert = 3
        MDIMain.DefInstance.Anzeige()
        Dim Geo As childWindDachGeometrie = Assert.IsType(Of childWindDachGeometrie)(MDIMain.DefInstance.ActiveMdiChild)
        Geo.GetType().GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Geo, {EventArgs.Empty})
        Assert.InRange(Geo.PicDachform.Left, 0, Geo.PanelAuswahl.Right \ 2)

        ' The next visit makes a new screen that paints before its first tick, with the canopy's
        ' Sonderfall_Dachform still set: it draws nothing yet, and the plan comes after the tick.
        NaviPerButton(1, False)
        Dim Neu As childWindDachBereichuebersicht = Assert.IsType(Of childWindDachBereichuebersicht)(MDIMain.DefInstance.ActiveMdiChild)
        Assert.NotSame(f, Neu)
        Assert.True(Neu.Timer1.Enabled)
        Neu.panGraphics.DrawToBitmap(New Bitmap(100, 100), New Rectangle(0, 0, 100, 100))
        Warten(Neu)
        ZoneIst(Neu, "field_H", 3, 2.5, 0, 3, 10)
    End Sub

    <Fact>
    Public Sub Satteldach_quer_angestroemt_mit_J_und_Lasttabelle()
        Testumgebung.Starten()
        ' Duopitch, ridge parallel to L at BF = 4 m from the left edge.
        Dim f As childWindDachBereichuebersicht = Zeigen(7, 15, 4, True)

        ' From the left (0°): H from e/10 to the ridge, J e/10 behind it, I to the far eave.
        ZoneIst(f, "field_G", 0, 0, 3, 1.2, 14)
        ZoneIst(f, "field_H", 0, 1.2, 0, 2.8, 20)
        ZoneIst(f, "field_J", 0, 4, 0, 1.2, 20)
        ZoneIst(f, "field_I", 0, 5.2, 0, 4.8, 20)
        ' From the right the ridge is 6 m away.
        ZoneIst(f, "field_H", 2, 4, 0, 4.8, 20)
        ZoneIst(f, "field_J", 2, 2.8, 0, 1.2, 20)
        ZoneIst(f, "field_I", 2, 0, 0, 2.8, 20)
        ' From the top (90°, along the ridge): no J, H to e/2.
        ZoneIst(f, "field_H", 1, 0, 1, 10, 4)
        Assert.Equal(0, CType(Feld(f, "field_J"), GraphicsPath())(1).PointCount)
        Dim First As RectangleF = CType(Feld(f, "gebFirst"), GraphicsPath).GetBounds()
        Nah(4, (First.X - CType(Feld(f, "gebRect"), GraphicsPath).GetBounds().X) / CSng(Feld(f, "massstab")))
        Assert.Equal(New String() {"Windbereich", "", "F", "G", "H", "I", "J"}, Zeile(f, 1))
        Assert.Equal(Zahl(LastGenWindDaten.cp10_DachWand(5)), Zeile(f, 3)(6))

        ' Load view: w = q * (cp - cpi), pressure with cpi of suction.
        f.RadioW.Checked = True
        Warten(f)
        Dim q As Single = LastGenWindDaten.Staudruck
        Assert.True(q > 0)
        Dim n As Integer = LastGenWindDaten.nBereiche
        Dim S10(n + 1), S1(n + 1), D(n + 1) As String
        S10(0) = "Windsoglast wS10 (A > 10 m²)" : S1(0) = "Windsoglast wS1 (A ≤ 1 m²)" : D(0) = "Winddrucklast wD"
        S10(1) = "[kN/m²]" : S1(1) = "[kN/m²]" : D(1) = "[kN/m²]"
        For i As Integer = 1 To n
            S10(i + 1) = Zahl(q * (LastGenWindDaten.cp10_DachWand(i) - LastGenWindDaten.cpi_Druck))
            S1(i + 1) = Zahl(q * (LastGenWindDaten.cp1_DachWand(i) - LastGenWindDaten.cpi_Druck))
            D(i + 1) = Zahl(q * (LastGenWindDaten.cpD_Dach(i) - LastGenWindDaten.cpi_Sog))
        Next
        Assert.Equal(S10, Zeile(f, 3))
        Assert.Equal(S1, Zeile(f, 4))
        Assert.Equal(D, Zeile(f, 6))
    End Sub

    ''' <summary>Clicks the button and answers the modal dialog (by a timer) with the given areas.</summary>
    Private Shared Sub Flaechen(ByVal f As childWindDachBereichuebersicht, ByVal ParamArray A() As Single)
        Dim Antwort As New Timer With {.Interval = 100}
        AddHandler Antwort.Tick, Sub()
                                     For Each k As Form In Application.OpenForms
                                         Dim dlg As dlgLasteinzugsflaechen = TryCast(k, dlgLasteinzugsflaechen)
                                         If dlg IsNot Nothing AndAlso dlg.Visible Then
                                             Antwort.Stop()
                                             dlg.comboZusatzwerte.SelectedIndex = A.Length
                                             Dim Boxen() As ActiveXInputBox.MIFInputBox = {dlg.Mib1, dlg.Mib2, dlg.Mib3}
                                             For i As Integer = 0 To A.Length - 1
                                                 Boxen(i).Wert = A(i)
                                             Next
                                             dlg.OK_Button.PerformClick()
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        Antwort.Start()
        f.btnLasteinzugsflaechen.PerformClick()
        Antwort.Dispose()
    End Sub

    <Fact>
    Public Sub Lasteinzugsflaechen_aus_dem_Dialog_in_Daten_und_Tabelle()
        Testumgebung.Starten()
        Dim f As childWindDachBereichuebersicht = Zeigen(0, 0, 5, False)

        ' Two areas, entered unsorted, are stored and shown in descending order.
        Flaechen(f, 2.5F, 5.0F)
        Assert.Equal(2, LastGenWindDaten.cp_AnzZusatzflaechen_Dach)
        Assert.Equal(5.0F, LastGenWindDaten.cp_Zusatzflaechen_Dach(0))
        Assert.Equal(2.5F, LastGenWindDaten.cp_Zusatzflaechen_Dach(1))
        ' Rows 4 and 5 now hold cpS(A), between cpS1 and cpS10: F at 5 m² is -2.5 + 0.7 log10(5).
        Assert.Equal("Windsogbeiwert cpS (A = " & 5.0F & " m²)", Zeile(f, 4)(0))
        Assert.Equal(Zahl(-2.5 + 0.7 * Math.Log10(5)), Zeile(f, 4)(2))
        Assert.Equal("Windsogbeiwert cpS (A = " & 2.5F & " m²)", Zeile(f, 5)(0))
        Assert.Equal(Zahl(-2.5 + 0.7 * Math.Log10(2.5)), Zeile(f, 5)(2))
        Assert.Equal("Windsogbeiwert cpS1 (A ≤ 1 m²)", Zeile(f, 6)(0))
        Assert.Equal("Winddruckbeiwert cpD", Zeile(f, 9)(0))

        ' Back to one area: the boxes switched off keep their old values, which must not count.
        Flaechen(f, 2.0F)
        Assert.Equal(1, LastGenWindDaten.cp_AnzZusatzflaechen_Dach)
        Assert.Equal(2.0F, LastGenWindDaten.cp_Zusatzflaechen_Dach(0))
        Assert.Equal("Windsogbeiwert cpS (A = " & 2.0F & " m²)", Zeile(f, 4)(0))
        Assert.Equal("Windsogbeiwert cpS1 (A ≤ 1 m²)", Zeile(f, 5)(0))
    End Sub

End Class
