' Presents a radio button as a flat white button with a check image before its text, grey when off
' and red when on, in a normal or small size. Styling is applied when the handle is created.
' Actualizar then refreshes the font, colour and image on every CheckedChanged, so the look always
' follows the check state.
Imports System.Windows.Forms
Imports System.Drawing

Public Class PIMRadioButton
    Inherits System.Windows.Forms.RadioButton


    Private _small As Boolean = False
    Public Property Small() As Boolean
        Get
            Return _small
        End Get
        Set(ByVal value As Boolean)
            ' Changing Small only repaints; the new font and image are applied by Actualizar on
            ' the next check change or handle creation.
            _small = value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Private Sub PIMRadioButton_HandleCreated(sender As System.Object, e As System.EventArgs) Handles MyBase.HandleCreated
        ' Runs again if the handle is recreated, reapplying all styling.
        Inicializo()
    End Sub

    Private Sub Inicializo()
        Try
            Me.TextImageRelation = Windows.Forms.TextImageRelation.ImageBeforeText
            Me.Appearance = Windows.Forms.Appearance.Button
            Me.FlatStyle = Windows.Forms.FlatStyle.Flat
            With Me.FlatAppearance
                .BorderSize = 0
                .MouseDownBackColor = Color.White
                .MouseOverBackColor = Color.White
                .CheckedBackColor = Color.White
            End With
            Me.Margin = New Padding(0)
            Me.Padding = New Padding(0)
            Me.Cursor = Cursors.Hand

            Me.Image = My.Resources.CheckOff
            Me.BackColor = Color.Transparent

            ' If the shared font cannot be read, the inherited font is kept and the rest of the
            ' styling still runs.
            Try
                Me.Font = BIMUtilidades.fuenteTexto
            Catch ex As Exception
            End Try

            Actualizar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Actualizar()
        ' Size and check state together pick one of four images; for example, Small with Checked
        ' gives CheckOnSmall with red text.
        If (_small) Then
            Me.Font = BIMUtilidades.fuenteTextoPequeño
        Else
            Me.Font = BIMUtilidades.fuenteTexto
        End If

        If (Me.Checked) Then
            Me.ForeColor = BIMUtilidades.Rojo
            If (_small) Then
                Me.Image = My.Resources.CheckOnSmall
            Else
                Me.Image = My.Resources.CheckOn
            End If
        Else
            Me.ForeColor = BIMUtilidades.Gris
            If (_small) Then
                Me.Image = My.Resources.CheckOffSmall
            Else
                Me.Image = My.Resources.CheckOff
            End If
        End If
    End Sub
    Private Sub PIMRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CheckedChanged
        Actualizar()
    End Sub

End Class
