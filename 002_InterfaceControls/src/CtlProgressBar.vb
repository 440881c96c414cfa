''' <summary>
''' Wraps two ProgressBar controls (a partial bar that cycles and a total bar that accumulates), a
''' percentage label and a split panel. The properties pass straight through to the bars' Step,
''' Minimum, Maximum and Style, and SetValues applies a whole configuration at once. Avanzar moves
''' the partial bar. When that bar fills or overflows, Avanzar resets it and can step the total bar.
''' AvanzarTotal moves the total bar directly. Both end by recomputing the label from the total bar
''' alone, and both call Application.DoEvents so the form repaints while the caller works on the UI
''' thread.
''' </summary>
Public Class CtlProgressBar

#Region "Peculiariedades"

    Public Property IncrementoTotal() As Integer
        Get
            Return BarraTotal.Step
        End Get
        Set(value As Integer)
            BarraTotal.Step = value
        End Set
    End Property

    Public Property stylePartial() As ProgressBarStyle
        Get
            Return BarraParcial.Style
        End Get
        Set(value As ProgressBarStyle)
            BarraParcial.Style = value
        End Set
    End Property

    Public Property MinimoTotal() As Integer
        Get
            Return BarraTotal.Minimum
        End Get
        Set(value As Integer)
            BarraTotal.Minimum = value
        End Set
    End Property

    Public Property MaximoTotal() As Integer
        Get
            Return BarraTotal.Maximum
        End Get
        Set(value As Integer)
            BarraTotal.Maximum = value
        End Set
    End Property


    Public Property Incremento() As Integer
        Get
            Return BarraParcial.Step
        End Get
        Set(value As Integer)
            BarraParcial.Step = value
        End Set
    End Property

    Public Property Minimo() As Integer
        Get
            Return BarraParcial.Minimum
        End Get
        Set(value As Integer)
            BarraParcial.Minimum = value
        End Set
    End Property


    Public Property Maximo() As Integer
        Get
            Return BarraParcial.Maximum
        End Get
        Set(value As Integer)
            BarraParcial.Maximum = value
        End Set
    End Property

    Public Property ShowCancelButton() As Boolean
        Get
            Return SplitPanel.Panel2Collapsed
        End Get
        Set(value As Boolean)
            SplitPanel.Panel2Collapsed = value
        End Set
    End Property

    Public Property PartialMessage() As String
        Get
            Return MsgParcial.Text
        End Get
        Set(value As String)
            MsgParcial.Text = value
        End Set
    End Property

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Lets pending window messages run, then makes both bars visible; any exception is swallowed.
    ''' </summary>
    Public Sub Start()

        Try
            Application.DoEvents()
            BarraParcial.Show()
            BarraTotal.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every argument is optional, so a call with none gives both bars the range 0 to 100 with step
    ''' 1 and passes Nothing as the partial message.
    ''' </summary>
    Public Sub SetValues(Optional ByVal _ShowCancelButton As Boolean = False,
                         Optional ByVal _partialMessage As String = Nothing,
                         Optional ByVal _maximo As Integer = 100,
                         Optional ByVal _minimo As Integer = 0,
                         Optional ByVal _incremento As Integer = 1,
                         Optional ByVal _maxTot As Integer = 100,
                         Optional ByVal _minTot As Integer = 0,
                         Optional ByVal _incrementoTot As Integer = 1)

        ShowCancelButton = _ShowCancelButton
        PartialMessage = _partialMessage
        Maximo = _maximo
        Minimo = _minimo
        Incremento = _incremento
        MaximoTotal = _maxTot
        MinimoTotal = _minTot
        IncrementoTotal = _incrementoTot
    End Sub

    Public Sub SetInAutomaticoMode()
        Try
            ' Marquee style animates continuously regardless of Value; MarqueeAnimationSpeed is
            ' the delay in milliseconds between animation updates.
            BarraParcial.Style = System.Windows.Forms.ProgressBarStyle.Marquee
            BarraParcial.MarqueeAnimationSpeed = 10
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds cantidad to the partial bar, wraps it back to Minimum once it reaches or passes
    ''' Maximum, and only then steps the total bar if SumarTotal is True.
    ''' </summary>
    Public Sub Avanzar(Optional ByVal cantidad As Integer = 1, Optional ByVal SumarTotal As Boolean = False)
        Try
            Application.DoEvents()
            Dim desbordado = False
            ' A bar already at Maximum counts as overflowed without adding anything.
            If BarraParcial.Value < BarraParcial.Maximum Then
                Try
                    BarraParcial.Value = BarraParcial.Value + cantidad
                Catch ex As Exception
                    ' ProgressBar.Value throws when set above Maximum, so overflow is clamped here
                    ' and flagged for the reset below.
                    BarraParcial.Value = BarraParcial.Maximum
                    desbordado = True
                End Try
            Else
                desbordado = True
            End If
            ' For example, with Minimum 0 and Maximum 100, Value 90 plus 10 gives 100, which
            ' reaches Maximum and resets to 0; the bar wraps instead of resting full.
            If desbordado = True Or BarraParcial.Value >= BarraParcial.Maximum Then
                BarraParcial.Value = BarraParcial.Minimum

                If SumarTotal Then
                    ' The total bar advances by IncrementoTotal, not by cantidad, up to its Maximum.
                    BarraTotal.Value = Math.Min(BarraTotal.Value + IncrementoTotal, BarraTotal.Maximum)
                End If

            End If
            CalculatePorcentaje()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Truncates rather than rounds, so Value 33 with Maximum 70 gives 47.14, shown as 47%.
    ''' </summary>
    Private Function CalculatePorcentaje()
        ' The total bar's Value already holds every step. For example, Value 50 and Maximum 100
        ' give 50%.
        Dim porcentage = CInt(Fix(BarraTotal.Value * 100.0 / BarraTotal.Maximum))
        If porcentage > 100 Then
            porcentage = CInt(Fix(porcentage / 100.0))
        End If
        Porcentaje.Text = porcentage & "%"
        ' Repaints the label immediately instead of waiting for the message loop.
        Porcentaje.Refresh()
    End Function

    ''' <summary>
    ''' Unlike Avanzar, this clamps at Maximum and stays there; the total bar is never reset.
    ''' </summary>
    Public Sub AvanzarTotal(Optional ByVal cantidad As Integer = 1)
        Try
            Application.DoEvents()
            ' Once the bar is at Maximum nothing is added, but the percentage label is still
            ' recomputed.
            If BarraTotal.Value < BarraTotal.Maximum Then
                Try
                    BarraTotal.Value = BarraTotal.Value + cantidad
                Catch ex As Exception
                    BarraTotal.Value = BarraTotal.Maximum
                End Try
            End If
            CalculatePorcentaje()
        Catch ex As Exception
        End Try
    End Sub

#End Region
End Class
