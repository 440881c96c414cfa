Imports InterfaceControls.Utilidades

Public Class BarraSuperior

    Private registrowin As RegWin
    Public ponerEncima As Boolean = True
    ''' <summary>
    ''' PosicionoFormulario sets this when no layout marker has been saved for this program and
    ''' machine. The form is then centered, and saved tab and splitter state is not restored.
    ''' </summary>
    Private PrimeraVez As Boolean = False

    ''' <summary>
    ''' Marca el ultimo botón pulsado en la ventana
    ''' </summary>
    Public ElUltimoBotonMarcado As BotonMarcado

    ''' <summary>
    ''' Used only to build cadenaControl, so each machine gets its own layout marker.
    ''' </summary>
    Private nombreEquipo As String = System.Environment.GetEnvironmentVariable("COMPUTERNAME")
    ''' <summary>
    ''' Name of the marker value under "&lt;dialog&gt;\Dialogo" that records that a layout was
    ''' saved. Only the full constructor fills it, so with the other constructors it stays empty.
    ''' </summary>
    Private cadenaControl As String = ""

    Public Declare Function GetForegroundWindow Lib "user32" () As Integer

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SetForegroundWindow")> _
    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    Structure DatosControl
        Public Nombre As String
        Public ValorActual As String
        Public ValorDefecto As String
        Public Enabled As Boolean
        ''' <summary>
        ''' Set only when the "Varias Fuentes" entry reads "1". GestionoControl passes it to
        ''' CasillaTexto when writing.
        ''' </summary>
        Public VariasFuentes As Boolean
        ''' <summary>
        ''' Filled with the control found by name. It persists only in entries that
        ''' RecojoParametrosControles stores back.
        ''' </summary>
        Public ptControl As Windows.Forms.Control
    End Structure

    ''' <remarks>
    ''' Pares: valor actual
    ''' Pares: Valor por defecto.
    ''' </remarks>
    Public TodosControles As IDictionary = New SortedDictionary(Of String, DatosControl)

    ''' <summary>
    ''' Late-bound form. When it is Nothing, control lookups use _Loscontroles, and CerrarVentana
    ''' neither saves the layout nor closes anything.
    ''' </summary>
    Private _Formulario As Object
    Private _nombreDialogo As String

    Private VentanaAutoCAD As IntPtr = 0

    Private VentanaActual As IntPtr = 0
    Private FueraAutoCAD As Boolean = False

    Private _Loscontroles As Windows.Forms.Control.ControlCollection

    ''' <summary>
    ''' CerrarVentana writes the numeric value as the exit code, for example Salir as "-1" and
    ''' Temporal as "10". Aceptar equals Ok, so both take the collecting branch.
    ''' </summary>
    Public Enum BotonMarcado
        Ok = 1
        Salir = -1
        Temporal = 10
        Ayuda = 2
        Otros = 3
        Aceptar = Ok
        BotonIzq = 4
    End Enum

