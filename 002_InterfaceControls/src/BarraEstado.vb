''' <summary>
''' A status bar panel that docks to the bottom of its form. It paints a flat background, an
''' optional sizing-grip image at the right edge and an optional web address at the left, and it
''' hosts up to three buttons on the right. The buttons are built once when the handle is created.
''' PosicionoControles then lays them out, first at creation and again on each client-size change
''' once ControlCreado is set. Each button click becomes a BarraSuperior.BotonMarcado value reported
''' through BotonPinchado. The address hit area is measured during painting and shared with the
''' mouse handlers, which use it to track hover and to open the address on click.
''' </summary>
Public Class BarraEstado
    Inherits Panel


#Region "Event"
    ''' <summary>
    ''' Subscribers receive which button was pressed: Ok for Aceptar, Salir for Cancelar and Otros
    ''' for Guardar.
    ''' </summary>
    Public Delegate Sub BotonPinchadoEventHandler(ByVal boton As InterfaceControls.BarraSuperior.BotonMarcado)
#End Region

#Region "Variables"
    ''' <summary>
    ''' The buttons are created in HandleCreated, and WithEvents connects the Click handlers below
    ''' as soon as each one is assigned.
    ''' </summary>
    Private WithEvents Aceptar As Button = Nothing
    Private WithEvents Cancelar As Button = Nothing
    Private WithEvents Guardar As Button = Nothing
    ''' <summary>
    ''' This height is forced on every handle creation and also places the grip vertically: with 28,
    ''' the grip top is at 28 - 20 = 8.
    ''' </summary>
    Private AlturaBarra As Integer = 28
    ''' <summary>
    ''' This width is reserved at the right edge for the grip when SizingGrip is on, and the grip
    ''' image itself is drawn 16 by 16.
    ''' </summary>
    Private tamañoGrip As Integer = 20

    Private GlobalFont As FontFamily
    ''' <summary>
    ''' This is set only after the buttons exist, so ClientSizeChanged never runs the layout against
    ''' buttons that are still Nothing.
    ''' </summary>
    Private ControlCreado As Boolean = False
    Private RecuadroWeb As Rectangle = New Rectangle()
    Private web As String = ""
    ''' <summary>
    ''' This is true while the pointer is over RecuadroWeb, so leaving the area triggers one repaint
    ''' instead of one on every mouse move.
    ''' </summary>
    Private overWeb As Boolean = False
    Public Event BotonPinchado As BotonPinchadoEventHandler
    Private _showName As Boolean = True
    Private _checkProteccion As Boolean = True
    Private formulario As Form = Nothing
    Private MargenLateral As Integer = 22
    ''' <summary>
    ''' MargenToBotones is the gap left of each placed button, and MargenSupBotones is the top
    ''' offset used for every button.
    ''' </summary>
    Private MargenToBotones As Integer = 2
    Private MargenSupBotones As Integer = 0
#End Region

#Region "Properties"

    ''' <summary>
    ''' This text is painted at the left and opened on click; the empty default gives a zero-width
    ''' hit area.
    ''' </summary>
    Public Property PaginaWeb As String
        Get
            Return _paginaWeb
        End Get
        Set(value As String)
            _paginaWeb = value
        End Set
    End Property
    Private _paginaWeb As String = ""


    ''' <summary>
    ''' The setter also changes BackColor, but OnPaint fills the whole client area with this value,
    ''' so this is the color that shows.
    ''' </summary>
    Public Property BackColorPanel As Color
        Get
            Return _backcolorPanel
        End Get
        Set(value As Color)
            _backcolorPanel = value
            Me.BackColor = value
        End Set
    End Property
    Private _backcolorPanel As Color
    Public Property BackColorOnPanel As Color
        Get
            Return _backcolorOnPanel
        End Get
        Set(value As Color)
            _backcolorOnPanel = value
        End Set
    End Property
    Private _backcolorOnPanel As Color

    Public Property CopyRight() As String
        Get
            Return _CopyRight
        End Get
        Set(ByVal value As String)
            _CopyRight = value
        End Set
    End Property
    Private _CopyRight As String = "Talbeto|solvaTix"

    ' variable para controlar si se muestra el sizer
    Private _sizeGrip As Boolean = True

    ''' <summary>
    ''' In design mode the handle is recreated so HandleCreated runs again and re-lays out the
    ''' buttons; at run time the change applies on the next resize.
    ''' </summary>
    Public Property _ARK_ShowBotonGuardar As Boolean
        Get
            Return _showGuardar
        End Get
        Set(ByVal value As Boolean)
            _showGuardar = value
            If Me.DesignMode Then RecreateHandle()
        End Set
    End Property
    Private _showGuardar As Boolean = False

    ''' <summary>
    ''' OnPaint reads this on each paint, and hiding it empties RecuadroWeb so clicks stop opening
    ''' the address.
    ''' </summary>
    Public Property _ARK_ShowPaginaweb As Boolean
        Get
            Return _showWeb
        End Get
        Set(ByVal value As Boolean)
            _showWeb = value
            If Me.DesignMode Then RecreateHandle()
        End Set
    End Property
    Private _showWeb As Boolean = True

    Public Property _ARK_ShowBotonAceptar As Boolean
        Get
            Return _showAceptar
        End Get
        Set(ByVal value As Boolean)
            _showAceptar = value
            If Me.DesignMode Then RecreateHandle()
        End Set
    End Property
    Private _showAceptar As Boolean = True

    Public Property _ARK_ShowBotoncancelar As Boolean
        Get
            Return _showCancelar
        End Get
        Set(ByVal value As Boolean)
            _showCancelar = value
            If Me.DesignMode Then RecreateHandle()
        End Set
    End Property
    Private _showCancelar As Boolean = True

    ''' <summary>
    ''' Both OnPaint and PosicionoControles read this, but setting it triggers neither a repaint nor
    ''' a layout by itself.
    ''' </summary>
    Public Property SizingGrip() As Boolean
        Get
            Return _sizeGrip
        End Get
        Set(ByVal value As Boolean)
            _sizeGrip = value
        End Set
    End Property
    Public Property _ARK_ShowNameProgram() As Boolean
        Get
            Return _showName
        End Get
        Set(ByVal value As Boolean)
            _showName = value
        End Set
    End Property


#End Region

#Region "Métodos y Funciones"

    ''' <summary>
    ''' Disposes each button only if it was created, which covers a bar whose handle never existed.
    ''' </summary>
    Private Sub BarraEstado_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Try
            If Guardar IsNot Nothing Then Guardar.Dispose()
            If Cancelar IsNot Nothing Then Cancelar.Dispose()
            If Aceptar IsNot Nothing Then Aceptar.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Metodos que se lanzan con la carga del formuario.</summary>
    Public Sub New()
        Try
            ' Double buffering with AllPaintingInWmPaint and UserPaint routes all drawing through
            ' OnPaint, and ResizeRedraw repaints on every resize so the grip follows the right
            ' edge.
            SetStyle(ControlStyles.DoubleBuffer, True)
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            SetStyle(ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)

            SuspendLayout()

            ' This color only covers the time before the handle exists, because HandleCreated sets
            ' it again.
            BackColor = InterfaceControls.Utilidades.InterfaceDialogos.Negro

            BorderStyle = BorderStyle.None

            ResumeLayout(False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This can run more than once, for example after the design-time setters recreate the handle,
    ''' so the buttons are created only when Nothing while styling and layout are reapplied each
    ''' time.
    ''' </summary>
    Private Sub BarraEstado_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

        Try

            Me.GlobalFont = Utilidades.InterfaceDialogos.getGlobalFont(Me)


            Font = New Font(Me.GlobalFont, 9, FontStyle.Bold)

            Me.BackColor = InterfaceControls.Utilidades.InterfaceDialogos.Negro
            Me.ForeColor = Color.White
            Me.Height = AlturaBarra


            ' Si el control ya esta creado no volvemos acrearlo.
            If Guardar Is Nothing Then
                Guardar = New Button

                Guardar.Image = My.Resources.Saveas
                Guardar.AutoSize = True

                ' The buttons start hidden, and PosicionoControles decides their visibility from
                ' the _show flags.
                Guardar.Visible = False
                Guardar.Text = "Guardar"

                Guardar.BackColor = InterfaceControls.Utilidades.InterfaceDialogos.Negro
                Me.Controls.Add(Guardar)

            End If

            If Cancelar Is Nothing Then
                Cancelar = New Button
                Cancelar.Visible = False
                Cancelar.AutoSize = True
                Cancelar.Text = "Cancelar"

                Cancelar.Image = My.Resources.Cancelar
                Me.Controls.Add(Cancelar)
            End If

            If Aceptar Is Nothing Then
                Aceptar = New Button

                Aceptar.Visible = False
                Aceptar.AutoSize = True
                Aceptar.Text = "Aceptar"

                Aceptar.Image = My.Resources.aceptar
                Me.Controls.Add(Aceptar)
            End If

            ' This shared styling is reapplied on every handle creation. With AutoSize on, 80 by
            ' 26 acts as a minimum that the text and image can grow past.
            Dim botones As New List(Of Button)
            botones.Add(Guardar)
            botones.Add(Cancelar)
            botones.Add(Aceptar)

            For Each boton As Button In botones
                boton.Cursor = Cursors.Hand
                boton.AccessibleRole = AccessibleRole.PushButton
                boton.FlatStyle = FlatStyle.Flat
                boton.FlatAppearance.BorderSize = 0
                boton.FlatAppearance.MouseOverBackColor = InterfaceControls.Utilidades.InterfaceDialogos.Azul
                boton.Size = New Size(80, 26)
                boton.TextAlign = ContentAlignment.MiddleCenter
                boton.ImageAlign = ContentAlignment.MiddleCenter
                boton.TextImageRelation = TextImageRelation.ImageBeforeText
            Next

            ' Docking to the bottom makes the width follow the parent, and the height is
            ' reasserted afterward.
            Me.Dock = DockStyle.Bottom
            Me.Height = AlturaBarra

            ControlCreado = True

            PosicionoControles()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Left empty so the base class does not paint the background separately, because OnPaint fills
    ''' it itself.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Me.SuspendLayout()
        SuspendLayout()
        MyBase.OnPaintBackground(e)
        Try
            'PAINT DE FONDO

            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default

            Dim contenedor As New Rectangle(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

            Dim br As New SolidBrush(_backcolorPanel)
            e.Graphics.FillRectangle(br, contenedor)
            br.Dispose()

            'Paint sizeGrip

            If _sizeGrip Then
                ' With Width 600 and tamañoGrip 20, the grip is drawn at x = 582, y = 8, size 16
                ' by 16.
                Dim gripRectangle As New Rectangle(Me.ClientRectangle.Width - (tamañoGrip - 2), AlturaBarra - 20, tamañoGrip - 4, tamañoGrip - 4)
                e.Graphics.DrawImage(My.Resources.Sizing, gripRectangle)

            End If

            'NOMBRE
            Dim sf As New StringFormat()

            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center

            Dim FontNomb As New Font("Arial", 8, FontStyle.Bold)

            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

            br = New SolidBrush(Color.FromArgb(188, 192, 196))

            If _showWeb Then
                ' The text is measured with the same font used to draw it, so the hit area width
                ' matches the painted text.
                Dim tamañoWeb As SizeF = e.Graphics.MeasureString(PaginaWeb, FontNomb)
                ' RecuadroWeb is the hit area for hover and click, measured while the address is
                ' painted. Before the first paint, and while it is hidden, it is empty.
                RecuadroWeb = New Rectangle(5, 0, CInt(tamañoWeb.Width), Me.Height)
                ' The anchor is the vertical middle (28 / 2 = 14), and LineAlignment Center
                ' centers the text on it.
                e.Graphics.DrawString(PaginaWeb, FontNomb, br, New Point(5, CInt(Me.Height / 2)), sf)
            Else
                RecuadroWeb = Rectangle.Empty
            End If

            FontNomb.Dispose()
            br.Dispose()
            sf.Dispose()

        Catch
        End Try

        Me.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Private Sub BarraEstado_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            ' Size changes can arrive before HandleCreated has built the buttons, so layout waits
            ' until then.
            If ControlCreado = False Then Exit Sub 'Para que no de problemas
            PosicionoControles()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Lays the buttons out right to left, left of the grip when it is shown, and hides those not
    ''' shown. Cancelar and Aceptar each go one button width plus MargenToBotones to the left of the
    ''' previous one. Example with 80-wide buttons, Width 600, grip on and Guardar hidden: Cancelar
    ''' at 580-82=498, Aceptar at 498-82=416.
    ''' </summary>
    Private Sub PosicionoControles()
        Try
            'Coger tamaño maximo
            Dim tamaño As Integer = Me.Width
            ' The grip width is reserved first, so the rightmost button ends left of the grip.
            If _sizeGrip Then
                tamaño = tamaño - tamañoGrip

            End If

            ' Guardar goes rightmost: with Width 600, the grip on and an 80-wide button, it sits
            ' at 580 - 80 - 2 = 498.
            If _showGuardar Then
                Dim pG As Point = New Point(tamaño - Guardar.Width - MargenToBotones, MargenSupBotones)
                ' Location is assigned only when it differs, which avoids a needless move on each
                ' resize.
                If Not (pG.Equals(Guardar.Location)) Then
                    Guardar.Location = pG
                End If
                ' tamaño becomes the left edge of the placed button, so the next one lands to its
                ' left, and hidden buttons take no space.
                tamaño = Guardar.Location.X
                Guardar.Visible = True
            Else
                Guardar.Visible = False
            End If

            If _showCancelar Then
                ' Cancelar
                Dim pC As Point = New Point(tamaño - (Cancelar.Width + MargenToBotones), MargenSupBotones)
                If Not (pC.Equals(Cancelar.Location)) Then
                    Cancelar.Location = pC
                End If
                tamaño = Cancelar.Left
                Cancelar.Visible = True
            Else
                Cancelar.Visible = False
            End If

            If _showAceptar Then
                ' Aceptar
                Dim pA As Point = New Point(tamaño - (Aceptar.Width + MargenToBotones), MargenSupBotones)
                If Not (pA.Equals(Aceptar.Location)) Then
                    Aceptar.Location = pA
                End If
                tamaño = Aceptar.Left
                Aceptar.Visible = True
            Else
                Aceptar.Visible = False
            End If

        Catch
        End Try
    End Sub

    ''' <summary>Botón Aceptar, reporta estado</summary>
    Private Sub AceptarClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aceptar.Click
        RaiseEvent BotonPinchado(BarraSuperior.BotonMarcado.Ok)
    End Sub

    ''' <summary>Botón Cancelar, reporta estado</summary>
    Private Sub CancelarClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelar.Click
        RaiseEvent BotonPinchado(BarraSuperior.BotonMarcado.Salir)
    End Sub

    Private Sub GuardarClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Guardar.Click
        ' Guardar reports Otros, because BotonMarcado has no value specific to saving.
        RaiseEvent BotonPinchado(BarraSuperior.BotonMarcado.Otros)
    End Sub

    Private Sub BarraEstado_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Invalidate(True) repaints the bar and its child buttons on each move inside the area.
        If (RecuadroWeb.Contains(e.Location)) Then
            overWeb = True
            Me.Invalidate(True)
        Else
            If (overWeb) Then
                overWeb = False
                Me.Invalidate(True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Leaving the bar sends no further MouseMove events, so the hover state has to be cleared
    ''' here.
    ''' </summary>
    Private Sub BarraEstado_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        If (overWeb) Then
            overWeb = False
            Me.Invalidate(True)
        End If
    End Sub

    Private Sub BarraEstado_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        ' When the address is hidden or not yet painted, RecuadroWeb is empty and a click opens
        ' nothing; otherwise the address is started with the http scheme prefixed.
        If (RecuadroWeb.Contains(e.Location)) Then
            'abrir web

            System.Diagnostics.Process.Start("http://" & PaginaWeb)

        End If
    End Sub

#End Region
End Class
