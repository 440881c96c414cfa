' A TextBox that reformats whatever is assigned to Text according to _ARK_TipoDato: Entero goes
' through CInt, and Real goes through ConviertoDecimal with the set number of decimals. When the
' registry "Unidades" value read in the constructor is "3" or "4", real values are shown as feet
' and inches and read back through Text as one number of inches. The raw assigned string is kept
' in _textOriginal so that later setting changes can reformat it. In slider mode, two docked
' buttons start a 50 ms timer while held; each tick steps the value, clamps it, writes it back
' through Text and raises SliderCambiado.
Imports System.Windows.Forms
Imports InterfaceControls.Utilidades

Public Class CasillaTexto
    Inherits TextBox
    Public ctlBase As Object
    Enum TipoDato
        Entero
        Real
        Texto
        RealUniversal
        Angulo
    End Enum
    Private ControlPinchado As PictureBox = Nothing
    ' Como tiene que comportarse
    Private _Varios As Boolean = False
    Private _TipoDato As TipoDato = TipoDato.Real
    Private _NumeroDecimales As Integer = 2
    Private _isSlider As Boolean = False
    Private _IncrementoSlider As Single = 0.1
    Private _minimo As Single = 0
    Private _maximo As Single = 0
    Private WithEvents _botonAdd As PictureBox = Nothing
    Private WithEvents _botonDel As PictureBox = Nothing
    Private WithEvents elReloj As New Timer
    ''' <summary>
    ''' Last string given to the Text setter, before any formatting; the decimals and type setters
    ''' re-apply it.
    ''' </summary>
    Private _textOriginal As String = Nothing

    Public Property _ARK_MinimunValue() As Single
        Get
            Return _minimo
        End Get
        Set(ByVal value As Single)
            _minimo = value
        End Set
    End Property
    Public Property _ARK_MaximunValue() As Single
        Get
            Return _maximo
        End Get
        Set(ByVal value As Single)
            _maximo = value
        End Set
    End Property
    Public Property _ARK_IncrementoSlider() As Single
        Get
            Return _IncrementoSlider
        End Get
        Set(ByVal value As Single)
            _IncrementoSlider = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the box a slider: beside its text it shows the ADD and DEL buttons that, held down,
    ''' step its value by _ARK_IncrementoSlider between the minimum and the maximum.
    ''' </summary>
    Public Property _ARK_Slider() As Boolean
        Get
            Return _isSlider
        End Get
        Set(ByVal value As Boolean)
            _isSlider = value
            ' The buttons are created and docked inside the box only on the first assignment;
            ' later assignments just show or hide them.
            If _botonAdd Is Nothing Then
                _botonAdd = New PictureBox With {.Name = "ADD", .Image = My.Resources.nuevo, .Dock = DockStyle.Right, .Width = 16, .BorderStyle = BorderStyle.FixedSingle}
                _botonDel = New PictureBox With {.Name = "DEL", .Image = My.Resources.eliminar1, .Dock = DockStyle.Right, .Width = 16, .BorderStyle = BorderStyle.FixedSingle}
                Controls.AddRange({_botonDel, _botonAdd})
            End If
            _botonAdd.Visible = value
            _botonDel.Visible = value
        End Set
    End Property
    Public Property _ARK_Numero_Decimales() As Integer
        Get
            Return _NumeroDecimales
        End Get
        Set(ByVal value As Integer)
            _NumeroDecimales = value
            ' Reassigning the raw text runs the Text setter again, so the new decimal count takes
            ' effect on the displayed value.
            Text = _textOriginal
        End Set
    End Property
    Public Property _ARK_TipoDato() As TipoDato
        Get
            Return _TipoDato
        End Get
        Set(ByVal value As TipoDato)
            _TipoDato = value
            ' At design time the raw string is put back directly through MyBase.Text, without the
            ' setter's formatting.
            If DesignMode Then
                MyBase.Text = _textOriginal
                Invalidate()
            End If
        End Set
    End Property
    ' Is multisource
    Public Property _ARK_Varias_Fuentes() As Boolean
        Get
            Return _Varios
        End Get
        Set(ByVal value As Boolean)
            Dim elDialogo As New Utilidades.Dialogos
            ' The dialog helper is told about the new state before the flag is stored, so during
            ' that call _Varios still holds the old value.
            elDialogo.CambioEstadoVariasFuentes(Me, value)
            _Varios = value
        End Set
    End Property
    Public Overrides Property Text As String
        Get
            Dim valor As String = MyBase.Text
            If Not DesignMode Then
                ' Turns a displayed feet-inches string back into plain inches, so callers of Text
                ' at run time get a number whatever the display unit.
                If _ARK_TipoDato = TipoDato.Real And valor <> "" AndAlso (unidades = "3" Or unidades = "4") Then
                    valor = PiesPulgadasToMetros(valor)
                End If
            End If

            Return valor
        End Get
        Set(ByVal value As String)
            _textOriginal = value
            ' a mi me se convierten todos los valores en cadenas.
            Try
                ' If any conversion throws, the catch leaves value as it was at that moment and
                ' that string is displayed.
                If value <> "" And value IsNot Nothing Then
                    Select Case _ARK_TipoDato
                        Case TipoDato.Entero
                            value = CInt(value)
                        Case TipoDato.Real
                            Dim elNumero As New Utilidades.Numeros
                            value = elNumero.ConviertoDecimal(value, _ARK_Numero_Decimales, valorDecimal)
                            ' no se si es el caso actual pero convierto a pies y pulgadas la salida
                            If Not DesignMode Then
                                If unidades = "3" Or unidades = "4" And value <> "" Then
                                    value = MetrosToPiesPulgadas(value)
                                End If
                            End If
                    End Select
                End If
            Catch ex As Exception
            End Try
            MyBase.Text = value
        End Set
    End Property
    Private globo As ToolTip
    Private Function MetrosToPiesPulgadas(ByVal valor As String) As String
        Try
            ' The value is taken as inches: 30 gives pies = 2 and a remainder of 6 inches, which
            ' is passed through ConviertoDecimal using the registry Precision.
            Dim Pulgadas As Double = Val(valor)
            Dim pies As Integer = Int(Pulgadas / 12)
            Pulgadas = Pulgadas - pies * 12
            Dim elNumero As New Utilidades.Numeros
            Pulgadas = elNumero.ConviertoDecimal(Pulgadas, Val(Precision), valorDecimal)
            ' si solo quiere pulgadas lo grabamos asi
            If pies Then
                Return pies & "'-" & Pulgadas & """"
            Else
                Return Pulgadas & """"
            End If
        Catch ex As Exception
            Return valor
        End Try
    End Function
    Private Function PiesPulgadasToMetros(ByVal valor As String) As String
        Try
            Dim pies As Double = 0
            Dim Pulgadas As Double = 0
            ' "2'-6\"" splits at the dash into "2'" and "6\"", giving 2 * 12 + 6 = 30; a string
            ' with only the foot mark splits on it, and anything else is read as bare inches.
            If valor.Contains("-") Then
                Dim trozos
                trozos = valor.Split("-")
                pies = trozos(0).ToString.Replace("'", "")
                Pulgadas = trozos(1).ToString.Replace("""", "")
            ElseIf valor.Contains("'") Then
                Dim trozos
                trozos = valor.Split("'")
                pies = trozos(0)
                Pulgadas = trozos(1).ToString.Replace("""", "")
            Else
                Pulgadas = valor.ToString.Replace("""", "")
            End If
            Return pies * 12 + Pulgadas
        Catch ex As Exception
            ' On any parse failure the input string is returned unchanged.
            Return valor
        End Try
    End Function
    Public Function GetSingle() As Single
        Dim result As Single = 0
        Try
            If MyBase.Text <> "" Then
                ' solo admitimos numeros y el punto decimal.
                Dim para_comparar As Integer = Asc(MyBase.Text.Substring(0, 1))
                ' Checks the raw first character against ASCII digits 48 to 57, '.' (46) and '-'
                ' (45), then reads the converted Text. A display of "2'-6\"" starts with '2' and
                ' yields 30. Other input, or a failed conversion, leaves the result at 0.
                If (para_comparar > 47 And para_comparar < 58) Or para_comparar = 46 Or para_comparar = 45 Then
                    result = Text
                End If
            End If
        Catch ex As Exception

        End Try
        Return result
    End Function

    Private Sub CasillaTexto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Desactivamos  el modo multifuentes si tenemos activo
        If _ARK_Varias_Fuentes Then
            _ARK_Varias_Fuentes = False
            If globo IsNot Nothing Then
                globo.RemoveAll()
            End If
        End If
    End Sub

    Private Sub CasillaTexto_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If _ARK_Varias_Fuentes Then
            Dim elDialogo As New Utilidades.Dialogos
            ' The tooltip is created on first use and reused on later mouse moves.
            If globo Is Nothing Then
                globo = New ToolTip
            End If
            elDialogo.ColocoGloboVariasFuentes(sender, globo, "situese sobre la casilla y pulse una tecla")
        End If
    End Sub

    Private Sub CasillaTexto_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged

    End Sub
    Private Sub _botonAdd_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _botonAdd.MouseDown, _botonDel.MouseDown
        ' Activamos el reloj y guardamos quien es el que ha pinchado
        ControlPinchado = sender
        elReloj.Interval = 50
        elReloj.Enabled = True
    End Sub
    Private Sub _botonAdd_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _botonAdd.MouseUp, _botonDel.MouseUp
        ' Desactivamos el reloj
        elReloj.Enabled = False
    End Sub
    Private Sub elReloj_Tick(sender As Object, e As System.EventArgs) Handles elReloj.Tick
        ' Each tick starts from the current numeric value, so holding a button keeps stepping. For
        ' example, 1.95 with an increment of 0.1 and a maximum of 2 becomes 2.05 and is clamped to
        ' 2.
        Dim cantidad As Single = GetSingle()
        If ControlPinchado.Name = "ADD" Then
            cantidad += _IncrementoSlider
        Else
            cantidad -= _IncrementoSlider
        End If
        ' limitamos los valores.
        If cantidad < _minimo Then cantidad = _minimo
        ' A maximum of -1 turns off the upper bound; the minimum always applies.
        If _maximo <> -1 Then
            If cantidad > _maximo Then cantidad = _maximo
        End If
        ' asignamos el valor.
        Text = cantidad
        RaiseEvent SliderCambiado(cantidad)

    End Sub
    ' manejar el valor decimal separador de miles
    Public valorDecimal As String
    Public Event SliderCambiado(ByVal Valor As Single)
    Dim unidades As String = "2"
    Dim Precision As String = "2"
    Public Sub New()
        ' The unit and precision settings are read from the "planillas" registry key and replace
        ' the "2" defaults for this instance.
        Dim reg As New RegWin(True)
        With reg
            unidades = .Leer_Valor("planillas", "Unidades", False, False)
            Precision = .Leer_Valor("planillas", "Precision", False, False)
        End With
    End Sub
  
End Class
