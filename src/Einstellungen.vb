Module Einstellungen

    ''' <summary>
    ''' Settings kept between program runs. DateiListe(0) holds the install code written by dlgDemo,
    ''' DateiListe(1) to DateiListe(10) the recent project files, newest first. The print margins are
    ''' in hundredths of an inch, as PageSettings.Margins uses them.
    ''' </summary>
    Public Structure TypLastGenEinstellungsDatei
        Dim HardlockPfad As String
        Dim DateiListe() As String
        Dim DruckrandLinks As Single
        Dim DruckrandOben As Single
        Dim DruckrandRechts As Single
        Dim DruckrandUnten As Single
    End Structure

    ''' <summary>
    ''' Indices into LastGenFreischaltungen.Schalter. 98 (ÖNORM) and 99 (DIN) are used as literals.
    ''' </summary>
    Public Enum eFreischaltung
        SoftwarePrüffähig = 97
    End Enum

    Private Const DateiListeMax As Integer = 10

    Public LastGenEinstellungsDatei As TypLastGenEinstellungsDatei

    ''' <summary>
    ''' Folder of LastGen.exe, always ending with a separator.
    ''' </summary>
    Public ProgrammOrdner As String = OrdnerMitTrenner(AppDomain.CurrentDomain.BaseDirectory)

    ''' <summary>
    ''' True when the program runs without a valid licence (choice "Demo" in dlgDemo).
    ''' </summary>
    Public DemoModus As Boolean = False

    Public FreistehendesDachVersperrungsgradVerstecken As Boolean = True

    ''' <summary>
    ''' Last Dachform of childBasis that is not the Vordach (8); 0 is the flat roof of a building.
    ''' </summary>
    Public BackupDachform As Integer = 0

    ''' <summary>
    ''' Carried on disk as the negative sign of LastGenDaten.HuNN (see Datei.vb).
    ''' </summary>
    Public AlpineRegionAbgewaehlt As Boolean = False

    Private Function OrdnerMitTrenner(ByVal Ordner As String) As String
        If Not Ordner.EndsWith(IO.Path.DirectorySeparatorChar.ToString) Then Ordner &= IO.Path.DirectorySeparatorChar
        Return Ordner
    End Function

    ''' <summary>
    ''' The settings file lives in the user's application-data folder.
    ''' </summary>
    Private Function EinstellungsDateiPfad() As String
        Return IO.Path.Combine(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "LastGen"), "LastGen.ini")
    End Function

    ''' <summary>
    ''' Returns the number in Text, or 0 when Text holds none.
    ''' </summary>
    Public Function Zahlenwert(ByVal Text As String) As Double
        If Text Is Nothing OrElse Not IsNumeric(Text) Then Return 0
        Return CDbl(Text)
    End Function

    ''' <summary>
    ''' Sets the defaults and then reads the settings file, line by line as "Name=Wert". A missing or
    ''' unreadable file leaves the defaults.
    ''' </summary>
    Public Sub LastGenEinstellungsDateiLaden()
        Dim Zeile, Name, Wert As String
        Dim i As Integer
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

        With LastGenEinstellungsDatei
            .HardlockPfad = ""
            ReDim .DateiListe(DateiListeMax)
            For i = 0 To DateiListeMax
                .DateiListe(i) = ""
            Next
            'L/T/R/B : 79/39/39/39 (2 cm links, sonst 1 cm)
            .DruckrandLinks = 79
            .DruckrandOben = 39
            .DruckrandRechts = 39
            .DruckrandUnten = 39

            Try
                If Not IO.File.Exists(EinstellungsDateiPfad()) Then Exit Sub
                For Each Zeile In IO.File.ReadAllLines(EinstellungsDateiPfad(), System.Text.Encoding.UTF8)
                    i = Zeile.IndexOf("="c)
                    If i < 1 Then Continue For
                    Name = Zeile.Substring(0, i)
                    Wert = Zeile.Substring(i + 1)
                    Select Case Name
                        Case "HardlockPfad" : .HardlockPfad = Wert
                        Case "DruckrandLinks" : .DruckrandLinks = Single.Parse(Wert, Inv)
                        Case "DruckrandOben" : .DruckrandOben = Single.Parse(Wert, Inv)
                        Case "DruckrandRechts" : .DruckrandRechts = Single.Parse(Wert, Inv)
                        Case "DruckrandUnten" : .DruckrandUnten = Single.Parse(Wert, Inv)
                        Case Else
                            If Name.StartsWith("DateiListe") Then
                                i = CInt(Zahlenwert(Name.Substring(10)))
                                If i >= 0 And i <= DateiListeMax Then .DateiListe(i) = Wert
                            End If
                    End Select
                Next
            Catch ex As Exception
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes the settings file. A failure is ignored: the settings then stay as they were on disk.
    ''' </summary>
    Public Sub LastGenEinstellungsDateiSpeichern()
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim Zeilen As New List(Of String)

        With LastGenEinstellungsDatei
            Zeilen.Add("HardlockPfad=" & .HardlockPfad)
            If .DateiListe IsNot Nothing Then
                For i As Integer = 0 To .DateiListe.GetUpperBound(0)
                    Zeilen.Add("DateiListe" & i & "=" & .DateiListe(i))
                Next
            End If
            Zeilen.Add("DruckrandLinks=" & .DruckrandLinks.ToString(Inv))
            Zeilen.Add("DruckrandOben=" & .DruckrandOben.ToString(Inv))
            Zeilen.Add("DruckrandRechts=" & .DruckrandRechts.ToString(Inv))
            Zeilen.Add("DruckrandUnten=" & .DruckrandUnten.ToString(Inv))
        End With

        Try
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(EinstellungsDateiPfad()))
            IO.File.WriteAllLines(EinstellungsDateiPfad(), Zeilen.ToArray, System.Text.Encoding.UTF8)
        Catch ex As Exception
        End Try
    End Sub

End Module
