Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the WinForms message loop for the tests: raises protected events, pumps messages and
''' acts on a modal form once it is shown.
''' </summary>
Public Module Helpers

    ''' <summary>
    ''' Calls an On... method by reflection, so a test can fire a protected event without real
    ''' input. It walks from the runtime type up through BaseType. At each level it first asks for
    ''' an overload that takes the runtime type of args (the type of EventArgs.Empty when args is
    ''' Nothing), then falls back to any method of that name with one parameter.
    ''' </summary>
    Public Sub Raise(ByVal ctl As Object, ByVal metodo As String, Optional ByVal args As EventArgs = Nothing)
        Dim m As MethodInfo = Nothing
        Dim t As Type = ctl.GetType()
        Do While m Is Nothing AndAlso t IsNot Nothing
            m = t.GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {If(args, EventArgs.Empty).GetType()}, Nothing)
            If m Is Nothing Then m = t.GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).FirstOrDefault(Function(x) x.Name = metodo AndAlso x.GetParameters().Length = 1)
            t = t.BaseType
        Loop
        ' The named method has to exist somewhere in that chain for this call to work; handlers
        ' run synchronously inside Invoke.
        m.Invoke(ctl, {If(args, EventArgs.Empty)})
    End Sub

    Public Sub Click(ByVal ctl As Object)
        Raise(ctl, "OnClick")
    End Sub

    Public Function Mouse(Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5, Optional ByVal clicks As Integer = 1) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, clicks, x, y, 0)
    End Function

    ''' <summary>
    ''' Runs the message loop for about ms milliseconds so timers and posted messages get handled;
    ''' the check comes after the body, so even ms 0 makes one DoEvents pass.
    ''' </summary>
    Public Sub Pump(Optional ByVal ms As Integer = 100)
        Dim fin = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < fin
    End Sub

    ''' <summary>Runs the action on the first open form of type T, once it shows (a modal one too).</summary>
    Public Sub WhenShown(Of T As Form)(ByVal accion As Action(Of T), Optional ByVal cuantas As Integer = 1, Optional ByVal nombre As String = Nothing)
        ' A WinForms Timer ticks on the UI thread, even inside a modal dialog's own message loop,
        ' so WhenShown must be called before the call that opens the form and blocks.
        Dim reloj As New Timer With {.Interval = 100}
        Dim hechas As Integer = 0
        AddHandler reloj.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible AndAlso (nombre Is Nothing OrElse x.Name = nombre OrElse x.GetType().Name = nombre))
                                   If f Is Nothing Then Return
                                   hechas += 1
                                   ' Stopping before the action keeps this timer from ticking
                                   ' again while the action opens or waits on another modal form;
                                   ' with cuantas 1 it acts once.
                                   If hechas >= cuantas Then reloj.Stop()
                                   accion(f)
                               End Sub
        reloj.Start()
    End Sub

    ''' <summary>Answers the next file dialog with the path and its accept button (Save or Open).</summary>
    Public Sub Responder(ByVal ruta As String, ByVal boton As String)
        WhenShown(Of Form)(Sub(f)
                               ' Fills the topmost ComboBox of exactly that type, ignoring
                               ' subclasses, then clicks the button whose text is boton.
                               f.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = ruta
                               Click(f.Controls.OfType(Of Button)().First(Function(b) b.Text = boton))
                           End Sub, 1, "DialogForm")
    End Sub

    ''' <summary>
    ''' Walks the base types because Type.GetField does not return private fields declared on a base
    ''' class; gives Nothing when no level has the name.
    ''' </summary>
    Public Function Field(ByVal obj As Object, ByVal nombre As String) As Object
        Dim t As Type = obj.GetType()
        Do While t IsNot Nothing
            Dim f = t.GetField(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If f IsNot Nothing Then Return f.GetValue(obj)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Public Function Find(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return CType(padre.Controls.Find(nombre, True).First(), T)
    End Function

    Public Function Pintar(ByVal ctl As Control) As Bitmap
        ' Width and height are at least 1, since a Bitmap cannot be zero-sized.
        Dim bmp As New Bitmap(Math.Max(ctl.Width, 1), Math.Max(ctl.Height, 1))
        ctl.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
        Return bmp
    End Function

    Public Function Colores(ByVal bmp As Bitmap) As HashSet(Of Integer)
        Dim set1 As New HashSet(Of Integer)
        ' Samples every second pixel each way, so an 80x30 bitmap gives 40 x 15 = 600 samples and
        ' a one-pixel line on odd coordinates can be missed.
        For x = 0 To bmp.Width - 1 Step 2
            For y = 0 To bmp.Height - 1 Step 2
                set1.Add(bmp.GetPixel(x, y).ToArgb())
            Next
        Next
        Return set1
    End Function
End Module
