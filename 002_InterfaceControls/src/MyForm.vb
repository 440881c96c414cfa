' Window creation parameters pass through InterfaceDialogos.DrawShadow; each Paint event clears
' the surface to BackColor and outlines the client area with a translucent one-pixel border.
#Region "Imports"

Imports System.ComponentModel
Imports InterfaceControls.Utilidades
Imports System.Drawing.Drawing2D


#End Region

Public Class MyForm

#Region "Propiedades"

    Private AppName As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Return InterfaceDialogos.DrawShadow(MyBase.CreateParams)
        End Get
    End Property

#End Region

#Region "Metodos"

    Private Sub MyForm_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            Dim grafico As Graphics

            grafico = CreateGraphics()
            grafico.Clear(Me.BackColor)
            grafico.SmoothingMode = SmoothingMode.Default

            ' Alpha 120 of 255 lets the form's background partly show through the
            ' InterfaceDialogos.Negro border.
            Dim p As New Pen(Color.FromArgb(120, InterfaceDialogos.Negro))
            Dim rect As Rectangle
            rect = Me.ClientRectangle
            ' DrawRectangle covers Width+1 by Height+1 pixels, so shrinking by one keeps the right
            ' and bottom edges inside; a 300x200 client gets edges at x=299 and y=199.
            rect.Width = rect.Width - 1
            rect.Height = rect.Height - 1
            grafico.DrawRectangle(p, rect)

            p.Dispose()
            grafico.Dispose()


        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
