' The tests (tests/LastGen.Tests) run the program's own modules and screens.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("LastGen.Tests")>

Module Programm

    ''' <summary>
    ''' Start of the program: settings, licence check, geodata, empty project, then the project named
    ''' on the command line or else the newest recent file, and the main window.
    ''' </summary>
    Public Sub Main(ByVal Args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        LastGenEinstellungsDateiLaden()
        Lizenzpruefung()

        GeoDatATLaden(ProgrammOrdner & "GeoDatAT.dat")
        DatenReset()

        If Args.Length > 0 Then Arg_Datei = Args(0)
        If Arg_Datei <> "" Then
            DateiOeffnen(Arg_Datei)
        ElseIf LastGenEinstellungsDatei.DateiListe(1) <> "" Then
            DateiListeOeffnen(1)
        End If
        Dateilesen_nach_NeuStart = False
        NaviAktualisieren()
        NavigationIni(0)
        MDIMain.DefInstance.Anzeige()

        Application.Run(MDIMain.DefInstance)
        LastGenEinstellungsDateiSpeichern()
    End Sub

    ''' <summary>
    ''' Licence check at start: UserInfo.dat and LastGenLock.dat are searched (HardlockSuche). Without a
    ''' valid hardlock dlgDemo asks what to do: 0 runs the demo mode, 1 means the dialog accepted a
    ''' key and set the licence, 2 searches again.
    ''' </summary>
    Public Sub Lizenzpruefung()
        Dim Dialog As dlgDemo

        LastGenFreischaltungenInfo()
        DemoModus = False
        Do
            HardlockStatusMeldung = ""
            HardlockSuche(Left(LastGenEinstellungsDatei.HardlockPfad, 3), 1)
            LastGenFreischaltungenOeffnen()
            CurrHardlockOK = (UserInfo.SollSerienNummer <> "-") And (LastGenFreischaltungen.SollSerienNummer <> "-")
            If CurrHardlockOK Then Exit Do

            Dialog = New dlgDemo
            Dialog.ShowDialog()
            Dialog.Dispose()
            Select Case Dialog.dlgDemo_Wahl
                Case 1
                    ' Key accepted: dlgDemo has set UserInfo and LastGenFreischaltungen.
                    Exit Do
                Case 2
                    ' Search again
                Case Else
                    DemoModus = True
                    Exit Do
            End Select
        Loop
    End Sub

End Module
