Public Class MDIMain

    Private Shared m_DefInstance As MDIMain

    ''' <summary>
    ''' The one main window of the program; it is created on first use.
    ''' </summary>
    Public Shared ReadOnly Property DefInstance() As MDIMain
        Get
            If m_DefInstance Is Nothing OrElse m_DefInstance.IsDisposed Then m_DefInstance = New MDIMain
            Return m_DefInstance
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        m_DefInstance = Me
        TitelSetzen()
        DateiListeAnzeigen()
    End Sub

#Region " Anzeige und Navigator "
    ''' <summary>
    ''' Shows the screen that musrNavigation.markiert selects as a new MDI child (a screen that is
    ''' switched off falls back to childBasis) and marks it in the navigator.
    ''' </summary>
    Public Sub Anzeige()
        Dim Maske As Form

        If musrNavigation.aktiviert Is Nothing OrElse Not musrNavigation.aktiviert(musrNavigation.markiert) Then musrNavigation.markiert = 1
        Select Case musrNavigation.markiert
            Case 2 : Maske = New childStandortAT
            Case 3 : Maske = New childWindDachGeometrie
            Case 4 : Maske = New childWindDachBereichuebersicht
            Case 9 : Maske = New childRegelschneelast
            Case Else : Maske = New childBasis
        End Select

        For Each Alt As Form In Me.MdiChildren
            Alt.Close()
        Next
        Maske.MdiParent = Me
        Maske.Show()
        MaskeZentrieren(Maske)
        Maske.Activate()

        For Each Knoten As TreeNode In TreeNavi.Nodes
            If CInt(Knoten.Tag) = musrNavigation.markiert Then TreeNavi.SelectedNode = Knoten
        Next
    End Sub

    ''' <summary>
    ''' StartPosition CenterParent: every screen stands in the middle of the MDI area (Mono would
    ''' cascade them). A screen shown before the main window takes its final size only when the
    ''' window is shown.
    ''' </summary>
    Private Sub MaskeZentrieren(ByVal Maske As Form)
        Maske.Location = New Point(Math.Max(0, (Maske.Parent.ClientSize.Width - Maske.Width) \ 2), Math.Max(0, (Maske.Parent.ClientSize.Height - Maske.Height) \ 2))
    End Sub

    Private Sub MDIMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        For Each Maske As Form In Me.MdiChildren
            MaskeZentrieren(Maske)
        Next
    End Sub

    ''' <summary>
    ''' A click (or key) on a navigator item shows that screen; the selection set by the program
    ''' itself (Action Unknown) is left alone.
    ''' </summary>
    Private Sub TreeNavi_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeNavi.AfterSelect
        If e.Action = TreeViewAction.Unknown Or e.Node Is Nothing Then Exit Sub
        If CInt(e.Node.Tag) = musrNavigation.markiert Then Exit Sub
        musrNavigation.markiert = CInt(e.Node.Tag)
        Anzeige()
    End Sub
#End Region

