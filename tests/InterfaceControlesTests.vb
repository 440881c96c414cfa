''' <summary>
''' Tests the library's custom controls, each built in code and driven through the Helpers module.
''' Protected On... methods are raised directly, private fields are read by reflection, and
''' rendering is checked by drawing the control to a bitmap and looking for chosen colors. The color
''' tests use pure lime, red and blue so that each region can be found with a simple threshold.
''' Controls that need a handle or layout are first placed on a Form that is shown. One test writes
''' a registry value before acting and removes it in Finally.
''' </summary>
Public Class BarraEstadoTests
    <Fact>
    Public Sub SusBotonesAvisanConOkSalirYOtros()
        Using f As New Form
            Dim barra As New BarraEstado With {._ARK_ShowBotonAceptar = True, ._ARK_ShowBotoncancelar = True, ._ARK_ShowBotonGuardar = True, .Dock = DockStyle.Bottom}
            f.Controls.Add(barra)
            f.Show()
            ' The expected order follows the clicks: Aceptar gives Ok, Cancelar gives Salir and
            ' Guardar gives Otros.
            Dim recibidos As New List(Of BarraSuperior.BotonMarcado)
            AddHandler barra.BotonPinchado, Sub(b) recibidos.Add(b)
            For Each nombre In {"Aceptar", "Cancelar", "Guardar"}
                ' Field returns Object, and this assignment to Button relies on an implicit
                ' narrowing conversion.
                Dim boton As Button = Field(barra, "_" & nombre)
                Assert.True(boton.Visible)
                boton.PerformClick()
            Next
            Assert.Equal(New BarraSuperior.BotonMarcado() {BarraSuperior.BotonMarcado.Ok, BarraSuperior.BotonMarcado.Salir, BarraSuperior.BotonMarcado.Otros}, recibidos.ToArray())
            ' Hidden once shown: gone at the next layout.
            barra._ARK_ShowBotonGuardar = False
            ' Resizing forces a layout pass, which is the point at which the test expects the
            ' Guardar flag to be applied again.
            barra.Width += 10
            Assert.False(CType(Field(barra, "_Guardar"), Button).Visible)
        End Using
    End Sub
End Class

Public Class BandaSuperiorTests
    Private Function Zona(ByVal bmp As Bitmap, ByVal es As Func(Of Color, Boolean)) As Rectangle
        ' Gives the bounding box of every pixel that matches es. The query is lazy, so NotEmpty
        ' and each Min and Max rescan the whole bitmap. FromLTRB with inclusive maxima makes Width
        ' one less than the pixel span.
        Dim puntos = From x In Enumerable.Range(0, bmp.Width) From y In Enumerable.Range(0, bmp.Height) Where es(bmp.GetPixel(x, y)) Select New Point(x, y)
        Assert.NotEmpty(puntos)
        Return Rectangle.FromLTRB(puntos.Min(Function(p) p.X), puntos.Min(Function(p) p.Y), puntos.Max(Function(p) p.X), puntos.Max(Function(p) p.Y))
    End Function

    <Fact>
    Public Sub PintaTituloTrasElLogoYDescripcionDebajo()
        Dim logo As New Bitmap(40, 40)
        ' Pure lime, red and blue each match only one of the three predicates below.
        Graphics.FromImage(logo).Clear(Color.Lime)
        Dim banda As New BandaSuperior With {.Size = New Size(400, 80), .ImagenLateral = logo, .ColorTitulo = Color.Red, .ColorSubTitulo = Color.Blue,
                                             .Titulo = "Buscador", .Descripcion = "Elija una solucion para el muro"}
        Dim bmp = Pintar(banda)
        Dim enLogo = Zona(bmp, Function(c) c.G > 200 AndAlso c.R < 50)
        Dim enTitulo = Zona(bmp, Function(c) c.R > 100 AndAlso c.G < 50 AndAlso c.B < 50)
        Dim enDescripcion = Zona(bmp, Function(c) c.B > 100 AndAlso c.R < 50 AndAlso c.G < 50)
        ' The comparisons are strict: title and description must both start to the right of the
        ' logo's last column, and the description must start below the title's last row.
        Assert.True(enTitulo.Left > enLogo.Right, enTitulo.ToString())
        Assert.True(enDescripcion.Left > enLogo.Right, enDescripcion.ToString())
        Assert.True(enDescripcion.Top > enTitulo.Bottom, enDescripcion.ToString() & enTitulo.ToString())
    End Sub

    <Fact>
    Public Sub DentroDeUnPanelNoMueveElFormulario()
        Using f As New Form
            Dim panel As New Panel
            Dim banda As New BandaSuperior
            panel.Controls.Add(banda)
            f.Controls.Add(panel)
            f.Show()
            Dim sitio = f.Location
            ' Presses at (5, 5) and moves to (60, 40); with the band inside a Panel, the test
            ' expects the host form's Location to stay the same.
            Raise(banda, "OnMouseDown", Mouse())
            Raise(banda, "OnMouseMove", Mouse(60, 40))
            Assert.Equal(sitio, f.Location)
        End Using
    End Sub
