''' <summary>
''' Presents a list of operand addresses, each optionally followed by its symbolic name, and returns
''' the user's pick through Sel_Elenco, Simb_Elenco and FlgOK. SelezionaTipoDati maps IdElenco to a
''' category string that Aggiorna_Elenco uses to decide which filter buttons are shown and which
''' address ranges fill lstElenco, each entry formatted by FindString. The check-set buttons and the
''' search box both rebuild the list through SelezionaTipoDati, the search box with its text filter
''' on. On load the first entry whose text starts with the current Sel_Elenco is preselected, and OK
''' or double-click splits the chosen entry back into address and symbol through SceltaOperando.
''' </summary>
Public Class frmElenco

#Region "Campi"

#End Region

#Region "Proprietà"

#End Region

#Region "Eventi"

    ''' <summary>
    ''' As with OK, nothing selected leaves the dialog open.
    ''' </summary>
    Private Sub lstElenco_DoubleClick(sender As Object, e As System.EventArgs) Handles lstElenco.DoubleClick
        If lstElenco.SelectedItems.Count = 0 Then Exit Sub

        ' SceltaOperando runs before FlgOK is set and the form closes, so Sel_Elenco and
        ' Simb_Elenco already hold the new pick once the dialog is gone.
        SceltaOperando()

        FlgOK = True
        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If lstElenco.SelectedItems.Count = 0 Then Exit Sub

        SceltaOperando()

        FlgOK = True
        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click

        ' Cancel changes only FlgOK, leaving Sel_Elenco and Simb_Elenco as they were before the
        ' dialog opened.
        FlgOK = False
        Me.Close()

    End Sub

    Private Sub frmElenco_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.ValriLin

        ' The search box is cleared and chkALL checked before FlgOnLoad is raised, so any list
        ' refresh their change handlers start is not suppressed.
        AggiornaTesti()
        chkALL.Checked = True

        ' While FlgOnLoad is True the check-set handler returns at once, so selecting an item here
        ' cannot trigger a list rebuild that would drop the selection.
        FlgOnLoad = True
        Dim i As Integer
        For i = 0 To lstElenco.Items.Count - 1
            ' Entries shorter than Sel_Elenco are skipped, because Substring(0, Sel_Elenco.Length)
            ' would throw on them; the prefix test lets an address match an entry that also
            ' carries " - symbol".
            If lstElenco.Items.Item(i).ToString.Length < Sel_Elenco.Length Then Continue For
            If lstElenco.Items.Item(i).ToString.Substring(0, Sel_Elenco.Length) = Sel_Elenco Then
                lstElenco.SelectedIndex = i
                ' Only the first matching entry is selected.
                Exit For
            End If
        Next
        FlgOnLoad = False

    End Sub

    Private Sub AggiornaTesti()

        btnAnnulla.Text = ResourcesLang(26)
        txtCerca.Text = String.Empty

        chkALL.Text = ResourcesLang(89)
        GroupBoxCerca.Text = ResourcesLang(90)

    End Sub

    ''' <summary>
    ''' Parses the selected entry, in the "address - symbol" form FindString produces, into
    ''' Sel_Elenco and Simb_Elenco.
    ''' </summary>
    Private Sub SceltaOperando()
        Dim Pos As Integer

        If lstElenco.SelectedItems.Count = 0 Then Exit Sub
        If lstElenco.SelectedItem.ToString = String.Empty Then Exit Sub

        Pos = lstElenco.SelectedItem.ToString.IndexOf("-")
        If Pos > 0 Then

            ' Pos - 1 drops the space before the dash and Pos + 2 skips the dash and the space
            ' after it; for "X07 - Pump" the dash is at 4, giving "X07" and "Pump".
            Sel_Elenco = lstElenco.SelectedItem.ToString.Substring(0, Pos - 1)
            Simb_Elenco = lstElenco.SelectedItem.ToString.Substring(Pos + 2)
        Else
            ' Entries with no dash, or a dash in the first position, including the plain integers
            ' from the numeric and bit lists, are taken whole, with no symbol.
            Sel_Elenco = lstElenco.SelectedItem.ToString
            Simb_Elenco = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' IdElenco values other than TIMER, COUNTER and DATA all fall back to the combined
    ''' "DATA+NVDATA" list.
    ''' </summary>
    Sub SelezionaTipoDati(ByVal FlgCerca As Boolean)

        lstElenco.Items.Clear()

        Select Case IdElenco
            Case "TIMER"
                Aggiorna_Elenco("TIMER", "0", FlgCerca)
            Case "COUNTER"
                Aggiorna_Elenco("COUNTER", "0", FlgCerca)
            Case "DATA"
                Aggiorna_Elenco("DATA", "1", FlgCerca)
            Case Else
                Aggiorna_Elenco("DATA+NVDATA", "1", FlgCerca)
        End Select

    End Sub

    ''' <summary>
    ''' Tipo_Dati is searched by substring, so one string can switch on several categories;
    ''' "DATA+NVDATA", for instance, fills both the DATA and the NVDATA sections. A category is
    ''' listed only when its name is in Tipo_Dati and the checked button's Tag is that name or
    ''' "ALL".
    ''' </summary>
    Sub Aggiorna_Elenco(ByVal Tipo_Dati As String, ByVal Id As String, ByVal FlgCerca As Boolean)

        Dim i, Tipo_Num As Integer
        Dim Tipo_Key As String

        '-------------------------------------------------------------------------------
        '  Disabilita op. non valide per il tipo dati
        Dim ctl As Control
        Dim Check As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        For Each ctl In Me.PanelElenco.Controls
            If TypeOf ctl Is ComponentFactory.Krypton.Toolkit.KryptonCheckButton Then
                'Disabilita
                Check = ctl
                ' A check button is shown when its Tag occurs anywhere in Tipo_Dati; each
                ' KryptonCheckButton in PanelElenco needs a non-null Tag or ToString throws here.
                Check.Visible = Tipo_Dati.Contains(Check.Tag.ToString)
            End If
        Next

        chkALL.Visible = True

        ' The input and output filters stay hidden when no inputs or outputs exist, overriding the
        ' visibility just set by Tag.
        If NumINP + NumExpINP <= 0 Then chkINPUT.Visible = False
        If NumOUT + NumExpOUT <= 0 Then chkOUTPUT.Visible = False

        lstElenco.Items.Clear()

        '-----------------------------------------------
        '  Numerico 
        If Tipo_Dati.Substring(0, 3) = "NUM" Then

            ' A numeric request lists the integers 0 to N-1 from the text after "="; "NUM=8" gives
            ' IndexOf 3, CInt("8") = 8 and items 0 to 7. With no "=" the list stays empty, and the
            ' Exit Sub skips every other category.
            Tipo_Num = Tipo_Dati.IndexOf("=")
            If Tipo_Num > 0 Then
                Tipo_Num = CInt(Tipo_Dati.Substring(Tipo_Num + 1))

                For i = 0 To Tipo_Num - 1
                    lstElenco.Items.Add(i)
                Next

            End If

            Exit Sub
        End If

        '-----------------------------------------------
        '  Alfanumerico

        'DATI
        If Tipo_Dati.Contains("DATA") And (CheckSetElenco.CheckedButton.Tag.ToString = "DATA" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            ' Each data register up to NumDATA is listed whether or not it has an entry in
            ' IdOperandi.
            For i = 0 To NumDATA - 1
                ' PadLeft gives at least two digits: index 5 becomes "05", while 123 stays "123".
                Tipo_Key = "DATA" & Separatore & i.ToString.PadLeft(2, "0")

                ' The filter compares the upper-cased search text with the address key only, so
                ' typing part of a symbolic name finds nothing; with FlgCerca False or an empty
                ' box every key is added.
                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'INPUT
        If Tipo_Dati.Contains("INP") And (CheckSetElenco.CheckedButton.Tag.ToString = "INP" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            ' Inputs are scanned over the fixed range 0 to 1023 and only addresses present in
            ' IdOperandi are listed, unlike the count-driven categories.
            For i = 0 To 1023
                Tipo_Key = "INP" & Separatore & i.ToString.PadLeft(2, "0")
                If IdOperandi.ContainsKey(Tipo_Key) Then

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                    Else
                        lstElenco.Items.Add(FindString(Tipo_Key))
                    End If

                End If
            Next
        End If

        'OUTPUT
        If Tipo_Dati.Contains("OUT") And (CheckSetElenco.CheckedButton.Tag.ToString = "OUT" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            ' Outputs follow the same rule as inputs: fixed range 0 to 1023, listed only when
            ' IdOperandi has the key.
            For i = 0 To 1023
                Tipo_Key = "OUT" & Separatore & i.ToString.PadLeft(2, "0")
                If IdOperandi.ContainsKey(Tipo_Key) Then

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                    Else
                        lstElenco.Items.Add(FindString(Tipo_Key))
                    End If

                End If
            Next
        End If

        'TMR
        If Tipo_Dati.Contains("TMR") And (CheckSetElenco.CheckedButton.Tag.ToString = "TMR" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumTIM - 1
                Tipo_Key = "TIM" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'TIMER
        If Tipo_Dati.Contains("TIMER") And (CheckSetElenco.CheckedButton.Tag.ToString = "TIMER" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            ' TIMER entries share NumTIM with TMR but use the longer "TIMER" prefix in their keys.
            For i = 0 To NumTIM - 1
                Tipo_Key = "TIMER" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'CNT
        If Tipo_Dati.Contains("CNT") And (CheckSetElenco.CheckedButton.Tag.ToString = "CNT" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumCNT - 1
                Tipo_Key = "CNT" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'COUNTER
        If Tipo_Dati.Contains("COUNTER") And (CheckSetElenco.CheckedButton.Tag.ToString = "COUNTER" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            ' COUNTER entries use NumCNT, as CNT does, with the "COUNTER" prefix.
            For i = 0 To NumCNT - 1
                Tipo_Key = "COUNTER" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If
            Next
        End If

        'INPUT
        If Tipo_Dati.Contains("ALL_IN") Then lstElenco.Items.Add("INPUT")

        'OUTPUT
        If Tipo_Dati.Contains("ALL_OU") Then lstElenco.Items.Add("OUTPUT")

        'FLAG
        If Tipo_Dati.Contains("FLAG") And (CheckSetElenco.CheckedButton.Tag.ToString = "FLAG" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumFLAG - 1
                Tipo_Key = "FLAG" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'RTF
        If Tipo_Dati.Contains("RTF") And (CheckSetElenco.CheckedButton.Tag.ToString = "RTF" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumRTF - 1
                Tipo_Key = "RTF" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'NVDATA
        If Tipo_Dati.Contains("NVDATA") And (CheckSetElenco.CheckedButton.Tag.ToString = "NVDATA" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumNVDATA - 1
                Tipo_Key = "NVDATA" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'SISTEMA
        If Tipo_Dati.Contains("SYS") And (CheckSetElenco.CheckedButton.Tag.ToString = "SYS" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumSYS - 1
                Tipo_Key = "SYS" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'FRZ
        If Tipo_Dati.Contains("FRZ") And (CheckSetElenco.CheckedButton.Tag.ToString = "FRZ" Or CheckSetElenco.CheckedButton.Tag.ToString = "ALL") Then
            For i = 0 To NumTIM - 1
                Tipo_Key = "FRZ" & Separatore & i.ToString.PadLeft(2, "0")

                If FlgCerca And txtCerca.Text <> String.Empty Then
                    If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                Else
                    lstElenco.Items.Add(FindString(Tipo_Key))
                End If

            Next
        End If

        'LABEL
        If Tipo_Dati.Contains("LABEL") Then

            ' LABEL adds nothing to the list: it asks for free text and writes it straight into
            ' Sel_Elenco, which InputBox leaves empty when the prompt is cancelled.
            Sel_Elenco = InputBox(ResourcesLang(92) & " : ", ResourcesLang(91), _
                                  "", -1, -1)
            Simb_Elenco = String.Empty

        End If

        'BIT (data necessario)
        If Tipo_Dati.Contains("BIT") Then

            ' With Id "2" the bit numbers 0 to 15 are listed. Otherwise the data registers are
            ' listed, and unlike the DATA section above this ignores the check-set buttons.
            If Id = "2" Then
                For i = 0 To 15
                    lstElenco.Items.Add(i)
                Next
            Else
                'DATI
                For i = 0 To NumDATA - 1
                    Tipo_Key = "DATA" & Separatore & i.ToString.PadLeft(2, "0")

                    If FlgCerca And txtCerca.Text <> String.Empty Then
                        If Tipo_Key.Contains(txtCerca.Text.ToUpper) Then lstElenco.Items.Add(FindString(Tipo_Key))
                    Else
                        lstElenco.Items.Add(FindString(Tipo_Key))
                    End If

                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the bare address unless IdOperandi knows it and its ElencoOperandi entry has a
    ''' non-empty Simbolico, in which case it appends " - " and the symbol for SceltaOperando to
    ''' split later.
    ''' </summary>
    Function FindString(ByVal StrAddr As String) As String

        If IdOperandi.ContainsKey(StrAddr) = False Then Return StrAddr

        If ElencoOperandi(IdOperandi.Item(StrAddr)).Simbolico = String.Empty Then
            Return StrAddr
        End If

        Return StrAddr & " - " & ElencoOperandi(IdOperandi.Item(StrAddr)).Simbolico

    End Function

    Private Sub CheckSetElenco_CheckedButtonChanged(sender As Object, e As System.EventArgs) Handles CheckSetElenco.CheckedButtonChanged
        If FlgOnLoad Then Exit Sub

        ' A change of filter button rebuilds the list without the text filter, even when the
        ' search box holds text.
        SelezionaTipoDati(False)
    End Sub

    Private Sub txtCerca_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCerca.TextChanged
        ' Every keystroke rebuilds the whole list with the search filter applied.
        SelezionaTipoDati(True)
    End Sub

#End Region

#Region "Funzioni e Sub"

#End Region

End Class
