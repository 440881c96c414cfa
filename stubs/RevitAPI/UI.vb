' Stand-in for Revit: the user interface side of the API, which the host program drives.
Imports System.Windows.Forms
Imports Autodesk.Revit.DB

Namespace Autodesk.Revit.UI

    Public Enum Result
        Failed = -1
        Succeeded = 0
        Cancelled = 1
    End Enum

    Public Interface IExternalCommand
        Function Execute(commandData As ExternalCommandData, ByRef message As String, elements As ElementSet) As Result
    End Interface

    Public Interface IExternalApplication
        Function OnStartup(application As UIControlledApplication) As Result
        Function OnShutdown(application As UIControlledApplication) As Result
    End Interface

    Public Class ExternalCommandData
        Public ReadOnly Property Application As UIApplication
        Public Sub New(app As UIApplication)
            Application = app
        End Sub
    End Class

    Public Class UIDocument
        Public ReadOnly Property Document As Document
        Public ReadOnly Property Selection As Selection.Selection
        Public Sub New(doc As Document)
            Document = doc
            Selection = New Selection.Selection(doc)
        End Sub
    End Class

    Public Class UIApplication
        Public ReadOnly Property Application As New ApplicationServices.Application
        Public Property ActiveUIDocument As UIDocument

        Public Event Idling As EventHandler(Of Events.IdlingEventArgs)

        Public Function OpenAndActivateDocument(path As String) As UIDocument
            ActiveUIDocument = New UIDocument(Application.OpenDocumentFile(path))
            Return ActiveUIDocument
        End Function

        ''' <summary>Called by the host when its message loop goes idle.</summary>
        Public Sub RaiseIdling()
            RaiseEvent Idling(Me, New Events.IdlingEventArgs)
        End Sub
    End Class

    Public Class PushButtonData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Text As String
        Public ReadOnly Property AssemblyName As String
        Public ReadOnly Property ClassName As String
        Public Sub New(name As String, text As String, assemblyName As String, className As String)
            Me.Name = name
            Me.Text = text
            Me.AssemblyName = assemblyName
            Me.ClassName = className
        End Sub
    End Class

    Public Class RibbonPanel
        Public ReadOnly Property Buttons As New List(Of PushButtonData)
        Public Sub AddItem(data As PushButtonData)
            Buttons.Add(data)
        End Sub
    End Class

    Public Class UIControlledApplication
        Public ReadOnly Property Panels As New List(Of RibbonPanel)
        ''' <summary>The host shows every panel's buttons in one row, so a tab keeps nothing.</summary>
        Public Sub CreateRibbonTab(name As String)
        End Sub
        ''' <summary>
        ''' The tab name is ignored in this stub, unlike Revit, which puts the panel in the named
        ''' tab and throws if that tab does not exist.
        ''' </summary>
        Public Function CreateRibbonPanel(tab As String, name As String) As RibbonPanel
            Dim panel As New RibbonPanel
            Panels.Add(panel)
            Return panel
        End Function
    End Class
End Namespace

Namespace Autodesk.Revit.UI.Events
    Public Class IdlingEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace Autodesk.Revit.UI.Selection
    Public Enum ObjectType
        Element
    End Enum

    Public Class Selection
        Private ReadOnly _doc As Document
        Private _ids As New List(Of ElementId)
        Public Sub New(doc As Document)
            _doc = doc
        End Sub
        Public Function GetElementIds() As ICollection(Of ElementId)
            Return _ids.ToList()
        End Function
        Public Sub SetElementIds(ids As ICollection(Of ElementId))
            _ids = ids.ToList()
        End Sub

        ''' <summary>A modal list of the document's elements to pick one; Cancel throws.</summary>
        Public Function PickObject(tipo As ObjectType, mensaje As String) As Reference
            Using f As New Form With {.Text = mensaje, .Name = "PickObject", .Size = New Drawing.Size(420, 360), .StartPosition = FormStartPosition.CenterScreen}
                Dim lista As New ListBox With {.Name = "Elementos", .Dock = DockStyle.Fill}
                lista.Items.AddRange(_doc.Elements.Where(Function(e) TypeOf e Is Wall OrElse TypeOf e Is SpatialElement).Select(Function(e) e.Id.ToString() & " " & e.Name).ToArray())
                Dim ok As New Button With {.Name = "Aceptar", .Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                Dim cancelar As New Button With {.Name = "Cancelar", .Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Bottom}
                f.Controls.AddRange({lista, ok, cancelar})
                f.AcceptButton = ok
                f.CancelButton = cancelar
                If f.ShowDialog() <> DialogResult.OK OrElse lista.SelectedItem Is Nothing Then
                    Throw New Autodesk.Revit.Exceptions.OperationCanceledException("The user aborted the pick operation.")
                End If
                Return New Reference(New ElementId(CInt(lista.SelectedItem.ToString().Split(" "c)(0))))
            End Using
        End Function
    End Class
End Namespace
