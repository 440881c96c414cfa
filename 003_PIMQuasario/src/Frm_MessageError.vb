''' <summary>
''' An error message with its technical details.
''' </summary>
Public Class Frm_MessageError
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Me.Close()
    End Sub
End Class
