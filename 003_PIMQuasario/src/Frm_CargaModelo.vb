' Once shown, the form repaints, opens a fixed Revit model through ApplicationRevit between
' half-second pauses, then fades out and closes.
Imports InterfaceControls.UtilidadesBIM
Imports PIM_Quasario.RevitUtilities

Public Class Frm_CargaModelo

    Private Sub Frm_CargaModelo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Application.EnableVisualStyles()
    End Sub

    Private Sub Frm_CargaModelo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Paints the form before the load blocks the UI thread, which repaints nothing until
        ' CargaModelo returns.
        Me.Refresh()
        CargaModelo()
    End Sub

    Sub CargaModelo()
        Threading.Thread.Sleep(500)
        ApplicationRevit.OpenDocument("models\1806-030-TALBETO_PRILETEC- MODELO FINAL.rvt")
        Threading.Thread.Sleep(500)
        FormFadeOut(Me, 20)
        Me.Close()
    End Sub

End Class
