' Shared helpers for a PLC debugging tool. They build the operand tables for the selected
' controller model and read and write debug-list files that also carry symbols, comments and bit
' symbols. They also load language strings and icons into the main form and exchange framed
' commands with the controller over a serial port or a TCP stream. The methods share module-level
' state: ElencoOperandi with its two index maps, ElencoDebug, ElencoBIT_DATA, ComRS232, FileWriter
' and ResourcesLang. Order matters: InizializzaOperandi must build IdOperandi before a file is
' parsed, because symbol lines are resolved through it. SalvaEditorSimbolico writes into the
' FileWriter opened by SalvaElencoVarDebug, and almost every message reads ResourcesLang, which
' AggiornaLingua fills.
#Region "Librerie"
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text
Imports System.Drawing
Imports ComponentFactory.Krypton.Toolkit
#End Region

''' <summary>
''' Classe delle funzioni utilizzate nel programma
''' </summary>
Module Funzioni_Programma
    ''' <summary>
    ''' Parses one line of a debug-list file and keeps its section in FaseApriFile between calls, so
    ''' lines must arrive in file order. Phase 1 sets symbols, 2 sets comments, 3 builds bit-symbol
    ''' groups, and 0 or any other value handles debug-variable lines. For example, "DATA.05=Pump"
    ''' read in phase 1 gives operand DATA.05 the symbol "Pump".
    ''' </summary>
    Public Sub ApriFileVelviLin(ByVal FileLine As String)
        Dim PosCharUguale As Integer = 0
        Dim StrValue As String = String.Empty

        ' These header words are skipped without touching FaseApriFile.
        If FileLine = "LogicPaint" Or FileLine = "DLC_SUITE" Then Exit Sub

        If FileLine = "[Simbolici]" Then
            FaseApriFile = 1
            Exit Sub
        ElseIf FileLine = "[End Simbolici]" Then
            FaseApriFile = 0
            Exit Sub
        ElseIf FileLine = "[Commenti]" Then
            FaseApriFile = 2
            Exit Sub
        ElseIf FileLine = "[End Commenti]" Or FileLine = "[End Bit_Simbolici]" Then
            FaseApriFile = 0
            Exit Sub
        ElseIf FileLine = "[Bit_Simbolici]" Then

            ' The bit-symbol groups are rebuilt from the file rather than merged, and a repeated
            ' DataBitKey within one section would make Dictionary.Add throw.
            ElencoBIT_DATA.Clear()
            FaseApriFile = 3
            Exit Sub

        ElseIf FileLine = "End" Then

            ' "End" also closes the module's shared FileWriter and resets the phase.
            FileWriter.Close()
            FileWriter = Nothing
            FaseApriFile = 0
            Exit Sub
        ElseIf FileLine.Length > 0 Then

            ' Other bracketed lines, such as "[Variabili Debugger]", are ignored and keep the current
            ' section.
            If FileLine.Substring(0, 1) = "[" Then Exit Sub
            ' StrValue is everything after the first '=', so "A=B=C" yields key "A" and value
            ' "B=C".
            PosCharUguale = FileLine.IndexOf("=")
            StrValue = FileLine.Substring(PosCharUguale + 1)

            Select Case FaseApriFile
                Case 1
                    Dim StrTmpIndirizzo As String = FileLine.Substring(0, PosCharUguale)
                    ' On model 4, high DATA and FLAG numbers are mapped into the table's range
                    ' before the lookup.
                    If My.Settings.Plc = 4 Then StrTmpIndirizzo = Funzioni_Programma.ControllaDataFlagARM(StrTmpIndirizzo)
                    ' Addresses that are not in IdOperandi are ignored, so a file from a larger
                    ' model loads only the operands that exist here.
                    If PosCharUguale >= 0 And IdOperandi.ContainsKey(StrTmpIndirizzo) Then
                        ' The symbol is cut to 12 characters, and IdSimbolico keeps an uppercase
                        ' copy under the same operand index.
                        ElencoOperandi(IdOperandi(StrTmpIndirizzo)).Simbolico = If(StrValue.Length > 12, StrValue.Substring(0, 12), StrValue)
                        IdSimbolico(IdOperandi(StrTmpIndirizzo)) = If(StrValue.Length > 12, StrValue.Substring(0, 12), StrValue).ToUpper
                    End If
                Case 2
                    Dim StrTmpIndirizzo As String = FileLine.Substring(0, PosCharUguale)
                    If My.Settings.Plc = 4 Then StrTmpIndirizzo = Funzioni_Programma.ControllaDataFlagARM(StrTmpIndirizzo)
                    If PosCharUguale >= 0 And IdOperandi.ContainsKey(StrTmpIndirizzo) Then
                        ' Comments are cut to 40 characters.
                        ElencoOperandi(IdOperandi(StrTmpIndirizzo)).Commento = If(StrValue.Length > 40, StrValue.Substring(0, 40), StrValue)
                    End If
                Case 3
                    ' A DataBitKey line opens a new group, and TmpNomeVar remembers its key for
                    ' the lines that follow.
                    If PosCharUguale >= 0 And FileLine.Substring(0, PosCharUguale) = "DataBitKey" Then
                        ElencoBIT_DATA.Add(StrValue, New List(Of StrutturaOperandi))
                        TmpNomeVar = StrValue
                    ElseIf PosCharUguale >= 0 And FileLine.Substring(0, PosCharUguale).Contains("Indirizzo") Then
                        ' Each Indirizzo line appends one entry and then writes through the
                        ' two-digit number after '_'. That number must therefore equal the entry's
                        ' position, so the lines must run 00, 01, 02 and so on, as
                        ' SalvaEditorSimbolico writes them.
                        ElencoBIT_DATA(TmpNomeVar).Add(New StrutturaOperandi)
                        ' The two characters after the first '_' give the bit index. For example,
                        ' "Indirizzo_07=..." yields 7.
                        Id = CInt(FileLine.Substring(FileLine.IndexOf("_") + 1, 2))
                        ElencoBIT_DATA(TmpNomeVar)(Id).Indirizzo = StrValue
                    ElseIf PosCharUguale >= 0 And FileLine.Substring(0, PosCharUguale).Contains("Simbolico") Then

                        ' Simbolico and Commento lines update an entry that already exists, so
                        ' each needs its Indirizzo line with the same number earlier in the group.
                        Id = CInt(FileLine.Substring(FileLine.IndexOf("_") + 1, 2))
                        ElencoBIT_DATA(TmpNomeVar)(Id).Simbolico = StrValue
                    ElseIf PosCharUguale >= 0 And FileLine.Substring(0, PosCharUguale).Contains("Commento") Then
                        Id = CInt(FileLine.Substring(FileLine.IndexOf("_") + 1, 2))
                        ElencoBIT_DATA(TmpNomeVar)(Id).Commento = StrValue
                    End If
                Case Else
                    ' Debug-variable lines have the form "VarDebug_<n>_<field>=<value>" and fill
                    ' entry n of ElencoDebug.
                    If PosCharUguale >= 0 AndAlso FileLine.Substring(0, PosCharUguale).Contains("VarDebug_") Then

                        ' The number runs from position 9, just after "VarDebug_", to the next
                        ' '_'. For example, "VarDebug_12_Tipo=WORD" has its next '_' at 11, so
                        ' Substring(9, 2) gives "12".
                        Id = Convert.ToInt32(FileLine.Substring(9, FileLine.IndexOf("_", 9) - 9))
                        If FileLine.Contains("_Indirizzo") Then
                            ElencoDebug(Id).Indirizzo = StrValue
                        ElseIf FileLine.Contains("_Tipo") Then
                            ElencoDebug(Id).Tipo = StrValue
                        ElseIf FileLine.Contains("_Dimensione") Then
                            ElencoDebug(Id).Dimensione = StrValue
                        End If
                    ElseIf PosCharUguale >= 0 Then
                        ' NUM_VAR_DEBUG rebuilds ElencoDebug with that many empty entries. It must
                        ' therefore come before the VarDebug lines, which index into the list, and
                        ' SalvaElencoVarDebug writes it first.
                        If FileLine.Substring(0, PosCharUguale) = "NUM_VAR_DEBUG" Then

                            ElencoDebug.Clear()
                            For i As Integer = 0 To Convert.ToInt32(StrValue) - 1
                                ElencoDebug.Add(New StrutturaVarDebug)
                            Next
                        End If
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Pulls high DATA and FLAG numbers down into the table's range and returns every other address
    ''' unchanged. A DATA number of 7142 + 9192 = 16334 or more loses 8192, so "DATA.16400" becomes
    ''' "DATA.8208". On model 4, a FLAG number of 2048 or more loses 1792, so "FLAG.2100" becomes
    ''' "FLAG.308". The rewritten number has no zero padding. A non-numeric tail after the separator
    ''' makes CInt throw.
    ''' </summary>
    Public Function ControllaDataFlagARM(ByVal Valore As String) As String

        ' Without a separator after the first character, PosCharSeparatore is -1 or 0, and the
        ' value comes back unchanged.
        Dim PosCharSeparatore As Integer = Valore.IndexOf(Separatore)

        If Valore.StartsWith("DATA") Then
            If PosCharSeparatore > 0 AndAlso CInt(Valore.Substring(PosCharSeparatore + 1)) >= 7142 + 9192 Then
                Valore = "DATA" & Separatore & (CInt(Valore.Substring(PosCharSeparatore + 1)) - 8192).ToString
            End If
        ElseIf Valore.StartsWith("FLAG") Then
            ' Only the FLAG remap checks the model itself; the DATA remap runs for any model.
            If My.Settings.Plc = 4 Then

                If PosCharSeparatore > 0 AndAlso CInt(Valore.Substring(PosCharSeparatore + 1)) >= 256 + 1792 Then
                    Valore = "FLAG" & Separatore & (CInt(Valore.Substring(PosCharSeparatore + 1)) - 1792).ToString
                End If
            End If
        End If

        Return Valore

    End Function

    ''' <summary>
    ''' Loads the string table for the language in My.Settings.LinguaPC, then relabels the main
    ''' form's menus, grid headers, buttons and tooltips from it. Index N in ResourcesLang is the
    ''' (N+1)th non-empty line of the file, because blank lines are skipped without using up an
    ''' index. If the file is missing, a message is shown and the previous table and texts stay as
    ''' they were.
    ''' </summary>
    Public Sub AggiornaLingua()

        Dim TmpPath As String
        Select Case My.Settings.LinguaPC
            Case 0
                TmpPath = WorkDirectory & "\Languages\Italiano.txt"
            Case 1
                TmpPath = WorkDirectory & "\Languages\Inglese.txt"
            Case 2
                TmpPath = WorkDirectory & "\Languages\Polacco.txt"
            Case Else
                ' Any LinguaPC value other than 0, 1 or 2 falls back to the German file.
                TmpPath = WorkDirectory & "\Languages\Tedesco.txt"
        End Select

        If Not File.Exists(TmpPath) Then
            MessageBox.Show("The file '" & TmpPath & "' does not exists! ", "File Not Found!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The language files are read with the system ANSI code page, unlike the UTF-8 used for
        ' symbol and debug-list files.
        Dim tmpReader As New StreamReader(TmpPath, System.Text.Encoding.Default)
        Dim tmpLine As String
        Dim tmpId As Integer

        Try
            tmpId = 0
            ' A fresh dictionary is created on each call, so indices always restart at 0.
            ResourcesLang = New Dictionary(Of Integer, String)
            ResourcesLang.Clear()

            While Not tmpReader.EndOfStream
                tmpLine = tmpReader.ReadLine
                If tmpLine.Length > 0 Then
                    ResourcesLang(tmpId) = tmpLine
                    tmpId += 1
                End If
            End While


            With frmMain

                ' Only values 0 to 3 set a flag image; any other value keeps the current image,
                ' even though the file choice above treats it as German.
                Select Case My.Settings.LinguaPC
                    Case 0
                        .tssLabelFlag.Image = My.Resources.ITA
                    Case 1
                        .tssLabelFlag.Image = My.Resources.ING
                    Case 2
                        .tssLabelFlag.Image = My.Resources.POL
                    Case 3
                        .tssLabelFlag.Image = My.Resources.TED
                End Select

                ' The leading "&" makes the next character the item's keyboard access key in
                ' Windows Forms.
                .tsmEditorSimbolico.Text = "&" & ResourcesLang(116)
                .tsmImpostaSimboliciFissi.Text = "&" & ResourcesLang(111)
                .tsmImpostaDataOra.Text = "&" & ResourcesLang(96)
                .tsmModeEth.Text = ResourcesLang(148)
                .tsmShowConfEth.Text = ResourcesLang(149)
                .tsmSetDefault.Text = "&" & ResourcesLang(118)

                .tsmSalvaElencoVarDebug.Text = "&" & ResourcesLang(140)
                .tsmCaricaElencoVarDebug.Text = "&" & ResourcesLang(141)
                .tsmEsci.Text = "&" & ResourcesLang(0)
                .tsmDebug.Text = "&Debug"
                .tsmDebugger.Text = "&" & ResourcesLang(58)
                .tsmMemoria.Text = "&" & ResourcesLang(182)
                .tsmLeggiMemoria.Text = "&" & ResourcesLang(176)
                .tsmScriviMemoria.Text = "&" & ResourcesLang(177)

                .tsmTema.Text = "&" & ResourcesLang(1)
                .tsmTemaOffice2010Blue.Text = "&" & ResourcesLang(2)
                .tsmTemaOffice2010Silver.Text = "&" & ResourcesLang(3)
                .tsmTemaOffice2010Black.Text = "&" & ResourcesLang(4)
                .tsmTemaSparkleOrange.Text = "&" & ResourcesLang(5)
                .tsmTemaSparklePurple.Text = "&" & ResourcesLang(6)
                .tsmTemaSparkleBlue.Text = "&" & ResourcesLang(7)
                .tsmTemaProfessionalSystem.Text = "&" & ResourcesLang(8)
                .tsmTemaProfessionalOffice2003.Text = "&" & ResourcesLang(9)
                .tsmLinguaPC.Text = "&" & ResourcesLang(10)
                .tsmItaliano.Text = "&" & ResourcesLang(11)
                .tsmInglese.Text = "&" & ResourcesLang(12)
                .tsmPolacco.Text = "&" & ResourcesLang(13)
                .tsmTedesco.Text = "&" & ResourcesLang(14)
                .tsmPortaComPc.Text = "&" & ResourcesLang(15)
                .tsmIcone.Text = "&" & ResourcesLang(16)
                .tscIcone.Items.Clear()
                .tscIcone.Items.Add(ResourcesLang(17))
                .tscIcone.Items.Add(ResourcesLang(18))
                ' The combo box has exactly two items, so My.Settings.Icone must be 0 or 1, or the
                ' assignment throws and the catch block reports it.
                .tscIcone.SelectedIndex = My.Settings.Icone
                .tsmOpzioniProgetto.Text = "&" & ResourcesLang(119)
                .tsmHelp.Text = "&" & ResourcesLang(19)
                .tsmInfo.Text = "&" & ResourcesLang(20)
                .tsmOpzioni.Text = "&" & ResourcesLang(21)

                .rbSeriale.Text = ResourcesLang(53)
                .rbRemoto.Text = ResourcesLang(54)
                .dgvDebugger.Columns(0).HeaderText = ResourcesLang(55)
                .dgvDebugger.Columns(1).HeaderText = ResourcesLang(27)
                .dgvDebugger.Columns(2).HeaderText = ResourcesLang(28)
                .dgvDebugger.Columns(3).HeaderText = ResourcesLang(24)
                .dgvDebugger.Columns(4).HeaderText = ResourcesLang(33)
                .dgvDebugger.Columns(5).HeaderText = ResourcesLang(56)
                .dgvDebugger.Columns(6).HeaderText = ResourcesLang(57)
                .btnAggiungiDebug.Text = ResourcesLang(59)
                .btnCancellaDebug.Text = ResourcesLang(60)
                .btnExpand.Text = ResourcesLang(58) & " [F6]"
                .lblVelocitaScrittura.Text = ResourcesLang(71) & " :"
                .chkScriviFileLog.Text = ResourcesLang(49)
                .ToolTipHelp.SetToolTip(.btnAggiungiDebug, ResourcesLang(74) & " [CTRL+MAIUSC+E]")
                .ToolTipHelp.SetToolTip(.btnCancellaDebug, ResourcesLang(75) & " [CTRL+MAIUSC+F]")
                .ToolTipHelp.SetToolTip(.rbDebugON, ResourcesLang(76))
                .ToolTipHelp.SetToolTip(.rbDebugOFF, ResourcesLang(77))
                .ToolTipHelp.SetToolTip(.lblVelocitaScrittura, ResourcesLang(78))
                ' This tooltip shows the configured log file path, not a translated text.
                .ToolTipHelp.SetToolTip(.chkScriviFileLog, My.Settings.PathFileLog)
                .chkDATA.Text = ResourcesLang(72) & " [CTRL+A]"
                .chkALL.Text = ResourcesLang(73) & " [CTRL+B]"
                .btnAggiorna.Text = ResourcesLang(146) & " [ENTER]"
                .lblIniAddr.Text = ResourcesLang(147)
                .lblAddress.Text = ResourcesLang(27) & " PLC :"

                ' The form's own method updates the labels that depend on the connection mode.
                frmMain.AggiornaTestiTrasmissione()


            End With

            ' The reader is closed on both the normal and the error path. On error, the message
            ' uses ResourcesLang(22) as its caption.
            tmpReader.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            tmpReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads an icon through File, which reads the program's backslash paths also under Mono (with
    ''' MONO_IOMAP), where Image.FromFile hands the path to GDI+ unchanged.
    ''' </summary>
    Private Function CaricaIcona(ByVal Percorso As String) As Image
        ' The MemoryStream stays open and tied to the image, because GDI+ needs a stream passed to
        ' Image.FromStream to stay open for the image's lifetime.
        Return Image.FromStream(New MemoryStream(File.ReadAllBytes(Percorso)))
    End Function

    ''' <summary>
    ''' DimIcone 0 selects the 32-pixel set and any other value the 16-pixel set. Each file is
    ''' loaded from WorkDirectory with CaricaIcona.
    ''' </summary>
    Public Sub AggiornaIcone(ByVal DimIcone As Integer)

        ' A missing icon makes File.ReadAllBytes throw. Items assigned before it keep their new
        ' icons, the rest keep their old ones, and a single message is shown.
        Try

            With frmMain

                Dim TmpDirIcone As String = String.Empty

                If DimIcone = 0 Then
                    ' The menu strip's scaling size is set to match the chosen set, so items draw
                    ' at the size of the loaded files.
                    .MenuStripMain.ImageScalingSize = New Drawing.Size(32, 32)
                    TmpDirIcone = "\Resources\Icone_32"
                Else
                    .MenuStripMain.ImageScalingSize = New Drawing.Size(16, 16)
                    TmpDirIcone = "\Resources\Icone_16"
                End If

                .tsmFile.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\File.png")
                .tsmEditorSimbolico.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\EditSimb.png")
                .tsmImpostaSimboliciFissi.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\SimFissi.png")
                .tsmImpostaDataOra.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\DataOra.png")
                .tsmModeEth.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\ModeEth.png")
                .tsmShowConfEth.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\ShowConfEth.png")
                .tsmSetDefault.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\SetDef.png")
                .tsmSalvaElencoVarDebug.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\SaveVarDebug.png")
                .tsmCaricaElencoVarDebug.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\LoadVarDebug.png")
                .tsmEsci.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Esci.png")
                .tsmDebug.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Debug.png")
                .tsmHEX.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\HEX.png")
                .tsmDEC.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\DEC.png")
                .tsmDebugger.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Espandi.png")
                .tsmAccendiSpegniDebug.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Debug.png")
                .tsmDebugGPRS.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\ConfigModem.png")
                .tsmMemoria.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Memory.png")
                .tsmLeggiMemoria.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\LeggiMem.png")
                .tsmScriviMemoria.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\ScriviMem.png")
                .tsmOpzioni.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Opzioni.png")
                .tsmTema.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Temi.png")
                .tsmTemaOffice2010Blue.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Blue.png")
                .tsmTemaOffice2010Silver.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Silver.png")
                .tsmTemaOffice2010Black.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Black.png")
                .tsmTemaSparkleOrange.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\DarkOran.png")
                .tsmTemaSparklePurple.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\DarkPurp.png")
                .tsmTemaSparkleBlue.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\DarkBlue.png")
                .tsmTemaProfessionalSystem.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\System.png")
                .tsmTemaProfessionalOffice2003.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Profes.png")
                .tsmLinguaPC.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\LinguaPC.png")
                .tsmItaliano.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Italiano.png")
                .tsmInglese.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Inglese.png")
                .tsmPolacco.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Polacco.png")
                .tsmTedesco.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Tedesco.png")
                .tsmPortaComPc.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\PortaCOM.png")
                .tsmBaudRate.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\BaudOnl.png")
                .tsmIcone.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Icone.png")
                .tsmOpzioniProgetto.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\OptPrj.png")
                .tsmQuestion.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Help.png")
                .tsmHelp.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Help.png")
                .tsmInfo.Image = CaricaIcona(WorkDirectory & TmpDirIcone & "\Info.png")

            End With

        Catch e As Exception
            MessageBox.Show(e.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid passed as sender from ElencoDebug, one row per entry. Each row holds a
    ''' fixed label, the address, the operand's symbol (empty when the address is not in
    ''' IdOperandi), the type, the size, an empty value cell and a second fixed label. It then
    ''' resizes ValueDATA to the entry count and selects a row. A sender that is not a DataGridView
    ''' raises an exception that the catch block reports.
    ''' </summary>
    Public Sub AggiornaElencoDebug(ByVal sender As Object, ByVal RowToSelect As Integer)

        Try
            Dim dgv As DataGridView
            dgv = CType(sender, DataGridView)
            dgv.Rows.Clear()

            ' With no entries, the grid is left empty, ValueDATA keeps its old size, and no row is
            ' selected.
            If ElencoDebug.Count = 0 Then Exit Sub

            ' Each row gets its values before the rows join the grid: under Mono, filling cells of
            ' rows already in the grid takes time that grows with the square of the count.
            Dim Righe(ElencoDebug.Count - 1) As DataGridViewRow

            For Riga As Integer = 0 To ElencoDebug.Count - 1

                ' Cloning RowTemplate gives each new row the grid's template settings before
                ' CreateCells fills it in column order.
                Righe(Riga) = CType(dgv.RowTemplate.Clone(), DataGridViewRow)
                Righe(Riga).CreateCells(dgv, ResourcesLang(55), ElencoDebug(Riga).Indirizzo,
                    If(IdOperandi.ContainsKey(ElencoDebug(Riga).Indirizzo), ElencoOperandi(IdOperandi(ElencoDebug(Riga).Indirizzo)).Simbolico, String.Empty),
                    ElencoDebug(Riga).Tipo, ElencoDebug(Riga).Dimensione, Nothing, ResourcesLang(82))
            Next
            dgv.Rows.AddRange(Righe)

            ' Resizing to 0 first discards every old value. Array.Resize alone would keep the
            ' existing elements, so stale readings would stay on rows whose address changed.
            Array.Resize(ValueDATA, 0)
            Array.Resize(ValueDATA, ElencoDebug.Count)

            ' A requested row that is negative, past the end or equal to RowCount - 1 selects the
            ' last row instead. For example, RowToSelect -1, as CurrentCellAddress.Y gives when no
            ' cell is current, selects the last row.
            If RowToSelect >= 0 And RowToSelect < dgv.RowCount - 1 Then
                dgv.Rows(RowToSelect).Selected = True
                dgv.Item(0, RowToSelect).Selected = True
            Else
                dgv.Rows(dgv.RowCount - 1).Selected = True
                dgv.Item(0, dgv.RowCount - 1).Selected = True
            End If

        Catch err As Exception
            MessageBox.Show(err.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the three status-strip labels from the settings. The connection label shows either
    ''' the 1-based COM port (PortaComPC 0 shows "COM 1") or the dotted IP address and port. Theme
    ''' numbers 0 to 6 map to strings 2 to 8 and anything else to string 9, the same indices
    ''' AggiornaLingua puts on the theme menu items.
    ''' </summary>
    Public Sub AggiornaStatusStripMain()

        Try
            With frmMain
                If .rbSeriale.Checked Then
                    .tssLabelCOM.Text = ResourcesLang(53) & " > " & ResourcesLang(15) & " : COM " & (My.Settings.PortaComPC + 1)
                    .tssLabelCOM.Image = My.Resources.Porta_COM
                Else
                    .tssLabelCOM.Text = ResourcesLang(104) & " : " & My.Settings.IP_Addr_0 & "." & My.Settings.IP_Addr_1 & "." & My.Settings.IP_Addr_2 & "." & My.Settings.IP_Addr_3 & " : " & My.Settings.IP_Port
                    .tssLabelCOM.Image = My.Resources.Remote
                End If
                .tssLabelIcone.Text = ResourcesLang(16) & " : " & If(My.Settings.Icone = 0, ResourcesLang(17), ResourcesLang(18))
                Select Case My.Settings.Tema
                    Case 0
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(2)
                    Case 1
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(3)
                    Case 2
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(4)
                    Case 3
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(5)
                    Case 4
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(6)
                    Case 5
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(7)
                    Case 6
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(8)
                    Case Else
                        .tssLabelStato.Text = ResourcesLang(1) & " : " & ResourcesLang(9)
                End Select
            End With
        Catch err As Exception
            MessageBox.Show(err.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Turns the baud-rate setting index into its text: 0 gives 9600, 1 gives 19200, 2 gives 38400,
    ''' 4 gives 230400 and 5 gives 460800, while 3 and any unlisted value give 115200. Invia_DataOra
    ''' agrees for 0 to 5 but sends unlisted values at 19200.
    ''' </summary>
    Public Function SelectBaudRate() As String

        Dim ValBaudRate As String

        Select Case My.Settings.BaudRate
            Case 0
                ValBaudRate = "9600"
            Case 1
                ValBaudRate = "19200"
            Case 2
                ValBaudRate = "38400"
            Case 4
                ValBaudRate = "230400"
            Case 5
                ValBaudRate = "460800"
            Case Else
                ValBaudRate = "115200"
        End Select

        Return ValBaudRate

    End Function

    ''' <summary>
    ''' Replaces ComRS232 with a new, unopened port set to 8 data bits, no parity, one stop bit, no
    ''' handshake, DTR and RTS low, and a 1-second write timeout. Opening it is left to the caller.
    ''' DatiCOM receives a summary such as "COM3 : 19200 , None , 8 , One".
    ''' </summary>
    Public Sub SettingPort(ByVal SetBaud As Int32)

        ' A port left open by the caller is closed before it is replaced, so the new one can open.
        If ComRS232 IsNot Nothing AndAlso ComRS232.IsOpen Then ComRS232.Close()
        ComRS232 = New SerialPort

        ComRS232.PortName = "COM" & (My.Settings.PortaComPC + 1).ToString
        ComRS232.BaudRate = SetBaud
        ComRS232.Parity = Parity.None
        ComRS232.Handshake = Handshake.None
        ComRS232.WriteTimeout = 1000
        ComRS232.DataBits = 8
        ComRS232.StopBits = StopBits.One
        ComRS232.DtrEnable = False
        ComRS232.RtsEnable = False

        DatiCOM = ComRS232.PortName & " : " & ComRS232.BaudRate.ToString & " , " & ComRS232.Parity.ToString & " , " & ComRS232.DataBits.ToString & " , " & ComRS232.StopBits.ToString

    End Sub

    ''' <summary>
    ''' Asks for confirmation and then writes the PC's date and time to the controller over the
    ''' serial port. The debugger is stopped first and restarted at the end if it was running.
    ''' Models 1 to 4 receive seven separate "D" writes of one value each; every other model
    ''' receives a single "O" command carrying the whole date and time.
    ''' </summary>
    Public Sub Invia_DataOra()

        ' The debugger state is captured before it is switched off, so the Finally block knows
        ' whether to turn it back on.
        Dim FlgDebug_ON As Boolean = FlgStartDebug

        Dim StrAddrPLC As String
        Dim StrDayThis As String
        Dim StrCommand As String
        Dim StrDateTime As String
        Dim SetBaud As Integer
        Dim FlgWriteOK As Boolean
        Dim i As Integer
        Dim tmpDataOra As DateTime

        If FlgStartDebug Then

            frmMain.SpegniDebugger()
            ' A half-second pause follows the stop before the serial port is reconfigured and
            ' opened here.
            Thread.Sleep(500)

        End If

        If MessageBox.Show(ResourcesLang(95), ResourcesLang(96), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Try
                frmWait.Show()
                frmWait.lblMessaggio.Text = ResourcesLang(96)
                frmWait.Refresh()
                frmWait.BringToFront()

                ' The baud rate follows the same index table as SelectBaudRate for values 0 to 5,
                ' but any value outside that range falls back to 19200 here.
                Select Case My.Settings.BaudRate
                    Case 0
                        SetBaud = 9600
                    Case 2
                        SetBaud = 38400
                    Case 3
                        SetBaud = 115200
                    Case 4
                        SetBaud = 230400
                    Case 5
                        SetBaud = 460800
                    Case Else
                        SetBaud = 19200
                End Select

                SettingPort(SetBaud)
                ComRS232.Open()


                If My.Settings.Plc = 4 Or My.Settings.Plc = 3 Or My.Settings.Plc = 2 Or My.Settings.Plc = 1 Then
                    i = 0
                    Do
                        FlgWriteOK = False
                        StrDayThis = String.Empty
                        frmWait.lblInfo.Text = ResourcesLang(112) & " " & i.ToString & " / 6"
                        frmWait.Refresh()
                        ' Step i selects the value: 0 the day, 1 a constant 0, 2 the month, 3 the
                        ' year, 4 the hour, 5 the minute and 6 the second. Each is written in
                        ' lowercase hex, so hour 14 becomes "e" and then "000e" after padding.
                        Select Case i
                            Case 0
                                tmpDataOra = Date.Today
                                StrDayThis = Convert.ToString(tmpDataOra.Day, 16)
                            Case 1
                                StrDayThis = "0"
                            Case 2
                                tmpDataOra = Date.Today
                                StrDayThis = Convert.ToString(tmpDataOra.Month, 16)
                            Case 3
                                tmpDataOra = Date.Today
                                StrDayThis = Convert.ToString(tmpDataOra.Year, 16)
                            Case 4
                                tmpDataOra = Date.Now
                                StrDayThis = Convert.ToString(tmpDataOra.Hour, 16)
                            Case 5
                                tmpDataOra = Date.Now
                                StrDayThis = Convert.ToString(tmpDataOra.Minute, 16)
                            Case 6
                                tmpDataOra = Date.Now
                                StrDayThis = Convert.ToString(tmpDataOra.Second, 16)
                        End Select
                        StrDayThis = StrDayThis.PadLeft(4, "0")
                        StrAddrPLC = Hex$(My.Settings.AddrPLC).PadLeft(2, "0")
                        ' The body is the 2-digit hex controller address, "D", the 4-digit hex
                        ' target 31 + i ("001F" for i = 0 up to "0025" for i = 6), the 4-digit
                        ' value and an EOT character (code 4).
                        StrCommand = StrAddrPLC & "D" & Hex$(31 + i).PadLeft(4, "0") & StrDayThis & Convert.ToChar(4)
                        ' STX (code 2) and ETX (code 3) wrap the body, and the checksum is
                        ' computed over the body including its EOT.
                        StrCommand = Convert.ToChar(2) & StrCommand & CalcolaCheck(StrCommand) & Convert.ToChar(3)

                        ComRS232.DiscardInBuffer()
                        ComRS232.ReadTimeout = 1500
                        ComRS232.Write(StrCommand)

                        ' A write counts as accepted if the reply, read for up to 1.5 s until ETX,
                        ' contains ACK (code 6) or the text "RTC config".
                        Risposta = AttesaRS232Stringa(Convert.ToChar(3), True, 1500)

                        If Risposta.Contains(Convert.ToChar(6)) Or Risposta.Contains("RTC config") Then
                            Risposta = "Write OK"
                            FlgWriteOK = True
                        Else
                            Risposta = "Write Error"
                            FlgWriteOK = False
                            ' The first refused write ends the sequence, so the later values are
                            ' not sent and the error message is shown.
                            Exit Do
                        End If
                        ' Writes are spaced 800 ms apart, with no pause after the last one.
                        If i < 6 Then Thread.Sleep(800)
                        i += 1
                    Loop Until i > 6

                    If FlgWriteOK Then
                        MessageBox.Show(ResourcesLang(97), ResourcesLang(96), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ResourcesLang(98), ResourcesLang(96), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Else

                    ' Models outside 1 to 4 get one frame: address, "O", weekday digit, then day,
                    ' month, year, hour, minute and second in decimal.
                    StrAddrPLC = Hex$(My.Settings.AddrPLC).PadLeft(2, "0")
                    StrDateTime = StrAddrPLC & "O"
                    tmpDataOra = Date.Today
                    If tmpDataOra.DayOfWeek = DayOfWeek.Sunday Then
                        StrDateTime = StrDateTime & "6"
                    Else
                        ' DayOfWeek counts Sunday as 0, so Monday becomes 0 and Saturday 5, while
                        ' Sunday is set to 6 above. The subtraction binds tighter than "&", so the
                        ' digit itself is appended.
                        StrDateTime = StrDateTime & CInt(tmpDataOra.DayOfWeek) - 1
                    End If

                    tmpDataOra = Date.Today
                    i = tmpDataOra.Day
                    StrDateTime = StrDateTime & i.ToString.PadLeft(2, "0")
                    tmpDataOra = Date.Today

                    i = tmpDataOra.Month
                    StrDateTime = StrDateTime & i.ToString.PadLeft(2, "0")
                    tmpDataOra = Date.Today

                    ' The year is appended without padding, while every other field is padded to
                    ' two digits.
                    StrDateTime = StrDateTime & tmpDataOra.Year
                    tmpDataOra = Date.Now
                    i = tmpDataOra.Hour
                    StrDateTime = StrDateTime & i.ToString.PadLeft(2, "0")
                    tmpDataOra = Date.Now
                    i = tmpDataOra.Minute
                    StrDateTime = StrDateTime & i.ToString.PadLeft(2, "0")
                    tmpDataOra = Date.Now
                    i = tmpDataOra.Second
                    StrDateTime = StrDateTime & i.ToString.PadLeft(2, "0")
                    ' Unlike the "D" frames, this checksum covers only the body, with no EOT.
                    StrCommand = Convert.ToChar(2) & StrDateTime & CalcolaCheck(StrDateTime) & Convert.ToChar(3)

                    ' Success requires the exact sequence STX, ACK, "06", ETX somewhere in the
                    ' reply that SendString collects up to the first ETX.
                    If SendString(StrCommand).Contains(Convert.ToChar(2) & Convert.ToChar(6) & "06" & Convert.ToChar(3)) Then
                        MessageBox.Show(ResourcesLang(97), ResourcesLang(96), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(ResourcesLang(98), ResourcesLang(96), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If

            Catch e As Exception
                MessageBox.Show(e.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

                ' The port is closed and released on every path, so later code finds ComRS232 as
                ' Nothing. The debugger is restarted through frmDebug, although it was stopped
                ' through frmMain.
                If Not ComRS232 Is Nothing Then
                    ComRS232.Close()
                    ComRS232 = Nothing
                End If

                If frmWait.Visible Then
                    frmWait.Close()
                End If

                If FlgDebug_ON Then
                    frmDebug.AccendiDebugger()
                End If

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Sends StrCommand and returns every byte received up to and including the first ETX. The 1000 ms
    ''' ReadTimeout applies to each byte, so a silent controller raises TimeoutException to the
    ''' caller.
    ''' </summary>
    Public Function SendString(ByVal StrCommand As String) As String

        Dim MyChar As Integer
        Dim Risp As String = String.Empty


        ' The port is opened only if it is closed; ComRS232 itself must already exist.
        If ComRS232.IsOpen = False Then

            ComRS232.Open()

        End If

        ' Bytes left from an earlier exchange are dropped, so the reply starts with this command's
        ' answer.
        ComRS232.DiscardInBuffer()
        ComRS232.ReadTimeout = 1000
        ComRS232.Write(StrCommand)

        Do
            MyChar = ComRS232.ReadByte
            ' Each received byte becomes the character with that code, so the reply can be
            ' searched for control characters such as ACK.
            Risp = Risp & Convert.ToChar(MyChar)
        Loop While MyChar <> 3

        Return Risp

    End Function

    ''' <summary>
    ''' Returns the sum of the character codes modulo 256 as two uppercase hex digits. For example,
    ''' "01O" gives 48 + 49 + 79 = 176, which is "B0". An input of 0 or 1 character always returns
    ''' "00".
    ''' </summary>
    Public Function CalcolaCheck(ByVal LineCheck As String) As String

        Dim Check As Int32 = 0
        Dim StrCheck As String

        If LineCheck.Length > 1 Then

            For i As Int32 = 0 To LineCheck.Length - 1
                ' Asc uses the system ANSI code page, so characters above 127 add their code-page
                ' value.
                Check += Asc(LineCheck.Substring(i, 1))
            Next

            Check = (Check Mod 256)
            StrCheck = Convert.ToString(Check, 16)
            StrCheck = StrCheck.PadLeft(2, "0")
            Return StrCheck.ToUpper

        Else
            Return "00"
        End If

    End Function

    ''' <summary>
    ''' Polls the serial port with ReadExisting in a tight loop until the text contains CheckRisp or
    ''' TimeOutAttesa milliseconds have passed, and returns whatever arrived. On timeout that may be
    ''' a partial or empty reply, so callers must check its content. The port is read at least once
    ''' even with a zero timeout.
    ''' </summary>
    Public Function AttesaRS232Stringa(ByVal CheckRisp As String, ByVal FlgMessage As Boolean, ByVal TimeOutAttesa As Integer) As String

        Dim Risp As String = String.Empty
        Dim StartTime As Long = Now.Ticks

        Try

            ' The encoding is set before reading so that ReadExisting decodes bytes with the
            ' system ANSI code page.
            ComRS232.Encoding = Encoding.Default

            Do
                Risp = Risp & ComRS232.ReadExisting
                ' FlgAnnulla is polled on every pass, so setting it elsewhere aborts the wait.
                If FlgAnnulla Then Throw New ApplicationException(ResourcesLang(99))
            Loop Until Now.Ticks - StartTime >= TimeOutAttesa * 10000 Or Risp.Contains(CheckRisp)

        Catch E As Exception
            ' With FlgMessage set, an exception or a cancel replaces the partial reply with the
            ' exception text; otherwise the partial reply is returned.
            If FlgMessage Then
                Risp = E.Message
            End If
        End Try

        Return Risp

    End Function

    ''' <summary>
    ''' Works like AttesaRS232Stringa but reads from the TCP ServerStream, and it can also show
    ''' progress in LabelStato. During the first second the label shows Messagge as is; after that
    ''' it gets "... n sec." appended unless the message already contains "...". An empty Messagge
    ''' leaves LabelStato unchanged.
    ''' </summary>
    Public Function AttesaStringaRemoto(ByVal CheckRisp As String, ByVal FlgMessage As Boolean, ByVal TimeOutAttesa As Integer, ByVal Messagge As String) As String

        Dim Risp As String = String.Empty
        Dim StartTime As Long = Now.Ticks

        ' The 10-second read timeout covers each ReadByte, but bytes are read only while
        ' DataAvailable reports data, so the loop's own TimeOutAttesa is what ends the wait.
        ServerStream.ReadTimeout = 10000

        Try
            Do

                If Messagge <> String.Empty Then
                    If (Now.Ticks - StartTime) \ 10000000 = 0 Then
                        LabelStato = Messagge
                    Else
                        LabelStato = Messagge & If(Not Messagge.Contains("..."), "... " & ((Now.Ticks - StartTime) \ 10000000).ToString & " sec.", String.Empty)
                    End If
                End If

                While ServerStream.DataAvailable
                    ' Each byte is turned into one character by its code, with no text decoding.
                    Risp = Risp & Convert.ToChar(ServerStream.ReadByte)
                End While


            Loop Until Now.Ticks - StartTime >= TimeOutAttesa * 10000 Or Risp.Contains(CheckRisp)


        Catch E As Exception
            If FlgMessage Then
                Risp = E.Message
            End If
        End Try

        Return Risp

    End Function

    ''' <summary>
    ''' Drives RTS high for 300 ms, drops DTR, waits 200 ms, drops RTS and then closes and releases
    ''' the port. Every exception is discarded; if one occurs before the last step, ComRS232 keeps
    ''' its reference.
    ''' </summary>
    Public Sub Termina()

        Try

            If Not ComRS232 Is Nothing Then

                ' RTS can be set directly only while no hardware handshake is active, so the
                ' handshake is turned off first.
                ComRS232.Handshake = Handshake.None
                ComRS232.RtsEnable = True
                Thread.Sleep(300)
                ComRS232.DtrEnable = False
                Thread.Sleep(200)
                ComRS232.RtsEnable = False
                ComRS232.Close()
                ComRS232 = Nothing

            End If

        Catch E As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Closes the port if it is open and always leaves ComRS232 as Nothing. A port that is already
    ''' Nothing makes IsOpen throw, and that exception is discarded.
    ''' </summary>
    Public Sub ChiudiCom()

        Try
            If ComRS232.IsOpen Then ComRS232.Close()
        Catch e As Exception

        End Try
        ComRS232 = Nothing

    End Sub

    ''' <summary>
    ''' Opens a new TCP connection to the address built from the four IP-octet settings and the port
    ''' setting, and stores the stream in ServerStream for AttesaStringaRemoto. Connect blocks until
    ''' it succeeds or throws, and the exception goes to the caller. When FlgShowWait is set, the
    ''' wait form shows the target while connecting.
    ''' </summary>
    Public Sub ConnessioneRemota(ByVal FlgShowWait As Boolean)

        ClientSocket = New TcpClient

        ServerAddress = My.Settings.IP_Addr_0 & "." & My.Settings.IP_Addr_1 & "." & My.Settings.IP_Addr_2 & "." & My.Settings.IP_Addr_3
        PortNumber = CInt(My.Settings.IP_Port)

        If FlgShowWait Then
            frmWait.Show()
            frmWait.lblMessaggio.Text = ResourcesLang(101) & "  " & ServerAddress & " : " & PortNumber
            frmWait.Refresh()
            frmWait.BringToFront()
        End If

        ClientSocket.Connect(ServerAddress, PortNumber)
        ServerStream = ClientSocket.GetStream()

        ' The wait form is disposed after a successful connect, whether or not it was shown.
        frmWait.Dispose()

    End Sub

    ''' <summary>
    ''' Sends a command over the already open serial port and waits up to 1 s for CheckRisp. Errors
    ''' come back as the reply text instead of being thrown, so callers must check the content. With
    ''' FlgOnlyCommand, StrCommand is sent exactly as given.
    ''' </summary>
    Public Function Ker_Command(ByVal StrCommand As String, ByVal FlgOnlyCommand As Boolean, ByVal CheckRisp As String) As String

        Dim RispStr As String = String.Empty
        Dim StrCommandToWrite As String
        Dim StrAddrPLC As String

        Try

            StrAddrPLC = Hex$(My.Settings.AddrPLC).PadLeft(2, "0")

            If FlgOnlyCommand Then
                StrCommandToWrite = StrCommand
            Else
                ' The frame holds the real controller address, but the checksum is computed as if
                ' the address were "00". For example, AddrPLC 5 and "R0010" send STX, "05R0010",
                ' the checksum of "00R0010" (371 mod 256 = 115, so "73") and ETX.
                StrCommandToWrite = Convert.ToChar(2) & StrAddrPLC & StrCommand & CalcolaCheck("00" & StrCommand) & Convert.ToChar(3)
            End If

            ' Stale input is dropped before writing, so the wait sees only this command's reply.
            ComRS232.DiscardInBuffer()
            ComRS232.ReadTimeout = 1000
            ComRS232.Write(StrCommandToWrite)

            RispStr = AttesaRS232Stringa(CheckRisp, True, 1000)


        Catch e As Exception
            RispStr = e.Message
        End Try

        Return RispStr

    End Function

    ''' <summary>
    ''' Rebuilds the operand table for the current model: ElencoOperandi in a fixed order,
    ''' IdOperandi mapping each address to its position, and IdSimbolico mapping each position to an
    ''' uppercase symbol, initially empty. The order is DATA, FLAG, SYS, KEY, LED and BLINK
    ''' interleaved, INP, OUT, TIM and TIMER interleaved, CNT and COUNTER interleaved, FRZ, RTF and
    ''' NVDATA. For example, on model 0 the 2048 DATA entries take indices 0 to 2047 and FLAG_00 is
    ''' 2048. All earlier symbols and bit groups are discarded before the fixed symbols are loaded.
    ''' </summary>
    Public Sub InizializzaOperandi()

        Dim IndexId As Integer = 0
        Dim Indice As String = String.Empty
        IndexId = 0

        ElencoOperandi = New List(Of StrutturaOperandi)
        ElencoOperandi.Clear()

        ElencoBIT_DATA = New System.Collections.Generic.Dictionary(Of String, System.Collections.Generic.List(Of StrutturaOperandi))
        ElencoBIT_DATA.Clear()

        IdOperandi = New System.Collections.Generic.Dictionary(Of String, Integer)
        IdSimbolico = New System.Collections.Generic.Dictionary(Of Integer, String)

        ' Model 0 writes addresses as "DATA_05", every other model as "DATA.05". Every key built
        ' below, and each later lookup, depends on this separator.
        Separatore = If(My.Settings.Plc = 0, "_", ".")

        If My.Settings.Plc = 0 Then

            '_DATA = 2048
            '_FLAG = 256
            '_SYS = 123
            '_TIM = 64
            '_COUNTER = 32
            '_FRZ = _TIM
            '_NVDATA = 0
            '_RETENTIVE FLAG = 0

            NumDATA = 2048
            NumFLAG = 256
            NumSYS = 123
            NumCNT = 32
            NumTIM = 64
            NumNVDATA = 0
            NumRTF = 0

        ElseIf My.Settings.Plc = 1 Then

            '_DATA = 2048
            '_FLAG = 256
            '_SYS = 123
            '_TIM = 32
            '_COUNTER = 32
            '_FRZ = _TIM
            '_NVDATA = 0
            '_RETENTIVE FLAG = 0

            NumDATA = 2048
            NumFLAG = 256
            NumSYS = 123
            NumCNT = 32
            NumTIM = 32
            NumNVDATA = 0
            NumRTF = 0

        ElseIf My.Settings.Plc = 2 Then

            '_DATA = 1024
            '_FLAG = 256
            '_SYS = 123
            '_TIM = 32
            '_COUNTER = 32
            '_FRZ = _TIM
            '_NVDATA = 0
            '_RETENTIVE FLAG = 0

            NumDATA = 1024
            NumFLAG = 256
            NumSYS = 123
            NumCNT = 32
            NumTIM = 32
            NumNVDATA = 0
            NumRTF = 0

        ElseIf My.Settings.Plc = 3 Then

            '_DATA = 12288
            '_FLAG = 2048
            '_SYS = 196
            '_TIM = 256
            '_COUNTER = 256
            '_FRZ = _TIM
            '_NVDATA = 0
            '_RETENTIVE FLAG = 1536

            NumDATA = 12288
            NumFLAG = 2048
            NumSYS = 196
            NumCNT = 256
            NumTIM = 256
            NumNVDATA = 0
            NumRTF = 1536

        Else

            '_DATA = 8192
            '_FLAG = 2048
            '_SYS = 248
            '_TIM = 256
            '_COUNTER = 256
            '_FRZ = _TIM
            '_NVDATA = 2048
            '_RETENTIVE FLAG = 1536

            If My.Settings.NumDATA1024 Then
                ' The NumDATA1024 setting limits this model's DATA area to 1024 entries.
                NumDATA = 1024
            Else
                NumDATA = 8192
            End If
            NumFLAG = 2048
            NumSYS = 248
            NumCNT = 256
            NumTIM = 256
            NumNVDATA = 2048
            NumRTF = 1536

        End If

        ' These counts are the same for every model.
        NumINP = 16
        NumOUT = 16
        NumKEY = 32
        NumLED = 16

        NumExpINP = 0
        NumExpOUT = 0
        ' The freeze area always has as many entries as the timer area.
        NumFRZ = NumTIM

        'Riempimento degli array degli operandi

        'DATA

        For i As Integer = 0 To NumDATA - 1
            ' Only numbers below 10 are zero-padded, so addresses read "DATA.05", "DATA.10" and
            ' "DATA.123". Any lookup key must follow the same form.
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "DATA" & Separatore & Indice
            IdOperandi.Add("DATA" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'FLAG

        For i As Integer = 0 To NumFLAG - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "FLAG" & Separatore & Indice
            IdOperandi.Add("FLAG" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'SYS

        For i As Integer = 0 To NumSYS - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "SYS" & Separatore & Indice
            IdOperandi.Add("SYS" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'KEY

        For i As Integer = 1 To NumKEY
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "KEY" & Separatore & i.ToString.PadLeft(2, "0")
            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = String.Empty
            IdOperandi.Add("KEY" & Separatore & i.ToString.PadLeft(2, "0"), IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'LED

        For i As Integer = 1 To NumLED
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "LED" & Separatore & i.ToString.PadLeft(2, "0")
            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = String.Empty
            IdOperandi.Add("LED" & Separatore & i.ToString.PadLeft(2, "0"), IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
            ' Each LED is followed by the BLINK with the same number, so LED.01 sits at index k
            ' and BLINK.01 at k + 1.
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "BLINK" & Separatore & i.ToString.PadLeft(2, "0")
            ElencoOperandi(ElencoOperandi.Count - 1).Simbolico = String.Empty
            IdOperandi.Add("BLINK" & Separatore & i.ToString.PadLeft(2, "0"), IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'INPUT

        For i As Integer = 0 To NumINP - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "INP" & Separatore & Indice
            IdOperandi.Add("INP" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'OUTPUT

        For i As Integer = 0 To NumOUT - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "OUT" & Separatore & Indice
            IdOperandi.Add("OUT" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'TIMER

        For i As Integer = 0 To NumTIM - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "TIM" & Separatore & Indice
            IdOperandi.Add("TIM" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
            ' TIM and TIMER entries alternate, one pair per timer number; CNT and COUNTER below
            ' follow the same pattern.
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "TIMER" & Separatore & Indice
            IdOperandi.Add("TIMER" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'COUNTER

        For i As Integer = 0 To NumCNT - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "CNT" & Separatore & Indice
            IdOperandi.Add("CNT" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "COUNTER" & Separatore & Indice
            IdOperandi.Add("COUNTER" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1


        Next

        'FREEZE

        For i As Integer = 0 To NumFRZ - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "FRZ" & Separatore & Indice
            IdOperandi.Add("FRZ" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'RETENTIVE FLAG

        For i As Integer = 0 To NumRTF - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "RTF" & Separatore & Indice
            IdOperandi.Add("RTF" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        'NVDATA

        For i As Integer = 0 To NumNVDATA - 1
            Indice = If(i < 10, "0" & i.ToString, i.ToString)
            ElencoOperandi.Add(New StrutturaOperandi)
            ElencoOperandi(ElencoOperandi.Count - 1).Indirizzo = "NVDATA" & Separatore & Indice
            IdOperandi.Add("NVDATA" & Separatore & Indice, IndexId)
            IdSimbolico.Add(IndexId, String.Empty)
            IndexId += 1
        Next

        ' The fixed symbols are applied last, because they are looked up through the IdOperandi
        ' map built above.
        ImpostaSimboliciFissi()

    End Sub

    ''' <summary>
    ''' Takes a snapshot of every operand's address, symbol and comment into new entries in
    ''' SaveElencoOperandi, at the same positions as in ElencoOperandi, and clears the change flag.
    ''' </summary>
    Public Sub SalvaSimboliciAttuali()

        SaveElencoOperandi = New List(Of StrutturaOperandi)
        SaveElencoOperandi.Clear()

        For i As Integer = 0 To ElencoOperandi.Count - 1

            SaveElencoOperandi.Add(New StrutturaOperandi)
            SaveElencoOperandi(i).Indirizzo = ElencoOperandi(i).Indirizzo
            SaveElencoOperandi(i).Simbolico = ElencoOperandi(i).Simbolico
            SaveElencoOperandi(i).Commento = ElencoOperandi(i).Commento
        Next

        FlgChangeSimb = False

    End Sub

    ''' <summary>
    ''' Empties every symbol and comment; the uppercase copies in IdSimbolico stay as they are.
    ''' </summary>
    Public Sub PulisciSimboliciCommenti()

        For i As Integer = 0 To ElencoOperandi.Count - 1
            ElencoOperandi(i).Simbolico = String.Empty
            ElencoOperandi(i).Commento = String.Empty
        Next

    End Sub

    ''' <summary>
    ''' Does nothing while the symbol block setting is on. Otherwise it briefly shows the wait form,
    ''' clears the change flag and redraws the main debugger grid, keeping the current row selected.
    ''' </summary>
    Public Sub AggiornaSimbolici()

        If My.Settings.Flg_Block_Simb Then Exit Sub

        frmWait.Show()
        frmWait.Refresh()

        frmWait.Dispose()

        FlgChangeSimb = False

        AggiornaElencoDebug(frmMain.dgvDebugger, frmMain.dgvDebugger.CurrentCellAddress.Y)

    End Sub

    ''' <summary>
    ''' Applies the fixed symbols for the current language and model. The file is read as UTF-8 and
    ''' searched for the section header of the model. Each "address=symbol" line after the header is
    ''' applied until the first empty line or the end of the file. FlgOK reports success. An address
    ''' that is not in IdOperandi, or a line without '=', throws; the catch block shows the error,
    ''' sets FlgOK to False and keeps the symbols already applied.
    ''' </summary>
    Public Sub ImpostaSimboliciFissi()

        Dim tmpPath As String

        Select Case My.Settings.LinguaPC
            Case 0
                tmpPath = WorkDirectory & "\Languages\Simb_Fissi_ITA.txt"
            Case 1
                tmpPath = WorkDirectory & "\Languages\Simb_Fissi_ING.txt"
            Case 2
                tmpPath = WorkDirectory & "\Languages\Simb_Fissi_POL.txt"
            Case Else
                tmpPath = WorkDirectory & "\Languages\Simb_Fissi_TED.txt"
        End Select


        If Not File.Exists(tmpPath) Then
            MessageBox.Show(ResourcesLang(113) & tmpPath & " " & ResourcesLang(114), ResourcesLang(115), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FlgOK = False
            Exit Sub
        End If

        Dim tmpReader As New StreamReader(tmpPath, System.Text.Encoding.UTF8)
        Dim tmpLine As String
        Dim SearchSubZone As Boolean
        Dim StrSubZone As String = String.Empty
        Dim PosChar As Integer

        Try

            SearchSubZone = False

            If My.Settings.Plc = 4 Then
                StrSubZone = "[CPU_ARM]"
            ElseIf My.Settings.Plc = 3 Then
                StrSubZone = "[CAN_OPEN]"
            ElseIf My.Settings.Plc = 2 Then
                StrSubZone = "[36109]"
            ElseIf My.Settings.Plc = 1 Then
                StrSubZone = "[VERSIONE_D]"
            Else
                StrSubZone = "[STANDARD]"
            End If

            While Not tmpReader.EndOfStream
                tmpLine = tmpReader.ReadLine
                If SearchSubZone Then
                    If tmpLine.Length > 0 Then
                        PosChar = tmpLine.IndexOf("=")
                        ' Fixed symbols are stored at full length, without the 12-character limit
                        ' used when loading a file.
                        ElencoOperandi(IdOperandi(tmpLine.Substring(0, PosChar))).Simbolico = tmpLine.Substring(PosChar + 1)
                        IdSimbolico(IdOperandi(tmpLine.Substring(0, PosChar))) = tmpLine.Substring(PosChar + 1).ToUpper

                        ' On model 4, DATA.173 also receives a fixed comment.
                        If My.Settings.Plc = 4 AndAlso tmpLine.Substring(0, PosChar) = "DATA.173" Then
                            ElencoOperandi(IdOperandi(tmpLine.Substring(0, PosChar))).Commento = "1=QUAD;2=RADICEx1000;4=SINx1000;8=COSx1000"
                        End If
                    Else
                        Exit While
                    End If
                End If

                ' The header check runs after the line is processed, so the header line itself is
                ' never parsed as a symbol.
                If tmpLine = StrSubZone Then SearchSubZone = True

            End While


            tmpReader.Close()
            FlgOK = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
            tmpReader.Close()
            FlgOK = False
        End Try

    End Sub

    ''' <summary>
    ''' Returns False when an operand at a different address already has exactly the same symbol;
    ''' the comparison is case-sensitive. An empty symbol always passes. StrIndirizzo is passed
    ''' ByRef but never changed.
    ''' </summary>
    Public Function CheckSimbolico(ByVal StrSimbolico As String, ByRef StrIndirizzo As String) As Boolean

        CheckSimbolico = True

        For i As Integer = 0 To ElencoOperandi.Count - 1
            If (StrSimbolico <> String.Empty And ElencoOperandi(i).Simbolico = StrSimbolico) And (StrIndirizzo <> ElencoOperandi(i).Indirizzo) Then

                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Converts an address into the numeric identifier used for it, returned as text. DATA, EEPROM
    ''' and FLASH return their number as is. TIMER and COUNTER add it to their base. SYS, RTF, FLAG,
    ''' INP and OUT add number \ 16 to their base, one identifier per 16 items. For example,
    ''' "FLAG.35" gives FLAG_ADDR + 2. Unknown prefixes, and addresses without the separator, give
    ''' "0".
    ''' </summary>
    Public Function CheckIdVarFromAddress(ByVal Index_Var As String) As String

        ' Assigning to the function name sets the result returned when no branch below returns.
        CheckIdVarFromAddress = "0"

        If Index_Var = "INPUT" Then

            Return INP_ADDR.ToString

        ElseIf Index_Var = "OUTPUT" Then

            Return OUT_ADDR.ToString

        ElseIf Index_Var.Length > 4 AndAlso Index_Var.Substring(0, 4) = "FLAG" AndAlso Index_Var.IndexOf("..") > 0 Then

            ' A bit range such as "FLAG.32..47" uses its first number. The text starts after the
            ' 5-character "FLAG" plus separator, so Substring(5, 7 - 5) gives "32", and 32 \ 16 =
            ' 2 gives FLAG_ADDR + 2.
            Dim PosTrattini As Integer = Index_Var.IndexOf("..")
            Return (FLAG_ADDR + CInt(Index_Var.Substring(5, PosTrattini - 5)) \ 16).ToString

        ElseIf Index_Var.IndexOf(Separatore) >= 0 Then

            Dim tmpIndex As Integer
            ' FLASH addresses are written as hex digits by AggiornaIndirizziEEpromFlash, so they
            ' skip the decimal CInt conversion.
            If Index_Var.Substring(0, Index_Var.IndexOf(Separatore)) = "FLASH" Then
                tmpIndex = 0
            Else
                tmpIndex = CInt(Index_Var.Substring(Index_Var.IndexOf(Separatore) + 1)) \ 16
            End If

            Select Case Index_Var.Substring(0, Index_Var.IndexOf(Separatore))

                Case "DATA", "EEPROM", "FLASH"
                    Return Index_Var.Substring(Index_Var.IndexOf(Separatore) + 1)
                Case "TIMER"
                    Return (CInt(Index_Var.Substring(Index_Var.IndexOf(Separatore) + 1)) + TIM_ADDR).ToString
                Case "COUNTER"
                    Return (CInt(Index_Var.Substring(Index_Var.IndexOf(Separatore) + 1)) + CNT_ADDR).ToString
                Case "SYS"
                    Return (SYS_ADDR + tmpIndex).ToString
                Case "RTF"
                    ' The RTF area always uses base 4000, not a variable like the other areas.
                    Return (4000 + tmpIndex).ToString
                Case "FLAG"
                    Return (FLAG_ADDR + tmpIndex).ToString
                Case "INP"
                    Return (INP_ADDR + tmpIndex).ToString
                Case "OUT"
                    Return (OUT_ADDR + tmpIndex).ToString
                Case Else
                    Return "0"

            End Select
        End If

    End Function

    ''' <summary>
    ''' Replaces ElencoDebug with a memory view. Flg_Memory 1 gives 1024 EEPROM entries numbered
    ''' from Ini_Addr. Flg_Memory 2 gives 65536 FLASH entries whose hex addresses step by 2 from
    ''' 33554432 + Ini_Addr. For example, with Ini_Addr 0, entry 1 becomes Hex$(33554434) =
    ''' "2000002", padded to "02000002". Any other Flg_Memory value leaves the list untouched.
    ''' </summary>
    Public Sub AggiornaIndirizziEEpromFlash()

        If Flg_Memory = 1 Then

            If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()

            For i As Integer = Ini_Addr To Ini_Addr + 1023
                ElencoDebug.Add(New StrutturaVarDebug)
                ' EEPROM numbers are decimal and padded to at least two digits.
                ElencoDebug(i - Ini_Addr).Indirizzo = "EEPROM" & Separatore & i.ToString.PadLeft(2, "0")
            Next

        ElseIf Flg_Memory = 2 Then

            If ElencoDebug Is Nothing Then ElencoDebug = New List(Of StrutturaVarDebug)
            ElencoDebug.Clear()

            For i As Integer = 0 To 65535

                ElencoDebug.Add(New StrutturaVarDebug)
                ElencoDebug(i).Indirizzo = "FLASH" & Separatore & Hex$(33554432 + Ini_Addr + (i * 2)).PadLeft(8, "0")

            Next

        End If

    End Sub

    ''' <summary>
    ''' Writes ElencoDebug and all symbol sections to NomeFileSave, overwriting the file, and
    ''' remembers its folder in the settings. Nothing is saved while a memory view is shown or while
    ''' Flg_All is set.
    ''' </summary>
    Public Sub SalvaElencoVarDebug(ByVal Flg_Show_Msg As Boolean, ByVal NomeFileSave As String)

        Dim i As Integer

        Try
            If Flg_Memory <> 0 Then Exit Sub
            If Flg_All Then Exit Sub

            FileWriter = New StreamWriter(NomeFileSave, False, Encoding.UTF8)
            My.Settings.DirSalvaVarie = Path.GetDirectoryName(NomeFileSave)
            My.Settings.Save()
            FileWriter.WriteLine("[Variabili Debugger]")
            ' The count is written before the entries, because ApriFileVelviLin sizes ElencoDebug
            ' from it before filling each VarDebug line.
            FileWriter.WriteLine("NUM_VAR_DEBUG=" & ElencoDebug.Count)

            i = 0
            For Each StrutVarDebug As StrutturaVarDebug In ElencoDebug
                ' Entries are numbered from 0 in list order, giving lines such as
                ' "VarDebug_0_Indirizzo=DATA.05".
                FileWriter.WriteLine("VarDebug_" & i & "_" & "Indirizzo=" & StrutVarDebug.Indirizzo)
                FileWriter.WriteLine("VarDebug_" & i & "_" & "Tipo=" & StrutVarDebug.Tipo)
                FileWriter.WriteLine("VarDebug_" & i & "_" & "Dimensione=" & StrutVarDebug.Dimensione)
                i += 1
            Next

            ' The symbol, comment and bit-symbol sections go through the same FileWriter, so they
            ' follow the variable list in the same file.
            SalvaEditorSimbolico()

            NomeElencoVarDebug = Path.GetFileName(NomeFileSave)
            FileWriter.Close()
            ' The language texts are reapplied after NomeElencoVarDebug changes.
            AggiornaLingua()
            If Flg_Show_Msg Then
                MessageBox.Show(ResourcesLang(87), ResourcesLang(140), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block closes the writer again on the normal path; a StreamWriter accepts
            ' a second Close, so this is harmless.
            If Not FileWriter Is Nothing Then
                FileWriter.Close()
            End If
            FileWriter = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Copies every debug entry's size, address and type into new entries in TmpElencoDebug,
    ''' replacing its previous contents.
    ''' </summary>
    Public Sub SalvaTmpElencoDebug()

        If TmpElencoDebug Is Nothing Then TmpElencoDebug = New List(Of StrutturaVarDebug)
        TmpElencoDebug.Clear()

        For i As Integer = 0 To ElencoDebug.Count - 1
            TmpElencoDebug.Add(New StrutturaVarDebug)
            TmpElencoDebug(i).Dimensione = ElencoDebug(i).Dimensione
            TmpElencoDebug(i).Indirizzo = ElencoDebug(i).Indirizzo
            TmpElencoDebug(i).Tipo = ElencoDebug(i).Tipo
        Next

    End Sub

    ''' <summary>
    ''' Writes the symbol, comment and bit-symbol sections into the already open FileWriter, in the
    ''' format ApriFileVelviLin reads back. Only non-empty symbols and comments are written.
    ''' </summary>
    Public Sub SalvaEditorSimbolico()

        FileWriter.WriteLine(String.Empty)
        FileWriter.WriteLine("[Simbolici]")
        For Each Oper As StrutturaOperandi In ElencoOperandi
            ' In Visual Basic, comparing a Nothing string with String.Empty gives equal, so
            ' operands whose symbol is Nothing are skipped as well.
            If Oper.Simbolico <> String.Empty Then
                FileWriter.WriteLine(Oper.Indirizzo & "=" & Oper.Simbolico)

            End If
        Next
        FileWriter.WriteLine("[End Simbolici]")

        FileWriter.WriteLine(String.Empty)

        FileWriter.WriteLine("[Commenti]")
        For Each Oper As StrutturaOperandi In ElencoOperandi
            If Oper.Commento <> String.Empty Then
                FileWriter.WriteLine(Oper.Indirizzo & "=" & Oper.Commento)
            End If
        Next
        FileWriter.WriteLine("[End Commenti]")

        If ElencoBIT_DATA.Count > 0 Then

            FileWriter.WriteLine(String.Empty)

            FileWriter.WriteLine("[Bit_Simbolici]")
            For Each IdVar As String In ElencoBIT_DATA.Keys
                FileWriter.WriteLine("DataBitKey=" & IdVar)
                ' Every group is written with exactly 16 entries, 00 to 15, so each list in
                ' ElencoBIT_DATA must hold at least 16 items or the indexer throws.
                For j As Integer = 0 To 15
                    FileWriter.WriteLine("Indirizzo_" & j.ToString.PadLeft(2, "0") & "=" & ElencoBIT_DATA(IdVar)(j).Indirizzo)
                    FileWriter.WriteLine("Simbolico_" & j.ToString.PadLeft(2, "0") & "=" & ElencoBIT_DATA(IdVar)(j).Simbolico)
                    FileWriter.WriteLine("Commento_" & j.ToString.PadLeft(2, "0") & "=" & ElencoBIT_DATA(IdVar)(j).Commento)
                Next
            Next
            FileWriter.WriteLine("[End Bit_Simbolici]")
            FileWriter.WriteLine(String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Picks the default list file for the model, with any model value above 3 using the CPU_ARM
    ''' file, and saves without the Tema or other settings. CaricaElencoDefault reads the same
    ''' names.
    ''' </summary>
    Public Sub SalvaElencoDefault(ByVal Flg_Show_Msg As Boolean)

        If My.Settings.Plc = 0 Then
            SalvaElencoVarDebug(Flg_Show_Msg, WorkDirectory & "\Default_STANDARD.deb")
        ElseIf My.Settings.Plc = 1 Then
            SalvaElencoVarDebug(Flg_Show_Msg, WorkDirectory & "\Default_VERS_D.deb")
        ElseIf My.Settings.Plc = 2 Then
            SalvaElencoVarDebug(Flg_Show_Msg, WorkDirectory & "\Default_36109.deb")
        ElseIf My.Settings.Plc = 3 Then
            SalvaElencoVarDebug(Flg_Show_Msg, WorkDirectory & "\Default_FUJITSU.deb")
        Else
            SalvaElencoVarDebug(Flg_Show_Msg, WorkDirectory & "\Default_CPU_ARM.deb")
        End If

    End Sub

    ''' <summary>
    ''' Feeds the file line by line to ApriFileVelviLin. Symbols and comments not listed in the file
    ''' keep their current values.
    ''' </summary>
    Public Sub CaricaElencoVarDebug(ByVal NomeFileLoad As String)

        Dim tmpReader As StreamReader = Nothing

        Try
            ' The file is read as UTF-8, matching the encoding SalvaElencoVarDebug writes.
            tmpReader = New StreamReader(NomeFileLoad, Encoding.UTF8)

            While Not tmpReader.EndOfStream
                ApriFileVelviLin(tmpReader.ReadLine)

            End While

            For Each StrVar As StrutturaVarDebug In ElencoDebug
                ' Addresses saved under the other separator are converted. For example, "DATA_05"
                ' from a model-0 file becomes "DATA.05" on model 4. The conversion applies only
                ' when the current separator is absent, and it replaces every occurrence.
                If Not StrVar.Indirizzo.Contains(Separatore) Then StrVar.Indirizzo = StrVar.Indirizzo.Replace(If(My.Settings.Plc <> 0, "_", "."), Separatore)
                ' The width radios follow each entry in turn, so the last entry decides their
                ' final state. Flg_Dimension is set first, so the width handler keeps every
                ' entry's own Tipo and width.
                If StrVar.Dimensione.StartsWith("FLOAT") Then
                    Flg_Dimension = WordType.FloatingPoint : frmMain.rbFloatingPoint.Checked = True
                ElseIf StrVar.Dimensione.StartsWith("LONG") Then
                    Flg_Dimension = WordType.Long : frmMain.rbLong.Checked = True
                Else
                    Flg_Dimension = WordType.Word : frmMain.rbWord.Checked = True
                End If
            Next
            ' A list with DATA entries is shown in the DATA view. The area change refills ElencoDebug
            ' from TmpElencoDebug, so the loaded entries are stashed there first.
            If Not frmMain.rbDATA.Checked AndAlso ElencoDebug.Exists(Function(v) v.Indirizzo.StartsWith("DATA")) Then SalvaTmpElencoDebug() : frmMain.rbDATA.Checked = True

            NomeElencoVarDebug = Path.GetFileName(NomeFileLoad)
            AggiornaLingua()

            ' Both debugger grids are redrawn from the loaded list, each selecting its first row.
            AggiornaElencoDebug(frmDebug.dgvDebugger, 0)
            AggiornaElencoDebug(frmMain.dgvDebugger, 0)


        Catch ex As Exception
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not tmpReader Is Nothing Then
                tmpReader.Close()
            End If
            tmpReader = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads the default list that SalvaElencoDefault writes for the current model, with every
    ''' model value above 3 using the CPU_ARM file.
    ''' </summary>
    Public Sub CaricaElencoDefault()

        If My.Settings.Plc = 0 Then
            CaricaElencoVarDebug(WorkDirectory & "\Default_STANDARD.deb")
        ElseIf My.Settings.Plc = 1 Then
            CaricaElencoVarDebug(WorkDirectory & "\Default_VERS_D.deb")
        ElseIf My.Settings.Plc = 2 Then
            CaricaElencoVarDebug(WorkDirectory & "\Default_36109.deb")
        ElseIf My.Settings.Plc = 3 Then
            CaricaElencoVarDebug(WorkDirectory & "\Default_FUJITSU.deb")
        Else
            CaricaElencoVarDebug(WorkDirectory & "\Default_CPU_ARM.deb")
        End If

    End Sub

    ''' <summary>
    ''' Reads up to 8 hex digits as the bit pattern of a 32-bit float. For example, "3F800000"
    ''' becomes the bytes 00, 00, 80, 3F, which is 1.0 on a little-endian machine. Shorter input is
    ''' left-padded with zeros; in longer input only the first 8 digits count.
    ''' </summary>
    Public Function Long_To_FloatingPoint(ByVal ValToConvert As String) As Double

        ValToConvert = ValToConvert.PadLeft(8, "0")
        Dim ActualFloat() As Byte = New Byte(3) {}
        For i As Integer = 0 To 3
            ' The bytes are stored in reverse order, because BitConverter reads them in the
            ' machine's byte order, which is little-endian on the usual platforms.
            ActualFloat(3 - i) = Convert.ToByte(Convert.ToInt32(ValToConvert.Substring(i * 2, 2), 16))
        Next

        ' Converting through text gives the Double the float's short decimal form, so a float of
        ' 0.1 becomes 0.1 instead of its exact widened value.
        Return Convert.ToDouble(BitConverter.ToSingle(ActualFloat, 0).ToString)

    End Function

End Module
