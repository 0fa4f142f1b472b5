' Stand-in for the running CAD system with a document open. Given a file, it opens it as the
' active document: plain text, one variable a line, Name=Formula (the formula may be empty).
' Given none, no document is open. It runs the program's Form1 on it and, when the form
' closes, prints the variables that remain, one Name=Formula a line.
Public Module Host

    Function Open(ByVal path As String) As SolidEdgeFramework.Application
        Dim app As New SolidEdgeFramework.Application
        If path Is Nothing Then Return app
        Dim doc As New SolidEdgeFramework.SolidEdgeDocument
        For Each line As String In IO.File.ReadAllLines(path)
            Dim parts() As String = line.Split(New Char() {"="c}, 2)
            doc.Variables.Add(parts(0), If(parts.Length > 1, parts(1), String.Empty))
        Next
        app.Documents.Add(doc)
        Return app
    End Function

    'Mono has no running-object table for GetActiveObject to reach, so Form1's oApp is set
    'before the form loads; Form1_Load keeps it when GetActiveObject fails.
    Function Attach(ByVal app As SolidEdgeFramework.Application) As PurgeVariables.Form1
        Dim form As New PurgeVariables.Form1
        GetType(PurgeVariables.Form1).GetField("oApp", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, app)
        Return form
    End Function

    Sub Main(ByVal args() As String)
        Dim app As SolidEdgeFramework.Application = Open(args.FirstOrDefault())
        System.Windows.Forms.Application.Run(Attach(app))
        For Each v As SolidEdgeFramework.variable In app.ActiveDocument.Variables.Query("*", SolidEdgeConstants.VariableNameBy.seVariableNameBySystem, SolidEdgeConstants.VariableVarType.SeVariableVarTypeVariable)
            Console.WriteLine(v.DisplayName & "=" & v.Formula)
        Next
    End Sub
End Module
