' Stand-in for the controller: what the device holds. DATA and EEPROM are 65536 words each (word
' addresses 0000-FFFF as the frames carry them); the Quad-Flash is byte-addressed from 0x02000000 and
' reads as 16-bit words high byte first (byte 2w is the high byte of the word at 2w). The clock set by
' the "O" frame and the number of RESET frames received are kept here too. Unwritten DATA and EEPROM
' words read 0; unwritten flash bytes read FF, as erased flash does.
'
' Seed file format (LoadSeed), one assignment per line:
'     <area> <address> = <value> [<value> ...]
'   area     D = DATA word address, E = EEPROM word address, Q = Quad-Flash byte address.
'   address  decimal, or hexadecimal with a 0x prefix (Q addresses are normally written 0x02000000 + ...).
'   values   16-bit words, decimal or 0x hexadecimal; they go to consecutive words (for Q: to address,
'            address+2, address+4 ..., each high byte first).
'   '#' starts a comment; blank lines are ignored. Example: "D 124 = 192 168 1 120".

Imports System.Globalization

Public Class PlcMemory

    Public Const WordCount As Integer = 65536
    Public Const FlashBase As Integer = &H2000000
    Public Const FlashSize As Integer = &H1000000
    Public Const ErasedFlashByte As Byte = &HFF

    ''' <summary>DATA area, index = word address.</summary>
    Public ReadOnly Data As UShort() = New UShort(WordCount - 1) {}
    ''' <summary>EEPROM area, index = word address.</summary>
    Public ReadOnly Eeprom As UShort() = New UShort(WordCount - 1) {}
    ''' <summary>Quad-Flash, index = byte address - FlashBase.</summary>
    Public ReadOnly Flash As Byte() = New Byte(FlashSize - 1) {}

    ''' <summary>Lock taken by the device while it answers a frame; take it to change several words at once.</summary>
    Public ReadOnly Gate As New Object

    ''' <summary>Date and time last set by an "O" frame (Nothing until one arrives).</summary>
    Public Property ClockTime As DateTime?
    ''' <summary>Weekday digit of the last "O" frame: 0 = Monday ... 6 = Sunday; -1 until one arrives.</summary>
    Public Property ClockWeekday As Integer = -1
    ''' <summary>Number of "O" frames accepted.</summary>
    Public Property ClockSetCount As Integer
    ''' <summary>Number of RESET frames accepted.</summary>
    Public Property ResetCount As Integer

    Public Sub New()
        Clear()
    End Sub

    ''' <summary>Back to the power-on state: DATA and EEPROM 0, flash erased, no clock, no resets.</summary>
    Public Sub Clear()
        SyncLock Gate
            Array.Clear(Data, 0, Data.Length)
            Array.Clear(Eeprom, 0, Eeprom.Length)
            For i As Integer = 0 To Flash.Length - 1
                Flash(i) = ErasedFlashByte
            Next
            ClockTime = Nothing
            ClockWeekday = -1
            ClockSetCount = 0
            ResetCount = 0
        End SyncLock
    End Sub

    ''' <summary>True when byteCount bytes from the byte address lie inside the Quad-Flash.</summary>
    Public Shared Function IsInFlash(address As Long, byteCount As Long) As Boolean
        Return address >= FlashBase AndAlso byteCount >= 0 AndAlso address + byteCount <= CLng(FlashBase) + FlashSize
    End Function

    ''' <summary>One Quad-Flash byte by its byte address (0x02000000 ...).</summary>
    Public Property FlashByte(address As Integer) As Byte
        Get
            CheckFlash(address, 1)
            Return Flash(address - FlashBase)
        End Get
        Set(value As Byte)
            CheckFlash(address, 1)
            Flash(address - FlashBase) = value
        End Set
    End Property

    ''' <summary>One Quad-Flash word by its byte address: the byte at address is the high byte.</summary>
    Public Property FlashWord(address As Integer) As UShort
        Get
            CheckFlash(address, 2)
            Return CUShort((CInt(Flash(address - FlashBase)) << 8) Or Flash(address - FlashBase + 1))
        End Get
        Set(value As UShort)
            CheckFlash(address, 2)
            Flash(address - FlashBase) = CByte(value >> 8)
            Flash(address - FlashBase + 1) = CByte(value And &HFF)
        End Set
    End Property

    Private Shared Sub CheckFlash(address As Integer, byteCount As Integer)
        If Not IsInFlash(address, byteCount) Then
            Throw New ArgumentOutOfRangeException(NameOf(address), "0x" & address.ToString("X8") & " is outside the Quad-Flash")
        End If
    End Sub

    ''' <summary>Reads a seed file (format at the top of this file).</summary>
    Public Sub LoadSeed(path As String)
        LoadSeedText(File.ReadAllText(path), path)
    End Sub

    ''' <summary>Applies seed text (format at the top of this file). Source names the text in error messages.</summary>
    Public Sub LoadSeedText(text As String, Optional source As String = "seed")
        Dim lines As String() = text.Replace(vbCr, String.Empty).Split(ChrW(10))
        SyncLock Gate
            For n As Integer = 0 To lines.Length - 1
                Dim line As String = lines(n)
                Dim hash As Integer = line.IndexOf("#"c)
                If hash >= 0 Then line = line.Substring(0, hash)
                line = line.Trim()
                If line.Length = 0 Then Continue For
                Try
                    ApplySeedLine(line)
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentOutOfRangeException OrElse TypeOf ex Is OverflowException
                    Throw New FormatException(source & ", line " & (n + 1).ToString() & ": " & ex.Message, ex)
                End Try
            Next
        End SyncLock
    End Sub

    Private Sub ApplySeedLine(line As String)
        Dim eq As Integer = line.IndexOf("="c)
        If eq < 0 Then Throw New FormatException("expected '<area> <address> = <values>'")
        Dim left As String() = line.Substring(0, eq).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
        Dim right As String() = line.Substring(eq + 1).Split(New Char() {" "c, ChrW(9), ","c}, StringSplitOptions.RemoveEmptyEntries)
        If left.Length <> 2 Then Throw New FormatException("expected an area letter and an address before '='")
        If right.Length = 0 Then Throw New FormatException("no values after '='")
        Dim area As String = left(0).ToUpperInvariant()
        Dim address As Long = ParseNumber(left(1))
        For i As Integer = 0 To right.Length - 1
            Dim value As Long = ParseNumber(right(i))
            If value < 0 OrElse value > &HFFFF Then Throw New FormatException("value " & right(i) & " does not fit in a 16-bit word")
            Select Case area
                Case "D", "E"
                    Dim word As Long = address + i
                    If word < 0 OrElse word >= WordCount Then Throw New FormatException("word address " & word.ToString() & " is outside 0..65535")
                    If area = "D" Then Data(CInt(word)) = CUShort(value) Else Eeprom(CInt(word)) = CUShort(value)
                Case "Q"
                    Dim at As Long = address + 2L * i
                    If Not IsInFlash(at, 2) Then Throw New FormatException("byte address 0x" & at.ToString("X8") & " is outside the Quad-Flash")
                    FlashWord(CInt(at)) = CUShort(value)
                Case Else
                    Throw New FormatException("unknown area '" & left(0) & "' (D, E or Q)")
            End Select
        Next
    End Sub

    Private Shared Function ParseNumber(text As String) As Long
        Dim result As Long
        If text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then
            If text.Length > 2 AndAlso Long.TryParse(text.Substring(2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, result) Then Return result
        ElseIf Long.TryParse(text, NumberStyles.None, CultureInfo.InvariantCulture, result) Then
            Return result
        End If
        Throw New FormatException("'" & text & "' is not a number (decimal, or hexadecimal with 0x)")
    End Function

End Class
