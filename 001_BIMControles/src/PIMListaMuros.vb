''' <summary>
''' A user control that lists wall solutions as PIMMuro controls inside the Listado panel, filters
''' them and keeps one of them active. SetMuros rebuilds the panel in sorted order and fills
''' listaCompleta. FiltroMuros then hides the walls that fail the filters, fills listaFiltrada,
''' selects the first wall still shown and refreshes the counter through Actualizar. ClickMuro and
''' SetMuro both end in the muroSeleccionado event. listaFiltrada is only created in the Load
''' handler, so FiltroMuros relies on the control having loaded first.
''' </summary>
Public Class PIMListaMuros
    Private listaCompleta As Dictionary(Of String, BIMUtilidades.Solution) = Nothing
    Private listaFiltrada As List(Of BIMUtilidades.Solution) = Nothing

    Public Event muroSeleccionado(muro As PIMMuro)
    Public Event TodasSolucionesCambiada(modo As Boolean)

    ''' <summary>
    ''' Shows or hides the TodasSoluciones check box; in the designer the control is invalidated so
    ''' the change is redrawn at once.
    ''' </summary>
    Public Property ShowTodosMuros As Boolean
    Get
        Return _ShowTodosMuros
    End Get
    Set(value As Boolean)
        _ShowTodosMuros = value
        If TodasSoluciones IsNot Nothing Then
            TodasSoluciones.Visible = value
        End If

        If MyBase.DesignMode Then
            MyBase.Invalidate()
        End If
    End Set
    End Property
    Private _ShowTodosMuros As Boolean = False

    Private Sub PIMListaMuros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        listaFiltrada = New List(Of BIMUtilidades.Solution)

        'Correción del espacio inicial ocupado por el ScrollBar
        ' Right padding reserves the scrollbar's width so the items keep the same width once the
        ' vertical bar appears.
        Listado.Padding = New Padding(0, 0, SystemInformation.VerticalScrollBarWidth, 0)
        Listado.HorizontalScroll.Visible = False
    End Sub


    ''' <summary>
    ''' A wall stays visible only if it passes every key in filtros; unknown keys are ignored, and
    ''' Nothing or an empty dictionary shows every wall. For example, FILTROPRECIO 100 hides a wall
    ''' priced 120, and FILTRORUIDO 40 hides a wall whose acustica is 35.
    ''' </summary>
    Public Sub FiltroMuros(filtros As Dictionary(Of String, Object))
        Me.listaFiltrada.Clear()

        Dim muroVisible As PIMMuro = Nothing


        For Each muro As PIMMuro In Me.Listado.Controls
            Dim properties As BIMUtilidades.Solution = muro.Solution
            Dim visible As Boolean = True
            If filtros IsNot Nothing Then

                For Each filtro As String In filtros.Keys
                    Dim valorFiltro As Object = filtros(filtro)
                    Select Case filtro
                        Case "FILTROUSO"
                            If Not CheckCumpleUso(properties, valorFiltro) Then
                                visible = False
                            End If
                        Case "FILTROPRECIO"
                            If CInt(properties.precio) > CInt(valorFiltro) Then
                                visible = False
                            End If

                        Case "FILTROESPESOR"
                            If CInt(properties.espesor) > CInt(valorFiltro) Then
                                visible = False
                            End If

                        Case "FILTRORUIDO"
                            If CInt(valorFiltro) > CInt(properties.acustica) Then
                                visible = False
                            End If
                    End Select

                Next
            End If
            ' A checked TodasSoluciones shows every wall and counts it as found, whatever the
            ' filters decided.
            muro.Visible = visible Or Me.TodasSoluciones.Checked
            If visible Or Me.TodasSoluciones.Checked Then
                Me.listaFiltrada.Add(properties)
                If muroVisible Is Nothing Then
                    muroVisible = muro
                End If
            End If

        Next
        ' The first shown wall in panel order becomes active, which is the thickness-sorted order
        ' from SetMuros; if none is shown, the previous selection is left as it was.
        If muroVisible IsNot Nothing Then
            ClickMuro(muroVisible, True)
        End If

        Me.Actualizar()
    End Sub

    ''' <summary>
    ''' True when at least one lowercased filter use is contained in the wall's uso; an empty list
    ''' returns False, so that wall is hidden.
    ''' </summary>
    Private Function CheckCumpleUso(ByVal propertiesMuro As BIMUtilidades.Solution, valor As List(Of String)) As Boolean
        Dim resultado As Boolean = False
        For Each usoFiltro As String In valor
            If propertiesMuro.uso.Contains(usoFiltro.ToLower) Then
                resultado = True
            End If
        Next
        Return resultado
    End Function
    Private Sub ClickMuro(sender As PIMMuro, activo As Boolean)
        ' Clearing every flag first keeps at most one wall active.
        For Each muro As PIMMuro In Listado.Controls
            muro.Activo = False
        Next
        sender.Activo = True
        Me.Listado.ScrollControlIntoView(sender)
        RaiseEvent muroSeleccionado(sender)
    End Sub
    Public Function getMuroActivo() As PIMMuro
        For Each muro As PIMMuro In Listado.Controls
            If muro.Activo Then
                Return muro
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Selects the first wall whose familia equals the given text and returns True; returns False
    ''' for Nothing or when no wall matches.
    ''' </summary>
    Public Function SetMuro(muro As String) As Boolean
        If muro Is Nothing Then
            Return False
        End If
        For Each muroPIM As PIMMuro In Listado.Controls
            If muroPIM.Solution.familia = muro Then
                Me.ClickMuro(muroPIM, True)
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub Actualizar()
        Try
            ' An empty result brings the SinListado notice to the front and hides the counter; the
            ' counter text changes only when there is at least one wall.
            If Me.listaFiltrada.Count = 0 Then
                SinListado.Visible = True
                SinListado.BringToFront()
            Else
                SinListado.Visible = False
                cantidad.Text = Me.listaFiltrada.Count & " muros encontrados."
            End If
            cantidad.Visible = Not SinListado.Visible
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TodasSoluciones_Click(sender As Object, e As EventArgs) Handles TodasSoluciones.Click
        RaiseEvent TodasSolucionesCambiada(Me.TodasSoluciones.Checked)
    End Sub

    Public Async Function SetMuros(lista As Dictionary(Of String, BIMUtilidades.Solution)) As Task
        Me.listaCompleta = New Dictionary(Of String, BIMUtilidades.Solution)
        ' A new set replaces the walls of the previous one.
        While Me.Listado.Controls.Count > 0
            ' Disposing a child also removes it from the panel, so index 0 is always the next
            ' remaining wall.
            Me.Listado.Controls(0).Dispose()
        End While
        Dim listSorted As New SortedDictionary(Of String, BIMUtilidades.Solution)
        'Ordenar para jugar con ellos.
        For Each key As String In lista.Keys
            Dim muroNuevo As BIMUtilidades.Solution = lista(key)
            ' The thickness is left-padded with zeros to four characters so that text ordering
            ' matches numeric ordering: "95" becomes "0095 " plus the family and sorts before
            ' "0120 ...". Thicknesses longer than four characters are not padded.
            Dim keyNew As String = muroNuevo.espesor

            While keyNew.Length < 4
                keyNew = "0" & keyNew
            End While
            keyNew = keyNew & " " & muroNuevo.familia


            ' Two solutions with the same thickness and family produce the same key, and Add
            ' throws on the second.
            listSorted.Add(keyNew, muroNuevo)
        Next

        For Each key As String In listSorted.Keys
            Dim muroNuevo As BIMUtilidades.Solution = listSorted(key)
            Me.listaCompleta.Add(key, muroNuevo)
            Dim nuevoMuro As New PIMMuro
            nuevoMuro.Padding = New Padding(0)
            ' The sort key doubles as the control name and as the listaCompleta key.
            nuevoMuro.Name = key
            nuevoMuro.properties = muroNuevo
            AddHandler nuevoMuro.Click, AddressOf Me.ClickMuro
            Me.Listado.Controls.Add(nuevoMuro)
        Next
    End Function

End Class
