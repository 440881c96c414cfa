''' <summary>
''' Unit tests that place each custom control alone on a shown form, give it data, then read its
''' private child controls through Field and drive them with Click, Raise and Mouse. Each test
''' checks both what the control displays and which events it raises. Sol builds the wall solutions
''' that the list and card tests use. Mostrar hosts a control so its handles exist before the test
''' touches it. The list test chains filters, selection and a reload in one sequence, so each
''' assertion depends on the state the earlier calls left.
''' </summary>
Public Module Soluciones
    ''' <summary>
    ''' Only family, thickness, noise, price and uses vary. Transmittance and the two savings are
    ''' fixed at 1.2, 3 and 5, which is where the 3 and 5 of the profits test come from. With no
    ''' uses passed, uso is an empty list.
    ''' </summary>
    Public Function Sol(ByVal familia As String, ByVal espesor As String, ByVal acustica As String, ByVal precio As String, ParamArray usos() As String) As Solution
        Return New Solution With {.familia = familia, .descripcion = "Tabique " & familia, .espesor = espesor, .acustica = acustica,
            .precio = precio, .transmitancia = "1.2", .ahorro_precio = "3", .ahorro_area = "5", .ArchivoFamilia = familia, .uso = usos.ToList()}
    End Function

    ''' <summary>
    ''' A new 900×700 form is shown on every call. Pass llenar False when the test depends on the
    ''' control's own Size, as the group test does when it measures collapsing.
    ''' </summary>
    Public Function Mostrar(Of T As Control)(ByVal ctl As T, Optional ByVal llenar As Boolean = True) As T
        Dim f As New Form With {.Size = New Size(900, 700)}
        If llenar Then ctl.Dock = DockStyle.Fill
        f.Controls.Add(ctl)
        f.Show()
        Return ctl
    End Function
End Module

Public Class PIMListaMurosTests
    Private Function Muros() As Dictionary(Of String, Solution)
        Return New Dictionary(Of String, Solution) From {
            {"Q120", Sol("Q120", "120", "48", "40", "1", "4")},
            {"Q95", Sol("Q95", "95", "42", "30", "2")},
            {"Q200", Sol("Q200", "200", "55", "60", "1")}}
    End Function

    Private Function Lista() As PIMListaMuros
        Dim l = Mostrar(New PIMListaMuros)
        ' SetMuros returns a task, and Wait blocks until it ends, so Visibles sees the loaded
        ' cards.
        l.SetMuros(Muros()).Wait()
        Return l
    End Function

    Private Function Visibles(ByVal l As PIMListaMuros) As String()
        ' Only visible cards count. Filtered cards stay hidden inside _Listado, which is why "show
        ' all" later brings all three back without a reload.
        Return CType(Field(l, "_Listado"), Control).Controls.OfType(Of PIMMuro)().Where(Function(m) m.Visible).Select(Function(m) m.Solution.familia).ToArray()
    End Function

    <Fact>
    Public Sub OrdenaFiltraYSeleccionaElPrimero()
        Dim l = Lista()
        Assert.Equal({"Q95", "Q120", "Q200"}, Visibles(l))
        Dim elegido As PIMMuro = Nothing
        AddHandler l.muroSeleccionado, Sub(m) elegido = m
        ' Use 1 keeps Q120 and Q200, and the price limit of 50 then drops Q200 at 60. That leaves
        ' Q120, which is selected on its own and raises muroSeleccionado.
        l.FiltroMuros(New Dictionary(Of String, Object) From {{"FILTROUSO", New List(Of String) From {"1"}}, {"FILTROPRECIO", 50}})
        Assert.Equal({"Q120"}, Visibles(l))
        Assert.Equal("Q120", elegido.Solution.familia)
        Assert.Same(elegido, l.getMuroActivo())
        ' Filters from the previous call are not carried over. Noise 45 drops Q95 (42) and
        ' thickness 150 drops Q200 (200), so Q120 stays for a new reason.
        l.FiltroMuros(New Dictionary(Of String, Object) From {{"FILTRORUIDO", 45}, {"FILTROESPESOR", 150}})
        Assert.Equal({"Q120"}, Visibles(l))
        l.FiltroMuros(New Dictionary(Of String, Object) From {{"FILTROESPESOR", 50}})
        Assert.Empty(Visibles(l))
        ' When no card passes, the active card stays the last one selected instead of being
        ' cleared.
        Assert.Equal("Q120", l.getMuroActivo().Solution.familia)
        Dim todas As CheckBox = Field(l, "_TodasSoluciones")
        ' With _TodasSoluciones checked, the thickness filter that hid everything now leaves all
        ' three cards visible.
        todas.Checked = True
        l.FiltroMuros(New Dictionary(Of String, Object) From {{"FILTROESPESOR", 50}})
        Assert.Equal(3, Visibles(l).Length)
        ' SetMuro returns True and raises the selection event for a known family. It returns False
        ' for an unknown one.
        Assert.True(l.SetMuro("Q200"))
        Assert.Equal("Q200", elegido.Solution.familia)
        Assert.False(l.SetMuro("Otro"))
        ' A second set replaces the first.
        l.SetMuros(Muros()).Wait()
        Assert.Equal({"Q95", "Q120", "Q200"}, Visibles(l))
    End Sub
End Class

Public Class PIMMuroTests
    <Fact>
    Public Sub MuestraLaSolucionYElClicAlternaActivo()
        Dim muro = Mostrar(New PIMMuro)
        ' Assigning properties fills the title and noise labels at once.
        muro.properties = Sol("Q95", "95", "42", "30")
        Assert.Equal("Q95", CType(Field(muro, "_tituloA"), Label).Text)
        Assert.Equal("42", CType(Field(muro, "_ruidoA"), Label).Text)
        Dim estados As New List(Of Boolean)
        ' The second argument of this Click handler is the card's new active state, not an
        ' EventArgs.
        AddHandler muro.Click, Sub(s, a) estados.Add(a)
        Click(Field(muro, "_tituloA"))
        Click(Field(muro, "_precioA"))
        ' Clicks on two different inner labels both reach the card and toggle its state, True and
        ' then False.
        Assert.Equal({True, False}, estados)
    End Sub
End Class

Public Class PRIMProfitsTests
    <Fact>
    Public Sub CalculaConYSinFamiliaDelModelo()
        Dim muro As New PIMMuro With {.properties = Sol("Q95", "95", "42", "30")}
        Dim p = Mostrar(New PRIMProfits)
        ' With only the card given, the totals are the solution's fixed savings of 3 and 5, and
        ' the comparison panel stays collapsed.
        p.CalculateProfits(muro)
        Assert.Equal(3, p.AhorroTot)
        Assert.Equal(5, p.SuperTot)
        Assert.True(CType(Field(p, "_SplitAhorro"), SplitContainer).Panel2Collapsed)
        ' The area is 100 and the model cost 42 against the price 30, so 1200 equals (42 − 30) ×
        ' 100. This is the same cost-minus-price-times-area shape the command tests spell out, and
        ' the comparison panel opens.
        p.CalculateProfits(muro, 100, 40, 2, New datosFamilia With {.coste = 42, .espesor = 15})
        Assert.Equal(1200, p.AhorroTot)
        Assert.Equal(4, p.SuperTot)
        Assert.Equal(String.Format("{0:0.00}", 1200.0) & " €", CType(Field(p, "_ahorroTotal"), Label).Text)
        Assert.False(CType(Field(p, "_SplitAhorro"), SplitContainer).Panel2Collapsed)
        ' Zero area and length give zero totals, whatever the cost.
        p.CalculateProfits(muro, 0, 0, 0, New datosFamilia With {.coste = 20, .espesor = 2})
        Assert.Equal(0, p.AhorroTot)
        Assert.Equal(0, p.SuperTot)
    End Sub
End Class

Public Class PIMFamiliesTests
    <Fact>
    Public Sub SeleccionaFamiliaYDaSusDatos()
        Dim fam = Mostrar(New PIMFamilies)
        Dim datos As New datosFamilia With {.coste = 42}
        fam.SetFamilias(New Dictionary(Of String, datosFamilia) From {{"Ladrillo 11", datos}, {"Bloque", New datosFamilia}})
        Dim elegidas As New List(Of String)
        ' The handler receives the family name. Names are compared after Distinct, so repeated
        ' raises for the same name don't matter.
        AddHandler fam.FamiliaSeleccionada, Sub(s, n) elegidas.Add(n)
        fam.setFamilia("Ladrillo 11")
        Assert.Same(datos, fam.getdatosFamilia())
        ' Changing the combo index directly raises the event for the second entry.
        CType(Field(fam, "_ListaFamilias"), ComboBox).SelectedIndex = 1
        Assert.Equal({"Ladrillo 11", "Bloque"}, elegidas.Distinct())
        ' An unknown name clears the data and writes the not-found message into _Informacion.
        fam.setFamilia("Otra")
        Assert.Null(fam.getdatosFamilia())
        Dim info As Label = Field(fam, "_Informacion")
        Assert.Equal("No se han encontrado muros de esa familia en el proyecto.", info.Text)
        ' Three walls and an area of 12.5 come out with two decimals and the m² unit.
        fam.setInformacion(3, 12.5, 4)
        Assert.Contains("3 muros localizados", info.Text)
        Assert.Contains(String.Format("{0:0.00}", 12.5) & " m²", info.Text)
    End Sub
End Class

Public Class PIMRecintosTests
    <Fact>
    Public Sub EligeRecintoDirectoOPorNombreDeUsuario()
        Dim r = Mostrar(New PIMRecintos)
        r.LoadRecintos(New List(Of String) From {"Vivienda", "Zona comun"})
        Dim elegidos As New List(Of String)
        AddHandler r.WallSelected, Sub(n) elegidos.Add(n)
        r.setCurrent("Zona comun")
        Assert.Equal("Zona comun", r.current)
        ' nameAuto matches the listed names ignoring case, so "VIVIENDA" selects "Vivienda".
        r.nameAuto = "VIVIENDA"
        Assert.Equal("Vivienda", r.current)
        ' userNames maps a user's room name to a listed room. "cocina" finds the key "Cocina"
        ' ignoring case and selects "Zona comun".
        r.userNames = New Dictionary(Of String, String) From {{"Cocina", "Zona comun"}}
        r.nameAuto = "cocina"
        Assert.Equal("Zona comun", r.current)
        Dim opciones = CType(Field(r, "_Controlador"), Control).Controls.OfType(Of PIMRadioButton)().ToList()
        ' The earlier setCurrent raised the first WallSelected, and checking the first radio
        ' raises the last one.
        opciones(0).Checked = True
        Assert.Equal("Zona comun", elegidos.First())
        Assert.Equal("Vivienda", elegidos.Last())
    End Sub
End Class

Public Class PIMGrupoTests
    <Fact>
    Public Sub ElTituloMarcaOAlternaYHabilitaLosHijos()
        Dim radio = Mostrar(New PIMGrupo With {.Selectable = True, .Title = "Uso"})
        Dim hijo As New TextBox
        radio.Controls.Add(hijo)
        ' In radio style a second press on the title leaves the group checked rather than toggling
        ' it, and the child stays enabled.
        Raise(radio, "OnMouseDown", Mouse(30, 5))
        Raise(radio, "OnMouseDown", Mouse(30, 5))
        Assert.True(radio.Checked)
        Assert.True(hijo.Enabled)

        ' Passing llenar False keeps the 300×120 size, so a point near the bottom edge lies
        ' outside the title band.
        Dim check = Mostrar(New PIMGrupo With {.Selectable = True, .TipoCheck = PIMGrupo.typeCheck.CheckBox, .Title = "Precio", .Size = New Size(300, 120)}, False)
        Dim hijo2 As New TextBox
        check.Controls.Add(hijo2)
        Dim avisos As New List(Of Object)
        AddHandler check.checkedChange, Sub(s, c) avisos.Add(c)
        ' In checkbox style each press in the title toggles the group, enables or disables the
        ' children with it, and raises checkedChange with the new state.
        Raise(check, "OnMouseDown", Mouse(30, 5))
        Assert.True(hijo2.Enabled)
        Raise(check, "OnMouseDown", Mouse(30, 5))
        Assert.False(check.Checked)
        Assert.False(hijo2.Enabled)
        Assert.Equal(New Object() {True, False}, avisos.ToArray())
        ' A press two pixels above the bottom edge is outside the title, so no third notice
        ' arrives.
        Raise(check, "OnMouseDown", Mouse(30, check.Height - 2))
        Assert.Equal(2, avisos.Count)

        Dim altura = check.Height
        ' Collapsing shrinks the height, and expanding restores exactly the previous height.
        check.Collapsed = True
        Assert.True(check.Height < altura)
        check.Collapsed = False
        Assert.Equal(altura, check.Height)
    End Sub
End Class

Public Class BIMBotonesTests
    <Fact>
    Public Sub BotonCasillaYRadioMuestranSuEstado()
        Dim boton = Mostrar(New PIMButton With {.Title = "Aceptar"})
        Dim pulsado = 0
        AddHandler boton.Click, Sub(s, e) pulsado += 1
        ' Clicking the inner title label raises the button's own Click once.
        Click(Field(boton, "_titulo"))
        Assert.Equal(1, pulsado)

        ' Both kinds keep an image in both states and switch ForeColor from Gris to Rojo when
        ' checked.
        For Each casilla As Object In New ButtonBase() {Mostrar(New PIMCheckBox), Mostrar(New PIMRadioButton)}
            Assert.NotNull(casilla.Image)
            Assert.Equal(Gris, casilla.ForeColor)
            casilla.Checked = True
            Assert.Equal(Rojo, casilla.ForeColor)
            Assert.NotNull(casilla.Image)
        Next
    End Sub

    <Fact>
    Public Sub LosLogosGiranYElLogotipoMuestraSuMarca()
        Dim logos = Mostrar(New PIMLogoFabricantes)
        Dim fondo As PictureBox = Field(logos, "_Fondo")
        Dim vistas As New HashSet(Of Image)
        ' Nine ticks give eight distinct images, so the rotation holds eight logos and the ninth
        ' tick repeats one.
        For i = 1 To 9
            Raise(Field(logos, "_reloj"), "OnTick")
            vistas.Add(fondo.Image)
        Next
        Assert.Equal(8, vistas.Count)

        Dim logotipo = Mostrar(New PIMLogotipo)
        Dim texto As Label = Field(logotipo, "_TextoLogo")
        ' Both Marca values show the same text.
        logotipo.Empresa = PIMLogotipo.Marca.Quasario
        Assert.Equal("SOLIDEZ CERÁMICA, ACABADO PYL", texto.Text)
        logotipo.Empresa = PIMLogotipo.Marca.Ninguna
        Assert.Equal("SOLIDEZ CERÁMICA, ACABADO PYL", texto.Text)
    End Sub
End Class
