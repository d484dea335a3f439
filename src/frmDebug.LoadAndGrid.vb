' This is the debug window of a larger program. On load it copies its settings from the main
' window and from shared globals. In use it keeps both windows in step and lets the user edit
' debug variables or ask for a value to be written. While debugging runs, a timer paints the
' latest values into the grid. The windows share state through globals such as ElencoDebug,
' ValueDATA, Flg_Memory, FlgStartDebug, IdWrite and FlgWrite. On closing, the window saves the
' grid into ElencoDebug before the main window's grid is refreshed, then stops the timer.
Imports System.IO
Imports System.Windows
Imports System.Threading

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " --- Metodi gestione elenco variabili debug --- "

    ''' <summary>
    ''' Copies the address (column 1), type (column 3) and size (column 4) of each grid row into the
    ''' ElencoDebug entry with the same index. It therefore assumes the rows line up with the list
    ''' one to one. Any exception, such as a row past the end of the list or an empty cell, ends the
    ''' copy and is shown in an error box.
    ''' </summary>
    Public Sub SalvaVariabiliDebug(ByVal sender As Object)
        Try

            ' With an empty list nothing is copied, even if the grid still has rows.
            If ElencoDebug.Count = 0 Then Exit Sub

            ' The sender must be a DataGridView; the closing handler passes dgvDebugger.
            Dim dgv As DataGridView = DirectCast(sender, DataGridView)

            For Each rowx As DataGridViewRow In dgv.Rows
                ' Columns 0, 2, 5 and 6 are not written back; column 5 holds the live value that
                ' the timer fills in.
                ElencoDebug(rowx.Index).Indirizzo = dgv.Item(1, rowx.Index).Value.ToString
                ElencoDebug(rowx.Index).Tipo = dgv.Item(3, rowx.Index).Value.ToString
                ElencoDebug(rowx.Index).Dimensione = dgv.Item(4, rowx.Index).Value.ToString
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region


    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub frmDebug_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'chiudo il form debug - Salvo Nuovo array elenco dati debug
        SalvaVariabiliDebug(dgvDebugger)
        ' Runs after the save above so the main grid shows the edited list, positioned on the row
        ' of its current cell.
        AggiornaElencoDebug(frmMain.dgvDebugger, frmMain.dgvDebugger.CurrentCellAddress.Y)
        'Disabilito il timer debug 
        TimerDebug.Enabled = False
        ' Both buttons are set so the window shows debugging as off once the timer has stopped.
        rbDebugON.Checked = False
        rbDebugOFF.Checked = True
    End Sub

