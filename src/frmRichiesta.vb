' Asks the user for one value and returns it through Variabili_Costanti.Risposta, which is left
' empty on cancel. When ImgBackRichiesta is 0, the value is a write to the watch entry
' ElencoDebug(IdWrite). The user picks decimal or hex, signed or unsigned, and a sign, while FlgOK
' chooses 16-bit or 32-bit limits. On OK a decimal string is returned, with negatives in two's
' complement. KeyDown filters keys, TextChanged rejects non-numbers and clamps to
' MaxValueRichiesta, and AggiornaTestoHelp rebuilds the range label and reruns that clamp whenever
' the base or sign mode changes. Other ImgBackRichiesta values return the text as typed, capped at
' 999.
Imports System.Convert

Public Class frmRichiesta

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Cancel clears Risposta so the caller can tell that no value was given.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Variabili_Costanti.Risposta = String.Empty
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Variabili_Costanti.Risposta = txtRisposta.Text
        Dim Risposta As String
        ' Only case 0 reworks the text; for any other request the raw text assigned just above is
        ' the answer.
        Select Case Variabili_Costanti.ImgBackRichiesta
            Case 0
                If rbHEX.Checked AndAlso txtRisposta.Text <> String.Empty Then
                    ' HEX input is stored as a decimal string, so Risposta is decimal in both
                    ' bases. An empty box leaves Risposta empty, which means no write.
                    Risposta = ToInt64(txtRisposta.Text, 16).ToString
                Else
                    Risposta = txtRisposta.Text
                End If
                ' A negative entry is typed as its magnitude with dudSegno at index 1, then stored
                ' as two's complement of the field width. For example, 5 becomes 65536 - 5 = 65531
                ' at 16 bits, or 4294967291 at 32 bits. Zero is skipped because 65536 - 0 would
                ' not fit in 16 bits.
                If rbConSegno.Checked _
                    And dudSegno.SelectedIndex = 1 _
                    And Risposta <> "0" And Risposta <> String.Empty Then
                    If Variabili_Costanti.FlgOK = False Then
                        Risposta = (65536 - CLng(Risposta)).ToString
                    Else
                        Risposta = (4294967296 - CLng(Risposta)).ToString
                    End If
                End If
                Variabili_Costanti.Risposta = Risposta
            Case Else
        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load runs before the form is visible, so focus and selection are set again here, letting the
    ''' user overwrite the whole value with the first keystroke.
    ''' </summary>
    Private Sub frmRichiesta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtRisposta.Focus()
        txtRisposta.SelectAll()
    End Sub

    Private Sub frmRichiesta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.ValriLin

        btnAnnulla.Text = Variabili_Costanti.ResourcesLang(26)
        rbPosCorrente.Text = Variabili_Costanti.ResourcesLang(159)
        lblIncremento.Text = Variabili_Costanti.ResourcesLang(160)
        rbConSegno.Text = Variabili_Costanti.ResourcesLang(79)
        rbSenzaSegno.Text = Variabili_Costanti.ResourcesLang(80)
        dudSegno.SelectedIndex = 0

        ' IdWrite -1: a number that is no watch variable (the Ethernet ports).
        If Variabili_Costanti.ImgBackRichiesta = 0 AndAlso Variabili_Costanti.IdWrite >= 0 Then
            ' A type name containing "INT" preselects signed mode; any other type preselects
            ' unsigned.
            rbConSegno.Checked = Variabili_Costanti.ElencoDebug(Variabili_Costanti.IdWrite).Tipo.Contains("INT")
            rbSenzaSegno.Checked = Not Variabili_Costanti.ElencoDebug(Variabili_Costanti.IdWrite).Tipo.Contains("INT")
        End If

        rbPosCorrente.Visible = False
        rbInFondo.Visible = False
        lblIncremento.Visible = False
        cmbIncremento.Visible = False

        PanelDecHex.Visible = (Variabili_Costanti.ImgBackRichiesta = 0)
        PanelSegno.Visible = (Variabili_Costanti.ImgBackRichiesta = 0)
        dudSegno.Visible = (Variabili_Costanti.ImgBackRichiesta = 0) And rbConSegno.Checked

        txtRisposta.Visible = True
        cmbRichiesta.Visible = False

        txtRisposta.Focus()
        txtRisposta.SelectAll()

        ' ImgBackRichiesta also indexes the background image list, so it must be a valid index
        ' there.
        picSfondo.Image = ImageListBackground.Images.Item(Variabili_Costanti.ImgBackRichiesta)

        AggiornaTestoHelp(False)
    End Sub

    ''' <summary>
    ''' Builds the prompt label from the entry's address, size and allowed range in the current base
    ''' and sign mode. FlgConvert is True only when the base was toggled, and then the existing text
    ''' is rewritten in the new base.
    ''' </summary>
    Private Sub AggiornaTestoHelp(ByVal FlgConvert As Boolean)
        Dim MinValue, MaxValue As Int64
        MinValue = 0 : MaxValue = 0

        ' For non-numeric requests, or when IdWrite is -1, the label and text are left as they
        ' are.
        If Variabili_Costanti.ImgBackRichiesta <> 0 OrElse Variabili_Costanti.IdWrite < 0 Then Exit Sub

        If rbConSegno.Checked Then
            MinValue = If(Variabili_Costanti.FlgOK = False, -32768, -2147483648)
            MaxValue = If(Variabili_Costanti.FlgOK = False, 32767, 2147483647)
        Else
            MinValue = If(Variabili_Costanti.FlgOK = False, &H0, &H0)
            MaxValue = If(Variabili_Costanti.FlgOK = False, &HFFFFUL, &HFFFFFFFFUL)
        End If

        lblRichiesta.Text = Variabili_Costanti.ResourcesLang(82) _
                            & " - " & Variabili_Costanti.ElencoDebug(Variabili_Costanti.IdWrite).Indirizzo _
                            & " [" & Variabili_Costanti.ElencoDebug(Variabili_Costanti.IdWrite).Dimensione _
                            & "] DEC : "
        If txtRisposta.Text = String.Empty Then Exit Sub

        If rbDEC.Checked Then
            ' rbDEC's CheckedChanged fires on both check and uncheck. Here DEC has just become
            ' checked, so the text is still hex, for example "FF" becomes "255".
            If FlgConvert Then txtRisposta.Text = ToInt64(txtRisposta.Text, 16).ToString
            lblRichiesta.Text &= vbCrLf _
                                & Variabili_Costanti.ResourcesLang(157) & " " & MinValue.ToString _
                                & " " & Variabili_Costanti.ResourcesLang(158) & " " & MaxValue.ToString _
                                & " : "
        Else
            ' Here HEX has just become checked, so the text is still decimal, and Hex turns "255"
            ' into "FF".
            If FlgConvert Then txtRisposta.Text = Hex(txtRisposta.Text)
            lblRichiesta.Text &= vbCrLf _
                                & Variabili_Costanti.ResourcesLang(157) & " " _
                                & If(MinValue < 0, If(Variabili_Costanti.FlgOK = False, "-8000", "-80000000"), Hex(MinValue)) _
                                & " " & Variabili_Costanti.ResourcesLang(158) & " " & Hex(MaxValue).ToUpper _
                                & " : "
        End If
        ' Reruns the clamp so a value valid under the old base or sign mode is checked against the
        ' new limit.
        txtRisposta_TextChanged(txtRisposta, Nothing)
    End Sub

    ''' <summary>
    ''' The sign selector only matters for signed values, and the limits depend on signedness, so
    ''' the label is rebuilt.
    ''' </summary>
    Private Sub Segno_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbConSegno.CheckedChanged
        dudSegno.Visible = rbConSegno.Checked
        AggiornaTestoHelp(False)
    End Sub

    Private Sub rbDEC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDEC.CheckedChanged
        AggiornaTestoHelp(True)
    End Sub

    Private Sub txtRisposta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRisposta.KeyDown
        If Variabili_Costanti.ImgBackRichiesta = 1 Then Exit Sub
        ' Ctrl+C and Ctrl+V are let through so copy and paste work; pasted text is then checked in
        ' TextChanged.
        If (e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V)) Then Exit Sub
        If (e.Alt Or e.Control) Then e.SuppressKeyPress = True

        ' The hex filter applies only to case 0; other request kinds (1 has already exited) fall
        ' to the digits-only filter even if HEX is checked.
        If rbHEX.Checked And Variabili_Costanti.ImgBackRichiesta = 0 Then
            If (e.KeyCode < Keys.A OrElse e.KeyCode > Keys.F) _
                    AndAlso (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) _
                    AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) _
                    AndAlso (e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete _
                    AndAlso e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End _
                    AndAlso e.KeyCode <> Keys.Insert _
                    AndAlso e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right) Then
                e.SuppressKeyPress = True
            End If
        Else
            If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) _
                AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) _
            Then
                If e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.Delete _
                    AndAlso e.KeyCode <> Keys.Home AndAlso e.KeyCode <> Keys.End _
                    AndAlso e.KeyCode <> Keys.Insert _
                    AndAlso e.KeyCode <> Keys.Left AndAlso e.KeyCode <> Keys.Right Then
                    e.SuppressKeyPress = True
                End If
            End If
        End If

    End Sub

    Private Sub txtRisposta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRisposta.TextChanged
        Dim Caratteri As String
        If Variabili_Costanti.ImgBackRichiesta = 1 Then Exit Sub
        If txtRisposta.Text = String.Empty Then Exit Sub

        Caratteri = txtRisposta.Text
        ' Pasted text that is not a number in the box's base is cleared, as if the box were emptied.
        If Not Long.TryParse(Caratteri, If(rbHEX.Checked And Variabili_Costanti.ImgBackRichiesta = 0, Globalization.NumberStyles.AllowHexSpecifier, Globalization.NumberStyles.None), Nothing, Nothing) Then txtRisposta.Text = String.Empty : Exit Sub
        Select Case Variabili_Costanti.ImgBackRichiesta
            Case 0
                If rbConSegno.Checked Then
                    Variabili_Costanti.MaxValueRichiesta = If(Variabili_Costanti.FlgOK = False, 32767, 2147483647)
                    ' With the negative sign chosen, the magnitude may reach one more (32768 or
                    ' 2147483648), matching the signed minimum.
                    If dudSegno.SelectedIndex = 1 Then Variabili_Costanti.MaxValueRichiesta += 1
                Else
                    Variabili_Costanti.MaxValueRichiesta = If(Variabili_Costanti.FlgOK = False, 65535UL, 4294967295UL)
                End If
                If rbHEX.Checked Then
                    Caratteri = ToInt64(txtRisposta.Text, 16).ToString
                End If
            Case Else
                ' Non-numeric-write requests other than 1 accept at most 999.
                Variabili_Costanti.MaxValueRichiesta = 999
        End Select
        ' Caratteri is decimal here in both bases. An over-limit value is replaced by the limit,
        ' for example unsigned 16-bit hex "1FFFF" (131071) becomes "FFFF". Setting Text raises
        ' TextChanged again, which passes because the value is now within the limit.
        If ToInt64(Caratteri) > Variabili_Costanti.MaxValueRichiesta Then
            txtRisposta.Text = Variabili_Costanti.MaxValueRichiesta.ToString
            If Variabili_Costanti.ImgBackRichiesta = 0 Then
                If rbHEX.Checked Then txtRisposta.Text = Hex(Variabili_Costanti.MaxValueRichiesta)
            End If
        End If

    End Sub

End Class
