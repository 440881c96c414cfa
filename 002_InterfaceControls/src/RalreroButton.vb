' Paints a flat rounded button whose fill comes from a preset colour or the Color property,
' lightens while the mouse is over it and turns grey when disabled. An optional image is laid out
' to the left of the centred text. HandleCreated strips the stock flat look so only OnPaint's
' drawing shows, and the empty OnPaintBackground leaves background painting to OnPaint. OnPaint
' first measures the text through drawText and uses that size to place the image and shift the
' text centre, storing them in ptImagen and ptCentro. It then calls drawText and drawIcon, which
' read those points.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports InterfaceControls.Utilidades

Public Class RalreroButton

#Region "Propiedades Extendidas"
    ''' <summary>
    ''' None means the Color property is used. Alert has no colour of its own and paints with the
    ''' primary colour through the Case Else in OnPaint.
    ''' </summary>
    Enum PredefinedColors
        succes = 0
        primary = 1
        alert = 2
        Talbeto = 3
        none = -1
    End Enum

    Dim _success As Color = Color.FromArgb(144, 206, 0)
    Dim _primary As Color = Color.FromArgb(66, 139, 202)
    Dim _disabled As Color = Color.FromArgb(160, 160, 160)
    Dim _talbeto As Color = Color.FromArgb(26, 39, 50)

    ''' <summary>
    ''' Outside design mode this setter and the PredefinedColor setter do not invalidate, so a new
    ''' colour shows at the next repaint.
    ''' </summary>
    Public Property Color() As Color
        Get
            Return Me._color
        End Get
        Set(ByVal Value As Color)
            Me._color = Value
            If MyBase.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Public Property PredefinedColor() As PredefinedColors
        Get
            Return Me._predefineColor
        End Get
        Set(ByVal Value As PredefinedColors)
            Me._predefineColor = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' VB names are case-insensitive, so this property hides the inherited Enabled. Setting it also
    ''' switches the cursor between a hand and the No sign, and OnPaint reads it to choose the grey
    ''' disabled fill.
    ''' </summary>
    Public Property enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                Me.Cursor = Cursors.Hand
            Else
                Me.Cursor = Cursors.No
            End If
            MyBase.Enabled = Value
            If MyBase.DesignMode = True Then
                Invalidate()
            End If
        End Set
    End Property

#End Region


    Private ptCentro As Point
    Private ptImagen As Point
    Private MargenImg As Single = 8
#Region "Variables Propiedades"
    Dim _color As Color = Color.Transparent
    Dim _predefineColor As PredefinedColors = PredefinedColors.none
    ''' <summary>
    ''' Subtracting this -30 adds 30 to each channel, which lightens the hover fill and the outline.
    ''' </summary>
    Private incColor As Single = -30
    Private sizeImage As System.Drawing.Size
