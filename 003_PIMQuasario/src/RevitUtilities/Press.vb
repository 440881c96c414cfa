Namespace RevitUtilities
''' <summary>
''' Sends keystrokes to the active window.
''' </summary>
Public Class Press
    Public Shared Sub Keys(teclas As String)
        ' Windows gives the owner its focus back as a dialog closes; under X the window made
        ' active again gets it a moment later, and keys sent before then are lost. So pending
        ' messages run until the active window holds the focus, while a window of this program
        ' is shown, for a second at most.
        Dim espera = Stopwatch.StartNew()
        Do
            Application.DoEvents()
        Loop While (Form.ActiveForm Is Nothing OrElse Not Form.ActiveForm.ContainsFocus) AndAlso
            Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible) AndAlso espera.ElapsedMilliseconds < 1000
        SendKeys.SendWait(teclas)
    End Sub
End Class
End Namespace
