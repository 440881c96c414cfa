' Draws a group box whose frame starts below a raised title tab, with the title text in that tab
' and the frame filled with BackColorGroup. Flags record whether the caller set the title font or
' the group back colour. HandleCreated uses those flags to pick defaults from the control's Font,
' and it measures the title width into WithTitle. OnPaint builds one outline path from the frame
' and title rectangles, fills and strokes it, then draws the title, dimmed when disabled. The
' title font is owned by the control and disposed with it.
Imports InterfaceControls.Utilidades

Public Class RalreroGroupBox

    ''' <summary>
    ''' The frame top sits at half the caption height plus 6 pixels, which is 14 pixels with the
    ''' default 16.
    ''' </summary>
    Public AlturaCaption As Integer = 16
    Public WithTitle As Single = 0 'Con de la etiqueta del título del groupbox
    ''' <summary>
    ''' Left offset of the title text from the control's left edge; the tab outline starts 8 pixels
    ''' further left.
    ''' </summary>
    Public MargenTextCaption As Integer = 20

    Private anchoZonaIcono As Integer = 45
    Private altoZonaIcono As Integer = 38
    Private RadioZonaIcono As Integer = 22

#Region "Propiedades traer de Piktogramaa"
    Dim _Imagen As Image = Nothing
    Public Property Icono() As Image
        Get
            Return _Imagen
        End Get
        Set(ByVal Value As Image)
            _Imagen = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Dim _ForeColorTitle As Color = InterfaceDialogos.Negro
    Public Property ForeColorTitle() As Color
        Get
            Return _ForeColorTitle
        End Get
        Set(ByVal Value As Color)
            _ForeColorTitle = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Dim _BackColorTitle As Color = InterfaceDialogos.Azul
    Public Property BackColorTitle() As Color
        Get
            Return _BackColorTitle
        End Get
        Set(ByVal Value As Color)
            _BackColorTitle = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Dim _BackColorGroup As Color = Color.FromArgb(254, 254, 254)
    ''' <summary>
    ''' Set by the BackColorGroup setter so HandleCreated does not replace the caller's colour with
    ''' the light grey default.
    ''' </summary>
    Dim _BackColorGroupPropio As Boolean = False
    Dim _ForeColorGroup As Color = Color.Black
    Public Property ForeColorGroup() As Color
        Get
            Return _ForeColorGroup
        End Get
        Set(ByVal Value As Color)
            _ForeColorGroup = Value
            ' The value also goes to the base ForeColor, so child controls that inherit it follow.
            MyBase.ForeColor = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Public Property BackColorGroup() As Color
        Get
            Return _BackColorGroup
        End Get
        Set(ByVal Value As Color)
            _BackColorGroup = Value
            _BackColorGroupPropio = True
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Dim _fontTitle As Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)
    Dim _fontTitlePropia As Boolean = False

    Dim GlobalFont As FontFamily
    Public Property FontTitle() As Font
        Get
            Return _fontTitle
        End Get
        Set(ByVal Value As Font)
            _fontTitle = Value
            _fontTitlePropia = True
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property
    Public Property FontGroup() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            MyBase.Font = Value
            If Me.DesignMode Then
                Invalidate()
            End If
        End Set
    End Property

