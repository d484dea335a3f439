' Handles the main form's debug settings panel and part of its file menu: write speed, PLC
' address, log checkbox, which variables are watched, memory area, value width, and the menu
' commands for symbols, date and time, Ethernet dialogs, factory reset and debug-list files. The
' watched variables live in ElencoDebug, and TmpElencoDebug keeps the user's own list while a
' fixed list is shown. Flg_Memory and Flg_Dimension record the current area and width so that each
' handler acts only on a real change. Handlers that rebuild the list read FlgStartDebug, call
' SpegniDebugger, rebuild with FlgOnLoad raised, then join ThreadTx and call
' frmDebug.AccendiDebugger only if the flag had been set.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports ValriLin.Funzioni_Programma
Imports ValriLin.Variabili_Costanti

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub txtVelocitaScrittura_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtVelocitaScrittura.TextChanged
        ' While WorkDirectory is unset, the text is neither validated nor stored.
        If WorkDirectory Is Nothing Then Exit Sub
        ' Setting Text inside its own TextChanged handler raises the event again, so an empty box
        ' goes "" to "1" to "10" through nested calls, and the innermost call stores 10.
        If txtVelocitaScrittura.Text.Length = 0 Then txtVelocitaScrittura.Text = "1"
        Try
            ' Values under 10 become 10, so the timer interval is never below 10 ms. Non-numeric
            ' text makes CInt throw, and the Catch shows the message instead.
            If CInt(txtVelocitaScrittura.Text) < 10 Then txtVelocitaScrittura.Text = "10"
            My.Settings.VelocitaScrittura = txtVelocitaScrittura.Text
            If CInt(My.Settings.VelocitaScrittura) > 0 Then TimerDebug.Interval = CInt(My.Settings.VelocitaScrittura)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub txtAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtAddress.TextChanged
        If WorkDirectory Is Nothing Then Exit Sub
        ' An empty box becomes "0", and the nested TextChanged call stores that value.
        If txtAddress.Text.Length = 0 Then txtAddress.Text = "0"
        Try
            ' Only the upper bound is clamped. For example, "300" becomes "255" and the re-raised
            ' event stores 255.
            If CInt(txtAddress.Text) > 255 Then txtAddress.Text = "255"
            My.Settings.AddrPLC = txtAddress.Text
            If CInt(My.Settings.AddrPLC) > 255 Then
                My.Settings.AddrPLC = "255"
                txtAddress.Text = "255"
            End If
            ' The address is saved to disk at once, unlike the write speed, which is only set in
            ' memory.
            My.Settings.Save()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub chkScriviFileLog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScriviFileLog.CheckedChanged
        ' Keeps the debug form's checkbox and the shared FlgScriviFileLog flag in step with this
        ' checkbox.
        frmDebug.chkScriviFileLog.Checked = chkScriviFileLog.Checked
        FlgScriviFileLog = chkScriviFileLog.Checked
    End Sub
    Private Sub rbRemoto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRemoto.CheckedChanged
        ' In remote mode the GPRS debug menu item is unchecked and disabled. AggiornatsmDebugGPRS
        ' runs in both cases so it sees the new state.
        If rbRemoto.Checked Then
            tsmDebugGPRS.Checked = False : tsmDebugGPRS.Enabled = False
        Else
            tsmDebugGPRS.Enabled = True
        End If
        AggiornatsmDebugGPRS()
    End Sub

    Private Sub Tipo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDATA.CheckedChanged
        ' Ignored while the form is hidden, so changes made during loading do not trigger a
        ' rebuild.
        If Not Me.Visible Then Exit Sub
        ' IIf gives 0 for the "ALL" tag and 1 otherwise, and CBool turns these into False and
        ' True. So Flg_All is True when any other button, such as "DATA", is checked.
        Flg_All = CBool(IIf(CheckSetDebug.CheckedButton.Tag.ToString = "ALL", 0, 1))
        ' Read before SpegniDebugger runs, so the earlier state decides whether the debugger is
        ' restarted below.
        Dim WasStarted As Boolean = FlgStartDebug
        SpegniDebugger()
        FlgOnLoad = True
        SalvaDGV()
        AggiornaElencoDebug(dgvDebugger, 0)
        FlgOnLoad = False
        ' In a single-line If, both statements after Then are conditional: the handler waits for
        ' ThreadTx to end, then calls AccendiDebugger.
        If WasStarted Then ThreadTx.Join() : frmDebug.AccendiDebugger()
    End Sub
    ''' <summary>
    ''' Swaps ElencoDebug between the fixed DATA list and a copy of the user's list, according to
    ''' the checked button of CheckSetDebug.
    ''' </summary>
    Public Sub SalvaDGV()
        If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
            btnAggiungiDebug.Enabled = False : btnCancellaDebug.Enabled = False
            ' The log checkbox state is stored here and put back by the Else branch, so leaving
            ' the fixed list restores the user's choice.
            FlgSaveCheckLog = chkScriviFileLog.Checked
            chkScriviFileLog.Checked = False : chkScriviFileLog.Enabled = False
            ' Called before the list is cleared, while ElencoDebug still holds the user's entries.
            SalvaTmpElencoDebug()
            If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()
            For j As Integer = 0 To NumDATA - 1
                ElencoDebug.Add(New StrutturaVarDebug)
                ' Builds names as "DATA", the separator, and a two-digit index. Index 7 gives
                ' "07", and 12 stays "12".
                ElencoDebug(j).Indirizzo = "DATA" & Separatore & j.ToString.PadLeft(2, "0"c)
            Next
            ' If this changes the checked button, Dimensione_CheckedChanged runs. When
            ' Flg_Dimension is not already Word, it marks every DATA entry WORD / WORD_WIDE and
            ' keeps the addresses.
            rbWord.Checked = True
        Else
            btnAggiungiDebug.Enabled = True : btnCancellaDebug.Enabled = True
            chkScriviFileLog.Checked = FlgSaveCheckLog
            chkScriviFileLog.Enabled = True
            If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()
            ' With no saved entries, ElencoDebug stays empty and the width buttons are left as
            ' they were.
            If TmpElencoDebug Is Nothing Then Exit Sub
            If TmpElencoDebug.Count = 0 Then Exit Sub
            For j As Integer = 0 To TmpElencoDebug.Count - 1
                ElencoDebug.Add(New StrutturaVarDebug)
                ' Fields are copied into new objects, so later edits to ElencoDebug do not touch
                ' TmpElencoDebug.
                ElencoDebug(j).Dimensione = TmpElencoDebug(j).Dimensione
                ElencoDebug(j).Indirizzo = TmpElencoDebug(j).Indirizzo
                ElencoDebug(j).Tipo = TmpElencoDebug(j).Tipo
                ' Each entry sets the width radio button in turn, so the last entry's width is the
                ' one left checked. Flg_Dimension is set first, so the width handler keeps every
                ' entry's own Tipo and width.
                If ElencoDebug(j).Dimensione = "WORD_WIDE" Then
                    Flg_Dimension = WordType.Word : rbWord.Checked = True
                ElseIf ElencoDebug(j).Dimensione = "LONG_WIDE" Then
                    Flg_Dimension = WordType.Long : rbLong.Checked = True
                Else
                    Flg_Dimension = WordType.FloatingPoint : rbFloatingPoint.Checked = True

                End If
            Next
        End If
    End Sub
    Private Sub Memoria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEEprom.CheckedChanged, rbQuadFlash.CheckedChanged, rbDATA.CheckedChanged
        ' Both the button being unchecked and the one being checked raise this event. The next
        ' checks drop the unchecked one, so each switch runs once.
        If ElencoDebug Is Nothing Then Exit Sub
        Dim rbMemory = CType(sender, KryptonRadioButton)
        If Not rbMemory.Checked Then Exit Sub
        Dim WasStarted As Boolean = FlgStartDebug
        SpegniDebugger()
        ' Must run before FlgOnLoad is raised, because Cambio_Memoria returns at once while
        ' FlgOnLoad is True.
        Cambio_Memoria()
        FlgOnLoad = True
        AggiornaIndirizziEEpromFlash()
        AggiornaElencoDebug(dgvDebugger, 0)
        FlgOnLoad = False
        If WasStarted Then ThreadTx.Join() : frmDebug.AccendiDebugger()
    End Sub
    ''' <summary>
    ''' Flg_Memory holds the active area: 0 for DATA, 1 for EEPROM and 2 for Flash. Each branch runs
    ''' only when the checked button differs from it.
    ''' </summary>
    Private Sub Cambio_Memoria()
        If Not Me.Visible Then Exit Sub
        If FlgOnLoad Then Exit Sub
        If rbDATA.Checked AndAlso Variabili_Costanti.Flg_Memory <> 0 Then
            ' Set first: an empty list leaves this branch early, and the area must still be DATA.
            Flg_Memory = 0
            chkDATA.Visible = True : chkALL.Visible = True : btnAggiorna.Visible = False
            lblIniAddr.Visible = False : txtIniAddr.Visible = False : txtIniAddr.Text = "0"
            ' With the DATA tag checked, the list is rebuilt from TmpElencoDebug and the
            ' add/delete buttons and log checkbox are enabled again. Otherwise the fixed DATA list
            ' is built and those controls are locked.
            If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                btnAggiungiDebug.Enabled = True : btnCancellaDebug.Enabled = True
                chkScriviFileLog.Checked = FlgSaveCheckLog
                chkScriviFileLog.Enabled = True
                If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
                ElencoDebug.Clear()
                If TmpElencoDebug Is Nothing Then Exit Sub
                If TmpElencoDebug.Count = 0 Then Exit Sub
                For j As Integer = 0 To TmpElencoDebug.Count - 1
                    ElencoDebug.Add(New StrutturaVarDebug)
                    ElencoDebug(j).Dimensione = TmpElencoDebug(j).Dimensione
                    ElencoDebug(j).Indirizzo = TmpElencoDebug(j).Indirizzo
                    ElencoDebug(j).Tipo = TmpElencoDebug(j).Tipo
                Next
            Else
                btnAggiungiDebug.Enabled = False : btnCancellaDebug.Enabled = False
                FlgSaveCheckLog = chkScriviFileLog.Checked
                chkScriviFileLog.Checked = False : chkScriviFileLog.Enabled = False
                If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
                ElencoDebug.Clear()
                For j As Integer = 0 To NumDATA - 1
                    ElencoDebug.Add(New StrutturaVarDebug)
                    ElencoDebug(j).Indirizzo = "DATA" & Separatore & j.ToString.PadLeft(2, "0"c)
                Next
            End If
        ElseIf rbEEprom.Checked AndAlso Variabili_Costanti.Flg_Memory <> 1 Then
            ' EEPROM and Flash areas hide the DATA/ALL choice, lock list editing and the log
            ' checkbox, and show the start-address box and the update button.
            chkDATA.Visible = False : chkALL.Visible = False
            btnAggiungiDebug.Enabled = False : btnCancellaDebug.Enabled = False
            FlgSaveCheckLog = chkScriviFileLog.Checked : chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False : btnAggiorna.Visible = True
            lblIniAddr.Visible = True : txtIniAddr.Visible = True
            ' The start address goes back to 0 on each area change, so addresses start from the
            ' base of the new area.
            Ini_Addr = 0 : txtIniAddr.Text = "0"
            ' The user's list is stashed only when leaving the DATA area while the DATA tag is
            ' checked, because that is when ElencoDebug holds user entries.
            If Variabili_Costanti.Flg_Memory = 0 Then
                If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                    SalvaTmpElencoDebug()
                End If
            End If
            ' The area button is already checked at this point, so if the width handler runs, it
            ' builds EEPROM addresses.
            rbWord.Checked = True
            Flg_Memory = 1
        ElseIf rbQuadFlash.Checked AndAlso Variabili_Costanti.Flg_Memory <> 2 Then
            chkDATA.Visible = False : chkALL.Visible = False
            btnAggiungiDebug.Enabled = False : btnCancellaDebug.Enabled = False
            FlgSaveCheckLog = chkScriviFileLog.Checked : chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False : btnAggiorna.Visible = True
            lblIniAddr.Visible = True : txtIniAddr.Visible = True
            Ini_Addr = 0 : txtIniAddr.Text = "0"
            If Variabili_Costanti.Flg_Memory = 0 Then
                If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                    SalvaTmpElencoDebug()
                End If
            End If
            rbWord.Checked = True
            Flg_Memory = 2
        End If
    End Sub
    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnAggiorna.Click
        ' Same stop, rebuild and restart sequence as Memoria_CheckedChanged, run on demand and
        ' without an area change.
        Dim WasStarted As Boolean = FlgStartDebug
        SpegniDebugger()
        FlgOnLoad = True
        AggiornaIndirizziEEpromFlash()
        AggiornaElencoDebug(dgvDebugger, 0)
        FlgOnLoad = False
        If WasStarted Then ThreadTx.Join() : frmDebug.AccendiDebugger()
    End Sub
    Private Sub Dimensione_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles rbWord.CheckedChanged, rbLong.CheckedChanged, rbFloatingPoint.CheckedChanged
        If ElencoDebug Is Nothing Then Exit Sub
        Dim rbDimension = CType(sender, KryptonRadioButton)
        ' As with the area buttons, only the newly checked button goes on.
        If Not rbDimension.Checked Then Exit Sub
        Dim WasStarted As Boolean = FlgStartDebug
        SpegniDebugger()
        FlgOnLoad = True
        ' The list is rewritten only if the width really changes. Picking the current width again
        ' still stops, refreshes and restarts.
        If rbWord.Checked AndAlso Variabili_Costanti.Flg_Dimension <> WordType.Word Then
            For j As Integer = 0 To ElencoDebug.Count - 1
                ' DATA entries keep their names, and only Tipo and Dimensione change.
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ' EEPROM words take one address each, in decimal. With Ini_Addr = 0, entry 3
                    ' becomes "03".
                    ElencoDebug(j).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + j * 1).ToString.PadLeft(2, "0"c)
                Else
                    ' Flash addresses are hex, offset from &H2000000 with 2 bytes per word and
                    ' padded to 8 digits. With Ini_Addr = 0, entry 3 gives 2000006, shown as
                    ' "02000006".
                    ElencoDebug(j).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + j * 2).PadLeft(8, "0"c)
                End If
                ElencoDebug(j).Tipo = "WORD"
                ElencoDebug(j).Dimensione = "WORD_WIDE"
            Next
            Flg_Dimension = WordType.Word
        ElseIf rbLong.Checked AndAlso Variabili_Costanti.Flg_Dimension <> WordType.Long Then
            For j As Integer = 0 To ElencoDebug.Count - 1
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ' Long values take two EEPROM addresses each, so entry 3 with Ini_Addr = 0 is
                    ' "06".
                    ElencoDebug(j).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + j * 2).ToString.PadLeft(2, "0"c)
                Else
                    ' Long and float values take 4 bytes in Flash, so entry 3 with Ini_Addr = 0 is
                    ' "0200000C".
                    ElencoDebug(j).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + j * 4).PadLeft(8, "0"c)
                End If
                ElencoDebug(j).Tipo = "WORD"
                ElencoDebug(j).Dimensione = "LONG_WIDE"
            Next
            Flg_Dimension = WordType.Long
        ElseIf rbFloatingPoint.Checked AndAlso Variabili_Costanti.Flg_Dimension <> WordType.FloatingPoint Then
            For j As Integer = 0 To ElencoDebug.Count - 1
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ElencoDebug(j).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + j * 2).ToString.PadLeft(2, "0"c)
                Else
                    ElencoDebug(j).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + j * 4).PadLeft(8, "0"c)
                End If
                ' Floating-point entries get Tipo "STRING", not "WORD", with the same address
                ' spacing as longs.
                ElencoDebug(j).Tipo = "STRING"
                ElencoDebug(j).Dimensione = "FLOAT_WIDE"
            Next
            Flg_Dimension = WordType.FloatingPoint
        End If
        AggiornaElencoDebug(dgvDebugger, 0)
        FlgOnLoad = False
        If WasStarted Then ThreadTx.Join() : frmDebug.AccendiDebugger()
    End Sub
    Private Sub tsmEditorSimbolico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmEditorSimbolico.Click
        ' FlgOnLoad is raised before the modal editor opens and is not lowered again in this
        ' handler.
        FlgOnLoad = True
        frmEditorSimbolico.ShowDialog()
    End Sub
    Private Sub tsmImpostaSimboliciFissi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmImpostaSimboliciFissi.Click
        ' When Flg_Block_Simb is set, the fixed symbols cannot be applied and only a warning is
        ' shown.
        If My.Settings.Flg_Block_Simb Then
            MessageBox.Show(ResourcesLang(109), ResourcesLang(107), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(ResourcesLang(110), ResourcesLang(111), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The four calls run in this order after a Yes. The message then depends on FlgOK as
            ' it stands afterwards.
            SalvaSimboliciAttuali()
            PulisciSimboliciCommenti()
            ImpostaSimboliciFissi()
            AggiornaSimbolici()
            If FlgOK Then
                MessageBox.Show(ResourcesLang(87), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ResourcesLang(99), ResourcesLang(111), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub ImpostaDataOra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmImpostaDataOra.Click
        Invia_DataOra()
    End Sub
    Private Sub tsmModeEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmModeEth.Click
        Dim WasStarted As Boolean = FlgStartDebug
        ' The 500 ms pause comes after stopping and before the modal dialog opens. A restart
        ' follows once the dialog closes, with no Join here.
        If FlgStartDebug Then SpegniDebugger() : Thread.Sleep(500)
        frmModeEth.ShowDialog()
        If WasStarted Then frmDebug.AccendiDebugger()
    End Sub
    Private Sub tsmShowConfEth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmShowConfEth.Click
        Dim WasStarted As Boolean = FlgStartDebug
        If FlgStartDebug Then SpegniDebugger() : Thread.Sleep(500)
        frmShowConfEth.ShowDialog()
        If WasStarted Then frmDebug.AccendiDebugger()
    End Sub
    Private Sub SetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSetDefault.Click
        ' Two confirmations are needed: Cancel on the first or anything but Yes on the second ends
        ' the command without touching the port.
        If MessageBox.Show(ResourcesLang(120) & vbNewLine & ResourcesLang(121) & vbNewLine & ResourcesLang(122), _
                           ResourcesLang(118), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If MessageBox.Show(ResourcesLang(117) & vbNewLine & ResourcesLang(123), ResourcesLang(118), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim RisDefault As Integer = 0
        Dim WasStarted As Boolean = FlgStartDebug
        frmWait.lblMessaggio.Text = ResourcesLang(118) : frmWait.lblInfo.Text = String.Empty
        frmWait.Show() : frmWait.BringToFront()
        Try
            If FlgStartDebug Then SpegniDebugger() : Thread.Sleep(1000)
            ' Maps the stored baud index to a rate: 0 is 9600, 2 to 5 are 38400 to 460800, and any
            ' other value, including 1, is 19200.
            Select Case My.Settings.BaudRate
                Case 0 : SettingPort(9600)
                Case 2 : SettingPort(38400)
                Case 3 : SettingPort(115200)
                Case 4 : SettingPort(230400)
                Case 5 : SettingPort(460800)
                Case Else : SettingPort(19200)
            End Select
            ComRS232.Open()
            Dim NumTry As Integer = 0
            ' Sends one reset command for each index 0 to 15. All 16 must be acknowledged for
            ' success.
            For IndexDebug As Integer = 0 To 15
                Try
                    Dim AddressHex As String = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c) : Dim RispostaPLC As String
                    ' The command is the hex PLC address, "E", the four-digit hex index, "FFFF"
                    ' and EOT. With address 1 and index 10 it is "01E000AFFFF" followed by EOT.
                    Dim Cmd_PLC As String = AddressHex & "E" & Hex(IndexDebug).PadLeft(4, "0"c) & "FFFF" & Convert.ToChar(4) : Dim Check As String : Dim Cmd_CheckBlock As String
                    ' The check is computed over the command including EOT, then the frame is
                    ' wrapped in STX ... check ... ETX.
                    Check = CalcolaCheck(Cmd_PLC) : Cmd_CheckBlock = Convert.ToChar(2) & Cmd_PLC & Check & Convert.ToChar(3)
                    ComRS232.DiscardInBuffer() : ComRS232.ReadTimeout = 3000
                    ComRS232.Write(Cmd_CheckBlock)
                    ' Reads up to ETX for up to 2000 ms. The reply counts as acknowledged if it
                    ' contains ACK (char 6).
                    RispostaPLC = AttesaRS232Stringa(CStr(Convert.ToChar(3)), False, 2000)
                    If RispostaPLC.Contains(CStr(Convert.ToChar(6))) Then
                        frmWait.lblInfo.Text = "Addr. " & IndexDebug.ToString & " - OK "
                        RisDefault += 1 : NumTry = 0 : Thread.Sleep(100)
                    Else
                        frmWait.lblInfo.Text = ResourcesLang(124) & " Addr. " & IndexDebug.ToString & " - n^ " & (NumTry + 1).ToString
                        ' Decrementing the loop variable makes Next repeat the same index. NumTry
                        ' counts failures in a row and is reset on each success.
                        IndexDebug -= 1
                        NumTry += 1
                        ' The fourth failure in a row for an index sets RisDefault to 0 and stops
                        ' the loop, which forces the error message.
                        If NumTry > 3 Then RisDefault = 0 : Exit For
                    End If
                    frmWait.Refresh()
                Catch ERx As Exception
                End Try
            Next
            ' RESET is sent after the loop whether or not all indexes were acknowledged.
            Ker_Command("RESET", False, CStr(Convert.ToChar(3)))
            Thread.Sleep(500)
            ComRS232.Close()
        Catch ex As Exception
            RisDefault = 0
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and failure: Termina is called, the wait form is closed, and a
            ' running debugger is restarted.
            Termina() : frmWait.Close()
            If WasStarted Then frmDebug.AccendiDebugger()
        End Try
        If RisDefault < 16 Then
            MessageBox.Show(ResourcesLang(125), ResourcesLang(118), _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(ResourcesLang(87), ResourcesLang(118), _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub tsmSalvaElencoVarDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmSalvaElencoVarDebug.Click
        ' An empty list is not saved. The user gets a warning instead of a file dialog.
        If ElencoDebug.Count <= 0 Then
            MessageBox.Show(ResourcesLang(142), ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim SaveFileElenco As New SaveFileDialog
        FileWriter = Nothing
        SaveFileElenco.Title = ResourcesLang(85)
        SaveFileElenco.InitialDirectory = My.Settings.DirSalvaVarie
        SaveFileElenco.Filter = ResourcesLang(139) & " (*.deb)|*.deb|" & ResourcesLang(51) & " (*.txt)|*.txt"
        SaveFileElenco.FilterIndex = 1
        SaveFileElenco.RestoreDirectory = False
        SaveFileElenco.OverwritePrompt = True
        If SaveFileElenco.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Unlike loading, saving does not store the chosen folder in DirSalvaVarie.
        SalvaElencoVarDebug(True, SaveFileElenco.FileName)
    End Sub
    Private Sub tsmCaricaElencoVarDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles tsmCaricaElencoVarDebug.Click
        Dim LoadFileElenco As New OpenFileDialog
        ' FaseApriFile is reset to 0 before each load attempt, even if the dialog is then
        ' cancelled.
        FaseApriFile = 0
        LoadFileElenco.Title = ResourcesLang(143)
        LoadFileElenco.InitialDirectory = My.Settings.DirSalvaVarie
        LoadFileElenco.Filter = ResourcesLang(139) & " (*.deb)|*.deb|" & ResourcesLang(51) & " (*.txt)|*.txt"
        LoadFileElenco.FilterIndex = 1
        LoadFileElenco.RestoreDirectory = False
        If LoadFileElenco.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen folder is saved, so the next save or load dialog opens there.
            My.Settings.DirSalvaVarie = Path.GetDirectoryName(LoadFileElenco.FileName)
            My.Settings.Save()
            CaricaElencoVarDebug(LoadFileElenco.FileName)
        End If
    End Sub
End Class
