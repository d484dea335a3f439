Imports ValriLin.Variabili_Costanti

''' <summary>The jobs that need no controller (issue 6), and the rules they rest on.</summary>
Public Class LocalJobsTests
    Implements IDisposable
    ''' <summary>
    ''' Settings shared by all tests; each test may change and save them, and Reset puts back the
    ''' ones these tests touch.
    ''' </summary>
    Private Shared ReadOnly S As ValriLin.My.MySettings = ValriLin.My.MySettings.Default
    ''' <summary>
    ''' Written by the save test and by hand in the file-format test; Dispose deletes it after every
    ''' test.
    ''' </summary>
    Private Shared ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "issue6-list.deb")

    Public Sub New()
        Ui.Start()
        ' xUnit makes a new instance for each test, so this drops the message boxes left by
        ' earlier tests and Msgs sees only this test's.
        Ui.TakeMessages()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dispose runs after each test even when it failed; File.Delete does not throw when the
        ' file is absent.
        File.Delete(Temp)
        Reset()
    End Sub

    ' Default forms belong to the UI thread, so they are read there.
    Private Shared Function F(Of T)(Form As Func(Of T)) As T
        Return Ui.Run(Form)
    End Function
    Private Shared Sub R(Action As Action)
        Ui.Run(Action)
    End Sub
    Private Shared Function M() As ValriLin.frmMain
        ' Read anew on each call, always on the UI thread.
        Return F(Function() Ui.Forms.frmMain)
    End Function

    ' Starts a job that opens a modal window without waiting for it, then waits for the window.
    Private Shared Sub Open(Job As Action, Dialog As Form)
        Thread.Sleep(300) ' lets the modal loop of a window just closed end first
        ' BeginInvoke posts the job and returns at once; Ui.Run would block this thread until the
        ' modal window closed, which only this thread can make happen.
        M.BeginInvoke(Job)
        Ui.WaitFor(Function() Dialog.Visible, 10)
    End Sub
    Private Shared Sub Gone(Dialog As Form)
        ' Waits up to the default 20 s for the job to close the window.
        Ui.WaitFor(Function() Not Dialog.Visible)
    End Sub

    Private Shared Sub Key(c As Control, k As Keys)
        ' Calls the protected OnKeyDown through reflection, so the control's key handlers run
        ' without real keyboard input.
        Ui.Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Shared Sub EditCell(g As DataGridView, c As Integer, r As Integer, Text As String)
        ' Going through the editing control makes the grid run its end-edit handlers as after
        ' typing; EditingControl exists only once BeginEdit has started the edit.
        g.CurrentCell = g(c, r)
        g.BeginEdit(True)
        g.EditingControl.Text = Text
        g.EndEdit()
    End Sub


    Private Shared Sub Ans(Answer As DialogResult)
        Ui.AnswerMessage(Answer)
    End Sub
    Private Shared Function Msgs() As String
        ' Joined with "|" so one Assert.Contains searches every box shown; taking them also
        ' empties the list for the next check.
        Return String.Join("|", Ui.TakeMessages())
    End Function
    Private Shared Function Op(Addr As String) As StrutturaOperandi
        ' Throws when the address is not in IdOperandi for the current Plc, so a wrong separator
        ' or area fails loudly.
        Return ElencoOperandi(IdOperandi(Addr))
    End Function

    ''' <summary>
    ''' Puts back what the tests change: open modal windows, the touched settings (saved), the
    ''' operand tables, the main window's choices and both watch lists.
    ''' </summary>
    Private Shared Sub Reset()
        R(Sub()
            ' ToList copies the list first, because closing a form changes Application.OpenForms
            ' while the loop runs.
            For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList() : d.Close() : Next
            S.Plc = 0 : S.IP_Port = "2101" : S.NumDATA1024 = False : S.Flg_Block_Simb = False : S.Save()
            InizializzaOperandi()
            M.rbDATA.Checked = True : M.rbWord.Checked = True : M.chkDATA.Checked = True
            ' TmpElencoDebug may be Nothing, hence the "?.".
            ElencoDebug.Clear() : TmpElencoDebug?.Clear()
            ' Redraws the grid from the emptied list, so row counts in the next test start from
            ' zero.
            AggiornaElencoDebug(M.dgvDebugger, 0)
        End Sub)
    End Sub

    <Fact>
    Public Sub SymbolEditorNamesOperandsAndBitsAndRefusesADuplicate()
        ' The default instance is read before opening, so Open can watch that same object become
        ' visible.
        Dim Ed = F(Function() Ui.Forms.frmEditorSimbolico)
        Open(Sub() M.tsmEditorSimbolico.PerformClick(), Ed)
        Ans(DialogResult.OK)
        R(Sub()
            Dim g = Ed.dgvEditorSimbolico
            ' Reset leaves Plc 0, which has no RTF and no NVDATA (see the table test), so both
            ' boxes stay hidden.
            Assert.False(Ed.chkRTF.Visible Or Ed.chkNVDATA.Visible)
            EditCell(g, 1, 0, "Motore") : EditCell(g, 2, 0, "Motore pompa")
            ' A name equal to row 0's apart from case is refused here and its cell left empty,
            ' although CheckSimbolico alone accepts such a name (see
            ' SymbolsAreUniqueAcrossAddresses).
            EditCell(g, 1, 1, "MOTORE")
            Assert.Equal("", g(1, 1).Value)
            ' Ctrl+V pastes a column down from the selected cell.
            Clipboard.SetText("A1" & vbCrLf & "A2")
            g.CurrentCell = g(1, 2)
            g.BeginEdit(True) ' Mono's grid starts an edit on the keystroke
            Key(g, Keys.Control Or Keys.V)
            g.EndEdit()
            ' Two clipboard lines fill rows 2 and 3; row 2 holds DATA_02, as the check after Salva
            ' shows.
            Assert.Equal({"A1", "A2"}, {g(1, 2).Value, g(1, 3).Value})
            ' Cerca: FLAG_ 5 shows the FLAG page from FLAG_05; an unknown address shows the label.
            Ed.cmbCerca.SelectedIndex = 1 : Ed.txtCerca.Text = "5" : Ed.btnCerca.PerformClick()
            Assert.Equal("FLAG_05", g(0, g.FirstDisplayedScrollingRowIndex).Value)
            ' The wait for row 150 is done outside R, because the grid scrolls in later UI
            ' messages, which cannot run while this thread blocks in Invoke.
            Ed.cmbCerca.SelectedIndex = 0 : Ed.txtCerca.Text = "150" : Ed.btnCerca.PerformClick()
        End Sub)
        Ui.WaitFor(Function() Ed.dgvEditorSimbolico.Rows(150).Displayed, 5)
        R(Sub()
            Dim g = Ed.dgvEditorSimbolico
            ' An address with no row leaves the grid where it is and shows the label instead.
            Ed.txtCerca.Text = "9999" : Ed.btnCerca.PerformClick()
            Assert.True(Ed.lblNonTrovato.Visible)
            Ui.Raise(Ed.chkDATA, "OnClick", EventArgs.Empty)
        End Sub)
        ' Holds every box since the constructor, including those from the edits above.
        Assert.Contains("Simbolico già", Msgs())
        ' DATA_00 gets a bit list; two bits are named, a duplicate is refused.
        Ans(DialogResult.Yes)
        ' Column 3 of row 0 adds the bit list; the Yes queued above answers the box it opens.
        R(Sub() Ui.ClickCell(Ed.dgvEditorSimbolico, 3, 0))
        Dim Bit = F(Function() Ui.Forms.frmSimbolicoBIT)
        ' Column 4 opens the bit window modally, so it is started with Open.
        Open(Sub() Ui.ClickCell(Ed.dgvEditorSimbolico, 4, 0), Bit)
        Ans(DialogResult.OK)
        R(Sub()
            ' The list has 16 rows, one per bit of a word, numbered from 0, so row 15 shows "15".
            Assert.Equal("15", Bit.dgvEditorSimbolico(0, 15).Value)
            EditCell(Bit.dgvEditorSimbolico, 1, 1, "POMPA") : EditCell(Bit.dgvEditorSimbolico, 1, 2, "pompa")
            ' "pompa" matches "POMPA" apart from case and is refused like the word name above.
            Assert.Equal("", Bit.dgvEditorSimbolico(1, 2).Value)
            Bit.btnOK.PerformClick()
        End Sub)
        Gone(Bit)
        ' Locked, the grid and Salva are off; unlocked, Salva stores the names.
        Ans(DialogResult.OK)
        R(Sub()
            ' The bit names reach ElencoBIT_DATA when the bit window's OK is pressed, before the
            ' editor is saved.
            Assert.Equal("POMPA", ElencoBIT_DATA("DATA_00")(1).Simbolico)
            Ed.chkBloccoSimbolici.Checked = False
            ' Unchecking the box sets the lock flag to True, and the grid and Salva are switched
            ' off.
            Assert.True(S.Flg_Block_Simb)
            Assert.False(Ed.btnOK.Enabled Or Ed.dgvEditorSimbolico.Enabled)
            Ed.chkBloccoSimbolici.Checked = True
            Ed.btnOK.PerformClick()
        End Sub)
        Gone(Ed)
        Assert.Contains("Operazione completata", Msgs())
        R(Sub()
            ' Row 0 kept both edits, the paste put A1 on DATA_02, and IdSimbolico(0) holds
            ' "MOTORE".
            Assert.Equal({"Motore", "Motore pompa", "A1", "MOTORE"}, {Op("DATA_00").Simbolico, Op("DATA_00").Commento, Op("DATA_02").Simbolico, IdSimbolico(0)})
        End Sub)
        ' Esci drops the edits; the bit list is removed at once.
        Open(Sub() M.tsmEditorSimbolico.PerformClick(), Ed)
        Ans(DialogResult.Yes)
        R(Sub()
            ' Row 5 holds DATA_05; the edit should be lost when Esci closes the editor.
            EditCell(Ed.dgvEditorSimbolico, 1, 5, "NUOVO")
            Ui.ClickCell(Ed.dgvEditorSimbolico, 3, 0)
            Ed.btnAnnulla.PerformClick()
        End Sub)
        Gone(Ed)
        R(Sub()
            Assert.Equal("", Op("DATA_05").Simbolico)
            ' The bit list is gone even though Esci dropped the other edits, so its removal is not
            ' undone.
            Assert.False(ElencoBIT_DATA.ContainsKey("DATA_00"))
        End Sub)
    End Sub

    <Fact>
    Public Sub FixedSymbolsAreSetAgainAndRefusedWhileLocked()
        R(Sub()
            ' One fixed symbol is overwritten and one comment added, so the job must put back the
            ' first and clear the second.
            Op("DATA_124").Simbolico = "ALTRO" : Op("DATA_10").Commento = "nota"
            S.Flg_Block_Simb = True
        End Sub)
        Ans(DialogResult.OK)
        ' While locked the job refuses after a single box, which is answered with OK.
        R(Sub() M.tsmImpostaSimboliciFissi.PerformClick())
        Assert.Contains("bloccati", Msgs())
        R(Sub() S.Flg_Block_Simb = False)
        ' Unlocked, Yes confirms the job and OK closes its completion box.
        Ans(DialogResult.Yes)
        Ans(DialogResult.OK)
        R(Sub() M.tsmImpostaSimboliciFissi.PerformClick())
        Assert.Contains("Operazione completata", Msgs())
        R(Sub() Assert.Equal({"ETH_IP_1", ""}, {Op("DATA_124").Simbolico, Op("DATA_10").Commento}))
        ' Its file missing, the job ends in the failure message.
        Dim Fissi As String = Path.Combine(WorkDirectory, "Languages", "Simb_Fissi_ITA.txt")
        ' Renaming the file away makes the job fail to find it; the Finally block renames it back
        ' for later tests and for the start.
        File.Move(Fissi, Fissi & ".bak")
        Try
            ' Three boxes are answered in order: the confirmation, then two more, among which is
            ' the failure text.
            Ans(DialogResult.Yes) : Ans(DialogResult.OK) : Ans(DialogResult.OK)
            R(Sub() M.tsmImpostaSimboliciFissi.PerformClick())
            Dim Shown As String = Msgs()
            Assert.Contains(ResourcesLang(99), Shown)
            Assert.DoesNotContain("completata", Shown)
        Finally
            File.Move(Fissi & ".bak", Fissi)
        End Try
    End Sub

    <Fact>
    Public Sub WatchListIsSavedToAFileAndLoadedIntoBothGrids()
        Ans(DialogResult.OK)
        R(Sub() M.tsmSalvaElencoVarDebug.PerformClick())
        ' With an empty list Salva refuses with a message and opens no file dialog.
        Assert.Contains("vuoto", Msgs())
        R(Sub()
            ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_05", .Tipo = "HEXA"})
            ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "TIMER_03", .Tipo = "TIMER"})
            Op("DATA_05").Simbolico = "LIVELLO" : Op("TIMER_03").Commento = "ritardo"
            ' A full bit list for DATA_05, named B0 to B15, so the saved file has a bit section to
            ' read back.
            ElencoBIT_DATA.Add("DATA_05", Enumerable.Range(0, 16).Select(Function(b) New StrutturaOperandi With {.Indirizzo = CStr(b), .Simbolico = "B" & b}).ToList())
        End Sub)
        ' This handler types Temp into the save dialog and stays first in the queue until the
        ' dialog has closed, so the OK queued after it waits for the box that follows.
        Ui.OnDialog(Ui.FileName(Temp))
        Ans(DialogResult.OK)
        R(Sub() M.tsmSalvaElencoVarDebug.PerformClick())
        Assert.True(File.Exists(Temp))
        R(Sub()
            ' Everything the file holds is cleared, so the load has to bring it all back.
            ElencoDebug.Clear() : PulisciSimboliciCommenti() : ElencoBIT_DATA.Clear()
            AggiornaElencoDebug(M.dgvDebugger, 0)
        End Sub)
        Ui.OnDialog(Ui.FileName(Temp))
        ' No answer is queued here; Ui closes a box that nothing answers after 15 s.
        R(Sub() M.tsmCaricaElencoVarDebug.PerformClick())
        R(Sub()
            Assert.Equal({"DATA_05", "TIMER_03"}, ElencoDebug.Select(Function(v) v.Indirizzo))
            Assert.Equal("HEXA", ElencoDebug(0).Tipo)
            For Each g In {M.dgvDebugger, Ui.Forms.frmDebug.dgvDebugger}
                ' Column 2 shows the symbol: LIVELLO for DATA_05, and nothing for TIMER_03, which
                ' had only a comment.
                Assert.Equal({"LIVELLO", ""}, {g(2, 0).Value, g(2, 1).Value})
            Next
            Assert.Equal("ritardo", Op("TIMER_03").Commento)
            Assert.Equal("B15", ElencoBIT_DATA("DATA_05")(15).Simbolico)
        End Sub)
    End Sub

    <Fact>
    Public Sub WatchListAddsDeletesAndEditsAVariableUpToItsLimit()
        Dim Var = F(Function() Ui.Forms.frmVarDebug)
        R(Sub()
            ' Two clicks add two rows, one per click.
            M.btnAggiungiDebug.PerformClick() : M.btnAggiungiDebug.PerformClick()
            Assert.Equal(2, M.dgvDebugger.RowCount)
        End Sub)
        ' Modifica: TIMER chosen with Sfoglia, a symbol written (F4), a comment saved (F5), type and width.
        Open(Sub() Ui.ClickCell(M.dgvDebugger, 0, 1), Var)
        R(Sub() Var.cmbIndirizzoVar.Text = "TIMER")
        Dim El = F(Function() Ui.Forms.frmElenco)
        Open(Sub() Var.btnSfogliaData.PerformClick(), El)
        R(Sub()
            ' Item 7 of the list fills the address box with "07", two digits.
            El.lstElenco.SelectedIndex = 7
            El.btnOK.PerformClick()
        End Sub)
        Ui.WaitFor(Function() Var.txtIndirizzoVar.Text = "07")
        Dim Ri = F(Function() Ui.Forms.frmRichiesta)
        ' btnScriviSimb opens the prompt window for the symbol.
        Open(Sub() Var.btnScriviSimb.PerformClick(), Ri)
        R(Sub()
            Ri.txtRisposta.Text = "CICLO"
            Ri.btnOK.PerformClick()
        End Sub)
        Ui.WaitFor(Function() Var.txtSimbolico.Text = "CICLO")
        ' Queued for the confirmation that btnSalvaComm asks for.
        Ans(DialogResult.Yes)
        R(Sub()
            Var.txtCommento.Text = "tempo ciclo"
            Var.btnSalvaComm.PerformClick()
            Var.cmbTipoVar.Text = "TIMER" : Var.cmbDimensione.Text = "LONG_WIDE"
        End Sub)
        ' A mistake the dialog checks: a symbol for an address that does not exist.
        Ans(DialogResult.OK)
        R(Sub()
            ' An empty address makes the symbol job refuse with "Indirizzo non valido".
            Var.txtIndirizzoVar.Text = ""
            Var.btnScriviSimb.PerformClick()
        End Sub)
        Assert.Contains("Indirizzo non valido", Msgs())
        R(Sub()
            ' A pasted decimal number is not taken as an address number.
            Var.txtIndirizzoVar.Text = "1.5"
            ' Setting "07" again leaves a valid address for OK.
            Var.txtIndirizzoVar.Text = "07"
            Var.btnOK.PerformClick()
        End Sub)
        Gone(Var)
        R(Sub()
            Dim v = ElencoDebug(1)
            ' The address is built from area and number with the separator of Plc 0: TIMER and 07
            ' give TIMER_07.
            Assert.Equal({"TIMER_07", "TIMER", "LONG_WIDE"}, {v.Indirizzo, v.Tipo, v.Dimensione})
            Assert.Equal({"CICLO", "tempo ciclo"}, {Op("TIMER_07").Simbolico, Op("TIMER_07").Commento})
            Assert.Equal("CICLO", M.dgvDebugger(2, 1).Value)
        End Sub)
        ' Cancella row 0 (Yes), then the limit of 200.
        Ans(DialogResult.Yes)
        R(Sub()
            ' The current cell picks the row that Cancella removes; the Yes queued above answers
            ' its confirmation.
            M.dgvDebugger.CurrentCell = M.dgvDebugger(1, 0)
            M.btnCancellaDebug.PerformClick()
            Assert.Equal({"TIMER_07"}, ElencoDebug.Select(Function(v) v.Indirizzo))
            ' Blank entries are added straight to the list up to 200, without going through the
            ' grid.
            Do While ElencoDebug.Count < 200 : ElencoDebug.Add(New StrutturaVarDebug) : Loop
        End Sub)
        Ans(DialogResult.OK)
        ' At 200 the add is refused: the count stays 200 and the message names the limit.
        R(Sub() M.btnAggiungiDebug.PerformClick())
        R(Sub() Assert.Equal(200, ElencoDebug.Count))
        Assert.Contains("(200)", Msgs())
    End Sub

    <Fact>
    Public Sub ViewsSwitchBetweenListAllDataEepromAndFlashInEachWidth()
        R(Sub()
            Dim g = M.dgvDebugger
            ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_07"})
            AggiornaElencoDebug(g, 0)
            ' Ctrl+B shows every DATA word, NumDATA rows, and turns off the add button.
            Key(M, Keys.Control Or Keys.B)
            Assert.Equal(NumDATA, g.RowCount)
            Assert.False(M.btnAggiungiDebug.Enabled)
            ' Ctrl+A brings back the watch list, with DATA_07 in its last row.
            Key(M, Keys.Control Or Keys.A)
            Assert.Equal("DATA_07", g(1, g.RowCount - 1).Value)
            ' F11 shows EEPROM from EEPROM_00, 1024 rows.
            Key(M, Keys.F11)
            Assert.Equal({"EEPROM_00", 1024}, {g(1, 0).Value, g.RowCount})
            ' Quad Flash: 65536 words two bytes apart (too many rows for Mono's grid, so not shown here).
            Flg_Memory = 2 : Ini_Addr = 16
            ' The list itself is checked here, not the grid.
            AggiornaIndirizziEEpromFlash()
            Assert.Equal({"FLASH_02000012", 65536}, {ElencoDebug(1).Indirizzo, ElencoDebug.Count})
            ' Back to EEPROM from 0, so the next steps start from a known view.
            Flg_Memory = 1 : Ini_Addr = 0
            M.txtIniAddr.Text = "100" : M.btnAggiorna.PerformClick()
            Assert.Equal("EEPROM_100", g(1, 0).Value)
            Key(M, Keys.PageUp)
            ' PageUp moves the start up by 1000: 100 gives 1100.
            Assert.Equal("1100", M.txtIniAddr.Text)
            Key(M, Keys.PageDown) : Key(M, Keys.PageDown)
            ' Two PageDowns from 1100 give 100, then 0 instead of -900: the start stops at 0.
            Assert.Equal("0", M.txtIniAddr.Text)
            M.rbLong.Checked = True
            ' In the long width rows are two words apart, so row 1 is EEPROM_02, and column 4
            ' shows LONG_WIDE.
            Assert.Equal({"EEPROM_02", "LONG_WIDE"}, {g(1, 1).Value, g(4, 1).Value})
            M.tsmHEX.PerformClick()
            ' Column 3 shows the type the width and format give: long in HEX is HEXA, long in DEC
            ' is WORD, floating point in HEX is STRING.
            Assert.Equal("HEXA", g(3, 1).Value)
            M.tsmDEC.PerformClick()
            Assert.Equal("WORD", g(3, 1).Value)
            M.rbFloatingPoint.Checked = True
            M.tsmHEX.PerformClick()
            Assert.Equal("STRING", g(3, 1).Value)
        End Sub)
        ' Espandi keeps the same state, and hands its own back.
        Dim Dbg = F(Function() Ui.Forms.frmDebug)
        ' btnExpand opens frmDebug modally, so it is started with Open.
        Open(Sub() M.btnExpand.PerformClick(), Dbg)
        R(Sub()
            Assert.True(Dbg.rbEEprom.Checked And Dbg.rbFloatingPoint.Checked)
            Assert.Equal("EEPROM_02", Dbg.dgvDebugger(1, 1).Value)
            Dbg.rbWord.Checked = True
            Dbg.btnChiudi.PerformClick()
        End Sub)
        ' Waited for outside R, because the state is copied back only once the closed window's
        ' modal loop has ended.
        Ui.WaitFor(Function() M.rbWord.Checked)
        R(Sub()
            Assert.True(M.rbEEprom.Checked)
            Assert.Equal("EEPROM_01", M.dgvDebugger(1, 1).Value)
            Key(M, Keys.F10)
            ' The EEPROM and Flash views filled ElencoDebug, yet F10 brings back the watch list
            ' with DATA_07 alone.
            Assert.Equal({"DATA_07"}, ElencoDebug.Select(Function(v) v.Indirizzo))
        End Sub)
    End Sub

    <Fact>
    Public Sub OptionsSetThemeIconsPortBaudRemoteAndPlcType()
        Dim Opz = F(Function() Ui.Forms.frmOpzioniProgetto)
        R(Sub()
            Dim Themes = M.tsmTema.DropDownItems.OfType(Of ToolStripMenuItem).ToArray()
            ' Going from 7 down to 0 ends on theme 0; after each click S.Tema is the item's index
            ' and exactly one item is checked.
            For t As Integer = 7 To 0 Step -1
                Themes(t).PerformClick()
                Assert.Equal(t, S.Tema)
                Assert.Equal(1, Themes.Count(Function(i) i.Checked))
            Next
            Assert.EndsWith(": Blu", M.tssLabelStato.Text)
            M.tscIcone.SelectedIndex = 1
            ' Icon size 1 scales menu images to 16 px; index 0 gives the 32 px that the start
            ' shows.
            Assert.Equal(16, M.MenuStripMain.ImageScalingSize.Width)
            Assert.EndsWith("Piccole", M.tssLabelIcone.Text)
            M.tscIcone.SelectedIndex = 0
            M.tscPortaComPc.SelectedIndex = 2 : M.tscBaudRate.SelectedIndex = 3
            ' The label shows the port index plus one, and BaudRate keeps the list index, 3, not a
            ' rate.
            Assert.EndsWith("COM 3", M.tssLabelCOM.Text)
            Assert.Equal(3, S.BaudRate)
            M.tscPortaComPc.SelectedIndex = 0 : M.tscBaudRate.SelectedIndex = 1
        End Sub)
        ' Remote port, and CPU ARM with 1024 DATA: No keeps the old type, Yes changes it.
        For Each Answer In {DialogResult.No, DialogResult.Yes}
            Open(Sub() M.tsmOpzioniProgetto.PerformClick(), Opz)
            ' Queued after Open, so it answers the box that btnOK brings up for ARM with 1024
            ' DATA.
            Ui.AnswerMessage(Answer)
            R(Sub()
                Opz.txtPorta.Text = "2106"
                Opz.rbCPU_ARM.Checked = True : Opz.chk1024DATA.Checked = True
                Opz.btnOK.PerformClick()
            End Sub)
            Gone(Opz)
            ' Plc becomes 4 only after Yes; the port 2106 is saved either way.
            R(Sub() Assert.Equal({If(Answer = DialogResult.Yes, 4, 0), 2106}, {S.Plc, CInt(S.IP_Port)}))
        Next
        R(Sub()
            ' Plc 4 with 1024 DATA gives 1024 DATA words, with "." as separator.
            Assert.Equal({1024, AscW("."c)}, {NumDATA, AscW(Separatore)})
            M.rbRemoto.Checked = True
            ' In remote mode the status label shows the port instead of the COM number.
            Assert.EndsWith(": 2106", M.tssLabelCOM.Text)
            M.rbSeriale.Checked = True
        End Sub)
    End Sub

    <Fact>
    Public Sub GprsItemLogBoxInfoAddressAndSpeedFields()
        R(Sub()
            M.tsmDebugGPRS.PerformClick()
            ' While on, the serial choice is relabelled GPRS and remote is off; a second click
            ' turns it off again.
            Assert.True(M.tsmDebugGPRS.Checked)
            Assert.Equal("GPRS", M.rbSeriale.Text)
            Assert.False(M.rbRemoto.Enabled)
            M.tsmDebugGPRS.PerformClick()
            Assert.Equal("Debugger Modem GPRS = OFF", M.tsmDebugGPRS.Text)
            Assert.True(M.rbRemoto.Enabled)
            M.chkScriviFileLog.Checked = True
            ' The main window's box sets FlgScriviFileLog and frmDebug's box together.
            Assert.True(FlgScriviFileLog And Ui.Forms.frmDebug.chkScriviFileLog.Checked)
            M.chkScriviFileLog.Checked = False
            Assert.False(FlgScriviFileLog Or Ui.Forms.frmDebug.chkScriviFileLog.Checked)
            M.txtAddress.Text = "300"
            ' An address over 255 is saved as 255, and an empty box as "0".
            Assert.Equal("255", S.AddrPLC)
            M.txtAddress.Text = ""
            Assert.Equal("0", S.AddrPLC)
            M.txtVelocitaScrittura.Text = "250"
            ' The speed is the debug timer's interval in ms.
            Assert.Equal(250, M.TimerDebug.Interval)
            ' The speed is at least 10, in both windows.
            M.txtVelocitaScrittura.Text = "5"
            Assert.Equal({"10", "10"}, {M.txtVelocitaScrittura.Text, S.VelocitaScrittura.ToString})
            Ui.Forms.frmDebug.txtVelocitaScrittura.Text = "5"
            Assert.Equal("10", Ui.Forms.frmDebug.txtVelocitaScrittura.Text)
            ' Shift with a digit key would type a symbol: it types nothing.
            Dim Shifted As New KeyEventArgs(Keys.Shift Or Keys.D1)
            ' Raised on frmDebug's box, which must refuse it like the main one.
            Ui.Raise(Ui.Forms.frmDebug.txtVelocitaScrittura, "OnKeyDown", Shifted)
            Assert.True(Shifted.SuppressKeyPress)
            ' Puts back the speed that later tests expect.
            M.txtVelocitaScrittura.Text = "100"
        End Sub)
        Dim Info = F(Function() Ui.Forms.frmInfo)
        ' The Info window is modal, so it is started with Open.
        Open(Sub() M.tsmInfo.PerformClick(), Info)
        R(Sub()
            Assert.StartsWith(ResourcesLang(94), Info.LabelVersion.Text)
            Assert.Contains("Città", Info.TextBoxDescription.Text)
            Info.OKButton.PerformClick()
        End Sub)
        Gone(Info)
    End Sub

    <Fact>
    Public Sub ListFileFormatIsReadBackWithItsRules()
        R(Sub()
            ' Written as the type's default list, which the next start reads back.
            ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_03", .Tipo = "INT", .Dimensione = "LONG_WIDE"})
            Op("FLAG_12").Simbolico = "FINECORSA"
            ' Writes Default_STANDARD.deb in WorkDirectory: the list section first, then the
            ' symbols.
            SalvaElencoDefault(False)
            Dim Lines = File.ReadAllLines(Path.Combine(WorkDirectory, "Default_STANDARD.deb"))
            Assert.Equal({"[Variabili Debugger]", "NUM_VAR_DEBUG=1", "VarDebug_0_Indirizzo=DATA_03", "VarDebug_0_Tipo=INT", "VarDebug_0_Dimensione=LONG_WIDE"}, Lines.Take(5))
            Assert.Contains("FLAG_12=FINECORSA", Lines)
            ElencoDebug.Clear() : PulisciSimboliciCommenti()
            CaricaElencoDefault()
            Assert.Equal("LONG_WIDE", ElencoDebug(0).Dimensione)
            ' Loading the list also chooses the width of its first entry in the main window.
            Assert.True(M.rbLong.Checked)
            Assert.Equal("FINECORSA", Op("FLAG_12").Simbolico)
            ' The other separator is converted, long texts are cut, unknown addresses dropped.
            File.WriteAllLines(Temp, {"NUM_VAR_DEBUG=1", "VarDebug_0_Indirizzo=DATA.09", "[Simbolici]", "DATA_09=NOMELUNGHISSIMO", "DATA_99999=X",
                "[End Simbolici]", "[Commenti]", "DATA_09=" & New String("c"c, 50), "[End Commenti]",
                "[Bit_Simbolici]", "DataBitKey=DATA_09", "Indirizzo_00=0", "Simbolico_00=PRIMO", "[End Bit_Simbolici]"})
            ' A second file is read from its first section on, after one that ended with bit symbols.
            CaricaElencoVarDebug(Temp) : CaricaElencoVarDebug(Temp)
            ' DATA.09, the long texts and the unknown address are handled without any message box.
            Assert.Empty(Ui.Messages)
            Assert.Equal("PRIMO", ElencoBIT_DATA("DATA_09")(0).Simbolico)
            ' "DATA.09" becomes DATA_09 under Plc 0, and the 15-letter symbol is cut to its first
            ' 12.
            Assert.Equal({"DATA_09", "NOMELUNGHISS"}, {ElencoDebug(0).Indirizzo, Op("DATA_09").Simbolico})
            ' The 50-character comment is cut to 40.
            Assert.Equal(40, Op("DATA_09").Commento.Length)
            Assert.False(IdOperandi.ContainsKey("DATA_99999"))
            ' An empty default list is saved again, so later starts load no DATA_03.
            ElencoDebug.Clear() : SalvaElencoDefault(False)
        End Sub)
    End Sub

    <Fact>
    Public Sub OperandTablesFollowThePlcTypeAndTheArmAddressRules()
        R(Sub()
            ' Per Plc: DATA, TIM, RTF, NVDATA and the separator.
            Dim Expected = {({2048, 64, 0, 0}, "_"), ({2048, 32, 0, 0}, "."), ({1024, 32, 0, 0}, "."), ({12288, 256, 1536, 0}, "."), ({8192, 256, 1536, 2048}, ".")}
            For Plc As Integer = 0 To 4
                S.Plc = Plc
                InizializzaOperandi()
                Assert.Equal(Expected(Plc).Item1, {NumDATA, NumTIM, NumRTF, NumNVDATA})
                Assert.Equal(Expected(Plc).Item2, Separatore)
                Assert.Equal(IdOperandi.Count, ElencoOperandi.Count)
                Assert.Equal(NumRTF > 0, IdOperandi.ContainsKey("RTF" & Separatore & "00"))
                ' The first KEY entry is numbered 01 and comes right after the DATA, FLAG and SYS
                ' entries.
                Assert.Equal("KEY" & Separatore & "01", ElencoOperandi(NumDATA + NumFLAG + NumSYS).Indirizzo)
            Next
            ' CPU ARM: high FLAG and DATA numbers fold back into the tables; 1024 DATA on request.
            Assert.Equal({"FLAG.308", "FLAG.2047", "DATA.8308", "DATA.8000"},
                {"FLAG.2100", "FLAG.2047", "DATA.16500", "DATA.8000"}.Select(Function(a) ControllaDataFlagARM(a)))
            S.NumDATA1024 = True
            InizializzaOperandi()
            ' With 1024 DATA, DATA.1023 is the last one, while NVDATA still reaches 2047.
            Assert.False(IdOperandi.ContainsKey("DATA.1024"))
            Assert.True(IdOperandi.ContainsKey("NVDATA.2047"))
        End Sub)
    End Sub

    <Fact>
    Public Sub SymbolsAreUniqueAcrossAddresses()
        R(Sub()
            Op("SYS_05").Simbolico = "ALLARME"
            ' A symbol already held by SYS_05 is refused for DATA_01.
            Assert.False(CheckSimbolico("ALLARME", "DATA_01"))
            ' It is accepted for the address that holds it, when empty, and when it differs only
            ' in case.
            Assert.True(CheckSimbolico("ALLARME", "SYS_05") And CheckSimbolico("", "DATA_01") And CheckSimbolico("Allarme", "DATA_01"))
        End Sub)
    End Sub

    <Fact>
    Public Sub ValuePromptCapsTheValueToTheWidthAndSign()
        R(Sub()
            ElencoDebug.Add(New StrutturaVarDebug With {.Indirizzo = "DATA_01", .Tipo = "INT"})
            ' Clears the globals the prompt reads and sets, so this test starts from a known
            ' state.
            IdWrite = 0 : ImgBackRichiesta = 0 : FlgOK = False
        End Sub)
        Dim Ri = F(Function() Ui.Forms.frmRichiesta)
        For Each Tipo In {"INT", "WORD"}
            ' ShowDialog is modal, so Open posts it instead of waiting for it.
            Open(Sub() Ri.ShowDialog(), Ri)
            R(Sub()
                Dim t = Ri.txtRisposta
                If Tipo = "INT" Then
                    ' Signed 16 bits: 32767, one more with the minus sign, stored as 65536 - n.
                    t.Text = "40000" : Assert.Equal("32767", t.Text)
                    Ri.dudSegno.SelectedIndex = 1
                    ' With the minus sign set, 40000 is capped at 32768.
                    t.Text = "40000" : Assert.Equal("32768", t.Text)
                    ' Pasted text that is no number is cleared.
                    t.Text = "abc" : Assert.Equal("", t.Text)
                    t.Text = "5"
                Else
                    ' Unsigned: 32 bits for LONG, 16 bits in HEX.
                    FlgOK = True : t.Text = "99999999999" : Assert.Equal("4294967295", t.Text)
                    FlgOK = False : Ri.rbHEX.Checked = True
                    ' In HEX the word cap is FFFF, so 1FFFF loses its top digit.
                    t.Text = "1FFFF" : Assert.Equal("FFFF", t.Text)
                End If
                Ri.btnOK.PerformClick()
                ' INT with minus and 5 stores 65536 - 5 = 65531; WORD with FFFF stores 65535.
                Assert.Equal(If(Tipo = "INT", "65531", "65535"), Risposta)
                ' Switches the type for the loop's WORD pass.
                ElencoDebug(0).Tipo = "WORD"
            End Sub)
            Gone(Ri)
        Next
        ' An empty box is no value, signed with the minus sign and in HEX.
        R(Sub() ElencoDebug(0).Tipo = "INT")
        For Each Hexa In {False, True}
            Open(Sub() Ri.ShowDialog(), Ri)
            R(Sub()
                If Hexa Then Ri.rbHEX.Checked = True
                Ri.dudSegno.SelectedIndex = 1
                Ri.txtRisposta.Text = ""
                Ri.btnOK.PerformClick()
                Assert.Equal("", Risposta)
            End Sub)
            Gone(Ri)
        Next
        ' Puts DEC back, so later prompts start in decimal.
        R(Sub() Ri.rbDEC.Checked = True)
    End Sub

End Class
