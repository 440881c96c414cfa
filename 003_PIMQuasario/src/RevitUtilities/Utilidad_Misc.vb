' Holds the shared add-in folder path and shows message and error dialogs centred over a parent
' form or on the screen. A Working instance keeps at most one message dialog: Show without a
' button leaves it open modeless and reuses it on later calls, until close fades and disposes it.
' Show with a button runs it modally and disposes it at once. The error dialog is created on first
' use and kept for later calls.
Imports System.Drawing
Imports System.Drawing.Imaging

Namespace RevitUtilities

    Public Class Directories
        ''' <summary>
        ''' Until this is set, paths built from it reduce to "\" followed by the file name.
        ''' </summary>
        Public Shared PathAddinRevit As String
    End Class

    Public Class Working

        ''' <summary>
        ''' Holds the modeless dialog between Show and close so later calls can update or close it.
        ''' </summary>
        Private dialogo As Frm_MessageBox = Nothing
        Private dialogoError As Frm_MessageError = Nothing
        Private padre As InterfaceControls.MyForm = Nothing

        Public Sub New(Optional _padre As InterfaceControls.MyForm = Nothing)
            padre = _padre
        End Sub

        Public Sub showError(msgError As String, Optional detalles As String = Nothing)
            ' Created once and kept, so repeated errors reuse the same form.
            If dialogoError Is Nothing Then
                dialogoError = New Frm_MessageError()
            End If
            With dialogoError
                ' A missing message is replaced by a generic one, while detalles may stay Nothing.
                If msgError Is Nothing Then
                    msgError = "Se ha producido un error inesperado al intentar realizar esta acción."
                End If
                .MyMensaje.Text = msgError
                .InfoTecnica.Text = detalles
                .StartPosition = FormStartPosition.Manual
                .Location = getPosition(dialogoError)
                .ShowDialog()
            End With
        End Sub

        Public Sub Show(Optional mensaje As String = Nothing, Optional detalles As String = Nothing, Optional conBoton As Boolean = False)
            ' A dialog still open modeless is closed first, since a shown form cannot be made modal.
            If conBoton AndAlso dialogo IsNot Nothing Then close()
            ' Reusing an open modeless dialog lets repeated Show calls change its text in place.
            If dialogo Is Nothing Then
                dialogo = New Frm_MessageBox()
            End If
            With dialogo
                .MyMensaje.Text = mensaje
                .StartPosition = FormStartPosition.Manual
                .Location = getPosition(dialogo)
                If conBoton = True Then
                    ' Modal mode shows only the second panel of PanelBoton; modeless mode shows
                    ' only the first.
                    .PanelBoton.Panel1Collapsed = True
                    .PanelBoton.Panel2Collapsed = False
                    ' Blocks until the user closes it, then the form is disposed and cleared so
                    ' the next call builds a new one.
                    .ShowDialog(padre)
                    .Dispose()
                    dialogo = Nothing
                Else
                    .PanelBoton.Panel1Collapsed = False
                    .PanelBoton.Panel2Collapsed = True
                    .Show()
                    ' Refresh paints the text at once, so it appears even if the caller keeps the
                    ' thread busy afterwards.
                    .Refresh()
                End If
            End With
        End Sub

        Private Function getPosition(dial As Form) As Point
            ' Without a parent the dialog is centred on the screen.
            If padre Is Nothing Then Return New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - dial.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - dial.Height) / 2))
            Dim padreLocation As Point = padre.Location
            Dim padreSize As Size = padre.Size
            ' Example: parent at (100,50) sized 800x600 with a 400x200 dialog gives (300,250).
            Return New Point(CInt(padreLocation.X + (padreSize.Width - dial.Width) / 2), CInt(padreLocation.Y + (padreSize.Height - dial.Height) / 2))
        End Function

        ''' <summary>
        ''' Waits tiempoEspera milliseconds on the calling thread, then fades out and disposes the
        ''' modeless dialog; with no dialog open it does nothing beyond the wait.
        ''' </summary>
        Public Sub close(Optional tiempoEspera As Integer = 0)
            If tiempoEspera > 0 Then
                System.Threading.Thread.Sleep(tiempoEspera)
            End If
            If dialogo Is Nothing = False Then
                InterfaceControls.UtilidadesBIM.FormFadeOut(dialogo, 20L)
                dialogo.Dispose()
                dialogo = Nothing
            End If
        End Sub

    End Class
End Namespace
