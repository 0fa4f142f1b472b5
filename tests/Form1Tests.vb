' Form1's jobs, each run on a document that the stand-in host opens, with Form1 attached as the host attaches it.
Public Class Form1Tests

    'Opens the lines as the active document, attaches Form1 to it and loads the form.
    Private Shared Function Load(ByRef app As SolidEdgeFramework.Application, ByVal ParamArray lines() As String) As Form1
        ' Each line is written as one Name=Formula entry, and Host.Open splits it at the first "="
        ' only.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, lines)
        app = Host.Open(path)
        ' Attach sets oApp before Show, so Form1_Load works on this document instead of looking
        ' for a running CAD system.
        Dim form As Form1 = Host.Attach(app)
        ' Showing the form runs its Load handler, which fills lstVars.
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub LoadListsTheUnusedVariablesInDocumentOrder()
        ' B is named in A's formula and A in D's, so only C and D are unused.
        Using form As Form1 = Load(Nothing, "A=B*2", "B=10", "C=5", "D=A+1")
            Assert.Equal({"C", "D"}, form.lstVars.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub PurgeSelectedDeletesTheSelectedFromDocumentAndList()
        Dim app As SolidEdgeFramework.Application = Nothing
        Using form As Form1 = Load(app, "P=1", "Q=2", "R=3")
            form.lstVars.SetSelected(0, True)
            form.lstVars.SetSelected(2, True)
            'The user activates another document with a same-named variable before pressing purge.
            Dim other As New SolidEdgeFramework.SolidEdgeDocument
            other.Variables.Add("P", "1")
            ' The later document becomes ActiveDocument, because ActiveDocument returns the last
            ' one added.
            app.Documents.Add(other)
            form.btnPurge.PerformClick()
            Assert.NotNull(other.Variables.Item("P"))
            ' Documents(0) is the file the form loaded, and the deletes must land there and not in
            ' the active document.
            Dim vars As SolidEdgeFramework.Variables = app.Documents(0).Variables
            Assert.Null(vars.Item("P"))
            Assert.Null(vars.Item("R"))
            Assert.Equal({"Q"}, vars.Query("*", SolidEdgeConstants.VariableNameBy.seVariableNameBySystem, SolidEdgeConstants.VariableVarType.SeVariableVarTypeVariable).Select(Function(v) v.DisplayName))
            Assert.Equal({"Q"}, form.lstVars.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllClearAllAndInvertSelSetTheSelection()
        Using form As Form1 = Load(Nothing, "E=1", "F=2", "G=3")
            form.lstVars.SetSelected(1, True)
            form.btnInvert.PerformClick()
            ' Inverting a selection of {1} across three items gives {0, 2}.
            Assert.Equal({0, 2}, form.lstVars.SelectedIndices.Cast(Of Integer)())
            form.btnAll.PerformClick()
            Assert.Equal({0, 1, 2}, form.lstVars.SelectedIndices.Cast(Of Integer)())
            ' Clearing is tested starting from a partial selection.
            form.lstVars.SetSelected(0, False)
            form.btnNone.PerformClick()
            Assert.Empty(form.lstVars.SelectedIndices)
        End Using
    End Sub

    <Fact>
    Public Sub ANameIsUsedWhenAnyFormulaContainsIt()
        ' Len counts as used because "Len2*3" contains it as a substring, so only W is listed.
        Using form As Form1 = Load(Nothing, "Len=4", "Len2=7", "W=Len2*3")
            Assert.Equal({"W"}, form.lstVars.Items.Cast(Of String)())
        End Using
        ' A formula that names its own variable also counts as a use.
        Using form As Form1 = Load(Nothing, "X=X+1")
            Assert.Empty(form.lstVars.Items)
        End Using
    End Sub
End Class
