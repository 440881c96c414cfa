Namespace RevitUtilities
''' <summary>
''' Sends keystrokes to the active window.
''' </summary>
Public Class Press
    Public Shared Sub Keys(teclas As String)
        ' Pending activation first, so that a window just made active again after a dialog has
        ' its focus back when the keys arrive.
        Application.DoEvents()
        SendKeys.SendWait(teclas)
    End Sub
End Class
End Namespace
