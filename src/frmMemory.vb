' Reads a range of a controller's DATA, EEPROM or quad flash memory into a text file, or writes a
' range from such a file back to the controller, over a serial port or a remote connection.
' btnStart_Click validates the address boxes, picks the file and starts LeggiMemoria or
' ScriviMemoria on ThreadTx. Each worker exchanges one framed message per block of 8 words and
' reports through shared fields. TimerMemory polls ValByteTX and ValByteTotali on the UI thread
' and, once the worker sets FlgClose, unlocks the form and shows MsgError or a result. FlgAnnulla,
' raised by the cancel button, is checked by the worker between steps, and a mode switch re-runs
' the Load handler.
Option Strict On
Option Explicit On
Imports System.Threading
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Text
Imports System.IO


Public Class frmMemory

    ''' <summary>
    ''' Set once ScriviMemoria reaches a file line at or beyond the start address; the timer reports
    ''' a separate error when a write ends without it.
    ''' </summary>
    Private FlgRangeFound As Boolean
    ''' <summary>
    ''' Blocks sent by ScriviMemoria; the timer multiplies it by the values per block and compares
    ''' the result with the requested range to detect a short write.
    ''' </summary>
    Private CntWord As Integer
    ''' <summary>
    ''' Outcome of the last transfer, written by the worker thread and read by the timer; empty
    ''' means success, and the timer clears it after showing the message.
    ''' </summary>
    Private MsgError As String
    ''' <summary>
    ''' Values per 8-word block for the selected size: 16 for BYTE, 8 for WORD, 4 for LONG.
    ''' AggiornaElenchiIniFin sets it, and it is used to round the address boxes and count progress.
    ''' </summary>
    Private StepBWL As Integer
    ''' <summary>
    ''' Raised by a worker as the last step of its Finally block, so the timer restores the form
    ''' only after the file and connection are closed.
    ''' </summary>
    Private FlgClose As Boolean
    Private FlgEventi As Boolean
    ''' <summary>
    ''' Output file opened by the save dialog in btnStart_Click and handed to LeggiMemoria, which
    ''' wraps it in a writer and closes it.
    ''' </summary>
    Private myStream As Stream
    ''' <summary>
    ''' Progress total: in read mode the number of values from the start address to RealEnd, in
    ''' write mode RealEnd itself.
    ''' </summary>
    Private ValByteTotali As Integer
    ''' <summary>
    ''' Values transferred so far; the worker advances it per block, and the timer tick reads it.
    ''' </summary>
    Private ValByteTX As Integer
    ''' <summary>
    ''' Index of the current 8-word block, which is the start address divided by StepBWL;
    ''' ScriviMemoria advances it after each block it sends.
    ''' </summary>
    Private StartAddr As Integer
    ''' <summary>
    ''' In read mode the end address; in write mode the range length, end minus start.
    ''' </summary>
    Private RealEnd As Integer
    ''' <summary>
    ''' Upper limit for the address boxes in the selected size; every size allows 16384 blocks
    ''' (262144 / 16, 131072 / 8, 65536 / 4).
    ''' </summary>
    Private EndWrite As Integer
    ''' <summary>
    ''' In LeggiMemoria the address of the first value printed for a block; in ScriviMemoria the
    ''' count of values gathered into the current block.
    ''' </summary>
    Private AddrBase As Integer

    ''' <summary>
    ''' Start and end addresses captured when a write starts; they stay fixed for the stop test and
    ''' the final count check while StartAddr moves.
    ''' </summary>
    Private WordIniziale As Integer
    Private WordFinale As Integer

    Private FileMemory As String
    ''' <summary>
    ''' Scratch string shared by the workers: it first holds a hex address or the gathered data,
    ''' then the complete framed message.
    ''' </summary>
    Private sTmp As String
    Private StringToSend As String

    Private Const MEMORY_WORD_WR As Integer = 8
    Private Const MEMORY_WORD_RD As Integer = 8

    Public Sub New()
        'REQUIRED BY WINDOWS FORM DESIGNER
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' The flag only asks the running worker to stop. The worker notices it after its current block
    ''' or file line and throws, so the transfer ends with resource message 99.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        FlgAnnulla = True
    End Sub
    'Start
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Validates the two address boxes, converts the start address to a block index and starts
        ' a worker thread for the current mode. Convert.ToInt32 failures on non-numeric text fall
        ' to the Catch and are shown as a message.
        Try
            If (Convert.ToInt32(txtAddrFinale.Text) < Convert.ToInt32(txtAddrIniziale.Text)) Then
                MessageBox.Show(ResourcesLang(164), If(FlgRdWrMemory, ResourcesLang(176), ResourcesLang(177)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If


            If rbBYTE.Checked = True Then
                ' Dividing by the values per block gives the block index, so BYTE 48 gives 3. "/"
                ' yields a Double that Convert.ToInt32 rounds, which matters only if the box holds
                ' a value not already rounded to the step.
                StartAddr = Convert.ToInt32(Convert.ToInt32(txtAddrIniziale.Text) / 16)
            ElseIf rbWORD.Checked = True Then
                StartAddr = Convert.ToInt32(Convert.ToInt32(txtAddrIniziale.Text) / 8)
            Else
                StartAddr = Convert.ToInt32(Convert.ToInt32(txtAddrIniziale.Text) / 4)
            End If

            ' Reading loops up to the end address itself, while writing measures progress and the
            ' final count against the range length, so the two modes store different quantities
            ' here.
            If FlgRdWrMemory Then
                RealEnd = Convert.ToInt32(txtAddrFinale.Text)
            Else
                RealEnd = Convert.ToInt32(txtAddrFinale.Text) - Convert.ToInt32(txtAddrIniziale.Text)
            End If

            ' A zero or negative result stops here, so a read with end 0 or a write with equal
            ' start and end never starts a thread.
            If RealEnd <= 0 Then
                MessageBox.Show(ResourcesLang(165), If(FlgRdWrMemory, ResourcesLang(176), ResourcesLang(177)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            'Read %MEMORY config file
            If FlgRdWrMemory Then
                myStream = Nothing
                Dim saveFileDialog1 As New SaveFileDialog()
                saveFileDialog1.InitialDirectory = My.Settings.DirApriVarie
                saveFileDialog1.Filter = ResourcesLang(180) + " (*.txt)|*.txt"
                saveFileDialog1.FilterIndex = 1
                saveFileDialog1.RestoreDirectory = False
                saveFileDialog1.OverwritePrompt = True
                ' A cancelled dialog leaves the form unchanged; on OK the folder is remembered in
                ' settings before the file is opened.
                If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    My.Settings.DirApriVarie = System.IO.Path.GetDirectoryName(saveFileDialog1.FileName)
                    My.Settings.Save()


                    FileMemory = saveFileDialog1.FileName
                    If (FileMemory = String.Empty) Then Return
                    ' OpenFile creates or truncates the chosen file; the stream stays open until
                    ' LeggiMemoria closes it.
                    myStream = saveFileDialog1.OpenFile()
                    ' Controls are locked and the cancel flag is cleared before the timer and
                    ' thread start, so a leftover cancel cannot end the new run at once.
                    GestioneOggetti(False)

                    FlgAnnulla = False
                    TimerMemory.Enabled = True

                    ThreadTx = New Thread(New ThreadStart(AddressOf LeggiMemoria))
                    ThreadTx.Start()
                End If
            Else

                Dim openFileDialog1 As New OpenFileDialog()
                openFileDialog1.InitialDirectory = My.Settings.DirApriVarie
                openFileDialog1.Filter = ResourcesLang(180) + " (*.txt)|*.txt"
                openFileDialog1.FilterIndex = 1
                openFileDialog1.RestoreDirectory = False
                If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    FileMemory = openFileDialog1.FileName
                    If Not File.Exists(FileMemory) Then
                        MessageBox.Show(ResourcesLang(113) + FileMemory + " " + ResourcesLang(114), ResourcesLang(115), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If

                    ' Stored here because StartAddr is advanced by ScriviMemoria, while the stop
                    ' test and the timer's count check need the original range.
                    WordIniziale = CType(txtAddrIniziale.Text, Integer)
                    WordFinale = CType(txtAddrFinale.Text, Integer)

                    GestioneOggetti(False)
                    FlgAnnulla = False

                    TimerMemory.Enabled = True

                    ThreadTx = New Thread(New ThreadStart(AddressOf ScriviMemoria))
                    ThreadTx.Start()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, If(FlgRdWrMemory, ResourcesLang(176), ResourcesLang(177)), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    'Chiudere
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnCambio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCambio.Click
        ' Flipping the read/write flag and re-running the Load handler rebuilds every caption and
        ' resets the memory to DATA and both address boxes to 0 for the new mode.
        FlgRdWrMemory = Not FlgRdWrMemory
        frmMemory_Load(sender, e)
    End Sub

#Region "Routines"
    ''' <summary>
    ''' Runs on ThreadTx. It writes a header to the chosen file, then requests each block in turn
    ''' and writes one line per value, closing with "END" so ScriviMemoria knows where to stop.
    ''' Errors become MsgError for the timer to show instead of leaving the thread.
    ''' </summary>
    Private Sub LeggiMemoria()
        FileWriter = Nothing
        Try
            Dim ValBaudRate As String
            Dim SerialMemoryAddr As String
            Dim sTipoMemoria As String
            Dim sAnswerMCU As String
            Dim bytesToSend() As Byte
            Dim I As Integer
            Dim J As Integer
            Dim K As Integer
            Try

                'Chiudo gestione COM
                If Not FlgDebugRemoto Then
                    ' An open port is closed here and opened again below, so the transfer runs on
                    ' a freshly opened port; SettingPort runs only if no port object exists.
                    If Not ComRS232 Is Nothing Then
                        If ComRS232.IsOpen Then ComRS232.Close()
                    End If
                End If


                ' A missing stream skips to the Finally block, which still closes the connection
                ' and sets FlgClose.
                If (myStream Is Nothing) Then
                    Exit Try
                End If

                FileWriter = New StreamWriter(myStream)
                'Write Date
                FileWriter.WriteLine("Date: " & Date.Today)

                ' The header names the memory and the size, such as "EEPROM - WORD", followed by a
                ' blank line.
                sTipoMemoria = String.Empty
                If rbDATA.Checked Then
                    sTipoMemoria = "DATA"
                ElseIf rbEEprom.Checked Then
                    sTipoMemoria = "EEPROM"
                Else
                    sTipoMemoria = "QUAD_FLASH"
                End If

                If rbBYTE.Checked Then
                    sTipoMemoria += " - BYTE"
                ElseIf rbWORD.Checked Then
                    sTipoMemoria += " - WORD"
                Else
                    sTipoMemoria += " - LONG"
                End If
                FileWriter.WriteLine(sTipoMemoria)
                FileWriter.WriteLine(String.Empty)

                ValBaudRate = SelectBaudRate()
                ValByteTX = 0
                ValByteTotali = RealEnd - StartAddr * StepBWL

                If Not FlgDebugRemoto Then
                    If (ComRS232 Is Nothing) Then
                        SettingPort(Convert.ToInt32(ValBaudRate))
                    End If

                    If Not ComRS232.IsOpen Then
                        ComRS232.Open()
                    End If
                Else
                    ConnessioneRemota(True)
                End If

                ' The controller address from settings, as two hex digits (10 becomes "0A"),
                ' prefixes every frame.
                SerialMemoryAddr = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)

                'Leggo tutta la memoria ed faccio due casi a seconda che sai memoria o word
                For I = StartAddr To Convert.ToInt32(RealEnd / StepBWL) - 1
                    ' Blocks run from StartAddr to RealEnd / StepBWL - 1, so BYTE 32 to 96
                    ' requests blocks 2 to 5. ValByteTX counts from zero, and ValByteTotali
                    ' holds the values from the start address to RealEnd (64 here).
                    ValByteTX = ((I - StartAddr) * StepBWL)
                    ' A frame is the controller address, a command letter (d DATA, e EEPROM, q
                    ' quad flash), the start word in hex and the count 08. For example, block 3 of
                    ' DATA at address 01 gives "01d001808".
                    If (rbDATA.Checked) Then
                        sTmp = Hex((I * MEMORY_WORD_RD)).PadLeft(4, "0"c)
                        StringToSend = SerialMemoryAddr + "d" + sTmp + Hex(MEMORY_WORD_RD).PadLeft(2, "0"c)
                    ElseIf rbEEprom.Checked Then
                        sTmp = Hex((I * MEMORY_WORD_RD)).PadLeft(4, "0"c)
                        StringToSend = SerialMemoryAddr + "e" + sTmp + Hex(MEMORY_WORD_RD).PadLeft(2, "0"c)
                    Else
                        ' Quad flash addresses count bytes, so the block index is multiplied by 16
                        ' and a fixed offset is added, padded to 8 hex digits.
                        sTmp = Hex((I * MEMORY_WORD_RD * 2 + &H2000000)).PadLeft(8, "0"c)
                        StringToSend = SerialMemoryAddr + "q" + sTmp + Hex(MEMORY_WORD_RD).PadLeft(2, "0"c)
                    End If
                    ' sTmp becomes the full message: character 2, the frame, its CalcolaCheck
                    ' checksum and character 3. Characters 1-2 are the controller address and 3
                    ' the command letter, so the hex address read back below starts at index 4.
                    sTmp = Convert.ToChar(CByte(2)) & StringToSend & CalcolaCheck(StringToSend) & Convert.ToChar(CByte(3))
                    'Send
                    If Not FlgDebugRemoto Then
                        'Invio stringa e controllo ECO ed eventuali NACK
                        sAnswerMCU = SendString(sTmp)
                    Else

                        bytesToSend = System.Text.Encoding.ASCII.GetBytes(sTmp)
                        ServerStream.Write(bytesToSend, 0, bytesToSend.Length)
                        ServerStream.Flush()
                        sAnswerMCU = AttesaStringaRemoto(Convert.ToChar(CByte(3)), True, 10000, String.Empty)
                    End If
                    ' A short answer containing character code 15 counts as a refusal; the
                    ' ArgumentException thrown here is reported as "NACK !".
                    If (sAnswerMCU.Contains(Convert.ToChar(CByte(15)))) And (sAnswerMCU.Length < 8) Then
                        Throw New ArgumentException("NACK !")
                    End If

                    ' Each answer carries 32 hex digits after one leading character: 16 bytes of 2
                    ' digits, 8 words of 4, or 4 longs of 8.
                    If (rbBYTE.Checked) Then
                        For J = 0 To 15
                            If (rbQuadFlash.Checked = True) Then
                                AddrBase = Convert.ToInt32(sTmp.Substring(4, 8), 16)
                                ' Quad flash lines print hex addresses from the address sent in
                                ' the frame, stepping by the value size of 1, 2 or 4 bytes.
                                FileWriter.WriteLine("BYTE " + Hex((AddrBase + (J * 1))).PadLeft(8, "0"c) + "[hex]= " + sAnswerMCU.Substring(1 + (J * 2), 2) + " h")
                            Else
                                ' The frame address counts words, so doubling it gives the byte
                                ' address: "0018" is word 24, so the lines read BYTE 00048 to
                                ' 00063 in decimal.
                                AddrBase = Convert.ToInt32(sTmp.Substring(4, 4), 16) * 2
                                FileWriter.WriteLine("BYTE " + (AddrBase + J).ToString.PadLeft(5, "0"c) + "[dec]= " + sAnswerMCU.Substring(1 + (J * 2), 2) + " h")
                            End If
                        Next
                    ElseIf (rbWORD.Checked) Then
                        For J = 0 To 7
                            If (rbQuadFlash.Checked = True) Then
                                AddrBase = Convert.ToInt32(sTmp.Substring(4, 8), 16)
                                FileWriter.WriteLine("WORD " + Hex((AddrBase + (J * 2))).PadLeft(8, "0"c) + "[hex]= " + sAnswerMCU.Substring(1 + (J * 4), 4) + " h")
                            Else
                                ' Word lines use the frame address directly, so "0018" gives WORD
                                ' 00024 to 00031.
                                AddrBase = Convert.ToInt32(sTmp.Substring(4, 4), 16)
                                FileWriter.WriteLine("WORD " + (AddrBase + J).ToString.PadLeft(5, "0"c) + "[dec]= " + sAnswerMCU.Substring(1 + (J * 4), 4) + " h")
                            End If
                        Next
                    Else
                        AddrBase = Convert.ToInt32(sTmp.Substring(4, 8), 16)
                        For K = 0 To 3
                            If (rbQuadFlash.Checked = True) Then
                                FileWriter.WriteLine("LONG " + Hex((AddrBase + (K * 4))).PadLeft(8, "0"c) + "[hex]= " + sAnswerMCU.Substring(1 + (K * 8), 8) + " h")
                            Else
                                ' The frame address counts words, so halving it gives the long address of
                                ' the first of the 4 longs; for "0018" the lines are numbered 12 to 15.
                                FileWriter.WriteLine("LONG " + (Convert.ToInt32(sTmp.Substring(4, 4), 16) \ 2 + K).ToString.PadLeft(5, "0"c) + "[dec]= " + sAnswerMCU.Substring(1 + (K * 8), 8) + " h")
                            End If
                        Next

                    End If
                    ' Cancellation is checked only after a whole block has been written, so a
                    ' cancelled file ends at a block boundary without the "END" line.
                    If (FlgAnnulla = True) Then
                        Throw New ApplicationException(ResourcesLang(99))
                    End If
                Next
                FileWriter.WriteLine(String.Empty)
                FileWriter.WriteLine("END")
                ' Forcing the counter to the total makes the final tick show 100 %.
                ValByteTX = ValByteTotali
                MsgError = String.Empty
            Catch ex As ArgumentOutOfRangeException
                MsgError = ex.Message
            Catch ex As ArgumentException
                MsgError = "NACK !"
            Catch ex As ApplicationException
                MsgError = ResourcesLang(99)
            Catch ex As Exception
                MsgError = ex.Message
            End Try
        Finally
            ' Closing the StreamWriter also closes myStream underneath it.
            If Not FileWriter Is Nothing Then
                FileWriter.Close()
                FileWriter = Nothing
            End If
            If Not myStream Is Nothing Then
                myStream.Close()
            End If

            If Not FlgDebugRemoto Then
                ChiudiCom()
            Else
                If Not ClientSocket Is Nothing Then
                    ClientSocket.Close()
                    ClientSocket = Nothing
                End If
            End If
            ' Set after all cleanup, so the tick that sees it can re-enable Start.
            FlgClose = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs on ThreadTx. It reads the chosen file line by line, gathers each block's values from
    ''' lines at or after the start address, and sends one write frame per full block, advancing
    ''' StartAddr. It stops at "END", at the end of the file, or when a block completes at a line
    ''' whose address reaches WordFinale - 1.
    ''' </summary>
    Private Sub ScriviMemoria()
        Dim Reader As StreamReader = Nothing
        Try
            Dim ValBaudRate As String
            Dim Addr_RecNow As Integer
            Dim NumWordXriga As Integer
            Dim EchoMCU As String
            Dim Riga As String

            Dim bytesToSend() As Byte

            Try
                Riga = String.Empty

                'Chiudo gestione COM
                If Not FlgDebugRemoto Then
                    If Not ComRS232 Is Nothing Then
                        If ComRS232.IsOpen Then ComRS232.Close()
                    End If
                End If

                'Leggo %MEMORY file
                Reader = New StreamReader(FileMemory, System.Text.Encoding.UTF8)
                'Stringa di comunicazione
                ValBaudRate = SelectBaudRate()

                ValByteTX = 0
                ' The range length set in btnStart_Click, such as 16 for WORD 16 to 32.
                ValByteTotali = RealEnd

                ' This per-run state is reset before the loop: the found flag, the block count,
                ' the values in the current block and the gathered hex data.
                FlgRangeFound = False
                CntWord = 0
                AddrBase = 0
                sTmp = String.Empty

                If Not FlgDebugRemoto Then
                    'Apro la comunicazione
                    If (ComRS232 Is Nothing) Then
                        SettingPort(Convert.ToInt32(ValBaudRate))
                    End If
                    If Not ComRS232.IsOpen Then
                        ComRS232.Open()
                    End If
                Else
                    ConnessioneRemota(True)
                End If

                While (Reader.EndOfStream = False)
                    Riga = Reader.ReadLine
                    If (Riga = "END") Then
                        Exit While
                    End If
                    ' Only lines over four characters whose first four letters, in any case, are
                    ' ADDR, BYTE, WORD or LONG are parsed; headers and blank lines are skipped.
                    If (Riga.Length > 0) AndAlso (Riga.Length > 4) AndAlso _
                       ((Riga.Substring(0, 4).ToUpper = "ADDR") Or (Riga.Substring(0, 4).ToUpper = "BYTE") Or (Riga.Substring(0, 4).ToUpper = "WORD") Or (Riga.Substring(0, 4).ToUpper = "LONG")) Then
                        ' Each line kind must match the selected size, and a mismatch throws
                        ' ArgumentNullException with resource message 185. Any prefix other than
                        ' BYTE or WORD, ADDR included, is checked against LONG.
                        If (Riga.Substring(0, 4).ToUpper = "BYTE") Then
                            If (rbBYTE.Checked = False) Then
                                Throw New ArgumentNullException(ResourcesLang(185))
                            End If
                            ' The threshold is the first address of the current block in the
                            ' file's units; WORD with StartAddr 2 gives 16.
                            Addr_RecNow = StartAddr * 16
                        ElseIf (Riga.Substring(0, 4).ToUpper = "WORD") Then
                            If (rbWORD.Checked = False) Then
                                Throw New ArgumentNullException(ResourcesLang(185))
                            End If
                            Addr_RecNow = StartAddr * 8
                        Else
                            If (rbLONG.Checked = False) Then
                                Throw New ArgumentNullException(ResourcesLang(185))
                            End If
                            Addr_RecNow = StartAddr * 4
                        End If

                        ' The address is the five decimal digits after the keyword, as
                        ' LeggiMemoria writes them ("WORD 00016[dec]= 1A2B h"); lines below the
                        ' threshold are skipped. Once one line passes, later ones pass too,
                        ' because the threshold rises by exactly one block per block sent.
                        If (Convert.ToInt32(Riga.Substring(5, 5)) >= Addr_RecNow) Then
                            FlgRangeFound = True
                            If (Riga.Substring(0, 4).ToUpper = "BYTE") Then

                                ' The value starts at index 17, right after "[dec]= ": 2 hex
                                ' digits for a byte, 4 for a word, 8 for a long.
                                sTmp = sTmp + Riga.Substring(17, 2)
                                NumWordXriga = 16

                            ElseIf (Riga.Substring(0, 4).ToUpper = "WORD") Then

                                sTmp = sTmp + Riga.Substring(17, 4)
                                NumWordXriga = 8
                            Else
                                sTmp = sTmp + Riga.Substring(17, 8)
                                NumWordXriga = 4

                            End If

                            ' AddrBase counts the values gathered; the block is sent once it
                            ' reaches the per-block count.
                            AddrBase += 1
                            If (AddrBase >= NumWordXriga) Then
                                AddrBase = 0
                                Dim SerialMemoryAddr As String
                                ValByteTX = ValByteTX + NumWordXriga
                                SerialMemoryAddr = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)
                                If (rbDATA.Checked) Then
                                    ' The write frame is the controller address, an uppercase D or
                                    ' E, the block's start word in hex, the gathered data and
                                    ' character 4. It is then wrapped with characters 2 and 3 and
                                    ' a checksum, like the read frames.
                                    StringToSend = SerialMemoryAddr & "D" & Hex((StartAddr * MEMORY_WORD_WR)).PadLeft(4, "0"c) & sTmp & Convert.ToChar(CByte(4))
                                ElseIf (rbEEprom.Checked) Then
                                    StringToSend = SerialMemoryAddr & "E" & Hex((StartAddr * MEMORY_WORD_WR)).PadLeft(4, "0"c) & sTmp & Convert.ToChar(CByte(4))
                                End If

                                'Scrivo la word in memoria nella eeprom
                                sTmp = Convert.ToChar(CByte(2)) & StringToSend & CalcolaCheck(StringToSend) & Convert.ToChar(CByte(3))
                                'Send
                                If Not FlgDebugRemoto Then
                                    'Invio stringa e controllo ECO ed eventuali NACK
                                    EchoMCU = SendString(sTmp)
                                Else
                                    bytesToSend = System.Text.Encoding.ASCII.GetBytes(sTmp)
                                    ServerStream.Write(bytesToSend, 0, bytesToSend.Length)
                                    ServerStream.Flush()
                                    EchoMCU = AttesaStringaRemoto(Convert.ToChar(CByte(3)), True, 10000, String.Empty)
                                End If

                                If (EchoMCU.Contains(Convert.ToChar(CByte(15)))) And (EchoMCU.Length < 8) Then
                                    Throw New ArgumentException("NACK !")
                                End If

                                ' sTmp held the framed message, so it is cleared to start the next
                                ' block's data fresh.
                                sTmp = String.Empty

                                'Incremento puntatore
                                StartAddr = StartAddr + 1
                                CntWord += 1

                                If Convert.ToInt32(Riga.Substring(5, 5)) >= (WordFinale - 1) Then
                                    Exit While
                                End If
                            End If
                        End If
                    End If
                    ' Checked after every file line, skipped ones included.
                    If (FlgAnnulla = True) Then
                        Throw New ApplicationException(ResourcesLang(99))
                    End If

                End While

                ValByteTX = ValByteTotali
                MsgError = String.Empty
            Catch ex As ArgumentNullException
                MsgError = ResourcesLang(185)
            Catch ex As ArgumentException
                MsgError = "NACK !"
            Catch ex As ApplicationException
                MsgError = ResourcesLang(99)
            Catch ex As Exception
                MsgError = ex.Message
            End Try
        Finally
            If Not Reader Is Nothing Then
                Reader.Close()
            End If

            If Not FlgDebugRemoto Then
                ChiudiCom()
            Else
                If Not ClientSocket Is Nothing Then
                    ClientSocket.Close()
                    ClientSocket = Nothing
                End If
            End If
            FlgClose = True
        End Try
    End Sub
    ''' <summary>
    ''' Enables or locks the buttons and address boxes around a transfer and shows the wait label
    ''' while locked. The quad flash option follows only the read/write mode, so it is selectable in
    ''' read mode alone.
    ''' </summary>
    Private Sub GestioneOggetti(ByVal Stato As Boolean)
        btnStart.Enabled = Stato
        btnEsci.Enabled = Stato
        btnCambio.Enabled = Stato
        txtAddrIniziale.Enabled = Stato
        txtAddrFinale.Enabled = Stato
        lblAttendere.Visible = Not Stato
        rbQuadFlash.Enabled = FlgRdWrMemory


    End Sub

#End Region

#Region "Timer"
    ''' <summary>
    ''' Runs on the UI thread during a transfer. It mirrors the worker's counters into the labels
    ''' and progress bar, and once FlgClose is set it restores the form and shows the outcome.
    ''' </summary>
    Private Sub TimerMemoria_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMemory.Tick
        Try
            Dim passi As Integer
            lblValByteTotali.Text = ValByteTotali.ToString
            lblValByteTotali.Refresh()
            ProgressBar.Maximum = ValByteTotali
            ' ProgressBar.Value may not exceed Maximum, so a counter past the total leaves the bar
            ' where it was.
            If ValByteTX <= ValByteTotali Then
                ProgressBar.Value = ValByteTX
            End If

            lblValByteTx.Text = ValByteTX.ToString
            lblValByteTx.Refresh()

            If (ValByteTotali = 0) Then
                lblPercentuale.Text = "0 %"
            Else
                ' Integer percentage with a guard for zero: 48 of 64 gives 75 %.
                lblPercentuale.Text = ((100 * ValByteTX) \ ValByteTotali).ToString + " %"
            End If
            ProgressBar.Refresh()
            ProgressBar.PerformStep()

            If (FlgClose = True) Then
                GestioneOggetti(True)
                ResettaVisualizzazione()
                TimerMemory.Enabled = False
                ' Both flags are cleared so the next Start begins with no pending cancel or
                ' completion.
                FlgAnnulla = False
                FlgClose = False
                If (MsgError = String.Empty) Then
                    If FlgRdWrMemory = True Then
                        MessageBox.Show(ResourcesLang(87), ResourcesLang(176), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' A write that never reached the start address in the file shows error
                        ' 166.
                        If (FlgRangeFound = False) Then
                            MessageBox.Show(ResourcesLang(166), ResourcesLang(177), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            If (rbBYTE.Checked) Then
                                passi = 16
                            ElseIf (rbWORD.Checked) Then
                                passi = 8
                            Else
                                passi = 4
                            End If

                            ' A write that ran out of file lines or hit "END" early sends fewer
                            ' blocks than the range needs and shows warning 167 instead of
                            ' success.
                            If (CntWord * passi <> (WordFinale - WordIniziale)) Then
                                MessageBox.Show(ResourcesLang(167), ResourcesLang(177), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Else
                                MessageBox.Show(ResourcesLang(87), ResourcesLang(177), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    End If

                Else
                    MessageBox.Show(MsgError, ResourcesLang(If(FlgRdWrMemory, 176, 177)), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                MsgError = String.Empty
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region



    Private Sub frmMemory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        TimerMemory.Enabled = False
    End Sub

    ''' <summary>
    ''' Ctrl+B, Ctrl+W and Ctrl+L pick the value size. F1 to F4 act as the buttons and F10 to F12
    ''' choose the memory only with no modifier held, and F12 does nothing unless quad flash is
    ''' enabled, that is in read mode.
    ''' </summary>
    Private Sub frmMemory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.Control = True) Then
            Select Case e.KeyCode
                Case Keys.B
                    rbBYTE.Checked = True
                Case Keys.W
                    rbWORD.Checked = True
                Case Keys.L
                    rbLONG.Checked = True
            End Select
        End If

        If (e.Control = False) AndAlso (e.Shift = False) AndAlso (e.Alt = False) Then
            Select Case e.KeyCode
                Case Keys.F1 'cambia
                    btnCambio_Click(sender, e)
                Case Keys.F2 'annulla
                    btnAnnulla_Click(sender, e)
                Case Keys.F3 'start
                    btnStart_Click(sender, e)
                Case Keys.F4 'esci
                    btnEsci_Click(sender, e)
                Case Keys.F10
                    rbDATA.Checked = True
                Case Keys.F11
                    rbEEprom.Checked = True
                Case Keys.F12
                    If (rbQuadFlash.Enabled) Then
                        rbQuadFlash.Checked = True
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Also re-run by btnCambio_Click after each mode switch. It resets the memory to DATA,
    ''' refreshes captions, prepares the port with the configured baud rate, and resets the limits
    ''' and address boxes; FlgOnLoad is True only during this setup.
    ''' </summary>
    Private Sub frmMemory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FlgOnLoad = True
        'Setup iniziale della form
        Me.Icon = My.Resources.ValriLin

        rbDATA.Checked = True

        SetupEventHandlers()

        GestioneOggetti(True)
        AggiornaTestiMemoria()
        SettingPort(Convert.ToInt32(SelectBaudRate()))

        AggiornaElenchiIniFin()

        FlgAnnulla = False
        FlgClose = False

        FlgOnLoad = False
    End Sub

    ''' <summary>
    ''' A size change recomputes the step and maximum and resets both address boxes to 0.
    ''' </summary>
    Private Sub BYTE_WORD_LONG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            rbBYTE.Click, _
            rbWORD.Click, _
            rbLONG.Click

        AggiornaElenchiIniFin()
    End Sub


    Private Sub BYTE_WORD_LONG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
            rbBYTE.KeyDown, _
            rbWORD.KeyDown, _
            rbLONG.KeyDown

        ' Enter on a size option selects it and updates the limits, as a click does.
        If e.KeyCode = Keys.Enter Then
            Dim rdButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonRadioButton)
            rdButton.Checked = True
            AggiornaElenchiIniFin()
        End If
    End Sub


    ''' <summary>
    ''' Shows the wait form while it sets StepBWL, EndWrite and the captions for the selected size
    ''' and mode, then resets both address boxes.
    ''' </summary>
    Private Sub AggiornaElenchiIniFin()
        frmWait.lblMessaggio.Text = String.Empty
        frmWait.Show()
        frmWait.Refresh()

        If (rbBYTE.Checked) Then
            StepBWL = 16
            EndWrite = 262144
            lblAddrIniziale.Text = "BYTE - " + ResourcesLang(161)
            lblAddrFinale.Text = "BYTE - " + ResourcesLang(162)
        ElseIf (rbWORD.Checked) Then
            StepBWL = 8
            EndWrite = 131072
            lblAddrIniziale.Text = "WORD - " + ResourcesLang(161)
            lblAddrFinale.Text = "WORD - " + ResourcesLang(162)
        Else
            StepBWL = 4
            EndWrite = 65536
            lblAddrIniziale.Text = "LONG - " + ResourcesLang(161)
            lblAddrFinale.Text = "LONG - " + ResourcesLang(162)
        End If

        If FlgRdWrMemory Then
            If (rbBYTE.Checked) Then
                lblDaTrasmettere.Text = "BYTE - " + ResourcesLang(172)
                lblTrasmessi.Text = "BYTE - " + ResourcesLang(173)
            ElseIf (rbWORD.Checked) Then
                lblDaTrasmettere.Text = "WORD - " + ResourcesLang(172)
                lblTrasmessi.Text = "WORD - " + ResourcesLang(173)
            Else
                lblDaTrasmettere.Text = "LONG - " + ResourcesLang(172)
                lblTrasmessi.Text = "LONG - " + ResourcesLang(173)
            End If
        Else

            If (rbBYTE.Checked) Then
                lblDaTrasmettere.Text = ResourcesLang(174) + " "
                lblTrasmessi.Text = ResourcesLang(175) + " "
            ElseIf (rbWORD.Checked) Then
                lblDaTrasmettere.Text = ResourcesLang(170) + " "
                lblTrasmessi.Text = ResourcesLang(171) + " "
            Else
                lblDaTrasmettere.Text = ResourcesLang(183) + " "
                lblTrasmessi.Text = ResourcesLang(184) + " "
            End If

        End If

        ' Setting the text fires Controls_TextChanged, which paints the box red, so the green
        ' colour is applied afterwards to mark the values as accepted.
        txtAddrIniziale.Text = "0"
        txtAddrFinale.Text = "0"
        txtAddrIniziale.StateCommon.Back.Color1 = Color.Chartreuse
        txtAddrFinale.StateCommon.Back.Color1 = Color.Chartreuse

        ' The help label shows, for example, "Max = 131072" and "Step = 8" for WORD.
        lblHelp.Text = "Max = " + EndWrite.ToString + vbCrLf + "Step = " + StepBWL.ToString

        frmWait.Dispose()
    End Sub

    ''' <summary>
    ''' Sets every caption from the language table for the current mode; the switch button names the
    ''' other mode.
    ''' </summary>
    Private Sub AggiornaTestiMemoria()

        'Memoria
        Me.Text = If(FlgRdWrMemory, ResourcesLang(176), ResourcesLang(177))

        'Lettura a WORD-LONG
        rbBYTE.Text = If(FlgRdWrMemory, ResourcesLang(168), ResourcesLang(169)) + " BYTE"
        rbWORD.Text = If(FlgRdWrMemory, ResourcesLang(168), ResourcesLang(169)) + " WORD"
        rbLONG.Text = If(FlgRdWrMemory, ResourcesLang(168), ResourcesLang(169)) + " LONG"

        picLeggiMemoria.Visible = FlgRdWrMemory
        picScriviMemoria.Visible = Not FlgRdWrMemory

        'EEPROM
        lblTitolo.Text = ResourcesLang(163) + " : "

        'Tasti
        btnAnnulla.Text = ResourcesLang(26) + " [ F2 ]"
        btnEsci.Text = ResourcesLang(0) + " [ F4 ]"
        btnCambio.Text = ResourcesLang(178) + If(FlgRdWrMemory, ResourcesLang(177), ResourcesLang(176)) + " [ F1 ]" 'Passa a [Scrivi - Leggi] Ememoria

        ResettaVisualizzazione()

        lblAttendere.Text = ResourcesLang(42) 'Attendere Prego

        lblDaTrasmettere.Text = ResourcesLang(174) 'Byte da Trasmettere
        lblTrasmessi.Text = ResourcesLang(175) 'Bytes Trasmessi
        lblStato.Text = ResourcesLang(179) 'Stato

        Dim ValBaudRate As String
        ValBaudRate = SelectBaudRate()

        If Not FlgDebugRemoto Then
            ' The port setting is shown plus one, so a setting of 0 appears as "COM 1".
            lblCOM.Text = "COM " + (My.Settings.PortaComPC + 1).ToString + " : " + ValBaudRate
            lblCOM.Image = My.Resources.Porta_COM
        Else
            ' Remote mode shows the four IP address settings joined with dots, followed by the
            ' port.
            lblCOM.Text = ResourcesLang(104) + " : " + My.Settings.IP_Addr_0 + "." + My.Settings.IP_Addr_1 + "." + My.Settings.IP_Addr_2 + "." + My.Settings.IP_Addr_3 + " : " + My.Settings.IP_Port
            lblCOM.Image = My.Resources.Remote
        End If

        ProgressBar.Value = 0
        Refresh()

    End Sub


    ''' <summary>
    ''' Puts the counters and progress back to zero and hides the wait label; it runs after each
    ''' transfer and whenever captions are rebuilt.
    ''' </summary>
    Private Sub ResettaVisualizzazione()
        lblValByteTx.Text = "0"
        lblValByteTotali.Text = "0"
        lblPercentuale.Text = "0 %"
        ProgressBar.Value = 0
        lblAttendere.Visible = False
    End Sub



