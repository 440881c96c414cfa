''' <summary>
''' Shows the active wall solution's savings and, when wall area and length are both positive, the
''' total money and surface savings; the public fields hold the last values worked out.
''' </summary>
Public Class PRIMProfits
    ''' <summary>
    ''' Holds the saving per m² after a call without totals, or the total € saving after a call with
    ''' them.
    ''' </summary>
    Public AhorroTot As Double = 0
    Public SuperTot As Double = 0
    Public CantidadTot As Integer = 0

    Public Function CalculateProfits(ByVal muroActivo As BIMControles.PIMMuro, _
                                     Optional AreaMuros As Double = 0, _
                                     Optional LongitudMuros As Double = 0, _
                                     Optional cantidad As Integer = 0, _
                                     Optional datosFam As BIMUtilidades.datosFamilia = Nothing)
        Try

            Dim costePared As Double = 0
            Dim espesorPared As Double = 0
            ' Without family data, cost and thickness stay 0, so the solution's own savings are
            ' used below.
            If Not IsNothing(datosFam) Then
                costePared = datosFam.coste
                espesorPared = datosFam.espesor
            End If

            CantidadTot = cantidad

            Me.Ahorro.Text = muroActivo.Solution.ahorro_precio & " €/m²"
            Me.Superficie.Text = muroActivo.Solution.ahorro_area & " cm²/ml."


            If costePared > 0 Then
                ' Cost 50 and price 42 give 8; price 60 gives -8, which is clamped to 0.
                AhorroTot = costePared - muroActivo.Solution.precio
                If AhorroTot < 0 Then AhorroTot = 0
            Else
                AhorroTot = muroActivo.Solution.ahorro_precio
            End If
            If espesorPared > 0 Then
                SuperTot = espesorPared - muroActivo.Solution.ahorro_area
                If SuperTot < 0 Then SuperTot = 0
            Else
                SuperTot = muroActivo.Solution.ahorro_area
            End If

            ' Both must be positive; otherwise only the per-unit panels stay visible.
            If AreaMuros > 0 And LongitudMuros > 0 Then
                Me.SplitAhorro.Panel2Collapsed = False
                Me.SplitSuperficie.Panel2Collapsed = False
                Me.SplitAhorro.Panel1Collapsed = True
                Me.SplitSuperficie.Panel1Collapsed = True
                Dim resultadoAhorro = AhorroTot * AreaMuros
                Me.ahorroTotal.Text = String.Format("{0:0.00}", resultadoAhorro) & " €"
                ' A saving of 250 over 12 of length gives 30.00.
                Dim resultadoSuper = SuperTot * LongitudMuros / 100
                Me.SuperficieTotal.Text = String.Format("{0:0.00}", resultadoSuper) & " m²"
                ' The fields are overwritten with the totals so callers read what was displayed.
                AhorroTot = resultadoAhorro
                SuperTot = resultadoSuper
            Else
                Me.SplitAhorro.Panel2Collapsed = True
                Me.SplitSuperficie.Panel2Collapsed = True
                Me.SplitAhorro.Panel1Collapsed = False
                Me.SplitSuperficie.Panel1Collapsed = False
            End If
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Function


End Class
