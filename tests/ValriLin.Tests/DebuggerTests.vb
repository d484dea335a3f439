Imports System.Diagnostics
Imports System.Reflection
Imports ValriLin.Funzioni_Programma
Imports ValriLin.Variabili_Costanti

''' <summary>
''' The debugger jobs as the main window joins them, against the controller stand-in over TCP
''' (Remoto) and over the serial line (socat), and the rules they rest on.
''' </summary>
Public Class DebuggerTests

    ''' <summary>
    ''' Settings are shared with the program, so the tests that change IP_Port, Plc or PathFileLog
    ''' put the old value back and call S.Save() before they end.
    ''' </summary>
    Private Shared ReadOnly S As ValriLin.My.MySettings = ValriLin.My.MySettings.Default
    Private Plc As New Global.Plc.PlcServer()
    ''' <summary>
    ''' Mem is the same PlcMemory the device answers from, so words set here show up in the next
    ''' reply without a restart.
    ''' </summary>
    Private Mem As Global.Plc.PlcMemory = Plc.Memory

    Public Sub New()
        ' Called in the constructor, so Ui.Start runs before any test reaches the main window.
        Ui.Start()
    End Sub

    ' Starts the stand-in, points Remoto at it, loads the watch list through the program's loader
    ' ("ADDRESS" or "ADDRESS TIPO DIMENSIONE") and always leaves the program as it found it.
    Private Sub WithPlc(Vars As String(), Body As Action)
        ' Port 0 lets the listener choose a free port. Plc.Port gives the real one, which is
        ' copied into IP_Port below.
        Plc.Start(0)
        Dim OldPort As String = S.IP_Port
        ' The watch list goes through a temporary file so that CaricaElencoVarDebug parses it
        ' exactly as it parses a saved list.
        Dim Deb As String = Path.GetTempFileName()
        Dim Lines As New List(Of String) From {"[Variabili Debugger]", "NUM_VAR_DEBUG=" & Vars.Length}
        For i As Integer = 0 To Vars.Length - 1
            ' The default type and width are appended to every entry, and only the first three
            ' parts are used. "DATA_12" becomes {DATA_12, WORD, WORD_WIDE}. "RTF_33 TIMER
            ' WORD_WIDE" splits into six parts, and its own TIMER and WORD_WIDE come first.
            Dim P As String() = (Vars(i) & " WORD WORD_WIDE").Split(" "c)
            Lines.Add("VarDebug_" & i & "_Indirizzo=" & P(0))
            Lines.Add("VarDebug_" & i & "_Tipo=" & P(1))
            Lines.Add("VarDebug_" & i & "_Dimensione=" & P(2))
        Next
        File.WriteAllLines(Deb, Lines)
        Try
            ' Clears messages left by earlier work, so the Assert.Empty(Ui.TakeMessages()) checks
            ' in the bodies only see messages raised in this test.
            Ui.TakeMessages()
            ' The settings change and the list load run through Ui.Run, like every other touch of
            ' the program's state here.
            Ui.Run(Sub()
                       S.IP_Port = Plc.Port.ToString()
                       CaricaElencoVarDebug(Deb)
                   End Sub)
            Body()
        Finally
            ' The cleanup switches the debugger off before it resets memory area, width and link.
            ' It leaves Seriale selected, so a later debug start that does not pick Remoto goes
            ' over the serial line.
            Ui.Run(Sub()
                       MessaggioDebug = String.Empty
                       With Ui.Forms.frmMain
                           .rbDebugOFF.PerformClick()
                           .rbDATA.PerformClick()
                           .rbWord.PerformClick()
                           .rbSeriale.PerformClick()
                           .chkScriviFileLog.Checked = False
                       End With
                       S.IP_Port = OldPort
                       S.Save()
                       ' Loads the default list again, so the next test does not start from this
                       ' test's watch list.
                       CaricaElencoDefault()
                   End Sub)
            ' The server is stopped only after the UI reset, so the program's last polls still get
            ' answers.
            Plc.Stop()
            File.Delete(Deb)
        End Try
    End Sub

    Private Shared Sub OnMain(Action As Action(Of ValriLin.frmMain))
        Ui.Run(Sub() Action(Ui.Forms.frmMain))
    End Sub

    ' Waits until the value column of the main grid shows the texts given (Nothing = any).
    Private Shared Sub Shows(ParamArray Texts As String())
        ' Column 5 of the main grid is the value column, and text i is checked against row i. 10
        ' is the limit passed to WaitFor.
        Ui.WaitFor(Function() Enumerable.Range(0, Texts.Length).All(
                       Function(i) Texts(i) Is Nothing OrElse CStr(Ui.Forms.frmMain.dgvDebugger(5, i).Value) = Texts(i)), 10)
    End Sub

    ' A menu shortcut key pressed in the main window.
    Private Shared Sub Shortcut(k As Keys)
        ' Menu shortcuts are handled in Form.ProcessCmdKey, so the key is fed there through
        ' reflection with a WM_KEYDOWN (&H100) message, as a real key press would arrive.
        OnMain(Sub(m) GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, {Message.Create(m.Handle, &H100, New IntPtr(k), IntPtr.Zero), k}))
    End Sub

    ' Answers frmRichiesta with a value.
    Private Shared Function Answer(f As Form, Value As String) As Boolean
        Dim r = TryCast(f, ValriLin.frmRichiesta)
        ' Any other form gets False, which leaves it to another dialog handler.
        If r Is Nothing Then Return False
        r.txtRisposta.Text = Value
        r.btnOK.PerformClick()
        Return True
    End Function

    ' Writes a value through the write column of the main grid.
    Private Shared Sub WriteFromGrid(Row As Integer, Value As String)
        ' The handler is registered before the click because a click in column 6 asks for the
        ' value through frmRichiesta.
        Ui.OnDialog(Function(f) Answer(f, Value))
        OnMain(Sub(m) Ui.ClickCell(m.dgvDebugger, 6, Row))
    End Sub

    <Fact>
    Public Sub DebuggerSwitchesOnAndOffFromMenuF7RadiosAndKeys()
        WithPlc({"DATA_12"},
            Sub()
                ' Ctrl+Shift+D goes straight to OnKeyDown. F7 goes through ProcessCmdKey as a menu
                ' shortcut.
                Dim Key = Sub(k As Keys) OnMain(Sub(m) Ui.Raise(m, "OnKeyDown", New KeyEventArgs(k)))
                Dim IsOn = Sub(State As Boolean)
                               OnMain(Sub(m)
                                        ' Every switch must agree in three places: FlgStartDebug,
                                        ' the ON radio and the menu text.
                                        Assert.Equal(State, FlgStartDebug)
                                        Assert.Equal(State, m.rbDebugON.Checked)
                                        Assert.Equal(If(State, "DEBUG = ON", "DEBUG = OFF"), m.tsmAccendiSpegniDebug.Text)
                                    End Sub)
                               If State Then Ui.WaitFor(Function() Plc.Device.History().Count > 0, 5)
                               Plc.Device.ClearHistory()
                           End Sub
                ' Remoto is chosen, so these switches poll over TCP and need no serial line.
                OnMain(Sub(m) m.rbRemoto.PerformClick())
                OnMain(Sub(m) m.tsmAccendiSpegniDebug.PerformClick()) : IsOn(True)
                OnMain(Sub(m) m.tsmAccendiSpegniDebug.PerformClick()) : IsOn(False)
                Shortcut(Keys.F7) : IsOn(True)
                Shortcut(Keys.F7) : IsOn(False)
                OnMain(Sub(m) m.rbDebugON.PerformClick()) : IsOn(True)
                OnMain(Sub(m) m.rbDebugOFF.PerformClick()) : IsOn(False)
                Key(Keys.Control Or Keys.Shift Or Keys.D) : IsOn(True)
                Key(Keys.Control Or Keys.Shift Or Keys.D) : IsOn(False)
                Assert.Empty(Ui.TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub WatchListFollowsTheControllerAndWritesOverSerialThenRemoto()
        WithPlc({"DATA_12", "TIMER_05", "COUNTER_03", "FLAG_17", "FLAG_16", "INP_02", "OUT_01", "SYS_20", "RTF_33 TIMER WORD_WIDE"},
            Sub()
                ' The seed gives one distinct value per row, and the expected texts follow from 16
                ' flags per word. FLAG_17 is bit 1 of FLAG_ADDR+1, and 2 sets only that bit, so it
                ' reads 1 and FLAG_16 reads 0. INP_02 is bit 2 of 4, so 1. OUT_01 is bit 1 of
                ' &HFFFD, so 0. SYS_20 is bit 4 of 16, so 1.
                Mem.Data(12) = 1234 : Mem.Data(TIM_ADDR + 5) = 200 : Mem.Data(CNT_ADDR + 3) = 7
                Mem.Data(FLAG_ADDR + 1) = 2 : Mem.Data(INP_ADDR) = 4 : Mem.Data(OUT_ADDR) = &HFFFD
                ' Word 4002 is RTF_33's word, by the mapping tested in
                ' OperandsMapToTheirWordAddress.
                Mem.Data(SYS_ADDR + 1) = 16 : Mem.Data(4002) = 2
                ' Ui.SerialLine starts the process that links the serial line to Plc.Port. It is
                ' killed in Finally, so no bridge outlives the test.
                Dim Line As Process = Ui.SerialLine(Plc.Port)
                Try
                    OnMain(Sub(m) m.rbDebugON.PerformClick())
                    Shows("1234", "200", "7", "1", "0", "1", "0", "1", "00:01")
                    Assert.Equal(1, Plc.ConnectionCount)
                    ' Setting word FLAG_ADDR+1 to 1 moves the set bit from FLAG_17 to FLAG_16, so
                    ' the two rows swap to 0 and 1.
                    Mem.Data(12) = 99 : Mem.Data(FLAG_ADDR + 1) = 1
                    Shows("99", Nothing, Nothing, "0", "1")
                    WriteFromGrid(0, "4321")
                    Ui.WaitFor(Function() Mem.Data(12) = 4321, 5)
                    Shows("4321")
                    ' The write frame is the upper-case D, where the reads in the Plc-4 test use a
                    ' lower-case d. It carries word 12 as 000C and 4321 as 10E1 in hex, then
                    ' ChrW(4) and the checksum.
                    Assert.Contains(Plc.Device.History(), Function(x) x.Request = ChrW(2) & "00D000C10E1" & ChrW(4) & "52" & ChrW(3))
                    OnMain(Sub(m) m.rbDebugOFF.PerformClick())
                    OnMain(Sub(m)
                             m.rbRemoto.PerformClick()
                             m.rbDebugON.PerformClick()
                         End Sub)
                    Assert.Equal(2, Plc.ConnectionCount)
                    Mem.Data(CNT_ADDR + 3) = 8
                    Shows("4321", "200", "8")
                    WriteFromGrid(0, "777")
                    ' The Remoto write is given a wider limit, 12, than the serial one.
                    Ui.WaitFor(Function() Mem.Data(12) = 777, 12)
                    Shows("777")
                    ' FLOAT reads two words; the bits come from the raw 32-bit value.
                    Mem.Data(12) = &H3FC0 : Mem.Data(13) = 0 : Mem.Data(FLAG_ADDR + 2) = 3
                    ' The FLOAT view reads words 12 and 13 as 3FC00000, which
                    ' FloatsAreBigEndianSingles maps to 1.5.
                    OnMain(Sub(m) m.rbFloatingPoint.PerformClick())
                    Shows("1.5", Nothing, Nothing, "1", "1")
                    Assert.Empty(Ui.TakeMessages())
                Finally
                    Line.Kill()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub EepromViewInWordLongHexDecAndFloat()
        WithPlc({"DATA_12"},
            Sub()
                ' EEPROM words 0 to 3 hold 1 to 4, which the WORD view shows one per row.
                For i As Integer = 0 To 3 : Mem.Eeprom(i) = CUShort(i + 1) : Next
                OnMain(Sub(m)
                         m.rbRemoto.PerformClick()
                         m.rbEEprom.PerformClick()
                         ' The EEPROM view lists at least 1024 rows, because row 1023 exists.
                         Assert.Equal("EEPROM_1023", ElencoDebug(1023).Indirizzo)
                         m.rbDebugON.PerformClick()
                     End Sub)
                Shows("1", "2", "3", "4")
                OnMain(Sub(m) m.rbLong.PerformClick())
                ' In the LONG view a row spans two words, so row 1 starts at EEPROM_02.
                Assert.Equal("EEPROM_02", Ui.Run(Function() ElencoDebug(1).Indirizzo))
                ' The high word comes first: 1*65536+2 = 65538 and 3*65536+4 = 196612. In HEX
                ' these show as 00010002 and 00030004.
                Shows("65538", "196612")
                OnMain(Sub(m) m.tsmHEX.PerformClick())
                Shows("00010002", "00030004")
                OnMain(Sub(m) m.tsmDEC.PerformClick())
                Shows("65538")
                ' C0490FDB read as a big-endian single is shown rounded as -3.141593.
                Mem.Eeprom(0) = &H3FC0 : Mem.Eeprom(1) = 0 : Mem.Eeprom(2) = &HC049 : Mem.Eeprom(3) = &HFDB
                OnMain(Sub(m) m.rbFloatingPoint.PerformClick())
                Shows("1.5", "-3.141593")
                ' Index 3 of a request comes after STX and the two address digits, and holds the
                ' area letter. So every frame of this test read EEPROM.
                Assert.True(Plc.Device.History().All(Function(x) x.Request(3) = "e"c))
                Assert.Empty(Ui.TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub LogFileHoldsThePolledValues()
        Dim OldLog As String = S.PathFileLog
        Dim Log As String = Path.GetTempFileName()
        Try
            WithPlc({"DATA_12", "FLAG_17"},
                Sub()
                    Mem.Data(12) = 1234 : Mem.Data(FLAG_ADDR + 1) = 2
                    OnMain(Sub(m)
                             S.PathFileLog = Log
                             m.rbRemoto.PerformClick()
                             m.chkScriviFileLog.Checked = True
                             Assert.True(Ui.Forms.frmDebug.chkScriviFileLog.Checked)
                             m.rbDebugON.PerformClick()
                         End Sub)
                    Shows("1234", "1")
                    ' The wait lets a few more polls reach the log before the debugger stops. The
                    ' file is read only after WithPlc has restored everything.
                    Thread.Sleep(500)
                    OnMain(Sub(m) m.rbDebugOFF.PerformClick())
                End Sub)
            Dim Lines As String() = File.ReadAllLines(Log)
            Assert.Contains(ResourcesLang(27), Lines(0))
            Assert.Matches("^\d\d:\d\d:\d\d,\d0 s ; +DATA_12 ; .* ; +1234$", Lines(1))
            Assert.Matches("^\d\d:\d\d:\d\d,\d0 s ; +FLAG_17 ; .* ; +1$", Lines(2))
            ' The header and the two rows of one poll make three lines, so at least five lines
            ' means at least two polls.
            Assert.True(Lines.Length >= 5)
        Finally
            S.PathFileLog = OldLog
            S.Save()
            File.Delete(Log)
        End Try
    End Sub

    <Fact>
    Public Sub ExpandedWindowShowsTheSameValuesAndWrites()
        WithPlc({"DATA_12", "DATA_13"},
            Sub()
                Mem.Data(12) = 1234 : Mem.Data(13) = 5
                OnMain(Sub(m)
                         m.rbRemoto.PerformClick()
                         m.rbDebugON.PerformClick()
                     End Sub)
                Shows("1234", "5")
                ' F6 (Debug > Espandi): the same values, and a write from the expanded grid.
                Dim Seen As String = Nothing
                Ui.OnDialog(Function(f)
                                Dim d = TryCast(f, ValriLin.frmDebug)
                                ' The handler declines until the expanded grid has polled, that is
                                ' until row 1 shows 5.
                                If d Is Nothing OrElse CStr(d.dgvDebugger(5, 1).Value) <> "5" Then Return False
                                Seen = CStr(d.dgvDebugger(5, 0).Value)
                                ' The handlers are chained in order. The value dialog gets 42,
                                ' then a handler waits until memory and the expanded grid both
                                ' hold 42, and only then closes the window.
                                Ui.OnDialog(Function(r) Answer(r, "42"))
                                Ui.OnDialog(Function(x)
                                                If Mem.Data(13) <> 42 OrElse CStr(d.dgvDebugger(5, 1).Value) <> "42" Then Return False
                                                d.btnChiudi.PerformClick()
                                                Return True
                                            End Function)
                                ' BeginInvoke posts the click, so this handler returns before the
                                ' click opens the value dialog.
                                d.BeginInvoke(Sub() Ui.ClickCell(d.dgvDebugger, 6, 1))
                                Return True
                            End Function)
                Shortcut(Keys.F6)
                Assert.Equal("1234", Seen)
                Assert.Equal(42, CInt(Mem.Data(13)))
                ' The Espandi button: the expanded grid follows a change in the controller.
                Mem.Data(12) = 4
                Ui.OnDialog(Function(f)
                                Dim d = TryCast(f, ValriLin.frmDebug)
                                ' Closes only once the expanded grid shows the new word 4, which
                                ' shows that it polls by itself.
                                If d Is Nothing OrElse CStr(d.dgvDebugger(5, 0).Value) <> "4" Then Return False
                                d.btnChiudi.PerformClick()
                                Return True
                            End Function)
                OnMain(Sub(m) m.btnExpand.PerformClick())
                Shows("4", "42")
            End Sub)
    End Sub

    <Fact>
    Public Sub ListFileRowsKeepTheirOwnTypeAndWidth()
        WithPlc({"DATA_20 INT WORD_WIDE", "DATA_30 HEXA LONG_WIDE", "DATA_40 STRING FLOAT_WIDE", "TIMER_03 TIMER WORD_WIDE"},
            Sub()
                OnMain(Sub(m)
                         For Each g In {m.dgvDebugger, Ui.Forms.frmDebug.dgvDebugger}
                             ' Columns 3 and 4 hold Tipo and Dimensione, and both grids must show
                             ' each row's own pair.
                             Assert.Equal({"INT WORD_WIDE", "HEXA LONG_WIDE", "STRING FLOAT_WIDE", "TIMER WORD_WIDE"}, Enumerable.Range(0, 4).Select(Function(r) g(3, r).Value & " " & g(4, r).Value))
                         Next
                         ' Tutti i DATA and back, and the list saved and loaded again from the EEprom
                         ' or Quad Flash view (which ends in DATA) after a width change, keep every
                         ' row's own Tipo and width.
                         Dim Rows = Function() ElencoDebug.Select(Function(v) v.Indirizzo & " " & v.Tipo & " " & v.Dimensione).ToArray()
                         Dim Loaded = Rows()
                         m.chkALL.Checked = True : m.chkDATA.Checked = True
                         Assert.Equal(Loaded, Rows())
                         Dim Saved As String = Path.GetTempFileName()
                         ' Saves with False, and the loop below reloads that file after switching
                         ' to another area and width.
                         SalvaElencoVarDebug(False, Saved)
                         For Each Area In {m.rbEEprom, m.rbQuadFlash}
                             m.rbFloatingPoint.Checked = True : Area.Checked = True
                             CaricaElencoVarDebug(Saved)
                             Assert.True(m.rbDATA.Checked)
                             Assert.Equal(Loaded, Rows())
                         Next
                         File.Delete(Saved)
                         ' The radios end on the last row's width; another width still rewrites every row.
                         Assert.True(m.rbWord.Checked)
                         m.rbLong.PerformClick()
                         Assert.All(ElencoDebug, Sub(v) Assert.Equal("LONG_WIDE", v.Dimensione))
                     End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachRowKeepsItsFormatInTheFloatViewAndThroughCtrlShiftD()
        WithPlc({"DATA_20 INT_0 WORD_WIDE", "DATA_30 BIN LONG_WIDE", "DATA_40 STRING FLOAT_WIDE"},
            Sub()
                ' &H8000 as INT_0 reads -32768. 12345678 as BIN is shown in nibbles. 4048F5C3 as
                ' STRING with FLOAT width reads 3.14.
                Mem.Data(20) = &H8000 : Mem.Data(30) = &H1234 : Mem.Data(31) = &H5678 : Mem.Data(40) = &H4048 : Mem.Data(41) = &HF5C3
                OnMain(Sub(m)
                         ' The FLOAT radio is already checked because the list's last row is
                         ' FLOAT_WIDE.
                         Assert.True(m.rbFloatingPoint.Checked)
                         m.rbRemoto.PerformClick()
                         m.rbDebugON.PerformClick()
                     End Sub)
                ' The list ends on a FLOAT row, so the view is FLOAT; only the STRING row shows a float.
                Shows("-32768", "0001 0010 0011 0100 0101 0110 0111 1000", "3.14")
                ' Ctrl+Shift+D in the expanded window stops the debugger and leaves every row's Tipo.
                Dim Tipi As String() = Nothing
                Ui.OnDialog(Function(f)
                                Dim d = TryCast(f, ValriLin.frmDebug)
                                If d Is Nothing Then Return False
                                Ui.Raise(d, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.D))
                                ' Tipi are read while the expanded window is still open, right
                                ' after the key, so they show the state the key left.
                                Tipi = ElencoDebug.Select(Function(v) v.Tipo).ToArray()
                                d.btnChiudi.PerformClick()
                                Return True
                            End Function)
                Shortcut(Keys.F6)
                Assert.Equal({"INT_0", "BIN", "STRING"}, Tipi)
                Assert.False(Ui.Run(Function() FlgStartDebug))
                Assert.Empty(Ui.TakeMessages())
            End Sub)
    End Sub

    <Fact>
    Public Sub EspandiKeepsTheLogChoiceAndTheOffStateAndGprsIsFreeAfterAStop()
        WithPlc({"DATA_12"},
            Sub()
                ' Remoto is never chosen in this test, so debugging goes over the serial line set
                ' up by WithPlc.
                Dim Line As Process = Ui.SerialLine(Plc.Port)
                Try
                    OnMain(Sub(m) m.rbDebugON.PerformClick())
                    Shows("0")
                    OnMain(Sub(m)
                             m.rbDebugOFF.PerformClick()
                             ' F8 switches GPRS on and off again once the debugger has stopped.
                             m.tsmDebugGPRS.PerformClick()
                             Assert.True(m.tsmDebugGPRS.Checked)
                             m.tsmDebugGPRS.PerformClick()
                             m.chkScriviFileLog.Checked = True
                         End Sub)
                    Dim Seen As Boolean() = Nothing
                    Ui.OnDialog(Function(f)
                                    Dim d = TryCast(f, ValriLin.frmDebug)
                                    If d Is Nothing Then Return False
                                    ' Captures the expanded window's OFF radio, its log box and
                                    ' FlgScriviFileLog, all of which must follow the main window's
                                    ' state.
                                    Seen = {d.rbDebugOFF.Checked, d.chkScriviFileLog.Checked, FlgScriviFileLog}
                                    d.btnChiudi.PerformClick()
                                    Return True
                                End Function)
                    OnMain(Sub(m) m.btnExpand.PerformClick())
                    Assert.Equal({True, True, True}, Seen)
                    OnMain(Sub(m) Assert.True(m.chkScriviFileLog.Checked))
                Finally
                    Line.Kill()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LargeViewsReadTheRowsOnScreenAndSwitchInSeconds()
        WithPlc({"DATA_12"},
            Sub()
                ' 4660 is &H1234, the first flash word, which the Quad Flash view shows in row 0.
                Mem.Data(2000) = 2000 : Mem.FlashWord(&H2000000) = &H1234
                Try
                    OnMain(Sub(m)
                             m.rbRemoto.PerformClick()
                             ' Tutti i DATA lists every DATA word, so row 2000 exists and is
                             ' DATA_2000.
                             m.chkALL.Checked = True
                             m.rbDebugON.PerformClick()
                             ' A new current cell scrolls the grid to DATA_2000.
                             m.dgvDebugger.CurrentCell = m.dgvDebugger(1, 2000)
                         End Sub)
                    Ui.WaitFor(Function() CStr(Ui.Forms.frmMain.dgvDebugger(5, 2000).Value) = "2000", 10)
                    ' Quad Flash holds 65536 rows: it opens with the controller's words and is left again.
                    Dim Clock As Stopwatch = Stopwatch.StartNew()
                    OnMain(Sub(m) m.rbQuadFlash.PerformClick())
                    Shows("4660")
                    OnMain(Sub(m) m.rbDATA.PerformClick())
                    Shows("0")
                    ' The 20-second limit covers opening the 65536-row flash view and going back
                    ' to DATA.
                    Assert.InRange(Clock.Elapsed.TotalSeconds, 0, 20)
                Finally
                    ' Unchecking the full list is done in Finally, so a failed wait cannot leave
                    ' every DATA row in the grid.
                    OnMain(Sub(m) m.chkDATA.Checked = True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub HarmlessMistakesGiveTheProgramsOwnMessages()
        WithPlc({"DATA_12"},
            Sub()
                ' Writing while the debugger is off.
                Ui.AnswerMessage(DialogResult.OK)
                OnMain(Sub(m) Ui.ClickCell(m.dgvDebugger, 6, 0))
                ' Messages carry a tail after the last '#', which is cut off before the text is
                ' compared.
                Assert.Equal({ResourcesLang(82) & ": " & ResourcesLang(81)}, Ui.TakeMessages().Select(Function(x) x.Substring(0, x.LastIndexOf("#"))))
                ' A controller that does not answer: the row reads "Read Error" in red.
                Plc.Device.Address = 9
                Dim Line As Process = Ui.SerialLine(Plc.Port)
                Try
                    OnMain(Sub(m) m.rbDebugON.PerformClick())
                    Shows("Read Error")
                    OnMain(Sub(m) Assert.Equal(Drawing.Color.Red, m.dgvDebugger(5, 0).Style.BackColor))
                    OnMain(Sub(m) m.rbDebugOFF.PerformClick())
                Finally
                    Line.Kill()
                End Try
                ' No controller at the Remoto address: the connection error is shown.
                Plc.Stop()
                Ui.AnswerMessage(DialogResult.OK)
                OnMain(Sub(m)
                         m.rbRemoto.PerformClick()
                         m.rbDebugON.PerformClick()
                         Assert.False(FlgStartDebug)
                     End Sub)
                Assert.Single(Ui.TakeMessages(), Function(x) x.StartsWith("Errore: "))
            End Sub)
    End Sub

    <Fact>
    Public Sub FramesCarryTheChecksumOfTheirBody()
        ' These pin CalcolaCheck to fixed two-digit results. They include a write body ending in
        ' ChrW(4) and a one-character body that gives 00.
        Assert.Equal("F9", CalcolaCheck("01d000C01"))
        Assert.Equal("EC", CalcolaCheck("01e000501"))
        Assert.Equal("56", CalcolaCheck("01D000C04D2" & ChrW(4)))
        Assert.Equal("00", CalcolaCheck("A"))
    End Sub

    <Fact>
    Public Sub OperandsMapToTheirWordAddress()
        Dim Map = Function(a As String) CheckIdVarFromAddress(a)
        ' DATA and EEPROM keep their number, and FLASH keeps its eight hex digits.
        Assert.Equal("12", Map("DATA_12"))
        Assert.Equal("7", Map("EEPROM_7"))
        Assert.Equal("02000006", Map("FLASH_02000006"))
        Assert.Equal((TIM_ADDR + 5).ToString(), Map("TIMER_05"))
        Assert.Equal((CNT_ADDR + 3).ToString(), Map("COUNTER_03"))
        ' Flag-like areas pack 16 per word. FLAG_37 is word +2, SYS_16 and INP_31 are word +1, and
        ' OUT_15 is word +0.
        Assert.Equal((FLAG_ADDR + 2).ToString(), Map("FLAG_37"))
        Assert.Equal((SYS_ADDR + 1).ToString(), Map("SYS_16"))
        Assert.Equal((INP_ADDR + 1).ToString(), Map("INP_31"))
        Assert.Equal(OUT_ADDR.ToString(), Map("OUT_15"))
        Assert.Equal("4002", Map("RTF_33"))
        ' KEY_03 maps to word 0.
        Assert.Equal("0", Map("KEY_03"))
    End Sub

    <Fact>
    Public Sub FloatsAreBigEndianSingles()
        Assert.Equal(1.5, Long_To_FloatingPoint("3FC00000"))
        Assert.Equal(-3.141593, Long_To_FloatingPoint("C0490FDB"))
        Assert.Equal(0.0, Long_To_FloatingPoint("0"))
    End Sub

    <Fact>
    Public Sub RepliesAreParsedAndPlc4SwapsLongHalves()
        ' This test drives ReadAddress and WriteAddress directly, without WithPlc, so it saves and
        ' restores Plc and IP_Port itself.
        Dim OldPlc As Integer = S.Plc, OldPort As String = S.IP_Port
        Plc.Start(0)
        Try
            Ui.Run(Sub()
                       S.IP_Port = Plc.Port.ToString()
                       ' ConnessioneRemota opens ClientSocket, and FlgDebugRemoto sends the reads
                       ' over it. Both are undone in Finally.
                       ConnessioneRemota(False)
                       FlgDebugRemoto = True
                       Mem.Data(12) = &H1234 : Mem.Data(13) = &H5678
                       ' Results come back as hex text. WORD_WIDE gives four digits, and LONG_WIDE
                       ' joins two words with the lower address first.
                       Assert.Equal("1234", Ui.Forms.frmDebug.ReadAddress("12", "WORD_WIDE"))
                       Assert.Equal("12345678", Ui.Forms.frmDebug.ReadAddress("12", "LONG_WIDE"))
                       ' A refusal (past the end of DATA) is a read error.
                       Assert.Equal("Read Error", Ui.Forms.frmDebug.ReadAddress("65535", "LONG_WIDE"))
                       Assert.True(FlgErrorDebug)
                       S.Plc = 4
                       ' With Plc 4 the halves swap on read, so 1234 and 5678 give 56781234.
                       Assert.Equal("56781234", Ui.Forms.frmDebug.ReadAddress("12", "LONG_WIDE"))
                       Assert.Equal("Write OK", Ui.Forms.frmDebug.WriteAddress("DATA_20", "LONG_WIDE", &HAABBCCDDL))
                       ' With Plc 4 the halves swap on write as well: AABBCCDD puts CCDD in word
                       ' 20 and AABB in word 21.
                       Assert.Equal({&HCCDD, &HAABB}, {CInt(Mem.Data(20)), CInt(Mem.Data(21))})
                       S.Plc = OldPlc
                       ' With Flg_Memory set to 1, these writes and reads go to EEPROM. The test
                       ' later sets 2 for flash, and Finally sets it back to 0.
                       Flg_Memory = 1
                       Assert.Equal("Write OK", Ui.Forms.frmDebug.WriteAddress("EEPROM_5", "WORD_WIDE", 300))
                       Assert.Equal(300, CInt(Mem.Eeprom(5)))
                       ' Plc 4 swaps the halves of DATA only, on write as on read.
                       S.Plc = 4
                       Assert.Equal("Write OK", Ui.Forms.frmDebug.WriteAddress("EEPROM_30", "LONG_WIDE", &H11223344L))
                       Assert.Equal({&H1122, &H3344}, {CInt(Mem.Eeprom(30)), CInt(Mem.Eeprom(31))})
                       Assert.Equal("11223344", Ui.Forms.frmDebug.ReadAddress("30", "LONG_WIDE"))
                       S.Plc = OldPlc
                       Flg_Memory = 2
                       Mem.FlashWord(&H2000006) = &HBEEF
                       Assert.Equal("BEEF", Ui.Forms.frmDebug.ReadAddress("02000006", "WORD_WIDE"))
                   End Sub)
            Dim Sent As String() = Plc.Device.History().Select(Function(x) x.Request).ToArray()
            ' The first request is the word read of DATA_12: device 00, d, word 000C, count 01 and
            ' checksum F8.
            Assert.Equal(ChrW(2) & "00d000C01F8" & ChrW(3), Sent(0))
            ' The last request is the flash read: q, byte address 02000006, count 01 and its
            ' checksum.
            Assert.Equal(ChrW(2) & "00q0200000601BA" & ChrW(3), Sent(Sent.Length - 1))
        Finally
            Ui.Run(Sub()
                       S.Plc = OldPlc
                       Flg_Memory = 0
                       FlgDebugRemoto = False
                       ' ClientSocket is closed and set to Nothing, so later tests open their own
                       ' connection.
                       ClientSocket.Close()
                       ClientSocket = Nothing
                       S.IP_Port = OldPort
                       S.Save()
                   End Sub)
            Plc.Stop()
        End Try
    End Sub

End Class
