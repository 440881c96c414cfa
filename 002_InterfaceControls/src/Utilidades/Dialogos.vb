' Form helpers for marking controls whose value differs across several selected drawing entities,
' collecting controls into listacont by walking a control tree recursively, finding one control by
' name, and working out where a popup form should appear. Both collecting searches only append to
' listacont. Each entry is keyed by the dictionary's count at the moment it is added, so keys run
' 0, 1, 2 in the order controls were found. Nothing in the class clears listacont after
' construction, so a second search adds to the results of the first.
Namespace Utilidades
Public Class Dialogos
    Public listacont As New SortedDictionary(Of Integer, Control)



    Sub New()
        listacont.Clear()
    End Sub
    ''' <summary>
    ''' True paints the control Crimson on AliceBlue. False undoes that only while the background is
    ''' still AliceBlue, so a control that was never marked keeps its own colours. CasillaTexto
    ''' controls go back to Color.Empty and other controls to Transparent. Any exception, such as a
    ''' control refusing a transparent background, is swallowed before ForeColor is reset.
    ''' </summary>
    Public Sub CambioEstadoVariasFuentes(ByVal Elcontrol As Control, ByVal value As Boolean)
        Try
            Dim colorfondo As Color = Color.AliceBlue
            Dim colorLetra As Color = Color.Crimson
            With Elcontrol
                If value = True Then
                    .BackColor = colorfondo
                    .ForeColor = colorLetra
                Else
                    If .BackColor = colorfondo Then
                        If TypeOf (Elcontrol) Is CasillaTexto Then
                            .BackColor = System.Drawing.Color.Empty
                        Else
                            .BackColor = Color.Transparent
                        End If

                        .ForeColor = Color.Black
                    End If

                End If
            End With
        Catch ex As Exception

        End Try
    End Sub
    Public Sub ColocoGloboVariasFuentes(ByVal sender As Control, ByVal globo As ToolTip, ByVal mensa As String)
        Dim titulo As String = "NOTA: Distintos valores para este dato"
        ' The tooltip is configured only when it has no Container.
        If globo.Container Is Nothing Then
            Dim mensaje As String = "ATENCIÓN: Las entidades seleccionadas en el dibujo" & Chr(13) &
                                "tienen distintos valores para este dato." & Chr(13) &
                                Chr(13) &
                                "Si quiere cambiar este dato en todas las entidades," &
                                Chr(13) & mensa & "."
            globo.AutoPopDelay = 5000
            globo.ReshowDelay = 5000 'and only after 5 seconds
            globo.ToolTipTitle = titulo
            globo.SetToolTip(sender, mensaje)
        End If
    End Sub

    Public Function BuscoTodosControles(ByVal forma As Object)
        Try
            For Each ctrl As Control In forma.Controls
                Dim tipoc As String = UCase(ctrl.GetType.ToString)
                listacont.Add(listacont.Count, ctrl)
                ' The search goes into a child that has children when its type name lacks
                ' INECOCONTROLES, or when the name contains BANDASUPERIOR, INECOGROUPBOX or
                ' INECOTABCONTROL. Other containers are listed, but their contents are not. A
                ' parent is added before its children. An exception ends the loop only at the
                ' level where it happens, and whatever was already added stays in the list.
                If (tipoc.Contains("INECOCONTROLES") = False Or tipoc.Contains("BANDASUPERIOR") = True Or (tipoc.Contains("INECOGROUPBOX") = True Or tipoc.Contains("INECOTABCONTROL") = True)) AndAlso ctrl.HasChildren Then
                    BuscoTodosControles(ctrl)
                End If
            Next
        Catch ex As Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' The full type name must match exactly, ignoring case, so a derived type does not match. For
    ''' example, tipo "TextBox" with no prefijo is compared against SYSTEM.WINDOWS.FORMS.TEXTBOX.
    ''' Children are searched before their parent is tested, so nested matches get lower keys.
    ''' </summary>
    Public Function BuscoControlesByTipo(ByVal tipo As String, ByVal forma As Object, Optional ByVal prefijo As String = Nothing)
        Dim tipou As String
        If prefijo IsNot Nothing Then
            tipou = prefijo & "." & tipo
        Else
            tipou = "SYSTEM.WINDOWS.FORMS." & tipo
        End If

        tipou = UCase(tipou)

        For Each ctrl As Control In forma.Controls
            If ctrl.HasChildren Then
                BuscoControlesByTipo(tipo, ctrl, prefijo)
            End If
            If UCase(ctrl.GetType.ToString) = tipou Then
                listacont.Add(listacont.Count, ctrl)
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' The search is depth-first and ignores case. A control's descendants are searched before the
    ''' control itself, and the first hit ends the search. Nothing is returned when no name matches.
    ''' </summary>
    Public Function BuscoControlByName(ByVal nombre As String, ByVal forma As Object) As Control
        Try
            For Each ctrl As Control In forma.Controls
                If ctrl.HasChildren Then
                    Dim invoc = BuscoControlByName(nombre, ctrl)
                    If invoc IsNot Nothing Then Return invoc
                End If
                If UCase(ctrl.Name) = UCase(nombre) Then
                    Return ctrl
                End If
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    Public Function BuscoControlByName(ByVal nombre As String, ByVal forma As Control.ControlCollection) As Control
        Try
            For Each ctrl As Control In forma
                If ctrl.HasChildren Then
                    Dim invoc = BuscoControlByName(nombre, ctrl)
                    If invoc IsNot Nothing Then Return invoc
                End If
                If UCase(ctrl.Name) = UCase(nombre) Then
                    Return ctrl
                End If
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns screen bounds for _formulario without moving it, placed by default just above the
    ''' anchor's top-left corner. Example on a 1920 by 1080 primary screen: an anchor at (1800, 50)
    ''' sized 100 by 20 and a popup sized 300 by 200 start at X 1800, Y -150. Since 1800 + 300 - 10
    ''' exceeds 1920, X becomes 1600, which lines the popup's right edge up with the anchor's. Y is
    ''' above the top of the screen, so it becomes 70, just below the anchor, and that fits.
    ''' </summary>
    Public Function PosicionarPopup(ByVal _FormPadre As Object, ByVal _formulario As Object, Optional ByVal ElControl As Control = Nothing) As Rectangle

        Dim punto As Point
        Dim rectangulo As Rectangle

        If _FormPadre Is Nothing And ElControl Is Nothing Then
            punto = Cursor.Position
        Else
            If ElControl Is Nothing Then
                ElControl = _FormPadre.activeControl
            End If
            rectangulo = ElControl.Bounds
            punto.X = rectangulo.X
            punto.Y = rectangulo.Y
            ' Bounds are relative to the control's parent, so that parent converts them to screen
            ' coordinates unless the parent is the form itself.
            If ElControl IsNot Nothing AndAlso ElControl.Parent IsNot _FormPadre Then
                punto = ElControl.Parent.PointToScreen(punto)
            Else
                punto = _FormPadre.PointToScreen(punto)
            End If
        End If
        Dim globo As Rectangle
        rectangulo.X = punto.X
        rectangulo.Y = punto.Y
        globo = _formulario.Bounds
        Dim resolucionPantalla As Rectangle = Screen.PrimaryScreen.Bounds

        globo.X = rectangulo.X
        globo.Y = rectangulo.Y - globo.Height

        If globo.X + globo.Width - 10 > resolucionPantalla.Width Then
            globo.X = rectangulo.X - globo.Width + rectangulo.Width
        End If
        If globo.Y - 10 < 0 Then
            globo.Y = rectangulo.Y + rectangulo.Height
            If globo.Y + 10 + globo.Height > resolucionPantalla.Height Then
                globo.Y = resolucionPantalla.Height / 2 - globo.Height / 2
            End If
        End If
        Return globo
    End Function

End Class
End Namespace
