''' <summary>
''' Tests behavior at the window level. BarraSuperiorTests builds a form with a text box, a
''' CasillaTexto and a SplitContainer, and attaches a BarraSuperior keyed to PruebaVentana. It
''' checks that closing with Ok stores control values, bounds and splitter position in the registry,
''' while closing with Salir stores nothing. MyFormTests drives MyForm's BarraSup buttons by
''' clicking them, pumping messages and checking WindowState. It then follows the print button
''' through PrintScreen, a file dialog and a message box using nested WhenShown actions.
''' </summary>
Public Class BarraSuperiorTests
    Private Function Abrir() As Form
        Dim f As New Form With {.Name = "Prueba"}
        Dim division As New SplitContainer With {.Name = "Division", .Dock = DockStyle.Fill}
        division.Panel1.Controls.Add(New TextBox With {.Name = "Caja"})
        division.Panel2.Controls.Add(New CasillaTexto With {.Name = "Ancho", ._ARK_TipoDato = CasillaTexto.TipoDato.Real})
        f.Controls.Add(division)
        ' The BarraSuperior is kept in Tag, and the test expects the stored values to be in the
        ' controls as soon as this returns, before the form is shown.
        f.Tag = New BarraSuperior(f, "PruebaVentana", BarraSuperior.tipoForm.Normal)
        Return f
    End Function

    <Fact>
    Public Sub GuardaConOkYRestauraAlAbrir()
        ' Values are stored under Parametros by upper-cased control name; Ancho's 1 is expected to
        ' show as 1.00.
        Call New RegWin(True).Escribir_Valor("PruebaVentana\Parametros", "CAJA", "uno")
        Call New RegWin(True).Escribir_Valor("PruebaVentana\Parametros", "ANCHO", "1")
        Dim f = Abrir()
        Assert.Equal("uno", Find(Of TextBox)(f, "Caja").Text)
        Assert.Equal("1.00", Find(Of CasillaTexto)(f, "Ancho").Text)
        Dim barra = CType(f.Tag, BarraSuperior)
        barra.RecojoParametrosControles()
        ' The collected parameter is expected to be 1 even though the box shows 1.00.
        Assert.Equal("1", barra.GetParametro("ANCHO"))
        f.Show()
        f.Bounds = New Rectangle(120, 90, 500, 400)
        Find(Of SplitContainer)(f, "Division").SplitterDistance = 77
        Find(Of TextBox)(f, "Caja").Text = "dos"
        Find(Of CasillaTexto)(f, "Ancho").Text = "2.5"
        ' Ok stores the text, bounds and splitter position, then disposes the form.
        CType(f.Tag, BarraSuperior).CerrarVentana(BarraSuperior.BotonMarcado.Ok)
        Assert.True(f.IsDisposed)

        f = Abrir()
        Assert.Equal("dos", Find(Of TextBox)(f, "Caja").Text)
        Assert.Equal("2.50", Find(Of CasillaTexto)(f, "Ancho").Text)
        Assert.Equal(New Rectangle(120, 90, 500, 400), f.Bounds)
        Assert.Equal(77, Find(Of SplitContainer)(f, "Division").SplitterDistance)
        Find(Of TextBox)(f, "Caja").Text = "tres"
        ' Salir closes without storing, so the next Abrir shows dos again, not tres.
        CType(f.Tag, BarraSuperior).CerrarVentana(BarraSuperior.BotonMarcado.Salir)
        Assert.Equal(BarraSuperior.BotonMarcado.Salir, CType(f.Tag, BarraSuperior).ElUltimoBotonMarcado)
        Assert.Equal("dos", Find(Of TextBox)(Abrir(), "Caja").Text)
    End Sub
End Class

Public Class MyFormTests
    Private Function Ventana() As MyForm
        Dim f As New MyForm With {.Size = New Size(400, 300)}
        Dim barra = f.Controls.OfType(Of BarraSup)().Single()
        barra.ShowBotonMax = True
        barra.ShowBotonMin = True
        barra.ShowBotonImprimir = True
        f.Show()
        Return f
    End Function

    Private Function Boton(ByVal f As MyForm, ByVal nombre As String) As Button
        Return Field(f.Controls.OfType(Of BarraSup)().Single(), nombre)
    End Function

    <Fact>
    Public Sub CierraMinimizaYMaximiza()
        Dim f = Ventana()
        Click(Boton(f, "_BotonMax"))
        ' Each state change gets 300 ms of message pumping before it is checked.
        Pump(300)
        Assert.Equal(FormWindowState.Maximized, f.WindowState)
        Click(Boton(f, "_BotonMax"))
        Pump(300)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        Click(Boton(f, "_BotonMin"))
        Pump(300)
        Assert.Equal(FormWindowState.Minimized, f.WindowState)
        f.WindowState = FormWindowState.Normal
        Click(Boton(f, "_BotonCerrar"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ImprimirAbrePrintScreenConLaImagenDelFormulario()
        Dim f = Ventana()
        Dim imagen As Size
        Dim copia = Path.Combine(Path.GetTempPath(), "pantalla-guardada.png")
        ' Deleted first so that a file from an earlier run cannot satisfy the size check at the
        ' end.
        File.Delete(copia)
        Dim aviso As String = Nothing
        ' Runs once the print button has shown PrintScreen. Inside it, the file dialog answer and
        ' the message box watcher are queued before _guardar is clicked, because saving blocks on
        ' those modal forms. Closing p lets the Click below return.
        WhenShown(Of PrintScreen)(Sub(p)
                                      imagen = CType(Field(p, "_PictureBox1"), PictureBox).Image.Size
                                      Responder(copia, "Open")
                                      WhenShown(Of Form)(Sub(m)
                                                             aviso = m.Text
                                                             m.Close()
                                                         End Sub, 1, "MessageBoxForm")
                                      Click(Field(p, "_guardar"))
                                      p.Close()
                                  End Sub)
        Click(Boton(f, "_BotonImprimir"))
        Assert.Equal(f.Size, imagen)
        Assert.Equal("Imprimir formulario", aviso)
        Assert.Equal(f.Size, Image.FromFile(copia).Size)
        Assert.True(Boton(f, "_BotonImprimir").Visible)
        f.Close()
    End Sub
End Class
