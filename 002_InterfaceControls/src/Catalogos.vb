Imports System.Windows.Forms

<ToolboxBitmapAttribute(GetType(Windows.Forms.FlowLayoutPanel))> Public Class Catalogos
    Inherits FlowLayoutPanel

    ' Para cargar los items
    Public Event ItemDoubleclick(ByVal sender As Object, ByVal code As String)

    ''' <summary>
    ''' Diccionario con los items, representados por su key y la descripcion
    ''' </summary>
    ''' <remarks></remarks>
    Public Property items As Object = Nothing

    Public Property directory As String = Nothing
    ''' <summary>
    ''' Coge la informacion del diccionario item y lo añade al flowlayotpanel
    ''' </summary>
    ''' <remarks></remarks>
    Public Function CargarCatalago() As Boolean

        ' cargamos los items del catalogo
        Try
            ' Clearing first makes a reload replace the items instead of adding to them.
            Me.Controls.Clear()
            ' Returns False only when no items are set; exceptions in the loop are swallowed and
            ' True is still returned.
            If _items Is Nothing Then Return False
            For Each key As String In _items.keys
                ' Every value in items must be an ItemCatalogo; on double-click its id is
                ' reported, not the key.
                Dim elItem As ItemCatalogo = _items.item(key)
                RemoveHandler elItem.DoubleClick, AddressOf Item_doubleclick
                AddHandler elItem.DoubleClick, AddressOf Item_doubleclick
                elItem.Size = New Size(200, 114)
                Me.Controls.Add(elItem)
            Next
        Catch ex As Exception
        End Try
        Return True
    End Function
    Private Sub Item_doubleclick(ByVal sender As Object, ByVal e As EventArgs)
        Dim code As String = DirectCast(sender, ItemCatalogo).id
        RaiseEvent ItemDoubleclick(sender, code)
    End Sub

End Class
