' Revit command that flips the shared flag RevitNavegador.PublicidadOn on each run and then calls
' ActivateCursorOver or CloseCursorOver on Application.Instance to match the new value. Running it
' twice puts the flag back where it started. No form is shown.
Imports Autodesk.Revit.UI
Imports Autodesk.Revit.DB
Imports PIM_Quasario.RevitUtilities

Namespace RevitAddin
<Autodesk.Revit.Attributes.Transaction(Autodesk.Revit.Attributes.TransactionMode.Manual)>
<Autodesk.Revit.Attributes.Regeneration(Autodesk.Revit.Attributes.RegenerationOption.Manual)>
<Autodesk.Revit.Attributes.Journaling(Autodesk.Revit.Attributes.JournalingMode.NoCommandData)>
Public Class Cmd_ExplorarModelo
    Implements IExternalCommand

    Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    Public Function Execute(commandData As ExternalCommandData, ByRef message As String, elements As ElementSet) As Result Implements IExternalCommand.Execute
        RevitUtilities.ApplicationRevit.Asignar(commandData, message, elements)
        Dim rvtApp As Application = Application.Instance
        ' The flag is flipped before it is tested. For example, if it was False it becomes True,
        ' so ActivateCursorOver runs; on the next run it becomes False and CloseCursorOver runs.
        RevitNavegador.PublicidadOn = Not (RevitNavegador.PublicidadOn)
        If RevitNavegador.PublicidadOn Then
            rvtApp.ActivateCursorOver(commandData.Application)
        Else
            rvtApp.CloseCursorOver(commandData.Application)
        End If
        Return Result.Succeeded
    End Function

End Class
End Namespace
