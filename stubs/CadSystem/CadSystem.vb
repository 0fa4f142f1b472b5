' Stand-in for the CAD system, which no registry serves and which can't run here: the types
' that Form1 uses, under the names Form1 gives them, with only the members it calls. A document
' holds its variables in memory; the stand-in host (stubs/CadHost) opens one from a file.

Namespace SolidEdgeConstants

    Public Enum VariableNameBy
        seVariableNameBySystem
    End Enum

    Public Enum VariableVarType
        SeVariableVarTypeVariable
    End Enum
End Namespace

Namespace SolidEdgeFramework

    Public Class Application
        Public ReadOnly Property Documents As New List(Of SolidEdgeDocument)

        'The document opened last.
        Public ReadOnly Property ActiveDocument As SolidEdgeDocument
            Get
                Return Documents.LastOrDefault()
            End Get
        End Property
    End Class

    Public Class SolidEdgeDocument
        Public ReadOnly Property Variables As New Variables
    End Class

    Public Class Variables
        Private ReadOnly lAll As New List(Of variable)

        Public Sub Add(ByVal name As String, ByVal formula As String)
            lAll.Add(New variable(name, formula, lAll))
        End Sub

        'The variables whose name matches criteria, a pattern of VB's Like ("*" matches all).
        Public Function Query(ByVal criteria As String, ByVal nameBy As SolidEdgeConstants.VariableNameBy, ByVal varType As SolidEdgeConstants.VariableVarType) As VariableList
            Dim found As New VariableList
            found.AddRange(lAll.Where(Function(v) v.DisplayName Like criteria))
            Return found
        End Function

        'The variable of that name, or Nothing when the document has none.
        Public Function Item(ByVal name As String) As variable
            Return lAll.Find(Function(v) v.DisplayName = name)
        End Function
    End Class

    Public Class VariableList
        Inherits List(Of variable)
    End Class

    Public Class variable
        Private ReadOnly lOwner As List(Of variable)

        Friend Sub New(ByVal name As String, ByVal formula As String, ByVal owner As List(Of variable))
            DisplayName = name
            Me.Formula = formula
            lOwner = owner
        End Sub

        Public ReadOnly Property DisplayName As String
        Public ReadOnly Property Formula As String

        'The type code of a variable, the one Form1 keeps.
        Public ReadOnly Property Type As Integer = 1984425411

        'Removes the variable from its document.
        Public Sub Delete()
            lOwner.Remove(Me)
        End Sub
    End Class
End Namespace
