Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports ValriLin.Variabili_Costanti
Imports Settings = ValriLin.My.MySettings
Imports FP = ValriLin.Funzioni_Programma

' The stand-in on a free port, the serial line joined to it by socat, and a controller refusing every frame.
Public Class DeviceLine
    Implements IDisposable

    ''' <summary>
    ''' PlcServer.Start is given 0 and the port actually used is read back from Server.Port, both
    ''' for the IP_Port setting and for LinkTo, so no fixed port number is assumed.
    ''' </summary>
    Public ReadOnly Server As New Global.Plc.PlcServer()
    ''' <summary>
    ''' Port 0 lets the system assign a free loopback port; Refusing reads the assigned port back
    ''' from LocalEndpoint.
    ''' </summary>
    Public ReadOnly Refuser As New TcpListener(IPAddress.Loopback, 0)
    Private Socat As Process
    ''' <summary>
    ''' Holds IP_Port, DirApriVarie and DirSalvaVarie as they were before the fixture changed
    ''' anything. Dispose restores them by index, so the order here must match the array built in
    ''' the constructor.
    ''' </summary>
    Private ReadOnly Old As String()

    Public Sub New()
        Ui.Start()
        Server.Start(0)
        Refuser.Start()
        ' A background thread does not keep the test process alive, and its accept loop only ends
        ' when Refuser.Stop in Dispose makes AcceptTcpClient throw.
        Call New Thread(AddressOf Refuse) With {.IsBackground = True}.Start()
        Old = Ui.Run(Function() {Settings.Default.IP_Port, Settings.Default.DirApriVarie, Settings.Default.DirSalvaVarie})
        ' From here on, the program's IP_Port setting points at the PlcServer, so remote jobs
        ' reach the same memory as serial ones.
        Ui.Run(Sub() Settings.Default.IP_Port = Server.Port.ToString())
        LinkTo(Server.Port)
    End Sub

    ' Answers every frame with STX SI "0F" ETX.
    Private Sub Refuse()
        Try
            Do
                ' Clients are served one after another: the next AcceptTcpClient only runs once
                ' the current stream reaches its end.
                Using C = Refuser.AcceptTcpClient(), S = C.GetStream()
                    Dim B As Integer = S.ReadByte()
                    Do While B >= 0
                        ' One reply is written for each byte 3 that is read, so every frame ending
                        ' in that byte gets exactly one refusal, whatever its body.
                        If B = 3 Then S.Write(New Byte() {2, 15, 48, 70, 3}, 0, 5)
                        B = S.ReadByte()
                    Loop
                End Using
            Loop
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Kill runs first, so at most one linking process exists and the serial line is never joined
    ''' to two ports at once.
    ''' </summary>
    Public Sub LinkTo(Port As Integer)
        Kill()
        Socat = Ui.SerialLine(Port)
    End Sub

    ''' <summary>
    ''' The Finally block relinks the line to the PlcServer even when an assertion inside Job fails,
    ''' so later tests in the class are not left talking to the refuser.
    ''' </summary>
    Public Sub Refusing(Job As Action)
        LinkTo(CType(Refuser.LocalEndpoint, IPEndPoint).Port)
        Try
            Job()
        Finally
            LinkTo(Server.Port)
        End Try
    End Sub

    ''' <summary>
    ''' Socat is Nothing before the first link and after each Kill, so repeated calls are harmless.
    ''' WaitForExit makes sure the old process has ended before LinkTo starts a new one.
    ''' </summary>
    Private Sub Kill()
        If Socat Is Nothing Then Exit Sub
        If Not Socat.HasExited Then Socat.Kill()
        Socat.WaitForExit()
        Socat = Nothing
    End Sub

    ''' <summary>
    ''' The linking process is ended before both listeners are stopped. The saved settings are then
    ''' written back and persisted with Save, so the user's values survive the test run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Kill()
        Server.Stop()
        Refuser.Stop()
        Ui.Run(Sub()
                   Settings.Default.IP_Port = Old(0) : Settings.Default.DirApriVarie = Old(1) : Settings.Default.DirSalvaVarie = Old(2)
                   Settings.Default.Save()
               End Sub)
    End Sub
End Class

