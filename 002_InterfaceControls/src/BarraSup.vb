' A panel that docks to the top of its parent form and acts as that form's title bar. It draws a
' title, an optional icon and border lines, and keeps a row of close, maximize, minimize, store
' and print buttons lined up against its right edge. Dragging it with the left mouse button moves
' the form. The constructor creates and styles the buttons. HandleCreated then binds the parent
' form, chooses the title, hooks the resize mouse events and runs the first layout; later size
' changes repeat that layout. The print button captures the form's screen area to a temporary PNG
' and opens it in a PrintScreen dialog. Most handlers swallow exceptions, so a failure leaves the
' bar unchanged without any message.
Imports InterfaceControls.Utilidades
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.Panel))> _
Public Class BarraSup
    Inherits System.Windows.Forms.Panel

    Public ctlBase As Object

    Dim GlobalFont As FontFamily
    'Botones nuevos 
    Private WithEvents BotonCerrar As System.Windows.Forms.Button = Nothing
    Private WithEvents BotonMax As System.Windows.Forms.Button = Nothing
    Private WithEvents BotonMin As System.Windows.Forms.Button = Nothing
    Dim WithEvents BotonAlmacen As System.Windows.Forms.Button = Nothing
    Dim WithEvents PanelAlmacen As System.Windows.Forms.Panel = Nothing
    Dim MargenPanelAlmacen As Integer = 10

    Dim WithEvents BotonImprimir As System.Windows.Forms.Button = Nothing
    ''' <summary>
    ''' The form this bar drives. HandleCreated fills it from Parent, so the bar must sit directly
    ''' on a Form. If the parent is not a Form, the conversion throws and the exception is
    ''' swallowed. ControlCreado then stays False and no buttons are laid out.
    ''' </summary>
    Dim MyForm As System.Windows.Forms.Form = Nothing
    ''' <summary>
    ''' Horizontal gap between neighbouring buttons. The print button uses a fixed gap of 5 instead.
    ''' </summary>
    Private MargenToBotones As Integer = 10
    ''' <summary>
    ''' Vertical offset of every button from the top of the bar.
    ''' </summary>
    Private MargenSupBotones As Integer = 4
    ''' <summary>
    ''' Height applied at construction. HandleCreated later sets the height to 28 once a form is
    ''' found.
    ''' </summary>
    Private AlturaBarra As Integer = 27
    ''' <summary>
    ''' Created once, the first time the resize handlers are hooked. While it is non-null, the
    ''' handlers are not added a second time.
    ''' </summary>
    Private utilidadResize As InterfaceDialogos = Nothing

    ''' <summary>
    ''' Text that OnPaint actually draws. With TituloAuto on, it can differ from _titulo.
    ''' </summary>
    Dim tituloToDraw As String
    ''' <summary>
    ''' Becomes True only after HandleCreated has run without error. Until then, ClientSizeChanged
    ''' skips the layout.
    ''' </summary>
    Dim ControlCreado As Boolean = False
    ''' <summary>
    ''' Last BandaSuperior found among the form's controls. It supplies the automatic title.
    ''' </summary>
    Dim banda As BandaSuperior = Nothing
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, captured at MouseDown and kept for the
    ''' whole drag. A local posX in OnPaint hides this field inside that method.
    ''' </summary>
    Private posX, posY As Integer
    Private onFullScreen As Boolean
    ''' <summary>
    ''' Only BotonMax_Click sets this flag. It records whether the last click maximized the form.
    ''' </summary>
    Private maximized As Boolean
    ''' <summary>
    ''' Set by a left-button MouseDown on the bar and cleared by MouseUp. MouseMove moves the form
    ''' only while it is True.
    ''' </summary>
    Private MoviendoForm As Boolean = False

