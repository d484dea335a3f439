' Polls a PLC for the values of the debug rows, either over the serial port ComRS232 or over the
' remote ServerStream, and turns each raw hex reply into display text in ValueDATA. Polling loops
' while FlgStartDebug is set. On each pass it either reads the rows currently visible through
' ReadAddress, or, when FlgWrite is set, sends one queued value through WriteAddress. Both calls
' build an ASCII frame of STX, body, CalcolaCheck checksum and ETX, and wait for the reply up to
' ETX. Errors are parked in MessaggioDebug and TitoloDebug for SpegniDebugger to show;
' SpegniDebugger clears FlgStartDebug, which ends the loop. ScriviFileLog writes the ValueDATA
' rows to DebugWriter at VelocitaScrittura intervals.
Imports System.Threading

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Dichiarazioni"

#End Region

#Region "Polling del debug"

    ''' <summary>
    ''' Runs until FlgStartDebug is cleared, either by SpegniDebugger, by the catch below, or by the
    ''' error handlers in ReadAddress. The Finally block closes the serial port or the socket
    ''' whichever way the loop ends, including the early Exit Sub.
    ''' </summary>
    Public Sub Polling()

        Dim Row As Integer
        Dim MinValueGrid As Integer
        Dim MaxValueGrid As Integer
        Dim MosMaxValHexa As Long
        Dim MosFormat As String
        Dim TmpStr As String
        Dim AddressName As String
        Dim Time_minute As String
        Dim Time_second As String
        Dim ReadVal As String
        Dim Val_ToBin As Long

        Try

            If FlgDebugRemoto = False Then
                ' Maps the stored baud setting to a rate: 0 is 9600, 2 to 5 step from 38400 up to
                ' 460800, and 1 or any unknown value falls back to 19200.
                Select Case My.Settings.BaudRate
                    Case 0 : SettingPort(9600)
                    Case 2 : SettingPort(38400)
                    Case 3 : SettingPort(115200)
                    Case 4 : SettingPort(230400)
                    Case 5 : SettingPort(460800)
                    Case Else : SettingPort(19200)
                End Select
                ComRS232.ReadTimeout = If(FlgModemConnesso, 3000, 1000)
            End If

            Do Until Not FlgStartDebug

                ' The port is reopened at the top of every pass in case ChiudiCom closed it; the
                ' remote path uses ServerStream instead.
                If FlgDebugRemoto = False Then If ComRS232.IsOpen = False Then ComRS232.Open()

                ' Only rows on screen are polled. When the form is hidden, the scroll position and
                ' row count come from the main form's copies. The range includes MaxValueGrid
                ' itself, so one row past the visible ones is also read when it exists.
                If Me.Visible Then
                    MinValueGrid = dgvDebugger.Rows.GetFirstRow(DataGridViewElementStates.Displayed)
                    MaxValueGrid = MinValueGrid + dgvDebugger.DisplayedRowCount(True)

                Else
                    MinValueGrid = MainFirstDisplayedScrollingRowIndex
                    MaxValueGrid = MinValueGrid + DisplayedRowCount

                End If

                ' A pending write takes a whole pass in place of reading, so a write is sent
                ' between two read sweeps and never in the middle of one.
                If FlgWrite = False Then
                    Dim MaxDigits As Integer

                    For Row = MinValueGrid To MaxValueGrid

                        If Row >= 0 Then
                            If Row < ElencoDebug.Count Then
                                ' MaxDigits is the most decimal digits the size can need:
                                ' 65535 has 5 and 4294967295 has 10.
                                MosMaxValHexa = If(ElencoDebug(Row).Dimensione = "WORD_WIDE", &HFFFFUL, &HFFFFFFFFUL)
                                MaxDigits = If(ElencoDebug(Row).Dimensione = "WORD_WIDE", 5, 10)
                                AddressName = CheckIdVarFromAddress(ElencoDebug(Row).Indirizzo)
                                ' call the function to read the value
                                ReadVal = ReadAddress(AddressName, ElencoDebug(Row).Dimensione)

                                If Row < ValueDATA.Count Then

                                    Try

                                        ' This parse validates the reply as hex and keeps the raw
                                        ' value for the bit mask below, which the FLOAT view would
                                        ' otherwise apply to the float text. A non-hex reply throws
                                        ' and the row becomes "Read Error". In the FLOAT view only
                                        ' STRING rows show the float text; the other types format
                                        ' the hex reply below.
                                        TmpStr = Convert.ToInt64(ReadVal, 16).ToString
                                        If Flg_Dimension = WordType.FloatingPoint AndAlso ElencoDebug(Row).Tipo = "STRING" Then
                                            Val_Float = Long_To_FloatingPoint(ReadVal)
                                            ReadVal = Val_Float.ToString
                                        End If

                                        If Row < ValueDATA.Count Then
                                            ValueDATA(Row) = ReadVal
                                        End If

                                    Catch ex As Exception

                                        If Row < ValueDATA.Count Then
                                            ValueDATA(Row) = "Read Error"
                                        End If

                                    End Try

                                    ' The bit test works on TmpStr, the decimal of the raw reply,
                                    ' so it needs the earlier parse to have succeeded.
                                    If Row < ElencoDebug.Count AndAlso ValueDATA(Row) <> "Read Error" Then

                                        If ElencoDebug(Row).Indirizzo.Contains("FLAG") Or ElencoDebug(Row).Indirizzo.Contains("INP") Or _
                                           ElencoDebug(Row).Indirizzo.Contains("SYS") Or ElencoDebug(Row).Indirizzo.Contains("RTF") Or _
                                           ElencoDebug(Row).Indirizzo.Contains("OUT") Then

                                            ' decode the mask of the FLAG 
                                            Dim IdIndirizzo As Integer = ElencoDebug(Row).Indirizzo.IndexOf(Separatore)
                                            ' The number after Separatore picks the bit inside a
                                            ' 16-bit word. For example, an address ending in 18
                                            ' gives 18 Mod 16 = 2, so the mask is 4, and a raw
                                            ' 0x0006 becomes "1". The "1" or "0" then passes
                                            ' through the type formatting below; HEXA, for
                                            ' instance, shows it as "0001".
                                            Dim ExpNum As Integer = CInt(ElencoDebug(Row).Indirizzo.Substring(IdIndirizzo + 1)) Mod 16
                                            ValueDATA(Row) = If((CLng(TmpStr) And CLng(2 ^ ExpNum)) > 0, "1", "0")
                                        End If

                                        Select Case ElencoDebug(Row).Tipo

                                            Case "WORD"
                                                ' Hex reply to plain decimal, for example "00FF"
                                                ' gives "255".
                                                ValueDATA(Row) = Convert.ToInt64(ValueDATA(Row), 16).ToString

                                            ' Same as WORD but zero padded to the width of the
                                            ' largest value: "00FF" gives "00255" for a 16-bit
                                            ' row.
                                            Case "WORD_0"
                                                ValueDATA(Row) = Convert.ToInt64(ValueDATA(Row), 16).ToString.PadLeft(MaxDigits, "0"c)

                                            Case "INT"

                                                ' A 16-bit reply is treated as two's complement by
                                                ' hand. For example, "FFFE" is 65534, which is above
                                                ' 32767, so it shows 65535 + 1 - 65534 = 2 as "-2".
                                                ' A 32-bit reply relies on Convert.ToInt32 reading
                                                ' eight hex digits as a signed value, so "FFFFFFFE"
                                                ' gives -2 directly.
                                                If ElencoDebug(Row).Dimensione = "WORD_WIDE" Then
                                                    If Convert.ToInt32(ValueDATA(Row), 16) > 32767 Then
                                                        ValueDATA(Row) = "-" & (MosMaxValHexa + 1& - Convert.ToInt32(ValueDATA(Row), 16)).ToString
                                                    Else
                                                        ValueDATA(Row) = "+" & Convert.ToInt32(ValueDATA(Row), 16).ToString
                                                    End If
                                                Else
                                                    ValueDATA(Row) = Convert.ToInt32(ValueDATA(Row), 16).ToString
                                                    If ValueDATA(Row).StartsWith("-") = False Then ValueDATA(Row) = "+" & ValueDATA(Row)
                                                End If

                                            Case "INT_0"

                                                If ElencoDebug(Row).Dimensione = "WORD_WIDE" Then
                                                    ' 65535 \ 2 is 32767, so, as in the INT case above,
                                                    ' values from 32768 are shown as negative.
                                                    If Convert.ToInt32(ValueDATA(Row), 16) > CLng(MosMaxValHexa \ 2&) Then
                                                        ValueDATA(Row) = "-" & (MosMaxValHexa + 1& - Convert.ToInt32(ValueDATA(Row), 16)).ToString.PadLeft(MaxDigits, "0"c)
                                                    Else
                                                        ValueDATA(Row) = "+" & Convert.ToInt32(ValueDATA(Row), 16).ToString.PadLeft(MaxDigits, "0"c)
                                                    End If
                                                Else
                                                    ValueDATA(Row) = Convert.ToInt32(ValueDATA(Row), 16).ToString.PadLeft(MaxDigits, "0"c)
                                                    If ValueDATA(Row).StartsWith("-") = False Then ValueDATA(Row) = "+" & ValueDATA(Row)
                                                End If
                                            Case "HEXA"
                                                ' Pads to at least four hex digits; a 32-bit reply
                                                ' already has eight.
                                                ValueDATA(Row) = ValueDATA(Row).PadLeft(4, "0"c)

                                            Case "BIN"
                                                MosFormat = String.Empty
                                                Val_ToBin = Convert.ToInt64(ValueDATA(Row), 16)
                                                Do
                                                    MosFormat &= (Val_ToBin Mod 2)
                                                    Val_ToBin \= 2
                                                Loop While Val_ToBin > 0
                                                ' The digits are built least significant first and
                                                ' then reversed. Zero still yields "0" because the
                                                ' loop body runs once. For example, 0x00A5 gives
                                                ' "0000 0000 1010 0101"; a 32-bit row shows 32 bits.
                                                MosFormat = StrReverse(MosFormat).PadLeft(If(ElencoDebug(Row).Dimensione = "WORD_WIDE", 16, 32), "0"c)

                                                ' Splits the padded bit string into groups of four
                                                ' separated by spaces.
                                                ValueDATA(Row) = String.Join(" ", Enumerable.Range(0, MosFormat.Length \ 4).Select(Function(k) MosFormat.Substring(k * 4, 4)))

                                            Case "TIMER"
                                                ' The value counts seconds and is shown as
                                                ' minutes:seconds. For example, 0x00C8 = 200 gives
                                                ' "03:20". Minutes are not wrapped at 60, so 6000
                                                ' gives "100:00".
                                                Val_ToBin = Convert.ToInt64(ValueDATA(Row), 16)
                                                Time_second = (Val_ToBin Mod 60).ToString.PadLeft(2, "0"c)
                                                Time_minute = (Val_ToBin \ 60).ToString.PadLeft(2, "0"c)
                                                ValueDATA(Row) = Time_minute & ":" & Time_second

                                            Case "STRING"
                                                ' STRING keeps the reply as it is, which in the
                                                ' FLOAT view is the float text set above.
                                                ValueDATA(Row) = ValueDATA(Row)

                                        End Select

                                    ElseIf Row < ValueDATA.Count Then

                                        ValueDATA(Row) = "Read Error"

                                    End If
                                End If

                            End If
                        End If
                        ' Checked after every row so that a stop takes effect without waiting for
                        ' the rest of the sweep.
                        If FlgStartDebug = False Then Exit Sub
                        ' The pause between rows sets the polling rate; ScriviFileLog uses the
                        ' same setting as its logging interval.
                        Thread.Sleep(My.Settings.VelocitaScrittura)
                    Next
                Else
                    ' do the write operation here 
                    FlgWrite = False
                    WriteAddress(ElencoDebug(IdWrite).Indirizzo, ElencoDebug(IdWrite).Dimensione, WriteVal)

                End If

            Loop

        Catch ex As Exception
            ' The message and title are only stored here; SpegniDebugger shows them later.
            ' Clearing FlgStartDebug stops any further passes.
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [5]"
            FlgStartDebug = False
        Finally
            If FlgDebugRemoto = False Then
                ChiudiCom()
            Else
                If ClientSocket IsNot Nothing Then
                    ClientSocket.Close()
                    ClientSocket = Nothing
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sends one read request and returns the payload as 4 or 8 hex characters, or "Read Error".
    ''' FlgErrorDebug is set to match the result.
    ''' </summary>
    Public Function ReadAddress(ByVal Address As String, ByVal Dimension As String) As String

        Dim StrCommand As String
        Dim StrDebug As String = String.Empty
        Dim CheckStart As Integer

        Try
            ' The body starts with the PLC address as two hex digits. Next comes a memory letter:
            ' "d" for DATA, "e" for EEprom, "q" for anything else. For d and e, Address is a
            ' decimal number turned into four hex digits; for q it is sent as given, padded to
            ' eight. The body ends with "01" for a word or "02" for a double word. For example,
            ' AddrPLC 1, DATA and Address "256" give "01d010001".
            Dim ToTxt As String = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)

            If Flg_Memory = 0 Then
                StrCommand = ToTxt & "d" & Hex(Address).PadLeft(4, "0"c) & If(Dimension = "WORD_WIDE", "01", "02")
            ElseIf Flg_Memory = 1 Then
                StrCommand = ToTxt & "e" & Hex(Address).PadLeft(4, "0"c) & If(Dimension = "WORD_WIDE", "01", "02")
            Else
                StrCommand = ToTxt & "q" & Address.PadLeft(8, "0"c) & If(Dimension = "WORD_WIDE", "01", "02")
            End If

            StrCommand = Convert.ToChar(2) & StrCommand & CalcolaCheck(StrCommand) & Convert.ToChar(3)

            If FlgDebugRemoto Then

                Dim msg As [Byte]() = System.Text.Encoding.ASCII.GetBytes(StrCommand)
                ServerStream.Write(msg, 0, msg.Length)
                ServerStream.Flush()
                ' The remote link waits up to 10000 ms for ETX; the serial link below waits 3000
                ' ms through a modem and 500 ms otherwise.
                StrDebug = AttesaStringaRemoto(Convert.ToChar(3), True, 10000, String.Empty)

            Else

                ' Stale bytes are discarded so that the reply read afterwards belongs to this
                ' request.
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = If(FlgModemConnesso, 3000, 1000)
                ComRS232.WriteTimeout = If(FlgModemConnesso, 3000, 1000)
                ComRS232.Write(StrCommand)
                StrDebug = AttesaRS232Stringa(Convert.ToChar(3), True, If(FlgModemConnesso, 3000, 500))

            End If

            ' The reply may start with stray bytes, so the payload is taken from the first STX
            ' onwards.
            CheckStart = StrDebug.IndexOf(Convert.ToChar(2))

            If CheckStart < 0 Then
                StrDebug = "Read Error"
            Else
                ' now we are sure the command is correct so we read the string
                If Dimension = "WORD_WIDE" Then

                    ' The length check counts the characters from STX on, so a short reply
                    ' after stray bytes is a read error.
                    If StrDebug.Length - CheckStart >= 8 Then StrDebug = StrDebug.Substring(CheckStart + 1, 4) Else StrDebug = "Read Error"

                Else

                    ' For DATA on Plc 4 the two 16-bit halves are swapped, so "12345678" becomes
                    ' "56781234". WriteAddress applies the same swap when writing.
                    If StrDebug.Length - CheckStart >= 12 Then StrDebug = StrDebug.Substring(CheckStart + 1, 8) Else StrDebug = "Read Error"

                    ' for the q memory the reverse is manual so the result is good
                    If (Flg_Memory = 0) AndAlso My.Settings.Plc = 4 Then StrDebug = StrDebug.Substring(4, 4) & StrDebug.Substring(0, 4)

                End If

            End If

            If StrDebug = "Read Error" Then
                StrDebug = StrDebug
            End If

            Try
                ' Any text that is not valid hex, including a swapped "Read Error", is turned into
                ' "Read Error" here. This means callers only ever see hex or that marker.
                Convert.ToInt32(StrDebug, 16)

            Catch ex As Exception
                StrDebug = "Read Error"
            End Try


        Catch ex As ArgumentOutOfRangeException
            ' Port and range failures stop the whole debug session and close the port. Each
            ' failure type has its own number in the title. Any other exception only fails this
            ' one read.
            StrDebug = "Read Error"
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [1]"
            FlgStartDebug = False
            ChiudiCom()

        Catch ex As InvalidOperationException
            StrDebug = "Read Error"
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [6]"
            FlgStartDebug = False
            ChiudiCom()

        Catch ex As UnauthorizedAccessException
            StrDebug = "Read Error"
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [7]"
            FlgStartDebug = False
            ChiudiCom()
        Catch ex As Exception
            StrDebug = "Read Error"

        End Try


        FlgErrorDebug = If(StrDebug = "Read Error", True, False)

        Return StrDebug

    End Function

    ''' <summary>
    ''' Sends one value and returns "Write OK" only when the reply contains ACK (code 6); a missing
    ''' reply or any exception gives "Write Error".
    ''' </summary>
    Public Function WriteAddress(ByVal Address As String, ByVal Dimension As String, ByVal WRValue As Long) As String
        Dim WriteString As String = String.Empty
        Dim PlcLenDim As Integer
        Dim CalcStr As String
        Dim ToTxt As String
        Dim Risp As String

        Try
            ' The value is sent as 4 or 8 hex digits. For example, 300 on a word gives "012C";
            ' 70000 on a double word gives "00011170", which becomes "11700001" for DATA on Plc 4.
            PlcLenDim = If(Dimension = "WORD_WIDE", 4, 8)
            ' conversios of the value
            CalcStr = Hex(WRValue).PadLeft(PlcLenDim, "0"c)
            ' The halves of a 32-bit DATA value are swapped for Plc 4, matching the swap applied
            ' when reading.
            If My.Settings.Plc = 4 AndAlso PlcLenDim = 8 AndAlso Flg_Memory = 0 Then CalcStr = CalcStr.Substring(4, 4) & CalcStr.Substring(0, 4)

            WriteString = String.Empty
            ToTxt = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)

            ' DATA uses upper-case "D" and the operand index from IdOperandi, not the address
            ' text. EEprom uses "E" and the characters of Address from position 7 on. Both add
            ' character 4 after the value, before the checksum.
            If Flg_Memory = 0 Then
                ' DATA memory
                WriteString = ToTxt & "D" & Hex(IdOperandi(Address)).PadLeft(4, "0"c) & CalcStr & Convert.ToChar(04)

            ElseIf Flg_Memory = 1 Then
                ' EEprom memory
                WriteString = ToTxt & "E" & Hex(Address.Substring(7)).PadLeft(4, "0"c) & CalcStr & Convert.ToChar(04)

            End If


            WriteString = Convert.ToChar(2) & WriteString & CalcolaCheck(WriteString) & Convert.ToChar(3)

            If FlgDebugRemoto = True Then

                Dim msg As [Byte]() = System.Text.Encoding.ASCII.GetBytes(WriteString)
                ServerStream.Write(msg, 0, msg.Length)
                ServerStream.Flush()
                Risp = AttesaStringaRemoto(Convert.ToChar(3), True, 10000, String.Empty)
            Else
                ComRS232.DiscardInBuffer()
                ComRS232.ReadTimeout = 1000
                ComRS232.Write(WriteString)
                ' The write reply is given 1500 ms over serial and 10000 ms remotely.
                Risp = AttesaRS232Stringa(Convert.ToChar(3), True, 1500)
            End If

            Risp = If(Risp.Contains(Convert.ToChar(06)), "Write OK", "Write Error")


        Catch ex As Exception
            Risp = "Write Error"
        End Try

        Return Risp

    End Function

    ''' <summary>
    ''' Appends one line per debug row to DebugWriter. It skips the logging when the selected set is
    ''' "ALL", and also until every row has been read at least once.
    ''' </summary>
    Public Sub ScriviFileLog()

        If CheckSetDebug.CheckedButton.Tag.ToString = "ALL" Then Exit Sub

        Dim tmpTime As TimeSpan
        Dim i As Integer
        Dim TmpDivider As Double
        Dim MiliSecond As String
        Dim Ore As String
        Dim Minuti As String
        Dim Secondi As String
        Dim CounterLog As Integer
        Dim StrLog As String
        Dim AddrSymb As String

        For i = 0 To ElencoDebug.Count - 1

            ' A row still Nothing means the first sweep has not finished; logging it would fail on
            ' PadLeft.
            If ValueDATA(i) Is Nothing Then Exit Sub

        Next

        If FlgScriviFileLog And FlgStartDebug Then
            ' The first call after a start resets the clock, so log times are relative to the
            ' first logged sweep.
            If FlgFirstDebug Then
                ' reset the counter because the first debug is done
                TimeStart = DateTime.Now
                RefMilliSec = 0
            End If

            tmpTime = DateTime.Now - TimeStart
            CounterMilliSec = tmpTime.TotalMilliseconds
            TmpDivider = CInt(My.Settings.VelocitaScrittura) * 1

            ' The reference time is snapped down to a multiple of the interval, so entries stay on
            ' a fixed grid instead of drifting. For example, with a 200 ms interval and 1030 ms
            ' elapsed, 1030 \ 200 = 5 gives a reference of 1000.
            If FlgFirstDebug OrElse CounterMilliSec - RefMilliSec >= TmpDivider Then
                If FlgFirstDebug Then
                    FlgFirstDebug = False
                Else
                    RefMilliSec = (CounterMilliSec \ TmpDivider) * TmpDivider
                End If

                Ore = tmpTime.Hours.ToString
                Minuti = tmpTime.Minutes.ToString
                Secondi = tmpTime.Seconds.ToString
                ' Only tenths of a second are kept, followed by a literal "0". For example, 1 min
                ' 5.37 s is written "00:01:05,30 s". Whole days are dropped from the time.
                MiliSecond = (tmpTime.Milliseconds \ 100).ToString

                For CounterLog = 0 To ElencoDebug.Count - 1

                    AddrSymb = String.Empty
                    ' The symbolic name is looked up through the operand index when the address is
                    ' known, and left blank otherwise.
                    If IdOperandi.ContainsKey(ElencoDebug(CounterLog).Indirizzo) Then
                        AddrSymb = ElencoOperandi(IdOperandi(ElencoDebug(CounterLog).Indirizzo)).Simbolico
                    End If

                    StrLog = Ore.PadLeft(2, "0"c) & ":" & Minuti.PadLeft(2, "0"c) & ":" & Secondi.PadLeft(2, "0"c) & "," & _
                        MiliSecond.PadLeft(1, "0"c) & "0 s ; " & _
                        ElencoDebug(CounterLog).Indirizzo.PadLeft(12, " "c) & " ; " & AddrSymb.PadLeft(12, " "c) & " ; " & _
                        ValueDATA(CounterLog).PadLeft(12, " "c)

                    ' write the log to the file
                    DebugWriter.WriteLine(StrLog)

                Next

            End If

        End If

    End Sub


#End Region

#Region "Gestione combobox e radiobutton"

    Private Sub frmDebug_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' DEBUG ON/OFF operation
        If e.Control And e.Shift And e.KeyCode = Keys.D Then
            If rbDebugOFF.Checked = False Then
                rbDebugOFF.Checked = True
                SpegniDebugger()
            Else
                rbDebugON.Checked = True
                AccendiDebugger()
            End If

        End If

        If e.Control Then

            Select Case e.KeyCode

                Case Keys.A
                    chkDATA.Checked = True

                Case Keys.B
                    chkALL.Checked = True

                Case Keys.D
                    ' Ctrl+Shift+D is taken by the toggle above, so only plain Ctrl+D switches all
                    ' rows to decimal.
                    If Not e.Shift Then Tutti_DEC()

                Case Keys.H
                    Tutti_HEX()

                Case Keys.W
                    rbWord.Checked = True

                Case Keys.L
                    rbLong.Checked = True

                Case Keys.F
                    rbFloatingPoint.Checked = True

                Case Else

            End Select

        End If

        If e.Control = False Then

            ' Function and paging keys act only with no modifier held.
            If e.Shift Then Exit Sub
            If e.Alt Then Exit Sub

            Select Case e.KeyCode

                Case Keys.F10
                    rbDATA.Checked = True

                Case Keys.F11
                    rbEEprom.Checked = True

                Case Keys.F12
                    rbQuadFlash.Checked = True

                Case Keys.PageUp
                    ' Moves the start address up by 1000, capped at the top of the space:
                    ' 0xFFFFFFFF for QuadFlash, 0xFFFF otherwise. For example, 65000 is above
                    ' 64535, so it becomes 65535.
                    Ini_Addr = If(Ini_Addr > (If(rbQuadFlash.Checked, &HFFFFFFFFL, &HFFFFL) - 1000&), If(rbQuadFlash.Checked, &HFFFFFFFFL, &HFFFFL), Ini_Addr + 1000)
                    txtIniAddr.Text = Ini_Addr.ToString

                Case Keys.PageDown
                    ' Moves down by 1000 and stops at 0.
                    Ini_Addr = If(Ini_Addr < 1000, 0, Ini_Addr - 1000)
                    txtIniAddr.Text = Ini_Addr.ToString

                Case Keys.Enter
                    btnAggiorna_Click(sender, e)
            End Select

        End If

    End Sub

    Private Sub rbDebugOFF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDebugOFF.Click
        SpegniDebugger()
    End Sub

    ''' <summary>
    ''' Clearing FlgStartDebug ends the Polling loop, whose Finally closes the link. Any error
    ''' message stored by Polling or ReadAddress is shown once here and then cleared.
    ''' </summary>
    Public Sub SpegniDebugger()
        ' ferma il processo di debug
        Try
            Call frmMain.AggiornatsmDebugGPRS()

            FlgStartDebug = False
            TimerDebug.Enabled = False

            If MessaggioDebug <> String.Empty Then
                MessageBox.Show(MessaggioDebug, TitoloDebug, MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessaggioDebug = String.Empty
                TitoloDebug = String.Empty
            End If

            rbDebugOFF.Checked = True
            frmMain.tsmAccendiSpegniDebug.Text = "DEBUG = OFF"
            frmMain.tsmAccendiSpegniDebug.Checked = False

            If ElencoDebug IsNot Nothing Then
                For i As Integer = 0 To ElencoDebug.Count - 1
                    ' The grid can hold fewer rows than ElencoDebug, so only existing rows are
                    ' reset. Only a cell holding text is blanked, as in frmMain.SpegniDebugger.
                    If dgvDebugger.RowCount > i Then
                        ' Column 5 holds the live values; they are blanked and marked gold to show
                        ' they are no longer updating.
                        If CStr(dgvDebugger(5, i).Value) <> String.Empty Then dgvDebugger(5, i).Value = String.Empty
                        dgvDebugger(5, i).Style.BackColor = Color.Gold
                    End If
                Next
                SplitContainerDebugger.Panel2.StateCommon.Color1 = Color.Transparent
                PanelSerRem.StateCommon.Color1 = Color.Transparent
            End If

            SplitContainerDebugger.Panel2.Refresh()
            PanelSerRem.Refresh()

            frmMain.tsmAccendiSpegniDebug.Checked = False
            frmMain.tsmAccendiSpegniDebug.Text = "DEBUG = OFF"

            ' The log file is closed, so ScriviFileLog must not write again until DebugWriter is
            ' reopened.
            If DebugWriter Is Nothing = False Then DebugWriter.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub rbDebugON_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDebugON.Click
        AccendiDebugger()
    End Sub


#End Region

End Class
