' Revit command that opens the search form and then acts on the choice the form leaves in
' actionToExecute and currentFamily. With "CHANGE" it keeps asking the user to pick a wall and
' switches each picked wall to the chosen family. With "CREATE" it sets the chosen family as the
' current wall type. A Nothing action or any other value changes nothing.
Imports Autodesk.Revit.UI
Imports System.Windows.Forms
Imports Autodesk.Revit.DB
Imports PIM_Quasario.RevitUtilities

Namespace RevitAddin
<Autodesk.Revit.Attributes.Transaction(Autodesk.Revit.Attributes.TransactionMode.Manual)>
<Autodesk.Revit.Attributes.Regeneration(Autodesk.Revit.Attributes.RegenerationOption.Manual)>
<Autodesk.Revit.Attributes.Journaling(Autodesk.Revit.Attributes.JournalingMode.NoCommandData)>
Public Class Cmd_Buscador
    Implements Autodesk.Revit.UI.IExternalCommand

    Function Execute(commandData As ExternalCommandData, ByRef message As String, elements As ElementSet) As Result Implements IExternalCommand.Execute
        RevitUtilities.ApplicationRevit.Asignar(commandData, message, elements)
        ' The document is read before the dialog opens, so later calls act on the document that
        ' was current when the command started.
        Dim rvtDoc As Document = RevitUtilities.ApplicationRevit.getCurrentDocument()

        Dim frm As New Frm_Buscador()
        frm.ShowDialog(RevitUtilities.ApplicationRevit.GetRevitWindowHandle)
        If frm.actionToExecute IsNot Nothing Then
            Dim familyToUse As String = frm.currentFamily
            Select Case frm.actionToExecute
                Case "CHANGE"
                    Dim selectedWall As Wall = Nothing
                    ' Repeats until UserSelectOneWall returns Nothing, so several walls can be
                    ' changed in one run; the final Nothing is never passed to ChangeFamilyOfWall.
                    Do
                        selectedWall = Familias.UserSelectOneWall(rvtDoc)
                        If selectedWall IsNot Nothing Then
                            Familias.ChangeFamilyOfWall(rvtDoc, selectedWall, familyToUse)
                        End If
                    Loop While selectedWall IsNot Nothing
                Case "CREATE"
                    Familias.setCurrentWallType(rvtDoc, familyToUse)
            End Select
        End If
        frm.Dispose()
        frm = Nothing
        Return Autodesk.Revit.UI.Result.Succeeded
    End Function

End Class
End Namespace
