' Loads wall "solutions" and their uses from semicolon-separated text files into two shared
' dictionaries, and works on the walls of a Revit model: finding wall types by name, importing a
' type from a template file, reassigning types, measuring walls and finding the rooms they bound.
' The readers replace the shared dictionaries on every call, so callers read PIMSolutions or
' PIMUses only after the matching Read method has run. ChangeFamilyInModel and ChangeFamilyOfWall
' first call ImportWallFamily, then getWallType, then change walls inside a transaction. Wall type
' lookups through getWallType and getAllWallsOfType compare names ignoring case; the check in
' ImportWallFamily goes through GetWallTypes, whose dictionary keys are exact names. Most methods
' swallow exceptions and answer with Nothing, False, 0 or -1.
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI
Imports Autodesk.Revit.UI.Selection
Imports BIMControles.BIMUtilidades


Namespace RevitUtilities
Public Class Familias

    ''' <summary>
    ''' Nothing until ReadSolutionsForPIM first runs, then keyed by the first column (familia). It
    ''' is replaced with an empty dictionary on every call, even when the file turns out to be
    ''' missing.
    ''' </summary>
    Public Shared PIMSolutions As Dictionary(Of String, Solution) = Nothing
    ''' <summary>
    ''' Keyed by the first column of the uses file and holding that row's plus-separated uses. It is
    ''' replaced on every call to ReadUsosForPIM.
    ''' </summary>
    Public Shared PIMUses As Dictionary(Of String, List(Of String)) = Nothing

    ''' <summary>
    ''' Reads the file from the add-in folder as Windows-1252 text and skips its first line as a
    ''' header. It returns False when the file is missing or on any exception, for example a row
    ''' with fewer than 14 fields, and rows added before the failure stay in PIMSolutions. It
    ''' returns True otherwise.
    ''' </summary>
    Public Shared Function ReadSolutionsForPIM(tipo As String, file As String) As Boolean

        PIMSolutions = New Dictionary(Of String, Solution)

        Dim objReader As System.IO.StreamReader = Nothing
        Try
            file = Directories.PathAddinRevit + "\" + file

            If My.Computer.FileSystem.FileExists(file) Then
                objReader = My.Computer.FileSystem.OpenTextFileReader(file, System.Text.Encoding.GetEncoding(1252))

                Dim i As Integer = 0
                Dim linea As String
                Do
                    linea = objReader.ReadLine
                    If linea IsNot Nothing Then
                        ' i counts the lines read, so i = 0 is the header line.
                        If i > 0 Then
                            Dim values = linea.Split(";")
                            Dim key = ""
                            Dim solucion As New Solution
                            ' Only "Tabiques" fills the solution. For any other tipo the key keeps
                            ' its initial value, so every row maps to that one key and only the
                            ' first row's empty Solution is kept.
                            Select Case tipo
                                Case "Tabiques"
                                    solucion.familia = values(0)
                                    solucion.descripcion = values(1)
                                    solucion.espesor = values(2)
                                    solucion.transmitancia = values(3)
                                    solucion.acustica = values(4)
                                    solucion.precio = values(5)
                                    solucion.ficha = values(6)
                                    solucion.imagen = values(7)
                                    solucion.grupo = values(8)
                                    solucion.pagPropiedades = values(9)
                                    Dim listausos As New List(Of String)
                                    ' The uses column is split on "+", and empty parts are
                                    ' dropped: "A++B+" gives A and B.
                                    For Each uso In values(10).split("+")
                                        If uso <> "" Then
                                            listausos.Add(uso)
                                        End If
                                    Next
                                    solucion.uso = listausos

                                    solucion.ahorro_precio = values(11)
                                    solucion.ahorro_area = values(12)
                                    solucion.ArchivoFamilia = values(13)
                                    solucion.tipo = tipo

                                    key = solucion.familia
                                Case "Fachadas"
                            End Select

                            ' With duplicate keys the first row wins and later rows are ignored
                            ' silently.
                            If Not PIMSolutions.ContainsKey(key) Then
                                PIMSolutions.Add(key, solucion)
                            End If
                        End If
                        i = i + 1
                    End If
                Loop Until linea Is Nothing
                objReader.Close()
            Else
                Return False
            End If
        Catch ex As Exception
            If objReader IsNot Nothing Then objReader.Close()
            Return False
        End Try

        Return True

    End Function


    ''' <summary>
    ''' Follows the same reading rules as ReadSolutionsForPIM: header skipped, Windows-1252, False
    ''' on a missing file or an exception. Each row only needs a key in column 0 and a
    ''' plus-separated uses list in column 1.
    ''' </summary>
    Public Shared Function ReadUsosForPIM(tipo As String, file As String) As Boolean

        PIMUses = New Dictionary(Of String, List(Of String))

        Dim objReader As System.IO.StreamReader = Nothing
        Try
            file = Directories.PathAddinRevit + "\" + file

            If My.Computer.FileSystem.FileExists(file) Then
                objReader = My.Computer.FileSystem.OpenTextFileReader(file, System.Text.Encoding.GetEncoding(1252))

                Dim i As Integer = 0
                Dim linea As String
                Do
                    linea = objReader.ReadLine
                    If linea IsNot Nothing Then
                        If i > 0 Then
                            Dim values = linea.Split(";")
                            Dim key = ""
                            Dim listausos As New List(Of String)
                            Select Case tipo
                                Case "Tabiques"
                                    key = values(0)
                                    For Each uso In values(1).split("+")
                                        If uso <> "" Then
                                            listausos.Add(uso)
                                        End If
                                    Next
                                Case "Fachadas"
                            End Select

                            If Not PIMUses.ContainsKey(key) Then
                                PIMUses.Add(key, listausos)
                            End If
                        End If
                        i = i + 1
                    End If
                Loop Until linea Is Nothing
                objReader.Close()
            Else
                Return False
            End If
        Catch ex As Exception
            If objReader IsNot Nothing Then objReader.Close()
            Return False
        End Try

        Return True

    End Function


    ''' <summary>
    ''' Returns how many walls use the named type, and fills area with their summed areas in m² and
    ''' longitud with their summed lengths as getLengthFromWall gives them. With no matching walls
    ''' both are set to 0. If the wall list is Nothing or an exception occurs, it returns 0 and the
    ''' ByRef values keep their old or partly summed values.
    ''' </summary>
    Public Shared Function GetAreaAndLongitudWalls(familia As String, ByRef area As Double, ByRef longitud As Double) As Integer

        Try
            Dim doc As Document = ApplicationRevit.getCurrentDocument()
            Dim walls As List(Of Wall) = getAllWallsOfType(doc, familia)
            If walls IsNot Nothing Then

                area = 0
                For Each wall In walls
                    area = area + Familias.getAreaFromWall(doc, wall)
                Next
                longitud = 0
                For Each wall In walls
                    longitud = longitud + Familias.getLengthFromWall(doc, wall)
                Next

                Return walls.Count
            End If
        Catch ex As Exception
        End Try

        Return 0

    End Function


    ''' <summary>
    ''' Uses one id from the current selection if there is one, and clears the selection so the next call
    ''' asks with a pick. Escape throws out of PickObject, which is caught, so the result is Nothing. It is also
    ''' Nothing when the element is not a wall.
    ''' </summary>
    Public Shared Function UserSelectOneWall(doc As Document) As Wall

        Dim idElement As ElementId = Nothing
        Dim wall As Wall = Nothing
        Try
            Dim selection As ICollection(Of ElementId) = ApplicationRevit.commandData.Application.ActiveUIDocument.Selection.GetElementIds
            If selection.Count = 0 Then
                Dim referencia As Reference = ApplicationRevit.commandData.Application.ActiveUIDocument.Selection.PickObject(ObjectType.Element, "seleccione los muros para asignar la solución de Quasario o [Escape] para terminar")
                If referencia IsNot Nothing Then
                    idElement = referencia.ElementId
                End If
            Else
                ' Only the first id of a multi-selection is used; the rest are lost when the
                ' selection is cleared below.
                For Each eId In selection
                    idElement = eId
                    Exit For
                Next
                ApplicationRevit.commandData.Application.ActiveUIDocument.Selection.SetElementIds(New List(Of ElementId))
            End If

            If idElement IsNot Nothing Then
                Dim elemento As Element = doc.GetElement(idElement)
                If TypeOf (elemento) Is Wall Then
                    wall = CType(elemento, Wall)
                End If
            End If
        Catch ex As Exception
        End Try

        Return wall

    End Function


    ''' <summary>
    ''' Maps each wall type's name to its cost and width. The collector also returns other host
    ''' types, such as floor and roof types, which the WallType check filters out. Parameters named
    ''' "costo" and "anchura" are matched ignoring case; a type without them keeps 0. There is no
    ''' handler here, so a repeated type name makes Add throw to the caller.
    ''' </summary>
    Public Shared Function GetWallTypes(doc As Document) As Dictionary(Of String, datosFamilia)

        Dim dic As New Dictionary(Of String, datosFamilia)

        Dim types As IList(Of Element) = New FilteredElementCollector(doc).OfClass(GetType(HostObjAttributes)).ToElements()
        For Each e As Element In types
            If TypeOf e Is WallType Then

                Dim datos As New datosFamilia
                datos.coste = 0
                datos.espesor = 0

                Dim parameters As ParameterSet = e.Parameters
                For Each parameter As Parameter In parameters
                    If parameter.HasValue Then
                        If parameter.Definition.Name.ToLower = "costo" Then
                            ' The cost is stored as the raw parameter value, with no unit
                            ' conversion.
                            datos.coste = parameter.AsDouble()
                        ElseIf parameter.Definition.Name.ToLower = "anchura" Then
                            ' The width comes in feet: 0.3048 m each, given in centimetres.
                            datos.espesor = parameter.AsDouble() * 0.3048 * 100
                        End If
                    End If
                Next
                dic.Add(e.Name, datos)
            End If
        Next

        Return dic

    End Function

    ''' <summary>
    ''' Returns the first wall type whose name matches ignoring case, or Nothing when none matches
    ''' or on error.
    ''' </summary>
    Public Shared Function getWallType(doc As Document, typeName As String) As WallType

        Try
            Dim types As IList(Of Element) = New FilteredElementCollector(doc).OfClass(GetType(HostObjAttributes)).ToElements()
            For Each e As Element In types
                If TypeOf e Is WallType AndAlso e.Name.ToUpper() = typeName.ToUpper Then
                    Return CType(e, WallType)
                End If
            Next
        Catch ex As Exception
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns an empty list when no wall matches. It returns Nothing only when the collection
    ''' throws, which GetAreaAndLongitudWalls treats as a count of 0.
    ''' </summary>
    Public Shared Function getAllWallsOfType(doc As Document, typeName As String) As List(Of Wall)

        Dim list As New List(Of Wall)

        Try
            Dim elementos As IList(Of Element) = New FilteredElementCollector(doc).OfClass(GetType(Wall)).ToElements()
            For Each e As Element In elementos
                Dim wall As Wall = CType(e, Wall)
                If wall.WallType.Name.ToUpper() = typeName.ToUpper Then
                    list.Add(wall)
                End If
            Next

            Return list
        Catch ex As Exception
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Brings a wall type into doc from families\&lt;name&gt;.rte in the add-in folder. If a type
    ''' with exactly that name already exists, it returns True at once. Otherwise the first wall of
    ''' the template is copied into doc, which brings its type along, and the copied ids are deleted
    ''' again so the wall instance does not stay. It also returns True when the template holds no
    ''' walls, so callers confirm the result with getWallType.
    ''' </summary>
    Public Shared Function ImportWallFamily(doc As Document, FamilyName As String) As Boolean

        Dim filename As String = Directories.PathAddinRevit + "\families\" + FamilyName + ".rte"
        Dim doc2 As Document = Nothing
        Dim delIt As Transaction = Nothing

        Try

            If GetWallTypes(doc).ContainsKey(FamilyName) Then
                Return True
            End If

            ' A missing or unreadable file throws here and ends in the catch, which returns False.
            doc2 = ApplicationRevit.application.OpenDocumentFile(filename)
            If doc2 IsNot Nothing Then
                Dim list As IList(Of Element) = New FilteredElementCollector(doc2).OfClass(GetType(Wall)).ToElements()
                If list.Count > 0 Then
                    ' Only the first wall in the template is copied.
                    Dim cop As ICollection(Of ElementId) = CopyWalls(doc2, doc, list.Item(0).Id)

                    delIt = New Transaction(doc, "DalvaLio_1")
                    delIt.Start()
                    doc.Delete(cop)
                    delIt.Commit()

                End If
                doc2.Close()
            End If

        Catch ex As Exception
            ' Disposing a started transaction rolls it back.
            If delIt IsNot Nothing Then delIt.Dispose()
            If doc2 IsNot Nothing Then doc2.Close()
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Copies the single element eid from OrigenDoc into TargetDoc with an identity transform,
    ''' inside a transaction on the target. It returns the ids created in the target.
    ''' </summary>
    Public Shared Function CopyWalls(OrigenDoc As Document, TargetDoc As Document, Optional eid As ElementId = Nothing) As ICollection(Of ElementId)

        Dim copiados As ICollection(Of ElementId) = Nothing
        Dim trans As Transaction = Nothing

        Try

            Dim elementos As ICollection(Of ElementId) = New List(Of ElementId)()
            elementos.Add(eid)

            Dim opciones As New CopyPasteOptions()

            trans = New Transaction(TargetDoc, "DalvaLio_1")
            trans.Start()
            copiados = ElementTransformUtils.CopyElements(OrigenDoc, elementos, TargetDoc, Transform.Identity, opciones)
            trans.Commit()

        Catch ex As Exception
            ' The copy is rolled back and Nothing returned, so the caller's delete fails too.
            If trans IsNot Nothing Then trans.Dispose()
        End Try

        Return copiados

    End Function

    ''' <summary>
    ''' Returns the number of walls retyped, 0 when the new type cannot be found after the import
    ''' attempt, and -1 on an exception. In that case the Using block disposes the uncommitted
    ''' transaction, so no wall keeps a change. The import's own result is not checked.
    ''' </summary>
    Public Shared Function ChangeFamilyInModel(doc As Document, oldFamily As String, newFamily As String) As Integer

        Dim changes As Integer = 0

        Try
            ImportWallFamily(doc, newFamily)

            Dim newtype As WallType = getWallType(doc, newFamily)
            If newtype IsNot Nothing Then

                Using trans As Transaction = New Transaction(doc, "DalvaLio_1")
                    trans.Start()

                    Dim list As IList(Of Element) = New FilteredElementCollector(doc).OfClass(GetType(Wall)).ToElements()
                    For Each e As Element In list
                        ' Each wall's Name is compared with oldFamily ignoring case. Every wall in
                        ' the model is checked, so all matches change in one transaction.
                        If e.Name.ToUpper() = oldFamily.ToUpper() Then
                            CType(e, Wall).WallType = newtype
                            changes = changes + 1
                        End If
                    Next

                    trans.Commit()
                End Using
            End If
        Catch ex As Exception
            Return -1
        End Try

        Return changes

    End Function

    ''' <summary>
    ''' Returns True once the type exists and the transaction commits, including when the wall
    ''' already had that type and nothing was changed.
    ''' </summary>
    Public Shared Function ChangeFamilyOfWall(doc As Document, _wall As Wall, newFamily As String) As Boolean

        Dim ok As Boolean = False

        Try
            ImportWallFamily(doc, newFamily)

            Dim newtype As WallType = getWallType(doc, newFamily)
            If newtype IsNot Nothing Then

                Using trans As Transaction = New Transaction(doc, "DalvaLio_1")

                    trans.Start()

                    ' When the names already match ignoring case, the type is not reassigned.
                    If _wall.Name.ToUpper() <> newFamily.ToUpper() Then
                        _wall.WallType = newtype
                    End If
                    ok = True

                    trans.Commit()
                End Using
            End If
        Catch ex As Exception
        End Try

        Return ok

    End Function

    ''' <summary>
    ''' HOST_AREA_COMPUTED is read in square feet and converted to m², rounded to two decimals.
    ''' </summary>
    Public Shared Function getAreaFromWall(doc As Document, wall As Element) As Double
        Dim areaSqFoot As Double = wall.Parameter(BuiltInParameter.HOST_AREA_COMPUTED).AsDouble
        Return sqFootToSquareM(areaSqFoot)
    End Function


    Public Shared Function getLengthFromWall(doc As Document, wall As Element) As Double
        ' The length is rounded to two decimals in the parameter's own units, with no conversion.
        Return Math.Round(wall.Parameter(BuiltInParameter.CURVE_ELEM_LENGTH).AsDouble, 2)
    End Function
    ''' <summary>
    ''' Makes the named type the document's default wall type, then calls Press.Keys with "WA". It
    ''' returns False when the type is not found or on an exception.
    ''' </summary>
    Public Shared Function setCurrentWallType(doc As Document, typeName As String) As Boolean

        Try
            Dim type As WallType = getWallType(doc, typeName)
            If type IsNot Nothing Then

                Using trans As Transaction = New Transaction(doc, "DalvaLio_1")
                    trans.Start()
                    doc.SetDefaultElementTypeId(ElementTypeGroup.WallType, type.Id)
                    trans.Commit()
                End Using

                Press.Keys("WA")
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Scans every spatial element's boundary loops, measured at the finish face, for segments that
    ''' belong to Mywall. It collects up to two distinct names and stops at the second. An exception
    ''' ends the scan and returns the names found so far.
    ''' </summary>
    Public Shared Function GetRoomsFromWall(doc As Document, Mywall As Element) As List(Of String)

        Dim list As New List(Of String)

        Try
            'Specify a boundary location
            Dim theBoundaryOpts As New SpatialElementBoundaryOptions
            theBoundaryOpts.SpatialElementBoundaryLocation = SpatialElementBoundaryLocation.Finish

            Dim coll As IList(Of Element) = New FilteredElementCollector(doc).OfClass(GetType(SpatialElement)).ToElements()
            For Each e As SpatialElement In coll

                'Loop through boundary segments of a room
                For Each iboundList As IList(Of BoundarySegment) In e.GetBoundarySegments(theBoundaryOpts)

                    'Loop through segments in a loop (segment equals element)
                    For Each bs As BoundarySegment In iboundList

                        'From the element ID, get an element from the current document
                        Dim theElem As Element = doc.GetElement(bs.ElementId)

                        If TypeOf theElem Is Wall Then
                            ' Elements are matched by UniqueId.
                            If theElem.UniqueId = Mywall.UniqueId Then

                                ' The raw name is checked first; then " " plus the number is
                                ' removed before the second check. For example, Name "Kitchen 12"
                                ' with Number "12" becomes "Kitchen", so two rooms called Kitchen
                                ' count once.
                                If Not list.Contains(e.Name) Then
                                    Dim nombre As String = e.Name
                                    Dim numero As String = e.Number
                                    nombre = nombre.Replace(" " + numero, "")
                                    If Not list.Contains(nombre) Then
                                        list.Add(nombre)

                                        ' It returns as soon as two names are found, without
                                        ' looking at the remaining elements.
                                        If list.Count > 1 Then
                                            Return list
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
        End Try

        Return list

    End Function

    ''' <summary>
    ''' Uses 0.092903 m² per square foot and rounds to two decimals: 100 sq ft gives 9.2903, which
    ''' is returned as 9.29.
    ''' </summary>
    Private Shared Function sqFootToSquareM(sqFoot As Double) As Double
        Return Math.Round(sqFoot * 0.092903, 2)
    End Function

End Class
End Namespace
