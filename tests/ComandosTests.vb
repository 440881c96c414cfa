''' <summary>
''' End-to-end tests that start a host window with a test model, queue WhenShown handlers for each
''' form a command will open, and then run the command with Pulsar. Every handler must therefore be
''' registered before the Pulsar call that opens its form. Handlers drive the forms through private
''' fields and store what they see in local variables, which are asserted only after Pulsar returns.
''' The replacement assertions show the starting model: walls 101, 102 and 105 have the Ladrillo 11
''' type, and 103 and 104 have the other type. The tests cover search filtering, automatic and
''' manual replacement, error paths, new-wall creation, room-driven assignment and the three-step
''' wizard with its report.
''' </summary>
Public Class BuscadorTests
    Private Sub Preparar(ByVal f As Form, ByVal familia As String, ByVal solucion As String)
        ' The form loads its list from a timer after it shows.
        Dim limite = DateTime.Now.AddSeconds(20)
        ' loading is polled every 100 ms with a 20-second ceiling, so a stuck load fails the
        ' assertions instead of hanging. The extra 300 ms gives pending UI messages time to run.
        Do While CBool(Field(f, "loading")) AndAlso DateTime.Now < limite
            Pump(100)
        Loop
        Pump(300)
        CType(Field(f, "_FamiliaUsuario"), PIMFamilies).setFamilia(familia)
        ' Passing Nothing as solucion leaves the list with no card chosen by this helper.
        If solucion IsNot Nothing Then CType(Field(f, "_ListadoMuros"), PIMListaMuros).SetMuro(solucion)
    End Sub

    Private Function Mostrados(ByVal f As Form) As String()
        ' Reads visible cards the same way as the control tests, one level deeper through the
        ' form's list.
        Return CType(Field(Field(f, "_ListadoMuros"), "_Listado"), Control).Controls.OfType(Of PIMMuro)().Where(Function(m) m.Visible).Select(Function(m) m.Solution.familia).ToArray()
    End Function

    Private Sub Filtrar(ByVal f As Form, ByVal filtro As String, ByVal valor As Integer)
        CType(Field(f, "_slider" & filtro), TrackBar).Value = valor
        CType(Field(f, "_Filtro" & filtro), CheckBox).Checked = True
    End Sub

    <Fact>
    Public Sub FiltraPorUsoRuidoEspesorYPrecioYLosGuardaConAceptar()
        Dim host = Arrancar()
        Dim vistos As New List(Of String())
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Ladrillo 11", Nothing)
                                       ' With no filter, the family offers four solutions.
                                       vistos.Add(Mostrados(f))
                                       ' The use filter with its default value keeps Q-70 and
                                       ' Q-90.
                                       CType(Field(f, "_FiltroUso"), CheckBox).Checked = True
                                       vistos.Add(Mostrados(f))
                                       ' This nested handler answers the use list that _DownUsos
                                       ' opens. Picking the protected common use turns the list
                                       ' into Q-90 and Q-140.
                                       WhenShown(Of Frm_ListadoUsos)(Sub(u)
                                                                         CType(u.Controls.Find("PanelUsos", True).Single(), Control).Controls.OfType(Of PIMRadioButton)().Single(Function(r) r.Text = "Común - Protegido").Checked = True
                                                                     End Sub)
                                       Click(Field(f, "_DownUsos"))
                                       vistos.Add(Mostrados(f))
                                       ' Noise 55 keeps only Q-140. Thickness 120 then hides it
                                       ' too, and widening to 140 with price 42 brings it back.
                                       Filtrar(f, "Ruido", 55)
                                       vistos.Add(Mostrados(f))
                                       Filtrar(f, "Espesor", 120)
                                       vistos.Add(Mostrados(f))
                                       Filtrar(f, "Espesor", 140)
                                       Filtrar(f, "Precio", 42)
                                       vistos.Add(Mostrados(f))
                                       ' Kept at their middles, the sliders filter nothing as they come back.
                                       Filtrar(f, "Precio", 33)
                                       CType(Field(f, "_sliderRuido"), TrackBar).Value = 48
                                       CType(Field(f, "_sliderEspesor"), TrackBar).Value = 105
                                       CType(Field(f, "_FiltroRuido"), CheckBox).Checked = False
                                       CType(Field(f, "_FiltroEspesor"), CheckBox).Checked = False
                                       ' Price stays checked at 33, which leaves only Q-90.
                                       vistos.Add(Mostrados(f))
                                       ' Accepting stores the filter state, and the second opening
                                       ' below reads it back.
                                       Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                   End Sub)
        Pulsar(host, "Buscador")
        Assert.Equal({"Q-70", "Q-90", "Q-115", "Q-140"}, vistos(0))
        Assert.Equal({"Q-70", "Q-90"}, vistos(1))
        Assert.Equal({"Q-90", "Q-140"}, vistos(2))
        Assert.Equal({"Q-140"}, vistos(3))
        Assert.Empty(vistos(4))
        Assert.Equal({"Q-140"}, vistos(5))
        Assert.Equal({"Q-90"}, vistos(6))

        Dim guardado As Object() = Nothing
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Ladrillo 11", Nothing)
                                       guardado = {CType(Field(f, "_ValorUso"), Label).Text, CType(Field(f, "_FiltroRuido"), CheckBox).Checked,
                                                   CType(Field(f, "_sliderPrecio"), TrackBar).Value, String.Join(",", Mostrados(f))}
                                       f.Close()
                                   End Sub)
        Pulsar(host, "Buscador")
        ' The reopened form shows the chosen use, noise unchecked, price 33 and the same single
        ' card, so the settings outlive the form.
        Assert.Equal(New Object() {"Común - Protegido", False, 33, "Q-90"}, guardado)
        host.Close()
    End Sub

    <Fact>
    Public Sub SustituyeAutomaticamenteLaFamiliaDelModelo()
        Dim host = Arrancar()
        Dim mensajes As New List(Of String)
        Dim beneficio As String = Nothing
        Dim informacion As String = Nothing
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Ladrillo 11", "Q-70")
                                       ' Values are read before any replacement, while the family
                                       ' still has its three walls.
                                       beneficio = CType(Field(Field(f, "_Beneficios"), "_ahorroTotal"), Label).Text
                                       informacion = CType(Field(Field(f, "_FamiliaUsuario"), "_Informacion"), Label).Text
                                       ' Two message boxes are expected, one per click. Each is
                                       ' recorded and closed so the next click can run.
                                       WhenShown(Of Frm_MessageBox)(Sub(m)
                                                                        mensajes.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                                                        m.Close()
                                                                    End Sub, 2)
                                       Click(Field(f, "_sustituirAutomatico"))
                                       ' The second click finds no walls of the family left, hence
                                       ' the "no hay muros" message.
                                       Click(Field(f, "_sustituirAutomatico"))
                                       Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                   End Sub)
        Pulsar(host, "Buscador")
        ' Walls 101, 102 and 105 took the new type. Walls 103 and 104 were never of that family.
        Assert.Equal({"101=QUASARIO Q-70", "102=QUASARIO Q-70", "103=Pladur 70", "104=Pladur 70", "105=QUASARIO Q-70"}, TiposDeMuros(Doc(host)))
        ' 42 is the model type's cost (GetWallTypes gives 42 in the family tests), 35 is the
        ' family's total wall area, and 24 belongs to the chosen solution.
        Assert.Equal(String.Format("{0:0.00}", (42 - 24) * 35.0) & " €", beneficio)
        Assert.Equal(String.Format("3 muros localizados    |    Área total: {0:0.00} m²    |    Longitud Total: {1:0.00} ml.", 35.0, 57.4), informacion)
        Assert.Contains("[3] muros", mensajes(0))
        Assert.Contains("no hay muros", mensajes(1))
        host.Close()
    End Sub

    <Fact>
    Public Sub SinSolucionElegidaOSinSuFamiliaDaElError()
        Dim host = Arrancar()
        Dim errores As New List(Of String)
        Dim abierta As Boolean
        Dim familia = Path.Combine(Carpeta, "families", "QUASARIO Q-90.rte")
        ' The family file is moved aside so loading fails. Finally moves it back even when the
        ' form or an assertion throws.
        File.Move(familia, familia & ".bak")
        Try
            WhenShown(Of Frm_Buscador)(Sub(f)
                                           Preparar(f, "Ladrillo 11", Nothing)
                                           ' Deactivating every card leaves no solution chosen,
                                           ' which produces the first error.
                                           For Each m As PIMMuro In CType(Field(Field(f, "_ListadoMuros"), "_Listado"), Control).Controls
                                               m.Activo = False
                                           Next
                                           WhenShown(Of Frm_MessageError)(Sub(m)
                                                                              errores.Add(CType(Field(m, "_MyMensaje"), Label).Text & "|" & CType(Field(m, "_InfoTecnica"), Control).Text)
                                                                              m.Close()
                                                                          End Sub, 2)
                                           Click(Field(f, "_CrearNuevoMuro"))
                                           ' Once a solution is chosen, the missing file produces
                                           ' the second error, whose technical text names the
                                           ' family.
                                           CType(Field(f, "_ListadoMuros"), PIMListaMuros).SetMuro("Q-90")
                                           Click(Field(f, "_CrearNuevoMuro"))
                                           ' Visibility is read before Close, showing that errors
                                           ' leave the search form open.
                                           abierta = f.Visible
                                           f.Close()
                                       End Sub)
            Pulsar(host, "Buscador")
        Finally
            File.Move(familia & ".bak", familia)
        End Try
        Assert.StartsWith("No ha seleccionado una solución QUASARIO.|", errores(0))
        Assert.EndsWith("|No se ha podido cargar la familia [QUASARIO Q-90].", errores(1))
        Assert.True(abierta)
        host.Close()
    End Sub

    <Fact>
    Public Sub SustituyeAManoHastaCancelar()
        Dim host = Arrancar()
        ' Wall 103 is preselected, so it is replaced without being picked.
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(103)})
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Pladur 70", "Q-90")
                                       Click(Field(f, "_sustituirManual"))
                                   End Sub)
        Dim picks = 0
        ' Each PickObject window is counted. The first picks wall 104 by its list text and
        ' accepts, and the second cancels, which ends the picking loop.
        WhenShown(Of Form)(Sub(p)
                               picks += 1
                               Dim lista = Find(Of ListBox)(p, "Elementos")
                               If picks = 1 Then
                                   lista.SelectedIndex = lista.Items.Cast(Of String)().ToList().FindIndex(Function(t) t.StartsWith("104 "))
                                   p.AcceptButton.PerformClick()
                               Else
                                   p.CancelButton.PerformClick()
                               End If
                           End Sub, 2, "PickObject")
        Pulsar(host, "Buscador")
        Assert.Equal(2, picks)
        ' Both the preselected 103 and the picked 104 changed, and the other walls kept their
        ' type.
        Assert.Equal({"101=Ladrillo 11", "102=Ladrillo 11", "103=QUASARIO Q-90", "104=QUASARIO Q-90", "105=Ladrillo 11"}, TiposDeMuros(Doc(host)))
        host.Close()
    End Sub

    <Fact>
    Public Sub CreaElMuroNuevo()
        Dim host = Arrancar()
        Dim d = Doc(host)
        ' Two runs in a row each leave their own solution as the default wall type, so the second
        ' run shows that the first choice is replaced.
        For Each solucion In {"Q-115", "Q-90"}
            WhenShown(Of Frm_Buscador)(Sub(f)
                                           Preparar(f, "Pladur 70", solucion)
                                           Click(Field(f, "_CrearNuevoMuro"))
                                       End Sub)
            Pulsar(host, "Buscador")
            Assert.Equal("QUASARIO " & solucion, d.GetElement(d.GetDefaultElementTypeId(ElementTypeGroup.WallType)).Name)
        Next
        Pump(300)
        ' Each run adds WA to the host's key log, hence WAWA after two runs.
        Assert.Equal("Teclas: WAWA", host.Controls.Find("Teclas", False).Single().Text)
        host.Close()
    End Sub
