' Reads and writes a mode value held at register 0006 of the PLC over the serial port. On load,
' LeggiModalita reads the value and closes the form if the read fails. The two mode buttons, or
' the P and W keys, write 1 or 2 with ScriviModalita and close the form on failure. Both methods
' build an STX/ETX frame, set the baud rate and exchange the frame through SendString on the
' shared ComRS232 port, then release that port.
Imports System.Threading

Public Class frmModeEth
    ''' <summary>
    ''' Register address used by both the read and the write frame, so both reach the same value.
    ''' </summary>
    Private Const ADDRESS_MODE_ETH As String = "0006"
    Private Sub btnProtocolli_Click(sender As Object, e As EventArgs) Handles btnProtocolli.Click
        If Not ScriviModalita(1) Then Me.Close()
    End Sub

    Private Sub btnWebServer_Click(sender As Object, e As EventArgs) Handles btnWebServer.Click
        If Not ScriviModalita(2) Then Me.Close()
    End Sub
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The P, W and C keys run the same handlers as the three buttons.
    ''' </summary>
    Private Sub frmModeEth_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.P
                btnProtocolli_Click(sender, e)
            Case Keys.W
                btnWebServer_Click(sender, e)
            Case Keys.C
                btnChiudi_Click(sender, e)
        End Select
    End Sub
    Private Sub frmModeEth_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.ValriLin
        AggiornaTestiModeEth()
        ' A failed read leaves no known mode to show, so the form closes at once.
        If Not LeggiModalita() Then Me.Close()
    End Sub

    Private Sub AggiornaTestiModeEth()
        Me.Text = ResourcesLang(148)
        btnProtocolli.Text = ResourcesLang(153) + " : " + ResourcesLang(154) + " [ P ]"
        btnWebServer.Text = ResourcesLang(153) + " : " + ResourcesLang(155) + " [ W ]"
        btnChiudi.Text = ResourcesLang(61) + " [ C ]"
    End Sub

    Private Function LeggiModalita() As Boolean
        Dim Result As Boolean = False
        Dim ModeEth As Integer = 0
        Dim ComandoSend As String = ADDRESS_MODE_ETH
        Try
            ' The PLC address becomes at least two hex digits, e.g. AddrPLC 10 gives "0A".
            Dim StrADDR As String = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)
            ' The lowercase "e" frame reads. For address 1 the body is "01e000601", and
            ' CalcolaCheck covers this body before STX and ETX wrap it.
            Dim StrAppo As String = StrADDR & "e" & ComandoSend & "01"
            ComandoSend = Convert.ToChar(CByte(2)) & StrAppo & CalcolaCheck(StrAppo) & Convert.ToChar(CByte(3))

            ' Setting 0 gives 9600, 2 gives 38400 and 3 gives 115200; 1 and any other value fall
            ' back to 19200.
            Select Case My.Settings.BaudRate
                Case 0
                    SettingPort(9600)
                Case 2
                    SettingPort(38400)
                Case 3
                    SettingPort(115200)
                Case Else
                    SettingPort(19200)
            End Select
            Dim StrReply As String = SendString(ComandoSend)

            ' A reply that contains character code 15, or is shorter than 8 characters, counts as
            ' a failure.
            If StrReply.Contains(Convert.ToChar(CByte(15))) OrElse StrReply.Length < 8 Then
                Result = False
            Else
                ' The four characters after the leading frame byte hold the value in hex, so
                ' "0001" gives mode 1.
                ModeEth = Convert.ToInt32(StrReply.Substring(1, 4), 16)
                Result = True
            End If
            If Result Then
                ' Mode 1 shows text 154; any other value shows 155.
                lblTitolo.Text = ResourcesLang(152) & " " & ResourcesLang(If(ModeEth = 1, 154, 155))
            Else
                MessageBox.Show(ResourcesLang(156), ResourcesLang(148), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            Result = False
            MessageBox.Show(ResourcesLang(156) & vbCrLf & ex.Message, ResourcesLang(148), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The shared port is closed and cleared here after success, failure and exception
            ' alike.
            If Not ComRS232 Is Nothing Then
                ComRS232.Close()
                ComRS232 = Nothing
            End If
        End Try
        Return Result
    End Function

    Private Function ScriviModalita(ModeEth As Integer) As Boolean
        Dim Result As Boolean = False
        Dim ComandoSend As String = ADDRESS_MODE_ETH
        Try
            Dim StrADDR As String = Hex(My.Settings.AddrPLC).PadLeft(2, "0"c)
            ' The uppercase "E" frame writes. Mode 2 at address 1 gives "01E00060002" followed by
            ' character code 4, and the checksum includes all of it.
            Dim StrAppo As String = StrADDR & "E" & ComandoSend & Hex(ModeEth).PadLeft(4, "0"c) & Convert.ToChar(CByte(4))
            ComandoSend = Convert.ToChar(CByte(2)) & StrAppo & CalcolaCheck(StrAppo) & Convert.ToChar(CByte(3))

            Select Case My.Settings.BaudRate
                Case 0
                    SettingPort(9600)
                Case 2
                    SettingPort(38400)
                Case 3
                    SettingPort(115200)
                Case Else
                    SettingPort(19200)
            End Select
            Dim StrReply As String = SendString(ComandoSend)

            ' The write succeeds only if the reply contains character code 6 and has at least 5
            ' characters.
            If StrReply.Contains(Convert.ToChar(CByte(6))) AndAlso StrReply.Length >= 5 Then
                Result = True
            Else
                Result = False
            End If

            ' RESET is sent after every write attempt, even a failed one, and a 100 ms pause
            ' follows before any message appears.
            Ker_Command("RESET", False, Convert.ToChar(CByte(3)).ToString())
            Thread.Sleep(100)

            If Result Then
                lblTitolo.Text = ResourcesLang(152) & " " & ResourcesLang(If(ModeEth = 1, 154, 155))
                MessageBox.Show(ResourcesLang(87), lblTitolo.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The raw reply is added to the message so the user sees what came back.
                MessageBox.Show(ResourcesLang(125) + vbCrLf + "Err : " + StrReply, ResourcesLang(148), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            Result = False
            MessageBox.Show(ResourcesLang(125) + vbCrLf + ex.Message, ResourcesLang(148), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not ComRS232 Is Nothing Then
                ComRS232.Close()
                ComRS232 = Nothing
            End If
        End Try
        Return Result
    End Function
End Class
