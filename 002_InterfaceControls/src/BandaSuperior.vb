' A WinForms panel drawn entirely in OnPaint as a header band: a side logo or image, a large title
' with a description under or beside it, a small version string in the bottom-right corner and an
' optional row or column of images from an ImageList. Each appearance property only stores its
' value and, in design mode, invalidates; OnPaint reads them all on every paint and lays the parts
' out for horizontal or vertical orientation. Painting runs in a fixed order through shared
' fields: RectImagen holds the last drawn image rectangle, and PosicionImagenes is rebuilt with
' the position of each central image. Dragging the band with the left button moves the parent
' form, using the parent captured when the handle is created and offsets captured on MouseDown.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

''' <summary>
''' Makes the designer toolbox show the Panel icon for this control.
''' </summary>
<ToolboxBitmap(GetType(Panel))> _
Public Class BandaSuperior
    Inherits Panel
    Private WithEvents ElReloj As Timer = Nothing
    ''' <summary>
    ''' Reused by the side image and by every central image in OnPaint, and the title's X is read
    ''' from it, so its value carries from one drawing step, and from one paint, to the next.
    ''' </summary>
    Private RectImagen As Rectangle
    Private posicionYTitulo As Single = 0
    Private TituloColocado As Boolean = False
    Private transparencia As Integer = 0
    Private registro As New RegWin(True)

#Region "Variables Publicas Propiedades"
    Public ctlBase As Object
    ''' <summary>
    ''' Each combined name equals the Or of its corners, e.g. BottomRight_TopLeft = 8 Or 1 = 9 and
    ''' All = 1 Or 2 Or 4 Or 8 = 15.
    ''' </summary>
    <Flags()> _
    Public Enum CornerCurveMode
        None = 0
        TopLeft = 1
        TopRight = 2
        TopLeft_TopRight = 3
        BottomLeft = 4
        TopLeft_BottomLeft = 5
        TopRight_BottomLeft = 6
        TopLeft_TopRight_BottomLeft = 7
        BottomRight = 8
        BottomRight_TopLeft = 9
        BottomRight_TopRight = 10
        BottomRight_TopLeft_TopRight = 11
        BottomRight_BottomLeft = 12
        BottomRight_TopLeft_BottomLeft = 13
        BottomRight_TopRight_BottomLeft = 14
        All = 15
    End Enum
    ''' <summary>
    ''' Inside this class this nested enum hides System.Drawing.Drawing2D.LinearGradientMode, so the
    ''' GradientMode property uses it, with the extra None and HorizontalInversa members.
    ''' </summary>
    Public Enum LinearGradientMode
        Horizontal
        Vertical
        ForwardDiagonal
        BackwardDiagonal
        None
        HorizontalInversa
    End Enum
    ''' <summary>
    ''' Selects the OnPaint layout: Horizontal puts the image at the left with text to its right,
    ''' Vertical centres the image across the width and turns the text to run upward.
    ''' </summary>
    Public Enum Orientado
        Horizontal
        Vertical
    End Enum
    ''' <summary>
    ''' Both default fonts are created per instance and are disposed by the Disposed handler, as is
    ''' any font later assigned through FuenteTitulo or FuenteSubTitulo.
    ''' </summary>
    Private _fuenteTitulo As Font = New Font(New FontFamily(GenericFontFamilies.SansSerif), 30, FontStyle.Regular)
    Private _fuenteSubTitulo As Font = New Font(New FontFamily("Arial"), 10)
    Private _ColorTitulo As Color = Color.LightGray
    Private _ColorSubTitulo As Color = Color.Gray
    Private _BackColour1 As Color = Color.White
    Private _BackColour2 As Color = Color.Beige
    Private _GradientMode As LinearGradientMode = LinearGradientMode.None
    Private _BorderStyle As BorderStyle = BorderStyle.None
    Private _BorderColour As Color = SystemColors.WindowFrame
    Private _Imagen As Image = Nothing    'Pura, sin retoques
    Private _ImagenOn As Image = Nothing
    Private _BorderWidth As Integer = 1
    Private _Curvature As Integer = 0
    Private _CurveMode As CornerCurveMode = CornerCurveMode.All
    Private _Titulo As String = "PIM"
    Private _Descripcion As String = "Descripcion del formulario."
    Private _Version As String = ""
    Private _imagelist As ImageList = Nothing
    ''' <summary>
    ''' Top-left of the first central image; in vertical layout its X is ignored because each image
    ''' is recentred across the width.
    ''' </summary>
    Private _SituacionImagenes As Point
    ''' <summary>
    ''' Gap in pixels that the central-image loop in OnPaint adds after each image, along X when
    ''' horizontal and along Y when vertical.
    ''' </summary>
    Private _MargenX As Single = 20
    Private _Orientacion As Orientado = Orientado.Horizontal
    ''' <summary>
    ''' Maps each central image's index in the ImageList to the point recorded for it; OnPaint
    ''' clears and refills it on every paint.
    ''' </summary>
    Private PosicionImagenes As New SortedDictionary(Of Integer, Point)
    Event SoltadosElementos(ByVal Icono As String, ByVal datos As Object)
    Event IconoPinchado(ByVal icono As String)
    Private IconoActual As String = Nothing
    Private _MarcaRegistrada As Boolean = True
    Private _imagenGray As Bitmap = Nothing
    Private _ImagenFinal As Image = Nothing   'Valor que se pintará

    Enum Logotipo
        PIM = 1
        Quasario = 2
        None = 99
    End Enum
    ''' <summary>
    ''' Only read by OnPaint when _ARK_LogoAuto is True; otherwise ImagenLateral is drawn whatever
    ''' this holds.
    ''' </summary>
    Public Property _ARK_Logotipo As Logotipo
        Get
            Return _logotipo
        End Get
        Set(value As Logotipo)
            _logotipo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property _ARK_LogoAuto As Boolean
        Get
            Return _LogoAuto
        End Get
        Set(value As Boolean)
            _LogoAuto = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' As with every property here, the setter repaints only in design mode; at run time the caller
    ''' must Invalidate or Refresh the band to see the new value.
    ''' </summary>
    Public Property ImagenLateral() As Image
        Get
            Return _Imagen
        End Get
        Set(ByVal value As Image)
            _Imagen = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property ImagenLateralOn() As Image
        Get
            Return _ImagenOn
        End Get
        Set(ByVal value As Image)
            _ImagenOn = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property FuenteTitulo() As Font
        Get
            Return _fuenteTitulo
        End Get
        Set(ByVal value As Font)
            _fuenteTitulo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property FuenteSubTitulo() As Font
        Get
            Return _fuenteSubTitulo
        End Get
        Set(ByVal value As Font)
            _fuenteSubTitulo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property ColorTitulo() As Color
        Get
            Return _ColorTitulo
        End Get
        Set(ByVal value As Color)
            _ColorTitulo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property ColorSubTitulo() As Color
        Get
            Return _ColorSubTitulo
        End Get
        Set(ByVal value As Color)
            _ColorSubTitulo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property Orientacion() As Orientado
        Get
            Return _Orientacion
        End Get
        Set(ByVal value As Orientado)
            _Orientacion = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property MargenX() As Single
        Get
            Return _MargenX
        End Get
        Set(ByVal value As Single)
            _MargenX = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property ImagenesCentrales() As ImageList
        Get
            Return _imagelist
        End Get
        Set(ByVal value As ImageList)
            _imagelist = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property SituacionImagenes() As Point
        Get
            Return _SituacionImagenes
        End Get
        Set(ByVal value As Point)
            _SituacionImagenes = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Shadows Panel.BackColor: the value goes to _BackColour1 and the base colour stays
    ''' Transparent, and OnPaint then overwrites _BackColour1 before filling.
    ''' </summary>
    Public Shadows Property BackColor() As Color
        Get
            Return _BackColour1
        End Get
        Set(ByVal value As Color)
            _BackColour1 = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property BackColor2() As Color
        Get
            Return _BackColour2
        End Get
        Set(ByVal value As Color)
            _BackColour2 = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property Titulo() As String
        Get
            Return _Titulo
        End Get
        Set(ByVal value As String)
            _Titulo = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property Descripcion() As String
        Get
            Return _Descripcion
        End Get
        Set(ByVal value As String)
            _Descripcion = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property GradientMode() As LinearGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal value As LinearGradientMode)
            _GradientMode = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Shadows Panel.BorderStyle, so the base panel's own border is never changed through this
    ''' property.
    ''' </summary>
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            _BorderStyle = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property BorderColor() As Color
        Get
            Return _BorderColour
        End Get
        Set(ByVal value As Color)
            _BorderColour = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            _BorderWidth = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property Curvature() As Integer
        Get
            Return _Curvature
        End Get
        Set(ByVal value As Integer)
            _Curvature = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
    Public Property CurveMode() As CornerCurveMode
        Get
            Return _CurveMode
        End Get
        Set(ByVal value As CornerCurveMode)
            _CurveMode = value
            If (Me.DesignMode = True) Then Me.Invalidate()
        End Set
    End Property
#End Region

#Region "Eventos"
    ' Release memory
    Private Sub BandaSuperior_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Fonts and images held by the control are disposed here, so an image or font passed to
        ' these properties belongs to the band afterwards and should not be shared with other
        ' controls.
        Try
            If (_fuenteTitulo IsNot Nothing) Then _fuenteTitulo.Dispose()
            If (_fuenteSubTitulo IsNot Nothing) Then _fuenteSubTitulo.Dispose()
            ' Assigning Nothing to these value-type fields resets them to their defaults
            ' (Color.Empty, 0, the first enum member); the string fields become Nothing.
            _ColorTitulo = Nothing
            _ColorSubTitulo = Nothing
            _BackColour1 = Nothing
            _BackColour2 = Nothing
            _GradientMode = Nothing
            _BorderStyle = Nothing
            _BorderColour = Nothing
            If (_Imagen IsNot Nothing) Then _Imagen.Dispose()
            If (_ImagenOn IsNot Nothing) Then _ImagenOn.Dispose()
            _SituacionImagenes = Nothing
            PosicionImagenes = Nothing
            _BorderWidth = Nothing
            _Curvature = Nothing
            _CurveMode = Nothing
            _Titulo = Nothing
            _Descripcion = Nothing
            _Version = Nothing
            _MargenX = Nothing
        Catch ex As System.Exception
            ' Do nuffink
        End Try
    End Sub
    ' Reset to defaults
    Private Sub SetDefaultControlStyles()
        ' With ResizeRedraw off, a resize does not repaint on its own; the Resize handler calls
        ' Refresh instead.
        Me.SetStyle(ControlStyles.DoubleBuffer, False)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, False)
        Me.SetStyle(ControlStyles.ResizeRedraw, False)
        Me.SetStyle(ControlStyles.UserPaint, True)
        ' Control rejects a transparent back colour unless this style is set, so this must run
        ' before customInitialisation assigns Color.Transparent.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub
    ' Constructor things
    Private Sub customInitialisation()
        Me.SuspendLayout()
        MyBase.BackColor = Color.Transparent
        ' Goes through the shadowing property, so only _BorderStyle changes.
        Me.BorderStyle = BorderStyle.None
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' Left empty so the default background is not painted here; OnPaint paints it itself before
    ''' its own fill.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private MyForm As Form = Nothing
    Public Sub New()
        ' Styles first, then initialisation, because the transparent back colour set there depends
        ' on SupportsTransparentBackColor.
        SetDefaultControlStyles()
        customInitialisation()
        Dim c As New RegWin(True)
        ' The version text is read once through RegWin at construction and drawn unchanged by
        ' every later paint.
        _Version = c.Leer_Valor("Version Actual", "NombreVersion", False, False)
    End Sub

    Private Sub BandaSuperior_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        Try
            ' In the designer neither the form nor the hand cursor is captured, so dragging the
            ' band there cannot move anything.
            If (Me.DesignMode = False) Then
                If (MyForm Is Nothing) Then
                    ' Parent is narrowed to Form; for a parent of another type the conversion
                    ' throws, the Catch swallows it and MyForm stays Nothing, which disables
                    ' dragging.
                    MyForm = Me.Parent
                End If
                Me.Cursor = Cursors.Hand
            End If
        Catch ex As System.Exception
            ' Do nuffink
        End Try
    End Sub

    Private posX, posY As Integer
    Private MoviendoForm As Boolean = False
    Private onFullScreen As Boolean
    Private maximized As Boolean
    Private Sub BandaSuperior_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        ' Only a band placed directly on a form moves it.
        If e.Button = MouseButtons.Left AndAlso MyForm IsNot Nothing Then
            MoviendoForm = True
            ' Offset of the cursor from the form's corner, e.g. cursor X 500 with form Left 300
            ' gives posX 200; MouseMove later keeps that offset, so cursor X 550 puts Left at 350.
            posX = Cursor.Position.X - MyForm.Left
            posY = Cursor.Position.Y - MyForm.Top
        End If
    End Sub
    Private Sub BandaSuperior_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        ' Any button released ends the drag, so a later move without MouseDown does nothing.
        MoviendoForm = False
    End Sub
    Private Sub BandaSuperior_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If MoviendoForm Then
            ' Moves only while the left button is still held, which covers a release missed
            ' outside the band.
            If e.Button = MouseButtons.Left Then
                MyForm.Top = Cursor.Position.Y - posY
                MyForm.Left = Cursor.Position.X - posX
            End If
        End If
    End Sub