#End Region

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub
    ''' <summary>
    ''' Disposes the title font whatever its source, including one assigned to FontTitle, so a font
    ''' passed in should not be shared with other controls.
    ''' </summary>
    Private Sub RalreroGroupBox_Disposed(ByVal sender As Object, _
           ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            _fontTitle.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RalreroGroupBox_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Try
            Me.BackColor = Color.Transparent
            ' FontTitle becomes a regular-style copy of Font and BackColorGroup a light grey,
            ' unless the caller has set them.
            If Not _fontTitlePropia Then
                _fontTitle.Dispose()
                _fontTitle = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Regular)
            End If

            If Not _BackColorGroupPropio Then _BackColorGroup = Color.FromArgb(250, 250, 250)
            Using g As Graphics = Me.CreateGraphics
                ' Measured once when the handle is created, wrapping at the control width. Later
                ' Text or font changes do not update WithTitle.
                WithTitle = g.MeasureString(Text, _fontTitle, Me.Width).Width
            End Using

        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Me.SuspendLayout()
        Me.SuspendLayout()
        MyBase.OnPaintBackground(e)
        Try
            Dim colorTitulo As Color = _ForeColorTitle
            ' A disabled box draws its title and outline in LightGray.
            If Me.Enabled = False Then
                colorTitulo = Color.LightGray
            End If

            Dim rect As Rectangle
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default
            Dim AlturaCaptionMitad As Single = AlturaCaption / 2
            ' The frame spans the full width below the caption midline; a 200x100 box gives (0,14)
            ' at 200x86.
            rect = New Rectangle(0, AlturaCaptionMitad + 6, ClientRectangle.Width, ClientRectangle.Height - AlturaCaptionMitad - 6)

            Dim sF As New StringFormat
            sF.Alignment = StringAlignment.Near
            sF.LineAlignment = StringAlignment.Center
            sF.FormatFlags = StringFormatFlags.FitBlackBox
            Dim MedidasTitulo As SizeF = e.Graphics.MeasureString(Me.Text, _fontTitle, Me.Width, sF)
            Dim rectTitleGroup As New RectangleF(MargenTextCaption, 4, MedidasTitulo.Width, MedidasTitulo.Height) 'Rectángulo que ocupa el título.
            Dim rectTitlePath As New Rectangle(rectTitleGroup.Left, rectTitleGroup.Top, rectTitleGroup.Width, rectTitleGroup.Height) 'Rectángulo que ocupa el título.
            ' The tab is the title rectangle grown by 8 pixels sideways and 4 vertically. A 50x15
            ' title at (20,4) gives a tab at (12,0), 66x23.
            rectTitlePath.Inflate(8, 4)
            Dim gp As New System.Drawing.Drawing2D.GraphicsPath
            ' For that example the outline runs (0,14), (12,14), up to (12,0), across to (78,0),
            ' down to (78,14), right to (199,14), down to (199,99) and left to (0,99). CloseFigure
            ' then returns up the left edge, so the tab and frame form one filled shape.
            Dim Left1 As New Point(rect.Left, rect.Top)
            Dim Left2 As New Point(rectTitlePath.Left, rect.Top)
            Dim Left3 As New Point(rectTitlePath.Left, rectTitlePath.Top)
            Dim Right1 As New Point(rectTitlePath.Left + rectTitlePath.Width, rectTitlePath.Top)
            Dim Right2 As New Point(rectTitlePath.Left + rectTitlePath.Width, rect.Top)
            Dim Right3 As New Point(rect.Left + rect.Width - 1, rect.Top)
            Dim Right4 As New Point(rect.Left + rect.Width - 1, rect.Top + rect.Height - 1)
            Dim Left4 As New Point(rect.Left, rect.Top + rect.Height - 1)
            With gp
                .Reset()
                .StartFigure()
                .AddLine(Left1, Left2)
                .AddLine(Left2, Left3)
                .AddLine(Left3, Right1)
                .AddLine(Right1, Right2)
                .AddLine(Right2, Right3)
                .AddLine(Right3, Right4)
                .AddLine(Right4, Left4)
                .CloseFigure()
            End With

            Dim myBrush As New SolidBrush(_BackColorGroup)

            e.Graphics.FillPath(myBrush, gp)
            myBrush.Dispose()
            ' The outline uses the title colour at alpha 80, so it is lighter than the title text.
            Dim myPen As New Pen(Color.FromArgb(80, colorTitulo))
            e.Graphics.DrawPath(myPen, gp)


            myPen.Dispose()
            gp.Dispose()

            'Ponemos el título del grupBox.
            Dim myBrush2 As New SolidBrush(colorTitulo)

            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            ' Raises the text one pixel within its tab.
            rectTitleGroup.Offset(0, -1)

            ' One trailing colon is removed from the Text property itself, not only from what is
            ' drawn, so the change persists after painting.
            If Me.Text.EndsWith(":") = True Then
                Me.Text = Me.Text.Substring(0, Me.Text.Length - 1)
            End If

            ' Near alignment with centred line alignment draws the title left-aligned and
            ' vertically centred in its rectangle.
            e.Graphics.DrawString(Me.Text, _fontTitle, myBrush2, rectTitleGroup, sF)
            myBrush2.Dispose()
            sF.Dispose()
        Catch ex As Exception

        End Try
        Me.ResumeLayout(False)
        MyBase.ResumeLayout(False)
    End Sub


End Class
