' Main window of a debugging tool that reads and writes values in a device's memories over a
' serial link. At load it restores the language, theme, serial port, baud rate, device address and
' log path from the settings. It also empties a temporary instruction file and fills the debug
' list with defaults. Keyboard shortcuts, menu items and radio buttons change shared module-level
' state (Ini_Addr, Flg_Memory, Flg_Dimension, ElencoDebug, FlgStartDebug), which frmDebug and the
' other dialogs also read and write. While the debugger runs, TimerDebug copies ValueDATA into the
' grid's value column. SpegniDebugger stops the timer, blanks the grid, closes the log and waits
' for the transmit thread.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Gestione Tasti Direzionali - ESC & CTRL + Z"

    ''' <summary>
    ''' Ctrl+Shift+D toggles the debugger. Ctrl+A, B, W, L and F pick the data scope or word size.
    ''' Unmodified F10 to F12 pick the memory, PageUp and PageDown step the start address by 1000,
    ''' and Enter runs the refresh button.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+Shift+D also enters the Ctrl block below, but D has no case there, so nothing else
        ' happens.
        If e.Control And e.Shift Then
            If e.KeyCode = Keys.D Then
                ' If the debugger is not off it is switched off; otherwise frmDebug switches it
                ' on.
                If rbDebugOFF.Checked = False Then
                    rbDebugOFF.Checked = True
                    SpegniDebugger()
                Else
                    rbDebugON.Checked = True
                    frmDebug.AccendiDebugger()
                End If
            End If
        End If

        ' Only Control is tested here, so the same shortcuts also fire with Shift held, e.g.
        ' Ctrl+Shift+A still checks chkDATA.
        If e.Control Then 'if CTRL key is pressed 
            Select Case e.KeyCode
                Case Keys.A
                    chkDATA.Checked = True
                Case Keys.B
                    chkALL.Checked = True
                Case Keys.W
                    rbWord.Checked = True
                Case Keys.L
                    rbLong.Checked = True
                Case Keys.F
                    rbFloatingPoint.Checked = True
            End Select
        End If

        ' Only unmodified keys reach the second Select: Shift or Alt leaves the handler at once.
        If Not e.Control Then 'if CTRL key is not pressed  
            If e.Shift Then 'if SHIFT key is pressed 
                Exit Sub
            End If
            If e.Alt Then 'if ALT key is pressed 
                Exit Sub
            End If

            Select Case e.KeyCode
                Case Keys.F10
                    rbDATA.Checked = True
                Case Keys.F11
                    rbEEprom.Checked = True
                Case Keys.F12
                    rbQuadFlash.Checked = True

                Case Keys.PageUp
                    ' The upper limit is UInt32.MaxValue for quad flash and 65535 otherwise. With
                    ' Ini_Addr = 65000 on DATA, 65000 > 64535, so it is set to 65535; with 100 it
                    ' becomes 1100, so the result never passes the limit.
                    Ini_Addr = If(Ini_Addr > If(rbQuadFlash.Checked, UInt32.MaxValue, UInt16.MaxValue) - 1000, _
                                   If(rbQuadFlash.Checked, UInt32.MaxValue, UInt16.MaxValue), Ini_Addr + 1000)
                    ' Setting the text raises txtIniAddr_TextChanged, which parses it again into
                    ' Ini_Addr and clamps it.
                    txtIniAddr.Text = Ini_Addr.ToString()

                Case Keys.PageDown
                    ' Floors at 0: 2500 becomes 1500, and 400 becomes 0 rather than going
                    ' negative.
                    Ini_Addr = If(Ini_Addr < 1000, 0, Ini_Addr - 1000)
                    txtIniAddr.Text = Ini_Addr.ToString()

                Case Keys.Enter
                    ' The KeyEventArgs is passed on as the click's EventArgs, since it derives
                    ' from that type.
                    btnAggiorna_Click(sender, e)

            End Select
        End If
    End Sub

#End Region