End Class

Public Class ExplorarModeloTests
    Private Function Recinto(ByVal f As Form, ByVal lado As String) As PIMRecintos
        ' lado is "A" or "B" and picks one of the form's two room selectors.
        Return CType(Field(f, "_Recinto" & lado), PIMRecintos)
    End Function

    Private Sub Seleccionar(ByVal host As RevitHost.HostWindow, ByVal id As Integer)
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(id)})
        ' Setting the selection alone changes nothing until the idling event lets the running
        ' command react.
        host.UIApp.RaiseIdling()
    End Sub

    <Fact>
    Public Sub AbreAsignarFamiliaParaElMuroQueSeSenala()
        Dim host = Arrancar()
        ' After this press, each selection opens the assignment form until the command is pressed
        ' again, as the end of this test shows.
        Assert.Equal(Result.Succeeded, Pulsar(host, "ExplorarModelo"))
        Dim errores As New List(Of String)
        Dim abierta As Boolean
        Dim datos As String() = Nothing
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             Pump(200)
                                             WhenShown(Of Frm_MessageError)(Sub(m)
                                                                                errores.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                                                                m.Close()
                                                                            End Sub)
                                             ' Accepting before any room pair matches gives the
                                             ' error and keeps the form open.
                                             Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                             abierta = f.Visible
                                             ' The rooms of wall 101 prefill as Cocina and Salon.
                                             ' Choosing this pair finds Q-140, whose data fills
                                             ' the labels and button tags.
                                             Recinto(f, "A").setCurrent("Vivienda")
                                             Recinto(f, "B").setCurrent("Zona común")
                                             datos = {Recinto(f, "A").nameAuto, Recinto(f, "B").nameAuto, CType(Field(f, "_TipoTitulo"), Label).Text,
                                                      CType(Field(f, "_Composicion"), Label).Text, CType(Field(f, "_Descripcion"), Label).Text,
                                                      CStr(CType(Field(f, "_BtnFicha"), Control).Tag), CStr(CType(Field(f, "_BtnPropiedades"), Control).Tag)}
                                             Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                         End Sub)
        Seleccionar(host, 101)
        Assert.Equal({"No existe una solución QUASARIO ideal."}, errores)
        Assert.True(abierta)
        Assert.Equal({"Cocina", "Salon", "2B", "Q-140", "Pared Quasario 140 con bandas elásticas",
                      "http://www.ladrillos.example/fichas/q140.pdf", "http://www.ladrillos.example/propiedades/q140"}, datos)
        ' Accepting applies the found solution to wall 101.
        Assert.Equal("QUASARIO Q-140", Doc(host).GetElement(New ElementId(101)).Name)

        Dim elegidos As String() = Nothing
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             Pump(200)
                                             elegidos = {Recinto(f, "A").current, Recinto(f, "B").current, CType(Field(f, "_Composicion"), Label).Text}
                                             f.Close()
                                         End Sub)
        ' Wall 105 reopens with the previous pair and composition, so the choice persists between
        ' openings.
        Seleccionar(host, 105)
        Assert.Equal({"Vivienda", "Zona común", "Q-140"}, elegidos)

        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             Pump(200)
                                             f.Close()
                                         End Sub)
        WhenShown(Of Frm_MessageError)(Sub(m)
                                           errores.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                           m.Close()
                                       End Sub)
        ' Wall 104 has no rooms, and selecting it adds exactly one error.
        Seleccionar(host, 104)
        Assert.Equal(2, errores.Count)

        ' The second press stops the reaction, so selecting 103 opens nothing.
        Pulsar(host, "ExplorarModelo")
        Dim abiertos = 0
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             abiertos += 1
                                             f.Close()
                                         End Sub)
        Seleccionar(host, 103)
        Pump(300)
        Assert.Equal(0, abiertos)
        host.Close()
    End Sub

    <Fact>
    Public Sub LaTablaDeRecintosSaltaLaCabeceraYGanaLaUltimaFila()
        Dim otra = Path.Combine(Path.GetTempPath(), "pim-recintos")
        Directory.CreateDirectory(Path.Combine(otra, "datas"))
        ' The header row is skipped even though its pair is Vivienda/Vivienda. Code page 1252
        ' keeps the accented names intact.
        File.WriteAllLines(Path.Combine(otra, "datas", "QuasarioByRooms.csv"), {"x;Q-70;SI;Vivienda;Vivienda", "1;Q-90;SI;Vivienda;Zona común", "2;Q-115;NO;Vivienda;Zona común", "3;Q-70;NO;Vivienda;Zona común"}, Text.Encoding.GetEncoding(1252))
        Directories.PathAddinRevit = Carpeta
        ' Solutions are read from the test data folder before the path moves to the temporary one,
        ' so only the room table comes from there. Finally restores the path for other tests.
        Familias.ReadSolutionsForPIM("Tabiques", "datas\SolucionesQuasario.csv")
        Directories.PathAddinRevit = otra
        Try
            Dim f As New Frm_AsignarFamilia
            f.Show()
            Pump(200)
            Dim encontrada = Function(a As String, b As String) As String
                                 Recinto(f, "A").setCurrent(a)
                                 Recinto(f, "B").setCurrent(b)
                                 ' wallFind holds the matched solution, or Nothing when no row
                                 ' fits.
                                 Return CStr(Field(f, "wallFind"))
                             End Function
            Dim mismoUso = CType(Field(f, "_MismoUso"), CheckBox)
            mismoUso.Checked = False
            ' With _MismoUso off, rows 1 to 3 all fit the pair and the last one, Q-70, wins. Order
            ' counts, so the reversed pair finds no row.
            Assert.Equal("Q-70", encontrada("Vivienda", "Zona común"))
            Assert.Null(encontrada("Zona común", "Vivienda"))
            mismoUso.Checked = True
            ' With it on, only rows marked SI count, so row 1's Q-90 wins. The Vivienda/Vivienda
            ' pair exists only in the skipped header.
            Assert.Equal("Q-90", encontrada("Vivienda", "Zona común"))
            Assert.Null(encontrada("Vivienda", "Vivienda"))
            f.Close()
        Finally
            Directories.PathAddinRevit = Carpeta
        End Try
    End Sub
