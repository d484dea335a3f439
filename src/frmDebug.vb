' Manages a list of debug variables shared with the main form: adding appends an entry to
' ElencoDebug, which is capped at 200, and deleting removes the selected row after confirmation.
' After each change, both this form's grid and frmMain's grid are refreshed so they stay in step.
' Deleting stops the debugger first and restarts it only if it was running.
Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnAggiungiDebug_Click(sender As Object, e As EventArgs) Handles btnAggiungiDebug.Click
        Call AggiungiVarDebug()
        Call AggiornaElencoDebug(Me.dgvDebugger, -1)
        Call AggiornaElencoDebug(frmMain.dgvDebugger, -1)
    End Sub

    Sub AggiungiVarDebug()
        ' At 200 entries it warns and adds nothing.
        If ElencoDebug.Count >= 200 Then
            MessageBox.Show(ResourcesLang(43), ResourcesLang(44), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ElencoDebug.Add(New StrutturaVarDebug)
    End Sub

    Private Sub btnCancellaDebug_Click(sender As Object, e As EventArgs) Handles btnCancellaDebug.Click
        ' Read before SpegniDebugger so the restart depends on the state before the delete.
        Dim flgreset As Boolean = FlgStartDebug

        Call SpegniDebugger()
        Call CancellaVarDebug(Me.dgvDebugger)
        If flgreset Then Call AccendiDebugger()
    End Sub

    Sub CancellaVarDebug(ByVal sender As Object)
        Dim dgv As DataGridView, yRisp As MsgBoxResult
        Try
            dgv = sender 'in ingresso il datagridview che ha il panel; sarà uno dei due

            ' A current row of -1 means nothing is selected, so it returns without asking.
            If dgv.CurrentCellAddress.Y < 0 Then Exit Sub

            yRisp = MsgBox(ResourcesLang(45) & " Var n^ " & dgv.CurrentCellAddress.Y & " : [" & dgv(0, dgv.CurrentCellAddress.Y).Value.ToString & Separatore & dgv(1, dgv.CurrentCellAddress.Y).Value.ToString & "]", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, ResourcesLang(47))
            If yRisp = MsgBoxResult.Yes Then 'confermo anche per proteggere la pagina-dati
                ' The grid row index is used directly as the list index, so grid rows must match
                ' ElencoDebug's order. No or Cancel leaves the list unchanged.
                ElencoDebug.RemoveAt(dgv.CurrentCellAddress.Y)
                Call AggiornaElencoDebug(Me.dgvDebugger, dgv.CurrentCellAddress.Y)
                Call AggiornaElencoDebug(frmMain.dgvDebugger, dgv.CurrentCellAddress.Y)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any error clears FlgOK and closes the form.
            FlgOK = False 'errore grave; probabilmente variabili non valide
            Me.Close()
        End Try
    End Sub

End Class
