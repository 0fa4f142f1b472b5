' Lists variables of the active Solid Edge document whose names appear in no collected formula,
' and lets the user delete a chosen subset. Form1_Load attaches to the running application,
' gathers names and formulas of variables of one type into two parallel lists, and fills lstVars
' with the unreferenced names. The selection buttons only change which lstVars entries are
' selected, and btnPurge_Click deletes the selected ones from the document and then from the list.
' oDoc is set once at load, so purging acts on the document that was active at start-up.
Imports SolidEdgeFramework
Imports SolidEdgeConstants
Imports System.Runtime.InteropServices
Public Class Form1
    Dim oApp As SolidEdgeFramework.Application = Nothing
    Dim oDoc As SolidEdgeFramework.SolidEdgeDocument = Nothing
    Dim lName As New List(Of String)
    Dim lFormula As New List(Of String)
    Const sTitle As String = "Purge Variables"

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With errors ignored, a failed GetActiveObject leaves oApp as Nothing, which the next
        ' check catches; End then closes the whole program.
        On Error Resume Next
        oApp = Marshal.GetActiveObject("SolidEdge.Application")
        If oApp Is Nothing Then
            MessageBox.Show("Solid Edge should be running.", sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        If oApp.Documents.Count < 1 Then
            MessageBox.Show("A document should be open.", sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        oDoc = oApp.ActiveDocument

        Dim lVars As SolidEdgeFramework.VariableList
        Dim v As SolidEdgeFramework.variable
        Dim vName As String = String.Empty
        Dim vFormula As String = String.Empty
        Dim blnFound As Boolean = False

        ' Only variables whose Type equals the given value are kept, and lName and lFormula stay
        ' index-aligned with one entry per kept variable.
        lVars = oDoc.Variables.Query("*", VariableNameBy.seVariableNameBySystem, VariableVarType.SeVariableVarTypeVariable)
        For Each v In lVars
            If v.Type = 1984425411 Then
                lName.Add(v.DisplayName)
                lFormula.Add(v.Formula)
            End If
        Next

        For Each vName In lName
            For Each vFormula In lFormula
                ' Matching is by substring, so a name counts as used if it appears anywhere in any
                ' formula, even inside a longer name.
                If vFormula.Contains(vName) Then
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then
                lstVars.Items.Add(vName)
            Else
                ' Reset so the next name starts out unmatched.
                blnFound = False
            End If
        Next vName
    End Sub

    Private Sub btnPurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurge.Click
        For Each i As Object In lstVars.SelectedItems
            Dim v As SolidEdgeFramework.variable = oDoc.Variables.Item(i.ToString)
            v.Delete()
        Next i
        ' Walks backwards because RemoveAt shifts later items down, which a forward loop would
        ' skip.
        For iSel As Integer = lstVars.Items.Count - 1 To 0 Step -1
            If lstVars.GetSelected(iSel) = True Then lstVars.Items.RemoveAt(iSel)
        Next
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        For iSel As Integer = 0 To lstVars.Items.Count - 1
            lstVars.SetSelected(iSel, True)
        Next
    End Sub

    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        For iSel As Integer = 0 To lstVars.Items.Count - 1
            lstVars.SetSelected(iSel, False)
        Next
    End Sub

    Private Sub btnInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvert.Click
        For iSel As Integer = 0 To lstVars.Items.Count - 1
            If lstVars.GetSelected(iSel) = True Then
                lstVars.SetSelected(iSel, False)
            ElseIf lstVars.GetSelected(iSel) = False Then
                lstVars.SetSelected(iSel, True)
            End If
        Next
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("www.zenrilio.com/index.htm")
    End Sub
End Class
