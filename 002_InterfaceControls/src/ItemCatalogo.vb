' Draws one catalogue tile: a bordered panel showing the bitmap that dwg.GetBitmap returns for
' file, with id and descripcion written beneath it, and highlighted while the mouse is over it.
' The mouse handlers toggle over, and its setter invalidates. OnPaint then redraws with a
' translucent fill and an InterfaceDialogos.Negro border on hover, or a light grey border
' otherwise. The tooltip text is built from id and descripcion when MyToolTip is assigned, so
' those must be set before it.
Imports InterfaceControls.Utilidades

<ToolboxBitmap(GetType(System.Windows.Forms.Panel))> _
Public Class ItemCatalogo
    Inherits System.Windows.Forms.Panel


    ''' <summary>
    ''' The tooltip text is fixed when this setter runs and ends with a double-click hint. Later
    ''' changes to id or descripcion do not reach it.
    ''' </summary>
    Public Overloads Property MyToolTip() As ToolTip
        Get
            Return _toolTip
        End Get
        Set(ByVal Value As ToolTip)
            _toolTip = Value
            _toolTip.SetToolTip( _
                Me, _
                id + " " + descripcion + _
                Environment.NewLine + _
                Environment.NewLine + _
                "Haga doble clic para insertar este símbolo." _
            )
        End Set
    End Property
    Dim _selected As Boolean = False
    Public Property selected() As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal Value As Boolean)
            _selected = Value
        End Set
    End Property

    Dim _over As Boolean = False
    Public Property over() As Boolean
        Get
            Return _over
        End Get
        Set(ByVal Value As Boolean)
            _over = Value
            Me.Invalidate()
        End Set
    End Property

    Dim _descripcion As String = Nothing
    Public Property descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal Value As String)
            _descripcion = Value
        End Set
    End Property

    Dim _id As String = Nothing
    Public Property id() As String
        Get
            Return _id
        End Get
        Set(ByVal Value As String)
            _id = Value
        End Set
    End Property

    Dim _file As String = Nothing
    Public Property file() As String
        Get
            Return _file
        End Get
        Set(ByVal Value As String)
            _file = Value
        End Set
    End Property

    Private _toolTip As ToolTip = Nothing

    <DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        InicializoFormulario()
    End Sub

    ''' <summary>
    ''' The parameters shadow the backing fields of the same names, so each assignment goes through
    ''' Me to reach the property. The cursor becomes a hand to mark the tile as clickable.
    ''' </summary>
    Public Sub New(ByVal _id As String, ByVal _file As String, ByVal _descrip As String)
        Me.id = _id
        Me.file = _file
        Me.descripcion = _descrip
        Me.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' UserPaint with DoubleBuffer lets OnPaint draw without flicker, and ResizeRedraw repaints on
    ''' every resize. Any exception from SetStyle is discarded.
    ''' </summary>
    Private Sub InicializoFormulario()
        Try
            Me.SetStyle(ControlStyles.DoubleBuffer, True)
            Me.SetStyle(ControlStyles.UserPaint, True)
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint, False)
            Me.SetStyle(ControlStyles.ResizeRedraw, True)
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Me.SuspendLayout()
        Me.SuspendLayout()
        MyBase.OnPaintBackground(e)
        Try
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default

            ' The hover fill uses alpha 68 over the RGB of InterfaceDialogos.verde, so the
            ' background shows through.
            Dim myBrush As New SolidBrush(Color.FromArgb( _
                68, _
                InterfaceDialogos.verde.R, _
                InterfaceDialogos.verde.G, _
                InterfaceDialogos.verde.B _
            ))

            Dim rec As Rectangle = Me.ClientRectangle
            ' Shrinking by one pixel per side keeps the 1-pixel border inside the client area.
            rec.Inflate(-1, -1)

            Dim pen As Pen = Nothing

            If Me.over Then
                e.Graphics.FillRectangle(myBrush, rec)
                pen = New Pen(InterfaceDialogos.Negro, 1)
            Else
                pen = New Pen(Color.LightGray, 1)
            End If

            e.Graphics.DrawRectangle(pen, rec)
            pen.Dispose()
            myBrush.Dispose()

            'Pintamos los iconos.
            Dim bitmap As Bitmap = dwg.GetBitmap(Me.file)
            ' When no bitmap comes back for file, neither the icon nor the caption is drawn,
            ' leaving only the border.
            If (bitmap IsNot Nothing) Then
                ' The icon keeps 20-pixel side margins and is stretched to fit. On a 100x120 tile
                ' it fills (20,10) at 60x80, whatever the bitmap's own size.
                Dim rectDestino As New RectangleF(20, 10, Me.ClientRectangle.Width - 40, Me.ClientRectangle.Height - 40)
                Dim rectOrigen As New RectangleF( _
                    0, _
                    0, _
                    bitmap.Width, _
                    bitmap.Height _
                )
                e.Graphics.DrawImage(bitmap, rectDestino, rectOrigen, GraphicsUnit.Pixel)

                Dim sF As New StringFormat
                sF.Alignment = StringAlignment.Center
                sF.LineAlignment = StringAlignment.Center
                sF.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoWrap
                sF.Trimming = StringTrimming.EllipsisWord

                Dim myBrush2 As New SolidBrush(InterfaceDialogos.Negro)

                ' The caption line sits 10 pixels below the icon. With an 80-pixel-high icon it is
                ' drawn at y=100, 20 pixels tall, starting at x=10.
                Dim rectDescripcion As RectangleF = New Rectangle(10, rectDestino.Height + 20, Me.Width - 10, 20)
                e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

                ' The description is appended only when it differs from id. Id A1 with description
                ' Arrow gives A1 Arrow, while equal values show A1 once.
                Dim texto As String = Me.id & IIf(Me.id <> Me.descripcion, " " & Me.descripcion, "")

                e.Graphics.DrawString( _
                    texto, _
                    Me.Font, _
                    myBrush2, _
                    rectDescripcion, _
                    sF _
                )

                myBrush2.Dispose()
                sF.Dispose()
            End If
        Catch ex As Exception
        End Try


        Me.ResumeLayout(False)
        MyBase.ResumeLayout(False)
    End Sub
    Private Sub ItemCatalogo_MouseMove( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles Me.MouseMove
        If Not Me.over Then
            ' Setting over only when it changes avoids invalidating on every mouse move.
            Me.over = True
        End If
    End Sub

    Private Sub ItemCatalogo_MouseLeave( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs _
    ) Handles Me.MouseLeave
        If Me.over Then
            Me.over = False
        End If
    End Sub

    Private Sub ItemCatalogo_ControlAdded( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.ControlEventArgs _
    ) Handles Me.ControlAdded
        ' Each child control added replaces the tooltip with the bare description, dropping the id
        ' and the double-click hint set by MyToolTip.
        If Not _toolTip Is Nothing Then
            _toolTip.SetToolTip(Me, descripcion)
        End If
    End Sub

End Class
