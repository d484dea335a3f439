' Stand-in for the controller: the frame logic. Answer() takes one request frame and computes the reply
' from the frame and the memory the device holds; nothing is canned.
'
' Request  <STX> AA cmd fields [<EOT>] CC <ETX>, AA = 2 hex digits (device address), CC = sum of the
'          character codes of everything between STX and CC, mod 256, as 2 hex digits.
'   d/e    AA d|e aaaa nn             read nn words from DATA/EEPROM word address aaaa
'   q      AA q aaaaaaaa nn           read nn words from Quad-Flash byte address aaaaaaaa
'   D/E    AA D|E aaaa w1..wN <EOT>   write N words (4 hex digits each) to DATA/EEPROM from aaaa
'   O      AA O w DDMMYYYYhhmmss      set the clock (w = weekday, 0 = Monday ... 6 = Sunday; decimal)
'   RESET  AA RESET                   restart; the checksum may also be the one over "00RESET"
' Reply    data    <STX> nn x 4 hex digits (upper case, ascending addresses) CC <ETX>
'          ack     <STX><ACK>06<ETX>
'          refusal <STX><SI>0F<ETX>  (bad checksum, unknown command, malformed field, address out of range)
' The reply checksum is the plain sum of the payload characters mod 256 as 2 upper-case hex digits.
' Hex digits in requests may be upper or lower case.

Public Class FrameEventArgs
    Inherits EventArgs

    Public Sub New(request As String, reply As String)
        Me.Request = request
        Me.Reply = reply
        Me.Time = DateTime.Now
    End Sub

    ''' <summary>The request frame as received, STX to ETX.</summary>
    Public ReadOnly Property Request As String
    ''' <summary>The reply sent, STX to ETX; Nothing when the device stayed silent (other address).</summary>
    Public ReadOnly Property Reply As String
    Public ReadOnly Property Time As DateTime

    Public Overrides Function ToString() As String
        Return PlcDevice.Visible(Request) & " -> " & If(Reply Is Nothing, "(no reply)", PlcDevice.Visible(Reply))
    End Function
End Class

