' A form whose back and forward buttons pass a step of -1 or 1 to Navigation.NaviPerButton, always
' with False as the second argument, and whose load override only hands on to the base form.
Imports ActiveXInputBox

Public Class childVORLAGE

#Region " Erzeugen und Beenden "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region " Direkt agierende Buttons "
    Private Sub ButtonZurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZurueck.Click
        Navigation.NaviPerButton(-1, False)
    End Sub

    Private Sub ButtonWeiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWeiter.Click
        Navigation.NaviPerButton(1, False)
    End Sub
#End Region

#Region " Laden und Entladen "
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Calling the base implementation keeps the Load event raised for any attached handlers.
        MyBase.OnLoad(e)
    End Sub
#End Region

End Class