End Class

Public Class CasillaTextoTests
    <Fact>
    Public Sub FormateaSegunElTipo()
        Dim real As New CasillaTexto With {._ARK_TipoDato = CasillaTexto.TipoDato.Real, ._ARK_Numero_Decimales = 2, .valorDecimal = "."}
        ' With two decimals and '.' as the separator, 3.14159 is expected to show as 3.14. An
        ' Entero box shows 7.6 as 8 and gives 0 for text that is not a number.
        real.Text = "3.14159"
        Assert.Equal("3.14", real.Text)
        Assert.Equal(3.14F, real.GetSingle())
        Dim entero As New CasillaTexto With {._ARK_TipoDato = CasillaTexto.TipoDato.Entero}
        entero.Text = "7.6"
        Assert.Equal("8", entero.Text)
        entero.Text = "abc"
        Assert.Equal(0.0F, entero.GetSingle())
    End Sub

    <Fact>
    Public Sub ElDeslizadorSumaYRestaDentroDeLosLimites()
        ' The range is 0 to 2 in steps of 0.5 with one decimal, so values show as 1.5, 2.0 and so
        ' on.
        Dim caja As New CasillaTexto With {._ARK_TipoDato = CasillaTexto.TipoDato.Real, ._ARK_Numero_Decimales = 1, .valorDecimal = ".",
                                          ._ARK_MinimunValue = 0, ._ARK_MaximunValue = 2, ._ARK_IncrementoSlider = 0.5, ._ARK_Slider = True}
        Dim valores As New List(Of Single)
        AddHandler caja.SliderCambiado, Sub(v) valores.Add(v)
        caja.Text = "1.5"
        Dim mas = caja.Controls.Find("ADD", False).Single()
        Dim menos = caja.Controls.Find("DEL", False).Single()
        Raise(mas, "OnMouseDown", Mouse())
        ' Holding the button for 400 ms lets the repeat run; from 1.5 a single step reaches the
        ' maximum 2.0, and the value stays there.
        Pump(400)
        Raise(mas, "OnMouseUp", Mouse())
        Assert.Equal("2.0", caja.Text)
        Assert.Equal(2.0F, valores.Last())
        valores.Clear()
        Raise(menos, "OnMouseDown", Mouse())
        Pump(400)
        Raise(menos, "OnMouseUp", Mouse())
        Assert.Equal("0.0", caja.Text)
        ' From 2.0 the steps go 1.5, 1.0, 0.5 and 0.0, then stop at the minimum; Take(4) ignores
        ' any further events raised at the limit.
        Assert.Equal({1.5F, 1.0F, 0.5F, 0.0F}, valores.Take(4))
    End Sub

    <Fact>
    Public Sub EnPiesYPulgadasElDeslizadorParteDelValor()
        ' The test depends on this stored value; Finally deletes it so later tests run without it.
        Dim reg As New RegWin(True)
        reg.Escribir_Valor("planillas", "Unidades", "3")
        Try
            Dim caja As New CasillaTexto With {._ARK_TipoDato = CasillaTexto.TipoDato.Real, .valorDecimal = ".", ._ARK_MaximunValue = -1, ._ARK_IncrementoSlider = 1, ._ARK_Slider = True}
            caja.Text = "63"
            Dim mas = caja.Controls.Find("ADD", False).Single()
            Raise(mas, "OnMouseDown", Mouse())
            Raise(mas, "OnMouseUp", Mouse())
            ' Ticks the box's private timer directly instead of waiting, so 63 plus one step of 1
            ' is expected to read 64 without depending on timing.
            Raise(Field(caja, "_elReloj"), "OnTick")
            Assert.Equal("64", caja.Text)
        Finally
            reg.Borro_valor("planillas", "Unidades")
        End Try
    End Sub

    <Fact>
    Public Sub ConVariasFuentesElAvisoSeDejaLeer()
        Dim caja = Mostrar(New CasillaTexto With {._ARK_Varias_Fuentes = True}, False)
        ' A mouse move is expected to leave the tooltip's AutoPopDelay at 5000 ms or more.
        Raise(caja, "OnMouseMove", Mouse())
        Assert.True(CType(Field(caja, "globo"), ToolTip).AutoPopDelay >= 5000)
    End Sub
