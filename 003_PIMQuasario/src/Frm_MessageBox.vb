''' <summary>
''' A message: Panel1 of PanelBoton is the waiting state, with no button; Panel2 holds Aceptar.
''' </summary>
Public Class Frm_MessageBox
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Me.Close()
    End Sub
End Class
