' Shows a logo image with a caption line, chosen through the Empresa property, whose setter calls
' setLogotipo to swap both.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class PIMLogotipo

    Public Enum Marca
        Quasario
        Dalvovia
        PIM_grey
        Ninguna
    End Enum

    Private _empresa As Marca = Marca.Quasario
    Public Property Empresa() As Marca
        Get
            Return _empresa
        End Get
        Set(ByVal value As Marca)
            _empresa = value
            setLogotipo(value)
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Private Sub setLogotipo(value As Marca)
        ' Only one enum value is handled; the others, including Ninguna, leave the current image
        ' and caption unchanged.
        Select Case value
            Case Marca.Quasario
                Me.Logo.Image = My.Resources.Quasario
                Me.TextoLogo.Text = "SOLIDEZ CERÁMICA, ACABADO PYL"
        End Select
    End Sub
End Class
