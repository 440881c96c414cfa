' Stand-in for Revit: the database of a model, kept in memory and read from the plain-text model
' files of this stand-in (one element a line, fields split by ";", "#" starts a comment).
Imports System.Globalization
Imports System.IO

Namespace Autodesk.Revit.DB

    Public Enum BuiltInParameter
        HOST_AREA_COMPUTED
        CURVE_ELEM_LENGTH
    End Enum

    Public Enum ElementTypeGroup
        WallType
    End Enum

    Public Enum SpatialElementBoundaryLocation
        Finish
    End Enum

    Public Class ElementId
        Public ReadOnly Property IntegerValue As Integer
        Public Sub New(id As Integer)
            IntegerValue = id
        End Sub
        Public Overrides Function ToString() As String
            Return IntegerValue.ToString(CultureInfo.InvariantCulture)
        End Function
        Public Overrides Function Equals(obj As Object) As Boolean
            Return TypeOf obj Is ElementId AndAlso CType(obj, ElementId).IntegerValue = IntegerValue
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return IntegerValue
        End Function
    End Class

    Public Class Definition
        Public ReadOnly Property Name As String
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Parameter
        Public ReadOnly Property Definition As Definition
        Friend BuiltIn As BuiltInParameter?
        Friend Valor As Double
        Public Sub New(name As String, valor As Double, Optional builtIn As BuiltInParameter? = Nothing)
            Definition = New Definition(name)
            Me.Valor = valor
            Me.BuiltIn = builtIn
        End Sub
        ''' <summary>
        ''' This stub always returns True, unlike Revit, where HasValue is False for a parameter
        ''' that has no value assigned.
        ''' </summary>
        Public ReadOnly Property HasValue As Boolean
            Get
                Return True
            End Get
        End Property
        Public Function AsDouble() As Double
            Return Valor
        End Function
    End Class

    Public Class ParameterSet
        Inherits List(Of Parameter)
    End Class

    Public Class ElementSet
        Inherits List(Of Element)
    End Class

    Public Class Element
        Private _name As String
        Public ReadOnly Property Id As ElementId
        Public ReadOnly Property Document As Document
        Public ReadOnly Property Parameters As New ParameterSet

        Public Sub New(doc As Document, id As ElementId, name As String)
            Document = doc
            Me.Id = id
            _name = name
        End Sub

        Public Overridable ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property UniqueId As String
            Get
                Return Document.Guid & "-" & Id.ToString()
            End Get
        End Property

        Public ReadOnly Property Parameter(bip As BuiltInParameter) As Parameter
            Get
                Return Parameters.FirstOrDefault(Function(p) p.BuiltIn.HasValue AndAlso p.BuiltIn.Value = bip)
            End Get
        End Property
    End Class

    Public Class ElementType
        Inherits Element
        Public Sub New(doc As Document, id As ElementId, name As String)
            MyBase.New(doc, id, name)
        End Sub
    End Class

    Public Class HostObjAttributes
        Inherits ElementType
        Public Sub New(doc As Document, id As ElementId, name As String)
            MyBase.New(doc, id, name)
        End Sub
    End Class

    Public Class WallType
        Inherits HostObjAttributes
        Public Sub New(doc As Document, id As ElementId, name As String)
            MyBase.New(doc, id, name)
        End Sub
    End Class

    Public Class Wall
        Inherits Element
        Private _type As WallType
        Public Sub New(doc As Document, id As ElementId, type As WallType)
            MyBase.New(doc, id, Nothing)
            _type = type
        End Sub
        Public Property WallType As WallType
            Get
                Return _type
            End Get
            Set(value As WallType)
                Document.CheckModifiable()
                _type = value
            End Set
        End Property
        ''' <summary>A wall is named after its type.</summary>
        Public Overrides ReadOnly Property Name As String
            Get
                Return _type.Name
            End Get
        End Property
    End Class

    Public Class BoundarySegment
        Public ReadOnly Property ElementId As ElementId
        Public Sub New(id As ElementId)
            ElementId = id
        End Sub
    End Class

    Public Class SpatialElementBoundaryOptions
        Public Property SpatialElementBoundaryLocation As SpatialElementBoundaryLocation
    End Class

    Public Class SpatialElement
        Inherits Element
        Private ReadOnly _nombre As String
        Friend ReadOnly Muros As New List(Of ElementId)
        Public ReadOnly Property Number As String
        Public Sub New(doc As Document, id As ElementId, nombre As String, numero As String)
            MyBase.New(doc, id, Nothing)
            _nombre = nombre
            Number = numero
        End Sub
        ''' <summary>A room is named by its name, a space and its number.</summary>
        Public Overrides ReadOnly Property Name As String
            Get
                Return _nombre & " " & Number
            End Get
        End Property
        ''' <summary>
        ''' The options are ignored here, and the result is always one loop with one segment per
        ''' listed wall id, unlike Revit, which builds the loops from the room's geometry and the
        ''' boundary location asked for.
        ''' </summary>
        Public Function GetBoundarySegments(opciones As SpatialElementBoundaryOptions) As IList(Of IList(Of BoundarySegment))
            Return New List(Of IList(Of BoundarySegment)) From {Muros.Select(Function(m) New BoundarySegment(m)).ToList()}
        End Function
    End Class

    Public Class Reference
        Public ReadOnly Property ElementId As ElementId
        Public Sub New(id As ElementId)
            ElementId = id
        End Sub
    End Class

    Public Class Document
        Friend ReadOnly Elements As New List(Of Element)
        Friend ReadOnly Guid As String = System.Guid.NewGuid().ToString()
        Friend ActiveTransaction As Transaction
        Private _siguienteId As Integer = 1
        Private _defaultWallType As ElementId
        Public ReadOnly Property PathName As String = ""

        Friend Sub CheckModifiable()
            If ActiveTransaction Is Nothing Then
                Throw New InvalidOperationException("Modification of the document is forbidden outside a started transaction.")
            End If
        End Sub

        Friend Function NewId() As ElementId
            _siguienteId += 1
            Return New ElementId(_siguienteId - 1)
        End Function

        Friend Function Add(Of T As Element)(e As T) As T
            Elements.Add(e)
            _siguienteId = Math.Max(_siguienteId, e.Id.IntegerValue + 1)
            Return e
        End Function

        Friend Function WallTypeNamed(name As String) As WallType
            Return Elements.OfType(Of WallType)().FirstOrDefault(Function(t) t.Name = name)
        End Function

        Public Function GetElement(id As ElementId) As Element
            Return Elements.FirstOrDefault(Function(e) e.Id.Equals(id))
        End Function

        ''' <summary>
        ''' In this stub only the listed elements are removed, unlike Revit, which also deletes the
        ''' elements that depend on them, such as the walls of a deleted wall type, and returns
        ''' their ids too.
        ''' </summary>
        Public Function Delete(ids As ICollection(Of ElementId)) As ICollection(Of ElementId)
            CheckModifiable()
            Dim borrados = Elements.Where(Function(e) ids.Contains(e.Id)).ToList()
            For Each e In borrados
                Elements.Remove(e)
            Next
            Return borrados.Select(Function(e) e.Id).ToList()
        End Function

        ''' <summary>
        ''' The group is ignored in this stub and one default serves every group, unlike Revit,
        ''' which keeps a default per group and checks that the id fits the group.
        ''' </summary>
        Public Sub SetDefaultElementTypeId(grupo As ElementTypeGroup, id As ElementId)
            CheckModifiable()
            _defaultWallType = id
        End Sub

        Public Function GetDefaultElementTypeId(grupo As ElementTypeGroup) As ElementId
            Return _defaultWallType
        End Function

        ''' <summary>
        ''' This stub closes nothing and always returns True, unlike Revit, where Close closes the
        ''' document.
        ''' </summary>
        Public Function Close() As Boolean
            Return True
        End Function

        Private Shared Function Numero(texto As String) As Double
            Return Double.Parse(texto, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Reads a model file: WallType, Wall and Room lines.</summary>
        Friend Shared Function Load(path As String) As Document
            Dim doc As New Document With {._PathName = path}
            Dim lineas = File.ReadAllLines(path).Select(Function(l) l.Split("#"c)(0).Trim()).Where(Function(l) l <> "").Select(Function(l) l.Split(";"c)).ToList()
            For Each campos In lineas.Where(Function(c) c(0) <> "WallType")
                doc._siguienteId = Math.Max(doc._siguienteId, CInt(campos(1)) + 1)
            Next
            For Each campos In lineas
                Select Case campos(0)
                    Case "WallType"
                        Dim tipo = doc.Add(New WallType(doc, doc.NewId(), campos(1)))
                        For Each p In campos.Skip(2)
                            tipo.Parameters.Add(New Parameter(p.Split("="c)(0), Numero(p.Split("="c)(1))))
                        Next
                    Case "Wall"
                        Dim tipo = If(doc.WallTypeNamed(campos(2)), doc.Add(New WallType(doc, doc.NewId(), campos(2))))
                        Dim muro = doc.Add(New Wall(doc, New ElementId(CInt(campos(1))), tipo))
                        For Each p In campos.Skip(3)
                            Dim bip = CType([Enum].Parse(GetType(BuiltInParameter), p.Split("="c)(0)), BuiltInParameter)
                            muro.Parameters.Add(New Parameter(bip.ToString(), Numero(p.Split("="c)(1)), bip))
                        Next
                    Case "Room"
                        Dim sala = doc.Add(New SpatialElement(doc, New ElementId(CInt(campos(1))), campos(2), campos(3)))
                        If campos.Length > 4 Then sala.Muros.AddRange(campos(4).Split(","c).Select(Function(m) New ElementId(CInt(m))))
                End Select
            Next
            Return doc
        End Function
    End Class

    Public Class Transaction
        Implements IDisposable
        Private ReadOnly _doc As Document
        Public Sub New(doc As Document, name As String)
            _doc = doc
        End Sub
        ''' <summary>
        ''' Start does not check for a transaction that is already running, unlike Revit, which
        ''' refuses to start a second one in the same document.
        ''' </summary>
        Public Function Start() As Integer
            _doc.ActiveTransaction = Me
            Return 0
        End Function
        Public Function Commit() As Integer
            _doc.ActiveTransaction = Nothing
            Return 0
        End Function
        ''' <summary>
        ''' In this stub, changes made before Dispose stay in the document, unlike Revit, where
        ''' disposing a transaction that was never committed rolls it back.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _doc.ActiveTransaction Is Me Then _doc.ActiveTransaction = Nothing
        End Sub
    End Class

    Public Class FilteredElementCollector
        Private _elementos As IEnumerable(Of Element)
        Public Sub New(doc As Document)
            _elementos = doc.Elements
        End Sub
        Public Function OfClass(tipo As Type) As FilteredElementCollector
            _elementos = _elementos.Where(Function(e) tipo.IsInstanceOfType(e))
            Return Me
        End Function
        ''' <summary>
        ''' This stub lists elements even when no filter has been applied, unlike Revit, which
        ''' throws in that case.
        ''' </summary>
        Public Function ToElements() As IList(Of Element)
            Return _elementos.ToList()
        End Function
    End Class

    Public Class CopyPasteOptions
    End Class

    Public Class Transform
        Public Shared ReadOnly Property Identity As New Transform
    End Class

    Public Class ElementTransformUtils
        ''' <summary>
        ''' Copies walls into the target with new ids; a wall's type comes along when the target has
        ''' none of that name.
        ''' </summary>
        Public Shared Function CopyElements(origen As Document, ids As ICollection(Of ElementId), destino As Document, transform As Transform, opciones As CopyPasteOptions) As ICollection(Of ElementId)
            destino.CheckModifiable()
            Dim nuevos As New List(Of ElementId)
            For Each muro In ids.Select(Function(i) origen.GetElement(i)).OfType(Of Wall)()
                Dim tipo = destino.WallTypeNamed(muro.WallType.Name)
                If tipo Is Nothing Then
                    tipo = destino.Add(New WallType(destino, destino.NewId(), muro.WallType.Name))
                    tipo.Parameters.AddRange(muro.WallType.Parameters)
                End If
                Dim copia = destino.Add(New Wall(destino, destino.NewId(), tipo))
                copia.Parameters.AddRange(muro.Parameters)
                nuevos.Add(copia.Id)
            Next
            Return nuevos
        End Function
    End Class
End Namespace