End Class

Public Class CatalogosTests
    <Fact>
    Public Sub DobleClicDaElIdDelItem()
        Dim catalogo As New Catalogos
        Dim item As New ItemCatalogo("T-11", "", "Tabique")
        catalogo.items = New Dictionary(Of String, ItemCatalogo) From {{"clave", item}}
        Assert.True(catalogo.CargarCatalago())
        ' Loading twice must not duplicate the item; Controls(0) is still the same item below.
        Assert.True(catalogo.CargarCatalago())
        Dim codigos As New List(Of String)
        AddHandler catalogo.ItemDoubleclick, Sub(s, c) codigos.Add(c)
        ' The double click is raised on the item itself, and the catalog is expected to relay the
        ' item's first constructor argument as the code.
        Raise(item, "OnDoubleClick")
        Assert.Equal({"T-11"}, codigos)
        Assert.Same(item, catalogo.Controls(0))
        ' A Catalogos with no items loads nothing and returns False.
        Assert.False(New Catalogos().CargarCatalago())
    End Sub
End Class

Public Class CtlProgressBarTests
    <Fact>
    Public Sub AvanzaYSumaAlTotalAlLlenarse()
        Dim barra As New CtlProgressBar
        ' With these arguments, Avanzar(1) puts the partial bar at 1. Avanzar(2) then fills it,
        ' resets it to 0 and adds 2 to the total, and 2 of 10 shows as 20%. AvanzarTotal(20) is
        ' expected to stop at 10.
        barra.SetValues(False, "paso", 3, 0, 1, 10, 0, 2)
        Dim parcial As ProgressBar = Field(barra, "_BarraParcial")
        Dim total As ProgressBar = Field(barra, "_BarraTotal")
        Dim porcentaje As Label = Field(barra, "_Porcentaje")
        barra.Avanzar(1, True)
        Assert.Equal(1, parcial.Value)
        Assert.Equal(0, total.Value)
        barra.Avanzar(2, True)
        Assert.Equal(0, parcial.Value)
        Assert.Equal(2, total.Value)
        Assert.Equal("20%", porcentaje.Text)
        barra.AvanzarTotal(20)
        Assert.Equal(10, total.Value)
    End Sub
End Class

Public Class LabelMensajeTests
    <Fact>
    Public Sub CadaTipoMuestraSuIconoYColor()
        Dim etiqueta As New LabelMensaje With {.ForeColor = Color.Red}
        Assert.NotNull(etiqueta.Image)
        ' Shape and type are set separately. SinImagen with Boton removes the image and shows a
        ' hand cursor while _color keeps the ForeColor. Informacion with Mensaje brings the image
        ' back, resets the cursor and switches _color to InterfaceDialogos.Negro.
        etiqueta._ARK_FormaControl = LabelMensaje.Forma.SinImagen
        etiqueta._ARK_TipoControl = LabelMensaje.Tipo.Boton
        Assert.Null(etiqueta.Image)
        Assert.Equal(Cursors.Hand, etiqueta.Cursor)
        Assert.Equal(Color.Red, Field(etiqueta, "_color"))
        etiqueta._ARK_FormaControl = LabelMensaje.Forma.informacion
        etiqueta._ARK_TipoControl = LabelMensaje.Tipo.Mensaje
        Assert.NotNull(etiqueta.Image)
        Assert.Equal(Cursors.Default, etiqueta.Cursor)
        Assert.Equal(InterfaceDialogos.Negro, Field(etiqueta, "_color"))
    End Sub
End Class