#Region " ------------------------ Tasti e Controlli --------------------------- "

    ''' <summary>
    ''' Lets the user choose the log file path, starting in the folder of the path already saved.
    ''' The path is stored and persisted at once, and shown in lblFileLog, only when the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub btnSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        Dim saveFile As New SaveFileDialog
        Try
            saveFile.Title = ResourcesLang(50)
            saveFile.InitialDirectory = System.IO.Path.GetDirectoryName(My.Settings.PathFileLog)
            saveFile.Filter = ResourcesLang(50) & " Text (*.txt)|*.txt|" & ResourcesLang(50) & " Excel (*.csv)|*.csv|" & ResourcesLang(51) & " (*.*)|*.*"
            saveFile.FilterIndex = 1
            saveFile.RestoreDirectory = False
            saveFile.OverwritePrompt = True
            If saveFile.ShowDialog() <> DialogResult.OK Then Exit Sub

            My.Settings.PathFileLog = saveFile.FileName
            My.Settings.Save()
            lblFileLog.Text = My.Settings.PathFileLog

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Shared by the start address and write speed boxes. Ctrl+C and Ctrl+V pass through untouched,
    ''' while every other Ctrl or Alt combination is suppressed. For example, Ctrl+C passes, Shift+5
    ''' is suppressed and NumPad5 is allowed.
    ''' </summary>
    Private Sub Text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                             Handles txtIniAddr.KeyDown, txtVelocitaScrittura.KeyDown
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub

        If e.Alt Or e.Control Then e.SuppressKeyPress = True

        ' D0-D9 are the top-row digit keys and NumPad0-NumPad9 the keypad digits. Any other key is
        ' suppressed unless it is a digit or one of the editing and navigation keys listed; a
        ' top-row digit with Shift types a symbol and is suppressed too.
        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 OrElse e.Shift) Then
            If (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) Then
                If e.KeyCode <> Keys.Back AndAlso _
                   e.KeyCode <> Keys.Delete AndAlso _
                   e.KeyCode <> Keys.Home AndAlso _
                   e.KeyCode <> Keys.End AndAlso _
                   e.KeyCode <> Keys.Insert AndAlso _
                   e.KeyCode <> Keys.Left AndAlso _
                   e.KeyCode <> Keys.Right Then

                    e.SuppressKeyPress = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Keeps the start address within the range of the selected memory and stores it in Ini_Addr.
    ''' Nothing happens while WorkDirectory is Nothing.
    ''' </summary>
    Private Sub txtIniAddr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles txtIniAddr.TextChanged
        If WorkDirectory Is Nothing Then Exit Sub

        ' An emptied box becomes "0", so CLng below never sees an empty string.
        If txtIniAddr.Text = String.Empty Then txtIniAddr.Text = "0"
        ' The flash view allows up to UInt32.MaxValue (4294967295) and the other views up to
        ' UInt16.MaxValue (65535). For example, typing 70000 in the DATA view rewrites the box to
        ' 65535, and that new text re-enters this handler.
        If rbQuadFlash.Checked Then
            If CLng(txtIniAddr.Text) >= UInt32.MaxValue Then txtIniAddr.Text = UInt32.MaxValue.ToString
        Else
            If CLng(txtIniAddr.Text) >= UInt16.MaxValue Then txtIniAddr.Text = UInt16.MaxValue.ToString
        End If
        Ini_Addr = txtIniAddr.Text
    End Sub

    ''' <summary>
    ''' Keeps the write speed at 10 or more. It persists the value, mirrors it to the main window
    ''' and uses it as the timer interval in milliseconds. Nothing happens while WorkDirectory is
    ''' Nothing.
    ''' </summary>
    Private Sub txtVelocitaScrittura_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                             Handles txtVelocitaScrittura.TextChanged
        If WorkDirectory Is Nothing Then Exit Sub

        If txtVelocitaScrittura.Text.Length = 0 Then txtVelocitaScrittura.Text = "1"

        ' An empty box first becomes "1" and then, because 1 is below 10, becomes "10". A typed 5
        ' likewise becomes 10.
        If CInt(txtVelocitaScrittura.Text) < 10 Then txtVelocitaScrittura.Text = "10"

        My.Settings.VelocitaScrittura = txtVelocitaScrittura.Text
        My.Settings.Save()
        frmMain.txtVelocitaScrittura.Text = txtVelocitaScrittura.Text

        If CInt(My.Settings.VelocitaScrittura) > 0 Then TimerDebug.Interval = CInt(My.Settings.VelocitaScrittura)
    End Sub


    ''' <summary>
    ''' FlgOnLoad stays True for the whole load and is cleared only on the last line.
    ''' </summary>
    Private Sub frmDebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FlgOnLoad = True
        Me.Icon = My.Resources.ValriLin
        Me.WindowState = FormWindowState.Maximized
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CenterToScreen()

        AggiornaTestiDebug()

        ' A snapshot of the list is taken when none exists yet, or when the DATA view is shown
        ' without ALL.
        If TmpElencoDebug Is Nothing OrElse (Flg_Memory = 0 AndAlso Not Flg_All) Then
            SalvaTmpElencoDebug()
        End If

        rbRemoto.Visible = True

        chkDATA.Checked = Not Flg_All
        chkALL.Checked = Flg_All

        ' Flg_Memory selects the view: 0 is DATA, 1 is EEPROM and 2 is the flash view.
        rbDATA.Checked = (Flg_Memory = 0)
        rbEEprom.Checked = (Flg_Memory = 1)
        rbQuadFlash.Checked = (Flg_Memory = 2)

        ' Ini_Addr is saved here and restored after Cambio_Memoria, so the address chosen before
        ' opening survives the call.
        Dim SavedIniAddr As Long = Ini_Addr
        ' Cambio_Memoria passes its log box to the main window, so the main window's choice is
        ' read first and put back below.
        Dim LogMain As Boolean = frmMain.chkScriviFileLog.Checked
        Flg_Memory = 99
        Call Cambio_Memoria()
        Ini_Addr = SavedIniAddr
        txtIniAddr.Text = Ini_Addr

        ' Set after Cambio_Memoria, which ticks WORD for the EEPROM and flash views.
        rbWord.Checked = (Flg_Dimension = WordType.Word)
        rbLong.Checked = (Flg_Dimension = WordType.Long)
        rbFloatingPoint.Checked = (Flg_Dimension = WordType.FloatingPoint)

        ' Fills the grid from the list, starting at row 0.
        AggiornaElencoDebug(dgvDebugger, 0)

        ' Setting this text raises txtVelocitaScrittura_TextChanged, which saves the speed and
        ' sets the timer interval.
        txtVelocitaScrittura.Text = frmMain.txtVelocitaScrittura.Text
        chkScriviFileLog.Checked = LogMain

        rbSeriale.Checked = frmMain.rbSeriale.Checked
        rbRemoto.Checked = frmMain.rbRemoto.Checked

        rbSeriale.Enabled = frmMain.rbSeriale.Enabled
        rbRemoto.Enabled = frmMain.rbRemoto.Enabled

        ' The timer runs only if debugging was already started from the main window; otherwise the
        ' status panel is left transparent.
        If FlgStartDebug Then
            TimerDebug.Enabled = True
            rbDebugON.Checked = True
        Else
            SplitContainerDebugger.Panel2.StateCommon.Color1 = Color.Transparent
            rbDebugOFF.Checked = True
        End If

        btnDataDefault.Visible = False
        btnCopiaPrimoData.Visible = False

        ' The buttons are hidden, but their enabled state still follows the checked button's Tag:
        ' both are disabled when the Tag is "ALL".
        btnDataDefault.Enabled = If(CheckSetDebug.CheckedButton.Tag.ToString = "ALL", False, True)
        btnCopiaPrimoData.Enabled = If(CheckSetDebug.CheckedButton.Tag.ToString = "ALL", False, True)

        btnDownloadLog.Visible = True

        FlgOnLoad = False
    End Sub

