' Turns a Button into either an icon label or a clickable icon button, chosen by _ARK_TipoControl,
' with the icon chosen by _ARK_FormaControl. Actualizar maps the icon kind to a resource image
' and, for some kinds, to a second hover image. It runs at construction, on handle creation and
' whenever the type changes at run time. The mouse handlers then swap between the two images, and
' either switch a label's text between Negro and AzulLabel or switch a button's cursor between
' hand and default.
Imports System.Drawing.Drawing2D
Imports InterfaceControls.Utilidades
Imports System.ComponentModel

Public Class LabelMensaje
    Inherits Button

#Region "Enum"
    Public Enum Forma
        Advertencia = 0
        Errata = 1
        SinImagen = 2
        Salvar = 3
        informacion = 4
        eliminar = 5
        herramientas = 6
        AutoCAD = 7
        Nuevo = 8
        fuentes = 9
        Casita = 10
        Checked_On = 11
        Checked_off = 12
        vaciar = 14
        selPuntoInterno = 15
        selPorPuntos = 16
        selContornos = 17
        abrir = 18

    End Enum
    Public Enum Tipo
        Boton = 0
        Mensaje = 1
    End Enum
#End Region
#Region "Propiedades"

    ''' <summary>
    ''' At run time the setter only stores the value, so the new icon appears the next time
    ''' Actualizar runs, such as on handle creation or when _ARK_TipoControl is set. In the designer
    ''' it repaints and refreshes at once.
    ''' </summary>
    <Category("_anea"), DefaultValue(GetType(Forma), "formato del control.")>
    Public Property _ARK_FormaControl As Forma
        Get
            Return _forma
        End Get
        Set(value As Forma)
            _forma = value
            If Me.DesignMode Then
                Me.Invalidate() : Actualizar()
            End If
        End Set
    End Property

    <Category("_anea"), DefaultValue(GetType(Boolean), "si el control es fantasma o no..")> Public Property _ARK_Fantasma As Boolean
        Get
            Return _Fantasma
        End Get
        Set(value As Boolean)
            _Fantasma = value
            If Me.DesignMode Then
                Me.Invalidate() : Actualizar()
            End If
        End Set
    End Property
    Private _forma As Forma = Forma.Advertencia
    Private _tipo As Tipo = Tipo.Mensaje
    Private _Fantasma As Boolean = False
    <Category("_anea"), DefaultValue(GetType(Tipo), "tipo del control(etiqueta o Button).")> _
   Public Property _ARK_TipoControl() As Tipo
        Get
            Return _tipo
        End Get
        Set(ByVal value As Tipo)
            _tipo = value
            ' In the designer only the value is stored, so cursor and text colour changes happen
            ' only at run time.
            If Me.DesignMode = True Then Exit Property
            Me.Invalidate()
            If value = Tipo.Boton Then
                Me.Cursor = Cursors.Hand
                ' HandleCreated copies _color into ForeColor, so a button keeps its current
                ' foreground colour while a label is reset to Negro.
                _color = Me.ForeColor
            Else
                Me.Cursor = Cursors.Default
                _color = Negro
            End If
            Actualizar()
        End Set
    End Property

#End Region
    Dim elTextoOriginal As String = Nothing
    Dim posicionIcono As Rectangle
    Dim margenFoto As Integer = 10
    ''' <summary>
    ''' Field initialisers run first, so this Actualizar call sees Advertencia and Mensaje and loads
    ''' the advertencia icon and its hover image.
    ''' </summary>
    Public Sub New()
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Actualizar()
    End Sub
    Private Sub Actualizar()

        ' Clearing imagenOn first means hover swapping applies only to the kinds that set a hover
        ' image below. All other kinds show a fixed image.
        Me.imagenOn = Nothing
        Select Case _forma
            Case Forma.Advertencia
                Me.Image = My.Resources.advertencia
                imagenOn = My.Resources.advertencia_on
            Case Forma.Errata
                Me.Image = My.Resources.error16
                imagenOn = My.Resources.error16_on
            Case Forma.SinImagen
                Me.Image = Nothing
            Case Forma.Salvar
                Me.Image = My.Resources.guardar
            Case Forma.informacion
                Me.Image = My.Resources.info
                imagenOn = My.Resources.info_on
            Case Forma.eliminar
                Me.Image = My.Resources.eliminar1
            Case Forma.herramientas
                Me.Image = My.Resources.herramientas
                imagenOn = My.Resources.herramientas_on
            Case Forma.AutoCAD
                Me.Image = My.Resources.autocad
                imagenOn = My.Resources.autocad_on
            Case Forma.Nuevo
                Me.Image = My.Resources.nuevo
            Case Forma.fuentes
                Me.Image = My.Resources.fuentes
            Case Forma.Casita
                Me.Image = My.Resources.casita
            Case Forma.Checked_On
                Me.Image = My.Resources.check_on
            Case Forma.Checked_off
                Me.Image = My.Resources.check_off
            Case Forma.vaciar
                Me.Image = My.Resources.vaciar
                'ultimos ultimos agregados.
            Case Forma.selPuntoInterno
                Me.Image = My.Resources.selPunto32_5
            Case Forma.selPorPuntos
                Me.Image = My.Resources.SelPuntos32
            Case Forma.selContornos
                Me.Image = My.Resources.SelContorno32
            Case Forma.abrir
                Me.Image = My.Resources.abrirCarpeta

        End Select
        ' imagenOff is captured only when a hover image exists, so the mouse handlers, which
        ' require both images, leave fixed icons untouched.
        If imagenOn IsNot Nothing Then
            Me.imagenOff = Image
        End If
        ' For labels the flat hover and pressed back colours equal BackColor, so hovering or
        ' clicking shows no button highlight.
        If Me._ARK_TipoControl = Tipo.Mensaje Then
            Me.FlatAppearance.MouseOverBackColor = Me.BackColor
            Me.FlatAppearance.MouseDownBackColor = Me.BackColor
        End If
    End Sub
    Private imagenOn As Image = Nothing
    Private imagenOff As Image = Nothing
    Dim _text As String
    ''' <summary>
    ''' Stays Black until _ARK_TipoControl is set at run time.
    ''' </summary>
    Dim _color As Color = Color.Black
    ''' <summary>
    ''' Properties assigned after construction are in place by now, so Actualizar runs again to load
    ''' the matching icon before the colour is applied.
    ''' </summary>
    Private Sub LabelMensaje_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.SetStyle(ControlStyles.UserPaint, True)
        Actualizar()
        Me.ForeColor = _color
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Catch ex As Exception
        End Try
        MyBase.OnPaintBackground(e)
        MyBase.OnPaint(e)
    End Sub
    ''' <summary>
    ''' Returns the size the text needs when wrapped to the control width with near alignment. When
    ''' onlyMeasure is False or anything throws, the result is an empty SizeF (0, 0).
    ''' </summary>
    Private Function drawText(e As Graphics, Optional ByVal onlyMeasure As Boolean = False) As SizeF
        Try
            Dim format As StringFormat = New StringFormat()
            format.Alignment = StringAlignment.Near
            format.LineAlignment = StringAlignment.Near
            format.FormatFlags = StringFormatFlags.FitBlackBox
            e.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            If onlyMeasure Then
                drawText = e.MeasureString(Me.Text, Me.Font, Me.Width, format)
            End If
            format.Dispose()
        Catch ex As Exception
        End Try

    End Function
    Private Sub LabelMensaje_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Try
            ' Restores the normal icon only when both images exist, the same condition MouseMove
            ' uses to show the hover icon.
            If imagenOff IsNot Nothing And imagenOn IsNot Nothing Then
                Me.Image = imagenOff
            End If
            If Me.DesignMode = False Then
                Select Case Me._ARK_TipoControl
                    Case Tipo.Boton
                        Me.Cursor = Cursors.Default
                    Case Tipo.Mensaje
                        If Me.ForeColor.Equals(Negro) = False Then Me.ForeColor = Negro
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LabelMensaje_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            If imagenOn IsNot Nothing And imagenOff IsNot Nothing And Me.DesignMode = False Then
                If imagenOn IsNot Nothing Then
                    Me.Image = imagenOn
                End If
            End If
            ' Unlike the image swap, this also runs in design mode. A label turns AzulLabel while
            ' the pointer is over it, and MouseLeave restores Negro at run time.
            Select Case Me._ARK_TipoControl
                Case Tipo.Boton
                    Me.Cursor = Cursors.Hand
                Case Tipo.Mensaje
                    Me.ForeColor = AzulLabel
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
