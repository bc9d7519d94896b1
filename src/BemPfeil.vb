Imports System.Drawing.Drawing2D

''' <summary>
''' A dimension arrow of the roof-zone plan: the path (its points 2 and 3 are the ends of the
''' dimension line), the signed length in m, the text direction (False: vertical) and the end dots.
''' </summary>
Public Class BemPfeil
    Public p_Pfeil As GraphicsPath
    Public p_Value As Single
    Public p_Direction As Boolean
    Public leftCap As Boolean
    Public rightCap As Boolean

    Public Sub New(ByVal Pfeil As GraphicsPath, ByVal Wert As Single, ByVal Horizontal As Boolean, ByVal KappeLinks As Boolean, ByVal KappeRechts As Boolean)
        p_Pfeil = Pfeil
        p_Value = Wert
        p_Direction = Horizontal
        leftCap = KappeLinks
        rightCap = KappeRechts
    End Sub
End Class