#End Region

#Region " --- Traduzione form Debug --- "

    ''' <summary>
    ''' Fills every caption, column header and tooltip from ResourcesLang by index. Headers are set
    ''' by position, so columns 0 to 6 must exist in this order.
    ''' </summary>
    Private Sub AggiornaTestiDebug()
        Me.Text = ResourcesLang(44) & " : " & ResourcesLang(52)

        If frmMain.tsmDebugGPRS.Checked Then
            rbSeriale.Text = "GPRS"
        Else
            ' The port setting is zero-based, so a setting of 0 shows "COM 1".
            rbSeriale.Text = ResourcesLang(53) & " : COM " & (My.Settings.PortaComPC + 1).ToString
        End If

        ' Joins the four stored address parts with dots; for example, 192, 168, 1 and 10 give
        ' 192.168.1.10.
        rbRemoto.Text =
            ResourcesLang(54) & ":" &
            My.Settings.IP_Addr_0 & "." & My.Settings.IP_Addr_1 & "." & My.Settings.IP_Addr_2 & "." & _
            My.Settings.IP_Addr_3

        dgvDebugger.Columns(0).HeaderText = ResourcesLang(55)
        dgvDebugger.Columns(1).HeaderText = ResourcesLang(27)
        dgvDebugger.Columns(2).HeaderText = ResourcesLang(28)
        dgvDebugger.Columns(3).HeaderText = ResourcesLang(24)
        dgvDebugger.Columns(4).HeaderText = ResourcesLang(33)
        dgvDebugger.Columns(5).HeaderText = ResourcesLang(56)
        dgvDebugger.Columns(6).HeaderText = ResourcesLang(57)

        btnAggiungiDebug.Text = ResourcesLang(59)
        btnCancellaDebug.Text = ResourcesLang(60)
        btnChiudi.Text = ResourcesLang(61)

        btnDataDefault.Text = ResourcesLang(62)
        btnDataDefault.Values.ExtraText = ResourcesLang(63)

        btnCopiaPrimoData.Text = ResourcesLang(64)
        btnCopiaPrimoData.Values.ExtraText = ResourcesLang(65)

        btnDownloadLog.Text = ResourcesLang(69)
        btnDownloadLog.Values.ExtraText = ResourcesLang(70)

        lblVelocitaScrittura.Text = ResourcesLang(71) & " :"

        chkScriviFileLog.Text = ResourcesLang(49)
        lblFileLog.Text = My.Settings.PathFileLog
        btnSfoglia.Text = ResourcesLang(30)

        chkDATA.Text = ResourcesLang(72) & " [CTRL+A]"
        chkALL.Text = ResourcesLang(73) & " [CTRL+B]"

        btnAggiorna.Text = ResourcesLang(146)
        lblIniAddr.Text = ResourcesLang(147)

        ToolTipHelp.SetToolTip(btnAggiungiDebug, ResourcesLang(74))
        ToolTipHelp.SetToolTip(btnCancellaDebug, ResourcesLang(75))

        ToolTipHelp.SetToolTip(rbDebugON, ResourcesLang(76))
        ToolTipHelp.SetToolTip(rbDebugOFF, ResourcesLang(77))

        ToolTipHelp.SetToolTip(lblVelocitaScrittura, ResourcesLang(78))
        ToolTipHelp.SetToolTip(chkScriviFileLog, My.Settings.PathFileLog)
    End Sub

