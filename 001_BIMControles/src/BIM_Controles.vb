' Two custom WinForms controls with a fixed look are defined here. PIMButton is a panel that hosts
' a label filling all but a 2-pixel margin. Because the label receives the mouse, hover colouring
' and clicks come from the label, and the panel re-raises the click as its own Click event. Each
' paint draws a one-pixel border and copies Title into the label. PIMCheckBox is a flat,
' button-style check box that shows an image instead of a check mark. Its font, text colour and
' image are chosen from Small and Checked when its handle is created and again on every check
' change.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing


''' <summary>
''' The designer's double-click generates a handler for the Click event declared below, which is the
''' one raised when the label is clicked.
''' </summary>
<DefaultEvent("Click")>
Public Class PIMButton
    Inherits Panel

    ''' <summary>
    ''' This event exists so the label's click reaches callers with the panel as sender. Clicks on
    ''' the label would not otherwise surface as a panel click.
    ''' </summary>
    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Private WithEvents titulo As Label = Nothing

    Private _title As String = ""
    Public Property Title As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)

            _title = value

            ' In design mode this forces a repaint, so OnPaint copies the new title into the
            ' label. At run time the label shows it on the next paint.
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Sub New()
        ' ResizeRedraw redraws the border on every size change. Double buffering together with
        ' AllPaintingInWmPaint reduces flicker.
        MyBase.SetStyle(ControlStyles.ResizeRedraw, True)
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

        Me.BackColor = grisClaro
        Me.Cursor = Cursors.Hand

        If titulo Is Nothing Then
            titulo = New Label
            Me.Controls.Add(titulo)
        End If

        ' The label is sized here, but Title is still empty, so its text first arrives during
        ' OnPaint.
        Actualizar()

    End Sub

    Private Sub Actualizar()

        With titulo
            ' The label is inset by 2 px on each side. For example, a 100x30 panel gets a 96x26
            ' label at (2,2), which keeps the painted border visible around it.
            .Location = New Point(2, 2)
            .Width = Width - 4
            .Height = Height - 4

            .TextAlign = ContentAlignment.MiddleCenter
            .Font = Me.Font

            .Text = Title
            .Font = fuenteBoton
            .ForeColor = Gris
            .BorderStyle = BorderStyle.None
        End With

    End Sub


    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        SuspendLayout()
        MyBase.SuspendLayout()
        MyBase.OnPaintBackground(pe)
        Try
            pe.Graphics.SmoothingMode = Drawing2D.SmoothingMode.Default

            ' recuperamos los margenes interiores
            ' y calculamos el rectangulo donde dibujaremos.
            Dim rectangulo As Rectangle = DisplayRectangle

            ' DrawRectangle covers Width+1 by Height+1 pixels, so shrinking by 1 keeps the right
            ' and bottom edges inside the drawable area.
            rectangulo.Width -= 1
            rectangulo.Height -= 1

            Dim dePaint As New Pen(Negro)
            pe.Graphics.DrawRectangle(dePaint, rectangulo)
            dePaint.Dispose()

            ' Copying the title on every paint is how Title changes reach the label.
            titulo.Text = Title
        Catch ex As Exception

        End Try
        ResumeLayout(False)
        MyBase.ResumeLayout(False)
    End Sub
    Private Sub PIMButton_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' The label is refitted to the new size so the 2-pixel margin holds after every resize.
        Actualizar()
    End Sub
    Private Sub titulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles titulo.MouseMove
        ' MouseMove fires repeatedly while hovering, and MouseLeave below restores the normal
        ' colour.
        Me.BackColor = RojoClaro
    End Sub
    Private Sub titulo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles titulo.MouseLeave
        Me.BackColor = grisClaro
    End Sub
    Private Sub titulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles titulo.Click
        RaiseEvent Click(Me, e)
    End Sub
End Class
Public Class PIMCheckBox
    Inherits CheckBox

    Private _small As Boolean = False
    Public Property Small() As Boolean
        Get
            Return _small
        End Get
        Set(ByVal value As Boolean)
            _small = value

            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property


    ''' <summary>
    ''' Styling runs when the handle is created, after properties assigned before that point, such
    ''' as Small, are already set.
    ''' </summary>
    Private Sub PIMCheckBox_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated

        Inicializo()

    End Sub

    Private Sub Inicializo()
        Try

            With Me
                .TextImageRelation = TextImageRelation.ImageBeforeText
                .Appearance = Windows.Forms.Appearance.Button
                .FlatStyle = Windows.Forms.FlatStyle.Flat

                With .FlatAppearance
                    .BorderSize = 0
                    .MouseDownBackColor = Color.White
                    .MouseOverBackColor = Color.White
                    .CheckedBackColor = Color.White

                End With
                Me.Margin = New Padding(0)
                Me.Padding = New Padding(0)
                Me.Cursor = Cursors.Hand

                ' This initial image is replaced immediately by Actualizar according to Small and
                ' Checked.
                Me.Image = My.Resources.CheckOff
                Me.BackColor = Color.Transparent

                Actualizar()

            End With

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Four image choices follow from two flags. For example, Small=True with Checked=False gives
    ''' CheckOffSmall, the small font and Gris text.
    ''' </summary>
    Private Sub Actualizar()

        If _small Then
            Me.Font = fuenteTextoPequeño
        Else
            Me.Font = fuenteTexto
        End If

        If Me.Checked Then



            Me.ForeColor = Rojo
            If _small Then
                Me.Image = My.Resources.CheckOnSmall
            Else
                Me.Image = My.Resources.CheckOn
            End If

        Else
            Me.ForeColor = Gris
            If _small Then
                Me.Image = My.Resources.CheckOffSmall
            Else
                Me.Image = My.Resources.CheckOff
            End If

        End If

    End Sub
    Private Sub PIMCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CheckedChanged

        ' Changing Small after creation does not restyle the control until the next check change.
        Me.Actualizar()

    End Sub
End Class
