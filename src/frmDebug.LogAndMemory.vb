' Starts the debugger's polling thread. Downloads up to eight log areas from the device over the
' serial port into CSV files. Rebuilds the debug variable list when the user switches between the
' DATA view and the user list, or among the DATA, EEPROM and quad-flash areas. Each handler that
' rebuilds the list records whether the debugger was running, stops it, and raises FlgOnLoad while
' both grids (this form's and frmMain's) are refilled. It then joins the old ThreadTx before
' AccendiDebugger starts a new one. ElencoDebug is the live list, and TmpElencoDebug holds the
' user list that is saved and later restored.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "FUNZIONI"
    ''' <summary>
    ''' Does anything only while FlgStartDebug is False, so a repeated call does not start a second
    ''' Polling thread. It locks the link choice on both forms, opens the log file with a header
    ''' row, and then starts ThreadTx. Any exception shows its message and checks this form's OFF
    ''' button.
    ''' </summary>
    Public Sub AccendiDebugger()

        Try
            If FlgStartDebug = False Then
                ' The link type comes from frmMain's radio button, not this form's, so both forms
                ' run on the same link.
                FlgDebugRemoto = frmMain.rbRemoto.Checked
                If FlgDebugRemoto = True Then
                    ConnessioneRemota(True)
                End If
                rbSeriale.Enabled = False
                rbRemoto.Enabled = False
                frmMain.tsmDebugGPRS.Enabled = False
                frmMain.rbSeriale.Enabled = False
                frmMain.rbRemoto.Enabled = False

                ' This form's grid is refreshed only while the form is open; Load starts the
                ' timer when it opens on a running debugger.
                TimerDebug.Enabled = Me.Visible

                ' A value of zero or less keeps the timer's current interval. A non-numeric
                ' setting makes CInt throw, which lands in the Catch.
                If CInt(My.Settings.VelocitaScrittura) > 0 Then
                    TimerDebug.Interval = CInt(My.Settings.VelocitaScrittura)
                End If

                rbDebugON.Checked = True

                frmMain.tsmAccendiSpegniDebug.Text = "DEBUG = ON"
                frmMain.tsmAccendiSpegniDebug.Checked = True

                ' The running flags are set before ThreadTx is created, so they already hold when
                ' Polling begins.
                FlgStartDebug = True
                FlgFirstDebug = True
                FlgScriviFileLog = chkScriviFileLog.Checked

                ' The StreamWriter(path) constructor overwrites any existing file, so each start
                ' begins a fresh log.
                DebugWriter = New StreamWriter(My.Settings.PathFileLog)
                DebugWriter.WriteLine("      Time    ; " + ResourcesLang(27).PadLeft(12, " ") + " ; " + ResourcesLang(28).PadLeft(12, " ") + " ; " + ResourcesLang(56).PadLeft(12, " "))

                ' Handlers that stop and restart the debugger call ThreadTx.Join before coming
                ' back here, so the old thread has ended first.
                ThreadTx = New Thread(AddressOf Polling)
                ThreadTx.Start()

                frmMain.tsmAccendiSpegniDebug.Checked = True
                frmMain.tsmAccendiSpegniDebug.Text = "DEBUG = ON"
                frmMain.TimerDebug.Enabled = True
                frmMain.rbDebugON.Checked = True

            End If
        Catch ex As Exception
            frmWait.Dispose()
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rbDebugOFF.Checked = True

        End Try
    End Sub

    ''' <summary>
    ''' Passes False, so a running debugger is stopped through this form's SpegniDebugger and not
    ''' frmMain's.
    ''' </summary>
    Private Sub btnDownloadLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadLog.Click
        ScaricaFileLog(False)
    End Sub

    ''' <summary>
    ''' Reads up to eight log areas and writes each non-empty one to its own CSV, named after the
    ''' chosen file with the suffix _1 to _8. When FlgfrmMain is True, the debugger is stopped
    ''' through frmMain, otherwise through this form; either way this form restarts it.
    ''' </summary>
    Public Sub ScaricaFileLog(ByVal FlgfrmMain As Boolean)
        Dim Filename As String
        Dim NumeroDati As String
        Dim address As String
        Dim AddressCount As String
        Dim CorrectRead As Boolean
        Dim PosizioneIniziale As Integer
        Dim Riga() As String
        Dim Column As Integer
        Dim ColumnTot As String
        Dim DATA As Integer
        Dim Data2 As Integer
        Dim Response As DialogResult
        Dim IndirizzoPLC As String
        Dim riga1 As String
        Dim riga2 As String
        Dim dati As String
        Dim Indice As Integer
        Dim trama As String
        Dim tramaCheck As String
        Dim Offset As String
        Dim IncCount As Integer

        Dim flgDebugAttivo As Boolean
        ' Answering No returns at once, with the debugger and the port untouched.
        Response = MessageBox.Show(ResourcesLang(84), ResourcesLang(69) + " " + ResourcesLang(70), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Response = DialogResult.Yes Then
            Dim SaveFileDialog As New SaveFileDialog
            ' Reset so that the Finally block closes only a writer opened by this call.
            FileWriter = Nothing

            SaveFileDialog.Title = ResourcesLang(85)
            SaveFileDialog.InitialDirectory = My.Settings.DirSalvaVarie
            SaveFileDialog.Filter = ResourcesLang(70) + " (*.csv)|*.csv"
            SaveFileDialog.FilterIndex = 2
            SaveFileDialog.RestoreDirectory = False
            SaveFileDialog.OverwritePrompt = True
            SaveFileDialog.FileName = "LogFile.csv"
            ' Any result other than OK cancels before the debugger is touched or the
            ' port is opened.
            If SaveFileDialog.ShowDialog <> DialogResult.OK Then
                Exit Sub
            End If
            ' The chosen folder is saved as the starting folder for the next save dialog.
            My.Settings.DirSalvaVarie = Path.GetDirectoryName(SaveFileDialog.FileName)
            My.Settings.Save()
            ' Captured before the stop, so the Finally block restarts polling only when it was
            ' running on entry.
            flgDebugAttivo = FlgStartDebug

            frmWait.lblMessaggio.Text = ResourcesLang(69) + " " + ResourcesLang(70)
            frmWait.lblInfo.Text = String.Empty
            frmWait.Show()
            frmWait.BringToFront()

            Try
                If FlgStartDebug = True Then
                    If FlgfrmMain = True Then
                        frmMain.SpegniDebugger()
                    Else
                        SpegniDebugger()
                    End If
                    ' The one-second pause follows the stop and comes before the serial port is
                    ' set up for the download.
                    Thread.Sleep(1000)
                End If
                ' Maps the setting index to a baud rate: 0 gives 9600 and 2 to 5 give 38400 to
                ' 460800. The value 1 and any other value fall to 19200.
                Select Case My.Settings.BaudRate
                    Case 0
                        SettingPort(9600)
                    Case 2
                        SettingPort(38400)
                    Case 3
                        SettingPort(115200)
                    Case 4
                        SettingPort(230400)
                    Case 5
                        SettingPort(460800)
                    Case Else
                        SettingPort(19200)
                End Select

                ' If the port cannot be opened, this throws into the Catch, and the Finally block
                ' still restarts the debugger.
                ComRS232.Open()
                ' The descriptors are read through ReadAddress on this serial port, whatever link
                ' FlgDebugRemoto held before.
                FlgDebugRemoto = False

                CorrectRead = True

                PosizioneIniziale = 0

                ' Area n (Indice 0 to 7) has a four-word descriptor at addresses 372+4n to 375+4n,
                ' read in the order AddressCount, ColumnTot, Offset, NumeroDati. For example,
                ' Indice 1 reads 376 to 379. A reply that is not hex stops the whole loop with
                ' CorrectRead False. CSV files already written for earlier areas stay on disk.
                For Indice = 0 To 7
                    address = (372 + Indice * 4).ToString
                    AddressCount = Me.ReadAddress(address, "WORD_WIDE")
                    If AnalizzaRisposta(AddressCount) = False Then
                        CorrectRead = False
                        Exit For
                    End If
                    ColumnTot = Me.ReadAddress((Convert.ToInt32(address) + 1).ToString, "WORD_WIDE")
                    If AnalizzaRisposta(ColumnTot) = False Then
                        CorrectRead = False
                        Exit For
                    End If

                    Offset = Me.ReadAddress((Convert.ToInt32(address) + 2).ToString, "WORD_WIDE")
                    If AnalizzaRisposta(Offset) = False Then
                        CorrectRead = False
                        Exit For
                    End If

                    NumeroDati = Me.ReadAddress((Convert.ToInt32(address) + 3).ToString, "WORD_WIDE")
                    If AnalizzaRisposta(NumeroDati) = False Then
                        CorrectRead = False
                        Exit For
                    End If

                    ' An area is exported only when its count, ColumnTot and NumeroDati are
                    ' positive and ColumnTot is not below AddressCount. Otherwise it is skipped
                    ' without moving PosizioneIniziale.
                    If Convert.ToInt32(AddressCount, 16) > 0 AndAlso Convert.ToInt32(ColumnTot, 16) > 0 AndAlso Convert.ToInt32(Offset, 16) >= 0 AndAlso Convert.ToInt32(NumeroDati, 16) > 0 AndAlso Convert.ToInt32(ColumnTot, 16) >= Convert.ToInt32(AddressCount, 16) Then
                        DATA = 0

                        ' Drops the last four characters (the .csv extension) and appends the area
                        ' number. For example, LogFile.csv with Indice 2 gives LogFile_3.csv.
                        Filename = SaveFileDialog.FileName.Substring(0, SaveFileDialog.FileName.Length - 4)
                        Filename = Filename + "_" + (Indice + 1).ToString + ".csv"
                        FileWriter = New StreamWriter(Filename, False)

                        ' Each record has three date/time words (year, month/day, hour/minute)
                        ' followed by ColumnTot−AddressCount+1 data words. For example,
                        ' AddressCount 1 and ColumnTot 5 give Column 8: words 0 to 2 are date/time
                        ' and words 3 to 7 hold five values.
                        Column = (Convert.ToInt32(ColumnTot, 16) - Convert.ToInt32(AddressCount, 16)) + 4
                        ReDim Riga(Column - 1)

                        'intestazione del file
                        riga2 = String.Empty
                        ' Data columns are numbered from AddressCount upward. With the example
                        ' above the headers are DATA 01 to DATA 05, with no comma after the last
                        ' one.
                        For Data2 = 0 To Column - 4
                            riga2 = riga2 + "DATA " + (Data2 + Convert.ToInt32(AddressCount, 16)).ToString.PadLeft(2, "0") + If(Data2 < Column - 4, ",", String.Empty)
                        Next

                        FileWriter.WriteLine("TIME,DATA," + riga2)


                        Do

                            'leggo Column valori consecutivi
                            For Data2 = 0 To Column - 1
                                ' Each word gets up to three requests, 5 ms apart. On the fourth
                                ' pass an exception ends the whole download through the Catch. A
                                ' new request is sent only when the reply contains character code
                                ' 15 and is shorter than 8 characters.
                                For IncCount = 0 To 3
                                    Thread.Sleep(5)
                                    If IncCount > 2 Then
                                        Throw New ArgumentException(ResourcesLang(22) & " : " & ResourcesLang(86))
                                    End If
                                    ' The word address is StartLogAddr + PosizioneIniziale + DATA
                                    ' + Data2, as four hex digits. For example, 0 + 256 + 8 + 3 =
                                    ' 267 gives "010B".
                                    tramaCheck = Hex(CDbl(My.Settings.StartLogAddr) + PosizioneIniziale + DATA + Data2).PadLeft(4, "0")
                                    IndirizzoPLC = Hex(My.Settings.AddrPLC).PadLeft(2, "0")
                                    ' The frame is the two-digit device address, "e", the word
                                    ' address and "01", followed by CalcolaCheck's result over
                                    ' that text. The whole frame is wrapped between character
                                    ' codes 2 and 3.
                                    riga1 = IndirizzoPLC + "e" + tramaCheck + "01"
                                    tramaCheck = Convert.ToChar(2) + riga1 + CalcolaCheck(riga1) + Convert.ToChar(3)
                                    trama = SendString(tramaCheck)
                                    If (trama.Contains(Convert.ToChar(15)) And trama.Length < 8) Then
                                        Continue For

                                    End If
                                    ' Characters 1 to 4 of the reply are kept as the word's four
                                    ' hex digits.
                                    Riga(Data2) = trama.Substring(1, 4)
                                    Exit For
                                Next
                            Next

                            ' Builds the date as day / month / year. The low byte of word 1 is the
                            ' day and its high byte is the month, so "0305" gives "05 / 03",
                            ' followed by word 0 in decimal.
                            riga1 = ((Convert.ToInt32(Riga(1).Substring(2, 2), 16)).ToString.PadLeft(2, "0")) + " / " + ((Convert.ToInt32(Riga(1).Substring(0, 2), 16)).ToString.PadLeft(2, "0")) + " / " + Convert.ToInt32(Riga(0), 16).ToString

                            ' Builds the time as hour:minute from word 2's high and low bytes. For
                            ' example, "0A1E" gives "10:30".
                            riga2 = ((Convert.ToInt32(Riga(2).Substring(0, 2), 16)).ToString.PadLeft(2, "0")) + ":" + ((Convert.ToInt32(Riga(2).Substring(2, 2), 16)).ToString.PadLeft(2, "0"))

                            'costruisco la stringa
                            dati = String.Empty
                            ' The data words are written in decimal, separated by commas, with no
                            ' trailing comma.
                            For Data2 = 0 To Column - 4
                                dati = dati + (Convert.ToInt32(Riga(3 + Data2), 16)).ToString + If(Data2 < Column - 4, ",", String.Empty)
                            Next

                            'scrivo se gli aunni sono diversi da zero
                            If Riga(0) = "0000" OrElse Riga(0) = "FFFF" OrElse Convert.ToInt32(Riga(0), 16) < 1900 Then
                                ' A year word of 0000 or FFFF, or one below 1900, ends this area
                                ' without writing the record.
                                Exit Do
                            End If

                            ' A year after the current one, a day outside 1 to 31, a month outside
                            ' 1 to 12, an hour above 23 or a minute above 59 also ends the area
                            ' unwritten.
                            If Convert.ToInt32(Riga(0), 16) > Now.Year OrElse Convert.ToInt32(Riga(1).Substring(2, 2), 16) < 1 OrElse Convert.ToInt32(Riga(1).Substring(2, 2), 16) > 31 OrElse Convert.ToInt32(Riga(1).Substring(0, 2), 16) < 1 OrElse Convert.ToInt32(Riga(1).Substring(0, 2), 16) > 12 OrElse Convert.ToInt32(Riga(2).Substring(2, 2), 16) < 0 OrElse Convert.ToInt32(Riga(2).Substring(2, 2), 16) > 59 OrElse Convert.ToInt32(Riga(2).Substring(0, 2), 16) < 0 OrElse Convert.ToInt32(Riga(2).Substring(0, 2), 16) > 23 Then
                                Exit Do
                            End If

                            ' Each row is written as time, date, then data, which matches the
                            ' TIME,DATA header order.
                            FileWriter.WriteLine(riga2 + "," + riga1 + "," + dati)

                            'conto il totale dei bytes letti
                            DATA = DATA + Column

                            ' DATA counts the words consumed, and the loop stops once it reaches
                            ' NumeroDati. For example, NumeroDati 0x20 with Column 8 gives at most
                            ' four records.
                            frmWait.lblInfo.Text = "Log " + (Indice + 1).ToString + " : " + DATA.ToString

                            frmWait.Refresh()

                            frmWait.BringToFront()

                        Loop While DATA < Convert.ToInt32(NumeroDati, 16)

                        FileWriter.Close()

                        ' The next exported area starts after this area's full NumeroDati words,
                        ' even when its loop stopped early on a bad record.
                        PosizioneIniziale = PosizioneIniziale + Convert.ToInt32(NumeroDati, 16)

                    End If
                Next

                Thread.Sleep(500)
                ComRS232.Close()
                ' Reached after the port is closed. The Finally block still runs after this Exit
                ' Sub and restarts the debugger if needed.
                If CorrectRead = False Then
                    'errore risposta
                    MessageBox.Show(ResourcesLang(88), ResourcesLang(69) + " " + ResourcesLang(70), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                MessageBox.Show(ResourcesLang(87), ResourcesLang(69) + " " + ResourcesLang(70), MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ' This also catches the exception from running out of retries. Files already
                ' completed stay, and the current one is closed in the Finally block.
                frmWait.Dispose()
                MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on success, on a read error and on an exception. It closes any open writer
                ' and the port, clears ComRS232 and disposes the wait form.
                If FileWriter IsNot Nothing Then
                    FileWriter.Close()

                End If
                FileWriter = Nothing
                ComRS232.Close()
                ComRS232 = Nothing
                frmWait.Dispose()
                ' The restart goes through this form's AccendiDebugger whichever form was used to
                ' stop the debugger.
                If flgDebugAttivo Then AccendiDebugger()

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when ReadData parses as a hexadecimal Int64. A parse failure is turned
    ''' into the "Read Error" marker, which then yields False.
    ''' </summary>
    Public Function AnalizzaRisposta(ReadData As String) As Boolean
        Try
            Convert.ToInt64(ReadData, 16)
        Catch ex As Exception
            ReadData = "Read Error"
        End Try
        If ReadData = "Read Error" Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "FORMELEMENTS"
    ''' <summary>
    ''' Ignored while the form is hidden, and while FlgOnLoad is set during a grid rebuild, so
    ''' rebuilding the grids cannot re-enter this handler.
    ''' </summary>
    Private Sub Tipo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDATA.CheckedChanged
        If Me.Visible = False Then
            Exit Sub
        End If
        If FlgOnLoad = True Then
            Exit Sub
        End If
        ' Flg_All is False only when the checked button's Tag is "ALL".
        Flg_All = If(CheckSetDebug.CheckedButton.Tag.ToString = "ALL", False, True)

        Dim flgDebugAttivo As Boolean
        flgDebugAttivo = FlgStartDebug
        SpegniDebugger()
        FlgOnLoad = True

        SalvaDGV()

        AggiornaElencoDebug(dgvDebugger, 0)

        AggiornaElencoDebug(frmMain.dgvDebugger, 0)
        FlgOnLoad = False
        If flgDebugAttivo = True Then
            ' Waits for the stopped polling thread to finish, so the old and new threads do not
            ' run together.
            ThreadTx.Join()
            AccendiDebugger()
        End If


    End Sub

    ''' <summary>
    ''' In the DATA view it saves the user list with SalvaTmpElencoDebug and stores the log-file
    ''' checkbox state in FlgSaveCheckLog, then disables editing. It fills ElencoDebug with NumDATA
    ''' entries named "DATA", Separatore and a two-digit index, so index 7 ends in "07". In the
    ''' other view it restores the checkbox and copies TmpElencoDebug back into ElencoDebug.
    ''' </summary>
    Public Sub SalvaDGV()
        Dim indice As Integer
        If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then

            btnAggiungiDebug.Enabled = False
            btnCancellaDebug.Enabled = False
            FlgSaveCheckLog = chkScriviFileLog.Checked
            chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False
            SalvaTmpElencoDebug()
            If ElencoDebug Is Nothing Then
                ElencoDebug = New List(Of StrutturaVarDebug)
            End If
            ElencoDebug.Clear()
            For indice = 0 To NumDATA - 1
                ElencoDebug.Add(New StrutturaVarDebug)
                ElencoDebug(indice).Indirizzo = "DATA" + Separatore + indice.ToString.PadLeft(2, "0")
            Next
            rbWord.Checked = True
        Else
            btnAggiungiDebug.Enabled = True
            btnCancellaDebug.Enabled = True
            chkScriviFileLog.Checked = FlgSaveCheckLog
            chkScriviFileLog.Enabled = True

            If ElencoDebug Is Nothing Then
                ElencoDebug = New List(Of StrutturaVarDebug)
            End If
            ElencoDebug.Clear()
            If TmpElencoDebug Is Nothing Then
                Exit Sub
            End If
            If TmpElencoDebug.Count = 0 Then
                Exit Sub
            End If
            For indice = 0 To TmpElencoDebug.Count - 1
                ElencoDebug.Add(New StrutturaVarDebug)
                ElencoDebug(indice).Dimensione = TmpElencoDebug(indice).Dimensione
                ElencoDebug(indice).Indirizzo = TmpElencoDebug(indice).Indirizzo
                ElencoDebug(indice).Tipo = TmpElencoDebug(indice).Tipo
                ' This is set inside the loop, so the last entry's size picks the button. Any size
                ' other than WORD_WIDE or LONG_WIDE selects floating point.
                If ElencoDebug(indice).Dimensione = "WORD_WIDE" Then
                    rbWord.Checked = True
                ElseIf ElencoDebug(indice).Dimensione = "LONG_WIDE" Then
                    rbLong.Checked = True
                Else
                    rbFloatingPoint.Checked = True
                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Fires for both the radio button being unchecked and the one being checked. Only the checked
    ''' sender goes on, so the switch is handled once.
    ''' </summary>
    Private Sub Memoria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDATA.CheckedChanged, rbEEprom.CheckedChanged, rbQuadFlash.CheckedChanged
        If ElencoDebug Is Nothing Then Exit Sub
        If Me.Visible = False Then Exit Sub
        If FlgOnLoad = True Then Exit Sub
        Dim RadioSender As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Dim flgDebugAttivo As Boolean
        RadioSender = sender
        If RadioSender.Checked = False Then
            Exit Sub
        End If

        flgDebugAttivo = FlgStartDebug
        SpegniDebugger()

        ' Cambio_Memoria runs before FlgOnLoad is raised, so the area and the list are set before
        ' the grids are rebuilt.
        Cambio_Memoria()

        FlgOnLoad = True

        AggiornaIndirizziEEpromFlash()

        AggiornaElencoDebug(dgvDebugger, 0)

        AggiornaElencoDebug(frmMain.dgvDebugger, 0)
        FlgOnLoad = False
        If flgDebugAttivo = True Then
            ThreadTx.Join()
            AccendiDebugger()
        End If


    End Sub

    ''' <summary>
    ''' Flg_Memory records the current area (0 DATA, 1 EEPROM, 2 quad flash). Each branch runs only
    ''' when the selection differs from it, so checking the same area again changes nothing.
    ''' </summary>
    Private Sub Cambio_Memoria()
        Dim index As Integer
        If rbDATA.Checked = True AndAlso Flg_Memory <> 0 Then
            ' Set first: an empty list leaves this branch early, and the area must still be DATA.
            Flg_Memory = 0
            chkDATA.Visible = True
            chkALL.Visible = True
            btnAggiorna.Visible = False
            lblIniAddr.Visible = False
            txtIniAddr.Visible = False
            txtIniAddr.Text = "0"
            If CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                btnAggiungiDebug.Enabled = True
                btnCancellaDebug.Enabled = True
                chkScriviFileLog.Checked = FlgSaveCheckLog
                chkScriviFileLog.Enabled = True

                If ElencoDebug Is Nothing Then
                    ElencoDebug = New List(Of StrutturaVarDebug)
                End If
                ElencoDebug.Clear()
                If TmpElencoDebug Is Nothing Then
                    Exit Sub
                End If
                If TmpElencoDebug.Count = 0 Then
                    Exit Sub
                End If
                For index = 0 To TmpElencoDebug.Count - 1
                    ElencoDebug.Add(New StrutturaVarDebug)
                    ElencoDebug(index).Dimensione = TmpElencoDebug(index).Dimensione
                    ElencoDebug(index).Indirizzo = TmpElencoDebug(index).Indirizzo
                    ElencoDebug(index).Tipo = TmpElencoDebug(index).Tipo
                Next

            Else
                ' Builds the fixed NumDATA list in the same way as SalvaDGV and keeps the checkbox
                ' state for a later restore.
                btnAggiungiDebug.Enabled = False
                btnCancellaDebug.Enabled = False

                FlgSaveCheckLog = chkScriviFileLog.Checked
                chkScriviFileLog.Checked = False
                chkScriviFileLog.Enabled = False

                If ElencoDebug Is Nothing Then
                    ElencoDebug = New List(Of StrutturaVarDebug)
                End If
                ElencoDebug.Clear()
                For index = 0 To NumDATA - 1
                    ElencoDebug.Add(New StrutturaVarDebug)
                    ElencoDebug(index).Indirizzo = "DATA" + Separatore + index.ToString.PadLeft(2, "0")
                Next
            End If
        ElseIf rbEEprom.Checked = True AndAlso Flg_Memory <> 1 Then
            ' Leaving for EEPROM hides the DATA/ALL choice, locks list editing, and shows the
            ' start-address box reset to 0 along with Ini_Addr.
            chkDATA.Visible = False
            chkALL.Visible = False
            btnAggiungiDebug.Enabled = False
            btnCancellaDebug.Enabled = False

            FlgSaveCheckLog = chkScriviFileLog.Checked
            chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False
            btnAggiorna.Visible = True
            lblIniAddr.Visible = True
            txtIniAddr.Visible = True
            Ini_Addr = 0
            txtIniAddr.Text = "0"
            ' The user list is saved into TmpElencoDebug only when leaving the DATA area with the
            ' checked button's Tag set to "DATA".
            If Flg_Memory = 0 AndAlso CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                SalvaTmpElencoDebug()

            End If
            rbWord.Checked = True
            ' Flg_Memory is updated last, because the check above needs the previous area.
            Flg_Memory = 1
        ElseIf rbQuadFlash.Checked Then
            ' Already on quad flash, so nothing is changed.
            If Flg_Memory = 2 Then
                Exit Sub
            End If
            chkDATA.Visible = False
            chkALL.Visible = False
            btnAggiungiDebug.Enabled = False
            btnCancellaDebug.Enabled = False

            FlgSaveCheckLog = chkScriviFileLog.Checked
            chkScriviFileLog.Checked = False
            chkScriviFileLog.Enabled = False
            btnAggiorna.Visible = True
            lblIniAddr.Visible = True
            txtIniAddr.Visible = True
            Ini_Addr = 0
            txtIniAddr.Text = "0"
            If Flg_Memory = 0 AndAlso CheckSetDebug.CheckedButton.Tag.ToString = "DATA" Then
                SalvaTmpElencoDebug()
            End If
            rbWord.Checked = True
            Flg_Memory = 2
        End If
    End Sub

    ''' <summary>
    ''' Reloads the EEPROM/flash addresses with the same order as the handlers above: stop, rebuild
    ''' both grids under FlgOnLoad, then join the old thread and restart polling if it was running.
    ''' </summary>
    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        Dim flgDebugAttivo As Boolean

        flgDebugAttivo = FlgStartDebug
        SpegniDebugger()
        FlgOnLoad = True

        AggiornaIndirizziEEpromFlash()

        AggiornaElencoDebug(dgvDebugger, 0)

        AggiornaElencoDebug(frmMain.dgvDebugger, 0)
        FlgOnLoad = False



        If flgDebugAttivo = True Then
            ThreadTx.Join()
            AccendiDebugger()
        End If
    End Sub

#End Region

End Class
