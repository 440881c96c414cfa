''' <summary>
''' Shared data types, colours and fonts of the BIM controls.
''' </summary>
Public Module BIMUtilidades

    ''' <summary>
    ''' One building solution, as Familias.ReadSolutionsForPIM reads it from its CSV row.
    ''' </summary>
    Public Class Solution
        Public familia As String
        Public descripcion As String
        Public espesor As String
        Public transmitancia As String
        Public acustica As String
        Public precio As String
        Public ficha As String
        Public imagen As String
        Public grupo As String
        Public pagPropiedades As String
        Public uso As List(Of String)
        Public ahorro_precio As String
        Public ahorro_area As String
        Public ArchivoFamilia As String
        Public tipo As String
    End Class

    ''' <summary>
    ''' Cost and thickness of a family of the model.
    ''' </summary>
    Public Class datosFamilia
        Public coste As Double
        Public espesor As Double
    End Class

    Public Rojo As Color = Color.FromArgb(255, 57, 1)
    Public RojoClaro As Color = Color.FromArgb(231, 83, 15)
    Public Gris As Color = Color.FromArgb(102, 102, 127)
    Public grisClaro As Color = Color.FromArgb(209, 209, 209)
    Public Negro As Color = Color.FromArgb(26, 39, 50)
    Public Blanco As Color = Color.White

    Public fuenteBoton As New Font("Segoe UI", 9.75!, FontStyle.Bold)
    Public fuenteTexto As New Font("Segoe UI", 9.75!, FontStyle.Regular)
    Public fuenteTextoPequeño As New Font("Segoe UI", 8.25!, FontStyle.Regular)
    Public fuenteGrupo As New Font("Segoe UI", 11.25!, FontStyle.Bold)
    Public fuenteSubGrupo As New Font("Segoe UI", 9.0!, FontStyle.Bold)

End Module