#Region "ControlloFileStream"
    Private Sub SetupEventHandlers()
        ' Load runs again on every mode switch, so the handlers are attached on the first run only.
        If FlgEventi Then Exit Sub
        FlgEventi = True

        AggiungiEventiTextBox(txtAddrIniziale)
        AggiungiEventiTextBox(txtAddrFinale)

    End Sub

    ''' <summary>
    ''' Gives an address box its behaviour. Focus or a click selects all text, leaving the box
    ''' rounds the value to the step, editing checks the limit, and key presses are filtered to
    ''' digits.
    ''' </summary>
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)
        AddHandler Ctrl.GotFocus, New System.EventHandler(AddressOf Controls_GotFocus_Click)
        AddHandler Ctrl.LostFocus, New System.EventHandler(AddressOf Controls_LostFocus)
        AddHandler Ctrl.MouseClick, New System.Windows.Forms.MouseEventHandler(AddressOf Controls_GotFocus_Click)
        AddHandler Ctrl.Click, New System.EventHandler(AddressOf Controls_GotFocus_Click)
        AddHandler Ctrl.TextChanged, New System.EventHandler(AddressOf Controls_TextChanged)
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        textCtrl.SelectAll()
    End Sub

    Private Sub Controls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim textCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
            ' Rounds down to a multiple of the step, so 37 in BYTE becomes 32 and btnStart_Click
            ' divides exactly. Assigning Text fires TextChanged, which turns the box red, so green
            ' is set after it.
            textCtrl.Text = CStr((Convert.ToInt32(textCtrl.Text) \ StepBWL) * StepBWL)
            textCtrl.StateCommon.Back.Color1 = Color.Chartreuse
        Catch ex As Exception
            ' Text that is not a number, such as pasted letters, ends here with the conversion
            ' error shown.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+C and Ctrl+V pass untouched; any other combination with a modifier is suppressed
        ' below.
        If (e.Control = True And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then
            Return
        End If

        If (e.Alt Or e.Control Or e.Shift) Then
            e.SuppressKeyPress = True
        End If

        ' Suppress everything but numbers and delete keys:
        If (e.KeyCode < 48 OrElse e.KeyCode > 57) AndAlso _
        (e.KeyCode < 96 OrElse e.KeyCode > 105) Then
            ' Reached for keys outside 48-57 (top-row digits) and 96-105 (keypad digits); only the
            ' editing and caret keys listed here escape suppression.
            If e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete AndAlso _
                e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End AndAlso _
                e.KeyCode <> Keys.Insert AndAlso e.KeyCode <> Keys.Left AndAlso _
                e.KeyCode <> Keys.Right Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textCtrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)
        Try
            ' Red marks an edited value until LostFocus rounds it and turns it green.
            textCtrl.StateCommon.Back.Color1 = Color.Red
            ' An emptied box gets "0", which fires this handler again with the new text.
            If (textCtrl.Text = String.Empty) Then
                textCtrl.Text = "0"
            End If

            ' Values above the size's maximum are clamped, so 300000 in BYTE becomes 262144.
            If (textCtrl.Text <> String.Empty) AndAlso (Convert.ToInt32(textCtrl.Text) > EndWrite) Then
                textCtrl.Text = EndWrite.ToString
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