#Region "Property"

    'Propedades
    Protected _imagen As System.Drawing.Image = Nothing
    Protected _titulo As String = "sin Titulo"
    Protected _tituloAuto As Boolean = True

    ''' <summary>
    ''' Obtiene o Establece Imagen Icono
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Icono() As System.Drawing.Image
        Get
            Return _imagen
        End Get
        Set(ByVal value As System.Drawing.Image)
            _imagen = value

            ' In the designer the bar is repainted at once. At run time the image appears on the
            ' next paint.
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Obtiene o Establece Imagen Titulo Barra Superior
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Titulo() As String
        Get
            Return _titulo
        End Get
        Set(ByVal value As String)
            _titulo = value
            ' The next paint draws this value. With TituloAuto on and a band found, OnPaint
            ' replaces it after drawing, so later paints show the band text again.
            tituloToDraw = _titulo

            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only toggles visibility. The buttons are repositioned on the next size change or handle
    ''' creation, not here.
    ''' </summary>
    Public Property ShowBotonMax() As Boolean
        Get
            Return BotonMax.Visible
        End Get
        Set(ByVal value As Boolean)
            BotonMax.Visible = value
        End Set
    End Property

    Public Property TituloAuto() As Boolean
        Get
            Return _tituloAuto
        End Get
        Set(ByVal value As Boolean)
            _tituloAuto = value

            If Me.DesignMode Then
                ' Recreating the handle raises HandleCreated again, which chooses the title anew
                ' under the new setting.
                Me.RecreateHandle()
            End If
        End Set
    End Property

    Public Property ShowBotonMin() As Boolean
        Get
            Return BotonMin.Visible
        End Get
        Set(ByVal value As Boolean)
            BotonMin.Visible = value
        End Set
    End Property

    Public Property ShowBotonAlmacen() As Boolean
        Get
            Return BotonAlmacen.Visible
        End Get
        Set(ByVal value As Boolean)
            BotonAlmacen.Visible = value
        End Set
    End Property

    Public Property ShowBotonImprimir() As Boolean
        Get
            Return BotonImprimir.Visible
        End Get
        Set(ByVal value As Boolean)
            BotonImprimir.Visible = value
        End Set
    End Property
