''' <summary>
''' Control de seleccion de recintos
''' </summary>
Public Class PIMRecintos
    ''' <summary>
    ''' Se dispara este evento cuando se hace click a un muro
    ''' </summary>
    Public Event WallSelected(ByVal name As String)

    Private _isAuto As Boolean = False
    Private _nameAuto As String = ""
    Private _current As String = ""
    Private _userNames As Dictionary(Of String, String) = Nothing

    ''' <summary>
    ''' Esta propiedad se usa para saber si tenemos visibles o no a los auto-detectados
    ''' </summary>
    Public Property isAuto As Boolean
        Set(value As Boolean)
            _isAuto = value
            ' Panel1 holds the auto-detected name, so it is hidden when isAuto is False.
            Me.Split.Panel1Collapsed = Not value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
        Get
            Return _isAuto
        End Get
    End Property
    ''' <summary>
    ''' Nota: Dependerá de la propiedad <b>userNames</b> para el mapeo de los nombres de recintos. <i>Asigna al control valores en modo design-time.</i>
    ''' </summary>
    Public Property nameAuto As String
        Set(value As String)
            _nameAuto = value
            Me.NombreRecinto.Text = value
            ' The search runs right away, so LoadRecintos and userNames must be set before
            ' nameAuto or nothing gets checked.
            SearchRecinto(value)
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
        Get
            Return _nameAuto
        End Get
    End Property
    ''' <summary>
    ''' Recinto actual seleccionado
    ''' </summary>
    Public Property current As String
        Set(value As String)
            _current = value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
        Get
            Return _current
        End Get
    End Property
    ''' <summary>
    ''' Mapea los nombres de los auto-detectados para que pueda ser checados en la lista
    ''' </summary>
    Public Property userNames As Dictionary(Of String, String)
        Set(value As Dictionary(Of String, String))
            _userNames = value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
        Get
            Return _userNames
        End Get
    End Property

    ''' <summary>
    ''' Limpia al control
    ''' </summary>
    Public Sub Clean()
        While Me.Controlador.Controls.Count > 0
            Me.Controlador.Controls(0).Dispose()
        End While
        Me.Controlador.Controls.Clear()
    End Sub
    ''' <summary>
    ''' Carga los recintos con la lista de nombres específicada
    ''' </summary>
    ''' <param name="listaNombres">Lista de nombres de recintos</param>
    Public Sub LoadRecintos(ByVal listaNombres As List(Of String))
        ' Names are appended without clearing, so call Clean first to avoid duplicates. An error
        ' stops the loop and keeps the items already added.
        Try
            For Each Nombre As String In listaNombres
                Dim item As New PIMRadioButton
                item.Text = Nombre
                item.AutoSize = True
                item.Margin = New Padding(0, -5, 0, -5)
                AddHandler item.CheckedChanged, AddressOf option_CheckedChanged
                Controlador.Controls.Add(item)
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Evento click en los opciones de recinto
    ''' </summary>
    Private Sub option_CheckedChanged(sender As Object, e As EventArgs)
        ' CheckedChanged fires on both uncheck and check, so the handler reports the first checked
        ' button in list order rather than the sender.
        For Each Rb As PIMRadioButton In Controlador.Controls
            If (Rb.Checked = True) Then
                current = Rb.Text
                RaiseEvent WallSelected(current)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Esta funcion se usa para sincronizar los muros con los recintos seleccionados en la ventana que se esta usando
    ''' </summary>
    Public Sub setCurrent(ByVal nombre As String)
        ' current changes even when no button matches, and then WallSelected is not raised.
        current = nombre
        For Each Rb As PIMRadioButton In Controlador.Controls
            ' This compare is case-sensitive, unlike SearchRecinto.
            If Rb.Text = nombre Then
                ' Checking a button raises CheckedChanged, so syncing from the host also raises
                ' WallSelected back to it.
                Rb.Checked = True
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Hace auto-busqueda con el nombre especificado
    ''' </summary>
    Public Sub SearchRecinto(ByVal Value As String)
        Try


            For Each Rb As PIMRadioButton In Controlador.Controls
                If Rb.Text.ToLower = Value.ToLower Then
                    Rb.Checked = True
                    Exit For
                End If
            Next
            ' If userNames is Nothing, this line throws and the empty Catch ends the search, so
            ' only the direct match above applies.
            For Each nombre As String In Me.userNames.Keys
                If nombre.ToLower = Value.ToLower Then
                    Dim nombreMapeado As String = Me.userNames(nombre)
                    For Each Rb As PIMRadioButton In Controlador.Controls
                        If Rb.Text.ToLower = nombreMapeado.ToLower Then
                            Rb.Checked = True
                            Exit For
                        End If
                    Next
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
