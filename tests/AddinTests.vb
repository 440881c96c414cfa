Imports RevitHost

Public Module Revit
    Public ReadOnly Carpeta As String = Path.GetDirectoryName(GetType(PIM_Quasario.RevitAddin.Application).Assembly.Location)
    Public ReadOnly Modelo As String = Path.Combine(Carpeta, "models", "1806-030-TALBETO_PRILETEC- MODELO FINAL.rvt")

    ''' <summary>The host started as the README starts it: the add-in's manifest and a model.</summary>
    Public Function Arrancar() As HostWindow
        ' The manifest and model sit in the test assembly's folder, and each call starts a
        ' separate host, which runs the add-in's OnStartup again.
        Dim host As New HostWindow(Path.Combine(Carpeta, "PIMQuasario.addin"), Modelo)
        host.Show()
        Return host
    End Function

    Public Function Pulsar(ByVal host As HostWindow, ByVal nombre As String) As Result
        ' The button is found by its PushButtonData name, so First throws if the add-in did not
        ' add it; Ejecutar refreshes the host window before returning.
        Return host.Ejecutar(host.Ribbon.Panels.SelectMany(Function(p) p.Buttons).First(Function(b) b.Name = nombre))
    End Function

    Public Function Doc(ByVal host As HostWindow) As Document
        Return host.UIApp.ActiveUIDocument.Document
    End Function

    Public Function TiposDeMuros(ByVal d As Document) As String()
        ' Each wall gives "id=name", and a wall's name is its type's name, so the result shows
        ' which type each wall holds.
        Return New FilteredElementCollector(d).OfClass(GetType(Wall)).ToElements().Select(Function(m) m.Id.ToString() & "=" & m.Name).ToArray()
    End Function
End Module

Public Class ArranqueTests
    <Fact>
    Public Sub ElHostMuestraLosBotonesDelAddin()
        ' The file is deleted before the first start and written before the second, and
        ' CargarModelo is expected only in the second start.
        Dim marca = Path.Combine(Carpeta, "ForShowRoom.log")
        File.Delete(marca)
        Dim host = Arrancar()
        Dim nombres = host.Controls.Find("Botones", False).Single().Controls.Cast(Of Control)().Select(Function(c) c.Name).ToArray()
        Assert.Equal({"Buscador", "Asistente", "ExplorarModelo", "Acerca"}, nombres)
        Assert.Equal(4, Familias.PIMSolutions.Count)
        Assert.Equal(5, CType(host.Controls.Find("Muros", False).Single(), ListBox).Items.Count)
        host.Close()
        File.WriteAllText(marca, "")
        Try
            host = Arrancar()
            Assert.True(host.Controls.Find("CargarModelo", True).Any())
            Dim anterior = Doc(host)
            WhenShown(Of Frm_CargaModelo)(Sub(f) Assert.True(f.Visible))
            Assert.Equal(Result.Succeeded, Pulsar(host, "CargarModelo"))
            ' NotSame compares references, so this passes only if the command made a new document
            ' active rather than changing the old one.
            Assert.NotSame(anterior, Doc(host))
            Assert.Equal(Path.GetFileName(Modelo), Path.GetFileName(Doc(host).PathName))
            Assert.Empty(Application.OpenForms.OfType(Of Frm_CargaModelo)())
            host.Close()
        Finally
            File.Delete(marca)
        End Try
    End Sub
End Class

Public Class AcercaTests
    <Fact>
    Public Sub AbreCierraYVuelveDondeSeDejo()
        Dim host = Arrancar()
        ' The first opening moves the form and closes it; the second reads where the form appears,
        ' so the test checks that the form reopens at its last position.
        WhenShown(Of Frm_Acerca)(Sub(f)
                                     f.Location = New Point(150, 60)
                                     f.Close()
                                 End Sub)
        Assert.Equal(Result.Succeeded, Pulsar(host, "Acerca"))
        Dim donde As Point
        WhenShown(Of Frm_Acerca)(Sub(f)
                                     donde = f.Location
                                     f.Close()
                                 End Sub)
        Pulsar(host, "Acerca")
        Assert.Equal(New Point(150, 60), donde)
        host.Close()
    End Sub
End Class
