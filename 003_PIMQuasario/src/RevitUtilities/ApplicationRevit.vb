' Keeps the Revit session objects in shared fields and offers helpers that rely on them. Asignar
' must run first with the command data; getCurrentDocument and OpenDocument read from that.
' OpenDocument and isForRaltetec build paths from Directories.PathAddinRevit, so that path must
' already be set. Most helpers swallow exceptions and return an empty or default result instead of
' failing.
Imports System.Diagnostics
Imports System.Windows.Forms
Imports Autodesk.Revit
Imports Autodesk.Revit.ApplicationServices
Imports Autodesk.Revit.DB
Imports Autodesk.Revit.UI
Imports Autodesk.Revit.UI.Selection
Namespace RevitUtilities
Public Class ApplicationRevit

    Public Shared application As Autodesk.Revit.ApplicationServices.Application = Nothing
    Public Shared document As Autodesk.Revit.DB.Document = Nothing
    Public Shared commandData As ExternalCommandData = Nothing

    ''' <summary>
    ''' Fills all three shared fields from the command data, so later calls that read them work
    ''' without it being passed again.
    ''' </summary>
    Public Shared Sub Asignar(_commandData As ExternalCommandData, ByRef message As String, elements As ElementSet)
        ApplicationRevit.commandData = _commandData
        ApplicationRevit.application = commandData.Application.Application
        ApplicationRevit.document = commandData.Application.ActiveUIDocument.Document
    End Sub

    Public Shared Function getCurrentDocument() As Autodesk.Revit.DB.Document
        ' Reads the active document again on every call and updates the cached field, so the
        ' result follows whichever document is active now.
        ApplicationRevit.document = ApplicationRevit.commandData.Application.ActiveUIDocument.Document
        Return ApplicationRevit.document
    End Function

    Public Shared Function GetRevitWindowHandle() As NativeWindow
        Dim ventanaRevit As New NativeWindow ' create new NativeWindow object 
        Try
            ' If several Revit processes run, only the first one found is used; with none, the
            ' returned NativeWindow has no handle assigned.
            Dim proc() As Process = Process.GetProcessesByName("Revit")
            If proc.Length > 0 Then
                Dim RevitHandle As IntPtr = proc(0).MainWindowHandle
                ventanaRevit.AssignHandle(RevitHandle)
            End If
        Catch ex As Exception
        End Try
        Return ventanaRevit ' return and NativeWindow 
    End Function

    Public Shared Sub ShowInternetPage(pagina As String)
        Try
            ' Any failure to start the page is silently ignored.
            System.Diagnostics.Process.Start(pagina)
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function OpenDocument(archivo As String) As UIDocument
        Dim result As UIDocument = Nothing
        Try
            ' The name is relative to the add-in folder, e.g. "Plantilla.rvt" becomes
            ' PathAddinRevit & "\Plantilla.rvt"; a missing file or failed open returns Nothing.
            archivo = Directories.PathAddinRevit & "\" & archivo
            If My.Computer.FileSystem.FileExists(archivo) = True Then
                result = ApplicationRevit.commandData.Application.OpenAndActivateDocument(archivo)
            End If
        Catch ex As Exception
        End Try
        Return result
    End Function

    Public Shared Function isForRaltetec() As Boolean
        ' Only the presence of this marker file decides the result; its contents are never read.
        Dim archivo As String = Directories.PathAddinRevit & "\ForShowRoom.log"
        If My.Computer.FileSystem.FileExists(archivo) = True Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
End Namespace
