' Shared drawing helpers for borderless forms and custom controls, plus two instance methods that
' let such a form be resized by dragging its edges. CalculoPosicionResize runs as the mouse moves:
' it stores a hit-test code in Border and sets the matching sizing cursor. PulsarBotonResize runs
' on a mouse press on the same instance; when the cursor is not the default, it hands the stored
' code to the form's default window procedure. The remaining members add a drop-shadow class
' style, pick a font family, paint a background with a one-pixel border and turn images grey.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.IO

Namespace Utilidades
Public Class InterfaceDialogos

    Public Shared Azul As Color = Color.FromArgb(255, 57, 1)

    Public Shared AzulLabel As Color = Color.FromArgb(0, 159, 227)
    Public Shared Negro As Color = Color.FromArgb(26, 39, 50)
    Public Shared Gris As Color = Color.FromArgb(237, 237, 237)
    Public Shared verde As Color = Color.FromArgb(144, 206, 0)

    ''' <summary>
    ''' Hit-test code left by CalculoPosicionResize for PulsarBotonResize; -1 means the pointer is
    ''' on no border.
    ''' </summary>
    Private Border As Integer
    ''' <summary>
    ''' Meant for a CreateParams override: it ORs the drop-shadow class style into the given
    ''' parameters and returns the same object.
    ''' </summary>
    Public Shared Function DrawShadow(ByVal cp As System.Windows.Forms.CreateParams)
        Const CS_DROPSHADOW As Int32 = &H20000
        Try
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
        Catch ex As Exception
        End Try
        Return cp
    End Function
    ''' <summary>
    ''' Controls whose top-level form is a MyForm get Microsoft Sans Serif. Every other control
    ''' keeps its own family, as does any case where the call fails, for example because that family
    ''' is not installed.
    ''' </summary>
    Public Shared Function getGlobalFont(ByVal cont As Control) As FontFamily
        Dim typeF As FontFamily = cont.Font.FontFamily
        Try
            Dim forma = cont.TopLevelControl
            If TypeOf (forma) Is MyForm Then
                typeF = New FontFamily("Microsoft Sans Serif")
            End If
        Catch ex As Exception

        End Try
        Return typeF
    End Function

    Public Sub PulsarBotonResize(ByVal forma As Form, ByVal control As Object)
        Dim subHandle As Message
        Try
            ' A non-default cursor means the last CalculoPosicionResize found a border. Mouse
            ' capture is then dropped from the form, or from the child control when a border code
            ' is set.
            If forma.Cursor <> Cursors.Default Then
                If TypeOf (control) Is Form Then
                    forma.Capture = False
                Else
                    If Border = -1 Then
                        forma.Capture = False
                    Else
                        control.Capture = False
                    End If
                End If
                '*** ResizeBorderSizing = 0xF000,
                ' ResizeBorder_LowerLeft = 0xF006,
                ' ResizeBorder_LowerRight = 0xF007,
                'ResizeBorder_LowerTop = 0xF015
                subHandle = Message.Create(forma.Handle, &HA1, New IntPtr(Border), IntPtr.Zero)
            End If
            ' A temporary NativeWindow gives access to the form's default window procedure.
            ' ReleaseHandle must come before DestroyHandle: once released, the wrapper holds no
            ' handle, so DestroyHandle leaves the form's window alone.
            Dim _subWindow As New NativeWindow
            _subWindow.AssignHandle(forma.Handle)
            _subWindow.DefWndProc(subHandle)
            _subWindow.ReleaseHandle()
            _subWindow.DestroyHandle()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The mouse point is converted to the form's client coordinates, going through screen
    ''' coordinates when the event came from a child control. The 20-pixel corners are tested before
    ''' the 10-pixel edges between them. Example on a 400 by 300 form: (395, 150) misses every
    ''' corner because y lies between 20 and 280, but x lies between 390 and 400, so Border gets
    ''' HTRIGHT and the cursor becomes SizeWE. A point in no region leaves Border at -1 with the
    ''' default cursor.
    ''' </summary>
    Public Sub CalculoPosicionResize(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal control As Object)
        Dim formulario As Form
        Try
            ' use 10 pixels around the window
            Dim intBorder = 10
            '' or some other size of your choice
            Dim intCornerBorder = 20
            Dim puntoraton As Point
            If TypeOf (control) Is Form Then
                formulario = control
                puntoraton = New Point(e.Location)
            Else
                formulario = control.Parent
                puntoraton = New Point(formulario.PointToClient(control.PointToScreen(e.Location)))
            End If
            Dim HTTOPLEFT = 13
            Dim HTTOPRIGHT = 14
            Dim HTLEFT = 10
            Dim HTRIGHT = 11
            Dim HTBOTTOMLEFT = 16
            Dim HTBOTTOMRIGHT = 17
            Dim HTBOTTOM = 15
            Dim HTTOP = 12
            Dim xPos = puntoraton.X
            Dim yPos = puntoraton.Y
            formulario.Cursor = Cursors.Default
            Border = -1
            Dim borderheight As Integer = formulario.Height
            Dim borderWith As Integer = formulario.Width
            If xPos > 0 And yPos > 0 Then
                If xPos > -1 And xPos < intCornerBorder And yPos > -1 And yPos < intCornerBorder Then
                    Border = New IntPtr(HTTOPLEFT)
                    formulario.Cursor = Cursors.SizeNWSE
                ElseIf xPos > -1 And xPos < intCornerBorder And yPos > borderheight - intCornerBorder And yPos < borderheight Then
                    Border = New IntPtr(HTBOTTOMLEFT)
                    formulario.Cursor = Cursors.SizeNESW
                ElseIf xPos > borderWith - intCornerBorder And xPos < borderWith And yPos > -1 And yPos < intCornerBorder Then
                    Border = New IntPtr(HTTOPRIGHT)
                    formulario.Cursor = Cursors.SizeNESW
                ElseIf xPos > borderWith - intCornerBorder And xPos < borderWith And yPos > borderheight - intCornerBorder And yPos < borderheight Then
                    Border = New IntPtr(HTBOTTOMRIGHT)
                    formulario.Cursor = Cursors.SizeNWSE
                ElseIf xPos > -1 And xPos < intBorder And yPos > intCornerBorder And yPos < borderheight - intCornerBorder Then
                    Border = New IntPtr(HTLEFT)
                    formulario.Cursor = Cursors.SizeWE
                ElseIf xPos > borderWith - intBorder And xPos < borderWith And yPos > intCornerBorder And yPos < borderheight - intCornerBorder Then
                    Border = New IntPtr(HTRIGHT)
                    formulario.Cursor = Cursors.SizeWE
                ElseIf xPos > intCornerBorder And xPos < borderWith - intCornerBorder And yPos > -1 And yPos < intBorder Then
                    Border = New IntPtr(HTTOP)
                    formulario.Cursor = Cursors.SizeNS
                ElseIf xPos > intCornerBorder And xPos < borderWith - intCornerBorder And yPos > borderheight - intBorder And yPos < borderheight Then
                    Border = New IntPtr(HTBOTTOM)
                    formulario.Cursor = Cursors.SizeNS
                End If
            End If
        Catch ex As Exception
            ' On any error, the cursor and Border go back to their no-border state.
            If formulario IsNot Nothing Then
                formulario.Cursor = Cursors.Default
            End If

            Border = -1
        End Try
    End Sub

    ''' <summary>
    ''' Fills the client area with BackColor unless soloBorde is set, then draws a one-pixel border.
    ''' Without colorBorde, a pen of Negro at alpha 120 is created and disposed here. A pen passed
    ''' in by the caller is left for the caller to dispose.
    ''' </summary>
    Public Shared Function DrawRectangle(ByVal ControlPadre As Control, ByVal e As System.Windows.Forms.PaintEventArgs, Optional ByVal soloBorde As Boolean = False, Optional ByVal colorBorde As Pen = Nothing) As Boolean
        Dim bB As SolidBrush
        Try
            ControlPadre.SuspendLayout()
            e.Graphics.SmoothingMode = SmoothingMode.Default

            Dim formCoordinates As Rectangle

            If Not soloBorde Then

                formCoordinates = New Rectangle(0, 0, ControlPadre.ClientRectangle.Width, ControlPadre.ClientRectangle.Height)
                bB = New SolidBrush(ControlPadre.BackColor)
                e.Graphics.FillRectangle(bB, formCoordinates)
                bB.Dispose()
            End If
            Dim bordePropio As Boolean = colorBorde Is Nothing
            If colorBorde Is Nothing Then
                colorBorde = New Pen(Color.FromArgb(120, Negro))
            End If

            Dim gp As New GraphicsPath
            With gp
                .Reset()
                Dim rc As Rectangle = ControlPadre.ClientRectangle
                ' The right and bottom lines sit at Width - 1 and Height - 1, the last pixel
                ' column and row, so they stay inside the client area.
                Dim correccion As Integer = 1
                Dim topLeft As New Point(0, 0)
                Dim topRight As New Point(rc.Width - correccion, 0)
                Dim bottomRight As New Point(rc.Width - correccion, rc.Height - correccion)
                Dim bottomLeft As New Point(0, rc.Height - correccion)
                ' Within one figure, GraphicsPath joins each new line to the end of the previous
                ' one, so the join from topRight back to topLeft only retraces the top edge. The
                ' path is drawn and reset before the other two edges are added.
                .StartFigure()
                .AddLine(topLeft, topRight)
                .AddLine(topLeft, bottomLeft)
                e.Graphics.DrawPath(colorBorde, gp)
                .Reset()
                .AddLine(bottomLeft, bottomRight)
                .AddLine(bottomRight, topRight)
                e.Graphics.DrawPath(colorBorde, gp)
                gp.Dispose()
                If bordePropio Then colorBorde.Dispose()
            End With
            ControlPadre.ResumeLayout(False)
        Catch ex As Exception
            ' maneja los errores
        End Try
    End Function

    ''' <summary>
    ''' Only PictureBox and RadioButton images are converted, and any other control is ignored. The
    ''' image must be a Bitmap and not Nothing.
    ''' </summary>
    Public Shared Sub ConvertImageToGrayScaleImage(ByVal picture As Control)
        If TypeOf (picture) Is PictureBox Then
            Dim pic As PictureBox = picture
            pic.Image = convertToGray(pic.Image)
        ElseIf TypeOf (picture) Is RadioButton Then
            Dim pic As RadioButton = picture
            pic.Image = convertToGray(pic.Image)
        End If

    End Sub
    Public Shared Sub ConvertImageToGrayScaleImage(ByVal picture As PictureBox)
        picture.Image = convertToGray(picture.Image)
    End Sub
    Public Shared Sub ConvertImageToGrayScaleImage(ByVal picture As RadioButton)
        picture.Image = convertToGray(picture.Image)
    End Sub
    ''' <summary>
    ''' Returns a new grey copy and leaves original untouched. The matrix sets every output channel
    ''' to 0.3 R + 0.59 G + 0.11 B and keeps alpha, so pure red becomes a grey of about 76 in each
    ''' channel.
    ''' </summary>
    Public Shared Function convertToGray(original As Bitmap) As Bitmap
        ' Create a new bitmap of the same size as original.
        Dim result As New Bitmap(original.Width, original.Height)

        ' Create a Graphics object for drawing on the result bitmap.
        Dim gr As Graphics = Graphics.FromImage(result)
        ' Create the ColorMatrix for the conversion.
        Dim color_matrix As New ColorMatrix(New Single()() {New Single() {0.3F, 0.3F, 0.3F, 0, 0}, New Single() {0.59F, 0.59F, 0.59F, 0, 0}, _
            New Single() {0.11F, 0.11F, 0.11F, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})

        ' Make an ImageAttributes object and use it to draw.
        Dim attrs As New ImageAttributes()
        attrs.SetColorMatrix(color_matrix)
        gr.DrawImage(original, New Rectangle(0, 0, original.Width, original.Height), 0, 0, _
            original.Width, original.Height, GraphicsUnit.Pixel, attrs)
        gr.Dispose()
        attrs.Dispose()

        Return result
    End Function
End Class
End Namespace
