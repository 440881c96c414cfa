''' <summary>
''' Rotates eight logo images in the Fondo picture, changing to the next one every two seconds. The
''' images and the timer are set up only at run time, never in the designer.
''' </summary>
Public Class PIMLogoFabricantes
    Private WithEvents reloj As Timer
    Private logoActual As Integer = 0
    Private logos As New Dictionary(Of Integer, Image)


    Private Sub PIMLogoFabricantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            logos.Add(0, My.Resources.LogoDalsarex)
            logos.Add(1, My.Resources.LogoCampo)
            logos.Add(2, My.Resources.LogoFuste)
            logos.Add(3, My.Resources.LogoMillas)
            logos.Add(4, My.Resources.LogoMira)
            logos.Add(5, My.Resources.LogoPaloma)
            logos.Add(6, My.Resources.LogoMelrilio)
            logos.Add(7, My.Resources.LogoTelrivik)

            reloj = New Timer
            reloj.Interval = 2000
            reloj.Start()
        End If
    End Sub

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        logoActual += 1
        ' After the last key, 7, the index wraps back to 0. Because it starts at 0 and is
        ' incremented before use, the first tick shows key 1.
        If logoActual > 7 Then
            logoActual = 0
        End If
        Fondo.Image = logos(logoActual)
        Fondo.Refresh()

    End Sub
End Class
