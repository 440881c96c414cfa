Public Class BuscadorTests
    Private Sub Preparar(ByVal f As Form, ByVal familia As String, ByVal solucion As String)
        ' The form loads its list from a timer after it shows.
        Dim limite = DateTime.Now.AddSeconds(20)
        Do While CBool(Field(f, "loading")) AndAlso DateTime.Now < limite
            Pump(100)
        Loop
        Pump(300)
        CType(Field(f, "_FamiliaUsuario"), PIMFamilies).setFamilia(familia)
        If solucion IsNot Nothing Then CType(Field(f, "_ListadoMuros"), PIMListaMuros).SetMuro(solucion)
    End Sub

    <Fact>
    Public Sub SustituyeAutomaticamenteLaFamiliaDelModelo()
        Dim host = Arrancar()
        Dim mensajes As New List(Of String)
        Dim beneficio As String = Nothing
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Ladrillo 11", "Q-70")
                                       beneficio = CType(Field(Field(f, "_Beneficios"), "_ahorroTotal"), Label).Text
                                       WhenShown(Of Frm_MessageBox)(Sub(m)
                                                                        mensajes.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                                                        m.Close()
                                                                    End Sub, 2)
                                       Click(Field(f, "_sustituirAutomatico"))
                                       Click(Field(f, "_sustituirAutomatico"))
                                       Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                   End Sub)
        Pulsar(host, "Buscador")
        Assert.Equal({"101=QUASARIO Q-70", "102=QUASARIO Q-70", "103=Pladur 70", "104=Pladur 70"}, TiposDeMuros(Doc(host)))
        Assert.Equal(String.Format("{0:0.00}", (42 - 24) * 30.0) & " €", beneficio)
        Assert.Contains("[2] muros", mensajes(0))
        Assert.Contains("no hay muros", mensajes(1))
        host.Close()
    End Sub

    <Fact>
    Public Sub SinSolucionElegidaDaElError()
        Dim host = Arrancar()
        Dim errorVisto As String = Nothing
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Ladrillo 11", Nothing)
                                       For Each m As PIMMuro In CType(Field(Field(f, "_ListadoMuros"), "_Listado"), Control).Controls
                                           m.Activo = False
                                       Next
                                       WhenShown(Of Frm_MessageError)(Sub(m)
                                                                          errorVisto = CType(Field(m, "_MyMensaje"), Label).Text
                                                                          m.Close()
                                                                      End Sub)
                                       Click(Field(f, "_CrearNuevoMuro"))
                                       f.Close()
                                   End Sub)
        Pulsar(host, "Buscador")
        Assert.Equal("No ha seleccionado una solución QUASARIO.", errorVisto)
        host.Close()
    End Sub

    <Fact>
    Public Sub SustituyeAManoHastaCancelar()
        Dim host = Arrancar()
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(103)})
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Pladur 70", "Q-90")
                                       Click(Field(f, "_sustituirManual"))
                                   End Sub)
        Dim picks = 0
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
        Assert.Equal({"101=Ladrillo 11", "102=Ladrillo 11", "103=QUASARIO Q-90", "104=QUASARIO Q-90"}, TiposDeMuros(Doc(host)))
        host.Close()
    End Sub

    <Fact>
    Public Sub CreaElMuroNuevo()
        Dim host = Arrancar()
        WhenShown(Of Frm_Buscador)(Sub(f)
                                       Preparar(f, "Pladur 70", "Q-115")
                                       Click(Field(f, "_CrearNuevoMuro"))
                                   End Sub)
        Pulsar(host, "Buscador")
        Dim d = Doc(host)
        Assert.Equal("QUASARIO Q-115", d.GetElement(d.GetDefaultElementTypeId(ElementTypeGroup.WallType)).Name)
        host.Close()
    End Sub
End Class

Public Class ExplorarModeloTests
    <Fact>
    Public Sub AbreAsignarFamiliaParaElMuroEntreRecintos()
        Dim host = Arrancar()
        Assert.Equal(Result.Succeeded, Pulsar(host, "ExplorarModelo"))
        Dim recintos As String() = Nothing
        Dim grupo As String = Nothing
        Dim errores As New List(Of String)
        WhenShown(Of Frm_MessageError)(Sub(m)
                                           errores.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                           m.Close()
                                       End Sub, 2)
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             Pump(300)
                                             Dim a = CType(Field(f, "_RecintoA"), PIMRecintos)
                                             Dim b = CType(Field(f, "_RecintoB"), PIMRecintos)
                                             recintos = {a.nameAuto, b.nameAuto}
                                             Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                             a.setCurrent("Vivienda")
                                             b.setCurrent("Zona común")
                                             grupo = CType(Field(f, "_TipoTitulo"), Label).Text
                                             Click(Field(Field(f, "_BtnAceptar"), "_titulo"))
                                         End Sub)
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(101)})
        host.UIApp.RaiseIdling()
        Assert.Equal({"Cocina", "Salon"}, recintos)
        Assert.Equal("2B", grupo)
        Assert.Equal("QUASARIO Q-140", Doc(host).GetElement(New ElementId(101)).Name)

        Dim elegidos As String() = Nothing
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             Pump(300)
                                             elegidos = {CType(Field(f, "_RecintoA"), PIMRecintos).current, CType(Field(f, "_RecintoB"), PIMRecintos).current}
                                             f.Close()
                                         End Sub)
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(102)})
        Familias.GetRoomsFromWall(Doc(host), Doc(host).GetElement(New ElementId(102)))
        host.UIApp.RaiseIdling()
        Assert.Equal(1, errores.Count)

        Pulsar(host, "ExplorarModelo")
        Dim abiertos = 0
        WhenShown(Of Frm_AsignarFamilia)(Sub(f)
                                             abiertos += 1
                                             f.Close()
                                         End Sub)
        host.UIApp.ActiveUIDocument.Selection.SetElementIds({New ElementId(103)})
        host.UIApp.RaiseIdling()
        Pump(300)
        Assert.Equal(0, abiertos)
        host.Close()
    End Sub
End Class
