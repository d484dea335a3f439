Public Class frmOpzioniProgetto


    'BOTTONI

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim PLC_Tipo As Integer = -1

        'Salvo le impostazioni
        My.Settings.IP_Addr_0 = txtIPAddr0.Text
        My.Settings.IP_Addr_1 = txtIPAddr1.Text
        My.Settings.IP_Addr_2 = txtIPAddr2.Text
        My.Settings.IP_Addr_3 = txtIPAddr3.Text
        My.Settings.IP_Port = txtPorta.Text

        ' The model number comes from which button is checked; the radio Tag values are not read.
        ' The mapping must match the Select Case in Load.
        If rbStandard.Checked = True Then
            PLC_Tipo = 0
        ElseIf rbVersioneD.Checked = True Then
            PLC_Tipo = 1
        ElseIf rbMicro36109.Checked = True Then
            PLC_Tipo = 2
        ElseIf rbFujitsuM91.Checked = True Then
            PLC_Tipo = 3
        Else
            PLC_Tipo = 4
        End If

        ' Only a change of model or of the DATA option asks for confirmation. If the user answers
        ' No, these two settings keep their old values, but the address and port above are still
        ' saved below.
        If My.Settings.Plc <> PLC_Tipo OrElse My.Settings.NumDATA1024 <> chk1024DATA.Checked Then
            If MessageBox.Show(ResourcesLang(145), ResourcesLang(144), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                'SALVA VECCHIO ELENCO DEFAULT
                SalvaElencoDefault(False)

                My.Settings.NumDATA1024 = chk1024DATA.Checked

                My.Settings.Plc = PLC_Tipo

                'azzero operandi (in memoria) e ricarico elenco default
                InizializzaOperandi()
                'CARICA ELENCO DEFAULT
                CaricaElencoDefault()
            End If
        End If
        ' This runs whether or not the model change was confirmed.
        My.Settings.Save()

        'aggiorno la status strip
        AggiornaStatusStripMain()
        'Setto il valore di ritorno OK
        FlgOK = True
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        'Setto il valore di ritorno ANNULLA
        FlgOK = False
        Me.Close()
    End Sub

    'FORM OPERAZIONI

    Private Sub frmOpzioniProgetto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ValriLin

        'aggiorno link ctrl
        txtIPAddr0.Text = My.Settings.IP_Addr_0
        txtIPAddr1.Text = My.Settings.IP_Addr_1
        txtIPAddr2.Text = My.Settings.IP_Addr_2
        txtIPAddr3.Text = My.Settings.IP_Addr_3
        txtPorta.Text = My.Settings.IP_Port

        chk1024DATA.Checked = My.Settings.NumDATA1024

        ' Any stored value outside 0-3 shows CPU ARM, and pressing OK then writes it back as 4.
        Select Case My.Settings.Plc
            Case 0
                rbStandard.Checked = True
            Case 1
                rbVersioneD.Checked = True
            Case 2
                rbMicro36109.Checked = True
            Case 3
                rbFujitsuM91.Checked = True
            Case Else
                rbCPU_ARM.Checked = True
        End Select

        'Carico eventuali Traduzioni
        AggiornaTesti()

        'CARICO EVENT HANDLER CTRL
        SetupEventHandlers()
    End Sub

    Private Sub AggiornaTesti()
        Me.Text = ResourcesLang(102)
        btnAnnulla.Text = ResourcesLang(26) '--> Annulla
        GroupBoxRemote.Text = ResourcesLang(103)
        lblIPAddr.Text = ResourcesLang(104)
        lblPorta.Text = ResourcesLang(105)
        GroupBoxPLC.Text = ResourcesLang(106)
        rbVersioneD.Text = ResourcesLang(94) & " D"

    End Sub

    ''' <summary>
    ''' Handlers are attached after Load fills the fields, so the loaded values are not capped.
    ''' </summary>
    Private Sub SetupEventHandlers()
        'GESTIONE FOCUS E MOUSE CTRL
        AggiungiEventiTextBox(txtIPAddr0)
        AggiungiEventiTextBox(txtIPAddr1)
        AggiungiEventiTextBox(txtIPAddr2)
        AggiungiEventiTextBox(txtIPAddr3)
        AggiungiEventiTextBox(txtPorta)
    End Sub

    ' Funzione che aggiunge gli handler ai controlli TextBox
    Private Sub AggiungiEventiTextBox(Ctrl As Control)

        ' Selecting the whole text on focus and click makes a typed digit replace the field.
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click     'quando textbox riceve il focus
        AddHandler Ctrl.MouseClick, AddressOf Controls_GotFocus_Click   'quando si fa click col mouse sul textbox
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click        'quando si fa click sul textbox

        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged     'quando testo nel textbox cambia

        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown             'quando un tasto cade sul textbox

    End Sub

    'EVENTI

    'Sub che gestisce il click e il focus sui controlli textbox
    Private Sub Controls_GotFocus_Click(sender As Object, e As EventArgs)
        Dim CtrlText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        'SELEZIONO TUTTO TESTO  
        CtrlText.SelectAll()
    End Sub

    'Sub che gestisce le pressioni tasti sui controlli textbox
    Private Sub Controls_KeyDown(sender As Object, e As KeyEventArgs)
        'lascio passare CTRL+C e CTRL+V
        If e.Control = True And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then
            ' Pasted text bypasses the digit filter. Non-numeric text makes Convert.ToInt32 throw
            ' in TextChanged, and the error message is shown.
            Exit Sub
        End If

        'elimino ogni tasto premuto non compreso in determinati valori
        If e.Alt = True Or e.Control = True Or e.Shift = True Then
            ' Any modifier suppresses the key, including Shift with a digit.
            e.SuppressKeyPress = True
        End If

        'Permetto solo numeri
        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) Then
            'elimino ogni tasto premuto non compreso in determinati valori
            If e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete AndAlso e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End _
                AndAlso e.KeyCode <> Keys.Insert AndAlso e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    'Sub che gestisce la modifca del testo sui controlli textbox
    Private Sub Controls_TextChanged(sender As Object, e As EventArgs)
        Dim MaxValore As Long

        Dim CtrlText As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        Try
            ' An empty field is allowed and is saved as empty text.
            If CtrlText.Text = String.Empty Then
                Exit Sub
            End If

            ' The caps follow the digit count set by MaxLength (3 and 5), not address or port
            ' ranges.
            If CtrlText.Name = "txtPorta" Then
                MaxValore = 99999
            Else
                MaxValore = 999
            End If

            If CtrlText.Text <> String.Empty Then
                'controllo numero massimo
                If (Convert.ToInt32(CtrlText.Text)) > MaxValore Then
                    ' Setting Text raises TextChanged again. The capped value passes, so it stops
                    ' there.
                    CtrlText.Text = MaxValore.ToString
                End If
            End If

        Catch ex As Exception
            MaxValore = 0

            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
