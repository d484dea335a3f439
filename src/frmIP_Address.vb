Public Class frmIP_Address

    Private Sub frmIP_Address_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = My.Resources.ValriLin

        btnAnnulla.Text = ResourcesLang(26)

        'Attachs Events
        AggiungiEventiTextBox(Me.txtIPAddr0)
        AggiungiEventiTextBox(Me.txtIPAddr1)
        AggiungiEventiTextBox(Me.txtIPAddr2)
        AggiungiEventiTextBox(Me.txtIPAddr3)

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Risp_ETH(0) = CLng(txtIPAddr0.Text)
        Risp_ETH(1) = CLng(txtIPAddr1.Text)
        Risp_ETH(2) = CLng(txtIPAddr2.Text)
        Risp_ETH(3) = CLng(txtIPAddr3.Text)
        Risposta = "OK"

        ' btnOK has no DialogResult, so the form must be closed here.
        Close()

    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click

        Risposta = String.Empty

        Close()

    End Sub

#Region "Controls Management"
    Private Sub AggiungiEventiTextBox(ByVal Ctrl As Control)

        ' Selecting all on focus and on click means typing replaces the whole value, within
        ' MaxLength 3.
        AddHandler Ctrl.GotFocus, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.Click, AddressOf Controls_GotFocus_Click
        AddHandler Ctrl.TextChanged, AddressOf Controls_TextChanged
        AddHandler Ctrl.KeyDown, AddressOf Controls_KeyDown

    End Sub

    Private Sub Controls_GotFocus_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        'Cast sender to the TextBox Control type.
        Dim cTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        'Select all current content on the TextBox on GotFocus or Click events.
        If cTextBox IsNot Nothing Then cTextBox.SelectAll()

    End Sub

    Private Sub Controls_KeyDown(sender As Object, e As KeyEventArgs)

        'Cast sender to the TextBox Control type.
        Dim cTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        ' Ctrl+C and Ctrl+V return before the Ctrl suppression below. Pasted text skips this key
        ' filter and is checked by TextChanged.
        If e.Control And (e.KeyCode = Keys.C Or e.KeyCode = Keys.V) Then Exit Sub  'Consente il Copia/Incolla

        If e.Alt = True Or e.Control = True Then ' Disable ALT and CTRL keys in KeyDown events.
            e.SuppressKeyPress = True
        End If

        ' Shift with a digit key types a symbol, so it goes on to be suppressed below.
        If (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) And Not e.Shift Then Exit Sub
        If (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) Then Exit Sub

        If e.KeyCode <> Keys.Back AndAlso
            e.KeyCode <> Keys.Delete AndAlso
            e.KeyCode <> Keys.Home AndAlso
            e.KeyCode <> Keys.End AndAlso
            e.KeyCode <> Keys.Insert AndAlso
            e.KeyCode <> Keys.Left AndAlso
            e.KeyCode <> Keys.Right Then

            e.SuppressKeyPress = True

        End If


    End Sub

    Private Sub Controls_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim MinV As Long, MaxV As Long

        Dim cTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox)

        Dim MyText As String = cTextBox.Text

        ' While FlgOnLoad is set, edits are neither padded nor clamped.
        If FlgOnLoad = True Then Exit Sub

        Try

            If cTextBox.Text = String.Empty Then cTextBox.Text = "0"
            MinV = 0
            MaxV = 255

            Exit Sub

        Catch ex As Exception

            ' With MaxV at 0, the Finally block turns any positive value into "0".
            MaxV = 0
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Clamping runs in Finally so it still happens after the Exit Sub above. It tests MyText,
            ' the text from before "0" was put in, so an emptied box is not clamped on this pass.
            ' Writing Text raises TextChanged again; "300" becomes "255", which is in range and
            ' ends the cycle. Pasted text that is not a whole number, such as "ab" or "1.5",
            ' becomes "0".
            If Long.TryParse(MyText, Nothing) Then ' Garantisce che se la variabile è numerica la trasformi prima del controllo
                If Convert.ToInt64(MyText) < MinV Then cTextBox.Text = MinV.ToString.PadLeft(2, "0"c)
                If Convert.ToInt64(MyText) > MaxV Then cTextBox.Text = MaxV.ToString
            Else
                cTextBox.Text = "0"
            End If


        End Try

    End Sub

#End Region

End Class
