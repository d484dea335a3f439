Imports System.Linq
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Edits a working copy of every operand (TmpElencoOperandi) and copies it into ElencoOperandi only
''' on Salva, so Esci leaves the operands unchanged.
''' </summary>
Public Class frmEditorSimbolico
    Dim OldSimbolico As String                      ' contiene il valore precedente all'editing
    ''' <summary>
    ''' Index-aligned with ElencoOperandi: entry n is a copy of ElencoOperandi(n). It is built once
    ''' by AggiornaDGV(True) and holds edits for every type, not only the one shown.
    ''' </summary>
    Dim TmpElencoOperandi As List(Of StrutturaOperandi)        ' elenco provvisorio operandi con sovrascritti eventuali modifiche utente

#Region "Pulsanti Principali"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' salva le variabili nel dgv nella griglia temporanea finale sulla tipologia selezionata
            SalvaDGV()

            ' sovrascrive il simbolico/commento solo se è cambiato
            For Cnt As Integer = 0 To ElencoOperandi.Count - 1
                ' Copies by position, which relies on TmpElencoOperandi having the same count and
                ' order as ElencoOperandi.
                ElencoOperandi(Cnt).Simbolico = TmpElencoOperandi(Cnt).Simbolico
                ElencoOperandi(Cnt).Commento = TmpElencoOperandi(Cnt).Commento
                ' IdSimbolico keeps the name upper-cased, matching the case-insensitive duplicate
                ' check.
                IdSimbolico(Cnt) = TmpElencoOperandi(Cnt).Simbolico.ToUpper
            Next

            ' salva la lista simbolici
            AggiornaSimbolici()

            ' messaggio a schermo (applicato)
            MessageBox.Show(ResourcesLang(87), ResourcesLang(116), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after an error too, so a failed save still closes the form.
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' chiude la finestra senza apportare
        FlgOnLoad = False
        Me.Close()
    End Sub
#End Region

#Region "Cerca Indirizzo"
    Private Sub btnCerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        Cerca_Indirizzo()
    End Sub

    Private Sub Cerca_Indirizzo()
        ' seleziona l'id passato e imposta la diplayedscrollfirst
        Try
            ' nasconde il messaggio di errore
            lblNonTrovato.Visible = False

            ' esci se il campo indirizzo è vuoto
            If txtCerca.Text = String.Empty Then Exit Sub

            ' aggiunge eventuali zeri iniziali (supporto per versioni 1.5 e 1.5 D)
            txtCerca.Text = txtCerca.Text.PadLeft(2, "0"c)

            Dim TrovoIndirizzo As Boolean = False

            For Indice As Integer = 0 To TmpElencoOperandi.Count - 1
                ' The combo item supplies the type and Separatore, and the box supplies the
                ' number, e.g. a typed "5" becomes "05" before matching. Longer input is not
                ' padded.
                If TmpElencoOperandi(Indice).Indirizzo = (cmbCerca.Text + txtCerca.Text.ToUpper) Then
                    Dim IndirizzoTrovato As KryptonCheckButton
                    For Each ItemCheckBox As Control In KryptonSplitContainerSimb.Panel2.Controls
                        If TypeOf ItemCheckBox Is KryptonCheckButton Then
                            IndirizzoTrovato = DirectCast(ItemCheckBox, KryptonCheckButton)
                            ' The text before Separatore must be the start of a button Tag. This
                            ' selects the type page that owns the address.
                            If IndirizzoTrovato.Tag.ToString.StartsWith(TmpElencoOperandi(Indice).Indirizzo.Substring(0, TmpElencoOperandi(Indice).Indirizzo.IndexOf(Separatore))) Then
                                ' seleziona il pulsante adeguato
                                IndirizzoTrovato.Checked = True
                                TrovoIndirizzo = True
                                ' Setting Checked in code does not raise Click, so the
                                ' save-then-reload done by Cambio_Tipo is repeated here.
                                SalvaDGV() : AggiornaDGV(False)
                                ' fa selezionare l'operando cercato e lo fa partire dalla prima riga
                                Dim IndiceScroll As Integer = CInt(TmpElencoOperandi(Indice).Indirizzo.Substring(TmpElencoOperandi(Indice).Indirizzo.IndexOf(Separatore) + 1))
                                ' Uses the number after Separatore as the row index, e.g. "05"
                                ' gives row 5. This assumes row n of the page holds address n.
                                dgvEditorSimbolico.FirstDisplayedScrollingRowIndex = IndiceScroll
                                ' Mono's grid keeps the index above without scrolling; a new
                                ' current cell brings the row on screen.
                                dgvEditorSimbolico.CurrentCell = dgvEditorSimbolico(0, IndiceScroll)
                                dgvEditorSimbolico(0, IndiceScroll).Selected = True
                                ' Clears the selection the reload leaves on the first row.
                                dgvEditorSimbolico(0, 0).Selected = False
                                Exit Sub
                            End If
                        End If
                    Next
                    ' A matching address with no matching type button ends the search without
                    ' showing lblNonTrovato.
                    Exit Sub
                End If
            Next

            ' messaggio di errore
            If Not TrovoIndirizzo Then
                lblNonTrovato.Visible = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub txtCerca_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCerca.KeyDown
        ' Lets Ctrl+C and Ctrl+V through before the modifier keys are suppressed below.
        If (e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then Exit Sub

        If e.Alt Or e.Control Or e.Shift Then e.SuppressKeyPress = True
        ' Enter is handled before the filter below suppresses it.
        If e.KeyCode = Keys.Enter Then Cerca_Indirizzo()
        ' Only top-row digits, keypad digits and editing or navigation keys reach the box.
        ' Everything else is swallowed.
        If e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                If e.KeyCode <> Keys.Back AndAlso _
                   e.KeyCode <> Keys.Delete AndAlso _
                   e.KeyCode <> Keys.Home AndAlso _
                   e.KeyCode <> Keys.End AndAlso _
                   e.KeyCode <> Keys.Insert AndAlso _
                   e.KeyCode <> Keys.Left AndAlso _
                   e.KeyCode <> Keys.Right Then e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub cmbCerca_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbCerca.KeyDown
        If e.KeyCode = Keys.Enter Then Cerca_Indirizzo()
    End Sub

#End Region

#Region "Form Load"
    Private Sub frmEditorSimbolico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' icona form
            Me.Icon = My.Resources.ValriLin

            ' imposta i testi delle traduzioni
            Me.Text = ResourcesLang(116)
            btnOK.Text = ResourcesLang(129)
            btnAnnulla.Text = ResourcesLang(0)
            btnCerca.Text = ResourcesLang(130)
            txtCerca.Text = String.Empty
            lblNonTrovato.Text = ResourcesLang(131)
            GroupBoxCerca.Text = ResourcesLang(90)

            ' aggiunge gli indirizzi da cercare
            cmbCerca.Items.Clear()
            ' The list is cleared first because the designer preloads unrelated items. DATA must
            ' be added first because SelectedIndex 0 picks it below.
            cmbCerca.Items.Add("DATA" + Separatore)
            cmbCerca.Items.Add("FLAG" + Separatore)
            If NumKEY > 0 Then cmbCerca.Items.Add("KEY" + Separatore)
            cmbCerca.Items.Add("SYS" + Separatore)
            If NumLED > 0 Then cmbCerca.Items.Add("LED" + Separatore)
            If NumINP + NumExpINP > 0 Then cmbCerca.Items.Add("INP" + Separatore)
            If NumOUT + NumExpOUT > 0 Then cmbCerca.Items.Add("OUT" + Separatore)
            If NumLED > 0 Then cmbCerca.Items.Add("BLINK" + Separatore)

            ' abilita o disabilita le tipologie variabili presenti/assenti nell'impianto
            chkKEY.Visible = IIf(NumKEY > 0, True, False)
            chkLED.Visible = IIf(NumLED > 0, True, False)
            chkBLINK.Visible = IIf(NumLED > 0, True, False)
            chkINPUT.Visible = IIf(NumINP + NumExpINP > 0, True, False)
            chkOUTPUT.Visible = IIf(NumOUT + NumExpOUT > 0, True, False)
            cmbCerca.Items.Add("TIM" + Separatore)
            cmbCerca.Items.Add("CNT" + Separatore)
            cmbCerca.Items.Add("FRZ" + Separatore)
            ' RTF is searchable only with Plc 3, while its button also shows with Plc 4.
            If My.Settings.Plc = 3 Then cmbCerca.Items.Add("RTF" + Separatore)
            chkRTF.Visible = IIf(My.Settings.Plc = 3 OrElse My.Settings.Plc = 4, True, False)
            chkTIM.Visible = True
            chkFRZ.Visible = True
            chkCNT.Visible = True

            ' setta lo stato del lucchetto dati simbolici modificabili
            chkBloccoSimbolici.Checked = Not My.Settings.Flg_Block_Simb
            chkBloccoSimbolici.Text = ResourcesLang(IIf(My.Settings.Flg_Block_Simb = True, 107, 108))

            ' rende editabile la griglia in caso di check
            My.Settings.Flg_Block_Simb = Not chkBloccoSimbolici.Checked
            My.Settings.Save()

            ' abilita/disabilita il pulsante ok (e quindi anche la modifica simbolici)
            btnOK.Enabled = Not My.Settings.Flg_Block_Simb
            dgvEditorSimbolico.Enabled = Not My.Settings.Flg_Block_Simb

            ' abilita/disabilita le nuove variabili del software
            If My.Settings.Plc = 4 Then cmbCerca.Items.Add("NVDATA" + Separatore)
            chkNVDATA.Visible = IIf(My.Settings.Plc = 4, True, False)

            ' seleziona come default la tipologia data
            chkDATA.Checked = True

            ' default cmb cerca
            cmbCerca.SelectedIndex = 0

            ' salva il set simbolici attuale prima di modificare
            SalvaSimboliciAttuali()

            ' aggiorna la griglia
            AggiornaDGV(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Finally
            ' Cleared even after an error, otherwise every later cell edit would skip the
            ' duplicate check.
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' FlgOnLoad stops the reload's cell writes from running the duplicate check. SalvaDGV must run
    ''' before AggiornaDGV because the grid still holds the previous type's rows.
    ''' </summary>
    Private Sub Cambio_Tipo(sender As Object, e As EventArgs) Handles chkTIM.Click, chkSYS.Click, _
        chkRTF.Click, chkOUTPUT.Click, chkKEY.Click, chkLED.Click, chkINPUT.Click, chkFLAG.Click, _
        chkFRZ.Click, chkDATA.Click, chkNVDATA.Click, chkCNT.Click, chkBLINK.Click

        ' quando cambia tipo, salva le modifiche e aggiorna la griglia con i nuovi dati
        FlgOnLoad = True
        SalvaDGV()
        AggiornaDGV(False)
        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' Writes each row back through IdOperandi, keyed by the address text, so the row order does
    ''' not matter.
    ''' </summary>
    Private Sub SalvaDGV()
        ' salva le variabili nel dgv nella griglia temporanea finale sulla tipologia selezionata
        For Cnt As Integer = 0 To dgvEditorSimbolico.RowCount - 1
            ' The first row with no address ends the save. Rows after it are treated as unfilled.
            If dgvEditorSimbolico(0, Cnt).Value Is Nothing Then Exit Sub
            ' se vuoto inserisce vuoto
            If dgvEditorSimbolico(1, Cnt).Value Is Nothing Then dgvEditorSimbolico(1, Cnt).Value = String.Empty
            If dgvEditorSimbolico(2, Cnt).Value Is Nothing Then dgvEditorSimbolico(2, Cnt).Value = String.Empty
            ' ricava l'id dalla cella indirizzo e appende il valore contenuto nelle celle (simbolico - commento)
            If dgvEditorSimbolico(1, Cnt).Value Is Nothing Then
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico(0, Cnt).Value.ToString)).Simbolico = String.Empty
            Else
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico(0, Cnt).Value.ToString)).Simbolico = dgvEditorSimbolico(1, Cnt).Value.ToString
            End If
            If dgvEditorSimbolico(2, Cnt).Value Is Nothing Then
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico(0, Cnt).Value.ToString)).Commento = String.Empty
            Else
                TmpElencoOperandi(IdOperandi(dgvEditorSimbolico(0, Cnt).Value.ToString)).Commento = dgvEditorSimbolico(2, Cnt).Value.ToString
            End If
        Next
    End Sub


    ''' <summary>
    ''' False reuses the existing working copy and keeps the user's unsaved edits across type
    ''' changes.
    ''' </summary>
    Private Sub AggiornaDGV(FlgCaricaTmpEl As Boolean)
        ' aggiorna la DGV in base alla tipologia selezionata
        Try
            FlgOnLoad = True
            dgvEditorSimbolico.Rows.Clear()

            Dim Indice As Integer                       ' numero di riga aggiunta

            ' visualizza/nasconde la tipologia variabili
            Select Case CheckSetSimbolici.CheckedButton.Tag.ToString
                Case "DATA" : dgvEditorSimbolico.Rows.Add(NumDATA)
                Case "FLAG" : dgvEditorSimbolico.Rows.Add(NumFLAG)
                Case "KEY" : dgvEditorSimbolico.Rows.Add(NumKEY)
                Case "SYS" : dgvEditorSimbolico.Rows.Add(NumSYS)
                Case "LED"
                    If NumLED > 0 Then dgvEditorSimbolico.Rows.Add(NumLED)
                Case "INP"
                    ' Leaves with an empty grid. Finally still clears FlgOnLoad.
                    If NumINP + NumExpINP = 0 Then Exit Sub
                    dgvEditorSimbolico.Rows.Add(NumINP + NumExpINP)
                Case "OUT"
                    If NumOUT + NumExpOUT = 0 Then Exit Sub
                    dgvEditorSimbolico.Rows.Add(NumOUT + NumExpOUT)
                ' Two rows per timer or counter, e.g. NumTIM = 8 gives 16 rows.
                Case "TIM" : dgvEditorSimbolico.Rows.Add(NumTIM * 2)
                Case "CNT" : dgvEditorSimbolico.Rows.Add(NumCNT * 2)
                Case "BLINK"
                    If NumLED > 0 Then dgvEditorSimbolico.Rows.Add(NumLED)
                Case "FRZ" : dgvEditorSimbolico.Rows.Add(NumFRZ)
                Case "RTF" : dgvEditorSimbolico.Rows.Add(NumRTF)
                Case "NVDATA" : dgvEditorSimbolico.Rows.Add(NumNVDATA)
            End Select

            ' rinomina i nomi delle colonne
            dgvEditorSimbolico.Columns(0).HeaderText = ResourcesLang(27)
            dgvEditorSimbolico.Columns(1).HeaderText = ResourcesLang(28)
            dgvEditorSimbolico.Columns(2).HeaderText = ResourcesLang(29)
            dgvEditorSimbolico.Columns(3).HeaderText = ResourcesLang(126)
            dgvEditorSimbolico.Columns(4).HeaderText = ResourcesLang(132)

            ' rende visibile o meno le colonne descrittive a seconda della tipologia selezionata
            If CheckSetSimbolici.CheckedButton.Tag.ToString <> "DATA" Then
                dgvEditorSimbolico.Columns(3).Visible = False
                dgvEditorSimbolico.Columns(4).Visible = False
            Else
                dgvEditorSimbolico.Columns(3).Visible = True
                dgvEditorSimbolico.Columns(4).Visible = True
            End If

            ' se viene aperta si crea una temp della lista
            If FlgCaricaTmpEl Then
                ' Only on first load. A later True would discard all unsaved edits.
                TmpElencoOperandi = New List(Of StrutturaOperandi)
                TmpElencoOperandi.Clear()
                For Cnt As Integer = 0 To ElencoOperandi.Count - 1
                    TmpElencoOperandi.Add(New StrutturaOperandi)
                    TmpElencoOperandi(Cnt).Indirizzo = ElencoOperandi(Cnt).Indirizzo
                    TmpElencoOperandi(Cnt).Simbolico = ElencoOperandi(Cnt).Simbolico
                    TmpElencoOperandi(Cnt).Commento = ElencoOperandi(Cnt).Commento
                Next
            End If

            ' carico le risorse in base alla tipologia selezionata
            Indice = 0
            For Cnt As Integer = 0 To ElencoOperandi.Count - 1
                ' The CNT page also takes addresses starting with "COUNTER", besides those
                ' starting with the tag.
                If (CheckSetSimbolici.CheckedButton.Tag.ToString = "CNT" And TmpElencoOperandi(Cnt).Indirizzo.StartsWith("COUNTER")) Or _
                    TmpElencoOperandi(Cnt).Indirizzo.StartsWith(CheckSetSimbolici.CheckedButton.Tag.ToString) Then

                    ' This assumes the matching operands do not outnumber the rows added above. An
                    ' extra one throws, and the catch closes the form.
                    dgvEditorSimbolico(0, Indice).Value = TmpElencoOperandi(Cnt).Indirizzo
                    dgvEditorSimbolico(1, Indice).Value = TmpElencoOperandi(Cnt).Simbolico
                    dgvEditorSimbolico(2, Indice).Value = TmpElencoOperandi(Cnt).Commento

                    If CheckSetSimbolici.CheckedButton.Tag.ToString = "DATA" Then
                        If ElencoBIT_DATA.ContainsKey(TmpElencoOperandi(Cnt).Indirizzo) Then
                            ' Green marks a DATA word that already has a bit-name list.
                            dgvEditorSimbolico.Rows(Indice).DefaultCellStyle.BackColor = Color.PaleGreen
                            dgvEditorSimbolico(3, Indice).Value = ResourcesLang(133)
                        Else
                            dgvEditorSimbolico(3, Indice).Value = ResourcesLang(59)
                        End If
                    End If

                    ' aggiunge il testo aggiungi/rimuovi bit
                    dgvEditorSimbolico(4, Indice).Value = ResourcesLang(132)

                    Indice += 1
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        Finally
            FlgOnLoad = False
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the column 1 name so a duplicate can be reverted to it.
    ''' </summary>
    Private Sub dgvEditorSimbolico_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvEditorSimbolico.CellBeginEdit
        ' memorizzo il valore precedente
        OldSimbolico = dgvEditorSimbolico(1, e.RowIndex).Value.ToString
    End Sub

    Private Sub dgvEditorSimbolico_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellClick

        ' evita le celle inesistenti al cambio tipo operando
        If e.RowIndex < 0 OrElse dgvEditorSimbolico.Rows.Count < dgvEditorSimbolico.CurrentCellAddress.Y Then Exit Sub

        ' salva l'id dell'operando di riferimento
        Dim IdOp As String = dgvEditorSimbolico(0, dgvEditorSimbolico.CurrentCellAddress.Y).Value.ToString

        ' aggiunge/rimuove indirizzo bit lista operando
        If dgvEditorSimbolico.CurrentCellAddress.X = 3 Then
            ' Toggles the bit list, with confirmation. Removal calls AggiornaSimbolici at once,
            ' but an addition does not call it here.
            If ElencoBIT_DATA.ContainsKey(IdOp) Then

                ' togliere indirizzo
                If MessageBox.Show(ResourcesLang(135) + " " + IdOp + " ?", ResourcesLang(28) + " BIT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ElencoBIT_DATA.Remove(IdOp)
                    AggiornaSimbolici()
                End If
            Else
                ' aggiungere indirizzo
                If MessageBox.Show(ResourcesLang(134) + " " + IdOp + " ?", ResourcesLang(28) + " BIT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' One entry per bit of a 16-bit word, with Indirizzo "0" to "15".
                    ElencoBIT_DATA.Add(IdOp, New List(Of StrutturaOperandi))
                    For Bit As Integer = 0 To 15
                        ElencoBIT_DATA(IdOp).Add(New StrutturaOperandi)
                        ElencoBIT_DATA(IdOp)(Bit).Indirizzo = CStr(Bit)
                    Next
                End If
            End If
        End If

        ' visualizza lista bit
        If dgvEditorSimbolico.CurrentCellAddress.X = 4 Then
            If Not ElencoBIT_DATA.ContainsKey(IdOp) Then
                ' bit non inserito
                MessageBox.Show(ResourcesLang(136), ResourcesLang(116), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' visualizza
                Sel_Elenco = IdOp
                frmSimbolicoBIT.ShowDialog()
            End If
        End If

        ' aggiusta la griglia per renderla visibile dopo l'aggiunta o la rimozione
        If dgvEditorSimbolico.CurrentCellAddress.X = 3 Or dgvEditorSimbolico.CurrentCellAddress.X = 4 Then
            dgvEditorSimbolico(1, e.RowIndex).Selected = True
            ' The reload clears all rows and resets scrolling, so the position is saved and
            ' restored around it.
            Dim ScrollFirstRow As Integer = dgvEditorSimbolico.FirstDisplayedScrollingRowIndex
            Dim ScrollFirstColumn As Integer = dgvEditorSimbolico.FirstDisplayedScrollingColumnIndex
            AggiornaDGV(False)
            dgvEditorSimbolico.FirstDisplayedScrollingRowIndex = ScrollFirstRow
            dgvEditorSimbolico.FirstDisplayedScrollingColumnIndex = ScrollFirstColumn
        End If
    End Sub

    Private Sub dgvEditorSimbolico_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvEditorSimbolico.KeyDown
        ' incolla il contenuto della clipboard euristicamente
        If e.Control And e.KeyCode = Keys.V Then
            Dim MyClipboard As String = Clipboard.GetText()
            ' esce se il contenuto della clipboard è vuoto
            If MyClipboard = String.Empty Then Exit Sub
            ' esce se non ci sono celle evidenziate
            If dgvEditorSimbolico.SelectedCells.Count <= 0 Then Exit Sub
            ' Mono's grid takes Ctrl+V as a key that starts an edit, which would paste the whole
            ' text into the first cell: that edit is dropped before the paste below.
            dgvEditorSimbolico.CancelEdit() : dgvEditorSimbolico.EndEdit()

            ' Tabs and line breaks all act as separators. Each non-empty piece goes one row
            ' further down the same column. E.g. "A" tab "B" CR LF "C" fills three consecutive
            ' rows with A, B, C, because the empty pieces are skipped.
            Dim delims() As Char = {Chr(9), Chr(10), Chr(13)}
            Dim pulitura() As String = MyClipboard.Split(delims)

            ' incremento della riga
            Dim RigaRow As Integer = 0

            For Z = 0 To pulitura.Count - 1

                ' scarta CR o altro carattere inutile
                If pulitura(Z) <> Chr(10) And pulitura(Z) <> Chr(13) And pulitura(Z) <> String.Empty Then

                    ' ottiene la prima cella selezionata
                    Dim FirstCellSelected As DataGridViewCell = dgvEditorSimbolico.SelectedCells(0)

                    ' esce se l'indirizzo dovesse superare il limite massimo
                    If FirstCellSelected.RowIndex + RigaRow > dgvEditorSimbolico.RowCount - 1 Then Exit For

                    ' esce se la cella non è un simbolico o un commento
                    If FirstCellSelected.ColumnIndex <> 1 And FirstCellSelected.ColumnIndex <> 2 Then Exit For

                    ' salva il precedente dato
                    OldSimbolico = dgvEditorSimbolico(FirstCellSelected.ColumnIndex, FirstCellSelected.RowIndex + RigaRow).Value.ToString

                    ' cella al valore
                    dgvEditorSimbolico(FirstCellSelected.ColumnIndex, FirstCellSelected.RowIndex + RigaRow).Value = pulitura(Z)

                    ' incremento della riga post inserimento
                    RigaRow += 1

                    FirstCellSelected = Nothing

                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' The setting is saved immediately, so the lock state persists even if the form is left with
    ''' Esci.
    ''' </summary>
    Private Sub chkBloccoSimbolici_CheckedChanged(sender As Object, e As EventArgs) Handles chkBloccoSimbolici.CheckedChanged
        ' aggiorna il testo del lucchetto dati simbolici modificabili
        chkBloccoSimbolici.Text = ResourcesLang(IIf(chkBloccoSimbolici.Checked = False, 107, 108))

        ' rende editabile la griglia in caso di check
        My.Settings.Flg_Block_Simb = Not chkBloccoSimbolici.Checked
        My.Settings.Save()

        ' abilita/disabilita il pulsante ok (e quindi anche la modifica simbolici)
        btnOK.Enabled = Not My.Settings.Flg_Block_Simb
        dgvEditorSimbolico.Enabled = Not My.Settings.Flg_Block_Simb
    End Sub

    Private Sub dgvEditorSimbolico_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellEndEdit
        ' Both CellEndEdit and CellValueChanged call the check. The FlgOnLoad guard keeps a single
        ' edit from re-entering it.
        ControllaValoreUnivoco(e)
    End Sub

    Private Sub dgvEditorSimbolico_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEditorSimbolico.CellValueChanged
        ControllaValoreUnivoco(e)
    End Sub

    Private Sub ControllaValoreUnivoco(e As DataGridViewCellEventArgs)

        If FlgOnLoad = True Then Exit Sub
        ' blocca valori negativi
        If e.RowIndex < 0 Then Exit Sub
        ' all'apertura del form temporanea null esce
        If TmpElencoOperandi Is Nothing Then Exit Sub

        ' Set so the writes below, including the revert and SalvaDGV, do not raise the check
        ' again.
        FlgOnLoad = True

        If dgvEditorSimbolico(0, e.RowIndex).Value Is Nothing Then FlgOnLoad = False : Exit Sub

        ' se vuoto inserisce vuoto
        If dgvEditorSimbolico(1, e.RowIndex).Value Is Nothing Then dgvEditorSimbolico(1, e.RowIndex).Value = String.Empty
        If dgvEditorSimbolico(2, e.RowIndex).Value Is Nothing Then dgvEditorSimbolico(2, e.RowIndex).Value = String.Empty

        ' evita quelli vuoti
        If dgvEditorSimbolico(1, e.RowIndex).Value.ToString <> String.Empty Then

            For Cnt As Integer = 0 To TmpElencoOperandi.Count - 1

                ' The match ignores case and looks across all types in the working copy. The row's
                ' own address is skipped, so an unchanged name is not a duplicate.
                If dgvEditorSimbolico(1, e.RowIndex).Value.ToString.ToUpper = TmpElencoOperandi(Cnt).Simbolico.ToUpper Then
                    If dgvEditorSimbolico(0, e.RowIndex).Value.ToString.ToUpper <> TmpElencoOperandi(Cnt).Indirizzo.ToUpper Then
                        ' messaggio di simbolico duplicato
                        MessageBox.Show(ResourcesLang(40), ResourcesLang(116), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgvEditorSimbolico(1, e.RowIndex).Value = OldSimbolico
                        Exit For
                    End If
                End If
            Next
        End If

        ' salva le variabili nel dgv nella griglia temporanea finale sulla tipologia selezionata
        SalvaDGV()

        FlgOnLoad = False
    End Sub

#End Region

End Class
