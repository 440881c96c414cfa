' Shows an about window whose constructor attaches a BarraSuperior to the form using the key path
' in hkeyReg. When the form closes, that same instance saves the window position. Clicking the
' link opens a web page.
Imports System.ComponentModel
Public Class Frm_Acerca
    Private Barrasuperior As InterfaceControls.BarraSuperior
    Private hkeyReg As String = "Planillas\Talbeto\Acercade"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Escribir el código de inicialización después de la llamada a InitializeComponent()
        Barrasuperior = New InterfaceControls.BarraSuperior(Me, hkeyReg, InterfaceControls.BarraSuperior.tipoForm.Normal, Nothing, True, True, Nothing)
    End Sub

    Private Sub Frm_Acerca_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        Barrasuperior.SalvoPosicionVentanaActual()
    End Sub

    Private Sub paginaweb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles paginaweb.LinkClicked
        System.Diagnostics.Process.Start("http://www.ladrillos.example")
    End Sub
End Class
