Partial Module Drucken

    ''' <summary>
    ''' Horizontal placement of a SmartPrint text. AusrichtungWeiter (0) goes on at the current X.
    ''' </summary>
    Public Enum AusrichtungsTyp
        AusrichtungWeiter = 0
        AusrichtungLinks = 1
        AusrichtungZentriert = 2
        AusrichtungRechts = 3
    End Enum

    ''' <summary>
    ''' A table for DruckeTabelle: Inhalt(Zeile, Spalte) and Spaltenbreite(Spalte) are 1-based.
    ''' </summary>
    Public Structure TypTabelle
        Dim nZeilen As Integer
        Dim nSpalten As Integer
        Dim nUeberschriften As Integer
        Dim nFettzeilen As Integer
        Dim Spaltenbreite() As Single
        Dim Inhalt(,) As String
    End Structure

    ''' <summary>
    ''' Ready-to-print SmartPrint texts of the drift areas, one entry per area (DruckBlockIni).
    ''' </summary>
    Public Structure TypDruckBloecke
        Dim SA_LS() As String
        Dim SA_Mue1a() As String
        Dim SA_MueS() As String
        Dim SA_MueW() As String
        Dim SA_Mue4s() As String
        Dim SA_Mue4a() As String
        Dim SA_Mue2s() As String
        Dim SA_Mue2a() As String
        Dim SA_Mue3s() As String
        Dim SA_Mue3a() As String
        Dim SA_Traufe() As String
    End Structure

    ' Drucken.2.vb imports the members of AusrichtungsTyp, and with them System.Enum's Format;
    ' this keeps Format(Wert, "0.00") at Visual Basic's Format inside the module.
    Private Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
        Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
    End Function

End Module