#End Region


    ''' <summary>
    ''' Diameter, in pixels, of each rounded corner arc.
    ''' </summary>
    Private redondeo As Single = 6.0F
    Private RatonSobre As Boolean = False

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InicializoControl()
    End Sub
    Private Sub InicializoControl()
        Try
            Me.SetStyle(ControlStyles.DoubleBuffer, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, False)
            Me.SetStyle(ControlStyles.ResizeRedraw, True)
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A flat style with no border and transparent hover and pressed backgrounds keeps the
    ''' control's own appearance from showing under the custom painting. These values replace any
    ''' set in the designer once the handle exists.
    ''' </summary>
    Private Sub RalreroButton_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Try
            Me.Cursor = Cursors.Hand
            Me.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.BackColor = Color.Transparent
            With Me.FlatAppearance
                .BorderSize = 0 : .MouseOverBackColor = Color.Transparent
                .MouseDownBackColor = .MouseOverBackColor
            End With
            Me.Cursor = Cursors.Hand
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        'No hacer nada para no pintar el fonfo.
    End Sub



    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The background is painted once here, since OnPaintBackground is overridden to do
        ' nothing.
        MyBase.OnPaintBackground(e)
        Try

            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim ClientRec As Rectangle = DisplayRectangle
            ClientRec.Inflate(-1, -1)
            Dim Contorno As GraphicsPath = RoundedRectangle(ClientRec, redondeo)
            Dim Area As New Region(Contorno)
            Dim _NewColor As Color = _color 'Ponemos el color especificado...
            ' A preset other than none overrides the Color property, and being disabled overrides
            ' both.
            If (_predefineColor <> PredefinedColors.none) Then
                Select Case _predefineColor
                    Case PredefinedColors.succes
                        _NewColor = _success
                    Case PredefinedColors.primary
                        _NewColor = _primary
                    Case PredefinedColors.Talbeto
                        _NewColor = _talbeto
                    Case Else
                        _NewColor = _primary
                End Select
            End If
            If Me.enabled = False Then
                _NewColor = _disabled
            End If
            Dim myBrush As New SolidBrush(_NewColor)
            'Pintamos el área del botón.
            If RatonSobre = True Then
                myBrush.Dispose()
                Try
                    ' Primary (66,139,202) becomes (96,169,232). A channel above 225 makes
                    ' FromArgb throw, and the fallback keeps the base colour. The three-argument
                    ' form is fully opaque, so the default Transparent colour hovers as solid
                    ' (30,30,30).
                    myBrush = New SolidBrush(Color.FromArgb(_NewColor.R - incColor, _NewColor.G - incColor, _NewColor.B - incColor))
                Catch ex As Exception
                    myBrush = New SolidBrush(Color.FromArgb(_NewColor.R, _NewColor.G, _NewColor.B))
                End Try
                ' Compares colour values, so the blue hover applies to any colour equal to
                ' _talbeto, including one set through Color.
                If (_NewColor = _talbeto) Then
                    myBrush.Dispose()
                    myBrush = New SolidBrush(InterfaceDialogos.Azul)
                End If
            End If

            e.Graphics.FillRegion(myBrush, Area)
            Dim p As Pen
            Try
                ' The outline always uses the lightened colour, hovered or not, with the same
                ' fallback when a channel would pass 255.
                p = New Pen(Color.FromArgb(_NewColor.R - incColor, _NewColor.G - incColor, _NewColor.B - incColor))
            Catch ex As Exception
                p = New Pen(Color.FromArgb(_NewColor.R, _NewColor.G, _NewColor.B))
            End Try

            If _NewColor = _talbeto And RatonSobre = True Then
                p.Dispose()
                p = New Pen(InterfaceDialogos.Azul)
            End If
            e.Graphics.DrawPath(p, Contorno)

            ' The centre starts at the middle of the client area. DrawText with True only
            ' measures, and the size it returns places the image.
            ptCentro.X = Me.ClientRectangle.Left + (Me.ClientRectangle.Width / 2)
            ptCentro.Y = Me.ClientRectangle.Top + (Me.ClientRectangle.Height / 2)
            Dim _sizeText As SizeF = drawText(e.Graphics, True)

            If Me.Image IsNot Nothing Then
                ' The image is drawn at its own size; nothing here scales it.
                Me.sizeImage = Me.Image.Size
                'Vamos a ver si redimensioanmos.
                Dim ancho As Single = Me.Image.Size.Width
                Dim alto As Single = Me.Image.Size.Height
                Dim AnchoCubierto As Single = _sizeText.Width + ancho + MargenImg
                ' Image and text are centred together. With centre 50, text 60 wide and image 16
                ' wide: image X = 50 - (60 + 16 + 8) / 2 = 8, and text centre = 50 + (16 + 8) / 2 = 62.
                ptImagen.X = ptCentro.X - AnchoCubierto / 2
                ptImagen.Y = ptCentro.Y - alto / 2
                ptCentro.X = ptCentro.X - ((_sizeText.Width - AnchoCubierto) / 2)
            End If

            ' Positions were fixed above with the image left of the text, so the relation only
            ' picks which is drawn first. When Image is Nothing, the call inside drawIcon raises
            ' and is caught there, so only the text appears.
            Select Case Me.TextImageRelation
                Case TextImageRelation.ImageBeforeText
                    drawIcon(e.Graphics)
                    drawText(e.Graphics)
                Case TextImageRelation.TextBeforeImage
                    drawText(e.Graphics)
                    drawIcon(e.Graphics)
                Case Else
                    drawText(e.Graphics)
                    drawIcon(e.Graphics)
            End Select

            'Aliberar recursos
            myBrush.Dispose()
            p.Dispose()
            Area.Dispose()
            Contorno.Dispose()
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' With onlyMeasure, the string size is returned and nothing is drawn. Otherwise the text is
    ''' drawn centred on ptCentro, because a centred StringFormat given a point places the string
    ''' around it, and the returned size stays empty.
    ''' </summary>
    Private Function drawText(ByVal e As System.Drawing.Graphics, Optional ByVal onlyMeasure As Boolean = False) As SizeF
        Try
            Dim sF As New StringFormat
            sF.Alignment = StringAlignment.Center
            sF.LineAlignment = StringAlignment.Center

            e.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            If onlyMeasure Then
                drawText = e.MeasureString(MyBase.Text, MyBase.Font)
            Else
                Dim _colorText As Color = Me.ForeColor
                If (_predefineColor <> PredefinedColors.none) Then
                    Select Case _predefineColor
                        Case PredefinedColors.Talbeto
                            ' Black text on the blue Talbeto hover fill.
                            If RatonSobre Then
                                _colorText = Color.Black
                            End If
                    End Select
                End If
                Dim myBrush As New SolidBrush(_colorText)
                e.DrawString(Me.Text, MyBase.Font, myBrush, ptCentro, sF)
                myBrush.Dispose()
            End If
            sF.Dispose()
        Catch ex As Exception

        End Try
    End Function

    Private Sub drawIcon(ByVal e As System.Drawing.Graphics)
        Try
            e.DrawImage(Me.Image, ptImagen.X, ptImagen.Y, sizeImage.Width, sizeImage.Height)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a closed outline from four quarter arcs of diameter diam, one per corner, going
    ''' clockwise from top-left, and CloseFigure adds the left edge. For (1,1,98,28) with diam 6,
    ''' the corner boxes sit at (1,1), (93,1), (93,23) and (1,23).
    ''' </summary>
    Private Function RoundedRectangle(ByVal rect As RectangleF, ByVal diam As Single) As System.Drawing.Drawing2D.GraphicsPath
        Dim path As New GraphicsPath
        path.AddArc(rect.Left, rect.Top, diam, diam, 180, 90)
        path.AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)
        path.AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)
        path.AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    ''' <summary>
    ''' These mouse handlers only set RatonSobre and do not invalidate. OnPaint and drawText read
    ''' the flag at the next paint.
    ''' </summary>
    Private Sub RalreroButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Try
            RatonSobre = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RalreroButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Try
            RatonSobre = True
        Catch ex As Exception

        End Try
    End Sub
End Class