Public Class PropertiesTests
    <Fact>
    Public Sub CargaFilasYElBotonDaSuFila()
        Dim tabla As New Properties
        tabla.AddColumn("nombre", "Nombre")
        ' The column is changed as a local copy and assigned back to its slot; the cells below are
        ' written back through subItems in the same way.
        Dim col = tabla.AddColumn("accion", "Accion")
        col.style = Properties.styleColumn.button
        tabla.Columns(1) = col
        col = tabla.AddColumn("tipo", "Tipo")
        col.style = Properties.styleColumn.ComboBox
        tabla.Columns(2) = col
        tabla.AddRow("fila1")
        Dim fila = tabla.AddRow("fila2")
        fila.subItems(2).values.AddRange({"A", "B"})
        ' Sets fila2's first cell to Muro and its button cell to Ver.
        For Each par In {New KeyValuePair(Of Integer, String)(0, "Muro"), New KeyValuePair(Of Integer, String)(1, "Ver")}
            Dim celda = fila.subItems(par.Key)
            celda.value = par.Value
            fila.subItems(par.Key) = celda
        Next
        Assert.True(tabla.CargarPropiedades())
        Assert.Equal("Muro", fila.subItems(0).ctl.Text)
        Dim recibida As String = Nothing
        ' The event argument is the row, and its name is the key given to AddRow.
        AddHandler tabla.ClickButton, Sub(s, r) recibida = r.name
        Click(fila.subItems(1).ctl)
        Assert.Equal("fila2", recibida)
        Assert.Equal("Ver", fila.subItems(1).ctl.Text)

        ' Loading again takes the new width and keeps one entry per value.
        col = tabla.Columns(0)
        col.ancho = 120
        tabla.Columns(0) = col
        ' A second load is expected to rebuild rather than append: three column styles, the new
        ' width of 120, and two combo items, not four.
        Assert.True(tabla.CargarPropiedades())
        Dim estilos = CType(Field(tabla, "Tabla"), TableLayoutPanel).ColumnStyles
        Assert.Equal(3, estilos.Count)
        Assert.Equal(120.0F, estilos(0).Width)
        Assert.Equal(2, CType(fila.subItems(2).ctl, ComboBox).Items.Count)
    End Sub
End Class

Public Class RalreroTests
    <Fact>
    Public Sub BotonYGrupoPintanConSusColores()
        ' Empty text leaves only the button's own fill, so the succes preset color 144, 206, 0
        ' must appear among the sampled pixels.
        Dim boton As New RalreroButton With {.Size = New Size(80, 30), .PredefinedColor = RalreroButton.PredefinedColors.succes, .Text = ""}
        Assert.Contains(Color.FromArgb(144, 206, 0).ToArgb(), Colores(Pintar(boton)))
        Dim grupo As New RalreroGroupBox With {.Size = New Size(120, 80), .BackColorGroup = Color.FromArgb(10, 200, 30), .Text = "Grupo",
                                               .ForeColorTitle = Color.Red, .FontTitle = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)}
        Using f As New Form
            f.Controls.Add(grupo)
            f.Show()
            ' FontTitle keeps the size it was given, and the rendering must contain both the group
            ' fill and the red title color.
            Assert.Equal(14.0F, grupo.FontTitle.Size)
            Dim pintados = Colores(Pintar(grupo))
            Assert.Contains(Color.FromArgb(10, 200, 30).ToArgb(), pintados)
            Assert.Contains(Color.Red.ToArgb(), pintados)
        End Using
    End Sub

    <Fact>
    Public Sub ElBotonCentraJuntosImagenYTexto()
        Dim imagen As New Bitmap(64, 32)
        Graphics.FromImage(imagen).Clear(Color.Lime)
        Dim boton As New RalreroButton With {.Size = New Size(250, 40), .Image = imagen, .Text = "Guardar", .ForeColor = Color.Red}
        Dim bmp = Pintar(boton)
        ' Lists the x columns where at least one pixel matches the predicate.
        Dim columnas = Function(es As Func(Of Color, Boolean)) Enumerable.Range(0, bmp.Width).Where(Function(x) Enumerable.Range(0, bmp.Height).Any(Function(y) es(bmp.GetPixel(x, y)))).ToList()
        Dim enImagen = columnas(Function(c) c.G > 200 AndAlso c.R < 50)
        Dim enTexto = columnas(Function(c) c.R > 150 AndAlso c.G < 80 AndAlso c.B < 80)
        ' The left margin before the image minus the right margin after the text must be within 8
        ' pixels. For example, with width 250, an image starting at x 60 and text ending at x 190
        ' give 60 - (249 - 190) = 1.
        Assert.InRange(enImagen.Min() - (bmp.Width - 1 - enTexto.Max()), -8, 8)
    End Sub
End Class
