''' <summary>
''' Tests for the shared Familias helpers. They cover reading the solution and use tables, measuring
''' walls of a type, reading wall type data, importing families, replacing and setting wall types,
''' and finding a wall's rooms. Abrir opens the test model, passes command data to ApplicationRevit
''' and sets the add-in path, which the model-based tests call before using the helpers.
''' </summary>
Public Class FamiliasTests
    Private Function Abrir() As Document
        Dim app As New UIApplication
        Dim uidoc = app.OpenAndActivateDocument(Modelo)
        ApplicationRevit.Asignar(New ExternalCommandData(app), "", New ElementSet)
        Directories.PathAddinRevit = Carpeta
        Return uidoc.Document
    End Function

    <Fact>
    Public Sub LeeElCsvSaltandoCabeceraYRepetidos()
        Dim archivo = Path.Combine(Carpeta, "datas", "prueba.csv")
        ' The header is skipped, the second A row is ignored because A already exists, and "1+4"
        ' splits on + into uses 1 and 4.
        File.WriteAllLines(archivo, {"cabecera", "A;d;90;1;40;20;f;i;1A;p;1+4;3;2;ARCH A", "A;otra;95;1;40;20;f;i;1A;p;2;3;2;ARCH B", "B;d;100;1;40;20;f;i;2B;p;1++;3;2;ARCH C"})
        Assert.True(Familias.ReadSolutionsForPIM("Tabiques", "datas\prueba.csv"))
        Assert.Equal({"A", "B"}, Familias.PIMSolutions.Keys.ToArray())
        Assert.Equal("ARCH A", Familias.PIMSolutions("A").ArchivoFamilia)
        Assert.Equal({"1", "4"}, Familias.PIMSolutions("A").uso)
        File.AppendAllLines(archivo, {"C;corta"})
        ' A row with too few fields makes the read return False, and the count stays at two.
        Assert.False(Familias.ReadSolutionsForPIM("Tabiques", "datas\prueba.csv"))
        Assert.Equal(2, Familias.PIMSolutions.Count)
        File.Delete(archivo)
        ' A missing file also returns False.
        Assert.False(Familias.ReadSolutionsForPIM("Tabiques", "datas\prueba.csv"))
        Assert.True(Familias.ReadSolutionsForPIM("Tabiques", "datas\SolucionesQuasario.csv"))
        Assert.True(Familias.ReadUsosForPIM("Tabiques", "datas\UseQuasarioFilters.csv"))
        Assert.Equal({"4", "5", "6"}, Familias.PIMUses("Pared separadora viviendas"))
    End Sub

    <Fact>
    Public Sub SumaAreasYLongitudesYLeeLosTiposPorNombreDeParametro()
        Dim d = Abrir()
        Dim area, longitud As Double
        ' Names match ignoring case. The wall count is returned, and area and length come back by
        ' reference.
        Assert.Equal(3, Familias.GetAreaAndLongitudWalls("ladrillo 11", area, longitud))
        Assert.Equal(35.0, area, 2)
        Assert.Equal(57.4, longitud, 2)
        Dim tipos = Familias.GetWallTypes(d)
        Assert.Equal(42, tipos("Ladrillo 11").coste)
        ' Thickness comes out in centimetres: 0.38 × 0.3048 × 100 is about 11.58.
        Assert.Equal(0.38 * 0.3048 * 100, tipos("Ladrillo 11").espesor, 6)
    End Sub

    <Fact>
    Public Sub ImportaCambiaYDevuelveMenosUnoEnError()
        Dim d = Abrir()
        Assert.True(Familias.ImportWallFamily(d, "QUASARIO Q-90"))
        Assert.NotNull(Familias.getWallType(d, "quasario q-90"))
        Assert.Equal(5, New FilteredElementCollector(d).OfClass(GetType(Wall)).ToElements().Count)
        ' Importing an already loaded family still returns True.
        Assert.True(Familias.ImportWallFamily(d, "QUASARIO Q-90"))
        Assert.False(Familias.ImportWallFamily(d, "No existe"))
        ' Two walls change, then none are left to change, and a Nothing source returns −1.
        Assert.Equal(2, Familias.ChangeFamilyInModel(d, "pladur 70", "QUASARIO Q-90"))
        Assert.Equal(0, Familias.ChangeFamilyInModel(d, "pladur 70", "QUASARIO Q-90"))
        Assert.Equal(-1, Familias.ChangeFamilyInModel(d, Nothing, "QUASARIO Q-90"))
        Assert.True(Familias.setCurrentWallType(d, "QUASARIO Q-90"))
        Assert.False(Familias.setCurrentWallType(d, "No existe"))
        ' Assigning a wall type directly, outside the helpers, throws InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Sub() CType(d.GetElement(New ElementId(101)), Wall).WallType = Familias.getWallType(d, "Pladur 70"))
    End Sub

    <Fact>
    Public Sub LosRecintosDeUnMuroSinNumero()
        Dim d = Abrir()
        Assert.Equal({"Cocina", "Salon"}, Familias.GetRoomsFromWall(d, d.GetElement(New ElementId(101))))
        Assert.Equal({"Cocina", "Dormitorio"}, Familias.GetRoomsFromWall(d, d.GetElement(New ElementId(103))))
        ' Wall 104 has no rooms, so the result is empty.
        Assert.Empty(Familias.GetRoomsFromWall(d, d.GetElement(New ElementId(104))))
    End Sub
End Class

Public Class WorkingTests
    <Fact>
    Public Sub AvisaSinVentanaPadreYTrasUnAvisoAbierto()
        Dim vistos As New List(Of String)
        WhenShown(Of Frm_MessageError)(Sub(m)
                                           vistos.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                           m.Close()
                                       End Sub)
        ' showError with no parent window still shows the error form.
        Call New Working().showError("Sin padre")
        Dim aviso As New Working(New InterfaceControls.MyForm)
        aviso.Show("Trabajando")
        WhenShown(Of Frm_MessageBox)(Sub(m)
                                         vistos.Add(CType(Field(m, "_MyMensaje"), Label).Text)
                                         m.Close()
                                     End Sub, 1, "Frm_MessageBox")
        ' With its last argument True, Show opens a message box even after the earlier notice was
        ' opened.
        aviso.Show("Hecho", Nothing, True)
        Assert.Equal({"Sin padre", "Hecho"}, vistos)
    End Sub
End Class
