Namespace RevitUtilities
''' <summary>
''' Sends keystrokes to the active window.
''' </summary>
Public Class Press
    Public Shared Sub Keys(teclas As String)
        SendKeys.SendWait(teclas)
    End Sub
End Class
End Namespace
