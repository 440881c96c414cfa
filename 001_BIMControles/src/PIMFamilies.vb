''' <summary>
''' A family picker that fills ListaFamilias with the keys of a dictionary passed to SetFamilias.
''' Picking an entry, or calling setFamilia, stores the name in Familia and raises
''' FamiliaSeleccionada. getdatosFamilia looks up the current text in that dictionary, so
''' SetFamilias has to run first. setInformacion writes a wall summary into Informacion.
''' </summary>
Public Class PIMFamilies

    Public Event SeleccionarEnModelo()
    Public Event FamiliaSeleccionada(sender As Object, nombre As String)

    Public Familia As String = Nothing
    Private FamiliasCompletas As Dictionary(Of String, datosFamilia) = Nothing

    Public Function setFamilia(_familia As String)

        If _familia Is Nothing Then
            ' Nothing is normalised to an empty string, so the list text and the event both
            ' receive "".
            _familia = ""
        End If

        ListaFamilias.Text = _familia
        Familia = _familia
        ' The sender here is Me, whereas a list selection passes the list itself as sender.
        RaiseEvent FamiliaSeleccionada(Me, Familia)

    End Function

    Public Function SetFamilias(familias As Dictionary(Of String, datosFamilia))

        FamiliasCompletas = familias
        ListaFamilias.Items.Clear()
        For Each f As String In familias.Keys
            ListaFamilias.Items.Add(f)
        Next

        ' Zero values reset the summary to the not-found message.
        setInformacion(0, 0, 0)

    End Function

    Public Function getdatosFamilia() As datosFamilia
        ' The lookup uses the displayed text, so typed text that matches no key returns Nothing.
        If FamiliasCompletas.ContainsKey(ListaFamilias.Text) Then
            Return FamiliasCompletas(ListaFamilias.Text)
        Else
            Return Nothing
        End If
    End Function

    Private Sub Seleccionar_Click(sender As Object, e As EventArgs)

        RaiseEvent SeleccionarEnModelo()

    End Sub

    Private Sub ListaFamilias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListaFamilias.SelectedIndexChanged
        Familia = ListaFamilias.SelectedItem
        RaiseEvent FamiliaSeleccionada(sender, Familia)

    End Sub

    Public Sub setInformacion(cantidad As Integer, areaMuros As Double, lonMuros As Double)
        ' Both totals must be positive. For example, (3, 12.5, 0) still shows the not-found
        ' message even though the count is 3. "{0:0.00}" turns 12.5 into "12.50".
        If areaMuros > 0 And lonMuros > 0 Then
            Me.Informacion.Text = cantidad & " muros localizados    |    Área total: " & String.Format("{0:0.00}", areaMuros) & " m²    |    Longitud Total: " & String.Format("{0:0.00}", lonMuros) & " ml."
        Else
            Me.Informacion.Text = "No se han encontrado muros de esa familia en el proyecto."
        End If

    End Sub
End Class