#End Region

#Region " --- Eventi Click/Cambio Form --- "

    ''' <summary>
    ''' Mirrors the log choice to the main window and to FlgScriviFileLog.
    ''' </summary>
    Private Sub chkScriviFileLog_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles chkScriviFileLog.CheckedChanged
        frmMain.chkScriviFileLog.Checked = chkScriviFileLog.Checked
        FlgScriviFileLog = chkScriviFileLog.Checked
    End Sub

    ''' <summary>
    ''' Wired only to rbRemoto's event; it copies both radio states to the main window.
    ''' </summary>
    Private Sub rbRemoto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles rbRemoto.CheckedChanged
        frmMain.rbSeriale.Checked = rbSeriale.Checked
        frmMain.rbRemoto.Checked = rbRemoto.Checked
    End Sub

    ''' <summary>
    ''' Clicks on the header row (RowIndex -1) are ignored. In the DATA view, column 0 opens the
    ''' variable editor. Column 6 asks for a value to write.
    ''' </summary>
    Private Sub dgvDebugger_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
            Handles dgvDebugger.CellClick
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 0 AndAlso Flg_Memory = 0 Then
            'Edit
            IdWrite = e.RowIndex
            frmVarDebug.ShowDialog()
            AggiornaElencoDebug(dgvDebugger, IdWrite)
            AggiornaElencoDebug(frmMain.dgvDebugger, IdWrite)
        End If

        If e.ColumnIndex = 6 Then
            ' No write is offered in the flash view, none is offered while debugging is stopped,
            ' and none is offered for addresses that do not start with DATA or EEPROM.
            If Flg_Memory = 2 Then Exit Sub

            If Not FlgStartDebug Then
                MessageBox.Show(ResourcesLang(81), ResourcesLang(82), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Not dgv.Item(1, e.RowIndex).Value.ToString.StartsWith("DATA") AndAlso
               Not dgv.Item(1, e.RowIndex).Value.ToString.StartsWith("EEPROM") Then

                MessageBox.Show(ResourcesLang(83), ResourcesLang(82), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ImgBackRichiesta = 0

            IdWrite = e.RowIndex
            ' FlgOK marks a LONG_WIDE variable for the request dialog.
            FlgOK = If(ElencoDebug(IdWrite).Dimensione = "LONG_WIDE", True, False)

            frmRichiesta.lblRichiesta.Text = ResourcesLang(82) & " - " &
                                             ElencoDebug(IdWrite).Indirizzo &
                                             " [" & ElencoDebug(IdWrite).Dimensione & "] DEC : "
            frmRichiesta.Text = ResourcesLang(82)

            frmRichiesta.txtRisposta.Text = "0"
            ' Ten digits fit a 32-bit value such as 4294967295; five fit 65535.
            frmRichiesta.txtRisposta.MaxLength = If(ElencoDebug(IdWrite).Dimensione = "LONG_WIDE", 10, 5)
            frmRichiesta.ShowDialog()

            ' An empty answer cancels the write. Otherwise WriteVal and FlgWrite queue the value
            ' for row IdWrite.
            If Not Risposta = String.Empty Then
                WriteVal = CLng(Risposta)
                FlgWrite = True
            End If

            ' Moves the selection off the button column back to the address cell.
            dgvDebugger.Item(1, e.RowIndex).Selected = True
        End If
    End Sub

    Private Sub dgvDebugger_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                            Handles dgvDebugger.CellDoubleClick
        ' Double-clicking any cell of a row opens the editor, but only in the DATA view.
        If e.RowIndex < 0 Then Exit Sub

        If Flg_Memory <> 0 Then Exit Sub

        'Edit
        IdWrite = e.RowIndex
        frmVarDebug.ShowDialog()
        AggiornaElencoDebug(dgvDebugger, IdWrite)
        AggiornaElencoDebug(frmMain.dgvDebugger, IdWrite)
    End Sub

#End Region

#Region " ---- Timer Debug ---- "
    ''' <summary>
    ''' Each tick colours the status panels red when FlgErrorDebug is set and green otherwise,
    ''' repainting them only if the colour changed. It then copies ValueDATA into column 5, writes
    ''' the log, shows the COM settings and turns debugging off if it was stopped.
    ''' </summary>
    Private Sub TimerDebug_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDebug.Tick
        Dim LastRow As Integer = 0
        Dim LastVal As String = String.Empty

        Try
            'Debug Status
            Dim tmpColorPanel As Color = SplitContainerDebugger.Panel2.StateCommon.Color1
            SplitContainerDebugger.Panel2.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)
            PanelSerRem.StateCommon.Color1 = If(FlgErrorDebug, Color.Red, Color.LightGreen)

            SplitContainerDebugger.Refresh()
            If tmpColorPanel <> SplitContainerDebugger.Panel2.StateCommon.Color1 Then
                SplitContainerDebugger.Panel2.Refresh()
                PanelSerRem.Refresh()
            End If

            ' Rows past the end of ValueDATA, and Nothing entries, are skipped. A value containing
            ' "Error" colours its cell red.
            For y As Integer = 0 To ElencoDebug.Count - 1
                If y < ValueDATA.Count Then
                    ' LastRow and LastVal record the row being painted, so an error box reports
                    ' where the loop stopped.
                    LastRow = y : LastVal = ValueDATA(y)

                    If Not ValueDATA(y) Is Nothing Then
                        If y < ValueDATA.Count Then
                            dgvDebugger.Item(5, y).Value = ValueDATA(y)
                        End If

                        If y < ValueDATA.Count Then
                            dgvDebugger.Item(5, y).Style.BackColor = If(ValueDATA(y).Contains("Error"), Color.Red, Color.LightGreen)
                        End If
                    End If
                End If
            Next

            ScriviFileLog()
            lblComSettings.Text = DatiCOM

            If Not FlgStartDebug Then SpegniDebugger()

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "Id = " & LastRow.ToString & " ; Last Val =" & If(LastVal Is Nothing, "NOTHING", LastVal),
                            ResourcesLang(22) & " [3]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