#Region "Procesamientos para la barra"

    ''' <summary>
    ''' Only changes the base path used by later reads and writes. Values already loaded are not
    ''' reloaded.
    ''' </summary>
    Public Sub PutNombreDialogo(nombre As String)
        _nombreDialogo = nombre
    End Sub

    ''' <summary>
    ''' Loads no values and has no form or controls to work on. _tipoVentana stays at its default,
    ''' Normal.
    ''' </summary>
    Public Sub New(ByVal NombreDialogo As String)
        registrowin = New RegWin(True)
        ' The exit code starts as "-1", the same code as Salir. A window that closes without
        ' CerrarVentana therefore reads as Salir.
        registrowin.Escribir_Valor("Planillas", "SalidaVentana", "-1")
        _nombreDialogo = NombreDialogo
    End Sub

    ''' <summary>
    ''' For a bare control collection without a form. Values are loaded and pushed at once, and
    ''' lookups go through _Loscontroles.
    ''' </summary>
    Public Sub New(ByVal nombreDialogo As String, ByVal Loscontroles As Windows.Forms.Control.ControlCollection)
        _nombreDialogo = nombreDialogo
        _Loscontroles = Loscontroles
        registrowin = New RegWin(True)
        registrowin.Escribir_Valor("Planillas", "SalidaVentana", "-1")

        LeerParametrosRegistro()
        ColocoParametrosEnControles()

    End Sub

    ''' <summary>
    ''' Loads and pushes values into a late-bound form. It does not position the form, hook Escape
    ''' or build cadenaControl, and the window type stays Normal.
    ''' </summary>
    Public Sub New(ByVal formulario As Object, ByVal nombreDialogo As String)

        registrowin = New RegWin(True)
        registrowin.Escribir_Valor("Planillas", "SalidaVentana", "-1")
        _Formulario = formulario
        _nombreDialogo = nombreDialogo


        LeerParametrosRegistro()
        ColocoParametrosEnControles()


    End Sub

    ''' <summary>
    ''' Normal loads and saves values and layout. NormalSinParametros skips parameter handling and
    ''' is never closed by CerrarVentana. Emergente and Popup collect without saving and hand their
    ''' values to the parent. gradiente and Secundario have no case in PosicionoFormulario,
    ''' CerrarVentana or SalvoPosicionVentana: they are centered, not collected and their layout is
    ''' not saved, but their values still load.
    ''' </summary>
    Public Enum tipoForm
        Normal = 0
        Emergente = 1
        Popup = 2
        NormalSinParametros = 3
        gradiente = 4
        Secundario = 5
    End Enum

    Public Sub New(ByVal formulario As System.Windows.Forms.Form, _
                   ByVal NombreDialogo As String, _
                   ByVal TipoVentana As tipoForm, _
                   Optional ByVal FormPadre As Object = Nothing, _
                   Optional ByVal ColocoParametrosAuto As Boolean = True, Optional ByVal StopAutoCAD As Boolean = True, _
                    Optional ByVal elControl As Windows.Forms.Control = Nothing)

        registrowin = New RegWin(True)
        ' Must be built before PosicionoFormulario below reads the marker stored under this name.
        cadenaControl = "Visualizado " & registrowin.NombrePrograma & " " & nombreEquipo
        registrowin.Escribir_Valor("Planillas", "SalidaVentana", "-1")
        _Formulario = formulario
        _nombreDialogo = NombreDialogo
        _tipoVentana = TipoVentana
        _FormPadre = FormPadre
        _StopAutoCAD = StopAutoCAD
        _ElControl = elControl
        ' The parent's on-screen values are collected into its dictionary first. The child then
        ' starts from what the user currently sees rather than from what was last loaded. The
        ' parent must expose a barraSuperior member, because access is late bound.
        If Not FormPadre Is Nothing Then
            FormPadre.barraSuperior.RecojoParametrosControles()
        End If
        ' DPI scaling keeps control sizes consistent with the restored bounds on high-DPI screens.
        formulario.AutoScaleMode = Windows.Forms.AutoScaleMode.Dpi

        ' Setting TopMost on and off raises the form in the z-order once, without leaving it
        ' pinned above other windows.
        If Not StopAutoCAD Then
            formulario.TopMost = True
            formulario.TopMost = False
        End If
        PosicionoFormulario()
        ' NormalSinParametros skips loading and pushing values altogether.
        If Not _tipoVentana = tipoForm.NormalSinParametros Then
            If FormPadre Is Nothing Then
                LeerParametrosRegistro()
            Else
                TodosControles = FormPadre.BarraSuperior.TodosControles
            End If
            're-añadido para recoger los parametros que se puedan haber quedado pendientes por algun orden de seleccion
            If ColocoParametrosAuto Then
                ' A value that a control rejects must not stop the form from being built, so
                ' errors are dropped here.
                Try
                    ColocoParametrosEnControles()
                Catch ex As Exception

                End Try
            End If
        End If

        ' KeyPreview makes the form receive KeyDown before the focused control, so Escape works
        ' wherever focus is.
        formulario.KeyPreview = True
        AddHandler formulario.KeyDown, AddressOf KeyDownFormulario

    End Sub

    ''' <summary>
    ''' Escape closes as Salir, so control values are not collected and the parameters are not
    ''' saved.
    ''' </summary>
    Private Sub KeyDownFormulario(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyValue = Windows.Forms.Keys.Escape Then
            CerrarVentana(BotonMarcado.Salir)
        End If
    End Sub
    ''' <summary>
    ''' Late-bound parent dialog, which must expose barraSuperior. It receives the button and, for
    ''' pop-ups, the collected values.
    ''' </summary>
    Private _FormPadre As Object
    Private _StopAutoCAD As Boolean
    ''' <summary>
    ''' Anchor control passed to Dialogos.PosicionarPopup when a Popup is positioned.
    ''' </summary>
    Private _ElControl As Windows.Forms.Control

    'Este proceso corre en un proceso distributivo en otro modulo de la planillas de calculo
    Public Function CerrarVentana(ByVal ElBoton As BotonMarcado, Optional ByVal NoCerrarFormulario As Boolean = False, Optional ByVal Parametro As String = "")
        ' When there is a parent, the button is recorded there. Code driving the parent reads the
        ' child's choice from the parent's ElUltimoBotonMarcado.
        If Not _FormPadre Is Nothing Then
            _FormPadre.barraSuperior.ElUltimoBotonMarcado = ElBoton
        Else
            ElUltimoBotonMarcado = ElBoton
        End If

        If ElBoton = BotonMarcado.Ok Or ElBoton = BotonMarcado.Temporal Then

            Select Case _tipoVentana
                Case tipoForm.NormalSinParametros
                Case tipoForm.Normal
                    ' Normal collects the values and saves each one under "<dialog>\Parametros".
                    ' It then stores Parametro as the temporary value.
                    RecojoParametrosControles(True)
                    registrowin.Escribir_Valor("Valores Temporales", "ParametroTemporal", Parametro)
                Case tipoForm.Popup, tipoForm.Emergente
                    ' Pop-ups collect without saving, then give the dictionary to the parent and
                    ' push it into the parent's controls, so the parent shows the child's edits.
                    RecojoParametrosControles()
                    If Not _FormPadre Is Nothing Then
                        _FormPadre.BarraSuperior.TodosControles = TodosControles
                        _FormPadre.BarraSuperior.ColocoParametrosEnControles()
                    End If
            End Select
        End If

        ' Written after collecting, so the exit code appears only once the values are saved. For
        ' example, Ok writes "1".
        registrowin.Escribir_Valor("Planillas", "SalidaVentana", CStr(ElBoton))

        If Not _Formulario Is Nothing Then
            ' Called for every form, but it writes only for Normal types. The saved bounds are
            ' those at the moment of closing.
            SalvoPosicionVentana()
            If Not _tipoVentana = tipoForm.NormalSinParametros Then
                ' NormalSinParametros forms are never closed here. Other forms stay open when
                ' NoCerrarFormulario is True.
                If Not NoCerrarFormulario Then
                    _Formulario.Close()
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Keys are upper-case control names. The non-generic IDictionary indexer of SortedDictionary
    ''' returns Nothing for a missing key, so an unknown or wrongly cased name yields Nothing
    ''' instead of an exception.
    ''' </summary>
    Public Function GetParametro(ByVal parametro As String) As String
        Dim ret As String = Nothing
        Dim elParam = TodosControles(parametro)
        If Not elParam Is Nothing Then
            ret = elParam.valorActual
        End If
        Return ret

    End Function

    ''' <summary>
    ''' Changes only the dictionary: controls keep their old value until ColocoParametrosEnControles
    ''' runs, and the store receives only the "-1" Varias Fuentes marker. Returns True whenever the
    ''' name exists, even if nothing changed.
    ''' </summary>
    Public Function CambioParametro(ByVal parametro As String, ByVal valor As String)
        Dim elParam = TodosControles(parametro)
        If Not elParam Is Nothing Then
            ' The comparison happens before "True"/"False" are mapped to "1"/"0". Passing "True"
            ' while the value is "1" therefore still counts as a change and writes the marker.
            If valor <> elParam.valorActual Then
                If valor = "True" Then valor = "1"
                If valor = "False" Then valor = "0"

                elParam.valorActual = valor
                ' DatosControl is a value type, so the edited copy must be written back for the
                ' change to take effect.
                TodosControles(parametro) = elParam
                registrowin.Escribir_Valor(_nombreDialogo & "\Parametros\Varias Fuentes", UCase(parametro), "-1")

            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A new dictionary is built because entries are structure copies and the one being enumerated
    ''' cannot be reassigned inside the loop. Controls are refreshed afterwards, but nothing is
    ''' written to the store.
    ''' </summary>
    Public Function ResetValores()
        Dim NuevosControles As IDictionary = New SortedDictionary(Of String, DatosControl)

        For Each kvp As DictionaryEntry In TodosControles
            Dim dato As BarraSuperior.DatosControl = kvp.Value
            dato.ValorActual = dato.ValorDefecto
            NuevosControles.Add(kvp.Key, dato)
        Next
        TodosControles = NuevosControles
        ColocoParametrosEnControles()
        NuevosControles = Nothing
        Return True
    End Function

    Function GestionoUnControl(ByVal cont As Control, ByVal WriteControl As Boolean, ByVal dato As DatosControl, Optional VariasFuentes As Boolean = False) As String
        Return GestionoControl(cont, WriteControl, dato, VariasFuentes)
    End Function

    ''' <summary>
    ''' In write mode the method pushes dato.ValorActual into the control and returns Nothing. In
    ''' read mode it returns the control's value as a string. The type test uses a leading dot, so
    ''' ".BUTTON" does not match RADIOBUTTON and ".LISTBOX" does not match CHECKEDLISTBOX. An
    ''' unmatched type reads as Nothing.
    ''' </summary>
    Function GestionoControl(ByVal cont As Control, ByVal WriteControl As Boolean, ByVal dato As DatosControl, Optional ByVal VariasFuentes As Boolean = False) As String
        Dim ValorDef As String = dato.ValorActual
        Dim Devuelvo As String = Nothing
        Dim varfuentes As Boolean = False
        ' The full type name includes the namespace, which the INTERFACECONTROLS test below
        ' relies on.
        Dim nombre = UCase(cont.GetType.ToString)

        If nombre.Contains(".TEXTBOX") _
                    Or nombre.Contains(".LABEL") _
                    Or nombre.Contains(".BUTTON") _
                    Or nombre.Contains(".COMBOBOX") _
                    Or nombre.Contains(".LINKLABEL") Then

            If WriteControl Then
                cont.Text = ValorDef
            Else
                Devuelvo = cont.Text
            End If
        ElseIf nombre.Contains(".NUMERICUPDOWN") Then
            Dim cont2 As Windows.Forms.NumericUpDown = cont
            If WriteControl Then
                ' CInt rounds a stored fractional value to a whole number before it is assigned.
                cont2.Value = CInt(ValorDef)
            Else
                Devuelvo = cont2.Value
            End If

        ElseIf nombre.Contains(".TRACKBAR") Then
            Dim cont2 As Windows.Forms.TrackBar = cont
            If WriteControl Then
                cont2.Value = ValorDef
            Else
                Devuelvo = cont2.Value
            End If

        ElseIf nombre.Contains(".TABCONTROL") Then
            Dim cont2 As Windows.Forms.TabControl = cont
            If WriteControl Then
                ' The value may be a tab name or an index. For example, "tpGeneral" selects that
                ' tab by key, while "2" selects index 2 unless a tab is actually named "2".
                If cont2.TabPages.ContainsKey(ValorDef) Then
                    cont2.SelectedTab = cont2.TabPages(ValorDef)
                Else
                    cont2.SelectedIndex = CInt(ValorDef)
                End If
            Else
                ' The read format follows ValorDefecto. A default that parses as an integer, such
                ' as "0", makes the method return the selected index. Otherwise CInt throws and
                ' the selected tab's name is returned, so the saved value stays the same kind as
                ' the default.
                Try
                    Dim a = CInt(dato.ValorDefecto)
                    Devuelvo = cont2.SelectedIndex
                Catch ex As Exception
                    Devuelvo = cont2.SelectedTab.Name
                End Try
            End If
        ElseIf nombre.Contains(".CHECKBOX") Then
            Dim cont2 As Windows.Forms.CheckBox = cont
            If WriteControl Then
                ' Only "1" checks the box; "True" or "-1" unchecks it. This is why CambioParametro
                ' maps "True" to "1".
                If ValorDef = "1" Then
                    cont2.Checked = True
                Else
                    cont2.Checked = False
                End If
            Else
                If cont2.Checked Then
                    Devuelvo = "1"
                Else
                    Devuelvo = "0"

                End If
            End If

        ElseIf nombre.Contains(".RADIOBUTTON") Then

            Dim cont2 As Windows.Forms.RadioButton = cont

            If WriteControl Then
                If ValorDef = "1" Then
                    cont2.Checked = True
                Else
                    cont2.Checked = False
                End If
            Else
                If cont2.Checked Then
                    Devuelvo = "1"
                Else
                    Devuelvo = "0"

                End If
            End If

        ElseIf nombre.Contains(".DATETIMEPICKER") Then
            Dim cont2 As Windows.Forms.DateTimePicker = cont

            If WriteControl Then
                cont2.Value = ValorDef
            Else
                Devuelvo = cont2.Value
            End If

        ElseIf nombre.Contains(".CHECKEDLISTBOX") Then
            Dim cont2 As Windows.Forms.CheckedListBox = cont
            If WriteControl Then
                ' Values in the comma list are matched to item text without regard to case.
                ' Matching items are checked, but items that are already checked are never
                ' cleared. For example, "a,C" checks items "A" and "C".
                Dim listprov = ValorDef.Split(",")
                If Not listprov Is Nothing Then
                    For Each elvalor In listprov
                        For w = 0 To cont2.Items.Count - 1
                            If cont2.Items(w).ToString.ToUpper = elvalor.ToUpper Then
                                cont2.SetItemChecked(w, True)
                            End If
                        Next
                    Next
                End If
            Else
                Dim acumulado As String = ""
                ' Joins the checked items with commas, for example "A,C". The For Each As String
                ' loop requires the items to be strings.
                For Each item As String In cont2.CheckedItems
                    acumulado &= IIf(acumulado = "", "", ",") & item
                Next

                Devuelvo = acumulado
            End If
        ElseIf nombre.Contains(".LISTBOX") Then
            Dim cont2 As Windows.Forms.ListBox = cont
            If WriteControl Then
                ' Each value is assigned to SelectedItem in turn, so how many stay selected
                ' depends on the list's SelectionMode.
                Dim listprov = ValorDef.Split(",")
                If Not listprov Is Nothing Then
                    For Each elvalor In listprov
                        cont2.SelectedItem = elvalor
                    Next
                End If
            Else
                ' Each item is prefixed with a comma, and the first comma is stripped afterwards,
                ' so ",A,B" becomes "A,B".
                Dim acumulado As String = ""
                For Each item As String In cont2.SelectedItems
                    acumulado &= "," & item
                Next
                If Not acumulado = "" Then
                    If acumulado.Substring(0, 1) = "," Then acumulado = acumulado.Substring(1)
                End If

                Devuelvo = acumulado
            End If

        ElseIf nombre.Contains("INTERFACECONTROLS") Then
            If nombre.Contains(".CASILLATEXTO") Then
                Dim elcontrol As CasillaTexto = CType(cont, CasillaTexto)
                If WriteControl Then
                    elcontrol.valorDecimal = ValorDecimal
                    elcontrol._ARK_Varias_Fuentes = VariasFuentes
                    elcontrol.Text = ValorDef
                Else
                    ' If the entry is flagged as multi-source but the control's flag has been
                    ' cleared, the marker below is forced even when the text equals the default.
                    If elcontrol._ARK_Varias_Fuentes = False And dato.VariasFuentes Then
                        varfuentes = True
                    End If

                    Devuelvo = elcontrol.Text
                    Select Case elcontrol._ARK_TipoDato
                        Case CasillaTexto.TipoDato.Real
                            Dim num As New Utilidades.Numeros
                            ' Both the text and the default are passed through the same decimal
                            ' conversion. If they match, the default string itself is returned, so
                            ' a difference only in number formatting counts as unchanged.
                            Dim elv As String = num.ConviertoDecimal(Devuelvo, elcontrol._ARK_Numero_Decimales, ValorDecimal)
                            Dim elDefecto As String = num.ConviertoDecimal(dato.ValorDefecto, elcontrol._ARK_Numero_Decimales, ValorDecimal)
                            Devuelvo = If(elv = elDefecto, dato.ValorDefecto, elv)
                    End Select
                End If
            End If
        End If
        ' In read mode, a value that differs from the default, or a cleared multi-source flag,
        ' writes "-1" under "<dialog>\Parametros\Varias Fuentes" with the control's upper-cased
        ' name.
        If Not WriteControl Then
            If varfuentes Or Not Devuelvo = dato.ValorDefecto Then
                registrowin.Escribir_Valor(_nombreDialogo & "\Parametros\Varias Fuentes", UCase(cont.Name), "-1")
            End If
        End If


        Return Devuelvo
    End Function


    Public Function LeerParametrosRegistro(Optional ByVal nomDial As String = Nothing, Optional listaControles As Collections.ObjectModel.Collection(Of String) = Nothing) As Boolean
        If nomDial Is Nothing Then nomDial = _nombreDialogo

        Dim listP As Object
        ' Each entry is late bound: dato is the parameter name and valor is its stored value.
        listP = registrowin.Leo_lista_valores(nomDial & "\Parametros", , , True)
        If Not listP Is Nothing Then
            For Each reg In listP
                Dim elparam As New DatosControl
                Dim nomparam As String = reg.dato

                nomparam = nomparam.ToUpper
                Dim bol As Boolean = True
                If Not listaControles Is Nothing Then
                    If Not listaControles.Contains((nomparam)) Then bol = False
                End If
                If bol Then
                    ' An existing entry is reused, so its ValorDefecto and VariasFuentes carry
                    ' over and only ValorActual and Enabled are refreshed.
                    If TodosControles.Contains(nomparam) Then
                        elparam = TodosControles(nomparam)
                    End If
                    elparam.Nombre = nomparam
                    elparam.valorActual = reg.valor
                    ' The first load fixes the default. For example, a first load of "5" sets both
                    ' values to "5"; a later load of "7" changes the current value to "7" and
                    ' keeps the default at "5".
                    If elparam.ValorDefecto Is Nothing Then
                        elparam.ValorDefecto = reg.valor
                    End If
                    elparam.Enabled = True

                    ' A "Desactivados" value of "0" disables the control. Any other value, or no
                    ' value, leaves it enabled. ColocoParametrosEnControles applies this.
                    Dim estado = registrowin.Leer_Valor(nomDial & "\Parametros\Desactivados", elparam.Nombre)
                    If Not estado Is Nothing Then
                        If estado = "0" Then elparam.Enabled = False
                    End If

                    Dim estado2 = registrowin.Leer_Valor(nomDial & "\Parametros\Varias Fuentes", elparam.Nombre)
                    If Not estado2 Is Nothing Then
                        If estado2 = "1" Then
                            elparam.VariasFuentes = True
                        End If
                    End If

                    If Not TodosControles.Contains(nomparam) Then
                        TodosControles.Add(nomparam, elparam)
                    Else
                        TodosControles(nomparam) = elparam
                    End If
                End If
            Next
        End If
        Return True

    End Function

    Public Function WriteReadControlToRegWin(ByVal cont As Windows.Forms.Control, ByVal direccionReg As String, Optional ByVal write As Boolean = False) As Boolean
        Try
            Dim elparam As New DatosControl
            If TodosControles.Contains(cont.Name.ToUpper) Then
                elparam = TodosControles(cont.Name.ToUpper)
            Else
                Return False
            End If

            If write Then
                registrowin.Escribir_Valor(direccionReg, elparam.Nombre, elparam.ValorActual)
            Else
                Dim devHabilitado = registrowin.Leer_Valor(direccionReg, elparam.Nombre)
                ' A missing value leaves the control as it is.
                If Not devHabilitado Is Nothing Then
                    elparam.ValorActual = devHabilitado
                    GestionoUnControl(cont, True, elparam)
                End If
            End If
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function

    Public Function RecojoParametrosControles(Optional ByVal SalvarToRegistro As Boolean = False, Optional ByVal nomDial As String = Nothing, Optional ByVal ListaControles As Collections.ObjectModel.Collection(Of String) = Nothing)
        Dim NuevosControles As IDictionary = New SortedDictionary(Of String, DatosControl)
        Dim dato As String
        Dim Dialogos As New Dialogos
        Dim NomDialReg As String = _nombreDialogo
        If Not nomDial Is Nothing Then
            NomDialReg = nomDial
        End If
        Try

            For Each kvp As DictionaryEntry In TodosControles

                Dim dato2 As BarraSuperior.DatosControl = kvp.Value
                Dim bol As Boolean = True

                If Not ListaControles Is Nothing Then
                    If Not ListaControles.Contains((dato2.Nombre)) Then bol = False
                End If
                If bol Then

                    If Not _Formulario Is Nothing Then
                        dato2.ptControl = Dialogos.BuscoControlByName(dato2.Nombre, _Formulario)
                    Else
                        dato2.ptControl = Dialogos.BuscoControlByName(dato2.Nombre, _Loscontroles)
                    End If
                    If Not dato2.ptControl Is Nothing Then
                        Try
                            ' If the read fails or the control is not found, the entry keeps its
                            ' previous ValorActual.
                            dato2.ValorActual = GestionoControl(dato2.ptControl, False, dato2)
                        Catch ex As Exception

                        End Try

                    End If

                    If SalvarToRegistro Then
                        ' Saving happens after the read, so the store receives the on-screen
                        ' value.
                        registrowin.Escribir_Valor(NomDialReg & "\Parametros", dato2.Nombre, dato2.ValorActual)
                    End If

                    NuevosControles.Add(dato2.Nombre, dato2)

                End If
            Next
            ' The dictionary is replaced only when the loop completes; an exception leaves the old
            ' one in place. The replacement also ends any sharing of the dictionary with a parent
            ' or child dialog.
            TodosControles = NuevosControles
        Catch ex As Exception
            dato = 1

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Pushes every entry into its control except names in ParametrosNoValidos. Layout is suspended
    ''' around the loop to avoid a relayout for each control.
    ''' </summary>
    Public Function ColocoParametrosEnControles(Optional ByVal ParametrosNoValidos As List(Of String) = Nothing) As Boolean
        Dim Dialogos As New Dialogos

        If Not _Formulario Is Nothing Then _Formulario.SuspendLayout()
        For Each kvp As DictionaryEntry In TodosControles
            Dim bol As Boolean = False
            Dim dato2 As BarraSuperior.DatosControl = kvp.Value
            If Not ParametrosNoValidos Is Nothing Then
                If ParametrosNoValidos.Contains((dato2.Nombre)) Then bol = True
            End If
            If Not bol Then
                If Not _Formulario Is Nothing Then
                    dato2.ptControl = Dialogos.BuscoControlByName(dato2.Nombre, _Formulario)
                Else
                    dato2.ptControl = Dialogos.BuscoControlByName(dato2.Nombre, _Loscontroles)
                End If
                If Not dato2.ptControl Is Nothing Then
                    Try
                        ' A value that one control rejects is skipped, so the remaining controls
                        ' are still filled.
                        GestionoControl(dato2.ptControl, True, dato2, dato2.VariasFuentes)
                    Catch ex As Exception

                    End Try

                    ' Enabled is applied even when writing the value failed.
                    dato2.ptControl.Enabled = dato2.Enabled
                End If
            End If

        Next
        If Not _Formulario Is Nothing Then _Formulario.ResumeLayout()
        Return True
    End Function

    Public WithEvents elReloj As Windows.Forms.Timer

    ''' <summary>
    ''' Restores size, position and window state, then tab indices and splitter state, from
    ''' "&lt;dialog&gt;\Dialogo". Any exception ends the restore silently, keeping whatever was
    ''' already applied.
    ''' </summary>
    Private Function PosicionoFormulario()
        Dim Dialogos As New Dialogos
        Try
            Dim lp As Object
            Dim lp2 As Object
            Dim direcc As String = _nombreDialogo & "\Dialogo"
            ' A missing or zero marker for this program and machine means first display.
            ' SalvoPosicionVentana writes "1" there.
            If CInt(registrowin.Leer_Valor(direcc, cadenaControl)) < 1 Then
                PrimeraVez = True
            End If

            ' Manual start position is needed for the Left and Top values set below to be used.
            If PrimeraVez Then
                _Formulario.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            Else
                _Formulario.StartPosition = Windows.Forms.FormStartPosition.Manual
            End If

            Dim rect As System.Drawing.Rectangle
            Dim NuevoX, NuevoY, NuevoAncho, NuevoAlto, NuevoEstado As Integer
            Select Case _tipoVentana

                Case BarraSuperior.tipoForm.Normal, BarraSuperior.tipoForm.NormalSinParametros
                    _Formulario.AllowTransparency = False
                    NuevoX = registrowin.Leer_Valor(direcc, "x")
                    NuevoY = registrowin.Leer_Valor(direcc, "y")
                    NuevoAncho = registrowin.Leer_Valor(direcc, "ancho")
                    NuevoAlto = registrowin.Leer_Valor(direcc, "alto")
                    NuevoEstado = registrowin.Leer_Valor(direcc, "estado")

                    rect.X = NuevoX
                    rect.Y = NuevoY
                    rect.Width = NuevoAncho
                    rect.Height = NuevoAlto

                    ' On first display, a MinimumSize above 5 on both sides becomes the size. For
                    ' example, MinimumSize 400x300 opens a centered 400x300 form.
                    If _Formulario.MinimumSize.Width > 5 And _
                       _Formulario.MinimumSize.Height > 5 Then
                        If PrimeraVez Then
                            rect.Width = _Formulario.MinimumSize.Width
                            rect.Height = _Formulario.MinimumSize.Height
                        End If
                    End If
                ' Emergente leaves rect empty, so it falls through to centering.
                Case BarraSuperior.tipoForm.Emergente

                Case BarraSuperior.tipoForm.Popup
                    rect = Dialogos.PosicionarPopup(_FormPadre, _Formulario, _ElControl)
                    NuevoEstado = 0
            End Select

            ' A zero width or height means no usable bounds, so the form is centered. The integer
            ' state maps to FormWindowState: 0 Normal, 1 Minimized, 2 Maximized.
            If Not rect.Width = 0 And _
                Not rect.Height = 0 Then
                With _Formulario
                    .Left = rect.X
                    .Top = rect.Y
                    .Width = rect.Width
                    .Height = rect.Height
                    .WindowState = NuevoEstado
                End With

            Else
                _Formulario.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            End If

            IntoToScreen(_Formulario)

            ' On first display there is no saved tab or splitter state, so the method stops here.
            If PrimeraVez Then
                Return True
            End If


            '++++++++++++++++++++++++++++++++++
            '       TAB CONTROLS
            '++++++++++++++++++++++++++++++++++
            lp = registrowin.Leo_lista_valores(direcc & "\TabControl", , , True)
            ' Each saved index is applied to the tab control with that name. Names that no longer
            ' exist are ignored.
            Dim cont2 As Windows.Forms.TabControl
            If Not lp Is Nothing Then
                For Each reg In lp
                    cont2 = Dialogos.BuscoControlByName(reg.dato, _Formulario)
                    If Not cont2 Is Nothing Then
                        cont2.SelectedIndex = reg.valor
                    End If
                Next
            End If

            '++++++++++++++++++++++++++++++++++
            '       SPLITCONTAINER
            '++++++++++++++++++++++++++++++++++
            lp2 = registrowin.Leo_lista_valores(direcc & "\SplitContainer", , , True)
            Dim cont3 As Windows.Forms.SplitContainer
            If Not lp2 Is Nothing Then
                For Each reg In lp2
                    cont3 = Dialogos.BuscoControlByName(reg.dato, _Formulario)
                    If Not cont3 Is Nothing Then
                        cont3.SplitterDistance = CInt(reg.valor)
                    End If
                Next
            End If

            '++++++++++++++++++++++++++++++++++
            '       SPLITCONTAINER Collapsed
            '++++++++++++++++++++++++++++++++++
            lp2 = registrowin.Leo_lista_valores(direcc & "\SplitContainerCollapsed", , , True)
            Dim cont4 As Windows.Forms.SplitContainer
            If Not lp2 Is Nothing Then
                For Each reg In lp2

                    cont4 = Dialogos.BuscoControlByName(reg.dato, _Formulario)
                    If Not cont4 Is Nothing Then
                        ' The stored text has the form "True;False" and is split into the two
                        ' collapse flags, which are converted to Boolean.
                        Dim arregloC As Object = CType(reg.valor, String).Split(";")
                        cont4.Panel1Collapsed = arregloC(0)
                        cont4.Panel2Collapsed = arregloC(1)
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Builds the bounding box of all screens, starting from the origin. If none of the form's
    ''' corners lies inside it, the form is centered. For example, with two 1920x1080 screens side
    ''' by side the box is 0,0 to 3840,1080, so a form at Left 5000 is centered.
    ''' </summary>
    Private Sub IntoToScreen(_Formul As Windows.Forms.Form)
        Dim PuntoMinimo As New Point(0, 0)
        Dim PuntoMaximo As New Point(0, 0)
        Dim imgRect As Rectangle
        For Each s As Screen In Screen.AllScreens
            If s.Bounds.X < PuntoMinimo.X Then PuntoMinimo.X = s.Bounds.X
            If s.Bounds.Y < PuntoMinimo.Y Then PuntoMinimo.Y = s.Bounds.Y
            If s.Bounds.X + s.Bounds.Width > PuntoMaximo.X Then PuntoMaximo.X = s.Bounds.X + s.Bounds.Width
            If s.Bounds.Y + s.Bounds.Height > PuntoMaximo.Y Then PuntoMaximo.Y = s.Bounds.Y + s.Bounds.Height
        Next

        imgRect = Rectangle.FromLTRB(PuntoMinimo.X, PuntoMinimo.Y, PuntoMaximo.X, PuntoMaximo.Y)

        With _Formul

            ' Rectangle.Contains excludes the right and bottom edges. A corner lying in a gap
            ' between screens still counts as inside the box.
            If imgRect.Contains(.Left, .Top) _
                Or imgRect.Contains(.Left, .Top + .Height) _
                Or imgRect.Contains(.Left + .Width, .Top + .Height) _
                Or imgRect.Contains(.Left + .Width, .Top) Then

            Else
                ' StartPosition takes effect only when the form is shown, which is why this runs
                ' from the constructor.
                _Formul.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            End If
        End With

    End Sub


    Private _tipoVentana As tipoForm
    ''' <summary>
    ''' Decimal separator given to CasillaTexto and to the Real value conversion.
    ''' </summary>
    Private ValorDecimal As String = "."

    Public Sub SalvoPosicionVentanaActual()
        SalvoPosicionVentana()
    End Sub

    Private Function SalvoPosicionVentana()
        ' Bounds taken while minimized would overwrite the useful ones, so nothing is saved.
        If _Formulario.WindowState = Windows.Forms.FormWindowState.Minimized Then
            Return Nothing  'No se salva posición cuando se minimiza la ventana
        End If

        ' Only Normal and NormalSinParametros save a layout; other types return False.
        Select Case _tipoVentana
            Case tipoForm.Normal, tipoForm.NormalSinParametros
            Case Else
                Return False
        End Select

        With _Formulario
            Dim ImmX As Integer = .Left
            Dim ImmY As Integer = .Top
            Dim ImmW As Integer = .Width
            Dim ImmH As Integer = .Height
            Dim ImmEstado As Integer = .WindowState

            Dim direcc = _nombreDialogo & "\Dialogo"
            registrowin.Escribir_Valor(direcc, "x", CStr(ImmX))
            registrowin.Escribir_Valor(direcc, "y", CStr(ImmY))
            registrowin.Escribir_Valor(direcc, "ancho", CStr(ImmW))
            registrowin.Escribir_Valor(direcc, "alto", CStr(ImmH))
            registrowin.Escribir_Valor(direcc, "estado", CStr(ImmEstado))
            ' The marker tells the next PosicionoFormulario on this program and machine that a
            ' layout exists.
            registrowin.Escribir_Valor(direcc, cadenaControl, "1")


            'guardo el valor de todas las distribuciones en SplitContainer
            Dim dialogos As New Dialogos
            ' Stores each splitter position under the container's name; PosicionoFormulario reads
            ' it back by that name.
            registrowin.Creo_clave_registro(direcc & "\SplitContainer")
            dialogos.BuscoControlesByTipo("SPLITCONTAINER", _Formulario)
            If dialogos.listacont.Count > 0 Then
                For w = 0 To dialogos.listacont.Count - 1
                    Dim SP As Windows.Forms.SplitContainer = dialogos.listacont.Item(w)
                    registrowin.Escribir_Valor(direcc & "\SplitContainer", SP.Name, CStr(SP.SplitterDistance))
                Next
            End If
            registrowin.Creo_clave_registro(direcc & "\SplitContainerCollapsed")
            dialogos.BuscoControlesByTipo("SPLITCONTAINER", _Formulario)
            If dialogos.listacont.Count > 0 Then
                For w = 0 To dialogos.listacont.Count - 1
                    Dim SP As Windows.Forms.SplitContainer = dialogos.listacont.Item(w)
                    ' Saved as "True;False" text, which PosicionoFormulario splits on ";".
                    registrowin.Escribir_Valor(direcc & "\SplitContainerCollapsed", SP.Name, CStr(SP.Panel1Collapsed) & ";" & CStr(SP.Panel2Collapsed))
                Next
            End If


            'guardo el valor de todos los tabcontrol
            Dim dialog As New Dialogos
            registrowin.Creo_clave_registro(direcc & "\TabControl")
            dialog.BuscoControlesByTipo("TABCONTROL", _Formulario)
            If dialog.listacont.Count > 0 Then
                For w = 0 To dialog.listacont.Count - 1
                    Dim Tb As Windows.Forms.TabControl = dialog.listacont.Item(w)
                    ' Stores the selected index of each tab control, which is restored on the next
                    ' display that is not the first.
                    registrowin.Escribir_Valor(direcc & "\TabControl", Tb.Name, CStr(Tb.SelectedIndex))
                Next
            End If
            Return True
        End With
    End Function

#End Region

End Class
