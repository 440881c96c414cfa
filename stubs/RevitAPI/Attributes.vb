' Stand-in for Revit: the command attributes and their enums.
Namespace Autodesk.Revit.Attributes
    ''' <summary>
    ''' Only Manual exists in this stub, unlike Revit, whose TransactionMode also has ReadOnly.
    ''' </summary>
    Public Enum TransactionMode
        Manual
    End Enum
    Public Enum RegenerationOption
        Manual
    End Enum
    ''' <summary>
    ''' Only NoCommandData exists in this stub, unlike Revit, which also has UsingCommandData.
    ''' </summary>
    Public Enum JournalingMode
        NoCommandData
    End Enum

    <AttributeUsage(AttributeTargets.Class)>
    Public Class TransactionAttribute
        Inherits Attribute
        Public ReadOnly Property Mode As TransactionMode
        Public Sub New(mode As TransactionMode)
            Me.Mode = mode
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class RegenerationAttribute
        Inherits Attribute
        Public ReadOnly Property Option_ As RegenerationOption
        Public Sub New(opcion As RegenerationOption)
            Option_ = opcion
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class JournalingAttribute
        Inherits Attribute
        Public ReadOnly Property Mode As JournalingMode
        Public Sub New(mode As JournalingMode)
            Me.Mode = mode
        End Sub
    End Class
End Namespace

Namespace Autodesk.Revit.Exceptions
    ''' <summary>Stand-in for Revit: thrown when the user cancels a pick.</summary>
    Public Class OperationCanceledException
        Inherits Exception
        Public Sub New(mensaje As String)
            MyBase.New(mensaje)
        End Sub
    End Class
End Namespace

Namespace Autodesk.Revit.ApplicationServices
    ''' <summary>Stand-in for Revit: the application opens model files as documents.</summary>
    Public Class Application
        Public Function OpenDocumentFile(path As String) As Autodesk.Revit.DB.Document
            Return Autodesk.Revit.DB.Document.Load(path)
        End Function
    End Class
End Namespace
