''' <summary>
''' Edits up to nine extra area values for either the roof or the wall in
''' LastGenWind.LastGenWindDaten, along with how many of them are in use. Init copies that side's
''' count and array into the fields. Load then shows them in the combo and the nine input boxes, and
''' the combo index decides how many boxes are enabled. OK reads the enabled boxes, sorts the values
''' in descending order and writes the count and array back to the same side, while Cancel writes
''' nothing back.
''' </summary>
Public Class dlgLasteinzugsflaechen


    Private Anz As Integer
    Private Flaechen() As Single
    Private Dach As Boolean


    ''' <summary>
    ''' Must run before the dialog is shown, because Load reads Anz and Flaechen; the flag picks the
    ''' roof or wall pair here and again when OK writes back.
    ''' </summary>
    Public Sub Init(ByVal aDach As Boolean)

        Dach = aDach
        If Dach Then
            Anz = LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach
            Flaechen = LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach
        Else
            Anz = LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand
            Flaechen = LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand
        End If

    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim box As ActiveXInputBox.MIFInputBox
        Dim i As Integer

        ' The combo index doubles as the count of active areas, so index 3 means three boxes.
        Anz = comboZusatzwerte.SelectedIndex

        ' ReDim allocates a new zeroed nine-element array, so the array taken over in Init is not
        ' changed in place.
        ReDim Flaechen(8)
        i = 0
        ' Controls are visited in collection order, not Tag order; the sort below makes the order
        ' irrelevant. Disabled boxes stay 0, so an old value there cannot sort ahead of the entries.
        For Each box In PanelBoxes.Controls

            If box.Enabled Then Flaechen(i) = CSng(box.Wert)
            i = i + 1

        Next

        ' Sort followed by Reverse gives descending order, so entries 3, 7 and 5 become 7, 5, 3
        ' followed by six zeros.
        Array.Sort(Flaechen)
        Array.Reverse(Flaechen)

        If Dach Then
            LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Dach = Anz
            LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Dach = Flaechen
        Else
            LastGenWind.LastGenWindDaten.cp_AnzZusatzflaechen_Wand = Anz
            LastGenWind.LastGenWindDaten.cp_Zusatzflaechen_Wand = Flaechen
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    Private Sub dlgLasteinzugsflaechen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting index 0 first leaves every box disabled when no areas are stored.
        comboZusatzwerte.SelectedIndex = 0

        If Anz > 0 Then

            comboZusatzwerte.SelectedIndex = Anz

            Mib1.Wert = Flaechen(0)
            Mib2.Wert = Flaechen(1)
            Mib3.Wert = Flaechen(2)
            Mib4.Wert = Flaechen(3)
            Mib5.Wert = Flaechen(4)
            Mib6.Wert = Flaechen(5)
            Mib7.Wert = Flaechen(6)
            Mib8.Wert = Flaechen(7)
            Mib9.Wert = Flaechen(8)

        End If

    End Sub

    Private Sub comboZusatzwerte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboZusatzwerte.SelectedIndexChanged

        Dim box As ActiveXInputBox.MIFInputBox

        ' Boxes whose Tag lies from 1 to the selected index are enabled, so index 3 enables Tags 1
        ' to 3 and index 0 enables none.
        If (comboZusatzwerte.SelectedIndex >= 0) And (comboZusatzwerte.SelectedIndex <= 9) Then

            For Each box In PanelBoxes.Controls
                If (CInt(box.Tag) > 0) And (CInt(box.Tag) <= comboZusatzwerte.SelectedIndex) Then

                    box.Enabled = True

                Else
                    box.Enabled = False

                End If
            Next

        End If

    End Sub
End Class
