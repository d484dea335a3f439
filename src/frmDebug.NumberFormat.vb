' Switches the debug watch list between word, long and floating-point widths, and between hex and
' decimal display. Each change records whether the debugger was running, stops it, raises
' FlgOnLoad while the entries in ElencoDebug are rewritten, refreshes the grid, and restarts the
' debugger only if it had been running. The width handler also refreshes the grid on frmMain. The
' hex and decimal utilities refresh only this form's grid and do nothing when floating point is
' selected.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'A) UTILITY PER VARIE DIMENSIONI
    Private Sub Dimensione_CheckedChanged( _
        ByVal sender As System.Object, ByVal e As System.EventArgs _
    ) _
    Handles rbWord.CheckedChanged, _
            rbLong.CheckedChanged, _
            rbFloatingPoint.CheckedChanged

        If (ElencoDebug Is Nothing) OrElse Not Me.Visible OrElse FlgOnLoad Then Exit Sub

        Dim mRadioButton As KryptonRadioButton = CType(sender, KryptonRadioButton)
        ' CheckedChanged fires both for the button being unchecked and for the one being checked,
        ' so only the newly checked button goes on.
        If Not (mRadioButton.Checked) Then Exit Sub
        Dim i As Integer

        'A1) ABILITAZIONE TRASMISSIONE
        Dim StatoDebug As Boolean = FlgStartDebug
        Call SpegniDebugger()
        ' FlgOnLoad makes the guard at the top ignore events raised while the list is being
        ' rebuilt.
        FlgOnLoad = True

        ' Comparing with Flg_Dimension skips the rewrite when the width has not changed. Word
        ' entries step one EEPROM unit or two flash bytes, so Ini_Addr &H10 and i = 3 give flash
        ' address &H2000016, shown as "02000016". When the DATA area is selected, the address is
        ' left as it is.
        If rbWord.Checked AndAlso Not Flg_Dimension = WordType.Word Then
            For i = 0 To ElencoDebug.Count - 1
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ElencoDebug.Item(i).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + i * 1).ToString.PadLeft(2, "0"c)
                Else
                    ElencoDebug.Item(i).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + i * 2).PadLeft(8, "0"c)
                End If
                ElencoDebug.Item(i).Tipo = "WORD"
                ElencoDebug.Item(i).Dimensione = "WORD_WIDE"
            Next i
            Flg_Dimension = WordType.Word
        ElseIf rbLong.Checked AndAlso Not Flg_Dimension = WordType.Long Then
            For i = 0 To ElencoDebug.Count - 1
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ' Long and float entries step two EEPROM units and four flash bytes, so
                    ' Ini_Addr 5 and i = 3 give EEPROM address 11.
                    ElencoDebug.Item(i).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + i * 2).ToString.PadLeft(2, "0"c)
                Else
                    ElencoDebug.Item(i).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + i * 4).PadLeft(8, "0"c)
                End If
                ElencoDebug.Item(i).Tipo = "WORD"
                ElencoDebug.Item(i).Dimensione = "LONG_WIDE"
            Next i
            Flg_Dimension = WordType.Long
        ElseIf rbFloatingPoint.Checked AndAlso Not Flg_Dimension = WordType.FloatingPoint Then
            For i = 0 To ElencoDebug.Count - 1
                If rbDATA.Checked Then
                ElseIf rbEEprom.Checked Then
                    ElencoDebug.Item(i).Indirizzo = "EEPROM" & Separatore & (Ini_Addr + i * 2).ToString.PadLeft(2, "0"c)
                Else
                    ElencoDebug.Item(i).Indirizzo = "FLASH" & Separatore & Hex(&H2000000 + Ini_Addr + i * 4).PadLeft(8, "0"c)
                End If
                ElencoDebug.Item(i).Tipo = "STRING"
                ElencoDebug.Item(i).Dimensione = "FLOAT_WIDE"
            Next i
            Flg_Dimension = WordType.FloatingPoint
        End If

        'A2) CONFIGURAZIONE GRIGLIA
        Call AggiornaElencoDebug(dgvDebugger, 0)
        Call AggiornaElencoDebug(frmMain.dgvDebugger, 0)
        FlgOnLoad = False

        'A3) TX CMD DEBUG
        If StatoDebug Then
            ' Join blocks until ThreadTx has ended, and only then is transmission restarted.
            ThreadTx.Join()
            Call AccendiDebugger()
        End If

    End Sub

    'B) UTILITY VALORE “TUTTI ESADECIMALI”
    Private Sub Tutti_HEX()
        ' Floating-point entries keep their STRING type, so nothing is stopped or changed.
        If Not rbFloatingPoint.Checked Then
            Dim StatoDebug As Boolean = FlgStartDebug
            Call SpegniDebugger()
            FlgOnLoad = True

            Dim i As Integer
            For i = 0 To ElencoDebug.Count - 1
                ElencoDebug.Item(i).Tipo = "HEXA"
            Next i

            'B1) CONFIGURAZIONE GRIGLIA
            Call AggiornaElencoDebug(dgvDebugger, 0)
            FlgOnLoad = False

            'B2) TX CMD DEBUG
            If StatoDebug Then
                ThreadTx.Join()
                Call AccendiDebugger()
            End If
        End If
    End Sub

    'C) UTILITY VALORE TUTTI DECIMALI
    Private Sub Tutti_DEC()
        If Not rbFloatingPoint.Checked Then
            Dim StatoDebug As Boolean = FlgStartDebug
            Call SpegniDebugger()
            FlgOnLoad = True

            Dim i As Integer
            For i = 0 To ElencoDebug.Count - 1
                ElencoDebug.Item(i).Tipo = "WORD"
            Next i

            'C1) CONFIGURAZIONE GRIGLIA
            Call AggiornaElencoDebug(dgvDebugger, 0)
            FlgOnLoad = False

            'C2) TX CMD DEBUG
            If StatoDebug Then
                ThreadTx.Join()
                Call AccendiDebugger()
            End If
        End If
    End Sub

End Class
