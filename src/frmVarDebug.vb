''' <summary>
''' Edits one debug watch entry, ElencoDebug(IdWrite), by letting the user pick an operand area and
''' number, a display type and a width, and by showing or editing the symbol and comment stored for
''' that operand in ElencoOperandi. Loading splits the stored address into area and number, and OK
''' joins them back with Separatore. The address box and the symbol box look each other up through
''' IdOperandi and IdSimbolico. FlgChangeInd and FlgChangeSim stop each box's TextChanged handler
''' from reacting while the other box fills it in. A symbol rename sets FlgChangeSimb, and both OK
''' and Cancel then call AggiornaSimbolici, so a rename survives even when the entry edit is
''' cancelled.
''' </summary>
Public Class frmVarDebug
    ''' <summary>
    ''' When True, Controls_TextChanged returns before any range clamping.
    ''' </summary>
    Dim FlgLoad As Boolean
    ''' <summary>
    ''' True while the address side is filling the symbol and comment boxes, so
    ''' txtSimbolico_TextChanged ignores those writes.
    ''' </summary>
    Dim FlgChangeInd As Boolean
    ''' <summary>
    ''' True while txtSimbolico_TextChanged fills the address box, so txtIndirizzoVar_TextChanged
    ''' does not clear the symbol being resolved.
    ''' </summary>
    Dim FlgChangeSim As Boolean

#Region " Pulsanti Principali "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SalvaVariabile()
        ' Symbol renames are already written into ElencoOperandi by btnScriviSimb_Click, so only
        ' the refresh is left to do here.
        If FlgChangeSimb Then AggiornaSimbolici()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Cancel discards only the entry edit: a symbol renamed in this session is still
        ' propagated.
        If FlgChangeSimb Then AggiornaSimbolici()
        Me.Close()
    End Sub

    Private Sub frmVarDebug_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Escape  ' indica il tasto ESC
                ' ESC and Enter reuse the button handlers, so keyboard and mouse follow the same
                ' save or discard path.
                btnAnnulla_Click(sender, e)
            Case Windows.Forms.Keys.Enter  ' indica il tasto INVIO
                btnOK_Click(sender, e)
            Case Is = Windows.Forms.Keys.F4
                ' F4 to F6 act only while the matching button is enabled, so the shortcuts cannot
                ' bypass a disabled button.
                If btnScriviSimb.Enabled Then
                    btnScriviSimb_Click(sender, e)
                End If
            Case Is = Windows.Forms.Keys.F5
                If btnSalvaComm.Enabled Then
                    btnSalvaComm_Click(sender, e)
                End If
            Case Is = Windows.Forms.Keys.F6
                If btnSfogliaData.Enabled Then
                    btnSfogliaData_Click(sender, e)
                End If
        End Select
    End Sub

#End Region

    Private Sub frmVarDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset before anything can rename a symbol, so a rename from an earlier opening does not
        ' trigger AggiornaSimbolici again.
        FlgChangeSimb = False
        Me.Icon = My.Resources.ValriLin

        ' Only the address number box gets the digit filter, select-on-focus and range clamp
        ' handlers.
        AggiungiEventiTextBox(Me.txtIndirizzoVar)

        ' Called before any edit, so it works on the symbols as they stand when the form opens.
        SalvaSimboliciAttuali()

        AggiornaTestiVariabile()

        ' Runs last, after the handlers are attached, so filling the controls already goes through
        ' the lookups and the clamp.
        CaricaVariabile()

    End Sub

    Private Sub AggiornaTestiVariabile()

        Me.Text = "DEBUG : " & ResourcesLang(23)
        lblTipoVar.Text = ResourcesLang(24) & " :"
        lblTestoHTML.Text = ResourcesLang(25)
        lblTestoHTML.Visible = False
        txtTestoHTML.Visible = False
        btnAnnulla.Text = ResourcesLang(26) & " [ESC]"
        lblIndirizzoVar.Text = ResourcesLang(27) & " :"
        lblSimbolico.Text = ResourcesLang(28) & " :"
        lblCommento.Text = ResourcesLang(29) & " :"

        btnSfogliaData.Text = ResourcesLang(30) & " [F6]"
        btnScriviSimb.Text = ResourcesLang(31) & " [F4]"
        btnSalvaComm.Text = ResourcesLang(32) & " [F5]"

        lblDimensione.Text = ResourcesLang(33) & " :"

        lblInfoVar.Text = ResourcesLang(34)

    End Sub

    Private Sub CaricaVariabile()
        Dim VariabTMP As StrutturaVarDebug

        ' IdWrite selects which entry of ElencoDebug this form edits, and SalvaVariabile writes
        ' back to the same index.
        VariabTMP = ElencoDebug(IdWrite)
        With VariabTMP
            cmbIndirizzoVar.Items.Clear()
            cmbIndirizzoVar.Items.Add("DATA")
            cmbIndirizzoVar.Items.Add("TIMER")
            cmbIndirizzoVar.Items.Add("COUNTER")
            cmbIndirizzoVar.Items.Add("FLAG")
            cmbIndirizzoVar.Items.Add("INP")
            cmbIndirizzoVar.Items.Add("OUT")
            cmbIndirizzoVar.Items.Add("SYS")
            cmbIndirizzoVar.Items.Add("RTF")
            ' IndexOf greater than 0 means a separator exists after at least one area character.
            ' For example, DATA, the separator and 05 fill the combo with DATA and the box with
            ' 05. Without a separator, or with one at position 0, the whole string goes to the
            ' combo and the number defaults to 00.
            If .Indirizzo.IndexOf(Separatore) > 0 Then
                ' The combo is set before the number because selecting an area raises
                ' SelectedIndexChanged, which resets the number to 00. Setting the number second
                ' overwrites that reset.
                cmbIndirizzoVar.Text = .Indirizzo.Substring(0, .Indirizzo.IndexOf(Separatore))
                txtIndirizzoVar.Text = .Indirizzo.Substring(.Indirizzo.IndexOf(Separatore) + 1)
            Else
                cmbIndirizzoVar.Text = .Indirizzo
                txtIndirizzoVar.Text = "00"
            End If


            cmbTipoVar.Items.Clear()
            cmbTipoVar.Items.Add("WORD")
            cmbTipoVar.Items.Add("WORD_0")
            cmbTipoVar.Items.Add("INT")
            cmbTipoVar.Items.Add("INT_0")
            cmbTipoVar.Items.Add("HEXA")
            cmbTipoVar.Items.Add("BIN")
            cmbTipoVar.Items.Add("TIMER")
            cmbTipoVar.Items.Add("STRING")
            ' The items are added before Text is assigned, so a stored type that matches a list
            ' entry selects it.
            cmbTipoVar.Text = .Tipo

            cmbDimensione.Items.Clear()
            cmbDimensione.Items.Add("WORD_WIDE")
            cmbDimensione.Items.Add("LONG_WIDE")
            cmbDimensione.Items.Add("FLOAT_WIDE")
            cmbDimensione.Text = .Dimensione

        End With
        VariabTMP = Nothing

        lblInfoVar.Visible = False

    End Sub

    Private Sub SalvaVariabile()
        Dim VariabTMP As StrutturaVarDebug
        VariabTMP = ElencoDebug(IdWrite)
        With VariabTMP
            ' Pads a one-digit or empty number to two digits: 5 becomes 05 and empty becomes 00.
            ' This matches the two-digit form used by CaricaVariabile and the LostFocus handler.
            If Me.txtIndirizzoVar.Text.Length < 2 Then
                Me.txtIndirizzoVar.Text = txtIndirizzoVar.Text.PadLeft(2, "0"c)
            End If
            ' Rebuilds the address as area, Separatore and number, the same layout CaricaVariabile
            ' splits apart.
            .Indirizzo = cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text
            .Tipo = cmbTipoVar.Text
            .Dimensione = cmbDimensione.Text
        End With
        VariabTMP = Nothing
    End Sub

#Region " Eventi Cambiamento "

    Private Sub cmbIndirizzoVar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIndirizzoVar.SelectedIndexChanged
        FlgChangeInd = True

        ' Changing the area restarts at number 00, because the previous number may be outside the
        ' new area's range.
        Me.txtIndirizzoVar.Text = "00"

        ' The key is area, Separatore and number, which is the same format used everywhere
        ' IdOperandi is queried in this form.
        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text) Then
            Me.txtSimbolico.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text)).Simbolico
        End If

        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text) Then
            Me.txtCommento.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text)).Commento
        End If

        ShowLabelVarExt()

        FlgChangeInd = False
    End Sub


    Private Sub txtIndirizzoVar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndirizzoVar.TextChanged
        ' Skips the lookup while txtSimbolico_TextChanged is writing the address that matches a
        ' typed symbol.
        If FlgChangeSim Then Exit Sub
        FlgChangeInd = True

        ' Both boxes are cleared first, so an address with no entry in IdOperandi shows no stale
        ' symbol or comment.
        Me.txtSimbolico.Text = String.Empty
        Me.txtCommento.Text = String.Empty

        If IdOperandi.ContainsKey(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text) Then
            Me.txtSimbolico.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text)).Simbolico
            Me.txtCommento.Text = ElencoOperandi(IdOperandi.Item(cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text)).Commento
        End If

        ShowLabelVarExt()

        FlgChangeInd = False
    End Sub

    Private Sub ShowLabelVarExt()
        ' Always hides lblVarExt, whatever the address is.
        Me.lblVarExt.Visible = False
    End Sub

    Private Sub txtSimbolico_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSimbolico.TextChanged
        If FlgChangeInd Then Exit Sub
        FlgChangeSim = True

        ' Typing a symbol clears the address first. The address stays empty if the symbol is
        ' unknown or belongs to a disallowed area.
        Me.txtIndirizzoVar.Text = String.Empty
        Me.txtCommento.Text = String.Empty

        If Me.txtSimbolico.Text <> String.Empty Then
            ' IdSimbolico stores symbols in upper case, so the typed text is upper-cased to match
            ' regardless of how it was entered.
            If IdSimbolico.ContainsValue(Me.txtSimbolico.Text.ToUpper) Then
                ' The position in IdSimbolico.Values is used directly as the ElencoOperandi index,
                ' so both collections must keep their entries in the same order.
                Dim ObjSimb As Integer = Array.IndexOf(IdSimbolico.Values.ToArray, Me.txtSimbolico.Text.ToUpper)
                Dim Tipo As String = ElencoOperandi(ObjSimb).Indirizzo.Substring(0, ElencoOperandi(ObjSimb).Indirizzo.IndexOf(Separatore))
                ' Only DATA, TIMER and COUNTER operands can be watched here. Any other area shows
                ' a warning and leaves the address empty.
                If (Tipo <> "DATA") And (Tipo <> "TIMER") And (Tipo <> "COUNTER") Then
                    MessageBox.Show(ResourcesLang(35) & vbCrLf & "DATA, TIMER, COUNTER!",
                                    ResourcesLang(28), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    cmbIndirizzoVar.Text = Tipo
                    txtIndirizzoVar.Text = ElencoOperandi(ObjSimb).Indirizzo.Substring(ElencoOperandi(ObjSimb).Indirizzo.IndexOf(Separatore) + 1)

                    txtSimbolico.Text = ElencoOperandi(ObjSimb).Simbolico
                    txtCommento.Text = ElencoOperandi(ObjSimb).Commento
                End If
            End If
        End If

        FlgChangeSim = False

    End Sub

#End Region

#Region " Gestione Elenco e Cerca "

    Private Sub btnSfogliaData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfogliaData.Click
        ' ObjElenco, IdElenco and Sel_Elenco are shared state that frmElenco reads. Sel_Elenco
        ' starts at the current address so the list can open on it.
        ObjElenco = 0
        IdElenco = Me.cmbIndirizzoVar.Text
        frmElenco.SelezionaTipoDati(False)
        Sel_Elenco = Me.cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text.ToUpper
        frmElenco.Text = ResourcesLang(36)
        frmElenco.ShowDialog()
        ' FlgOK, Sel_Elenco and Simb_Elenco come back from the modal list. The result is applied
        ' only when the chosen key exists in IdOperandi.
        If FlgOK = True And IdOperandi.ContainsKey(Sel_Elenco) Then
            Me.txtIndirizzoVar.Text = Sel_Elenco.Substring(Sel_Elenco.IndexOf(Separatore) + 1)
            Me.txtSimbolico.Text = Simb_Elenco
            Me.txtCommento.Text = ElencoOperandi(IdOperandi(Sel_Elenco)).Commento
        End If
    End Sub

    Private Sub btnScriviSimb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriviSimb.Click
        Dim IdInd As String = Me.cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text
        ' Keys in IdOperandi are upper case, so the typed area and number are upper-cased before
        ' the lookup.
        If Not IdOperandi.ContainsKey(IdInd.ToUpper) Or IdInd = String.Empty Then
            MessageBox.Show(ResourcesLang(37), ResourcesLang(39), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' When the Flg_Block_Simb setting is on, symbol editing is refused after the address
        ' check.
        If My.Settings.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(109), ResourcesLang(107), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim Risp As String
        ' frmRichiesta is a shared prompt dialog: its title, question, preset answer and limit are
        ' set before ShowDialog, and the answer is read back from Risposta.
        ImgBackRichiesta = 1
        frmRichiesta.Text = ResourcesLang(31)
        frmRichiesta.lblRichiesta.Text = ResourcesLang(38) & " [ " & IdInd & " ] "
        frmRichiesta.txtRisposta.Text = ElencoOperandi(IdOperandi.Item(IdInd.ToUpper)).Simbolico

        frmRichiesta.txtRisposta.MaxLength = 12
        frmRichiesta.ShowDialog()
        Risp = Risposta
        ' Truncates to 12 characters, the same limit as MaxLength, in case Risposta comes back
        ' longer.
        If Risp.Length > 12 Then
            Risp = Risp.Substring(0, 12)
        End If

        ' CheckSimbolico gets the new name together with its own address. A rejected name leaves
        ' ElencoOperandi and IdSimbolico unchanged.
        If Not CheckSimbolico(Risp, IdInd.ToUpper) Then
            MessageBox.Show(ResourcesLang(40), ResourcesLang(31), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Risp = String.Empty
        Else
            ElencoOperandi(IdOperandi(IdInd.ToUpper)).Simbolico = Risp
            ' The upper-case copy goes into IdSimbolico, which is the form
            ' txtSimbolico_TextChanged searches.
            IdSimbolico(IdOperandi(IdInd.ToUpper)) = Risp.ToUpper

            Me.txtSimbolico.Text = Risp
            ' Marks that a rename happened, so OK and Cancel both call AggiornaSimbolici.
            FlgChangeSimb = True
        End If

    End Sub

    Private Sub btnSalvaComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaComm.Click
        Dim IdInd As String = Me.cmbIndirizzoVar.Text & Separatore & Me.txtIndirizzoVar.Text
        If Not IdOperandi.ContainsKey(IdInd.ToUpper) Or IdInd = String.Empty Then
            MessageBox.Show(ResourcesLang(37), ResourcesLang(39), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The comment is written only after the user confirms the address and text with Yes. It
        ' does not set FlgChangeSimb.
        If MessageBox.Show(ResourcesLang(41) & " " & IdInd.ToUpper & " ?" & vbCrLf &
                    "[" & Me.txtCommento.Text & "]",
                    ResourcesLang(32), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ElencoOperandi(IdOperandi.Item(IdInd.ToUpper)).Commento = Me.txtCommento.Text
        End If
    End Sub

    Private Sub txtIndirizzoVar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoVar.LostFocus
        Dim MyObj As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Pads only a single character: 7 becomes 07, while empty text and longer text stay as
        ' they are.
        If MyObj.Text.Length = 1 Then
            MyObj.Text = "0" & MyObj.Text
        End If
    End Sub

#End Region

#Region " Gestione TextBox Eventi "

    ' ***********************************************************************
    ' Funzione per assegnare gli eventi fissi ai controlli class TEXTBOX
    ' ***********************************************************************
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        ' GotFocus and Click share one handler, so clicking into a box that already has focus
        ' selects its text again.
        AddHandler Ctrl.GotFocus, New EventHandler(AddressOf Controls_GotFocus_Click)
        AddHandler Ctrl.Click, New EventHandler(AddressOf Controls_GotFocus_Click)
        AddHandler Ctrl.TextChanged, New EventHandler(AddressOf Controls_TextChanged)
        AddHandler Ctrl.KeyDown, New KeyEventHandler(AddressOf Controls_KeyDown)

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyControl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        ' Selecting all lets a typed digit replace the whole number instead of being appended to
        ' it.
        MyControl?.SelectAll()
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass before the digit filter. Pasted text is clamped by
        ' Controls_TextChanged only when it is a whole number.
        If (e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then
            Exit Sub
        End If

        ' Other Alt or Ctrl combinations are swallowed, so shortcuts cannot insert text into the
        ' number.
        If e.Alt Or e.Control Then
            e.SuppressKeyPress = True
        End If

        ' Allows top-row and numpad digits and a few editing and navigation keys; every other key
        ' press is suppressed.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) Then
            If (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) Then
                If (e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Delete And e.KeyCode <> Keys.Home And
                e.KeyCode <> Keys.End And e.KeyCode <> Keys.Insert And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Right) Then
                    e.SuppressKeyPress = True
                End If
            End If
        End If
    End Sub

    Private Sub Controls_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim MyControl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        ' The text is captured here, so the clamp in Finally tests the value as typed, even if the
        ' Try block replaces empty text with 0.
        Dim MyText As String = MyControl.Text

        If FlgLoad Then Exit Sub

        Dim MinValore As Long
        Dim MaxValore As Long

        Try
            If MyControl.Name <> "txtIndirizzoVar" And MyControl.Text = String.Empty Then
                MyControl.Text = "0"
            End If

            MinValore = 0

            Select Case MyControl.Name
                Case "txtIndirizzoVar"
                    ' With My.Settings.Plc at 0, every area allows up to 65535. Otherwise the
                    ' limit is the area's count minus 1: for example, a TIMER count of 64 gives a
                    ' maximum of 63, so typing 70 becomes 63.
                    If My.Settings.Plc = 0 Then
                        MaxValore = 65535
                    Else
                        Select Case cmbIndirizzoVar.Text
                            Case "DATA"
                                MaxValore = NumDATA - 1
                            Case "TIMER"
                                MaxValore = NumTIM - 1
                            Case "COUNTER"
                                MaxValore = NumCNT - 1
                            Case "FLAG"
                                MaxValore = NumFLAG - 1
                            Case "INP"
                                MaxValore = NumINP - 1
                            Case "OUT"
                                MaxValore = NumOUT - 1
                            Case "SYS"
                                MaxValore = NumSYS - 1
                            Case "RTF"
                                MaxValore = NumRTF - 1
                            Case Else
                                ' An area name outside the known list gets a limit of 256.
                                MaxValore = 256
                        End Select
                    End If
                Case Else
                    MaxValore = 65535
            End Select
        Catch ex As Exception
            ' After an error the maximum falls to 0, so any positive number is clamped to 0.
            MaxValore = 0
            MessageBox.Show(ex.Message, ResourcesLang(22),
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Only text that parses as a whole number is clamped. Empty or non-numeric text is
            ' left as it is.
            If Long.TryParse(MyText, Nothing) Then
                If Convert.ToInt64(MyText) < MinValore Then
                    ' Values below the minimum become 00, which matches the two-digit form.
                    MyControl.Text = MinValore.ToString.PadLeft(2, "0"c)
                End If
                If Convert.ToInt64(MyText) > MaxValore Then
                    ' Writing the clamped text raises TextChanged again, but the new value is
                    ' within range, so the second pass changes nothing.
                    MyControl.Text = MaxValore.ToString
                End If
            End If
        End Try

    End Sub


#End Region

End Class
