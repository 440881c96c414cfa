' Stand-in for Revit's host program: reads a .addin manifest, starts the add-in it names, opens a
' model file as the active document and shows one window with the add-in's ribbon buttons, the
' walls of the active document (the list's selection is the document's Selection), the default
' wall type and the last keys typed. Idling is raised when the message loop goes idle.
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI

Public Module Host
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        Application.Run(New HostWindow(args(0), args(1)))
    End Sub
End Module

Public Class HostWindow
    Inherits Form

    Public ReadOnly UIApp As New UIApplication
    Public ReadOnly Ribbon As New UIControlledApplication
    Private ReadOnly _botones As New FlowLayoutPanel With {.Name = "Botones", .Dock = DockStyle.Top, .Height = 40}
    Private ReadOnly _muros As New ListBox With {.Name = "Muros", .Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended}
    Private ReadOnly _tipo As New Label With {.Name = "TipoPorDefecto", .Dock = DockStyle.Bottom}
    Private ReadOnly _teclas As New Label With {.Name = "Teclas", .Dock = DockStyle.Bottom, .Text = "Teclas: "}
    Private _estado As String = Nothing
    Private _refrescando As Boolean = False
    Private _enIdling As Boolean = False

    Public Sub New(manifiesto As String, modelo As String)
        Text = "Revit"
        Size = New Drawing.Size(640, 480)
        KeyPreview = True
        Controls.AddRange({_muros, _botones, _tipo, _teclas})
        Dim carpeta = Path.GetDirectoryName(Path.GetFullPath(manifiesto))
        ' As Revit does, an add-in's own dependencies are found in its folder.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                Dim ruta = Path.Combine(carpeta, New AssemblyName(e.Name).Name & ".dll")
                Return If(File.Exists(ruta), Assembly.LoadFrom(ruta), Nothing)
            End Function
        For Each addin In XDocument.Load(manifiesto).Descendants("AddIn").Where(Function(a) CStr(a.Attribute("Type")) = "Application")
            Dim ensamblado = Assembly.LoadFrom(Path.Combine(carpeta, addin.Element("Assembly").Value.Trim()))
            Dim app = CType(Activator.CreateInstance(ensamblado.GetType(addin.Element("FullClassName").Value.Trim(), True)), IExternalApplication)
            app.OnStartup(Ribbon)
        Next
        For Each datos In Ribbon.Panels.SelectMany(Function(p) p.Buttons)
            Dim boton As New Button With {.Name = datos.Name, .Text = datos.Text, .AutoSize = True}
            AddHandler boton.Click, Sub() Ejecutar(datos)
            _botones.Controls.Add(boton)
        Next
        UIApp.OpenAndActivateDocument(modelo)
        AddHandler _muros.SelectedIndexChanged, AddressOf SeleccionCambiada
        AddHandler KeyPress, Sub(s, e) _teclas.Text = "Teclas: " & Strings.Right(_teclas.Text.Substring(8) & e.KeyChar, 20)
        AddHandler Application.Idle, AddressOf EnIdle
        Refrescar()
    End Sub

    ''' <summary>Creates the command's class and calls Execute; a Failed result shows its message.</summary>
    Public Function Ejecutar(datos As PushButtonData) As Result
        Dim comando = CType(Activator.CreateInstance(Assembly.LoadFrom(datos.AssemblyName).GetType(datos.ClassName, True)), IExternalCommand)
        Dim mensaje As String = ""
        Dim resultado = comando.Execute(New ExternalCommandData(UIApp), mensaje, New ElementSet)
        If resultado = Result.Failed Then MessageBox.Show(mensaje, "Revit")
        Refrescar()
        Return resultado
    End Function

    Private Sub EnIdle(sender As Object, e As EventArgs)
        If _enIdling OrElse IsDisposed Then Return
        _enIdling = True
        Try
            UIApp.RaiseIdling()
        Finally
            _enIdling = False
        End Try
        Refrescar()
    End Sub

    Private Sub SeleccionCambiada(sender As Object, e As EventArgs)
        If _refrescando Then Return
        UIApp.ActiveUIDocument.Selection.SetElementIds(_muros.SelectedItems.Cast(Of String)().Select(Function(t) New ElementId(CInt(t.Split(" "c)(0)))).ToList())
    End Sub

    ''' <summary>Shows the active document's walls, selection and default wall type when they change.</summary>
    Public Sub Refrescar()
        Dim doc = UIApp.ActiveUIDocument.Document
        Dim muros = New FilteredElementCollector(doc).OfClass(GetType(Wall)).ToElements().Select(Function(m) m.Id.ToString() & " " & m.Name).ToList()
        Dim seleccion = UIApp.ActiveUIDocument.Selection.GetElementIds()
        Dim porDefecto = doc.GetElement(doc.GetDefaultElementTypeId(ElementTypeGroup.WallType))
        Dim estado = String.Join("|", muros) & "#" & String.Join(",", seleccion) & "#" & porDefecto?.Name & "#" & doc.GetHashCode()
        If estado = _estado Then Return
        _estado = estado
        _refrescando = True
        _muros.BeginUpdate()
        _muros.Items.Clear()
        For Each m In muros
            Dim i = _muros.Items.Add(m)
            If seleccion.Any(Function(s) m.StartsWith(s.ToString() & " ")) Then _muros.SetSelected(i, True)
        Next
        _muros.EndUpdate()
        _tipo.Text = "Tipo de muro por defecto: " & porDefecto?.Name
        _refrescando = False
    End Sub
End Class