#Region " Dateiliste und Titel "
    ''' <summary>
    ''' Puts Pfad at the top of the recent-file list (DateiListe(1) on; DateiListe(0) is the install
    ''' code), drops an older entry of the same file and the oldest beyond the end, shows the list and
    ''' saves the settings.
    ''' </summary>
    Public Sub DateiListeAdd(ByVal Pfad As String)
        Dim Liste() As String = LastGenEinstellungsDatei.DateiListe
        Dim Alt As String = Pfad
        Dim Tausch As String

        For i As Integer = 1 To Liste.GetUpperBound(0)
            Tausch = Liste(i)
            Liste(i) = Alt
            If String.Equals(Tausch, Pfad, StringComparison.OrdinalIgnoreCase) Then Exit For
            Alt = Tausch
        Next
        DateiListeAnzeigen()
        TitelSetzen()
        LastGenEinstellungsDateiSpeichern()
    End Sub

    ''' <summary>
    ''' Short form of a path for the caption: the root, "..." and the last folder with the file,
    ''' e.g. "C:\...\Projekte\Halle.lgp".
    ''' </summary>
    Public Function DateiKurzpfad(ByVal Pfad As String) As String
        Dim Trenner As String = IO.Path.DirectorySeparatorChar
        Dim Teile() As String = Pfad.Split(New Char() {"\"c, "/"c})
        If Teile.Length <= 4 Then Return Pfad
        Return Teile(0) & Trenner & "..." & Trenner & Teile(Teile.Length - 2) & Trenner & Teile(Teile.Length - 1)
    End Function

    Private Sub DateiListeAnzeigen()
        Dim Eintrag As ToolStripMenuItem

        ComboBox1.Items.Clear()
        MnuZuletzt.DropDownItems.Clear()
        If LastGenEinstellungsDatei.DateiListe Is Nothing Then Exit Sub
        For i As Integer = 1 To LastGenEinstellungsDatei.DateiListe.GetUpperBound(0)
            If LastGenEinstellungsDatei.DateiListe(i) = "" Then Exit For
            ComboBox1.Items.Add(LastGenEinstellungsDatei.DateiListe(i))
            Eintrag = New ToolStripMenuItem("&" & i Mod 10 & "  " & LastGenEinstellungsDatei.DateiListe(i))
            Eintrag.Tag = i
            AddHandler Eintrag.Click, AddressOf MnuZuletztEintrag_Click
            MnuZuletzt.DropDownItems.Add(Eintrag)
        Next
        MnuZuletzt.Enabled = MnuZuletzt.DropDownItems.Count > 0
    End Sub

    ''' <summary>
    ''' Without a project file (new project) the caption names none and the recent list marks none;
    ''' otherwise the recent list marks the file, which DateiListeAdd has put on top.
    ''' </summary>
    Private Sub TitelSetzen()
        Dim Prüffähig_Zeile As String = ""
        If LastGenFreischaltungen.Schalter IsNot Nothing AndAlso LastGenFreischaltungen.Schalter(eFreischaltung.SoftwarePrüffähig) Then Prüffähig_Zeile = " (PRÜFFÄHIG)"
        If c = "" Then
            Me.Text = "LastGen V.3.9.0 (04/2024)" & Prüffähig_Zeile
            ComboBox1.SelectedIndex = -1
        ElseIf ComboBox1.Items.Count > 0 Then
            ComboBox1.SelectedIndex = 0
        End If
    End Sub
#End Region

#Region " Datei-Menü "
    ''' <summary>
    ''' After an open the navigator and the screen show the opened project; the caption names the
    ''' file (set by Datei.vb), or shows the bare title when the open failed and reset the data.
    ''' </summary>
    Private Sub NachDemOeffnen()
        NaviAktualisieren()
        NavigationIni(0)
        Anzeige()
        TitelSetzen()
    End Sub

    Private Sub MnuNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuNeu.Click, cmdNeu.Click
        If Not DatenSichernAbfrage() Then Exit Sub
        DatenReset()
        TitelSetzen()
    End Sub

    Private Sub MnuOeffnen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuOeffnen.Click, cmdOeffnen.Click
        If Not DatenSichernAbfrage() Then Exit Sub
        DateiOeffnen()
        NachDemOeffnen()
    End Sub

    Private Sub DateiListeOeffnenAbfrage(ByVal Index As Integer)
        If Not DatenSichernAbfrage() Then Exit Sub
        DateiListeOeffnen(Index)
        NachDemOeffnen()
    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectionChangeCommitted
        If ComboBox1.SelectedIndex >= 0 Then DateiListeOeffnenAbfrage(ComboBox1.SelectedIndex + 1)
    End Sub

    Private Sub MnuZuletztEintrag_Click(ByVal sender As Object, ByVal e As EventArgs)
        DateiListeOeffnenAbfrage(CInt(CType(sender, ToolStripMenuItem).Tag))
    End Sub

    ''' <summary>
    ''' After a successful save the file goes to the top of the recent list.
    ''' </summary>
    Private Sub MnuSpeichern_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuSpeichern.Click, cmdSpeichern.Click
        DateiSpeichern()
        If c <> "" And Not DateiGeaendert Then DateiListeAdd(c)
    End Sub

    Private Sub MnuSpeichernUnter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuSpeichernUnter.Click
        DateiSpeichernUnter()
        If c <> "" And Not DateiGeaendert Then DateiListeAdd(c)
    End Sub

    Private Sub MnuBeenden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuBeenden.Click
        Me.Close()
    End Sub

    Private Sub MDIMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not DatenSichernAbfrage() Then e.Cancel = True
    End Sub
#End Region

#Region " Drucken und Hardlock "
    Private Sub MnuDrucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuDrucken.Click, cmdDrucken.Click
        Dim Dialog As dlgDrucken
        Drucken.Druckauftrag = "LastGenAusdruck"
        Dialog = New dlgDrucken
        Dialog.ShowDialog(Me)
        Dialog.Dispose()
    End Sub

    Private Sub MnuHardlock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuHardlock.Click
        Dim Dialog As New dlgHardlock
        Dialog.ShowDialog(Me)
        Dialog.Dispose()
    End Sub
#End Region

End Class
