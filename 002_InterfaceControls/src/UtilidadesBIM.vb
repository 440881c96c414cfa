' Fades a form out by lowering its opacity in steps, then closes it.
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Windows.Forms

Public Class UtilidadesBIM

#Region "Propiedades"


#End Region

#Region "Metodos"

    Public Shared Sub FormFadeOut(ByVal forma As Form, Optional ByVal interval As Long = 50)
        Dim posicion As Integer = 90
        Do
            forma.Opacity = posicion / 100
            forma.Refresh()
            ' There are nine steps, from 0.9 down to 0.1, so the default 50 ms interval blocks the
            ' calling thread for about 450 ms before Close.
            Thread.Sleep(CInt(interval))
            posicion = posicion - 10
        Loop While posicion >= 10
        forma.Close()
    End Sub

#End Region

End Class
