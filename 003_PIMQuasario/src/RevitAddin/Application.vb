Imports System.Reflection
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI
Imports Autodesk.Revit.UI.Events
Imports PIM_Quasario.RevitUtilities

Namespace RevitAddin
''' <summary>
''' The add-in's start, named by its .addin manifest: loads the solutions and builds the ribbon.
''' </summary>
Public Class Application
    Implements IExternalApplication

    Public Shared Instance As Application = Nothing
    ''' <summary>UniqueId of the last wall the hover browser opened Asignar familia for.</summary>
    Private ultimoMuro As String = Nothing

    Public Function OnStartup(application As UIControlledApplication) As Result Implements IExternalApplication.OnStartup
        Instance = Me
        Dim ensamblado As String = Assembly.GetExecutingAssembly().Location
        Directories.PathAddinRevit = IO.Path.GetDirectoryName(ensamblado)
        Familias.ReadSolutionsForPIM("Tabiques", "datas\SolucionesQuasario.csv")

        application.CreateRibbonTab("Quasario")
        Dim panel As RibbonPanel = application.CreateRibbonPanel("Quasario", "PIM Quasario")
        panel.AddItem(New PushButtonData("Buscador", "Buscador", ensamblado, GetType(Cmd_Buscador).FullName))
        panel.AddItem(New PushButtonData("Asistente", "Asistente CTE", ensamblado, GetType(Cmd_Asistente).FullName))
        panel.AddItem(New PushButtonData("ExplorarModelo", "Explorar modelo", ensamblado, GetType(Cmd_ExplorarModelo).FullName))
        panel.AddItem(New PushButtonData("Acerca", "Acerca de", ensamblado, GetType(Cmd_Acerca).FullName))
        If ApplicationRevit.isForRaltetec() Then
            panel.AddItem(New PushButtonData("CargarModelo", "Cargar modelo", ensamblado, GetType(Cmd_CargarModelo).FullName))
        End If
        Return Result.Succeeded
    End Function

    Public Function OnShutdown(application As UIControlledApplication) As Result Implements IExternalApplication.OnShutdown
        Return Result.Succeeded
    End Function

    Public Sub ActivateCursorOver(uiapp As UIApplication)
        AddHandler uiapp.Idling, AddressOf BrowserIdling
    End Sub

    Public Sub CloseCursorOver(uiapp As UIApplication)
        RemoveHandler uiapp.Idling, AddressOf BrowserIdling
    End Sub

    ''' <summary>
    ''' When the selection is one wall other than the last one handled, opens Asignar familia for it.
    ''' </summary>
    Private Sub BrowserIdling(sender As Object, e As IdlingEventArgs)
        Dim uidoc As UIDocument = CType(sender, UIApplication).ActiveUIDocument
        Dim ids As ICollection(Of ElementId) = uidoc.Selection.GetElementIds()
        If ids.Count <> 1 Then Return
        Dim muro As Wall = TryCast(uidoc.Document.GetElement(ids.First()), Wall)
        If muro Is Nothing OrElse muro.UniqueId = ultimoMuro Then Return
        ultimoMuro = muro.UniqueId
        Dim frm As New Frm_AsignarFamilia(True) With {.Recintos = Familias.GetRoomsFromWall(uidoc.Document, muro), .wallToChange = muro}
        frm.ShowDialog(ApplicationRevit.GetRevitWindowHandle)
        frm.Dispose()
    End Sub

End Class

''' <summary>
''' The hover browser's state: on while Explorar modelo has it open.
''' </summary>
Public Class RevitNavegador
    Public Shared PublicidadOn As Boolean = False
End Class
End Namespace
