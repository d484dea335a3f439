''' <summary>
''' Lets the user edit the symbolic name and comment of the 16 bits of the list selected by
''' Sel_Elenco. Load fills the grid through AggiornaDGV from ElencoBIT_DATA. CellEndEdit rejects a
''' symbol that is already in use, either in the grid or in any list of ElencoBIT_DATA. OK writes
''' columns 1 and 2 back into the selected list. Cancel closes the form without writing anything
''' back.
''' </summary>
Public Class frmSimbolicoBIT
    Private TmpElencoBitData As List(Of StrutturaOperandi)

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' Row i of the grid corresponds to item i of the selected list. An empty cell is
            ' stored as String.Empty, so a later ToUpper on Simbolico does not meet Nothing.
            For i As Integer = 0 To 15
                If dgvEditorSimbolico.Item(1, i).Value Is Nothing Then
                    ElencoBIT_DATA(Sel_Elenco).Item(i).Simbolico = String.Empty
                Else
                    ElencoBIT_DATA(Sel_Elenco).Item(i).Simbolico = dgvEditorSimbolico.Item(1, i).Value.ToString
                End If
                If dgvEditorSimbolico.Item(2, i).Value Is Nothing Then
                    ElencoBIT_DATA(Sel_Elenco).Item(i).Commento = String.Empty
                Else
                    ElencoBIT_DATA(Sel_Elenco).Item(i).Commento = dgvEditorSimbolico.Item(2, i).Value.ToString
                End If
            Next
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frmSimbolicoBIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ResourcesLang(126)

        Me.Icon = My.Resources.ValriLin
        btnOK.Text = ResourcesLang(127)
        btnAnnulla.Text = ResourcesLang(26)
        lblData.Text = Sel_Elenco
        AggiornaDGV(True)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with address, symbol and comment. When FlgCaricaTmpEl is True, it first
    ''' points TmpElencoBitData at the selected list. On any error it shows the message and closes
    ''' the form.
    ''' </summary>
    Private Sub AggiornaDGV(ByVal FlgCaricaTmpEl As Boolean)

        Try
            dgvEditorSimbolico.Rows.Clear()
            dgvEditorSimbolico.Rows.Add()
            ' One added row plus 15 copies gives 16 rows, indexes 0 to 15, which is what every
            ' loop here expects.
            dgvEditorSimbolico.Rows.AddCopies(0, 15)

            dgvEditorSimbolico.Columns.Item(0).HeaderText = ResourcesLang(128)
            dgvEditorSimbolico.Columns.Item(1).HeaderText = ResourcesLang(28)
            dgvEditorSimbolico.Columns.Item(2).HeaderText = ResourcesLang(29)
            If FlgCaricaTmpEl = True Then
                TmpElencoBitData = New List(Of StrutturaOperandi)
                ' A List is a reference type, so TmpElencoBitData now refers to the same list
                ' stored in ElencoBIT_DATA. The list created on the line above is not kept.
                TmpElencoBitData = ElencoBIT_DATA(Sel_Elenco)
            End If

            For i As Integer = 0 To 15
                dgvEditorSimbolico.Item(0, i).Value = TmpElencoBitData.Item(i).Indirizzo
                dgvEditorSimbolico.Item(1, i).Value = TmpElencoBitData.Item(i).Simbolico
                dgvEditorSimbolico.Item(2, i).Value = TmpElencoBitData.Item(i).Commento
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Validates the edited row's symbol as soon as its edit ends. A duplicate shows a warning and
    ''' clears the symbol cell.
    ''' </summary>
    Private Sub dgvEditorSimbolico_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellEndEdit
        Dim TmpElenco As String
        Dim TempPosizione As Integer = e.RowIndex
        Dim i As Integer
        ' Rows with no address value are not checked.
        If dgvEditorSimbolico.Item(0, TempPosizione).Value Is Nothing Then
            Exit Sub
        End If
        ' Empty cells are set to String.Empty so the ToString calls below work on this row.
        If dgvEditorSimbolico.Item(1, TempPosizione).Value Is Nothing Then
            dgvEditorSimbolico.Item(1, TempPosizione).Value = String.Empty
        End If
        If dgvEditorSimbolico.Item(2, TempPosizione).Value Is Nothing Then
            dgvEditorSimbolico.Item(2, TempPosizione).Value = String.Empty
        End If

        If dgvEditorSimbolico.Item(1, TempPosizione).Value.ToString <> String.Empty Then
            'cerca i simbolici uguali nella stessa tabella 
            For i = 0 To 15
                ' Case-insensitive check against the other grid rows, so "Motor" and "MOTOR" count
                ' as the same symbol.
                If i <> TempPosizione AndAlso dgvEditorSimbolico.Item(1, i).Value.ToString.ToUpper = dgvEditorSimbolico.Item(1, TempPosizione).Value.ToString.ToUpper Then
                    MessageBox.Show(ResourcesLang(40), ResourcesLang(116), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgvEditorSimbolico.Item(1, TempPosizione).Value = String.Empty
                    Exit Sub
                End If
            Next
            'chiede tutte le tabelle per trovare i simbolici BIT_DATA uguali (compresa quella in cui siamo)
            For Each TmpElenco In ElencoBIT_DATA.Keys
                For i = 0 To 15
                    ' The saved entry of the row itself is skipped. In the current list, a match
                    ' at index i is ignored when the address text equals i. For example, editing
                    ' the row with address "3" ignores item 3 of Sel_Elenco. A match at item 5 of
                    ' another list is still rejected.
                    If dgvEditorSimbolico.Item(1, TempPosizione).Value IsNot Nothing AndAlso
                        (dgvEditorSimbolico.Item(1, TempPosizione).Value.ToString.ToUpper = ElencoBIT_DATA(TmpElenco).Item(i).Simbolico.ToUpper() And
                        (Sel_Elenco <> TmpElenco Or dgvEditorSimbolico.Item(0, TempPosizione).Value.ToString.ToUpper <> i.ToString)) Then
                        MessageBox.Show(ResourcesLang(40), ResourcesLang(116), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvEditorSimbolico.Item(1, TempPosizione).Value = String.Empty
                        Exit Sub
                    End If
                Next
            Next
        End If
    End Sub
End Class
