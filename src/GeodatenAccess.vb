''' <summary>
''' Place data behind the site line of the printout and the DIBt special snow loads. Under DIN and
''' DIN EN an OrtIndex is a key of the German place table GeoDatDE.txt next to the program; under
''' ÖNORM it is a row of GeoDatAT, whose site childStandortAT stores in
''' LastGenDaten_Zusatzwerte_DaWa. -1 is free entry under every standard.
''' </summary>
Module GeodatenAccess
    ''' <summary>
    ''' Read through GeoDaten: an index not in the table gives "" and 0, so every OrtIndex answers.
    ''' </summary>
    Public Class TypGeoDaten
        Public ReadOnly Property Ortsteil(ByVal Index As Integer) As String
            Get
                ' The Austrian table has no district column.
                If Oenorm() Then Return ""
                Return OrtDE(Index, 3)
            End Get
        End Property
        ''' <summary>
        ''' ground snow load in kN/m² the DIBt assigns the place directly, 0 when its zone applies
        ''' </summary>
        Public ReadOnly Property sk_direkt(ByVal Index As Integer) As Single
            Get
                If Oenorm() OrElse OrtDE(Index, 5) = "" Then Return 0
                Return Single.Parse(OrtDE(Index, 5), Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property
    End Class

    Public GeoDaten As New TypGeoDaten
    ''' <summary>
    ''' GeoDatDE.txt by OrtIndex; each line OrtIndex;PLZ;Ort;Ortsteil;Land;sk_direkt (UTF-8, decimal
    ''' point). Read at the first query; lines whose first field is no number (the heading) are
    ''' skipped, and a missing file leaves the table empty.
    ''' </summary>
    Private OrteDE As Dictionary(Of Integer, String())

    Private Function Oenorm() As Boolean
        Return Strings.Left(LastGenDaten.Zusatzoptionen, 5) = "ÖNORM"
    End Function

    Private Function OrtDE(ByVal Index As Integer, ByVal Spalte As Integer) As String
        Dim Felder() As String = Nothing
        Dim Schluessel As Integer
        If OrteDE Is Nothing Then
            OrteDE = New Dictionary(Of Integer, String())
            If IO.File.Exists(ProgrammOrdner & "GeoDatDE.txt") Then
                For Each Zeile As String In IO.File.ReadAllLines(ProgrammOrdner & "GeoDatDE.txt", System.Text.Encoding.UTF8)
                    Felder = Zeile.Split(";"c)
                    If Felder.Length = 6 AndAlso Integer.TryParse(Felder(0), Schluessel) Then OrteDE(Schluessel) = Felder
                Next
            End If
        End If
        If OrteDE.TryGetValue(Index, Felder) Then Return Felder(Spalte)
        Return ""
    End Function

    ''' <summary>
    ''' Place for the line "Standort:", e.g. "60311 Frankfurt am Main (Innenstadt)"
    ''' </summary>
    Public Function GeoDatenInfoStr(ByVal OrtIndex As Integer) As String
        If OrtIndex < 0 Then Return "freie Eingabe"
        If Oenorm() Then Return LastGenDaten_Zusatzwerte_DaWa.Standort_InfoString
        If OrtDE(OrtIndex, 2) = "" Then Return "Ort Nr. " & OrtIndex & " (nicht in der Ortstabelle)"
        GeoDatenInfoStr = OrtDE(OrtIndex, 1) & " " & OrtDE(OrtIndex, 2)
        If OrtDE(OrtIndex, 3) <> "" Then GeoDatenInfoStr &= " (" & OrtDE(OrtIndex, 3) & ")"
    End Function

    ''' <summary>
    ''' State of the place (Bundesland); the country for free entry and unknown places
    ''' </summary>
    Public Function GeoDatenInfoLandStr(ByVal OrtIndex As Integer) As String
        If Oenorm() Then
            If OrtIndex < 0 Then Return "Österreich"
            Return LastGenDaten_Zusatzwerte_DaWa.Standort_Land
        End If
        If OrtDE(OrtIndex, 4) = "" Then Return "Deutschland"
        Return OrtDE(OrtIndex, 4)
    End Function
End Module
