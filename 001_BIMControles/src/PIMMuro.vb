' A user control that shows one wall solution's data in labels and can be toggled on or off by
' clicking it. Assigning properties fills the labels and tooltips and stores the same object in
' the public Solution field. Load hooks each child control's Click to ClickControl, which flips
' Activo, recolours the control and raises Click with the new state.
Imports BIMUtilidades

Public Class PIMMuro
    Public Event Click(sender As PIMMuro, activo As Boolean)
    Public Property Activo As Boolean
        Get
            Return _activo
        End Get
        Set(ByVal value As Boolean)
            _activo = value
            ' In the designer only a repaint is requested; the on/off colours are applied only at
            ' run time.
            If (Me.DesignMode) Then
                Me.Invalidate()
            Else
                AsignoColorFondo()
            End If
        End Set
    End Property
    Private colorOff As Color = Color.White
    Private colorOn As Color = Color.LightSalmon
    Public Solution As Solution

    Private _activo As Boolean = False
    Private _properties As Solution
    Public Property properties As Solution
        Get
            Return _properties
        End Get
        Set(ByVal value As Solution)
            _properties = value
            mostrarProperties(value)
            If (Me.DesignMode) Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Private Sub mostrarProperties(valor As Solution)
        tituloA.Text = valor.familia
        ToolTip1.SetToolTip(tituloA, tituloA.Text)
        descripcionA.Text = valor.descripcion
        ToolTip1.SetToolTip(descripcionA, descripcionA.Text)
        precioA.Text = valor.precio
        transA.Text = valor.transmitancia
        ruidoA.Text = valor.acustica
        espesorA.Text = valor.espesor
        Me.Solution = valor
    End Sub
    Private Sub PIMMuro_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only controls that are already children when Load runs get the handler.
        For Each c As Control In Me.Controls
            AddHandler c.Click, AddressOf ClickControl
        Next
    End Sub
    Private Sub ClickControl(sender As Object, e As EventArgs)
        ' Setting the property recolours the control before the event is raised, so handlers see
        ' the new state.
        Activo = Not Activo
        Me.Invalidate()
        RaiseEvent Click(Me, Activo)
    End Sub
    Private Sub AsignoColorFondo()
        Try
            Dim col As Color = colorOff
            If (_activo) Then
                col = colorOn
            End If
            For Each ctrl As Control In Me.Controls
                ' Children that have any Tag keep their own background; only untagged ones follow
                ' the on/off colour.
                If (ctrl.Tag Is Nothing) Then ctrl.BackColor = col
            Next
            Me.BackColor = col
        Catch ex As Exception
        End Try
    End Sub
End Class
