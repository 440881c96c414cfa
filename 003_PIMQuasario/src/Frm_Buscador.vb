' Drives a search window that lets the user filter a list of wall solutions by use, noise, price
' and thickness, then apply the chosen one to the current model. Setup is deferred: the Shown
' event starts a one-shot timer whose tick sizes the three sliders from the solution catalogue,
' fills the list, restores the saved filter settings from the registry and filters. Until then a
' loading flag keeps the change handlers idle. Picking a family of the model caches its wall
' count, area and length, so each later refresh can recalculate the benefits for the selected
' wall. Three action buttons import the selected solution's family, then either close the form
' with an action code in public fields or replace the family across the model directly.
#Region "Imports"
Imports BIMControles
Imports InterfaceControls
Imports PIM_Quasario.RevitUtilities

#End Region

Public Class Frm_Buscador

    ''' <summary>
    ''' Rebuilt from scratch on every FiltroMuros call and handed to the list; keys are the
    ''' upper-cased names of the checked filter boxes.
    ''' </summary>
    Private filtros As New Dictionary(Of String, Object)
    Dim msgError As New RevitUtilities.Working(Me)
    Private Barrasuperior As BarraSuperior
    ''' <summary>
    ''' Registry path shared by the top bar and, with a "\Valores" suffix, by the saved filter
    ''' settings in GestionValores.
    ''' </summary>
    Private hkeyReg As String = "Planillas\Talbeto\Buscador"
    ''' <summary>
    ''' Stays True until the timer tick has set the slider ranges, so Actualizar and FiltroMuros
    ''' return at once for every change made before then.
    ''' </summary>
    Dim loading As Boolean = True
    ''' <summary>
    ''' Area, length, count and family data are filled when a model family is picked and reused by
    ''' each Actualizar call; until then they stay at zero and Nothing.
    ''' </summary>
    Dim areaMuros As Double = 0
    Dim lonMuros As Double = 0
    Dim currentDatosFamilia As BIMControles.BIMUtilidades.datosFamilia
    Dim CantidadMuros As Integer = 0
    ''' <summary>
    ''' Public so that the form's result, an action code of "CHANGE" or "CREATE" and the imported
    ''' family, can be read after it closes; both are Nothing when no action was chosen.
    ''' </summary>
    Public actionToExecute As String = Nothing
    Public currentFamily As String = Nothing

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Inicializaciones opcionales se agregan a continuación de la llamada a InitializeComponent().
        Me.Barrasuperior = New BarraSuperior(Me, hkeyReg, BarraSuperior.tipoForm.Secundario)
        ' Started from the Shown handler; its tick performs the one-time setup after the window is
        ' on screen.
        Me.temporizador = New Timer()
        Me.temporizador.Interval = 500
    End Sub

    Private Sub Frm_Buscador_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'Cargamos las familias disponibles en planta
            Dim currentModelFamilies = Familias.GetWallTypes(ApplicationRevit.getCurrentDocument)
            ' Fills the family picker with the wall types of the current document; its
            ' FamiliaSeleccionada event later caches that family's wall totals.
            FamiliaUsuario.SetFamilias(currentModelFamilies)

        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Syncs the panels and value labels with the check boxes and sliders, then recalculates the
    ''' benefits of the list's active wall from the cached totals of the picked family.
    ''' </summary>
    Private Sub Actualizar()
        Try
            ' Skipped during setup; the timer tick writes the value labels itself for that reason.
            If loading Then
                Exit Sub
            End If
            PanelUso.Enabled = FiltroUso.Checked
            PanelRuido.Enabled = FiltroRuido.Checked
            PanelPrecio.Enabled = FiltroPrecio.Checked
            PanelEspesor.Enabled = FiltroEspesor.Checked
            ValorRuido.Text = sliderRuido.Value
            ValorPrecio.Text = sliderPrecio.Value
            ValorEspesor.Text = sliderEspesor.Value
            Dim muroSeleccionado As PIMMuro = Me.ListadoMuros.getMuroActivo
            If muroSeleccionado IsNot Nothing Then
                Beneficios.CalculateProfits(muroSeleccionado, areaMuros, lonMuros, CantidadMuros, currentDatosFamilia)
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Saves (escribir True) or restores the filter check boxes, use, slider values and picked
    ''' family under the "\Valores" subkey of the form's registry path. Any exception ends the call
    ''' without a message, leaving whatever values were applied so far.
    ''' </summary>
    Private Sub GestionValores(escribir As Boolean)
        Try
            Dim dir As String = Me.hkeyReg & "\Valores"
            Dim regv As New InterfaceControls.RegWin(True)
            If escribir Then
                regv.Escribir_Valor(dir, "FiltroUso", IIf(FiltroUso.Checked, "1", "0"))
                regv.Escribir_Valor(dir, "FiltroRuido", IIf(FiltroRuido.Checked, "1", "0"))
                regv.Escribir_Valor(dir, "FiltroPrecio", IIf(FiltroPrecio.Checked, "1", "0"))
                regv.Escribir_Valor(dir, "FiltroEspesor", IIf(FiltroEspesor.Checked, "1", "0"))
                regv.Escribir_Valor(dir, "ValorUso", ValorUso.Text)
                regv.Escribir_Valor(dir, "sliderRuido", sliderRuido.Value)
                regv.Escribir_Valor(dir, "sliderPrecio", sliderPrecio.Value)
                regv.Escribir_Valor(dir, "sliderEspesor", sliderEspesor.Value)
                regv.Escribir_Valor(dir, "FamiliaUsuario", FamiliaUsuario.Familia)
            Else
                Dim lectura As String
                ' Any stored value other than "1", including a missing one, leaves the box
                ' unchecked. Once loading is False, each assignment that changes a box also fires
                ' its CheckedChanged handler.
                FiltroUso.Checked = IIf(regv.Leer_Valor(dir, "FiltroUso") = "1", True, False)
                FiltroRuido.Checked = IIf(regv.Leer_Valor(dir, "FiltroRuido") = "1", True, False)
                FiltroPrecio.Checked = IIf(regv.Leer_Valor(dir, "FiltroPrecio") = "1", True, False)
                FiltroEspesor.Checked = IIf(regv.Leer_Valor(dir, "FiltroEspesor") = "1", True, False)
                lectura = regv.Leer_Valor(dir, "ValorUso")
                ValorUso.Text = IIf(lectura IsNot Nothing, lectura, "Tabiquería")
                lectura = regv.Leer_Valor(dir, "sliderRuido")
                If lectura IsNot Nothing Then sliderRuido.Value = lectura
                lectura = regv.Leer_Valor(dir, "sliderPrecio")
                If lectura IsNot Nothing Then sliderPrecio.Value = lectura
                lectura = regv.Leer_Valor(dir, "sliderEspesor")
                If lectura IsNot Nothing Then sliderEspesor.Value = lectura
                lectura = regv.Leer_Valor(dir, "FamiliaUsuario")
                ' A missing entry keeps the family the picker already shows.
                FamiliaUsuario.setFamilia(IIf(lectura IsNot Nothing, lectura, FamiliaUsuario.Familia))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter dictionary from the checked boxes in PanelFiltros and passes it to the
    ''' list. Price, thickness and noise are passed as the label text; use is passed as its entry
    ''' from Familias.PIMUses.
    ''' </summary>
    Private Sub FiltroMuros()
        If loading Then
            Exit Sub
        End If
        Try
            filtros.Clear()
            For Each ctrl As Control In Me.PanelFiltros.Controls
                If TypeOf (ctrl) Is PIMCheckBox Then
                    Dim filtro As PIMCheckBox = DirectCast(ctrl, PIMCheckBox)
                    If filtro.Checked Then
                        Select Case filtro.Name.ToUpper
                            Case "FILTROUSO"
                                ' A use text that is not a key of PIMUses adds no use filter at
                                ' all, so the list is then filtered as if the use box were
                                ' unchecked.
                                If Familias.PIMUses.ContainsKey(Me.ValorUso.Text) Then
                                    filtros.Add(filtro.Name.ToUpper, Familias.PIMUses(Me.ValorUso.Text))
                                End If
                            Case "FILTROPRECIO"
                                filtros.Add(filtro.Name.ToUpper, Me.ValorPrecio.Text)
                            Case "FILTROESPESOR"
                                filtros.Add(filtro.Name.ToUpper, Me.ValorEspesor.Text)
                            Case "FILTRORUIDO"
                                filtros.Add(filtro.Name.ToUpper, Me.ValorRuido.Text)
                        End Select
                    End If
                End If
            Next
            Me.ListadoMuros.FiltroMuros(filtros)
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try

    End Sub

    Private Sub DownUsos_Click(sender As Object, e As EventArgs) Handles DownUsos.Click
        Try
            Dim listadoUsos As New Frm_ListadoUsos
            ' Places the popup under the use box: its screen top-left moved down by the button
            ' height less 2, so a box at screen y 300 with a 24-pixel button puts the popup top at
            ' y 322.
            Dim pos As Point = Me.ValorUso.Parent.PointToScreen(Me.ValorUso.Location)
            pos.Y = pos.Y + Me.DownUsos.Height - 2
            With listadoUsos
                .usoSelected = Me.ValorUso.Text
                .Location = pos
                ' Modal, so usoSelected is read only after the popup closes; it was preset to the
                ' current use, so closing without a choice should leave the text as it was.
                .ShowDialog(Me)
                Me.ValorUso.Text = .usoSelected
                FiltroMuros()
            End With
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by all four filter boxes: refresh panels and labels first, then refilter with the new
    ''' state.
    ''' </summary>
    Private Sub FiltroEspesor_CheckedChanged(sender As Object, e As EventArgs) Handles FiltroEspesor.CheckedChanged, FiltroUso.CheckedChanged, FiltroRuido.CheckedChanged, FiltroPrecio.CheckedChanged
        Actualizar()
        FiltroMuros()
    End Sub

    Private Sub sliderRuido_ValueChanged(sender As Object, e As EventArgs) Handles sliderRuido.ValueChanged, sliderPrecio.ValueChanged, sliderEspesor.ValueChanged
        Actualizar()
        FiltroMuros()
    End Sub

    Private Sub FamiliaUsuario_FamiliaSeleccionada(sender As Object, nombre As String) Handles FamiliaUsuario.FamiliaSeleccionada
        Try
            ' The area and length fields are passed to the call along with the family; the
            ' returned wall count and those totals are kept for later benefit calculations.
            Dim cantidad As Integer = Familias.GetAreaAndLongitudWalls(FamiliaUsuario.Familia, Me.areaMuros, Me.lonMuros)
            CantidadMuros = cantidad
            currentDatosFamilia = FamiliaUsuario.getdatosFamilia
            FamiliaUsuario.setInformacion(cantidad, areaMuros, Me.lonMuros)
            ' Recalculates at once for the wall already selected, using the new family's totals.
            Actualizar()
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    Private Sub ListadoMuros_muroSeleccionado(muro As PIMMuro) Handles ListadoMuros.muroSeleccionado
        Actualizar()
    End Sub


    ''' <summary>
    ''' Stores the current settings, then imports the selected solution's family into the document.
    ''' Returns Nothing when no wall is selected or the import fails. Callers treat Nothing as "do
    ''' nothing".
    ''' </summary>
    Private Function getFamiliaAplicar() As String
        ' Settings are saved first, so they persist even when no wall is selected or the import
        ' fails.
        Try
            Me.GestionValores(True)
            currentFamily = Nothing
            Dim currentMuro = Me.ListadoMuros.getMuroActivo
            If currentMuro IsNot Nothing Then
                currentFamily = currentMuro.Solution.ArchivoFamilia
                If Not Familias.ImportWallFamily(ApplicationRevit.getCurrentDocument, currentFamily) Then
                    msgError.showError(Nothing, "No se ha podido cargar la familia [" & currentFamily & "].")
                    currentFamily = Nothing
                End If
            Else
                msgError.showError("No ha seleccionado una solución QUASARIO.", "Debe seleccionar en la lista el muro que desea aplicar o usar en su proyecto.")
            End If
        Catch ex As Exception
            currentFamily = Nothing
            msgError.showError(Nothing, ex.Message)
        End Try
        Return currentFamily
    End Function

    ''' <summary>
    ''' Imports the selected family, then closes with accept and action "CHANGE".
    ''' </summary>
    Private Sub sustituirManual_Click(sender As Object, e As EventArgs) Handles sustituirManual.Click
        currentFamily = getFamiliaAplicar()
        If currentFamily IsNot Nothing Then
            actionToExecute = "CHANGE"
            Me.Barrasuperior.CerrarVentana(BarraSuperior.BotonMarcado.Aceptar)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two actions, replaces the picked model family directly and leaves the form
    ''' open, reporting how many walls changed.
    ''' </summary>
    Private Sub sustituirAutomatico_Click(sender As Object, e As EventArgs) Handles sustituirAutomatico.Click
        currentFamily = getFamiliaAplicar()
        If currentFamily IsNot Nothing Then
            Dim familiaToChange As String = Me.FamiliaUsuario.Familia
            If familiaToChange Is Nothing Then
                msgError.showError("Debe seleccionar la familia a sustituir.", "Esta opción permite sustituir una familia de su proyecto, por una familia de QUASARIO. Por favor, elija la familia a sustituir.")
            Else
                If (familiaToChange IsNot Nothing) And (currentFamily IsNot Nothing) Then
                    Dim totalFamilias As Integer = Familias.ChangeFamilyInModel(ApplicationRevit.getCurrentDocument, familiaToChange, currentFamily)
                    Dim msgInfo As New RevitUtilities.Working(Me)
                    ' A zero count means the model had no walls of the picked family; the family
                    ' import has still happened.
                    If totalFamilias = 0 Then
                        msgInfo.Show($"La solución QUASARIO no se ha aplicado porque en su proyecto no hay muros de la familia indicada.", Nothing, True)
                    Else
                        msgInfo.Show($"La solución QUASARIO elegida ha sido aplicada a [{totalFamilias}] muros de su proyecto.", Nothing, True)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub CrearNuevoMuro_Click(sender As Object, e As EventArgs) Handles CrearNuevoMuro.Click
        currentFamily = getFamiliaAplicar()
        If currentFamily IsNot Nothing Then
            actionToExecute = "CREATE"
            ' Makes the imported family the current wall type before closing with action "CREATE".
            Familias.setCurrentWallType(ApplicationRevit.getCurrentDocument, currentFamily)
            Me.Barrasuperior.CerrarVentana(BarraSuperior.BotonMarcado.Aceptar)
        End If
    End Sub

    ''' <summary>
    ''' Closes with accept but clears both result fields, so the caller sees no action to run.
    ''' </summary>
    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Me.GestionValores(True)
        actionToExecute = Nothing
        currentFamily = Nothing
        Me.Barrasuperior.CerrarVentana(BarraSuperior.BotonMarcado.Aceptar)
    End Sub

    Private Sub sustituirAutomatico_MouseMove(sender As Object, e As MouseEventArgs) Handles CrearNuevoMuro.MouseMove, sustituirAutomatico.MouseMove, sustituirManual.MouseMove
        ' sender is late-bound here; all three action buttons share this hover highlight and the
        ' restore below.
        sender.BackColor = BIMUtilidades.RojoClaro
    End Sub

    Private Sub sustituirAutomatico_MouseLeave(sender As Object, e As EventArgs) Handles CrearNuevoMuro.MouseLeave, sustituirAutomatico.MouseLeave, sustituirManual.MouseLeave
        sender.BackColor = BIMUtilidades.grisClaro
    End Sub

    Private Sub Frm_Buscador_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' Keeps keyboard focus on the wall list whenever the window is moved.
        Me.ListadoMuros.Focus()
    End Sub

    Private WithEvents temporizador As Timer
    Private Async Sub Frm_Buscador_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.temporizador.Start()
    End Sub

    Private Async Sub temporizador_Tick(sender As Object, e As EventArgs) Handles temporizador.Tick
        ' Stopped first so the setup below runs only once per Start.
        Me.temporizador.Stop()
        Try
            ' Minimums start at 90000 and maximums at 0, so the first solution replaces both and
            ' later ones only widen the range.
            Dim precioMinimo As Integer = 90000
            Dim precioMax As Integer = 0
            Dim espesorMinimo As Integer = 90000
            Dim espesorMax As Integer = 0
            Dim acusticaMinima As Integer = 90000
            Dim acusticaMax As Integer = 0
            For Each key As String In Familias.PIMSolutions.Keys
                Dim solution As BIMUtilidades.Solution = Familias.PIMSolutions(key)
                Dim currentPrecio As Integer = solution.precio
                If currentPrecio < precioMinimo Then precioMinimo = currentPrecio
                If currentPrecio > precioMax Then precioMax = currentPrecio
                Dim currentEspesor As Integer = solution.espesor
                ' A decimal thickness is raised to the next whole number from its integer part, so
                ' "12.3" counts as 13; without a dot the value is converted directly.
                If solution.espesor.Contains(".") Then
                    currentEspesor = CInt((solution.espesor.Split(New Char() {"."}))(0)) + 1
                End If
                If currentEspesor < espesorMinimo Then espesorMinimo = currentEspesor
                If currentEspesor > espesorMax Then espesorMax = currentEspesor

                Dim currentAcustica As Integer = solution.acustica
                If currentAcustica < acusticaMinima Then acusticaMinima = currentAcustica
                If currentAcustica > acusticaMax Then acusticaMax = currentAcustica
            Next

            Me.sliderPrecio.Minimum = precioMinimo
            Me.sliderPrecio.Maximum = precioMax
            Me.sliderEspesor.Minimum = espesorMinimo
            Me.sliderEspesor.Maximum = espesorMax
            Me.sliderRuido.Minimum = acusticaMinima
            Me.sliderRuido.Maximum = acusticaMax

            ' Each slider starts at the midpoint of its range: minimum 40 and maximum 71 give 40 +
            ' CInt(31 / 2) = 40 + 16 = 56, since CInt rounds 15.5 to the even 16.
            Me.sliderPrecio.Value = precioMinimo + CInt((Me.sliderPrecio.Maximum - Me.sliderPrecio.Minimum) / 2)
            Me.sliderEspesor.Value = espesorMinimo + CInt((Me.sliderEspesor.Maximum - Me.sliderEspesor.Minimum) / 2)
            Me.sliderRuido.Value = acusticaMinima + CInt((Me.sliderRuido.Maximum - Me.sliderRuido.Minimum) / 2)

            ' Written here because Actualizar, which normally mirrors the sliders into the labels,
            ' is still idle while loading is True.
            Me.ValorRuido.Text = Me.sliderRuido.Value
            Me.ValorPrecio.Text = Me.sliderPrecio.Value
            Me.ValorEspesor.Text = Me.sliderEspesor.Value
            ' The use table is read from the CSV only when it is not already loaded, so repeated
            ' openings reuse it.
            If Familias.PIMUses Is Nothing OrElse Familias.PIMUses.Count = 0 Then
                Familias.ReadUsosForPIM("Tabiques", "datas\UseQuasarioFilters.csv")
            End If

            ' Cleared only after the ranges and values are set, so that the list can be filtered.
            loading = False
            Await Me.ListadoMuros.SetMuros(Familias.PIMSolutions)
            ' Runs after the list is filled; the list is filtered once all the kept check boxes,
            ' use and slider values are back.
            Me.GestionValores(False)
            ' Filters once more so the list matches the restored settings even when no restored
            ' box or value actually changed.
            Me.FiltroMuros()
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub


End Class