Public Class PlcDevice

    Public Const STX As Char = ChrW(2)
    Public Const ETX As Char = ChrW(3)
    Public Const EOT As Char = ChrW(4)
    Public Const ACK As Char = ChrW(6)
    Public Const SI As Char = ChrW(&HF)

    Private ReadOnly _history As New List(Of FrameEventArgs)

    Public Sub New(memory As PlcMemory)
        Me.Memory = memory
    End Sub

    Public ReadOnly Property Memory As PlcMemory

    ''' <summary>Device address 0..255 this device answers to; -1 (default) answers every address.
    ''' A frame for another address gets no reply at all, as on a shared line.</summary>
    Public Property Address As Integer = -1

    ''' <summary>Byte sent in a refusal: 0x0F (default, what the program recognises) or e.g. 0x15.</summary>
    Public Property RefusalByte As Byte = &HF

    ''' <summary>Most exchanges kept in History (oldest dropped first).</summary>
    Public Property HistoryLimit As Integer = 10000

    ''' <summary>Raised after every frame, on the connection's thread.</summary>
    Public Event FrameAnswered As EventHandler(Of FrameEventArgs)

    ''' <summary>A copy of the exchanges so far, oldest first.</summary>
    Public Function History() As List(Of FrameEventArgs)
        SyncLock _history
            Return New List(Of FrameEventArgs)(_history)
        End SyncLock
    End Function

    Public Sub ClearHistory()
        SyncLock _history
            _history.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Answers one request. The frame may be given with or without its STX and ETX. Returns the reply
    ''' frame (STX to ETX), or Nothing when the frame is addressed to another device.
    ''' </summary>
    Public Function Answer(frame As String) As String
        If frame Is Nothing Then frame = String.Empty
        Dim content As String = frame
        If content.Length > 0 AndAlso content(0) = STX Then content = content.Substring(1)
        If content.Length > 0 AndAlso content(content.Length - 1) = ETX Then content = content.Substring(0, content.Length - 1)

        Dim reply As String
        SyncLock Memory.Gate
            reply = Compute(content)
        End SyncLock

        Dim request As String = STX & content & ETX
        Dim args As New FrameEventArgs(request, reply)
        SyncLock _history
            _history.Add(args)
            If _history.Count > HistoryLimit AndAlso HistoryLimit >= 0 Then _history.RemoveRange(0, _history.Count - HistoryLimit)
        End SyncLock
        RaiseEvent FrameAnswered(Me, args)
        Return reply
    End Function

    Private Function Compute(content As String) As String
        ' Address, body and checksum: "AA ... CC"; the shortest meaningful body is AA plus a letter.
        If content.Length < 5 Then Return Refusal()
        Dim body As String = content.Substring(0, content.Length - 2)
        Dim check As String = content.Substring(content.Length - 2)

        Dim target As Long
        If Not TryHex(body.Substring(0, 2), target) Then Return Refusal()
        If Address >= 0 AndAlso target <> Address Then Return Nothing

        Dim command As String = body.Substring(2)
        Dim checkOk As Boolean = SameHex(ProgramChecksum(body), check)
        ' The program computes the RESET checksum over "00RESET" whatever the address it sends.
        If Not checkOk AndAlso command = "RESET" Then checkOk = SameHex(ProgramChecksum("00" & command), check)
        If Not checkOk Then Return Refusal()

        If command = "RESET" Then
            Memory.ResetCount += 1
            Return Acknowledge()
        End If

        Select Case command(0)
            Case "d"c
                Return ReadWords(Memory.Data, command)
            Case "e"c
                Return ReadWords(Memory.Eeprom, command)
            Case "q"c
                Return ReadFlash(command)
            Case "D"c
                Return WriteWords(Memory.Data, command)
            Case "E"c
                Return WriteWords(Memory.Eeprom, command)
            Case "O"c
                Return SetClock(command)
            Case Else
                Return Refusal()
        End Select
    End Function

    ' d/e: letter + 4 hex address + 2 hex count.
    Private Function ReadWords(area As UShort(), command As String) As String
        Dim address, count As Long
        If command.Length <> 7 Then Return Refusal()
        If Not TryHex(command.Substring(1, 4), address) OrElse Not TryHex(command.Substring(5, 2), count) Then Return Refusal()
        If count < 1 OrElse address + count > area.Length Then Return Refusal()
        Dim payload As New StringBuilder()
        For i As Long = 0 To count - 1
            payload.Append(area(CInt(address + i)).ToString("X4"))
        Next
        Return Frame(payload.ToString())
    End Function

    ' q: letter + 8 hex byte address + 2 hex count of words.
    Private Function ReadFlash(command As String) As String
        Dim address, count As Long
        If command.Length <> 11 Then Return Refusal()
        If Not TryHex(command.Substring(1, 8), address) OrElse Not TryHex(command.Substring(9, 2), count) Then Return Refusal()
        If count < 1 OrElse Not PlcMemory.IsInFlash(address, 2 * count) Then Return Refusal()
        Dim payload As New StringBuilder()
        For i As Long = 0 To 2 * count - 1
            payload.Append(Memory.Flash(CInt(address - PlcMemory.FlashBase + i)).ToString("X2"))
        Next
        Return Frame(payload.ToString())
    End Function

    ' D/E: letter + 4 hex address + N x 4 hex words + EOT; N comes from the length.
    Private Function WriteWords(area As UShort(), command As String) As String
        If command.Length < 10 OrElse command(command.Length - 1) <> EOT Then Return Refusal()
        Dim words As String = command.Substring(5, command.Length - 6)
        If words.Length Mod 4 <> 0 Then Return Refusal()
        Dim address As Long
        If Not TryHex(command.Substring(1, 4), address) Then Return Refusal()
        Dim count As Integer = words.Length \ 4
        If address + count > area.Length Then Return Refusal()
        Dim values(count - 1) As Long
        For i As Integer = 0 To count - 1
            If Not TryHex(words.Substring(4 * i, 4), values(i)) Then Return Refusal()
        Next
        For i As Integer = 0 To count - 1
            area(CInt(address + i)) = CUShort(values(i))
        Next
        Return Acknowledge()
    End Function

    ' O: letter + weekday digit + DDMMYYYYhhmmss, all decimal.
    Private Function SetClock(command As String) As String
        If command.Length <> 16 Then Return Refusal()
        For i As Integer = 1 To 15
            If command(i) < "0"c OrElse command(i) > "9"c Then Return Refusal()
        Next
        Dim weekday As Integer = AscW(command(1)) - AscW("0"c)
        Dim day As Integer = Integer.Parse(command.Substring(2, 2))
        Dim month As Integer = Integer.Parse(command.Substring(4, 2))
        Dim year As Integer = Integer.Parse(command.Substring(6, 4))
        Dim hour As Integer = Integer.Parse(command.Substring(10, 2))
        Dim minute As Integer = Integer.Parse(command.Substring(12, 2))
        Dim second As Integer = Integer.Parse(command.Substring(14, 2))
        If weekday > 6 OrElse year < 1 OrElse month < 1 OrElse month > 12 OrElse day < 1 OrElse
           day > DateTime.DaysInMonth(year, month) OrElse hour > 23 OrElse minute > 59 OrElse second > 59 Then Return Refusal()
        Memory.ClockTime = New DateTime(year, month, day, hour, minute, second)
        Memory.ClockWeekday = weekday
        Memory.ClockSetCount += 1
        Return Acknowledge()
    End Function

    Private Function Frame(payload As String) As String
        Return STX & payload & Checksum(payload) & ETX
    End Function

    Private Function Acknowledge() As String
        Return Frame(ACK)
    End Function

    Private Function Refusal() As String
        Return Frame(ChrW(RefusalByte))
    End Function

    ''' <summary>Sum of the character codes mod 256 as 2 upper-case hex digits (used for replies).</summary>
    Public Shared Function Checksum(text As String) As String
        Dim sum As Integer = 0
        For Each c As Char In text
            sum += AscW(c)
        Next
        Return (sum Mod 256).ToString("X2")
    End Function

    ''' <summary>The checksum exactly as the program computes it: like Checksum, but "00" for 0 or 1 characters.</summary>
    Public Shared Function ProgramChecksum(body As String) As String
        If body.Length > 1 Then Return Checksum(body)
        Return "00"
    End Function

    ''' <summary>Builds a request frame the way the program does: STX body checksum ETX.</summary>
    Public Shared Function BuildFrame(body As String) As String
        Return STX & body & ProgramChecksum(body) & ETX
    End Function

    ''' <summary>Shows control characters by name, e.g. "&lt;STX&gt;0005C5&lt;ETX&gt;".</summary>
    Public Shared Function Visible(text As String) As String
        If text Is Nothing Then Return String.Empty
        Dim sb As New StringBuilder()
        For Each c As Char In text
            Select Case AscW(c)
                Case 2 : sb.Append("<STX>")
                Case 3 : sb.Append("<ETX>")
                Case 4 : sb.Append("<EOT>")
                Case 6 : sb.Append("<ACK>")
                Case &HF : sb.Append("<SI>")
                Case &H15 : sb.Append("<NAK>")
                Case Is < 32, Is > 126 : sb.Append("<" & AscW(c).ToString("X2") & ">")
                Case Else : sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Shared Function TryHex(text As String, ByRef value As Long) As Boolean
        value = 0
        If text.Length = 0 Then Return False
        For Each c As Char In text
            Dim digit As Integer
            If c >= "0"c AndAlso c <= "9"c Then
                digit = AscW(c) - AscW("0"c)
            ElseIf c >= "A"c AndAlso c <= "F"c Then
                digit = AscW(c) - AscW("A"c) + 10
            ElseIf c >= "a"c AndAlso c <= "f"c Then
                digit = AscW(c) - AscW("a"c) + 10
            Else
                Return False
            End If
            value = value * 16 + digit
        Next
        Return True
    End Function

    Private Shared Function SameHex(a As String, b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
