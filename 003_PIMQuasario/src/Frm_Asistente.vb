' Runs a four-step wizard form over the current Revit document. Steps 1 to 3 each pair a wall
' family from the model with a catalogue wall solution, check the solution's acoustic value
' against that step's minimum, and compute savings; step 4 shows the totals. The Shown handler
' fills the step table, loads the solutions and wall types, then clears loading. The navigation
' buttons save the visible choices into the table before changing step. Selection events share the
' measurement fields to recompute compliance and benefits, and from step 4 Siguiente replaces the
' chosen families in the model.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms
Imports Autodesk.Revit.UI
Imports BIMControles
Imports BIMControles.BIMUtilidades
Imports PIM_Quasario.RevitUtilities
Imports InterfaceControls

Public Class Frm_Asistente
    Dim Barrasuperior As InterfaceControls.BarraSuperior
    ''' <summary>
    ''' Registry key handed to the top bar created in New; the same bar closes the window after the
    ''' model has been changed.
    ''' </summary>
    Dim hkeyReg As String = "Planillas\Talbeto\Asistente"
    ''' <summary>
    ''' Shared error reporter: every handler catches its exception here instead of letting it escape
    ''' the form.
    ''' </summary>
    Dim msgError As New PIM_Quasario.RevitUtilities.Working(Me)
    ''' <summary>
    ''' areaMuros, lonMuros, cantidadMuros and currentDatosFamilia describe the family chosen in the
    ''' current step; FamiliaUsuario_FamiliaSeleccionada sets them and CheckCumplimientoCTE passes
    ''' them to CalculateProfits.
    ''' </summary>
    Dim areaMuros As Double = 0
    Dim lonMuros As Double = 0
    Dim currentDatosFamilia As datosFamilia = Nothing
    Dim cantidadMuros As Integer = 0
    ''' <summary>
    ''' Value type, so a copy read from pasos must be written back after it is changed, as
    ''' GuardoParametroPaso does. Titles, filters, minimums and images are set once in the Shown
    ''' handler; the fields from muro onwards hold the user's choices.
    ''' </summary>
    Private Structure paso
        Dim imageWizard As Drawing.Image
        Dim imageCTEon As Drawing.Image
        Dim imageCTEoff As Drawing.Image
        Dim titulo As String
        ''' <summary>
        ''' Minimum acoustic value that the selected solution's acustica must reach for this step to
        ''' be shown as compliant.
        ''' </summary>
        Dim CTE As Double
        ''' <summary>
        ''' Passed to ListadoMuros under the key "FILTROUSO" to limit which solutions are listed.
        ''' </summary>
        Dim filtro As List(Of String)

        Dim muro As String
        Dim familia As String
        Dim resuelto As Boolean
        Dim dinero As Double
        Dim super As Double
        Dim solution As Solution
        Dim cantidadMuros As Integer

    End Structure

    ''' <summary>
    ''' Keys 1 to 4, one per step; it stays empty until the Shown handler runs.
    ''' </summary>
    Dim pasos As New Dictionary(Of Integer, paso)()
    ''' <summary>
    ''' Runs from 1 to 4; Siguiente_Click briefly sets it to 5 to start the model change.
    ''' </summary>
    Dim pasoActual As Integer = 1
    ''' <summary>
    ''' Stays True until the Shown handler has filled pasos, so earlier events do not index an empty
    ''' dictionary.
    ''' </summary>
    Dim loading As Boolean = True

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Barrasuperior = New InterfaceControls.BarraSuperior(Me, hkeyReg, InterfaceControls.BarraSuperior.tipoForm.Normal, Nothing, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Refreshes the form for pasoActual. Step 4 shows the results panel; steps 1 to 3 restore the
    ''' saved family, filter and wall, so going back shows the earlier choices.
    ''' </summary>
    Private Sub ActualizarWizard()
        Try
            If loading Then Return
            If pasoActual = 4 Then
                Resultados.Panel2Collapsed = False
                Resultados.Panel1Collapsed = True
                ' The totals are filled before the step data is read, so step 4 always shows the
                ' latest saved values.
                RellenoResultadosAsistente()
            Else
                Resultados.Panel2Collapsed = True
                Resultados.Panel1Collapsed = False
            End If
            Dim stepWizard = pasos(pasoActual)
            GrupoImagen.Title = stepWizard.titulo

            ' Step 4 has no family, filter or wall, so the selection controls are left alone.
            If pasoActual < 4 Then
                FamiliaUsuario.setFamilia(stepWizard.familia)
                Dim dict As New Dictionary(Of String, Object)
                dict.Add("FILTROUSO", stepWizard.filtro)
                ListadoMuros.FiltroMuros(dict)
                ListadoMuros.SetMuro(stepWizard.muro)
            End If
            LineaTiempo.Image = stepWizard.imageWizard

            Anterior.Enabled = True
            Siguiente.Enabled = True
            ' Keeping Anterior off on step 1 stops pasoActual from dropping below 1.
            If pasoActual = 1 Then
                Anterior.Enabled = False
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows each step's family, wall, count, savings and area, and adds them into the totals. For
    ''' example, savings of 120.5, 80 and 0 display as "200.50 €". Setting values to zero for a step
    ''' with no walls changes only the local copy, never pasos.
    ''' </summary>
    Private Sub RellenoResultadosAsistente()
        Try
            'ahora calculamos los datos sacados
            Dim dinero As Double = 0
            Dim super As Double = 0
            Dim muros As Integer = 0
            Dim stepWizard = pasos(1)
            Fam_Tabiqueria.Text = stepWizard.familia
            Mur_Tabiqueria.Text = stepWizard.muro
            Cant_Tabiqueria.Text = stepWizard.cantidadMuros
            If stepWizard.cantidadMuros = 0 Then
                stepWizard.dinero = 0
                stepWizard.super = 0
            End If
            Ahorro_Tabiqueria.Text = String.Format("{0:0.00}", stepWizard.dinero) & " €"
            Super_Tabiqueria.Text = String.Format("{0:0.00}", stepWizard.super) & " m²"
            dinero += stepWizard.dinero
            super += stepWizard.super
            muros += stepWizard.cantidadMuros
            stepWizard = pasos(2)
            Fam_Separacion.Text = stepWizard.familia
            Mur_Separacion.Text = stepWizard.muro
            Cant_Separacion.Text = stepWizard.cantidadMuros
            If stepWizard.cantidadMuros = 0 Then
                stepWizard.dinero = 0
                stepWizard.super = 0
            End If
            Ahorro_Separacion.Text = String.Format("{0:0.00}", stepWizard.dinero) & " €"
            Super_Separacion.Text = String.Format("{0:0.00}", stepWizard.super) & " m²"
            dinero += stepWizard.dinero
            super += stepWizard.super
            muros += stepWizard.cantidadMuros
            stepWizard = pasos(3)
            Fam_ZonaComun.Text = stepWizard.familia
            Mur_ZonaComun.Text = stepWizard.muro
            Cant_zonaComun.Text = stepWizard.cantidadMuros
            If stepWizard.cantidadMuros = 0 Then
                stepWizard.dinero = 0
                stepWizard.super = 0
            End If
            Ahorro_ZonaComun.Text = String.Format("{0:0.00}", stepWizard.dinero) & " €"
            Super_ZonaComun.Text = String.Format("{0:0.00}", stepWizard.super) & " m²"
            dinero += stepWizard.dinero
            super += stepWizard.super
            muros += stepWizard.cantidadMuros

            Ahorro_total.Text = String.Format("{0:0.00}", dinero) & " €"
            Super_Total.Text = String.Format("{0:0.00}", super) & " m²"
            Cant_Total.Text = muros
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds RTF text from a template by replacing placeholder tokens with each step's group, wall
    ''' and acoustic data, then saves and opens the file.
    ''' </summary>
    Private Sub BtnMemoriaCTE_Click(sender As Object, e As EventArgs) Handles BtnMemoriaCTE.Click
        Try
            Dim cte As New Dictionary(Of String, String)
            cte.Add("1A", "70")
            cte.Add("2A", "126.6")
            cte.Add("2A+", "151")
            cte.Add("2B", "219")
            Dim reemplazar As New Dictionary(Of String, String)

            Dim stepWizard = pasos(1)
            reemplazar.Add("%A", stepWizard.solution.grupo)
            reemplazar.Add("%B", stepWizard.muro)
            ' A solution group missing from the cte table throws KeyNotFoundException, which the
            ' Catch shows as an error.
            reemplazar.Add("%C", cte(stepWizard.solution.grupo))
            reemplazar.Add("%D", stepWizard.solution.acustica)
            reemplazar.Add("%E", "33")
            stepWizard = pasos(2)
            reemplazar.Add("%F", stepWizard.solution.grupo)
            reemplazar.Add("%G", cte(stepWizard.solution.grupo))
            reemplazar.Add("%H", stepWizard.solution.acustica)
            ' Acoustic value minus 4: an acustica of 52 gives "48". CInt throws if the value is
            ' not numeric.
            reemplazar.Add("%I", CStr(CInt(stepWizard.solution.acustica) - 4))
            stepWizard = pasos(3)
            reemplazar.Add("%N", stepWizard.solution.grupo)
            reemplazar.Add("%O", cte(stepWizard.solution.grupo))
            reemplazar.Add("%P", stepWizard.solution.acustica)
            reemplazar.Add("%Q", CStr(CInt(stepWizard.solution.acustica) - 4))
            Dim pathPlantilla As String = Directories.PathAddinRevit + "\datas\Quasario_DB-HR.rtf"
            If My.Computer.FileSystem.FileExists(pathPlantilla) Then
                Dim text As String = System.IO.File.ReadAllText(pathPlantilla, System.Text.Encoding.Default)

                ' Plain text replacement over the whole RTF, in the order the keys were added.
                For Each key In reemplazar.Keys
                    Dim valueReplace = reemplazar(key) ' el nuevo valor
                    text = text.Replace(key, valueReplace)
                Next
                ' ahora buscamos donde se va a guardar el archivo
                Dim savingPath As String = Nothing
                Dim sfd As New SaveFileDialog

                sfd.Title = "Indique donde desea guardar la memoria."
                sfd.Filter = "Archivos RTF (*.rtf)|*.rtf"
                sfd.AddExtension = True
                sfd.CheckPathExists = True
                sfd.DefaultExt = "*.rtf"
                sfd.FilterIndex = 0
                sfd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

                ' Cancelling the dialog returns without writing anything.
                If sfd.ShowDialog() = DialogResult.OK Then
                    savingPath = sfd.FileName
                Else

                    Return
                End If
                sfd = Nothing
                ' ahora guardamos el tío
                Dim file = My.Computer.FileSystem.OpenTextFileWriter(savingPath, False, System.Text.Encoding.Default)
                file.WriteLine(text)
                file.Close()
                Dim dlgMemoria As New RevitUtilities.Working(Me)
                dlgMemoria.Show("La memoria justificativa para el CTE DB-HR ha sido creada correctamente. Ahora se abrirá en pantalla.", Nothing, True)

                ' y abrir el tío
                Process.Start(savingPath)
            Else
                msgError.showError("No se ha podido encontrar el archivo base para la memoria", "No se encuentra el archivo [" + pathPlantilla + "]")
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    ' lo que hay que hacer es cambiar las familias de carril de los muros por las que ha elegido en el asistente
    Private Function RealizoCambiosModelo() As Boolean
        ' Declared outside the Try so the Catch can close the progress dialog.
        Dim dlgIniciando As RevitUtilities.Working = Nothing
        Try
            dlgIniciando = New RevitUtilities.Working(Me)
            dlgIniciando.Show("Importando las familias QUASARIO que se van a utilizar en su proyecto.", Nothing, False)
            ' For each step, the saved wall name is looked up in PIMSolutions to find its family
            ' file, which then replaces the user's family in the current document.
            For Each x In pasos.Keys ' los pasos
                Dim stepWizard = pasos(x)
                ' buscamos la familia que quiere cambiar
                Dim nameFam = stepWizard.familia
                Dim nameMuro = stepWizard.muro
                ' Throws if the saved wall name is not a key of PIMSolutions; the Catch then
                ' returns False.
                Dim archivoFamilia As String = Familias.PIMSolutions(nameMuro).ArchivoFamilia
                Familias.ChangeFamilyInModel(ApplicationRevit.getCurrentDocument, nameFam, archivoFamilia)
            Next
            dlgIniciando.close(0)
            dlgIniciando = New RevitUtilities.Working(Me)
            dlgIniciando.Show("Las familias seleccionadas de su proyecto han sido cambiadas por familias QUASARIO.", Nothing, True)
            ' True only when the loop finished without an exception; Siguiente_Click uses this to
            ' decide between closing and staying on step 4.
            Return True
        Catch ex As Exception
            If dlgIniciando IsNot Nothing Then dlgIniciando.close(0)
            msgError.showError(Nothing, ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Antes de pasar al siguiente paso hay que guardar lo que el usuario ha elegido
    ''' </summary>
    Private Sub GuardoParametroPaso()
        ' Called before every step change, so each step keeps its own values.
        Try
            Dim stepWizard = pasos(pasoActual)
            stepWizard.familia = FamiliaUsuario.Familia
            ' If no wall is active, this throws before the write-back, and the step keeps its
            ' earlier values.
            stepWizard.solution = ListadoMuros.getMuroActivo.Solution
            ' Stored as the solution's familia name, which later serves as the PIMSolutions key in
            ' RealizoCambiosModelo.
            stepWizard.muro = ListadoMuros.getMuroActivo.Solution.familia
            stepWizard.dinero = Beneficios.AhorroTot
            stepWizard.super = Beneficios.SuperTot
            stepWizard.cantidadMuros = Beneficios.CantidadTot
            ' Without this write-back the changes would stay in the local structure copy only.
            pasos(pasoActual) = stepWizard
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Switches the compliance images and panels, then recomputes benefits whatever the result;
    ''' GuardoParametroPaso reads those Beneficios totals later.
    ''' </summary>
    Private Sub CheckCumplimientoCTE(muro As PIMMuro)
        Try
            If loading Or pasoActual = 4 Then Return
            Dim stepPaso = pasos(pasoActual)
            Dim cteMinimo = stepPaso.CTE
            ' For example, on step 2 (minimum 50) an acustica of 52 passes and 48 fails. A Nothing
            ' wall always takes the failing branch, and AndAlso avoids dereferencing it.
            If muro IsNot Nothing AndAlso muro.Solution.acustica >= cteMinimo Then
                ImagenCTE.Image = stepPaso.imageCTEon
                PanelCTE.Panel2Collapsed = False
                PanelCTE.Panel1Collapsed = True
                Novalido.Visible = False
                Valido.Visible = True
            Else
                Novalido.Visible = True
                Valido.Visible = False
                ImagenCTE.Image = stepPaso.imageCTEoff
                PanelCTE.Panel1Collapsed = False
                PanelCTE.Panel2Collapsed = True
            End If
            Beneficios.CalculateProfits(muro, areaMuros, lonMuros, cantidadMuros, currentDatosFamilia)
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub
    Private Sub Siguiente_Click(sender As Object, e As EventArgs) Handles Siguiente.Click
        Try
            ' Saving before the increment stores the values under the step being left.
            GuardoParametroPaso()
            pasoActual += 1
            ' Pressing Siguiente on step 4 leads here. The model is changed, and the form closes
            ' only if every family was replaced; otherwise it stays on step 4 to try again.
            If pasoActual = 5 Then
                ' aquí hay que reemplazar las clases en el modelo

                If RealizoCambiosModelo() Then
                    Me.Barrasuperior.CerrarVentana(InterfaceControls.BarraSuperior.BotonMarcado.BotonIzq, False, "")
                    Me.Close()
                Else
                    ' Putting the counter back keeps the form on the results step so the user can
                    ' retry.
                    pasoActual = 4
                End If
            Else
                ActualizarWizard()
            End If

        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    Private Sub Anterior_Click(sender As Object, e As EventArgs) Handles Anterior.Click
        ' From step 4 this also saves values into pasos(4), which ActualizarWizard never reads
        ' back.
        GuardoParametroPaso()
        pasoActual -= 1
        ActualizarWizard()

    End Sub
    Private Sub ListadoMuros_muroSeleccionado(muro As PIMMuro) Handles ListadoMuros.muroSeleccionado
        ' On step 4 the wall list is hidden and no step minimum is set, so the event is ignored.
        If pasoActual <> 4 Then
            CheckCumplimientoCTE(muro)
        End If
    End Sub
    Private Sub FamiliaUsuario_FamiliaSeleccionada(sender As Object, nombre As String) Handles FamiliaUsuario.FamiliaSeleccionada
        Try


            If pasoActual = 4 Then Return ' no me puede llegar en el paso 4
            ' Measures the walls of the chosen family, keeps the result in the shared fields,
            ' shows it, then checks the active wall again so savings reflect the new family.
            Dim cantidad = Familias.GetAreaAndLongitudWalls(FamiliaUsuario.Familia, areaMuros, lonMuros)
            cantidadMuros = cantidad
            currentDatosFamilia = FamiliaUsuario.getdatosFamilia
            FamiliaUsuario.setInformacion(cantidad, areaMuros, lonMuros)
            CheckCumplimientoCTE(ListadoMuros.getMuroActivo)
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try

    End Sub
    Private Sub TodasSoluciones_CheckedChanged(sender As Object, e As EventArgs)
        ActualizarWizard()
    End Sub

    Private Sub ListadoMuros_TodasSolucionesCambiada(modo As Boolean) Handles ListadoMuros.TodasSolucionesCambiada
        ' Re-running ActualizarWizard applies the step's filter and saved wall again after the
        ' list mode changes.
        ActualizarWizard()
    End Sub


    ''' <summary>
    ''' Async so the solution list can load without blocking. Steps are defined before the first
    ''' Await, and loading stays True until all data is ready.
    ''' </summary>
    Private Async Sub Frm_Asistente_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            pasos.Add(1, New paso() With {.titulo = "TABIQUERÍA",
                         .filtro = New List(Of String)({"1"}),
                            .CTE = 34,
                         .imageWizard = My.Resources.wizard_1,
                         .imageCTEon = My.Resources.cte_1_on,
                         .imageCTEoff = My.Resources.cte_1_off})
            pasos.Add(2, New paso() With {.titulo = "SEPARACIÓN VIVIENDAS",
                         .filtro = New List(Of String)({"4", "5", "6"}),
                            .CTE = 50,
                         .imageWizard = My.Resources.wizard_2,
                         .imageCTEon = My.Resources.cte_2_on,
                         .imageCTEoff = My.Resources.cte_2_off})
            pasos.Add(3, New paso() With {.titulo = "SEPARACIÓN VIVIENDA - ZONA COMÚN",
                         .filtro = New List(Of String)(New String() {"2", "3"}),
                         .CTE = 55,
                         .imageWizard = My.Resources.wizard_3,
                         .imageCTEon = My.Resources.cte_3_on,
                         .imageCTEoff = My.Resources.cte_3_off})
            ' The results step only needs its timeline image; its other fields stay at their
            ' defaults.
            pasos.Add(4, New paso() With {.imageWizard = My.Resources.wizard_4})
            ' The usage filters are read from the CSV only when none have been loaded yet.
            If Familias.PIMUses Is Nothing OrElse Familias.PIMUses.Count = 0 Then
                PIM_Quasario.RevitUtilities.Familias.ReadUsosForPIM("Tabiques", "PIM_Quasario\datas\UseQuasarioFilters.csv")
            End If

            Await ListadoMuros.SetMuros(Familias.PIMSolutions)

            Dim walls As Dictionary(Of String, BIMUtilidades.datosFamilia) = Familias.GetWallTypes(ApplicationRevit.getCurrentDocument)
            FamiliaUsuario.SetFamilias(walls)

            ' Cleared only now, so the first ActualizarWizard call finds every step in pasos.
            loading = False
            Me.ActualizarWizard()

        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try

    End Sub
End Class
