Imports System.Reflection
Imports ValriLin.Variabili_Costanti

''' <summary>The jobs that need no controller (issue 6), and the rules they rest on.</summary>
Public Class LocalJobsTests

    Private Shared ReadOnly NP As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
    Private Shared ReadOnly Property S As ValriLin.My.MySettings
        Get
            Return ValriLin.My.MySettings.Default
        End Get
    End Property
    ''' <summary>The main window; default instances belong to the UI thread, so read them there.</summary>
    Private Shared ReadOnly Property M As ValriLin.frmMain
        Get
            Return Ui.Run(Function() Ui.Forms.frmMain)
        End Get
    End Property

    Public Sub New()
        Ui.Start()
        Ui.TakeMessages()
    End Sub

    ''' <summary>Runs a job that opens a modal window without waiting for it, then waits for the window.</summary>
    Private Shared Sub Open(ByVal Job As Action, ByVal Dialog As Form)
        M.BeginInvoke(Job)
        Try
            Ui.WaitFor(Function() Dialog.Visible, 10)
        Catch ex As TimeoutException
            Throw New TimeoutException(Dialog.Name & " not shown; messages: " & Messages(), ex)
        End Try
    End Sub

    ''' <summary>Raises a grid's CellClick as a mouse click on the cell does.</summary>
    Private Shared Sub ClickCell(ByVal g As DataGridView, ByVal c As Integer, ByVal r As Integer)
        g.CurrentCell = g(c, r)
        GetType(DataGridView).GetMethod("OnCellClick", NP).Invoke(g, {New DataGridViewCellEventArgs(c, r)})
    End Sub

    ''' <summary>Types a value into a grid cell as the user does.</summary>
    Private Shared Sub EditCell(ByVal g As DataGridView, ByVal c As Integer, ByVal r As Integer, ByVal Text As String)
        g.CurrentCell = g(c, r)
        g.BeginEdit(True)
        g.EditingControl.Text = Text
        g.EndEdit()
    End Sub

    Private Shared Sub Key(ByVal f As Form, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", NP).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Answers the next file dialog with a file name.</summary>
    Private Shared Sub AnswerFile(ByVal FileName As String)
        Ui.OnDialog(Function(f)
                        If f.GetType().Name <> "DialogForm" Then Return False
                        Dim d As Object = f.GetType().GetField("owner", NP).GetValue(f)
                        CType(GetType(FileDialog).GetField("fileNameComboBox", NP).GetValue(d), ComboBox).Text = FileName
                        CType(GetType(FileDialog).GetField("openSaveButton", NP).GetValue(d), Button).PerformClick()
                        Return True
                    End Function)
    End Sub

    Private Shared Function Messages() As String
        Return String.Join("|", Ui.TakeMessages())
    End Function

    Private Shared Function Sym(ByVal Addr As String) As String
        Return ElencoOperandi(IdOperandi(Addr)).Simbolico
    End Function

    ''' <summary>Puts back the Plc type, the operands with their fixed symbols and an empty watch list.</summary>
    Private Shared Sub Reset()
        Ui.Run(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList() : f.Close() : Next
                   S.Plc = 0 : S.NumDATA1024 = False : S.Flg_Block_Simb = False : S.Save()
                   InizializzaOperandi()
                   M.rbDATA.Checked = True : M.rbWord.Checked = True : M.chkDATA.Checked = True
                   ElencoDebug.Clear() : TmpElencoDebug?.Clear()
                   AggiornaElencoDebug(M.dgvDebugger, 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub SymbolEditorNamesOperandsAndBitsAndRefusesADuplicate()
        Dim Ed = Ui.Run(Function() Ui.Forms.frmEditorSimbolico)
        Try
            Open(Sub() M.tsmEditorSimbolico.PerformClick(), Ed)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub()
                       Assert.False(Ed.chkRTF.Visible Or Ed.chkNVDATA.Visible)
                       EditCell(Ed.dgvEditorSimbolico, 1, 0, "Motore")
                       EditCell(Ed.dgvEditorSimbolico, 2, 0, "Motore pompa")
                       EditCell(Ed.dgvEditorSimbolico, 1, 1, "MOTORE")
                       Assert.Equal("", Ed.dgvEditorSimbolico(1, 1).Value)
                   End Sub)
            Assert.Contains("Simbolico", Messages())
            ' Ctrl+V pastes a column from the selected cell down.
            Ui.Run(Sub()
                       Clipboard.SetText("A1" & vbCrLf & "A2")
                       Ed.dgvEditorSimbolico.CurrentCell = Ed.dgvEditorSimbolico(1, 2)
                       GetType(Control).GetMethod("OnKeyDown", NP).Invoke(Ed.dgvEditorSimbolico, {New KeyEventArgs(Keys.Control Or Keys.V)})
                       Assert.Equal("A2", Ed.dgvEditorSimbolico(1, 3).Value)
                       ' Search: FLAG_ 5 shows the FLAG page from FLAG_05; an unknown address shows the label.
                       Ed.cmbCerca.SelectedIndex = 1 : Ed.txtCerca.Text = "5" : Ed.btnCerca.PerformClick()
                       Assert.Equal("FLAG", Ed.CheckSetSimbolici.CheckedButton.Tag.ToString)
                       Assert.Equal("FLAG_05", Ed.dgvEditorSimbolico(0, Ed.dgvEditorSimbolico.FirstDisplayedScrollingRowIndex).Value)
                       Ed.txtCerca.Text = "9999" : Ed.btnCerca.PerformClick()
                       Assert.True(Ed.lblNonTrovato.Visible)
                       GetType(Control).GetMethod("OnClick", NP).Invoke(Ed.chkDATA, {EventArgs.Empty})
                   End Sub)
            ' The bit list of DATA_00: add it, name two bits (a duplicate is refused), then view it again.
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub() ClickCell(Ed.dgvEditorSimbolico, 3, 0))
            Dim Bit = Ui.Run(Function() Ui.Forms.frmSimbolicoBIT)
            Open(Sub() ClickCell(Ed.dgvEditorSimbolico, 4, 0), Bit)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub()
                       Assert.Equal("15", Bit.dgvEditorSimbolico(0, 15).Value)
                       EditCell(Bit.dgvEditorSimbolico, 1, 1, "POMPA")
                       EditCell(Bit.dgvEditorSimbolico, 1, 2, "pompa")
                       Assert.Equal("", Bit.dgvEditorSimbolico(1, 2).Value)
                       Bit.btnOK.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Not Bit.Visible)
            ' Locked symbols disable the grid and Salva; unlocked again, Salva stores the names.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub()
                       Assert.Equal("POMPA", ElencoBIT_DATA("DATA_00")(1).Simbolico)
                       Ed.chkBloccoSimbolici.Checked = False
                       Assert.True(S.Flg_Block_Simb)
                       Assert.False(Ed.btnOK.Enabled Or Ed.dgvEditorSimbolico.Enabled)
                       Ed.chkBloccoSimbolici.Checked = True
                       Ed.btnOK.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Not Ed.Visible)
            Assert.Contains("Operazione completata", Messages())
            Ui.Run(Sub()
                       Assert.Equal("Motore", Sym("DATA_00"))
                       Assert.Equal("Motore pompa", ElencoOperandi(IdOperandi("DATA_00")).Commento)
                       Assert.Equal("A1", Sym("DATA_02"))
                       Assert.Equal("MOTORE", IdSimbolico(IdOperandi("DATA_00")))
                   End Sub)
            ' Esci drops the edits; the bit list is removed at once.
            Open(Sub() M.tsmEditorSimbolico.PerformClick(), Ed)
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub()
                       EditCell(Ed.dgvEditorSimbolico, 1, 5, "NUOVO")
                       ClickCell(Ed.dgvEditorSimbolico, 3, 0)
                       Ed.btnAnnulla.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Not Ed.Visible)
            Ui.Run(Sub()
                       Assert.Equal("", Sym("DATA_05"))
                       Assert.False(ElencoBIT_DATA.ContainsKey("DATA_00"))
                   End Sub)
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub FixedSymbolsAreSetAgainAndRefusedWhileLocked()
        Try
            Ui.Run(Sub()
                       ElencoOperandi(IdOperandi("DATA_124")).Simbolico = "ALTRO"
                       ElencoOperandi(IdOperandi("DATA_10")).Commento = "nota"
                       S.Flg_Block_Simb = True
                   End Sub)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() M.tsmImpostaSimboliciFissi.PerformClick())
            Assert.Contains("bloccat", Messages(), StringComparison.OrdinalIgnoreCase)
            Ui.Run(Sub() S.Flg_Block_Simb = False)
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() M.tsmImpostaSimboliciFissi.PerformClick())
            Assert.Contains("Operazione completata", Messages())
            Ui.Run(Sub()
                       Assert.Equal("ETH_IP_1", Sym("DATA_124"))
                       Assert.Equal("", ElencoOperandi(IdOperandi("DATA_10")).Commento)
                   End Sub)
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub WatchListIsSavedToAFileAndLoadedIntoBothGrids()
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "issue6-" & Guid.NewGuid.ToString("N") & ".deb")
        Try
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() M.tsmSalvaElencoVarDebug.PerformClick())
            Assert.Contains("vuoto", Messages())
            Ui.Run(Sub()
                       ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_05", .Tipo = "HEXA"})
                       ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "TIMER_03", .Tipo = "TIMER"})
                       ElencoOperandi(IdOperandi("DATA_05")).Simbolico = "LIVELLO"
                       ElencoOperandi(IdOperandi("TIMER_03")).Commento = "ritardo"
                       ElencoBIT_DATA.Add("DATA_05", Enumerable.Range(0, 16).Select(Function(b) New StrutturaOperandi With {.Indirizzo = CStr(b), .Simbolico = "B" & b}).ToList())
                   End Sub)
            AnswerFile(FileName)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() M.tsmSalvaElencoVarDebug.PerformClick())
            Assert.True(File.Exists(FileName))
            Ui.Run(Sub()
                       ElencoDebug.Clear() : PulisciSimboliciCommenti() : ElencoBIT_DATA.Clear()
                       AggiornaElencoDebug(M.dgvDebugger, 0)
                   End Sub)
            AnswerFile(FileName)
            Ui.Run(Sub() M.tsmCaricaElencoVarDebug.PerformClick())
            Ui.Run(Sub()
                       Assert.Equal({"DATA_05", "TIMER_03"}, ElencoDebug.Select(Function(v) v.Indirizzo))
                       Assert.Equal("HEXA", ElencoDebug(0).Tipo)
                       For Each g As DataGridView In {M.dgvDebugger, Ui.Forms.frmDebug.dgvDebugger}
                           Assert.Equal(2, g.RowCount)
                           Assert.Equal("LIVELLO", g(2, 0).Value)
                       Next
                       Assert.Equal("ritardo", ElencoOperandi(IdOperandi("TIMER_03")).Commento)
                       Assert.Equal("B15", ElencoBIT_DATA("DATA_05")(15).Simbolico)
                       Assert.Equal(Path.GetDirectoryName(FileName), S.DirSalvaVarie)
                   End Sub)
        Finally
            File.Delete(FileName)
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub WatchListAddsDeletesAndEditsAVariableUpToItsLimit()
        Dim Var = Ui.Run(Function() Ui.Forms.frmVarDebug)
        Try
            Ui.Run(Sub()
                       M.btnAggiungiDebug.PerformClick()
                       M.btnAggiungiDebug.PerformClick()
                       Assert.Equal(2, M.dgvDebugger.RowCount)
                   End Sub)
            ' Modifica: TIMER 5 chosen with Sfoglia, a symbol written (F4), a comment saved (F5), type and width.
            Open(Sub() ClickCell(M.dgvDebugger, 0, 1), Var)
            Ui.Run(Sub()
                       Var.cmbIndirizzoVar.Text = "TIMER"
                       Var.txtIndirizzoVar.Text = "5"
                   End Sub)
            Dim El = Ui.Run(Function() Ui.Forms.frmElenco)
            Open(Sub() Var.btnSfogliaData.PerformClick(), El)
            Ui.Run(Sub()
                       El.lstElenco.SelectedIndex = 7
                       El.btnOK.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Not El.Visible)
            Dim Ri = Ui.Run(Function() Ui.Forms.frmRichiesta)
            Open(Sub() Var.btnScriviSimb.PerformClick(), Ri)
            Ui.Run(Sub()
                       Assert.Equal("07", Var.txtIndirizzoVar.Text)
                       Ri.txtRisposta.Text = "CICLO"
                       Ri.btnOK.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Var.txtSimbolico.Text = "CICLO")
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub()
                       Var.txtCommento.Text = "tempo ciclo"
                       Var.btnSalvaComm.PerformClick()
                       Var.cmbTipoVar.Text = "TIMER"
                       Var.cmbDimensione.Text = "LONG_WIDE"
                   End Sub)
            ' A mistake the dialog checks: a symbol for an address that does not exist.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub()
                       Var.txtIndirizzoVar.Text = ""
                       Var.btnScriviSimb.PerformClick()
                   End Sub)
            Assert.Contains("Indirizzo", Messages())
            Ui.Run(Sub()
                       Var.cmbIndirizzoVar.Text = "TIMER" : Var.txtIndirizzoVar.Text = "07"
                       Var.btnOK.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() Not Var.Visible)
            Ui.Run(Sub()
                       Assert.Equal("TIMER_07", ElencoDebug(1).Indirizzo)
                       Assert.Equal("TIMER", ElencoDebug(1).Tipo)
                       Assert.Equal("LONG_WIDE", ElencoDebug(1).Dimensione)
                       Assert.Equal("CICLO", Sym("TIMER_07"))
                       Assert.Equal("tempo ciclo", ElencoOperandi(IdOperandi("TIMER_07")).Commento)
                       Assert.Equal("CICLO", M.dgvDebugger(2, 1).Value)
                   End Sub)
            ' Cancella row 0 (Yes), then the limit of 200.
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.Run(Sub()
                       M.dgvDebugger.CurrentCell = M.dgvDebugger(1, 0)
                       M.btnCancellaDebug.PerformClick()
                       Assert.Equal({"TIMER_07"}, ElencoDebug.Select(Function(v) v.Indirizzo))
                       Do While ElencoDebug.Count < 200 : ElencoDebug.Add(New StrutturaVarDebug) : Loop
                   End Sub)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() M.btnAggiungiDebug.PerformClick())
            Ui.Run(Sub() Assert.Equal(200, ElencoDebug.Count))
            Assert.Contains("200", Messages())
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub ViewsSwitchBetweenListAllDataEepromAndFlashInEachWidth()
        Try
            Ui.Run(Sub()
                       ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_07"})
                       AggiornaElencoDebug(M.dgvDebugger, 0)
                       Key(M, Keys.Control Or Keys.B)
                       Assert.Equal(NumDATA, M.dgvDebugger.RowCount)
                       Assert.False(M.btnAggiungiDebug.Enabled)
                       Key(M, Keys.Control Or Keys.A)
                       Assert.Equal(1, M.dgvDebugger.RowCount)
                       Assert.Equal("DATA_07", M.dgvDebugger(1, 0).Value)
                       Key(M, Keys.F11)
                       Assert.Equal("EEPROM_00", M.dgvDebugger(1, 0).Value)
                       Assert.Equal(1024, M.dgvDebugger.RowCount)
                       ' The Quad Flash view lists 65536 words two bytes apart (too many rows for a grid under Mono).
                       Flg_Memory = 2 : Ini_Addr = 16
                       AggiornaIndirizziEEpromFlash()
                       Assert.Equal("FLASH_02000012", ElencoDebug(1).Indirizzo)
                       Assert.Equal(65536, ElencoDebug.Count)
                       Flg_Memory = 1 : Ini_Addr = 0
                       AggiornaIndirizziEEpromFlash()
                       M.txtIniAddr.Text = "100" : M.btnAggiorna.PerformClick()
                       Assert.Equal("EEPROM_100", M.dgvDebugger(1, 0).Value)
                       Key(M, Keys.PageUp)
                       Assert.Equal("1100", M.txtIniAddr.Text)
                       Key(M, Keys.PageDown) : Key(M, Keys.PageDown)
                       Assert.Equal("0", M.txtIniAddr.Text)
                       M.rbLong.Checked = True
                       Assert.Equal("EEPROM_02", M.dgvDebugger(1, 1).Value)
                       Assert.Equal("LONG_WIDE", M.dgvDebugger(4, 1).Value)
                       M.tsmHEX.PerformClick()
                       Assert.Equal("HEXA", M.dgvDebugger(3, 1).Value)
                       M.tsmDEC.PerformClick()
                       Assert.Equal("WORD", M.dgvDebugger(3, 1).Value)
                       M.rbFloatingPoint.Checked = True
                       M.tsmHEX.PerformClick()
                       Assert.Equal("STRING", M.dgvDebugger(3, 1).Value)
                   End Sub)
            ' Espandi keeps the same state, and hands it back.
            Dim Dbg = Ui.Run(Function() Ui.Forms.frmDebug)
            Open(Sub() M.btnExpand.PerformClick(), Dbg)
            Ui.Run(Sub()
                       Assert.True(Dbg.rbEEprom.Checked And Dbg.rbFloatingPoint.Checked)
                       Assert.Equal("EEPROM_02", Dbg.dgvDebugger(1, 1).Value)
                       Dbg.rbWord.Checked = True
                       Dbg.btnChiudi.PerformClick()
                   End Sub)
            Ui.WaitFor(Function() M.rbWord.Checked)
            Ui.Run(Sub()
                       Assert.True(M.rbEEprom.Checked)
                       Assert.Equal("EEPROM_01", M.dgvDebugger(1, 1).Value)
                       Key(M, Keys.F10)
                       Assert.Equal({"DATA_07"}, ElencoDebug.Select(Function(v) v.Indirizzo))
                   End Sub)
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsSetThemeIconsPortBaudRemoteAndPlcType()
        Dim Op = Ui.Run(Function() Ui.Forms.frmOpzioniProgetto)
        Try
            Ui.Run(Sub()
                       Dim Themes = {M.tsmTemaOffice2010Blue, M.tsmTemaOffice2010Silver, M.tsmTemaOffice2010Black, M.tsmTemaSparkleOrange,
                                     M.tsmTemaSparklePurple, M.tsmTemaSparkleBlue, M.tsmTemaProfessionalSystem, M.tsmTemaProfessionalOffice2003}
                       For t As Integer = 7 To 0 Step -1
                           Themes(t).PerformClick()
                           Assert.Equal(t, S.Tema)
                           Assert.Equal(1, Themes.Count(Function(i) i.Checked))
                       Next
                       Assert.Contains("Blu", M.tssLabelStato.Text)
                       M.tscIcone.SelectedIndex = 1
                       Assert.Equal(16, M.MenuStripMain.ImageScalingSize.Width)
                       Assert.Contains("Piccole", M.tssLabelIcone.Text)
                       M.tscIcone.SelectedIndex = 0
                       M.tscPortaComPc.SelectedIndex = 2 : M.tscBaudRate.SelectedIndex = 3
                       Assert.EndsWith("COM 3", M.tssLabelCOM.Text)
                       Assert.Equal(3, S.BaudRate)
                       M.tscPortaComPc.SelectedIndex = 0 : M.tscBaudRate.SelectedIndex = 1
                   End Sub)
            ' Remote port, and the CPU ARM with 1024 DATA (No first keeps the old type).
            For Each Answer In {DialogResult.No, DialogResult.Yes}
                Open(Sub() M.tsmOpzioniProgetto.PerformClick(), Op)
                Ui.AnswerMessage(Answer)
                Ui.Run(Sub()
                           Op.txtPorta.Text = "2106"
                           Op.rbCPU_ARM.Checked = True : Op.chk1024DATA.Checked = True
                           Op.btnOK.PerformClick()
                       End Sub)
                Ui.WaitFor(Function() Not Op.Visible)
            Next
            Ui.Run(Sub()
                       Assert.Equal("2106", S.IP_Port)
                       Assert.Equal(4, S.Plc)
                       Assert.Equal(".", Separatore)
                       Assert.Equal(1024, NumDATA)
                       M.rbRemoto.Checked = True
                       Assert.EndsWith(": 2106", M.tssLabelCOM.Text)
                       M.rbSeriale.Checked = True
                   End Sub)
        Finally
            Ui.Run(Sub() S.IP_Port = "2101")
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub GprsItemLogBoxInfoAddressAndSpeedFields()
        Ui.Run(Sub()
                   M.tsmDebugGPRS.PerformClick()
                   Assert.True(M.tsmDebugGPRS.Checked)
                   Assert.Equal("GPRS", M.rbSeriale.Text)
                   Assert.False(M.rbRemoto.Enabled)
                   M.tsmDebugGPRS.PerformClick()
                   Assert.Equal("Debugger Modem GPRS = OFF", M.tsmDebugGPRS.Text)
                   Assert.True(M.rbRemoto.Enabled)
                   M.chkScriviFileLog.Checked = True
                   Assert.True(FlgScriviFileLog And Ui.Forms.frmDebug.chkScriviFileLog.Checked)
                   M.chkScriviFileLog.Checked = False
                   Assert.False(FlgScriviFileLog Or Ui.Forms.frmDebug.chkScriviFileLog.Checked)
                   M.txtAddress.Text = "300"
                   Assert.Equal("255", S.AddrPLC)
                   M.txtAddress.Text = ""
                   Assert.Equal("0", M.txtAddress.Text)
                   M.txtVelocitaScrittura.Text = "250"
                   Assert.Equal(250, M.TimerDebug.Interval)
               End Sub)
        Dim Info = Ui.Run(Function() Ui.Forms.frmInfo)
        Open(Sub() M.tsmInfo.PerformClick(), Info)
        Ui.Run(Sub()
                   Assert.StartsWith(ResourcesLang(94), Info.LabelVersion.Text)
                   Assert.Contains("Città", Info.TextBoxDescription.Text)
                   Info.OKButton.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Not Info.Visible)
        Ui.Run(Sub() M.txtVelocitaScrittura.Text = "100")
    End Sub

    <Fact>
    Public Sub ListFileFormatIsReadBackWithItsRules()
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "issue6-rules.deb")
        Try
            Ui.Run(Sub()
                       ' Written as the default list of the type, read back at the next start.
                       ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_03", .Tipo = "INT", .Dimensione = "LONG_WIDE"})
                       ElencoOperandi(IdOperandi("FLAG_12")).Simbolico = "FINECORSA"
                       SalvaElencoDefault(False)
                       Dim Lines = File.ReadAllLines(Path.Combine(WorkDirectory, "Default_STANDARD.deb"))
                       Assert.Equal({"[Variabili Debugger]", "NUM_VAR_DEBUG=1", "VarDebug_0_Indirizzo=DATA_03", "VarDebug_0_Tipo=INT", "VarDebug_0_Dimensione=LONG_WIDE"}, Lines.Take(5))
                       Assert.Contains("FLAG_12=FINECORSA", Lines)
                       ElencoDebug.Clear() : PulisciSimboliciCommenti()
                       CaricaElencoDefault()
                       Assert.Equal("LONG_WIDE", ElencoDebug(0).Dimensione)
                       Assert.True(M.rbLong.Checked)
                       Assert.Equal("FINECORSA", Sym("FLAG_12"))
                       ' Another separator is converted; long names are cut; unknown addresses are dropped.
                       File.WriteAllLines(FileName, {"NUM_VAR_DEBUG=1", "VarDebug_0_Indirizzo=DATA.09", "VarDebug_0_Tipo=WORD", "VarDebug_0_Dimensione=WORD_WIDE",
                                                     "[Simbolici]", "DATA_09=NOMELUNGHISSIMO", "DATA_99999=X", "[End Simbolici]",
                                                     "[Commenti]", "DATA_09=" & New String("c"c, 50), "[End Commenti]"})
                       CaricaElencoVarDebug(FileName)
                       Assert.Equal("DATA_09", ElencoDebug(0).Indirizzo)
                       Assert.Equal("NOMELUNGHISS", Sym("DATA_09"))
                       Assert.Equal(40, ElencoOperandi(IdOperandi("DATA_09")).Commento.Length)
                       Assert.False(IdOperandi.ContainsKey("DATA_99999"))
                       ElencoDebug.Clear() : SalvaElencoDefault(False)
                   End Sub)
        Finally
            File.Delete(FileName)
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub OperandTablesFollowThePlcTypeAndTheArmAddressRules()
        Try
            Ui.Run(Sub()
                       ' Plc: DATA, TIM, RTF, NVDATA, separator.
                       Dim Expected = {({2048, 64, 0, 0}, "_"), ({2048, 32, 0, 0}, "."), ({1024, 32, 0, 0}, "."), ({12288, 256, 1536, 0}, "."), ({8192, 256, 1536, 2048}, ".")}
                       For Plc As Integer = 0 To 4
                           S.Plc = Plc
                           InizializzaOperandi()
                           Assert.Equal(Expected(Plc).Item1, {NumDATA, NumTIM, NumRTF, NumNVDATA})
                           Assert.Equal(Expected(Plc).Item2, Separatore)
                           Assert.Equal(IdOperandi.Count, ElencoOperandi.Count)
                           Assert.Equal(NumRTF > 0, IdOperandi.ContainsKey("RTF" & Separatore & "00"))
                           Assert.Equal("KEY" & Separatore & "01", ElencoOperandi(NumDATA + NumFLAG + NumSYS).Indirizzo)
                       Next
                       ' CPU ARM: high FLAG and DATA numbers fold back into the tables; 1024 DATA on request.
                       Assert.Equal("FLAG.308", ControllaDataFlagARM("FLAG.2100"))
                       Assert.Equal("FLAG.2047", ControllaDataFlagARM("FLAG.2047"))
                       Assert.Equal("DATA.8308", ControllaDataFlagARM("DATA.16500"))
                       Assert.Equal("DATA.8000", ControllaDataFlagARM("DATA.8000"))
                       S.NumDATA1024 = True
                       InizializzaOperandi()
                       Assert.False(IdOperandi.ContainsKey("DATA.1024"))
                       Assert.True(IdOperandi.ContainsKey("NVDATA.2047"))
                   End Sub)
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub SymbolsAreUniqueAcrossAddresses()
        Ui.Run(Sub()
                   ElencoOperandi(IdOperandi("SYS_05")).Simbolico = "ALLARME"
                   Assert.False(CheckSimbolico("ALLARME", "DATA_01"))
                   Assert.True(CheckSimbolico("ALLARME", "SYS_05"))
                   Assert.True(CheckSimbolico("", "DATA_01"))
                   Assert.True(CheckSimbolico("Allarme", "DATA_01"))
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub ValuePromptCapsTheValueToTheWidthAndSign()
        Ui.Run(Sub()
                   ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_01", .Tipo = "INT"})
                   IdWrite = 0 : ImgBackRichiesta = 0 : FlgOK = False
               End Sub)
        Dim Ri = Ui.Run(Function() Ui.Forms.frmRichiesta)
        Try
            Open(Sub() Ri.ShowDialog(), Ri)
            Ui.Run(Sub()
                       Assert.True(Ri.rbConSegno.Checked)
                       Ri.txtRisposta.Text = "40000"
                       Assert.Equal("32767", Ri.txtRisposta.Text)
                       Ri.dudSegno.SelectedIndex = 1
                       Ri.txtRisposta.Text = "40000"
                       Assert.Equal("32768", Ri.txtRisposta.Text)
                       Ri.txtRisposta.Text = "5"
                       Ri.btnOK.PerformClick()
                       Assert.Equal("65531", Risposta)
                   End Sub)
            Ui.WaitFor(Function() Not Ri.Visible)
            Ui.Run(Sub()
                       ElencoDebug(0).Tipo = "WORD" : FlgOK = True
                   End Sub)
            Open(Sub() Ri.ShowDialog(), Ri)
            Ui.Run(Sub()
                       Ri.txtRisposta.Text = "99999999999"
                       Assert.Equal("4294967295", Ri.txtRisposta.Text)
                       FlgOK = False
                       Ri.rbHEX.Checked = True
                       Ri.txtRisposta.Text = "1FFFF"
                       Assert.Equal("FFFF", Ri.txtRisposta.Text)
                       Ri.btnOK.PerformClick()
                       Assert.Equal("65535", Risposta)
                   End Sub)
            Ui.WaitFor(Function() Not Ri.Visible)
        Finally
            Ui.Run(Sub() Ri.rbDEC.Checked = True)
            Reset()
        End Try
    End Sub

End Class