End Class

Public Class AsistenteTests
    Private Sub Paso(ByVal f As Form, ByVal familia As String, ByVal solucion As String, ByVal cumple As Boolean)
        CType(Field(f, "_FamiliaUsuario"), PIMFamilies).setFamilia(familia)
        CType(Field(f, "_ListadoMuros"), PIMListaMuros).SetMuro(solucion)
        ' cumple is asserted against Panel1Collapsed, so the compliance panel's first half is
        ' collapsed exactly when the chosen solution complies.
        Assert.Equal(cumple, CType(Field(f, "_PanelCTE"), SplitContainer).Panel1Collapsed)
    End Sub

    <Fact>
    Public Sub TresPasosResumenMemoriaYCambioDelModelo()
        Dim host = Arrancar()
        Dim memoria = Path.Combine(Path.GetTempPath(), "memoria-cte.rtf")
        File.Delete(memoria)
        Dim resumen As String() = Nothing
        Dim mensajes As New List(Of String)
        WhenShown(Of Frm_Asistente)(Sub(f)
                                        Dim limite = DateTime.Now.AddSeconds(20)
                                        Do While CBool(Field(f, "loading")) AndAlso DateTime.Now < limite
                                            Pump(100)
                                        Loop
                                        ' Step three first tries Q-90, which does not comply,
                                        ' before settling on Q-140.
                                        Paso(f, "Pladur 70", "Q-70", True)
                                        Click(Field(f, "_Siguiente"))
                                        Paso(f, "Ladrillo 11", "Q-115", True)
                                        Click(Field(f, "_Siguiente"))
                                        Paso(f, "Pladur 70", "Q-90", False)
                                        Paso(f, "Pladur 70", "Q-140", True)
                                        Click(Field(f, "_Siguiente"))
                                        resumen = {"Fam_Tabiqueria", "Mur_Tabiqueria", "Mur_Separacion", "Mur_ZonaComun", "Ahorro_total", "Super_Total", "Cant_Total"}.Select(Function(n) CType(Field(f, "_" & n), Label).Text).ToArray()
                                        ' Responder answers the save dialog with the path deleted
                                        ' above, so the report read later was written by this run.
                                        Responder(memoria, "Save")
                                        WhenShown(Of Frm_MessageBox)(Sub(m)
                                                                         mensajes.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                                                         m.Close()
                                                                     End Sub)
                                        ' Opening the report needs a desktop's file opener; without one the add-in reports the error.
                                        WhenShown(Of Frm_MessageError)(Sub(m) m.Close())
                                        Click(Field(Field(f, "_BtnMemoriaCTE"), "_titulo"))
                                        Pump(300)
                                        ' A replacement that fails leaves the wizard on its last step, to be tried again.
                                        Dim q140 = Familias.PIMSolutions("Q-140")
                                        Familias.PIMSolutions.Remove("Q-140")
                                        WhenShown(Of Frm_MessageError)(Sub(m) m.Close())
                                        Click(Field(f, "_Siguiente"))
                                        ' Q-140 is restored before the retry, so the next press
                                        ' succeeds and closes the wizard.
                                        Familias.PIMSolutions.Add("Q-140", q140)
                                        Assert.True(f.Visible)
                                        WhenShown(Of Frm_MessageBox)(Sub(m)
                                                                         mensajes.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                                                         m.Close()
                                                                     End Sub, 1, "Frm_MessageBox")
                                        Click(Field(f, "_Siguiente"))
                                    End Sub)
        Pulsar(host, "Asistente")
        Assert.Equal({"Pladur 70", "Q-70", "Q-115", "Q-140", String.Format("{0:0.00}", 6 * 13.0 + 6 * 35.0) & " €",
                      String.Format("{0:0.00}", (0.23 * 30.48 - 4) * 21.3 / 100 + (0.38 * 30.48 - 2) * 57.4 / 100 + (0.23 * 30.48 - 1) * 21.3 / 100) & " m²", "7"}, resumen)
        Dim texto = File.ReadAllText(memoria)
        ' No placeholder from %A to %Q may remain in the report.
        Assert.DoesNotMatch("%[A-Q]", texto)
        Assert.Contains("Grupo 1A, masa 70", texto)
        Assert.Contains("Grupo 2B, masa 219", texto)
        Assert.Contains("D\'b2nT,A = 48 dBA", texto)
        Assert.Contains("creada correctamente", mensajes(0))
        Assert.Contains("han sido cambiadas", mensajes(1))
        Assert.Equal({"101=QUASARIO Q-115", "102=QUASARIO Q-115", "103=QUASARIO Q-70", "104=QUASARIO Q-70", "105=QUASARIO Q-115"}, TiposDeMuros(Doc(host)))
        ' The successful final step closes the wizard.
        Assert.Empty(Application.OpenForms.OfType(Of Frm_Asistente)())
        host.Close()
    End Sub
End Class