' The jobs that talk to the controller, started from their menu entries and buttons.
Public Class DeviceJobsTests
    Implements IClassFixture(Of DeviceLine)

    ''' <summary>
    ''' xUnit builds one DeviceLine for the whole class through IClassFixture, and a new instance of
    ''' this class for each test, so this field is shared while the others are per test.
    ''' </summary>
    Private ReadOnly Line As DeviceLine
    Private ReadOnly Mem As Global.Plc.PlcMemory
    Private ReadOnly Dir As String

    Public Sub New(Line As DeviceLine)
        Ui.Start()
        Me.Line = Line
        Mem = Line.Server.Memory
        ' Memory and request history belong to the shared server, so they are cleared here to keep
        ' each test independent of the ones before it.
        Mem.Clear()
        Line.Server.Device.ClearHistory()
        ' Each test gets its own folder, named with a 32-digit hex Guid, for the dump, CSV and
        ' settings files its jobs write.
        Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "devicejobs-" & Guid.NewGuid().ToString("N"))).FullName
    End Sub

#Region "Helpers"
    ' Starts a job as the user does, answers its dialogs in order, returns its messages.
    Shared Function Job(Start As Action, ParamArray Steps As Func(Of Form, Boolean)()) As List(Of String)
        ' The result is thrown away, so that only the messages that come after this job are
        ' returned.
        Ui.TakeMessages()
        For Each S In Steps
            ' The steps are registered before the job starts, in the order the dialogs are
            ' expected to open.
            Ui.OnDialog(S)
        Next
        Dim Done As Boolean
        ' BeginInvoke only posts Start to the main form's queue. A modal dialog opened by Start
        ' therefore does not block this call, and the registered steps can answer it. Done is set
        ' in Finally, so the wait ends even if Start throws.
        Ui.Run(Sub() Ui.Forms.frmMain.BeginInvoke(Sub()
                                                       Try
                                                           Start()
                                                       Finally
                                                           Done = True
                                                       End Try
                                                   End Sub))
        Ui.WaitFor(Function() Done, 90)
        ' Each message is cut at its last '#', and the text before it is what the tests compare
        ' against M and L. A message without '#' would give Substring a length of -1 and throw.
        Return Ui.TakeMessages().Select(Function(m) m.Substring(0, m.LastIndexOf("#"c))).ToList()
    End Function

    ' A step on the open form of type T; the action runs once the step is taken.
    Shared Function Upon(Of T As Form)(Act As Action(Of T)) As Func(Of Form, Boolean)
        ' A False result tells the caller that this step does not fit the open form. BeginInvoke
        ' defers the action until the check has returned, so the action can open further dialogs
        ' without nesting inside it.
        Return Function(f)
                   If Not TypeOf f Is T Then Return False
                   f.BeginInvoke(Sub() Act(DirectCast(f, T)))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' The three dialog answers used by every test, built once and shared.
    ''' </summary>
    Private Shared ReadOnly Ok As Func(Of Form, Boolean) = Ui.Answer(DialogResult.OK), Yes As Func(Of Form, Boolean) = Ui.Answer(DialogResult.Yes), No As Func(Of Form, Boolean) = Ui.Answer(DialogResult.No)

    Shared Function L(Id As Integer) As String
        Return ResourcesLang(Id)
    End Function

    ''' <summary>
    ''' Builds the "caption: text" form that job messages take once their '#' tail is cut. For
    ''' example, M(176, 87) is L(176) &amp; ": " &amp; L(87).
    ''' </summary>
    Shared Function M(Caption As Integer, Text As Integer) As String
        Return L(Caption) & ": " & L(Text)
    End Function

    ' Opens Leggi or Scrivi Memoria over the chosen link, takes the steps and leaves with Esci.
    Shared Function Memory(Read As Boolean, Remote As Boolean, ParamArray Steps As Func(Of Form, Boolean)()) As List(Of String)
        ' Only the remote case changes the link choice. The Finally block always puts the serial
        ' choice back, so the next job starts on the serial line.
        Ui.Run(Sub() If Remote Then Ui.Forms.frmMain.rbRemoto.Checked = True)
        Try
            ' The Esci step is appended after the caller's steps, so the memory form closes only
            ' once every range has been handled.
            Return Job(Sub() Call If(Read, Ui.Forms.frmMain.tsmLeggiMemoria, Ui.Forms.frmMain.tsmScriviMemoria).PerformClick(), Steps.Concat({Upon(Of frmMemory)(Sub(m) m.btnEsci.PerformClick())}).ToArray())
        Finally
            Ui.Run(Sub() Ui.Forms.frmMain.rbSeriale.Checked = True)
        End Try
    End Function

    ' Chooses area and unit, types the range and presses Start.
    Shared Function Range(Area As String, Unit As String, Ini As Integer, Fin As Integer) As Func(Of Form, Boolean)
        Return Upon(Of frmMemory)(Sub(m)
                                      ' Controls.Find searches nested containers, so radio buttons
                                      ' inside group boxes are found by the names rbDATA,
                                      ' rbQuadFlash, rbEEprom, rbWORD, rbBYTE and rbLONG. The (0)
                                      ' index throws if no control has that name.
                                      DirectCast(m.Controls.Find("rb" & Area, True)(0), RadioButton).Checked = True
                                      DirectCast(m.Controls.Find("rb" & Unit, True)(0), RadioButton).PerformClick()
                                      m.txtAddrIniziale.Text = Ini.ToString()
                                      m.txtAddrFinale.Text = Fin.ToString()
                                      m.btnStart.PerformClick()
                                  End Sub)
    End Function

    Function Requests() As List(Of String)
        ' The first character and the last three of each recorded request are dropped, leaving the
        ' body the tests compare, such as "00d000808".
        Return Line.Server.Device.History().Select(Function(h) h.Request.Substring(1, h.Request.Length - 4)).ToList()
    End Function

    Function F(Name As String) As String
        Return Path.Combine(Dir, Name)
    End Function

    ' A dump file after its date line.
    Shared Function Dump(Head As String, Lines As IEnumerable(Of String)) As String()
        ' For example, Dump("H", {"a"}) gives {"H", "", "a", "", "END"}. The tests compare it with
        ' a file read with Skip(1), which drops the date line.
        Return {Head, ""}.Concat(Lines).Concat({"", "END"}).ToArray()
    End Function

    Function Words(Area As UShort(), First As Integer, Count As Integer) As IEnumerable(Of UShort)
        ' Returns Count words starting at index First. For example, Words(Mem.Data, 124, 4)
        ' returns data words 124 to 127.
        Return Area.Skip(First).Take(Count)
    End Function
#End Region

    <Fact>
    Public Sub MemoryReadDumpsTheStandInMemoryOverBothLinks()
        For w = 0 To 40
            ' Each data word gets a distinct value. For example, word 8 gets 8 * 257 + 1 = 2057,
            ' which is 0809 in hex.
            Mem.Data(w) = CUShort(w * 257 + 1) : Mem.Eeprom(w) = CUShort(&HA000 + w)
        Next
        For b = 0 To 63
            Mem.Flash(b) = CByte(b * 3)
        Next
        Dim Fw = F("dw.txt"), Fb = F("qb.txt"), Fl = F("el.txt")
        ' The end address is exclusive: 8 to 32 dumps words 8 to 31. The third range runs
        ' backwards, so Ok dismisses its message and no file is asked for.
        Dim Serial = Memory(True, False,
                            Range("DATA", "WORD", 8, 32), Ui.FileName(Fw), Ok,
                            Range("QuadFlash", "BYTE", 16, 48), Ui.FileName(Fb), Ok,
                            Range("DATA", "WORD", 16, 8), Ok)
        ' The remote read goes to the same PlcServer, so its requests appear in the same history
        ' as the serial ones.
        Dim Remote = Memory(True, True, Range("EEprom", "LONG", 4, 12), Ui.FileName(Fl), Ok)
        ' The progress counts from the start address: 8 longs from 4 to 12.
        Assert.Equal(8, Ui.Run(Function() Ui.Forms.frmMemory.ProgressBar.Maximum))
        ' After Scrivi and back to Leggi, a bad paste is reported once.
        Dim Switched = Memory(True, False, Upon(Of frmMemory)(Sub(m)
                                                                  ' Two clicks switch the form to Scrivi and back to
                                                                  ' Leggi. The start address "x" is then left for the
                                                                  ' Esci step that follows.
                                                                  m.btnCambio.PerformClick() : m.btnCambio.PerformClick()
                                                                  m.txtAddrIniziale.Text = "x"
                                                              End Sub), Ok)
        Assert.Single(Switched)

        ' The backwards range gives M(176, 164) and sends no frame, which is why Requests holds
        ' only the seven frames of the three valid ranges.
        Assert.Equal({M(176, 87), M(176, 87), M(176, 164)}, Serial)
        Assert.Equal({M(176, 87)}, Remote)
        ' One read of 8 words per 16-byte block: word address block * 8, flash 0x2000000 + block * 16.
        Assert.Equal({"00d000808", "00d001008", "00d001808", "00q0200001008", "00q0200002008", "00e000808", "00e001008"}, Requests())
        ' WORD lines give the address as five decimal digits and the value as four hex digits. For
        ' example, word 8 gives "WORD 00008[dec]= 0809 h".
        Assert.Equal(Dump("DATA - WORD", Enumerable.Range(8, 24).Select(Function(w) "WORD " & w.ToString("00000") & "[dec]= " & Mem.Data(w).ToString("X4") & " h")), File.ReadAllLines(Fw).Skip(1))
        ' BYTE lines in quad flash give the hex address offset by 0x2000000. For example, byte 16
        ' holds 16 * 3 = 48 and gives "BYTE 02000010[hex]= 30 h".
        Assert.Equal(Dump("QUAD_FLASH - BYTE", Enumerable.Range(16, 32).Select(Function(b) "BYTE " & (&H2000000 + b).ToString("X8") & "[hex]= " & Mem.Flash(b).ToString("X2") & " h")), File.ReadAllLines(Fb).Skip(1))
        ' A LONG k is EEPROM words 2k and 2k+1, high word first. For example, k = 4 joins words 8
        ' and 9 into "A008A009".
        Assert.Equal(Dump("EEPROM - LONG", Enumerable.Range(4, 8).Select(Function(k) "LONG " & k.ToString("00000") & "[dec]= " & Mem.Eeprom(2 * k).ToString("X4") & Mem.Eeprom(2 * k + 1).ToString("X4") & " h")), File.ReadAllLines(Fl).Skip(1))
    End Sub

    <Fact>
    Public Sub MemoryWriteStoresTheFileInTheStandInOverBothLinks()
        Dim Fw = F("w.txt"), Fb = F("b.txt")
        File.WriteAllLines(Fw, {"Date: x"}.Concat(Dump("DATA - WORD", Enumerable.Range(16, 16).Select(Function(w) "WORD " & w.ToString("00000") & "[dec]= " & (&H1000 + w).ToString("X4") & " h"))))
        ' The values are written in lower-case hex, which the remote byte write below accepts.
        File.WriteAllLines(Fb, {"Date: x"}.Concat(Dump("EEPROM - BYTE", Enumerable.Range(32, 32).Select(Function(b) "BYTE " & b.ToString("00000") & "[dec]= " & (b + 1).ToString("x2") & " h"))))
        Dim Serial = Memory(False, False,
                            Range("DATA", "WORD", 16, 32), Ui.FileName(Fw), Ok,
                            Range("EEprom", "LONG", 0, 8), Ui.FileName(Fb), Ok)
        ' Bytes 32 to 63 fill EEPROM words 16 to 31, and each word takes bytes 2w and 2w+1 with
        ' the even byte high. For example, word 16 becomes 33 * 256 + 34.
        Dim Remote = Memory(False, True, Range("EEprom", "BYTE", 32, 64), Ui.FileName(Fb), Ok)

        ' The byte dump offered for a LONG range gives M(177, 185) instead of success, and the
        ' zero EEPROM words 0 to 15 show that nothing was stored.
        Assert.Equal({M(177, 87), M(177, 185)}, Serial)
        Assert.Equal({M(177, 87)}, Remote)
        Assert.Equal(Enumerable.Range(16, 16).Select(Function(w) CUShort(&H1000 + w)), Words(Mem.Data, 16, 16))
        Assert.Equal(Enumerable.Range(16, 16).Select(Function(w) CUShort((2 * w + 1) * 256 + 2 * w + 2)), Words(Mem.Eeprom, 16, 16))
        Assert.Equal(Enumerable.Repeat(CUShort(0), 16), Words(Mem.Eeprom, 0, 16))
    End Sub

    <Fact>
    Public Sub EthernetConfigurationShowsAndWritesTheStandInSettings()
        ' Data words 124 to 127 hold the IP address and 128 to 131 the mask. From 136 come the
        ' gateway, the SMTP server, the SMTP port (word 144 = 25), the HTTPD port (word 145 = 80)
        ' and six MAC bytes.
        Mem.LoadSeedText("D 124 = 192 168 1 120 255 255 255 0" & vbLf & "D 136 = 192 168 1 1 192 168 1 10 25 80 2 0 18 52 86 120")
        ' The port prompts need no watch list.
        Ui.Run(Sub() ElencoDebug.Clear())
        Dim Seen As New List(Of String)
        ' Builds a step that records the prompt's caption and label, types the given value and
        ' confirms it.
        Dim Port = Function(Value As String) Upon(Of frmRichiesta)(Sub(f)
                                                                        Seen.Add(f.Text & " " & f.lblRichiesta.Text)
                                                                        f.txtRisposta.Text = Value
                                                                        f.btnOK.PerformClick()
                                                                    End Sub)
        Dim Msgs = Job(Sub() Ui.Forms.frmMain.tsmShowConfEth.PerformClick(),
                       Upon(Of frmShowConfEth)(Sub(f)
                                                   Seen.AddRange({f.lblValIPAddress.Text, f.lblValSubnetMask.Text, f.lblValGateway.Text, f.lblValSMTPServer.Text, f.lblValSMTPPort.Text, f.lblValHTTPDPort.Text, f.lblValMACAddress.Text})
                                                   f.btnModifica_IP.PerformClick()
                                               End Sub),
                       Upon(Of frmIP_Address)(Sub(f)
                                                  ' Pasted text that is no whole number becomes 0; Shift with a digit types nothing.
                                                  f.txtIPAddr1.Text = "ab" : f.txtIPAddr2.Text = "1.5"
                                                  Dim Shifted As New KeyEventArgs(Keys.Shift Or Keys.D1)
                                                  Ui.Raise(f.txtIPAddr0, "OnKeyDown", Shifted)
                                                  Seen.Add(f.txtIPAddr1.Text & f.txtIPAddr2.Text & Shifted.SuppressKeyPress)
                                                  f.txtIPAddr0.Text = "10" : f.txtIPAddr1.Text = "0" : f.txtIPAddr2.Text = "0" : f.txtIPAddr3.Text = "7"
                                                  f.btnOK.PerformClick()
                                              End Sub),
                       Upon(Of frmShowConfEth)(Sub(f)
                                                   Seen.Add(f.lblValIPAddress.Text)
                                                   f.btnModifica_HTTPDPort.PerformClick()
                                               End Sub),
                       Port("8080"),
                       Upon(Of frmShowConfEth)(Sub(f)
                                                   Seen.Add(f.lblValHTTPDPort.Text)
                                                   f.btnModifica_SMTPPort.PerformClick()
                                               End Sub),
                       Port("587"),
                       Upon(Of frmShowConfEth)(Sub(f)
                                                   Seen.Add(f.lblValSMTPPort.Text)
                                                   f.btnAnnulla.PerformClick()
                                               End Sub))
        Assert.Empty(Msgs)
        ' Each address byte is shown right-aligned in three places, joined by dots and preceded by
        ' "= ". The ports are shown as plain decimals.
        Assert.Equal({"= 192.168.  1.120", "= 255.255.255.  0", "= 192.168.  1.  1", "= 192.168.  1. 10", "= 25", "= 80", "=   2.  0. 18. 52. 86.120", "00True",
                      "=  10.  0.  0.  7", "HTTPD Port " & L(82) & " : ", "= 8080", "SMTP Port " & L(82) & " : ", "= 587"}, Seen)
        Assert.Equal(New UShort() {10, 0, 0, 7}, Words(Mem.Data, 124, 4))
        ' The HTTPD value lands in word 145 and the SMTP value in word 144, the same words that
        ' were seeded with 80 and 25.
        Assert.Equal({8080US, 587US}, {Mem.Data(145), Mem.Data(144)})
        ' A refused read gives the read error under the dialog's title.
        Line.Refusing(Sub() Assert.Equal({M(186, 187) & vbCrLf & L(22)}, Job(Sub() Ui.Forms.frmMain.tsmShowConfEth.PerformClick(), Ok)))
    End Sub

    <Fact>
    Public Sub EthernetModeShowsAndWritesTheModeThenResets()
        ' EEPROM word 6 holds the mode. Value 1 gives the title ending in L(154), and after the
        ' Web Server button it is 2 and the title ends in L(155).
        Mem.Eeprom(6) = 1
        Dim Seen As New List(Of String)
        Dim Msgs = Job(Sub() Ui.Forms.frmMain.tsmModeEth.PerformClick(),
                       Upon(Of frmModeEth)(Sub(f)
                                               Seen.Add(f.Controls.Find("lblTitolo", True)(0).Text)
                                               f.btnWebServer.PerformClick()
                                           End Sub),
                       Ok,
                       Upon(Of frmModeEth)(Sub(f)
                                               Seen.Add(f.Controls.Find("lblTitolo", True)(0).Text)
                                               f.btnChiudi.PerformClick()
                                           End Sub))
        Assert.Equal({L(152) & " " & L(154), L(152) & " " & L(155)}, Seen)
        Assert.Equal({L(152) & " " & M(155, 87)}, Msgs)
        Assert.Equal(2, Mem.Eeprom(6))
        ' Changing the mode resets the controller exactly once.
        Assert.Equal(1, Mem.ResetCount)
        Line.Refusing(Sub() Assert.Equal({M(148, 156)}, Job(Sub() Ui.Forms.frmMain.tsmModeEth.PerformClick(), Ok)))
    End Sub

    <Fact>
    Public Sub DateAndTimeOfThePcReachTheStandIn()
        Dim Item As Action = Sub() Ui.Forms.frmMain.tsmImpostaDataOra.PerformClick()
        ' Declining the question leaves only the question's own message and sends no frame.
        Assert.Equal({M(96, 95)}, Job(Item, No))
        Assert.Empty(Requests())
        Dim Msgs = Job(Item, Yes, Ok)
        Assert.Equal({M(96, 95), M(96, 97)}, Msgs)
        Assert.Equal(1, Mem.ClockSetCount)
        ' The clock written must lie within a few seconds of the PC time read after the job.
        Assert.InRange((Now - Mem.ClockTime.Value).TotalSeconds, -1, 10)
        ' Plc 0 numbers the weekday from Monday = 0 to Sunday = 6.
        Assert.Equal((CInt(Now.DayOfWeek) + 6) Mod 7, Mem.ClockWeekday)
        ' With every frame refused, the last message of the job is M(96, 98).
        Line.Refusing(Sub() Assert.Equal(M(96, 98), Job(Item, Yes, Ok).Last()))
    End Sub

    <Fact>
    Public Sub SetDefaultWritesTheSixteenEepromWordsAndResets()
        ' Words 0 to 16 are set, one past the 16 expected writes, so that word 16 keeping 7 proves
        ' no seventeenth word is written.
        For w = 0 To 16
            Mem.Eeprom(w) = 7
        Next
        Dim Item As Action = Sub() Ui.Forms.frmMain.tsmSetDefault.PerformClick()
        ' The three answers are given in this order to the three dialogs the job opens.
        Dim Msgs = Job(Item, Ok, Yes, Ok)
        Assert.Equal(M(118, 87), Msgs.Last())
        Assert.Equal(Enumerable.Repeat(CUShort(&HFFFF), 16), Words(Mem.Eeprom, 0, 16))
        Assert.Equal(7, Mem.Eeprom(16))
        Assert.Equal(1, Mem.ResetCount)
        Line.Refusing(Sub() Assert.Equal(M(118, 125), Job(Item, Ok, Yes, Ok).Last()))
    End Sub

    <Fact>
    Public Sub LogDownloadWritesOneCsvPerLogArea()
        ' Descriptors at DATA 372 + 4i (first column, last column, offset, words); records from EEPROM StartLogAddr.
        Mem.LoadSeedText("D 372 = 5 7 0 18" & vbLf & "D 376 = 0 0 0 0 10 11 0 10" & vbLf &
                         "E 2000 = 2024 0x0C12 0x0E05 101 102 65535" & vbLf & "E 2006 = 2024 0x0C13 0x0800 7 8 9" & vbLf &
                         "E 2012 = 2024 0x0D01 0x0800 1 2 3" & vbLf & "E 2018 = 2025 0x0301 0x173B 4 5 2025 0x0302 0 6 7")
        Dim Csv = F("LogFile.csv")
        FlgDebugRemoto = True ' as a memory job over Remoto leaves it
        Dim Expand As Action = Sub() Ui.Forms.frmMain.btnExpand.PerformClick()
        Dim Steps = {Upon(Of frmDebug)(Sub(f) f.btnDownloadLog.PerformClick()), Yes, Ui.FileName(Csv), Ok, Upon(Of frmDebug)(Sub(f) f.btnChiudi.PerformClick())}
        Dim Msgs = Job(Expand, Steps)
        Assert.Equal({L(69) & " " & M(70, 84), L(69) & " " & M(70, 87)}, Msgs)
        ' Month|day and hour|minute words, unsigned values; a log ends at its word count or an invalid date.
        Assert.Equal({"TIME,DATA,DATA 05,DATA 06,DATA 07", "14:05,18 / 12 / 2024,101,102,65535", "08:00,19 / 12 / 2024,7,8,9"}, File.ReadAllLines(F("LogFile_1.csv")))
        ' Descriptor 2 gives file suffix _3 and columns 10 to 11. Here 0x173B gives 23:59.
        Assert.Equal({"TIME,DATA,DATA 10,DATA 11", "23:59,01 / 03 / 2025,4,5", "00:00,02 / 03 / 2025,6,7"}, File.ReadAllLines(F("LogFile_3.csv")))
        ' The empty descriptor at 376 produces no file, and none is written under the chosen name
        ' LogFile.csv itself.
        Assert.Equal(2, Directory.GetFiles(Dir).Length)
        Line.Refusing(Sub() Assert.Equal(L(69) & " " & M(70, 88), Job(Expand, Steps).Last()))
    End Sub

    ' Rules the jobs rest on.

    <Fact>
    Public Sub DumpWrittenBackRestoresTheSameWordsInLongAndByteUnits()
        For w = 0 To 63
            ' The mask keeps each value within 16 bits, so CUShort cannot overflow.
            Mem.Data(w) = CUShort((w * 4099 + 17) And &HFFFF)
        Next
        Dim Fl = F("l.txt"), Fb = F("b.txt")
        ' LONG 4 to 12 covers data words 8 to 23, and BYTE 64 to 96 covers data words 32 to 47.
        Memory(True, False, Range("DATA", "LONG", 4, 12), Ui.FileName(Fl), Ok,
               Range("DATA", "BYTE", 64, 96), Ui.FileName(Fb), Ok)
        Dim Msgs = Memory(False, True, Range("EEprom", "LONG", 4, 12), Ui.FileName(Fl), Ok,
                          Range("EEprom", "BYTE", 64, 96), Ui.FileName(Fb), Ok)
        Assert.Equal({M(177, 87), M(177, 87)}, Msgs)
        Assert.Equal(Words(Mem.Data, 8, 16), Words(Mem.Eeprom, 8, 16))
        Assert.Equal(Words(Mem.Data, 32, 16), Words(Mem.Eeprom, 32, 16))
        ' The eight words between the two written ranges stay zero, so each write touched only its
        ' own range.
        Assert.Equal(Enumerable.Repeat(CUShort(0), 8), Words(Mem.Eeprom, 24, 8))
    End Sub

    <Fact>
    Public Sub SettingPortClosesThePortItReplaces()
        Ui.Run(Sub()
                   ' ComRS232 is opened and kept as Old before SettingPort is called again, which
                   ' is what lets the check on Old's state below mean something.
                   FP.SettingPort(19200)
                   ComRS232.Open()
                   Dim Old As IO.Ports.SerialPort = ComRS232
                   FP.SettingPort(19200)
                   Assert.False(Old.IsOpen)
                   ComRS232.Open()
                   Assert.True(ComRS232.IsOpen)
                   FP.ChiudiCom()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClockOfOtherPlcTypesIsSevenWritesOfDayZeroMonthYearHourMinuteSecond()
        ' The Finally block puts Plc back to 0 even if the job fails, since Settings.Default is
        ' shared with every other test.
        Ui.Run(Sub() Settings.Default.Plc = 1)
        Try
            Dim Msgs = Job(Sub() Ui.Forms.frmMain.tsmImpostaDataOra.PerformClick(), Yes, Ok)
            Assert.Equal(M(96, 97), Msgs.Last())
        Finally
            Ui.Run(Sub() Settings.Default.Plc = 0)
        End Try
        Dim D = Mem.Data
        Assert.Equal(0, D(32))
        ' Words 31 to 37 hold day, 0, month, year, hour, minute and second, which is why the Date
        ' is built from them in that order.
        Assert.InRange((Now - New Date(D(34), D(33), D(31), D(35), D(36), D(37))).TotalSeconds, -1, 15)
        ' Words 001F to 0025, one frame each, the values in lower-case hex.
        Assert.Equal(Enumerable.Range(0, 7).Select(Function(i) "00D" & (31 + i).ToString("X4") & CInt(D(31 + i)).ToString("x4") & ChrW(4)), Requests())
    End Sub

End Class
