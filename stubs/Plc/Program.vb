' Stand-in for the controller (a device), as a console program. It listens on 127.0.0.1 and answers
' the program's frames from the memory it holds (see PlcDevice.vb and PlcMemory.vb), until killed.
'
'   mono Plc.exe [port] [seed file] [--address=N] [--refusal=0xNN] [--no-seed] [--quiet]
'
'   port          TCP port, default 2101 (the program's default IP_Port).
'   seed file     memory seed (format at the top of PlcMemory.vb); default seed.txt beside Plc.exe.
'   --address=N   answer only frames for device address N (0..255); default: every address.
'   --refusal=B   byte sent in a refusal, default 0x0F.
'   --no-seed     start with empty memory.
'   --quiet       do not print the exchanges.

Imports System.Globalization

Public Module Program

    Public Function Main(args As String()) As Integer
        Dim port As Integer = PlcServer.DefaultPort
        Dim seedPath As String = Nothing
        Dim useSeed As Boolean = True
        Dim quiet As Boolean = False
        Dim address As Integer = -1
        Dim refusal As Integer = &HF
        Dim positional As Integer = 0

        For Each arg As String In args
            If arg = "--quiet" Then
                quiet = True
            ElseIf arg = "--no-seed" Then
                useSeed = False
            ElseIf arg.StartsWith("--address=", StringComparison.Ordinal) Then
                If Not TryNumber(arg.Substring(10), address) OrElse address < 0 OrElse address > 255 Then Return Usage("bad address: " & arg)
            ElseIf arg.StartsWith("--refusal=", StringComparison.Ordinal) Then
                If Not TryNumber(arg.Substring(10), refusal) OrElse refusal < 0 OrElse refusal > 255 Then Return Usage("bad refusal byte: " & arg)
            ElseIf arg = "-h" OrElse arg = "--help" Then
                Return Usage(Nothing)
            ElseIf arg.StartsWith("--", StringComparison.Ordinal) Then
                Return Usage("unknown option: " & arg)
            ElseIf positional = 0 Then
                If Not Integer.TryParse(arg, NumberStyles.None, CultureInfo.InvariantCulture, port) OrElse port < 1 OrElse port > 65535 Then Return Usage("bad port: " & arg)
                positional += 1
            ElseIf positional = 1 Then
                seedPath = arg
                positional += 1
            Else
                Return Usage("too many arguments")
            End If
        Next

        Dim memory As New PlcMemory()
        If useSeed Then
            Dim explicitSeed As Boolean = seedPath IsNot Nothing
            If Not explicitSeed Then seedPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.txt")
            If File.Exists(seedPath) Then
                Try
                    memory.LoadSeed(seedPath)
                Catch ex As Exception
                    Console.Error.WriteLine("seed: " & ex.Message)
                    Return 2
                End Try
                Console.WriteLine("seed: " & seedPath)
            ElseIf explicitSeed Then
                Console.Error.WriteLine("seed file not found: " & seedPath)
                Return 2
            Else
                Console.WriteLine("seed: none (" & seedPath & " not found)")
            End If
        End If

        Dim device As New PlcDevice(memory) With {.Address = address, .RefusalByte = CByte(refusal)}
        Dim server As New PlcServer(device)
        If Not quiet Then server.Log = Console.Out
        Try
            server.Start(port)
        Catch ex As Exception
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & port.ToString() & ": " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("controller stand-in ready on 127.0.0.1:" & server.Port.ToString() &
                          If(address >= 0, ", device address " & address.ToString(), ", any device address"))
        Console.Out.Flush()
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Function TryNumber(text As String, ByRef value As Integer) As Boolean
        If text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then
            Return Integer.TryParse(text.Substring(2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, value)
        End If
        Return Integer.TryParse(text, NumberStyles.None, CultureInfo.InvariantCulture, value)
    End Function

    Private Function Usage(problem As String) As Integer
        If problem IsNot Nothing Then Console.Error.WriteLine(problem)
        Console.Error.WriteLine("usage: mono Plc.exe [port] [seed file] [--address=N] [--refusal=0xNN] [--no-seed] [--quiet]")
        Return If(problem Is Nothing, 0, 64)
    End Function

End Module