#End Region

    Private Sub BarraSup_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Try

            If Me.MyForm Is Nothing Then
                Me.MyForm = Me.Parent
            End If
            If Not (Me.MyForm Is Nothing) Then
                ' The 28-pixel height set here replaces AlturaBarra once the bar is hosted.
                Me.Margin = New Padding(0, 0, 0, 5)
                Me.Size = New Size(Me.Width, 28)
                'Buscamos El titulo de la banda seleccionada en el Formulario
                tituloToDraw = _titulo
                If _tituloAuto Then
                    ' The loop keeps the last BandaSuperior it finds, and tituloToDraw takes that
                    ' band's Descripcion.
                    For Each c As Control In Me.MyForm.Controls
                        If TypeOf (c) Is BandaSuperior Then
                            banda = CType(c, BandaSuperior)
                            tituloToDraw = banda.Descripcion

                        End If
                    Next
                    ' With no band on the form, the manual title is kept.
                    If banda Is Nothing Then
                        tituloToDraw = _titulo
                    End If
                Else
                    tituloToDraw = _titulo
                End If
            End If
            ' Order matters. Handlers are hooked first, then ControlCreado is raised so size
            ' changes relayout, then the first layout runs.
            CreoEventosMoverResizar()
            ControlCreado = True
            PosicionoControles()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarraSup_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Try
            ' In the designer the buttons are kept. At run time they are disposed together with
            ' the bar's handle.
            If Me.DesignMode Then
                Return
            End If
            If Not (Me.BotonMax Is Nothing) Then
                Me.BotonMax.Dispose()
            End If
            If Not (Me.BotonMin Is Nothing) Then
                Me.BotonMin.Dispose()
            End If
            If Not (Me.BotonAlmacen Is Nothing) Then
                Me.BotonAlmacen.Dispose()
            End If
            If Not (Me.BotonImprimir Is Nothing) Then
                Me.BotonImprimir.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub


    <System.Diagnostics.DebuggerNonUserCode()> _
    Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' The buttons exist from construction onward, so the Show* properties can be used before
        ' the handle is created.
        InicializoFormulario()

    End Sub


    Private Sub InicializoFormulario()
        Try
            ' Double buffering with user painting lets OnPaint draw the whole bar. ResizeRedraw
            ' repaints it on every size change, so the title area and lines follow the width.
            Me.SetStyle(System.Windows.Forms.ControlStyles.DoubleBuffer, True)
            Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
            Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint, False)
            Me.SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw, True)
            Me.SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)


            'Creamos los botones
            If Me.BotonCerrar Is Nothing Then
                BotonCerrar = New System.Windows.Forms.Button()
                BotonCerrar.Image = My.Resources.Resources.CloseBN
                BotonCerrar.BackColor = Utilidades.InterfaceDialogos.Negro
                BotonCerrar.Name = "_Talbeto_BotonCerrar"

                Me.Controls.Add(BotonCerrar)
            End If
            If Me.BotonMax Is Nothing Then

                BotonMax = New System.Windows.Forms.Button()
                BotonMax.Visible = False
                BotonMax.Image = My.Resources.Resources.max

                Me.Controls.Add(BotonMax)
            End If
            If Me.BotonMin Is Nothing Then

                BotonMin = New System.Windows.Forms.Button()
                BotonMin.Visible = False
                BotonMin.Image = My.Resources.Resources.min

                Me.Controls.Add(BotonMin)
            End If
            If Me.BotonAlmacen Is Nothing Then

                BotonAlmacen = New System.Windows.Forms.Button()
                BotonAlmacen.Visible = False
                BotonAlmacen.Image = My.Resources.Resources.almacenes

                Me.Controls.Add(BotonAlmacen)
            End If
            If Me.BotonImprimir Is Nothing Then

                BotonImprimir = New System.Windows.Forms.Button()
                BotonImprimir.Visible = False
                BotonImprimir.Image = My.Resources.Resources.print

                Me.Controls.Add(BotonImprimir)
            End If

            'Creamos boton Nuevo con Iconos
            Dim botones = New List(Of Control)
            botones.Add(BotonCerrar)
            botones.Add(BotonMax)
            botones.Add(BotonMin)
            botones.Add(BotonAlmacen)
            botones.Add(BotonImprimir)
            ' Shared styling is flat and borderless with a hand cursor. The close button is 40x20
            ' with a blue hover colour; the others are 20x20 with a grey hover colour.
            For Each btn As Button In botones
                btn.Text = ""
                btn.Cursor = Cursors.Hand
                btn.AccessibleRole = AccessibleRole.PushButton
                btn.FlatStyle = FlatStyle.Flat
                With btn
                    With .FlatAppearance
                        .BorderSize = 0
                        .MouseOverBackColor = IIf(btn Is BotonCerrar, Utilidades.InterfaceDialogos.Azul, Utilidades.InterfaceDialogos.Gris)
                    End With
                    .Size = New Size(IIf(btn Is BotonCerrar, 40, 20), 20)
                End With
            Next

            ' Docking to the top makes the bar span the form's width, which drives the
            ' right-aligned layout.
            Me.Dock = DockStyle.Top
            Me.Height = AlturaBarra
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws the background, the title clipped to the left of the leftmost visible button, the
    ''' centred icon, a faint line along the top and right edges, and darker bottom and left lines.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        SuspendLayout()
        Me.SuspendLayout()
        MyBase.OnPaintBackground(e)
        Try


            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default

            Dim margen As Integer = 10

            ' The test uses Titulo, not tituloToDraw. An empty Titulo therefore suppresses the
            ' automatic band title as well.
            If Me.Titulo <> "" Then
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                sf.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoWrap
                sf.Trimming = StringTrimming.EllipsisWord
                Dim posTexto As New PointF((Me.Width - BotonCerrar.Width) / 2, Me.Height / 2)
                'Establecemos la posicion del Texto mientras los botones son visibles
                Dim posX As Integer = BotonCerrar.Left
                If BotonMax.Visible Then posX = BotonMax.Left
                If BotonMin.Visible Then posX = BotonMin.Left
                If BotonAlmacen.Visible Then posX = BotonAlmacen.Left
                If BotonImprimir.Visible Then posX = BotonImprimir.Left
                ' This reduces to posX minus the margin. For example, with width 400, the close
                ' button at 355 and max visible at 325, the width is 315, so the title rectangle
                ' spans x 10 to 325.
                Dim Tamaño As Integer = Me.Width - margen - (Me.Width - posX)
                Dim rect As New RectangleF(margen, 0, Tamaño, Me.Height)
                e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                Dim b As New SolidBrush(Utilidades.InterfaceDialogos.Negro)
                e.Graphics.DrawString(tituloToDraw, Me.Font, b, rect, sf)
                b.Dispose()
                sf.Dispose()
            End If

            'Pintamos un icono si es diferente de nulo
            If Not Icono Is Nothing Then
                ' The icon is centred on the whole bar and drawn after the title, so it covers the
                ' title wherever they overlap.
                Dim _rect As New Rectangle(CInt(Me.Width / 2 - Icono.Width / 2), CInt((Me.Height / 2) - (Icono.Height / 2)), Icono.Width, Icono.Height)
                e.Graphics.DrawImage(_imagen, _rect)
            End If

            'linea luz
            Dim luzPath As New System.Drawing.Drawing2D.GraphicsPath()
            Dim myPen As Pen
            ' An open figure running along the top edge and down the right edge.
            With luzPath
                .Reset()
                Dim p0 = New Point(0, 0)
                Dim p1 = New Point(Me.ClientRectangle.Width - 1, 0)
                Dim p2 = New Point(Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height)


                .StartFigure()
                .AddLine(p0, p1)
                .AddLine(p1, p2)
            End With

            ' Alpha 50 gives a lighter line than the alpha 80 used for the bottom and left edges.
            myPen = New Pen(Color.FromArgb(50, Utilidades.InterfaceDialogos.Negro))
            e.Graphics.DrawPath(myPen, luzPath)

            'borde inferior
            Dim blackPen As New Pen(Color.FromArgb(80, Utilidades.InterfaceDialogos.Negro))
            e.Graphics.DrawLine(blackPen, New Point(0, Me.Height - 1), New Point(Me.Width, Me.Height - 1))
            'bordes
            e.Graphics.DrawLine(blackPen, New Point(0, 0), New Point(0, Me.ClientRectangle.Height))
            blackPen.Dispose()
            myPen.Dispose()

            luzPath.Dispose()

            'Una vez creados los controles los modificamos los titulos
            If _tituloAuto Then
                If Not (banda Is Nothing) Then
                    tituloToDraw = banda.Titulo + ": " + banda.Descripcion
                End If
            End If

        Catch ex As Exception

        End Try
        ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

#Region "Mover controll"

    Private Sub BarraSup_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    Private Sub BarraSup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                MoviendoForm = True
                ' Screen-space offset from the form's corner. For example, cursor at (500,300) and
                ' form at (450,280) give posX 50 and posY 20.
                posX = (System.Windows.Forms.Cursor.Position.X - Me.MyForm.Left)
                posY = (System.Windows.Forms.Cursor.Position.Y - Me.MyForm.Top)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarraSup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        MoviendoForm = (False)
    End Sub

    Private Sub BarraSup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Try
            If MoviendoForm Then
                If e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' The form follows the cursor while keeping the captured offset. Continuing
                    ' the example, a cursor at (600,350) moves the form to (550,330).
                    Me.MyForm.Top = System.Windows.Forms.Cursor.Position.Y - posY
                    Me.MyForm.Left = (System.Windows.Forms.Cursor.Position.X - posX)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Botones Barra"

    ''' <summary>
    ''' Metodo para el boton Minimizar de la ventana
    ''' </summary>
    Private Sub BotonMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotonMin.Click
        Me.MyForm.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Metodo para el boton cerrar de la ventana
    ''' </summary>
    Private Sub BotonCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotonCerrar.Click
        Me.MyForm.Close()
    End Sub

    ''' <summary>
    ''' Metodo para el boton Maximizar de la ventana
    ''' </summary>
    Private Sub BotonMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotonMax.Click
        ' A form that starts maximized is restored by the first click.
        If maximized OrElse Me.MyForm.WindowState = FormWindowState.Maximized Then
            ' Because the actual WindowState is also tested, a form maximized by other means is
            ' restored here too.
            maximized = False
            Me.MyForm.WindowState = FormWindowState.Normal
        Else
            maximized = True
            Me.MyForm.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub BarraSup_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            If Not ControlCreado Then
                Exit Sub
            End If
            ' Repositions the buttons whenever the width changes, so they stay pinned to the right
            ' edge.
            PosicionoControles()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Places the visible buttons right to left, each relative to posRefX, the left edge of the
    ''' last button placed. Hidden buttons are skipped, so the next visible one takes their slot.
    ''' For example, at width 400 with all visible: close 355, max 325, min 295, store 265, print
    ''' 240, all at y 4.
    ''' </summary>
    Private Sub PosicionoControles()
        Try
            If BotonCerrar Is Nothing Then
                Exit Sub
            End If
            Dim posRefX As Integer = 0
            Dim posBtn_cerrar As New Point(Me.Width - Me.BotonCerrar.Width - 5, MargenSupBotones)
            ' Location is assigned only when it differs. Otherwise the button is not moved.
            If Not posBtn_cerrar.Equals(BotonCerrar.Location) Then
                BotonCerrar.Location = posBtn_cerrar
            End If
            posRefX = BotonCerrar.Location.X
            If Me.BotonMax.Visible Then

                Dim posBtn_Max As New Point(posRefX - (Me.BotonMax.Width + MargenToBotones), MargenSupBotones)
                If Not posBtn_Max.Equals(BotonMax.Location) Then

                    Me.BotonMax.Location = posBtn_Max

                End If
                posRefX = BotonMax.Left

            End If

            If Me.BotonMin.Visible Then

                Dim posBtn_min As New Point(posRefX - (Me.BotonMin.Width + MargenToBotones), MargenSupBotones)
                If Not posBtn_min.Equals(BotonMin.Location) Then

                    Me.BotonMin.Location = posBtn_min

                End If
                posRefX = BotonMin.Left
            End If

            'Boton Almacen
            If BotonAlmacen.Visible Then
                Dim posBtn_Almacen As New Point(posRefX - (Me.BotonAlmacen.Width + MargenToBotones), MargenSupBotones)
                If Not posBtn_Almacen.Equals(BotonAlmacen.Location) Then
                    Me.BotonAlmacen.Location = posBtn_Almacen
                End If
                posRefX = BotonAlmacen.Location.X
            End If
            'Boton Imprimir
            If BotonImprimir.Visible Then
                Dim posBtn_Imprimir As New Point(posRefX - (Me.BotonImprimir.Width + 5), MargenSupBotones)
                If Not posBtn_Imprimir.Equals(BotonImprimir.Location) Then
                    Me.BotonImprimir.Location = posBtn_Imprimir
                End If
                posRefX = BotonImprimir.Left

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Eventos de Mover y Resizar"

    ''' <summary>
    ''' Hooks MouseMove and MouseDown on the form itself and on every control that is on the parent
    ''' at this moment, including this bar. Controls added later are not hooked.
    ''' </summary>
    Private Sub CreoEventosMoverResizar()
        Try
            If utilidadResize Is Nothing Then
                utilidadResize = New Utilidades.InterfaceDialogos
                For Each c As System.Windows.Forms.Control In Me.Parent.Controls
                    AddHandler c.MouseMove, AddressOf Me.MoverRaton
                    AddHandler c.MouseDown, AddressOf Me.PulsarRaton
                Next
                AddHandler Me.MyForm.MouseMove, AddressOf Me.MoverRaton
                AddHandler Me.MyForm.MouseDown, AddressOf Me.PulsarRaton
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the form and the pressed control to the InterfaceDialogos instance, which handles the
    ''' resize press.
    ''' </summary>
    Private Sub PulsarRaton(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            utilidadResize.PulsarBotonResize(Me.MyForm, sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the mouse data and the sending control to the InterfaceDialogos instance for its
    ''' resize position calculation.
    ''' </summary>
    Private Sub MoverRaton(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            utilidadResize.CalculoPosicionResize(e, sender)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Print Screen"

    Private Sub BotonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotonImprimir.Click
        Try
            ' The print button is hidden during the capture and the dialog, and shown again
            ' afterwards.
            BotonImprimir.Visible = False
            Me.MyForm.Focus()
            Dim tamPantalla As Rectangle = Me.MyForm.Bounds
            ' The bitmap has the size of the form's bounds. CopyFromScreen copies whatever is on
            ' screen at the form's position, including any windows overlapping it.
            Dim imagenPantalla As New Drawing.Bitmap(tamPantalla.Width, tamPantalla.Height, System.Drawing.Imaging.PixelFormat.Format32bppRgb)
            Dim grafico = Graphics.FromImage(imagenPantalla)

            grafico.CopyFromScreen(Me.MyForm.Left, Me.MyForm.Top, 0, 0, tamPantalla.Size, CopyPixelOperation.SourceCopy)
            grafico.Dispose()

            'Mostrar Pantalla a Imprimir
            Dim archivo As String = My.Computer.FileSystem.GetTempFileName
            If My.Computer.FileSystem.FileExists(archivo) Then
                My.Computer.FileSystem.DeleteFile(archivo)
            End If
            imagenPantalla.Save(archivo, Imaging.ImageFormat.Png)
            imagenPantalla.Dispose()

            ' The dialog receives the PNG path and is shown modally, owned by this bar. Disposing
            ' it afterwards frees the form.
            Dim formImpresion As New PrintScreen With {.ArchivoImagen = archivo}
            formImpresion.ShowDialog(Me)
            formImpresion.Dispose()

            BotonImprimir.Visible = True
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
