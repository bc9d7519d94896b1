' Stand-in for the outside control library ActiveXInputBox (MIFInputBox), which cannot be had here.
' A text box for one number: it keeps the value within Min..Max, shows it with NachkommaStellen
' decimals followed by Einheit, checks an entry when the user leaves the field and then raises
' AfterKontrolle; typing raises EingabeGeaendert. Setting Wert from code only shows the value.
Imports System.Globalization

Namespace Global.ActiveXInputBox

    Public Class MIFInputBox
        Inherits System.Windows.Forms.TextBox

        Public Class AfterKontrolleEventArgs
            Inherits EventArgs
        End Class

        Public Event AfterKontrolle(ByVal Sender As Object, ByVal e As AfterKontrolleEventArgs)
        Public Event EingabeGeaendert(ByVal Sender As Object, ByVal e As EventArgs)

        Private mWert As Double
        Private mEinheit As String = ""
        Private mNachkommaStellen As Short = 2
        Private mAnzeigen As Boolean

        ' The forms give every box a dark blue BackColor; it colours the number on a white field, so
        ' the entry stays readable.
        Public Shadows Property BackColor As System.Drawing.Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As System.Drawing.Color)
                ForeColor = value
            End Set
        End Property

        Public Property Min As Double = 0
        Public Property Max As Double = 9999

        Public Property Einheit As String
            Get
                Return mEinheit
            End Get
            Set(ByVal value As String)
                mEinheit = If(value, "")
                Anzeigen()
            End Set
        End Property

        Public Property NachkommaStellen As Short
            Get
                Return mNachkommaStellen
            End Get
            Set(ByVal value As Short)
                mNachkommaStellen = value
                Anzeigen()
            End Set
        End Property

        Public Property Wert As Double
            Get
                Return mWert
            End Get
            Set(ByVal value As Double)
                mWert = Math.Min(Math.Max(value, Min), Max)
                Anzeigen()
            End Set
        End Property

        Private Sub Anzeigen()
            mAnzeigen = True
            Text = mWert.ToString("F" & mNachkommaStellen, CultureInfo.CurrentCulture) & mEinheit
            mAnzeigen = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not mAnzeigen Then RaiseEvent EingabeGeaendert(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            Dim Eingabe As String = Text
            If mEinheit.Trim <> "" Then Eingabe = Eingabe.Replace(mEinheit.Trim, "")
            Dim Zahl As Double
            If Not Double.TryParse(Eingabe.Trim, NumberStyles.Float, CultureInfo.CurrentCulture, Zahl) AndAlso _
               Not Double.TryParse(Eingabe.Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, Zahl) Then
                Zahl = mWert
            End If
            Wert = Math.Round(Zahl, mNachkommaStellen)
            RaiseEvent AfterKontrolle(Me, New AfterKontrolleEventArgs)
        End Sub

    End Class

End Namespace