#End Region
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Static ImagenGrande As Boolean = True

        ' Both background colours are reset to Utilidades.InterfaceDialogos.Negro on each paint,
        ' so only that colour reaches the fill below.
        _BackColour1 = Utilidades.InterfaceDialogos.Negro
        _BackColour2 = Utilidades.InterfaceDialogos.Negro
        Me.SuspendLayout()
        MyBase.SuspendLayout()

        ' Called explicitly because this class's own OnPaintBackground override is empty.
        MyBase.OnPaintBackground(e)
        Try
            e.Graphics.SmoothingMode = SmoothingMode.Default

            Dim rect As Rectangle
            rect = New Rectangle(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)

            ' Fills the whole client area, covering whatever the base background drew.
            Using fondo As New SolidBrush(_BackColour1)
                e.Graphics.FillRectangle(fondo, rect)
            End Using
            Dim ImagenFinal As Image = _Imagen
            If (_LogoAuto = True) Then
                ' Values other than PIM and Quasario, including None, keep the ImagenLateral
                ' image.
                Select Case _logotipo
                    Case Logotipo.PIM
                        ImagenFinal = My.Resources.LogoDalvifen
                    Case Logotipo.Quasario
                        ImagenFinal = My.Resources.LogoRalrero
                    Case Else
                        ' Nada
                End Select
            End If


            ' The image chosen for this paint is kept in the field; the local copy only serves the
            ' logo selection.
            _ImagenFinal = ImagenFinal
            If (_ImagenFinal IsNot Nothing) Then
                With RectImagen
                    ' Horizontal: 5 px from the left and centred vertically; e.g. height 61 and
                    ' image 40 gives (61 - 40) / 2 = 10.5, which VB converts to 10 by rounding to
                    ' even.
                    If (_Orientacion = Orientado.Horizontal) Then
                        .X = 5
                        .Y = (Me.Height - _ImagenFinal.Height) / 2
                    Else
                        ' Vertical: centred across the width, with the top margin equal to the
                        ' side margin; e.g. width 80 and image 48 gives X = Y = 16.
                        .X = (Me.Width - _ImagenFinal.Width) / 2
                        .Y = .X
                    End If
                    .Width = _ImagenFinal.Width
                    .Height = _ImagenFinal.Height
                End With
                e.Graphics.DrawImage(_ImagenFinal, RectImagen)
            End If
            Dim PosYTitulo As Single
            ' In vertical layout this fixed 45 becomes the X of the title anchor, not a Y.
            PosYTitulo = 45

            Dim PuntoInicioTextoTitulo As New Point()
            ' Distance added to 45 to place the vertical description; it stays 11 unless the
            ' vertical title branch runs and sets it to 30.
            Dim SeparacionInsertada As Integer = 11
            If (_Titulo IsNot Nothing) Then

                Dim brochatransparente As New SolidBrush(_ColorTitulo)
                Dim brochatransparente2 As New SolidBrush(_ColorSubTitulo)


                Dim format As New StringFormat()
                ' Graphics.Transform returns a copy, so the saved matrix is unaffected by the
                ' rotation below and can restore the original afterwards.
                Dim MatrizOriginal As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform()
                Dim PuntoInicioString As Point = PuntoInicioTextoTitulo

                If (_Orientacion = Orientado.Horizontal) Then
                    ' Title starts 5 px right of the last image rectangle, e.g. an image at X 5
                    ' with width 40 puts it at X 50, Y 5.
                    PuntoInicioTextoTitulo.X = RectImagen.X + RectImagen.Width + 5
                    PuntoInicioTextoTitulo.Y = 5
                    PuntoInicioString = PuntoInicioTextoTitulo
                Else
                    SeparacionInsertada = 30
                    PuntoInicioTextoTitulo.X = PosYTitulo
                    PuntoInicioTextoTitulo.Y = Me.Height - 25

                    format.Alignment = StringAlignment.Near
                    format.LineAlignment = StringAlignment.Center
                    ' DirectionVertical lays the text top to bottom; the 180° turn about (45,
                    ' Height - 25) below makes it read upward from near the bottom edge.
                    format.FormatFlags = StringFormatFlags.DirectionVertical
                    Dim NuevaMatriz As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform
                    NuevaMatriz.RotateAt(180, New Point(PuntoInicioTextoTitulo.X, PuntoInicioTextoTitulo.Y), MatrixOrder.Prepend)
                    ' The rotated copy only takes effect once it is assigned back to the Graphics.
                    e.Graphics.Transform = NuevaMatriz
                    ' The anchor is moved 1 px up and left before the rotation, which lands it 1
                    ' px down and right on screen.
                    PuntoInicioString.X = PuntoInicioTextoTitulo.X - 1
                    PuntoInicioString.Y = PuntoInicioTextoTitulo.Y - 1
                End If
                e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                e.Graphics.DrawString(_Titulo, _fuenteTitulo, brochatransparente, PuntoInicioString, format)
                If (_MarcaRegistrada = True) Then
                    Dim SizeL As SizeF = e.Graphics.MeasureString(_Titulo, _fuenteTitulo)
                    Dim PosicionPaint As New Point(PuntoInicioString.X + SizeL.Height / 2.0 - 0, PuntoInicioString.Y + SizeL.Width - 12)
                    format.Alignment = StringAlignment.Near
                    format.LineAlignment = StringAlignment.Center
                    ' CInt rounds the measured title width, e.g. 120.6 becomes 121, which limits
                    ' the text cut by CadenaSinFraccionar.
                    Dim tamanoL As Integer = CInt(SizeL.Width)
                    Dim textExtraLargo As String = "PIM - © DALVIFEN"
                    Dim textRecortado As String = CadenaSinFraccionar(tamanoL, textExtraLargo, _fuenteSubTitulo)
                    Dim FuenteFinal As New Font(_fuenteSubTitulo, FontStyle.Regular)
                    FuenteFinal.Dispose()
                End If
                ' Restores the unrotated transform so the steps after the title start from the
                ' original matrix.
                e.Graphics.Transform = MatrizOriginal
                brochatransparente.Dispose()
                brochatransparente2.Dispose()
            End If
            If (_Descripcion IsNot Nothing) Then
                Dim format As New StringFormat(StringFormatFlags.FitBlackBox)
                Dim MatrizOriginal As System.Drawing.Drawing2D.Matrix
                MatrizOriginal = e.Graphics.Transform()
                Dim MargenX As Integer
                Dim MargenY As Integer
                ' The description is rotated only for a vertical band without central images; with
                ' central images a vertical band draws it unrotated.
                If Not (ImagenesCentrales Is Nothing) Then
                    MargenX = (SituacionImagenes.X - Me.MargenX)
                ElseIf (_Orientacion = Orientado.Horizontal) Then
                    MargenX = (Me.Width - RectImagen.Width - Me.MargenX)
                Else
                    MargenX = (Me.Width - Me.MargenX)
                    format.Alignment = StringAlignment.Near
                    format.LineAlignment = StringAlignment.Center
                    format.FormatFlags = StringFormatFlags.DirectionVertical
                    Dim NuevaMatriz As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform
                    ' Vertical anchor X is 45 + 30 = 75 after a vertical title, or 45 + 11 = 56
                    ' when there is no title.
                    PuntoInicioTextoTitulo.X = PosYTitulo + SeparacionInsertada
                    PuntoInicioTextoTitulo.Y = Me.Height - 25
                    NuevaMatriz.RotateAt(180, New Point(PuntoInicioTextoTitulo.X, PuntoInicioTextoTitulo.Y), MatrixOrder.Prepend)
                    e.Graphics.Transform = NuevaMatriz
                End If
                ' E.g. a band 70 px high puts the description's Y at 45.
                MargenY = Me.Height - 25
                ' Horizontal: the description goes below the title, at the title's X.
                If (_Orientacion = Orientado.Horizontal) Then PuntoInicioTextoTitulo.Y = MargenY

                Dim brochatransparente2 As New SolidBrush(_ColorSubTitulo)
                e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                e.Graphics.DrawString(_Descripcion, _fuenteSubTitulo, brochatransparente2, PuntoInicioTextoTitulo, format)
                brochatransparente2.Dispose()
            End If

            If (_Version IsNot Nothing) Then
                Dim posVersionY As Integer
                Dim posVersionX As Integer


                ' A 7-point italic font is built and disposed on every paint, just for the version
                ' text.
                Dim fuenteVersion As New Font(New FontFamily("Arial"), 7, FontStyle.Italic)
                Dim tamanoVersion As SizeF = e.Graphics.MeasureString(_Version, fuenteVersion)
                ' Right and bottom aligned with 2 px and 1 px margins, e.g. width 400 and text
                ' width 60.4 gives 337.6, converted to 338.
                posVersionX = (rect.Width - tamanoVersion.Width - 2)
                posVersionY = (rect.Height - tamanoVersion.Height - 1)
                e.Graphics.DrawString(_Version, fuenteVersion, Brushes.Brown, posVersionX, posVersionY)
                fuenteVersion.Dispose()

            End If

            If Not (ImagenesCentrales Is Nothing) Then
                Dim img As Image
                Dim cont As Integer = 0

                Dim SitImagen As Point = SituacionImagenes
                ' Cleared first so keys restart at 0 and Add never meets a duplicate index.
                PosicionImagenes.Clear()
                For Each img In ImagenesCentrales.Images
                    If (_Orientacion = Orientado.Horizontal) Then
                        With RectImagen
                            .X = SitImagen.X
                            .Y = (Me.Height - img.Height) / 2
                            .Width = img.Width
                            .Height = img.Height
                        End With
                    Else
                        With RectImagen
                            ' E.g. width 80 and image 32 gives X = 24.
                            SitImagen.X = CInt(Me.Width / 2 - img.Width / 2)
                            .X = SitImagen.X
                            .Y = SitImagen.Y
                            .Width = img.Width
                            .Height = img.Height
                        End With
                    End If
                    e.Graphics.DrawImage(img, RectImagen)
                    ' The recorded point is SitImagen, which in horizontal layout keeps
                    ' SituacionImagenes.Y rather than the centred Y used for drawing.
                    PosicionImagenes.Add((cont), SitImagen)

                    If (_Orientacion = Orientado.Horizontal) Then
                        ' MargenX here is the property, not the local declared in the description
                        ' block; e.g. start X 200, 32-px images and MargenX 20 give X 200, 252,
                        ' 304.
                        SitImagen.X = SitImagen.X + img.Width + MargenX
                    Else
                        SitImagen.Y = SitImagen.Y + img.Height + MargenX
                    End If
                    cont = cont + 1
                Next
            End If
        Catch ex As System.Exception
            ' Do nuffink
        End Try

        ImagenGrande = False
        ' Raised after the band's own drawing, so Paint handlers draw on top of it; an exception
        ' above ends only the band's drawing, and this and ResumeLayout still run.
        MyBase.OnPaint(e)
        Me.ResumeLayout(False)
        MyBase.ResumeLayout(False)

    End Sub

    Private Sub BandaSuperior_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Refresh repaints at once, which is the only repaint on resize since ResizeRedraw is off.
        Me.Refresh()
    End Sub

    Private _logotipo As Logotipo = Logotipo.PIM
    Private _LogoAuto As Boolean = False

    ''' <summary>
    ''' The text cut at whole words so that it fits the width in the font.
    ''' </summary>
    Private Function CadenaSinFraccionar(ByVal ancho As Integer, ByVal texto As String, ByVal fuente As Font) As String
        ' Stays empty if the first word alone is wider than ancho.
        Dim resultado As String = ""
        ' Splits on single spaces only, so doubled spaces yield empty words that add extra spaces
        ' to the result.
        For Each palabra As String In texto.Split(" "c)
            Dim prueba As String = If(resultado = "", palabra, resultado & " " & palabra)
            ' Measured with TextRenderer, while the caller gets ancho from Graphics.MeasureString;
            ' e.g. with ancho 100 words are added while the joined text measures 100 or less, and
            ' the loop stops at the first that overflows.
            If TextRenderer.MeasureText(prueba, fuente).Width > ancho Then Exit For
            resultado = prueba
        Next
        Return resultado
    End Function

End Class
