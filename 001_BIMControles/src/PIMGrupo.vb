' Draws a bordered group panel with a coloured title strip 22 pixels high, holding a title label,
' a right-aligned subtitle label and a 16-pixel picture box that shows a radio or check image when
' the group is selectable. The constructor creates and styles the three child controls once. When
' the handle is created, the current height is stored as the expanded height and mouse-down
' handlers are attached. A left click on the title strip or on the icon goes through CambioCheck,
' which updates the check state, refreshes the icon and the enabled state of the other children
' through updateSizeSubTitle, and raises checkedChange.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class PIMGrupo
    Inherits System.Windows.Forms.Panel


    ''' <summary>
    ''' Raised only from CambioCheck, so setting Checked in code does not raise it; check carries
    ''' the new Boolean state.
    ''' </summary>
    Public Event checkedChange(ByVal sender As Object, ByVal check As Object)
    Private WithEvents titulo As Label = Nothing
    Private WithEvents subtitulo As Label = Nothing
    Private WithEvents iconSelect As PictureBox = Nothing

    ''' <summary>
    ''' radioButton uses the radio images and a click can only set the check; CheckBox and Aspa both
    ''' use the check images and a click toggles.
    ''' </summary>
    Public Enum typeCheck
        radioButton
        CheckBox
        Aspa
    End Enum

    Private _tipocheck As typeCheck = typeCheck.radioButton
    Public Property TipoCheck() As typeCheck
        Get
            Return _tipocheck
        End Get
        Set(ByVal value As typeCheck)
            _tipocheck = value
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Private _selectable As Boolean = False
    Private _checked As Boolean = False
    Private _title As String = ""
    Private _subTitle As String = ""
    ''' <summary>
    ''' Height in pixels of the title strip, used for the painted bar, the clickable area in
    ''' Title_Click, the subtitle height and the collapsed height.
    ''' </summary>
    Private Const AlturaTitulo = 22
    ''' <summary>
    ''' Height to restore when expanding, captured in the HandleCreated handler.
    ''' </summary>
    Private _extendedHeight As Integer = 0
    Private _collapsed As Boolean = False
    Private _collapsable As Boolean = False
    Private _icon As Image = Nothing

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
            If (titulo IsNot Nothing) Then
                titulo.Text = value
            End If
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _subTitle
        End Get
        Set(ByVal value As String)
            _subTitle = value
            If (subtitulo IsNot Nothing) Then
                subtitulo.Text = value
            End If
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property Selectable() As Boolean
        Get
            Return _selectable
        End Get
        Set(ByVal value As Boolean)
            _selectable = value
            updateSizeSubTitle()
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return _checked
        End Get
        Set(ByVal value As Boolean)
            ' Refreshes the icon and the enabled state of the children through updateSizeSubTitle
            ' but raises no event.
            _checked = value
            updateSizeSubTitle()
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property Collapsed() As Boolean
        Get
            Return _collapsed
        End Get
        Set(ByVal value As Boolean)
            _collapsed = value
            ' Resizes at once; expanding returns to the height stored when the handle was created.
            setCollapsed()
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property


    Public Property Collapsable() As Boolean
        Get
            Return _collapsable
        End Get
        Set(ByVal value As Boolean)
            _collapsable = value
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property Icon() As Image
        Get
            Return _icon
        End Get
        Set(ByVal value As Image)
            _icon = value
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Builds the child controls here, before any handle exists, so the HandleCreated handler
        ' can attach its mouse handlers to them.
        Actualizar()
    End Sub

    'Cuando se crea el grupo, actualizo el alto original del contro para poderlo recuperar tras expandirlo
    Private Sub PIMGrupo_HandleCreated(sender As System.Object, e As System.EventArgs) Handles MyBase.HandleCreated
        Try
            ' Stores the designed height, taking the group to start expanded, so setCollapsed can
            ' restore it.
            Me._extendedHeight = Me.Height

            ' Mouse down on the panel or on either label can toggle the check, but Title_Click
            ' limits it to the title strip.
            ' A recreated handle runs this again, so the handlers are removed before being added.
            RemoveHandler Me.MouseDown, AddressOf Title_Click
            RemoveHandler titulo.MouseDown, AddressOf Title_Click
            RemoveHandler subtitulo.MouseDown, AddressOf Title_Click
            AddHandler Me.MouseDown, AddressOf Title_Click
            AddHandler titulo.MouseDown, AddressOf Title_Click
            AddHandler subtitulo.MouseDown, AddressOf Title_Click

            updateSizeSubTitle()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Actualizar()
        Try
            ' The title label doubles as the flag that the children already exist, so a second
            ' call only restyles them.
            If (titulo Is Nothing) Then
                titulo = New Label()
                Me.Controls.Add(titulo)
                subtitulo = New Label
                Me.Controls.Add(subtitulo)
                iconSelect = New PictureBox
                Me.Controls.Add(iconSelect)
            End If

            With titulo
                .Location = New Point(5, 2)
                .Font = Me.Font
                .AutoSize = True
                .Text = Me.Title
                .Font = BIMUtilidades.fuenteGrupo
                .ForeColor = BIMUtilidades.Blanco
                .BackColor = Color.Transparent
                .SendToBack()
            End With

            With subtitulo
                .Location = New Point(0, 0)
                .Padding = New Padding(0, 0, 5, 0)
                .TextAlign = ContentAlignment.MiddleRight
                ' Height 0 keeps the subtitle hidden until updateSizeSubTitle gives it the strip
                ' height when subtitle text exists.
                .Height = 0
                .Width = Me.Width
                .Text = Me.SubTitle
                .Font = BIMUtilidades.fuenteSubGrupo
                .ForeColor = BIMUtilidades.Blanco
                .BackColor = Color.Transparent
                .SendToBack()
            End With

            With iconSelect
                .Width = 16
                .Height = 16
                .BackColor = Color.Transparent
                ' Labels are sent back and the icon brought forward, so the icon at (5,5) stays
                ' above the title label at (5,2) while the title is not shifted.
                .Location = New Point(5, 5)
                .BringToFront()

            End With
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Title_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Only the top 22 pixels of the client area count; for example, a click at y = 30 in
            ' the panel body does nothing.
            Dim franjaTitulo As Rectangle = Me.ClientRectangle
            franjaTitulo.Height = AlturaTitulo
            If (e.Button = MouseButtons.Left) AndAlso (franjaTitulo.Contains(e.Location)) Then
                CambioCheck()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Sub setCollapsed()
        Try
            If Me.Collapsed Then
                ' Collapsed shows only the title strip.
                Me.Height = AlturaTitulo
            Else
                Me.Height = _extendedHeight
            End If
        Catch ex As Exception

        End Try
    End Sub


    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Me.SuspendLayout()
        Me.SuspendLayout()
        MyBase.OnPaintBackground(e)
        Try
            ' Border and strip colour is red by default, grey when selectable but unchecked, and
            ' light grey whenever disabled, because that test runs last.
            Dim colorB As Color = BIMUtilidades.Rojo
            If _selectable And Not _checked Then
                colorB = BIMUtilidades.Gris
            End If
            If Me.Enabled = False Then
                colorB = BIMUtilidades.grisClaro
            End If


            e.Graphics.SmoothingMode = SmoothingMode.Default
            Dim r As Rectangle = Me.DisplayRectangle

            'Borde
            r.Inflate(-1, -1)
            Dim penB = New Pen(colorB)
            e.Graphics.DrawRectangle(penB, r)
            penB.Dispose()

            'Titulo
            If Me._title <> "" Then
                ' The coloured strip is drawn only when a title is set; with an empty title only
                ' the border shows.
                Dim b As New System.Drawing.SolidBrush(colorB)
                r.Height = AlturaTitulo
                e.Graphics.FillRectangle(b, r)
                b.Dispose()
            End If

        Catch ex As Exception

        End Try
        Me.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub


    Private Sub updateSizeSubTitle()
        Try
            ' With no subtitle text the label keeps height 0 and stays hidden.
            If _subTitle <> "" Then
                With subtitulo
                    .Width = Me.Width
                    .Height = AlturaTitulo
                End With
            End If

            ' Icon visibility follows Selectable; when the icon is shown, the title moves to x =
            ' 21, just past the 16-pixel icon at x = 5.
            iconSelect.Visible = _selectable
            If (_selectable = True) Then
                titulo.Location = New Point(21, 2)
                If (_checked = True) Then
                    ' Only radioButton uses the radio images; CheckBox and Aspa both fall through
                    ' to the check images.
                    If (_tipocheck = typeCheck.radioButton) Then
                        iconSelect.Image = My.Resources.radioButton_on
                    Else
                        iconSelect.Image = My.Resources.checkButton_on
                    End If
                Else
                    If (_tipocheck = typeCheck.radioButton) Then
                        iconSelect.Image = My.Resources.radioButton_off
                    Else
                        iconSelect.Image = My.Resources.checkButton_off
                    End If
                End If

                ' Each other child, including the subtitle label but not the icon, the title or
                ' nested groups, is enabled only while checked, so a selectable unchecked group
                ' disables its fields; a non-selectable group leaves its children untouched.
                For Each c As Control In Me.Controls
                    If (c IsNot iconSelect) AndAlso c IsNot titulo AndAlso Not TypeOf (c) Is PIMGrupo Then c.Enabled = _checked
                Next
            Else
                titulo.Location = New Point(5, 2)
            End If

            ' Repaints so the border colour follows the new state.
            Me.Invalidate()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub myMouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseHover, titulo.MouseHover, subtitulo.MouseHover
        If (Me.Collapsable) Then
            ' The hand cursor is set only for collapsable groups.
            Me.Cursor = Windows.Forms.Cursors.Hand
        End If
    End Sub

    Private Sub PIMGrupo_ClientSizeChanged(sender As Object, e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            ' Keeps the subtitle as wide as the panel after each resize.
            updateSizeSubTitle()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub iconSelect_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles iconSelect.MouseDown
        CambioCheck()
    End Sub

    Private Sub CambioCheck()
        ' A radio-type group can only become checked by a click and is unchecked only through the
        ' Checked property; other types flip on each click.
        If _tipocheck = typeCheck.radioButton Then
            _checked = True
        Else
            _checked = Not _checked
        End If
        updateSizeSubTitle()
        RaiseEvent checkedChange(Me, _checked)
    End Sub

    Private Sub iconSelect_MouseHover(sender As Object, e As System.EventArgs) Handles iconSelect.MouseHover
        iconSelect.Cursor = Windows.Forms.Cursors.Hand
    End Sub

    Private Sub PIMGrupo_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = False Then
            For Each c As Control In Me.Controls
                ' Keeps the title label enabled while the group is disabled.
                titulo.Enabled = True
            Next
        End If
    End Sub
End Class
