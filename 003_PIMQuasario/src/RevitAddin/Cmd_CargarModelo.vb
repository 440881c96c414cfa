' Revit command that stores the command data through ApplicationRevit.Asignar, shows the
' model-loading form modally and then disposes it. The result is Succeeded whatever happened
' inside the form.
Imports Autodesk.Revit 
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI
Imports PIM_Quasario.RevitUtilities

Namespace RevitAddin
<Autodesk.Revit.Attributes.Transaction(Autodesk.Revit.Attributes.TransactionMode.Manual)>
<Autodesk.Revit.Attributes.Regeneration(Autodesk.Revit.Attributes.RegenerationOption.Manual)>
<Autodesk.Revit.Attributes.Journaling(Autodesk.Revit.Attributes.JournalingMode.NoCommandData)>
Public Class Cmd_CargarModelo
    Implements IExternalCommand

    Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    Public Function Execute(commandData As ExternalCommandData, ByRef message As String, elements As ElementSet) As Result Implements IExternalCommand.Execute
        RevitUtilities.ApplicationRevit.Asignar(commandData, message, elements)
        Dim frm As Frm_CargaModelo = New Frm_CargaModelo()
        ' No owner window is passed here, unlike the other commands, so the dialog is not parented
        ' to the Revit window.
        frm.ShowDialog()
        frm.Dispose()

        Return Autodesk.Revit.UI.Result.Succeeded
    End Function

End Class
End Namespace
