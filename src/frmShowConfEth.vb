''' <summary>
''' Reads a PLC's Ethernet settings over the serial link, shows them, and lets each one be edited
''' through shared dialog forms. On load, LeggiConfigurazione sends seven read frames and parses the
''' hex replies into the labels and into ValConfEth, then closes the port. Each edit handler fills a
''' dialog from ValConfEth. If the shared Risposta is not empty after the dialog closes, the handler
''' reopens the port with OpenSerialPort, writes the new words through frmDebug.WriteAddress and
''' reads everything back, so the labels and the array match the device. The TCP client address and
''' port are kept only in the TCP_Client_IP and TCP_Client_Port globals and are never sent to the
''' device.
''' </summary>
Public Class frmShowConfEth

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere inizializzazioni successive alla chiamata InitializeComponent().

    End Sub

    ''' <summary>
    ''' Holds the trimmed decimal values from the last successful read. Slots 0–3 hold the IP, 4–7
    ''' the subnet mask, 8–11 the gateway, 12–15 the SMTP server, 16 the SMTP port and 17 the HTTPD
    ''' port. The MAC address is shown but not stored here. The edit handlers fill their dialogs
    ''' from these slots.
    ''' </summary>
    Dim ValConfEth(18) As String


    Private Sub frmShowConfEth_KeyDown(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys F1 to F8 call the matching click handler directly, in the same order as the
        ' [F1]…[F8] hints added by AggiornaTestiShowConfEth. F9 to F11 are caught but do nothing.
        Select Case e.KeyCode
            Case Keys.F1
                '# Tasto F1 Premuto
                btnModifica_IP_Click(sender, e)
            Case Keys.F2
                '# Tasto F2 Premuto
                btnModifica_Subnet_Click(sender, e)
            Case Keys.F3
                '# Tasto F3 Premuto
                btnModifica_Gateway_Click(sender, e)
            Case Keys.F4
                '# Tasto F4 Premuto
                btnModifica_SMTPServer_Click(sender, e)
            Case Keys.F5
                '# Tasto F5 Premuto
                btnModifica_SMTPPort_Click(sender, e)
            Case Keys.F6
                '# Tasto F6 Premuto
                btnModifica_HTTPDPort_Click(sender, e)
            Case Keys.F7
                '# Tasto F7 Premuto
                btnTcpClientAddr_Click(sender, e)
            Case Keys.F8
                '# Tasto F8 Premuto
                btnTcpClientPort_Click(sender, e)
            Case Keys.F9
                '# Tasto F9 Premuto
            Case Keys.F10
                '# Tasto F10 Premuto
            Case Keys.F11
                '# Tasto F11 Premuto
        End Select
    End Sub

    Private Sub frmShowConfEth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ValriLin
        ' The TCP client values come from globals rather than the device, so they are shown before
        ' the serial read and stay filled even if that read fails.
        lblValTcpClientAddr.Text = "= " & TCP_Client_IP
        lblValTcpClientPort.Text = "= " & TCP_Client_Port
        AggiornaTestiShowConfEth()
        'carica qui le conf della eth
        If (Not LeggiConfigurazione()) Then
            ' LeggiConfigurazione has already shown its error box when it returns False, so the
            ' form is closed straight away instead of showing incomplete values.
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Captions come from the ResourcesLang table by index. Every edit button gets the same caption
    ''' plus its function-key hint, and these hints must stay in step with the keys handled in
    ''' frmShowConfEth_KeyDown.
    ''' </summary>
    Private Sub AggiornaTestiShowConfEth()
        Me.Text = ResourcesLang(186)
        btnAnnulla.Text = ResourcesLang(61)
        btnModifica_IP.Text = ResourcesLang(55) & " [F1]"
        btnModifica_Subnet.Text = ResourcesLang(55) & " [F2]"
        btnModifica_Gateway.Text = ResourcesLang(55) & " [F3]"
        btnModifica_SMTPServer.Text = ResourcesLang(55) & " [F4]"
        btnModifica_SMTPPort.Text = ResourcesLang(55) & " [F5]"
        btnModifica_HTTPDPort.Text = ResourcesLang(55) & " [F6]"
        btnTcpClientAddr.Text = ResourcesLang(55) & " [F7]"
        btnTcpClientPort.Text = ResourcesLang(55) & " [F8]"
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only if all seven reads succeed. Each frame is STX, the PLC address as two hex
    ''' digits, "d", a four-digit hex start address, a two-digit hex word count, the CalcolaCheck
    ''' checksum of that body, and ETX. The hex start addresses equal the decimal DATA indices the
    ''' edit handlers write: 007C is 124, 0080 is 128, 0088 is 136, 008C is 140, 0090 is 144 and
    ''' 0091 is 145.
    ''' </summary>
    Private Function LeggiConfigurazione() As Boolean

        Dim FuncReturn As Boolean = True

        Try

            ' Cleared before every serial exchange in this form; OpenSerialPort checks the same
            ' flag.
            FlgDebugRemoto = False

            ' BaudRate holds an index, not a rate. Values 0 and 2 to 5 pick a fixed speed, and 1
            ' or any other value falls to 19200. The same table is repeated in OpenSerialPort, so
            ' a change must be made in both places.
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
            ' TmpCntrVal is the next free slot in ValConfEth and advances once per stored value,
            ' so the order of the cases fixes the slot layout the edit handlers rely on.
            Dim TmpCntrVal As Integer = 0
            ' For example, AddrPLC 10 gives "A", which is padded to "0A". A value above 255 would
            ' give three digits and lengthen the frame.
            Dim SAddress As String = Hex(My.Settings.AddrPLC).PadLeft(2, "0")
            Dim Address As String
            Dim ValToSend As String
            Dim RxString As String

            For CntrVal As Integer = 0 To 6

                Select Case CntrVal
                    Case 0
                        '# IP Address
                        Address = "007C"
                        ValToSend = SAddress & "d" & Address & "04"
                    Case 1
                        '# Subnet Mask
                        Address = "0080"
                        ValToSend = SAddress & "d" & Address & "04"
                    Case 2
                        '# Gateway
                        Address = "0088"
                        ValToSend = SAddress & "d" & Address & "04"
                    Case 3
                        '# SMTP Server
                        Address = "008C"
                        ValToSend = SAddress & "d" & Address & "04"
                    Case 4
                        '# SMTP Port
                        Address = "0090"
                        ' The ports read one word, the addresses four words and the MAC six words.
                        ' This count decides how many four-character groups the reply carries.
                        ValToSend = SAddress & "d" & Address & "01"
                    Case 5
                        '# HTTPD Port
                        Address = "0091"
                        ValToSend = SAddress & "d" & Address & "01"
                    Case Else
                        '# Mac Address
                        Address = "0092"
                        ValToSend = SAddress & "d" & Address & "06"
                End Select

                ValToSend = Convert.ToChar(2) & ValToSend & CalcolaCheck(ValToSend) & Convert.ToChar(3)

                RxString = SendString(ValToSend)

                ' A reply that contains character 0x0F or is shorter than eight characters counts
                ' as a failure and stops the loop; later values are not read, and their labels
                ' keep their previous text. A reply that passes this check but is shorter than the
                ' parsing needs (17 characters for four words, 25 for six) makes Substring throw,
                ' and the Catch handles it.
                If (RxString.Contains(Convert.ToChar(&HF)) OrElse (RxString.Length < 8)) Then
                    FuncReturn = False
                    Exit For
                Else

                    Dim ValConf(5) As String

                    Select Case CntrVal
                        Case 0
                            '# IP Address
                            For rx As Integer = 0 To 3
                                ' Each word is four hex characters after the first reply
                                ' character, so word rx starts at 1 + 4*rx. For example, "00C0"
                                ' becomes "192" and "0001" becomes "  1" after padding to three
                                ' characters. The padded form goes to the label so the columns
                                ' line up, and the trimmed form goes to ValConfEth.
                                ValConf(rx) = Convert.ToInt32(RxString.Substring(1 + (rx * 4), 4), 16).ToString.PadLeft(3, " ")
                                ValConfEth(TmpCntrVal) = ValConf(rx).Trim
                                TmpCntrVal += 1
                            Next
                            lblValIPAddress.Text = "= " & ValConf(0) & "." & ValConf(1) & "." & ValConf(2) & "." & ValConf(3)
                        Case 1
                            '# Subnet Mask
                            For rx As Integer = 0 To 3
                                ValConf(rx) = Convert.ToInt32(RxString.Substring(1 + (rx * 4), 4), 16).ToString.PadLeft(3, " ")
                                ValConfEth(TmpCntrVal) = ValConf(rx).Trim
                                TmpCntrVal += 1
                            Next
                            lblValSubnetMask.Text = "= " & ValConf(0) & "." & ValConf(1) & "." & ValConf(2) & "." & ValConf(3)
                        Case 2
                            '# Gateway
                            For rx As Integer = 0 To 3
                                ValConf(rx) = Convert.ToInt32(RxString.Substring(1 + (rx * 4), 4), 16).ToString.PadLeft(3, " ")
                                ValConfEth(TmpCntrVal) = ValConf(rx).Trim
                                TmpCntrVal += 1
                            Next
                            lblValGateway.Text = "= " & ValConf(0) & "." & ValConf(1) & "." & ValConf(2) & "." & ValConf(3)
                        Case 3
                            '# SMTP Server
                            For rx As Integer = 0 To 3
                                ValConf(rx) = Convert.ToInt32(RxString.Substring(1 + (rx * 4), 4), 16).ToString.PadLeft(3, " ")
                                ValConfEth(TmpCntrVal) = ValConf(rx).Trim
                                TmpCntrVal += 1
                            Next
                            lblValSMTPServer.Text = "= " & ValConf(0) & "." & ValConf(1) & "." & ValConf(2) & "." & ValConf(3)
                        Case 4
                            '# SMTP Port
                            ValConf(0) = Convert.ToInt32(RxString.Substring(1, 4), 16).ToString
                            ValConfEth(TmpCntrVal) = ValConf(0).Trim
                            TmpCntrVal += 1
                            lblValSMTPPort.Text = "= " & ValConf(0)
                        Case 5
                            '# HTTPD Port
                            ValConf(0) = Convert.ToInt32(RxString.Substring(1, 4), 16).ToString
                            ValConfEth(TmpCntrVal) = ValConf(0).Trim
                            TmpCntrVal += 1
                            lblValHTTPDPort.Text = "= " & ValConf(0)
                        Case Else
                            '# Mac Address
                            For rx As Integer = 0 To 5

                                ValConf(rx) = Convert.ToInt32(RxString.Substring(1 + (rx * 4), 4), 16).ToString.PadLeft(3, " ")

                            Next
                            lblValMACAddress.Text = "= " & ValConf(0) & "." & ValConf(1) & "." & ValConf(2) & "." & ValConf(3) & "." & ValConf(4) & "." & ValConf(5)
                    End Select

                End If
            Next

            ' The error box is shown once after the loop rather than inside it, combining the
            ' read-error text with the generic error text.
            If (Not FuncReturn) Then
                MessageBox.Show(ResourcesLang(187) & vbCrLf & ResourcesLang(22), ResourcesLang(186), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            FuncReturn = False
            MessageBox.Show(ResourcesLang(187) & vbCrLf & ex.Message, ResourcesLang(186), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success, failure and exception. Callers that need the port afterwards must
            ' open it again, as the edit handlers do through OpenSerialPort.
            ChiudiCom()
        End Try

        Return FuncReturn
    End Function

    ''' <summary>
    ''' Fills the four IP octets from ValConfEth(0–3) and shows frmIP_Address modally; an empty
    ''' Risposta afterwards means there is nothing to write. Otherwise the four octets in Risp_ETH
    ''' are written as single words to DATA 124–127, the block LeggiConfigurazione reads at hex
    ''' 007C, and the whole configuration is read back to refresh the labels and the array.
    ''' </summary>
    Private Sub btnModifica_IP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_IP.Click
        Try
            frmIP_Address.Text = "IP Address"
            frmIP_Address.txtIPAddr0.Text = ValConfEth(0)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(1)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(2)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(3)
            frmIP_Address.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                ' LeggiConfigurazione closed the port in its Finally, so it must be reopened
                ' before writing.
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "124", "WORD_WIDE", Risp_ETH(0))
                frmDebug.WriteAddress("DATA" & Separatore & "125", "WORD_WIDE", Risp_ETH(1))
                frmDebug.WriteAddress("DATA" & Separatore & "126", "WORD_WIDE", Risp_ETH(2))
                frmDebug.WriteAddress("DATA" & Separatore & "127", "WORD_WIDE", Risp_ETH(3))

                ' Reading back reopens the port and then closes it again. If the read fails, the
                ' form is closed, since the shown values may no longer match the device.
                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ' Errors are not shown here. They are left in MessaggioDebug and TitoloDebug, where
            ' the bracketed letter tells which handler failed, and FlgStartDebug is cleared.
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [A]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the IP handler, using slots 4–7 and writing DATA 128–131 (hex 0080).
    ''' </summary>
    Private Sub btnModifica_Subnet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Subnet.Click
        Try
            frmIP_Address.Text = "Subnet Mask"
            frmIP_Address.txtIPAddr0.Text = ValConfEth(4)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(5)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(6)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(7)
            frmIP_Address.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "128", "WORD_WIDE", Risp_ETH(0))
                frmDebug.WriteAddress("DATA" & Separatore & "129", "WORD_WIDE", Risp_ETH(1))
                frmDebug.WriteAddress("DATA" & Separatore & "130", "WORD_WIDE", Risp_ETH(2))
                frmDebug.WriteAddress("DATA" & Separatore & "131", "WORD_WIDE", Risp_ETH(3))

                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [B]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the IP handler, using slots 8–11 and writing DATA 136–139 (hex 0088).
    ''' </summary>
    Private Sub btnModifica_Gateway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_Gateway.Click
        Try
            frmIP_Address.Text = "Gateway"
            frmIP_Address.txtIPAddr0.Text = ValConfEth(8)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(9)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(10)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(11)
            frmIP_Address.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "136", "WORD_WIDE", Risp_ETH(0))
                frmDebug.WriteAddress("DATA" & Separatore & "137", "WORD_WIDE", Risp_ETH(1))
                frmDebug.WriteAddress("DATA" & Separatore & "138", "WORD_WIDE", Risp_ETH(2))
                frmDebug.WriteAddress("DATA" & Separatore & "139", "WORD_WIDE", Risp_ETH(3))

                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [C]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the IP handler, using slots 12–15 and writing DATA 140–143 (hex 008C).
    ''' </summary>
    Private Sub btnModifica_SMTPServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_SMTPServer.Click
        Try
            frmIP_Address.Text = "SMTP Server"
            frmIP_Address.txtIPAddr0.Text = ValConfEth(12)
            frmIP_Address.txtIPAddr1.Text = ValConfEth(13)
            frmIP_Address.txtIPAddr2.Text = ValConfEth(14)
            frmIP_Address.txtIPAddr3.Text = ValConfEth(15)
            frmIP_Address.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "140", "WORD_WIDE", Risp_ETH(0))
                frmDebug.WriteAddress("DATA" & Separatore & "141", "WORD_WIDE", Risp_ETH(1))
                frmDebug.WriteAddress("DATA" & Separatore & "142", "WORD_WIDE", Risp_ETH(2))
                frmDebug.WriteAddress("DATA" & Separatore & "143", "WORD_WIDE", Risp_ETH(3))

                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [D]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the single-field frmRichiesta dialog, filled with slot 16. MaxLength 3 limits the entry
    ''' to values up to 999. The value is written as one word to DATA 144 (hex 0090); CLng throws on
    ''' non-numeric text, which ends in the Catch with tag [E].
    ''' </summary>
    Private Sub btnModifica_SMTPPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_SMTPPort.Click
        Try
            ImgBackRichiesta = 0 : IdWrite = -1
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(82) & " : "
            frmRichiesta.Text = "SMTP Port"
            frmRichiesta.txtRisposta.Text = ValConfEth(16)
            frmRichiesta.txtRisposta.MaxLength = 3
            frmRichiesta.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "144", "WORD_WIDE", CLng(Risposta))

                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [E]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the SMTP port handler, using slot 17 and allowing four digits (up to 9999).
    ''' The value is written to DATA 145 (hex 0091).
    ''' </summary>
    Private Sub btnModifica_HTTPDPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica_HTTPDPort.Click
        Try
            ImgBackRichiesta = 0 : IdWrite = -1
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(82) & " : "
            frmRichiesta.Text = "HTTPD Port"
            frmRichiesta.txtRisposta.Text = ValConfEth(17)
            frmRichiesta.txtRisposta.MaxLength = 4
            frmRichiesta.ShowDialog()

            If (Risposta <> String.Empty) Then
                FlgDebugRemoto = False
                OpenSerialPort()
                frmDebug.WriteAddress("DATA" & Separatore & "145", "WORD_WIDE", CLng(Risposta))

                If (Not LeggiConfigurazione()) Then
                    Me.Close()

                End If
            End If
        Catch ex As Exception
            ChiudiCom()
            MessaggioDebug = ex.Message
            TitoloDebug = ResourcesLang(22) & " [F]"
            FlgStartDebug = False
        Finally
            ChiudiCom()
        End Try
    End Sub

    Private Sub btnTcpClientAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTcpClientAddr.Click
        Dim PosPunto1, PosPunto2 As Integer
        Try
            frmIP_Address.Text = "TCP Client Address"
            PosPunto1 = lblValTcpClientAddr.Text.IndexOf(".", 0)
            frmIP_Address.txtIPAddr0.Text = If((PosPunto1 > 0), (lblValTcpClientAddr.Text.Substring(2, (PosPunto1 - 2))), "0")
            PosPunto2 = lblValTcpClientAddr.Text.IndexOf(".", (PosPunto1 + 1))
            frmIP_Address.txtIPAddr1.Text = If((PosPunto2 > 0), (lblValTcpClientAddr.Text.Substring((PosPunto1 + 1), ((PosPunto2 - PosPunto1) - 1))), "0")
            PosPunto1 = lblValTcpClientAddr.Text.IndexOf(".", (PosPunto2 + 1))
            frmIP_Address.txtIPAddr2.Text = If((PosPunto1 > 0), (lblValTcpClientAddr.Text.Substring((PosPunto2 + 1), ((PosPunto1 - PosPunto2) - 1))), "0")
            frmIP_Address.txtIPAddr3.Text = lblValTcpClientAddr.Text.Substring(PosPunto1 + 1)

            frmIP_Address.ShowDialog()

            ' Only the label and the TCP_Client_IP global change; nothing is written to the device
            ' and the serial port is not used.
            If (Risposta <> String.Empty) Then
                lblValTcpClientAddr.Text = "= " & CStr(Risp_ETH(0)) & "." & CStr(Risp_ETH(1)) & "." & CStr(Risp_ETH(2)) & "." & CStr(Risp_ETH(3))
                TCP_Client_IP = lblValTcpClientAddr.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22) & " [G]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog allows five digits, so entries above 65535 are clamped to 65535. A non-numeric
    ''' entry makes CInt throw and is reported in a message box tagged [H]. As with the address,
    ''' only the label and TCP_Client_Port are updated.
    ''' </summary>
    Private Sub btnTcpClientPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTcpClientPort.Click
        Try
            ImgBackRichiesta = 0 : IdWrite = -1
            FlgOK = False
            frmRichiesta.lblRichiesta.Text = ResourcesLang(82) & " : "
            frmRichiesta.Text = "Port"
            frmRichiesta.txtRisposta.Text = lblValTcpClientPort.Text.Substring(2)
            frmRichiesta.txtRisposta.MaxLength = 5
            frmRichiesta.ShowDialog()

            If (Risposta <> String.Empty) Then
                If (CInt(Risposta) > 65535) Then
                    Risposta = "65535"
                End If
                lblValTcpClientPort.Text = "= " & Risposta

                TCP_Client_Port = lblValTcpClientPort.Text.Substring(2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22) & " [H]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares ComRS232 for the writes in the edit handlers. Every caller clears FlgDebugRemoto
    ''' just before, so the port setup always runs here. The read timeout is 3000 ms when a modem is
    ''' connected and 1000 ms otherwise.
    ''' </summary>
    Private Sub OpenSerialPort()

        If (Not FlgDebugRemoto) Then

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

            '# Leggo il timeout per IF della Seriale, se Modem = 3 sec altrimenti 1 sec
            ComRS232.ReadTimeout = If(FlgModemConnesso, 3000, 1000)

            ' Open is skipped when the port is already open, because opening an open SerialPort
            ' throws.
            If (Not ComRS232.IsOpen()) Then
                ComRS232.Open()

            End If
        End If
    End Sub

End Class
