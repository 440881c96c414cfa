''' <summary>
''' Tests the utility classes: RegWin's registry reads, writes, listings, copies and deletions;
''' Numeros rounding and decimal formatting; Dialogos control lookup and popup placement;
''' InterfaceDialogos gray conversion and resize cursors; the modal InputBox; reading an image out
''' of a binary file with dwg; and a form fade-out. The RegWin test works with relative key paths
''' and removes its whole PruebaReg tree at the end. Tests that open modal forms queue their actions
''' through WhenShown before making the blocking call.
''' </summary>
Public Class RegWinTests
    <Fact>
    Public Sub EscribeLeeListaCopiaYBorra()
        Dim reg As New RegWin(True)
        Assert.True(reg.Escribir_Valor("PruebaReg\Origen", "Ancho", "800"))
        ' The value is written with a trailing backslash, and the read below expects it without
        ' one.
        reg.Escribir_Valor("PruebaReg\Origen\Hijo", "Ruta", "C:\Datos\")
        Assert.Equal("800", reg.Leer_Valor("PruebaReg\Origen", "Ancho"))
        Assert.Equal("C:\Datos", reg.Leer_Valor("PruebaReg\Origen\Hijo", "Ruta"))
        ' Each entry is name=value for the values of that key only; the child key Hijo is not
        ' listed.
        Assert.Equal({"Ancho=800"}, CType(reg.Leo_lista_valores("PruebaReg\Origen"), String()))
        ' Opens the same key directly under HKEY_CURRENT_USER to store a binary value, which the
        ' listing is expected to show with empty text.
        Using clave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Talbeto\Software\PruebaReg\Origen", True)
            clave.SetValue("Zona", New Byte() {1, 2})
        End Using
        ' Sorted because the order in which the registry returns values is not guaranteed.
        Assert.Equal({"Ancho=800", "Zona="}, CType(reg.Leo_lista_valores("PruebaReg\Origen"), String()).OrderBy(Function(s) s))
        reg.Borro_valor("PruebaReg\Origen", "Zona")
        ' With the fifth optional argument set to True, subkey names are listed instead of values;
        ' the result is compared in lower case.
        Assert.Equal("hijo", CType(reg.Leo_lista_valores("PruebaReg\Origen", , , , True), String()).Single().ToLower())

        ' The copy is expected to include child keys and their values, and a missing source gives
        ' False.
        Assert.True(reg.Copiar_clave("PruebaReg\Origen", "PruebaReg\Copia"))
        Assert.Equal("800", reg.Leer_Valor("PruebaReg\Copia", "Ancho"))
        Assert.Equal("C:\Datos", reg.Leer_Valor("PruebaReg\Copia\Hijo", "Ruta"))
        Assert.False(reg.Copiar_clave("NoExiste\Origen", "PruebaReg\Otra"))

        Assert.True(reg.Borro_valor("PruebaReg\Origen", "Ancho"))
        Assert.Null(reg.Leer_Valor("PruebaReg\Origen", "Ancho"))
        ' The test expects False here, while Borro_lista_claves on the parent removes the whole
        ' tree, Copia included.
        Assert.False(reg.Borro_clave("PruebaReg", "Origen"))
        Assert.True(reg.Borro_lista_claves("PruebaReg"))
        Assert.False(reg.Existe_clave("PruebaReg\Copia"))
    End Sub
End Class

Public Class NumerosTests
    <Fact>
    Public Sub RedondeaYConvierte()
        Dim n As New Numeros
        ' Rounds to the nearest multiple of the step: 7.3 is 0.2 from 7.5 and 0.3 from 7.0, so the
        ' result is 7.5; a step of 0 leaves the value as it is.
        Assert.Equal(7.5F, n.Redondear(7.3F, 0.5F))
        Assert.Equal(7.0F, n.Redondear(7.1F, 0.5F))
        Assert.Equal(3.3F, n.Redondear(3.3F, 0))
        Assert.Equal("3.14", n.ConviertoDecimal("3.14159", 2, "."))
        ' A comma in the input is accepted too, and the sign of -0 is kept.
        Assert.Equal("3.14", n.ConviertoDecimal("3,14159", 2, "."))
        Assert.Equal("-0.0", n.ConviertoDecimal("-0", 1, "."))
    End Sub
End Class

Public Class DialogosTests
    <Fact>
    Public Sub BuscaControlesPorNombreYTipo()
        Using f As New Form
            Dim panel As New Panel With {.Name = "Panel"}
            Dim caja As New TextBox With {.Name = "Caja"}
            panel.Controls.Add(caja)
            f.Controls.Add(panel)
            f.Controls.Add(New TextBox With {.Name = "Otra"})
            Dim d As New Dialogos
            ' The lookup is case-insensitive and reaches into nested containers; no match gives
            ' Nothing.
            Assert.Same(caja, d.BuscoControlByName("CAJA", f))
            Assert.Null(d.BuscoControlByName("nada", f))
            ' Collects into listacont every control whose type name matches, both the nested one
            ' and the top-level one.
            d.BuscoControlesByTipo("TextBox", f)
            Assert.Equal(2, d.listacont.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ColocaElPopupEncimaODebajoDelControl()
        Using padre As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(100, 300), .Size = New Size(400, 300)}
            Dim boton As New Button With {.Location = New Point(10, 10), .Size = New Size(50, 20)}
            padre.Controls.Add(boton)
            padre.Show()
            Dim popup As New Form With {.Size = New Size(200, 100)}
            Dim d As New Dialogos
            Dim origen = padre.PointToScreen(boton.Location)
            ' With room above, the popup keeps the button's screen X, sits its own height (100)
            ' above the button, and takes the popup's size.
            Dim r = d.PosicionarPopup(padre, popup, boton)
            Assert.Equal(New Rectangle(origen.X, origen.Y - 100, 200, 100), r)
            boton.Location = New Point(10, -origen.Y + 320 + 40)
            ' At the top of the screen there is no room above, so the popup is expected below the
            ' button: origin Y plus the button's height of 20.
            padre.Location = New Point(100, 0)
            boton.Location = New Point(10, 5)
            origen = padre.PointToScreen(boton.Location)
            r = d.PosicionarPopup(padre, popup, boton)
            Assert.Equal(origen.Y + 20, r.Y)

            ' Without a control, the active one is placed from its own container.
            Dim panel As New Panel With {.Location = New Point(60, 50), .Size = New Size(200, 100)}
            Dim caja As New TextBox With {.Location = New Point(10, 30)}
            panel.Controls.Add(caja)
            padre.Controls.Add(panel)
            padre.ActiveControl = caja
            ' With no control given, the form's ActiveControl is used, and its X comes from its
            ' position in the panel converted to screen coordinates.
            r = d.PosicionarPopup(padre, popup)
            Assert.Equal(panel.PointToScreen(caja.Location).X, r.X)
        End Using
    End Sub
End Class

Public Class InterfaceDialogosTests
    <Fact>
    Public Sub ConvierteAGrisYDaElCodigoDeBorde()
        Dim bmp As New Bitmap(2, 2)
        bmp.SetPixel(0, 0, Color.FromArgb(200, 100, 50))
        Dim gris = InterfaceDialogos.convertToGray(bmp).GetPixel(0, 0)
        ' A luminance weighting gives 0.299 x 200 + 0.587 x 100 + 0.114 x 50 = 124.2, inside the
        ' range; a plain average (116.7) would fall outside it.
        Assert.InRange(CInt(gris.R), 123, 127)
        Assert.Equal(gris.R, gris.B)

        Using f As New Form With {.Size = New Size(400, 300)}
            Dim util As New InterfaceDialogos
            ' On a 400x300 form, a point near the bottom-right corner gives the diagonal cursor, a
            ' point near the top edge gives the vertical one, and the center gives the default.
            util.CalculoPosicionResize(Mouse(390, 290), f)
            Assert.Equal(Cursors.SizeNWSE, f.Cursor)
            util.CalculoPosicionResize(Mouse(200, 5), f)
            Assert.Equal(Cursors.SizeNS, f.Cursor)
            util.CalculoPosicionResize(Mouse(200, 150), f)
            Assert.Equal(Cursors.Default, f.Cursor)
        End Using
    End Sub
End Class

Public Class MensajesTests
    <Fact>
    Public Sub InputBoxDevuelveTextoONothing()
        ' InputBox blocks in a modal loop, so each action is queued with WhenShown before the call
        ' that shows the form.
        WhenShown(Of Form)(Sub(f)
                               f.Controls.OfType(Of TextBox)().First().Text = "hola"
                               f.AcceptButton.PerformClick()
                           End Sub)
        Assert.Equal("hola", New Mensajes().InputBox("Nombre"))
        WhenShown(Of Form)(Sub(f) f.CancelButton.PerformClick())
        Assert.Null(New Mensajes().InputBox("Nombre", , "x"))
        Dim sitio As Point
        ' The location is read inside the action because the form is gone once InputBox returns.
        WhenShown(Of Form)(Sub(f)
                               sitio = f.Location
                               f.CancelButton.PerformClick()
                           End Sub)
        Call New Mensajes().InputBox("Nombre", , , 150, 120)
        Assert.Equal(New Point(150, 120), sitio)
    End Sub
End Class

Public Class DwgTests
    <Fact>
    Public Sub LeeLaImagenDelArchivo()
        Dim png As New MemoryStream
        Using b As New Bitmap(4, 3)
            b.SetPixel(1, 1, Color.Red)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim archivo = Path.GetTempFileName()
        Using w As New BinaryWriter(File.Create(archivo))
            ' New Byte(12) holds 13 bytes and each Write of an Integer adds 4, so the PNG starts
            ' at 13 + 4 + 3 + 1 + 9 + 9 = 39, the value written in the second entry next to the
            ' PNG's length.
            w.Write(New Byte(12) {})
            w.Write(0)                      ' offset at byte 13: entries at 20
            w.Write(New Byte(2) {})
            w.Write(CByte(2))               ' two entries
            w.Write(CByte(1)) : w.Write(0) : w.Write(0)
            w.Write(CByte(6)) : w.Write(39) : w.Write(CInt(png.Length))
            w.Write(png.ToArray())
        End Using
        Dim imagen = dwg.GetBitmap(archivo)
        Assert.Equal(New Size(4, 3), imagen.Size)
        Assert.Equal(Color.Red.ToArgb(), imagen.GetPixel(1, 1).ToArgb())
    End Sub
End Class

Public Class UtilidadesBIMTests
    <Fact>
    Public Sub FormFadeOutCierraElFormulario()
        Dim f As New Form
        f.Show()
        ' The test expects the fade to finish before the call returns: the form is disposed and
        ' its Opacity is left at about 0.1.
        UtilidadesBIM.FormFadeOut(f, 1)
        Assert.True(f.IsDisposed)
        Assert.InRange(f.Opacity, 0.09, 0.11)
    End Sub
End Class