#Region "Caricamento Form Main"
    ''' <summary>
    ''' Order matters: the work folder is checked, the language and theme are applied, settings are
    ''' reloaded into the controls, and the temp file is reset. Only then are the debug list and its
    ''' defaults built.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Associa il Percorso di Lavoro
        WorkDirectory = System.Windows.Forms.Application.StartupPath
        FlgOnLoad = True    'Segnala l'inizio della fase di Load

        'Controllo Percorso di Lavoro
        If Not Directory.Exists(WorkDirectory) Then
            ' End stops the whole process at once, so no later step of Load runs.
            MessageBox.Show("The Directory '" & WorkDirectory & "' doesn't exists!", "Directory Not Found!", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End If

        FlgOnLoad = False   'Segnala la fine della fase di Load

        'Impostazione dell'Icona della Form/Finestra
        Me.Icon = My.Resources.ValriLin

        '-----------------------------------------------
        tsmItaliano.Checked = (My.Settings.LinguaPC = 0)
        ' Each language item is checked only when LinguaPC equals its number, so a value outside 0
        ' to 3 leaves all four unchecked.
        tsmInglese.Checked = (My.Settings.LinguaPC = 1)
        tsmPolacco.Checked = (My.Settings.LinguaPC = 2)
        tsmTedesco.Checked = (My.Settings.LinguaPC = 3)

        '-----------------------------------------------
        'Selezione del Tema da Applicare
        Select Case My.Settings.Tema
            ' The Case value must match the last argument of AggiornaTema, because that
            ' argument is saved back as Tema.
            Case 0   'Office 2010 Blue
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                AggiornaTema(True, False, False, False, False, False, False, False, 0)

            Case 2   'Office 2010 Black
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black
                AggiornaTema(False, False, True, False, False, False, False, False, 2)

            Case 3  'SparkleOrange
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
                AggiornaTema(False, False, False, True, False, False, False, False, 3)

            Case 4  'SparklePurple
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple
                AggiornaTema(False, False, False, False, True, False, False, False, 4)

            Case 5  'SparkleBlue
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
                AggiornaTema(False, False, False, False, False, True, False, False, 5)

            Case 6  'ProfessionalSystem
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                AggiornaTema(False, False, False, False, False, False, True, False, 6)

            Case 7  'Custom
                ' Case 7 uses the ProfessionalOffice2003 palette, the same one the
                ' tsmTemaProfessionalOffice2003 menu item sets.
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                AggiornaTema(False, False, False, False, False, False, False, True, 7)

            Case Else  'Office 2010 Silver
                ' Any stored value other than 0 and 2 to 7 lands here and is saved back as 1, so a
                ' bad Tema value is replaced by Silver.
                DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
                AggiornaTema(False, True, False, False, False, False, False, False, 1)
        End Select

        AggiornaLingua()

        '----------------------------------------------------------------
        'Resetto le Impostazioni Inziali della Comunicazione e dell'Indirizzo PLC
        My.Settings.Reload()    'Impostazione delle precedenti scelte Seriale e PLC
        ' Reload rereads the saved settings. Tema was already saved by AggiornaTema
        ' above, so the theme choice is not lost.
        tscPortaComPc.SelectedIndex = My.Settings.PortaComPC
        ' These indexes come straight from the settings; an index outside a combo's item range
        ' makes the setter throw and stops Load.
        tscBaudRate.SelectedIndex = My.Settings.BaudRate
        tscIcone.SelectedIndex = My.Settings.Icone
        txtAddress.Text = My.Settings.AddrPLC
        ' An empty log path defaults to Resources\LogDebugger.txt under the startup folder and is
        ' saved at once, so later runs keep it.
        If My.Settings.PathFileLog = String.Empty Then
            My.Settings.PathFileLog = WorkDirectory & "\Resources\LogDebugger.txt"
            My.Settings.Save()
        End If

        '----------------------------------------------------------------
        'Resetto il File TmpIstructionList
        Try
            ' This StreamWriter constructor creates or overwrites the file, so after this it holds
            ' only one empty line.
            FileWriter = New StreamWriter(WorkDirectory & "\Resources\TmpIstructionList.txt")
            FileWriter.WriteLine(String.Empty)
            FileWriter.Close()
            ' Clearing the shared field keeps later code from finding a closed writer in it.
            FileWriter = Nothing
        Catch ex As Exception
            ' If the file cannot be written, for example because the Resources folder is missing,
            ' the program shows an error and ends.
            MessageBox.Show(ResourcesLang(137), ResourcesLang(138), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

        '----------------------------------------------------------
        'Gestione Debug
        'Controllo la Check che indica su quale memoria eseguire le operazioni
        Flg_Memory = 0
        ' Memory 0 is the one rbDATA stands for (see btnExpand_Click), and word-sized values are
        ' the starting default.
        Flg_Dimension = WordType.Word

        'Chiudo Splash Screen di Avvio
        frmSplashScreen.Close()

        '----------------------------------------
        'Dopo Aver impostato Tutto Aggiorno tutti i testi
        AggiornaStatusStripMain()   'Aggiorno tutti i testi

        '-------------------------------------------------
        ElencoDebug = New List(Of StrutturaVarDebug)  'Inizializzato elenco di button da aggiungere in debug 

        '-------------------------------------------------
        ElencoDebug.Clear()

        '-------------------------------------------------
        InizializzaOperandi()

        '-------------------------------------------------
        'Precarico le Variabili Debug da Default
        CaricaElencoDefault()

        FlgOnLoad = False   'Segnala la fine delle operazione di Load

    End Sub

#End Region

#Region "Chiusura Finestra Main"
    ''' <summary>
    ''' Join has no timeout here, so closing blocks until the transmit thread ends. The debug list
    ''' is saved only while chkDATA is checked.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ThreadTx IsNot Nothing Then
            ThreadTx.Join()    'Se il Thread è ancora attivo attendi che termini lo scambio dati
        End If

        If chkDATA.Checked Then SalvaElencoDefault(False)
    End Sub


    Public Sub AggiornaTestiTrasmissione()

        Me.Text = String.Format(My.Application.Info.ProductName & " - Vers. {0}", My.Application.Info.Version.ToString())
        Messaggio = String.Empty
        Titolo = String.Empty
        Me.Refresh()

    End Sub


#Region "Funzione per Aggiornamento Colore Tema Applicazione"

    ''' <summary>
    ''' Every caller passes exactly one True flag, which matches the palette it has just set, so
    ''' exactly one theme item ends up checked.
    ''' </summary>
    Private Sub AggiornaTema(FlgOffice2010Blue As Boolean, FlgOffice2010Silver As Boolean, FlgOffice2010Black As Boolean, FlgSparkleOrange As Boolean, FlgSparklePurple As Boolean, FlgSparkleBlue As Boolean, FlgProfessionalSystem As Boolean, FlgCustom As Boolean, IdTema As Integer)
        tsmTemaOffice2010Blue.Checked = FlgOffice2010Blue
        tsmTemaOffice2010Silver.Checked = FlgOffice2010Silver
        tsmTemaOffice2010Black.Checked = FlgOffice2010Black
        tsmTemaSparkleOrange.Checked = FlgSparkleOrange
        tsmTemaSparklePurple.Checked = FlgSparklePurple
        tsmTemaSparkleBlue.Checked = FlgSparkleBlue
        tsmTemaProfessionalSystem.Checked = FlgProfessionalSystem
        tsmTemaProfessionalOffice2003.Checked = FlgCustom

        ' Saving at once is what lets the theme survive the My.Settings.Reload call later in
        ' frmMain_Load.
        My.Settings.Tema = IdTema
        My.Settings.Save()

    End Sub

#End Region

    ''' <summary>
    ''' Each theme item does nothing when already checked. Otherwise it sets the global palette,
    ''' moves the check mark, saves the theme number and rebuilds the status strip texts.
    ''' </summary>
    Private Sub tsmTemaOffice2010Blue_Click(sender As Object, e As EventArgs) Handles tsmTemaOffice2010Blue.Click
        If tsmTemaOffice2010Blue.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
        AggiornaTema(True, False, False, False, False, False, False, False, 0)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaOffice2010Silver_Click(sender As Object, e As EventArgs) Handles tsmTemaOffice2010Silver.Click
        If tsmTemaOffice2010Silver.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Silver
        AggiornaTema(False, True, False, False, False, False, False, False, 1)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaOffice2010Black_Click(sender As Object, e As EventArgs) Handles tsmTemaOffice2010Black.Click
        If tsmTemaOffice2010Black.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.Office2010Black
        AggiornaTema(False, False, True, False, False, False, False, False, 2)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaSparkleOrange_Click(sender As Object, e As EventArgs) Handles tsmTemaSparkleOrange.Click
        If tsmTemaSparkleOrange.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleOrange
        AggiornaTema(False, False, False, True, False, False, False, False, 3)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaSparklePurple_Click(sender As Object, e As EventArgs) Handles tsmTemaSparklePurple.Click
        If tsmTemaSparklePurple.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparklePurple
        AggiornaTema(False, False, False, False, True, False, False, False, 4)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaSparkleBlue_Click(sender As Object, e As EventArgs) Handles tsmTemaSparkleBlue.Click
        If tsmTemaSparkleBlue.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.SparkleBlue
        AggiornaTema(False, False, False, False, False, True, False, False, 5)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaProfessionalSystem_Click(sender As Object, e As EventArgs) Handles tsmTemaProfessionalSystem.Click
        If tsmTemaProfessionalSystem.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
        AggiornaTema(False, False, False, False, False, False, True, False, 6)
        AggiornaStatusStripMain()
    End Sub

    Private Sub tsmTemaProfessionalOffice2003_Click(sender As Object, e As EventArgs) Handles tsmTemaProfessionalOffice2003.Click
        If tsmTemaProfessionalOffice2003.Checked Then Exit Sub
        DLC_Manager.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
        AggiornaTema(False, False, False, False, False, False, False, True, 7)
        AggiornaStatusStripMain()
    End Sub

#End Region

#Region "Gestione Scheda Debug"

    ''' <summary>
    ''' frmDebug adds the variable, then the grid is rebuilt from ElencoDebug, passing -1 instead of
    ''' a row index.
    ''' </summary>
    Private Sub btnAggiungiDebug_Click(sender As Object, e As EventArgs) Handles btnAggiungiDebug.Click
        frmDebug.AggiungiVarDebug()
        AggiornaElencoDebug(dgvDebugger, -1)
    End Sub

    Private Sub btnCancellaDebug_Click(sender As Object, e As EventArgs) Handles btnCancellaDebug.Click
        ' The running state is read before SpegniDebugger clears FlgStartDebug, so the debugger
        ' restarts only if it was running before the delete.
        Dim WasStarted As Boolean = FlgStartDebug

        SpegniDebugger()
        frmDebug.CancellaVarDebug(dgvDebugger)
        If WasStarted Then frmDebug.AccendiDebugger()
    End Sub

    ''' <summary>
    ''' Opens frmDebug modally, then copies the shared flags it may have changed back into this
    ''' form's check boxes and radio buttons.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpand.Click
        'NON MODIFICARE LA RIGA SUCCESSIVA
        Dim TmpDimension As Byte
        Dim TmpIniAddr As Long

        frmDebug.ShowDialog() 'Apre la Form di Debug - E' MODALE

        'Rinfresca la Form Principale in Base alle Modifiche
        chkDATA.Checked = Not Flg_All
        ' chkDATA and chkALL are always set opposite to each other from Flg_All.
        chkALL.Checked = Flg_All

        rbDATA.Checked = (Flg_Memory = 0)
        rbEEprom.Checked = (Flg_Memory = 1)
        rbQuadFlash.Checked = (Flg_Memory = 2)

        ' Size and start address are copied first because Cambio_Memoria can change them; both are
        ' put back after it returns.
        TmpDimension = Flg_Dimension
        TmpIniAddr = Ini_Addr


        ' The log choice made in the debug dialog stays: Cambio_Memoria sets the box from it.
        If chkScriviFileLog.Enabled Then FlgSaveCheckLog = chkScriviFileLog.Checked
        Flg_Memory = 99     'Assegno Valore Fuori Range il cui compito è di non Salvare ancora Flg_Memory
        Cambio_Memoria()    'Funzione di salvataggio elenco Debug - non scrive però il Salvataggio

        ' The size radios are set from the saved copy, not from Flg_Dimension, which may have
        ' changed by now.
        rbWord.Checked = (TmpDimension = WordType.Word)
        rbLong.Checked = (TmpDimension = WordType.Long)
        rbFloatingPoint.Checked = (TmpDimension = WordType.FloatingPoint)

        Ini_Addr = TmpIniAddr   'Devo Ripristinare Ini_Addr che è stata modificata dalla chiamata Sub CambioMemoria
        ' The Long is converted to text implicitly; TextChanged then parses it back into Ini_Addr
        ' and clamps it.
        txtIniAddr.Text = Ini_Addr
    End Sub


#Region "Pagina Debugger"

    ''' <summary>
    ''' Column 0 opens the variable editor, which works only on memory 0. Column 6 asks for a value
    ''' and queues it as a write through IdWrite, WriteVal and FlgWrite.
    ''' </summary>
    Private Sub dgvDebugger_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDebugger.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)

        ' Header clicks have RowIndex -1, and an empty ElencoDebug has no entry to edit.
        If e.RowIndex < 0 Then Exit Sub 'Se viene selezionata una cella della intestazione esci
        If ElencoDebug.Count <= 0 Then Exit Sub

        Select Case e.ColumnIndex
            Case 0      'Cella Label Nome Variabile
                If Flg_Memory <> 0 Then Exit Sub

                IdWrite = e.RowIndex
                frmVarDebug.ShowDialog()
                AggiornaElencoDebug(dgvDebugger, IdWrite)

            Case 6      'Cella Invio Richiesta Scrittura al PLC
                ' On memory 2 (quad flash) the write cell does nothing; elsewhere the debugger
                ' must be running and the address in column 1 must start with DATA or EEPROM.
                If Flg_Memory = 2 Then Exit Sub
                If (Not FlgStartDebug) Then
                    MessageBox.Show(ResourcesLang(81), ResourcesLang(82), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf Not (dgv(1, e.RowIndex).Value.ToString.StartsWith("DATA") OrElse dgv(1, e.RowIndex).Value.ToString.StartsWith("EEPROM")) Then
                    MessageBox.Show(ResourcesLang(83), ResourcesLang(82), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    ImgBackRichiesta = 0 'Indica al Programma che l'immagine di backGround è quella di Scelta Sconosciuta - idTemp = 0

                    IdWrite = e.RowIndex
                    ' FlgOK records whether the entry is LONG_WIDE before the request dialog
                    ' opens.
                    FlgOK = (ElencoDebug(IdWrite).Dimensione = "LONG_WIDE")

                    frmRichiesta.lblRichiesta.Text = ResourcesLang(82) & " - " & ElencoDebug(IdWrite).Indirizzo & " [" & ElencoDebug(IdWrite).Dimensione & "] DEC : "
                    frmRichiesta.Text = ResourcesLang(82)
                    frmRichiesta.txtRisposta.Text = "0"
                    ' Ten characters are enough for 4294967295 and five for 65535, matching long
                    ' and word entries.
                    frmRichiesta.txtRisposta.MaxLength = If(ElencoDebug(IdWrite).Dimensione = "LONG_WIDE", 10, 5)
                    frmRichiesta.ShowDialog()
                    ' An empty Risposta means no value was given. Otherwise CLng converts it, and
                    ' text it cannot convert throws out of this handler before FlgWrite is set.
                    If Risposta <> String.Empty Then
                        WriteVal = CLng(Risposta)
                        FlgWrite = True
                    End If

                    ' Moves the selection to the address cell of the same row.
                    dgvDebugger(1, e.RowIndex).Selected = True

                End If
        End Select
    End Sub

    ''' <summary>
    ''' A double-click anywhere on a row opens the same editor as a column 0 click, and also only on
    ''' memory 0.
    ''' </summary>
    Private Sub dgvDebugger_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDebugger.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub 'Se viene selezionata una cella della intestazione esci
        If ElencoDebug.Count <= 0 Then Exit Sub

        If Flg_Memory = 0 Then
            IdWrite = e.RowIndex
            frmVarDebug.ShowDialog()
            AggiornaElencoDebug(dgvDebugger, IdWrite)
        End If
    End Sub

#End Region

#End Region

#Region "Accensione e Spegnimento Debugger"

    Private Sub rbDebugOFF_Click(sender As Object, e As EventArgs) Handles rbDebugOFF.Click
        SpegniDebugger()

    End Sub

    Private Sub rbDebugON_Click(sender As Object, e As EventArgs) Handles rbDebugON.Click
        frmDebug.AccendiDebugger()

    End Sub

    ''' <summary>
    ''' Steps, in order: save the GPRS debug setting, clear FlgStartDebug and stop the timer, show
    ''' any pending debug message, and put the controls in their off state. Then the value cells are
    ''' blanked, the log writer closed, and the transmit thread given up to 4 s to finish.
    ''' </summary>
    Public Sub SpegniDebugger()
        Dim i As Integer
        'Gestione Dell'accensione e dello Spegnimento ed avvio del Debugger
        Try
            AggiornatsmDebugGPRS()  'Salva nel File di Setting il Debug GPRS
            ' The flag and timer are cleared first so no later Tick writes values back into the
            ' cells blanked below.
            FlgStartDebug = False
            TimerDebug.Enabled = False
            ' A pending message is shown only when frmDebug is hidden, then cleared so it appears
            ' once.
            If (MessaggioDebug <> String.Empty And Not frmDebug.Visible) Then
                MessageBox.Show(MessaggioDebug, TitoloDebug, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                MessaggioDebug = String.Empty
                TitoloDebug = String.Empty
            End If

            ' DarkOrange marks the off state; while running, TimerDebug paints the panels Red or
            ' LightGreen.
            SplitContainerDebugger.Panel1.BackColor = Color.DarkOrange
            rbDebugOFF.Checked = True
            tsmAccendiSpegniDebug.Text = "DEBUG = OFF"
            tsmAccendiSpegniDebug.Checked = False

            ' The device address box is enabled again here.
            txtAddress.Enabled = True

            If Not ElencoDebug Is Nothing Then
                For i = 0 To ElencoDebug.Count - 1
                    ' ElencoDebug can hold more entries than the grid has rows, so only existing
                    ' rows get their value cell blanked and turned gold. A cell is blanked only when it
                    ' holds text: under Mono each new value costs time that grows with the row index.
                    If dgvDebugger.RowCount > i Then
                        If CStr(dgvDebugger(5, i).Value) <> String.Empty Then dgvDebugger(5, i).Value = String.Empty
                        dgvDebugger(5, i).Style.BackColor = Color.Gold
                    End If
                Next i

                SplitContainerDebugger.Panel1.StateCommon.Color1 = Color.Transparent
                PanelSerRem.StateCommon.Color1 = Color.Transparent
            End If

            SplitContainerDebugger.Panel1.Refresh()
            PanelSerRem.Refresh()

            If DebugWriter IsNot Nothing Then
                DebugWriter.Close()
            End If

            If (ThreadTx IsNot Nothing) Then
                ' Waits at most 4000 ms; if the thread is still busy after that, shutdown goes on
                ' anyway.
                ThreadTx.Join(4000)   'Aspetta il Termine della Trasmissione
            End If

        Catch ex As Exception
            ' Errors are reported only when frmDebug is hidden, as with the pending message above.
            If Not frmDebug.Visible Then
                MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try
    End Sub

#End Region

#Region "Timer per Aggiornamento Lista Debug con contemporanea trasmissione dati e Spegnimento"

    ''' <summary>
    ''' On each tick the panels are colored from FlgErrorDebug and ValueDATA is copied into column
    ''' 5. The scroll position is stored and the log written. The debugger is switched off if
    ''' FlgStartDebug has been cleared.
    ''' </summary>
    Private Sub TimerDebug_Tick(sender As Object, e As EventArgs) Handles TimerDebug.Tick
        Dim i As Integer = 0
        Dim Dato As String = String.Empty
        Dim tmpColRS232 As Color
        Dim k As Integer

        Try

            tmpColRS232 = SplitContainerDebugger.Panel2.StateCommon.Color1

            ' Red when FlgErrorDebug is set, LightGreen otherwise, on both status panels.
            SplitContainerDebugger.Panel1.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)
            PanelSerRem.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)

            SplitContainerDebugger.Refresh()

            If tmpColRS232 <> SplitContainerDebugger.Panel2.StateCommon.Color1 Then
                SplitContainerDebugger.Panel2.Refresh()
                PanelSerRem.Refresh()
            End If

            ' Rows are updated only where ValueDATA has an entry: with 5 debug entries and 3
            ' values, rows 3 and 4 keep their old text. i and Dato keep the last index and value
            ' for the error message.
            For k = 0 To ElencoDebug.Count - 1
                If k < ValueDATA.Count Then
                    i = k
                    Dato = ValueDATA(k)

                    ' A Nothing value is skipped, so that cell keeps its previous value and color.
                    If ValueDATA(k) Is Nothing Then Continue For

                    If k < ValueDATA.Count Then dgvDebugger(5, k).Value = ValueDATA(k)

                    If k < ValueDATA.Count Then
                        ' A value whose text contains "Error" turns its cell red; any other value
                        ' turns it light green.
                        dgvDebugger(5, k).Style.BackColor = If(ValueDATA(k).Contains("Error"), Color.Red, Color.LightGreen)
                    End If
                End If
            Next k

            ' GetFirstRow gives -1 when no row is shown, and DisplayedRowCount(True) counts partly
            ' visible rows too.
            MainFirstDisplayedScrollingRowIndex = dgvDebugger.Rows.GetFirstRow(DataGridViewElementStates.Displayed)

            DisplayedRowCount = dgvDebugger.DisplayedRowCount(True)

            frmDebug.ScriviFileLog()

            ' When other code clears FlgStartDebug, the shutdown runs here, on the UI thread.
            If Not FlgStartDebug Then SpegniDebugger()


        Catch ex As Exception
            ' The message shows the last row index and value that were handled, with NOTHING for a
            ' missing value.
            MessageBox.Show(ex.Message & vbCrLf & "Id = " & i.ToString & " ; Last Val =" & If(Dato Is Nothing, "NOTHING", Dato), ResourcesLang(22) & " [3]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

#End Region


    ''' <summary>
    ''' Shared key filter for the speed, start address and device address boxes: only digits and
    ''' editing keys get through. Ctrl+C and Ctrl+V pass untouched, so pasted text can hold
    ''' non-digits.
    ''' </summary>
    Private Sub Text_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVelocitaScrittura.KeyDown, txtIniAddr.KeyDown, txtAddress.KeyDown

        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub
        ' Any other Ctrl or Alt combination has its key press suppressed.
        If e.Alt Or e.Control Then e.SuppressKeyPress = True  '*** Nasconde il Tasto Premuto (Blinking Command)

        'Accetta solo numeri
        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 OrElse e.Shift) Then
            ' Allowed keys are the top-row digits (without Shift), the keypad digits, Backspace,
            ' and the editing and arrow keys listed here. Everything else is suppressed.
            If (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) Then 'Se premuto numero tastierino numerico
                ' Backspace, Delete, Home, End, Insert and the left and right arrows stay allowed;
                ' every other key is suppressed.
                If (e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete _
                AndAlso e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End _
                AndAlso e.KeyCode <> Keys.Insert AndAlso e.KeyCode <> Keys.Left _
                AndAlso e.KeyCode <> Keys.Right) Then
                    e.SuppressKeyPress = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clamps the start address to the limit of the selected memory and stores it in Ini_Addr.
    ''' Writing Text inside this handler raises it again.
    ''' </summary>
    Private Sub txtIniAddr_TextChanged(sender As Object, e As EventArgs) Handles txtIniAddr.TextChanged

        ' An emptied box becomes "0", which raises this handler once more with a value it can
        ' parse.
        If txtIniAddr.Text = String.Empty Then txtIniAddr.Text = "0"

        Try
            If rbQuadFlash.Checked Then
                ' Typing 70000 on DATA gives 70000 >= 65535, so the text becomes "65535". The
                ' nested call stores 65535, and this call then stores the same value.
                If CLng(txtIniAddr.Text) >= UInt32.MaxValue Then txtIniAddr.Text = UInt32.MaxValue.ToString
            Else
                If CLng(txtIniAddr.Text) >= UInt16.MaxValue Then txtIniAddr.Text = UInt16.MaxValue.ToString
            End If

            Ini_Addr = CLng(txtIniAddr.Text)
        Catch ex As Exception
            ' Text that CLng cannot convert, e.g. pasted letters, shows the error and leaves
            ' Ini_Addr unchanged.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
