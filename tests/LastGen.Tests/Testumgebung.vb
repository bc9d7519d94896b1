''' <summary>
''' The program's start as the tests see it. Starten runs the program's own licence check
''' (Programm.Lizenzpruefung) once per test process. There is no lock file here, so dlgDemo
''' appears; a timer answers it as a user would (by default "Demo"), so the tests run in demo mode.
''' Every call ends with DatenReset.
''' </summary>
Module Testumgebung

    Private Gestartet As Boolean = False
    Private WithEvents Antwort As Timer
    ''' <summary>
    ''' The choices the timer makes in the dialogs that appear, one per dialog: "Demo", "Suchen".
    ''' </summary>
    Private Antworten As New Queue(Of String)
    ''' <summary>
    ''' How many times dlgDemo was answered in the last Lizenzpruefung.
    ''' </summary>
    Public DialogeBeantwortet As Integer

    Public Sub Starten()
        If Not Gestartet Then
            Gestartet = True
            ' Settings of their own (mono takes the application-data folder from XDG_CONFIG_HOME), so
            ' the tests neither read nor change the user's settings.
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "LastGenTests"))
            LastGenEinstellungsDateiLaden()
            LizenzpruefungBeantworten("Demo")
            ' The main window is on screen as after Application.Run; only then are the screens
            ' that DatenReset shows in it activated (OnActivated fills them).
            MDIMain.DefInstance.Show()
        End If
        DatenReset()
    End Sub

    ''' <summary>
    ''' Runs the program's licence check and answers each dlgDemo with the next of the given
    ''' choices (then "Demo").
    ''' </summary>
    Public Sub LizenzpruefungBeantworten(ByVal ParamArray Wahl() As String)
        Antworten.Clear()
        For Each w As String In Wahl
            Antworten.Enqueue(w)
        Next
        DialogeBeantwortet = 0
        Antwort = New Timer With {.Interval = 100}
        Antwort.Start()
        Try
            Programm.Lizenzpruefung()
        Finally
            Antwort.Stop()
            Antwort.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs Aktion and answers each message box it shows with the next of the given results (then
    ''' OK). Returns the captions of the answered boxes.
    ''' </summary>
    Public Function MitMeldungen(ByVal Aktion As Action, ByVal ParamArray Wahl() As DialogResult) As List(Of String)
        Dim Titel As New List(Of String)
        Dim Offen As New Queue(Of DialogResult)(Wahl)
        Dim Uhr As New Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Visible AndAlso f.GetType().Name = "MessageBoxForm" Then
                                         Titel.Add(f.Text)
                                         f.DialogResult = If(Offen.Count > 0, Offen.Dequeue(), DialogResult.OK)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Uhr.Start()
        Try
            Aktion()
        Finally
            Uhr.Dispose()
        End Try
        Return Titel
    End Function

    Private Sub Antwort_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Antwort.Tick
        For Each f As Form In Application.OpenForms
            Dim d As dlgDemo = TryCast(f, dlgDemo)
            If d IsNot Nothing AndAlso d.Visible Then
                If Antworten.Count > 0 AndAlso Antworten.Dequeue() = "Suchen" Then
                    d.RadioSuchen.Checked = True
                Else
                    d.RadioDemo.Checked = True
                End If
                DialogeBeantwortet += 1
                d.Button1.PerformClick()
                Exit For
            End If
        Next
    End Sub

End Module
