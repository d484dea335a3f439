' Handles the main form's menu and toolbar commands: program exit, the memory read/write dialog,
' the hex/decimal display switch, the debugger on/off and GPRS modes, language, serial and icon
' settings, help and info. Commands that change the debug list or link first stop the debugger
' with SpegniDebugger. They note whether it was running so that frmDebug.AccendiDebugger can
' restart it afterwards. A 500 ms pause or a ThreadTx.Join lets transmission finish before the
' next step. Setting changes are saved to My.Settings at once and then shown on the status strip.
Imports System.Threading
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub Esci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmEsci.Click
        ' Shutdown order matters: stop the debugger, wait for ThreadTx to finish, and optionally
        ' save the default list. The End statement then terminates the process immediately.
        If FlgStartDebug = True Then
            SpegniDebugger()
            Thread.Sleep(500)
        End If

        If ThreadTx IsNot Nothing Then
            ThreadTx.Join()
        End If

        If chkDATA.Checked = True Then
            SalvaElencoDefault(False)
        End If

        End
    End Sub

    Private Sub LeggiMemoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLeggiMemoria.Click
        ' The running state is captured before stopping, so the debugger is restarted only if it
        ' was on when the dialog opened.
        Dim WasStarted As Boolean = FlgStartDebug

        If FlgStartDebug = True Then
            SpegniDebugger()
            Thread.Sleep(500)
        End If

        ' True marks a read, and ScriviMemoria_Click sets False before opening the same frmMemory
        ' dialog. The remote choice is copied so the dialog follows the current link selection.
        FlgRdWrMemory = True
        FlgDebugRemoto = rbRemoto.Checked
        frmMemory.ShowDialog()

        If WasStarted = True Then
            frmDebug.AccendiDebugger()
        End If

    End Sub

    Private Sub ScriviMemoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmScriviMemoria.Click
        ' This mirrors LeggiMemoria_Click, differing only in the FlgRdWrMemory value.
        Dim WasStarted As Boolean = FlgStartDebug

        If FlgStartDebug = True Then
            SpegniDebugger()
            Thread.Sleep(500)
        End If

        FlgRdWrMemory = False
        FlgDebugRemoto = rbRemoto.Checked
        frmMemory.ShowDialog()

        If WasStarted = True Then
            frmDebug.AccendiDebugger()
        End If
    End Sub

    Private Sub tsmHEX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHEX.Click

        ' Format changes are ignored while floating-point display is selected.
        If rbFloatingPoint.Checked = False Then

            Dim WasStarted As Boolean = FlgStartDebug
            ' Unlike the memory handlers, the debugger is stopped here without checking
            ' FlgStartDebug and without the 500 ms pause.
            SpegniDebugger()

            ' FlgOnLoad stays True while every entry's Tipo is rewritten and the grid is rebuilt,
            ' and it is cleared afterwards.
            FlgOnLoad = True
            For ii As Integer = 0 To ElencoDebug.Count - 1
                ElencoDebug(ii).Tipo = "HEXA"
            Next

            AggiornaElencoDebug(dgvDebugger, 0)
            FlgOnLoad = False

            If WasStarted = True Then
                ' The previous transmit thread must end before the debugger is started again.
                ThreadTx.Join()
                frmDebug.AccendiDebugger()
            End If

        End If
    End Sub

    Private Sub tsmDEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDEC.Click

        If rbFloatingPoint.Checked = False Then

            ' This matches tsmHEX_Click, except that each entry's Tipo becomes "WORD".
            Dim WasStarted As Boolean = FlgStartDebug
            SpegniDebugger()

            FlgOnLoad = True
            For ii As Integer = 0 To ElencoDebug.Count - 1
                ElencoDebug(ii).Tipo = "WORD"
            Next

            AggiornaElencoDebug(dgvDebugger, 0)
            FlgOnLoad = False

            If WasStarted = True Then
                ThreadTx.Join()
                frmDebug.AccendiDebugger()
            End If

        End If
    End Sub

    Private Sub tsmDebugger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDebugger.Click
        frmDebug.ShowDialog()
    End Sub

    Private Sub tsmAccendiSpegniDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAccendiSpegniDebug.Click
        ' The item's checked state decides whether the debugger is started or stopped.
        If tsmAccendiSpegniDebug.Checked = True Then
            frmDebug.AccendiDebugger()
        Else
            SpegniDebugger()
        End If

    End Sub

    Private Sub tsmDebugGPRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDebugGPRS.Click
        ' The check mark is toggled here in code, and AggiornatsmDebugGPRS then applies the new
        ' state.
        tsmDebugGPRS.Checked = Not tsmDebugGPRS.Checked
        AggiornatsmDebugGPRS()
    End Sub

    ''' <summary>
    ''' The GPRS state is mirrored onto the radio buttons of both this form and frmDebug. When on,
    ''' the serial button is renamed "GPRS", forced selected, and the remote option disabled. When
    ''' off, the localized ResourcesLang(53) label returns and remote is enabled again.
    ''' </summary>
    Public Sub AggiornatsmDebugGPRS()

        If tsmDebugGPRS.Checked = True Then
            tsmDebugGPRS.Text = "Debugger Modem GPRS = ON"
            rbSeriale.Text = "GPRS"
            rbSeriale.Checked = True
            rbSeriale.Enabled = True
            rbRemoto.Enabled = False

            frmDebug.rbSeriale.Text = "GPRS"
            frmDebug.rbSeriale.Checked = True
            frmDebug.rbSeriale.Enabled = True
            frmDebug.rbRemoto.Enabled = False

        Else
            tsmDebugGPRS.Text = "Debugger Modem GPRS = OFF"
            rbSeriale.Text = ResourcesLang(53)
            rbSeriale.Enabled = True
            rbRemoto.Enabled = True

            frmDebug.rbSeriale.Text = ResourcesLang(53)
            frmDebug.rbSeriale.Enabled = True
            frmDebug.rbRemoto.Enabled = True
        End If
        ' Usable again whenever the debugger stops, except with Remoto chosen.
        tsmDebugGPRS.Enabled = Not rbRemoto.Checked

        AggiornaStatusStripMain()
    End Sub

    ''' <summary>
    ''' All four language items share this handler. Clearing every check and then checking the
    ''' sender leaves exactly one selected, and its Tag is stored as the integer LinguaPC.
    ''' </summary>
    Private Sub CambioLingua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmItaliano.Click, tsmPolacco.Click, tsmTedesco.Click, tsmInglese.Click
        Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        tsmItaliano.Checked = False
        tsmInglese.Checked = False
        tsmPolacco.Checked = False
        tsmTedesco.Checked = False

        menu.Checked = True

        My.Settings.LinguaPC = Convert.ToInt32(menu.Tag)
        My.Settings.Save()

        AggiornaLingua()
        AggiornaStatusStripMain()
        ' The debug grid is rebuilt after the language change.
        AggiornaElencoDebug(dgvDebugger, 0)

    End Sub

    Private Sub tscPortaComPc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscPortaComPc.SelectedIndexChanged
        ' The list index is saved, not the port name, so it depends on the list order.
        My.Settings.PortaComPC = tscPortaComPc.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()
    End Sub

    Private Sub tscBaudRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscBaudRate.SelectedIndexChanged
        ' The baud rate is also stored as a list index.
        My.Settings.BaudRate = tscBaudRate.SelectedIndex
        My.Settings.Save()
        AggiornaStatusStripMain()
    End Sub

    Private Sub tscIcone_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscIcone.SelectedIndexChanged
        My.Settings.Icone = tscIcone.SelectedIndex
        My.Settings.Save()

        AggiornaIcone(tscIcone.SelectedIndex)
        AggiornaStatusStripMain()
    End Sub

    Private Sub OpzioniProgetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOpzioniProgetto.Click
        frmOpzioniProgetto.ShowDialog()
    End Sub

    Private Sub tsmHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHelp.Click

        Dim FileHelp As String = WorkDirectory

        ' LinguaPC 0 opens the Italian help file, and any other value opens the English one, both
        ' looked up in WorkDirectory.
        If My.Settings.LinguaPC = 0 Then
            FileHelp += "\Help_Ita.chm"
        Else
            FileHelp += "\Help_Eng.chm"
        End If

        Help.ShowHelp(Me, FileHelp, HelpNavigator.AssociateIndex)

    End Sub

    Private Sub tsmInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmInfo.Click
        frmInfo.ShowDialog()
    End Sub
End Class
