' Revit external command that stores the incoming command data through ApplicationRevit.Asignar,
' then shows the assistant form as a modal dialog owned by the Revit main window. Execute blocks
' until the dialog closes, disposes it and reports Succeeded in every case.
Imports Autodesk.Revit 
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI
Imports Autodesk.Revit.UI.Events
Imports Autodesk.Revit.ApplicationServices

Imports System.Windows.Forms
Imports PIM_Quasario.RevitUtilities



Namespace RevitAddin
''' <summary>
''' Manual transaction mode means Revit opens no transaction around this command, so any model
''' change must start its own.
''' </summary>
<Autodesk.Revit.Attributes.Transaction(Autodesk.Revit.Attributes.TransactionMode.Manual)>
<Autodesk.Revit.Attributes.Regeneration(Autodesk.Revit.Attributes.RegenerationOption.Manual)>
<Autodesk.Revit.Attributes.Journaling(Autodesk.Revit.Attributes.JournalingMode.NoCommandData)>
Public Class Cmd_Asistente
    Implements Autodesk.Revit.UI.IExternalCommand

    Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    Function Execute(commandData As ExternalCommandData, ByRef message As String, elements As ElementSet) As Result Implements IExternalCommand.Execute
        RevitUtilities.ApplicationRevit.Asignar(commandData, message, elements)
        Dim frm As New Frm_Asistente()
        ' Passing the Revit window handle as owner parents the modal dialog to Revit's main
        ' window.
        frm.ShowDialog(RevitUtilities.ApplicationRevit.GetRevitWindowHandle)
        frm.Dispose()
        Return Autodesk.Revit.UI.Result.Succeeded
    End Function

End Class
End Namespace
