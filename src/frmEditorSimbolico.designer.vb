<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorSimbolico
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditorSimbolico))
        Me.PanelSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonSplitContainerSimb = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Me.dgvEditorSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColIndirizzo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColCommento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColAddRemoveBit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ColViewBit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.chkBloccoSimbolici = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkNVDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.GroupBoxCerca = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.lblNonTrovato = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbCerca = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtCerca = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnCerca = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkOUTPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkTIM = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkRTF = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkINPUT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkFLAG = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkCNT = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkFRZ = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkLED = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkKEY = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkBLINK = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.chkSYS = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton
        Me.CheckSetSimbolici = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.PanelSimbolico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSimbolico.SuspendLayout()
        CType(Me.KryptonSplitContainerSimb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainerSimb.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerSimb.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainerSimb.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainerSimb.Panel2.SuspendLayout()
        Me.KryptonSplitContainerSimb.SuspendLayout()
        CType(Me.dgvEditorSimbolico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCerca.Panel.SuspendLayout()
        Me.GroupBoxCerca.SuspendLayout()
        CType(Me.cmbCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckSetSimbolici, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSimbolico
        '
        Me.PanelSimbolico.Controls.Add(Me.KryptonSplitContainerSimb)
        Me.PanelSimbolico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSimbolico.Location = New System.Drawing.Point(0, 0)
        Me.PanelSimbolico.Name = "PanelSimbolico"
        Me.PanelSimbolico.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundCustom1
        Me.PanelSimbolico.Size = New System.Drawing.Size(896, 355)
        Me.PanelSimbolico.TabIndex = 0
        '
        'KryptonSplitContainerSimb
        '
        Me.KryptonSplitContainerSimb.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainerSimb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainerSimb.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.KryptonSplitContainerSimb.IsSplitterFixed = True
        Me.KryptonSplitContainerSimb.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainerSimb.Name = "KryptonSplitContainerSimb"
        Me.KryptonSplitContainerSimb.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainerSimb.Panel1
        '
        Me.KryptonSplitContainerSimb.Panel1.Controls.Add(Me.dgvEditorSimbolico)
        '
        'KryptonSplitContainerSimb.Panel2
        '
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkBloccoSimbolici)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkNVDATA)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.GroupBoxCerca)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.btnAnnulla)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkDATA)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.btnOK)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkOUTPUT)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkTIM)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkRTF)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkINPUT)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkFLAG)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkCNT)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkFRZ)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkLED)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkKEY)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkBLINK)
        Me.KryptonSplitContainerSimb.Panel2.Controls.Add(Me.chkSYS)
        Me.KryptonSplitContainerSimb.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.KryptonSplitContainerSimb.Size = New System.Drawing.Size(896, 355)
        Me.KryptonSplitContainerSimb.SplitterDistance = 266
        Me.KryptonSplitContainerSimb.TabIndex = 0
        '
        'dgvEditorSimbolico
        '
        Me.dgvEditorSimbolico.AllowUserToAddRows = False
        Me.dgvEditorSimbolico.AllowUserToDeleteRows = False
        Me.dgvEditorSimbolico.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvEditorSimbolico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEditorSimbolico.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgvEditorSimbolico.ColumnHeadersHeight = 30
        Me.dgvEditorSimbolico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEditorSimbolico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIndirizzo, Me.ColSimbolico, Me.ColCommento, Me.ColAddRemoveBit, Me.ColViewBit})
        Me.dgvEditorSimbolico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEditorSimbolico.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvEditorSimbolico.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvEditorSimbolico.HideOuterBorders = True
        Me.dgvEditorSimbolico.Location = New System.Drawing.Point(0, 0)
        Me.dgvEditorSimbolico.Name = "dgvEditorSimbolico"
        Me.dgvEditorSimbolico.RowHeadersVisible = False
        Me.dgvEditorSimbolico.RowHeadersWidth = 40
        Me.dgvEditorSimbolico.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvEditorSimbolico.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEditorSimbolico.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvEditorSimbolico.RowTemplate.Height = 28
        Me.dgvEditorSimbolico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvEditorSimbolico.Size = New System.Drawing.Size(896, 266)
        Me.dgvEditorSimbolico.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvEditorSimbolico.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvEditorSimbolico.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvEditorSimbolico.TabIndex = 0
        '
        'ColIndirizzo
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndirizzo.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColIndirizzo.HeaderText = "Indirizzo"
        Me.ColIndirizzo.MaxInputLength = 12
        Me.ColIndirizzo.Name = "ColIndirizzo"
        Me.ColIndirizzo.ReadOnly = True
        Me.ColIndirizzo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColSimbolico
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.MaxInputLength = 12
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSimbolico.Width = 170
        '
        'ColCommento
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColCommento.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColCommento.HeaderText = "Commento"
        Me.ColCommento.MaxInputLength = 40
        Me.ColCommento.Name = "ColCommento"
        Me.ColCommento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColCommento.Width = 400
        '
        'ColAddRemoveBit
        '
        Me.ColAddRemoveBit.HeaderText = "Simbolico BIT"
        Me.ColAddRemoveBit.Name = "ColAddRemoveBit"
        Me.ColAddRemoveBit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAddRemoveBit.Text = "Aggiungi/Rimuovi"
        '
        'ColViewBit
        '
        Me.ColViewBit.HeaderText = "Visualizza"
        Me.ColViewBit.Name = "ColViewBit"
        Me.ColViewBit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColViewBit.Text = "Visualizza"
        '
        'chkBloccoSimbolici
        '
        Me.chkBloccoSimbolici.AutoSize = False
        Me.chkBloccoSimbolici.Images.CheckedNormal = My.Resources.Resources.Unlock16
        Me.chkBloccoSimbolici.Images.CheckedPressed = My.Resources.Resources.Unlock16
        Me.chkBloccoSimbolici.Images.CheckedTracking = My.Resources.Resources.Unlock16
        Me.chkBloccoSimbolici.Images.UncheckedNormal = My.Resources.Resources.Lock16
        Me.chkBloccoSimbolici.Images.UncheckedPressed = My.Resources.Resources.Lock16
        Me.chkBloccoSimbolici.Images.UncheckedTracking = My.Resources.Resources.Lock16
        Me.chkBloccoSimbolici.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.chkBloccoSimbolici.Location = New System.Drawing.Point(399, 45)
        Me.chkBloccoSimbolici.Name = "chkBloccoSimbolici"
        Me.chkBloccoSimbolici.Size = New System.Drawing.Size(125, 30)
        Me.chkBloccoSimbolici.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.chkBloccoSimbolici.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkBloccoSimbolici.TabIndex = 12
        Me.chkBloccoSimbolici.Text = "Simbolici Abilitati"
        Me.chkBloccoSimbolici.Values.Text = "Simbolici Abilitati"
        '
        'chkNVDATA
        '
        Me.chkNVDATA.Location = New System.Drawing.Point(399, 11)
        Me.chkNVDATA.Name = "chkNVDATA"
        Me.chkNVDATA.Size = New System.Drawing.Size(77, 28)
        Me.chkNVDATA.TabIndex = 6
        Me.chkNVDATA.Tag = "NVDATA"
        Me.chkNVDATA.Values.Text = "NVDATA"
        '
        'GroupBoxCerca
        '
        Me.GroupBoxCerca.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxCerca.Location = New System.Drawing.Point(530, 4)
        Me.GroupBoxCerca.Name = "GroupBoxCerca"
        '
        'GroupBoxCerca.Panel
        '
        Me.GroupBoxCerca.Panel.Controls.Add(Me.lblNonTrovato)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.cmbCerca)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.txtCerca)
        Me.GroupBoxCerca.Panel.Controls.Add(Me.btnCerca)
        Me.GroupBoxCerca.Size = New System.Drawing.Size(265, 71)
        Me.GroupBoxCerca.TabIndex = 13
        Me.GroupBoxCerca.Text = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Heading = "Cerca Indirizzo"
        Me.GroupBoxCerca.Values.Image = CType(resources.GetObject("GroupBoxCerca.Values.Image"), System.Drawing.Image)
        '
        'lblNonTrovato
        '
        Me.lblNonTrovato.AutoSize = False
        Me.lblNonTrovato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblNonTrovato.Location = New System.Drawing.Point(7, 4)
        Me.lblNonTrovato.Name = "lblNonTrovato"
        Me.lblNonTrovato.Size = New System.Drawing.Size(163, 21)
        Me.lblNonTrovato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNonTrovato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNonTrovato.TabIndex = 0
        Me.lblNonTrovato.Values.Text = "Nessun operando trovato!"
        Me.lblNonTrovato.Visible = False
        '
        'cmbCerca
        '
        Me.cmbCerca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCerca.DropDownWidth = 194
        Me.cmbCerca.Items.AddRange(New Object() {"1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0", "5.5", "6.0", "6.5", "7.0", "7.5", "8.0", "8.5", "9.0", "9.5", "10.0", "11.0", "12.0", "13.0", "14.0", "15.0", "16.0", "17.0", "18.0", "19.0", "20.0"})
        Me.cmbCerca.Location = New System.Drawing.Point(13, 26)
        Me.cmbCerca.Name = "cmbCerca"
        Me.cmbCerca.Size = New System.Drawing.Size(84, 21)
        Me.cmbCerca.TabIndex = 2
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(103, 26)
        Me.txtCerca.MaxLength = 5
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(67, 20)
        Me.txtCerca.TabIndex = 3
        Me.txtCerca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCerca
        '
        Me.btnCerca.Location = New System.Drawing.Point(176, 2)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(76, 44)
        Me.btnCerca.TabIndex = 1
        Me.btnCerca.Values.Image = CType(resources.GetObject("btnCerca.Values.Image"), System.Drawing.Image)
        Me.btnCerca.Values.Text = "Cerca"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(801, 47)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(92, 28)
        Me.btnAnnulla.TabIndex = 15
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Esci"
        '
        'chkDATA
        '
        Me.chkDATA.Checked = True
        Me.chkDATA.Location = New System.Drawing.Point(3, 11)
        Me.chkDATA.Name = "chkDATA"
        Me.chkDATA.Size = New System.Drawing.Size(60, 28)
        Me.chkDATA.TabIndex = 0
        Me.chkDATA.Tag = "DATA"
        Me.chkDATA.Values.Text = "DATA"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(801, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 28)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Salva"
        '
        'chkOUTPUT
        '
        Me.chkOUTPUT.Location = New System.Drawing.Point(69, 45)
        Me.chkOUTPUT.Name = "chkOUTPUT"
        Me.chkOUTPUT.Size = New System.Drawing.Size(60, 28)
        Me.chkOUTPUT.TabIndex = 8
        Me.chkOUTPUT.Tag = "OUT"
        Me.chkOUTPUT.Values.Text = "OUTPUT"
        '
        'chkTIM
        '
        Me.chkTIM.Location = New System.Drawing.Point(201, 11)
        Me.chkTIM.Name = "chkTIM"
        Me.chkTIM.Size = New System.Drawing.Size(60, 28)
        Me.chkTIM.TabIndex = 3
        Me.chkTIM.Tag = "TIM"
        Me.chkTIM.Values.Text = "TIM"
        '
        'chkRTF
        '
        Me.chkRTF.Location = New System.Drawing.Point(267, 45)
        Me.chkRTF.Name = "chkRTF"
        Me.chkRTF.Size = New System.Drawing.Size(60, 28)
        Me.chkRTF.TabIndex = 10
        Me.chkRTF.Tag = "RTF"
        Me.chkRTF.Values.Text = "RTF"
        '
        'chkINPUT
        '
        Me.chkINPUT.Location = New System.Drawing.Point(69, 11)
        Me.chkINPUT.Name = "chkINPUT"
        Me.chkINPUT.Size = New System.Drawing.Size(60, 28)
        Me.chkINPUT.TabIndex = 1
        Me.chkINPUT.Tag = "INP"
        Me.chkINPUT.Values.Text = "INPUT"
        '
        'chkFLAG
        '
        Me.chkFLAG.Location = New System.Drawing.Point(3, 45)
        Me.chkFLAG.Name = "chkFLAG"
        Me.chkFLAG.Size = New System.Drawing.Size(60, 28)
        Me.chkFLAG.TabIndex = 7
        Me.chkFLAG.Tag = "FLAG"
        Me.chkFLAG.Values.Text = "FLAG"
        '
        'chkCNT
        '
        Me.chkCNT.Location = New System.Drawing.Point(201, 45)
        Me.chkCNT.Name = "chkCNT"
        Me.chkCNT.Size = New System.Drawing.Size(60, 28)
        Me.chkCNT.TabIndex = 10
        Me.chkCNT.Tag = "CNT"
        Me.chkCNT.Values.Text = "CNT"
        '
        'chkFRZ
        '
        Me.chkFRZ.Location = New System.Drawing.Point(267, 11)
        Me.chkFRZ.Name = "chkFRZ"
        Me.chkFRZ.Size = New System.Drawing.Size(60, 28)
        Me.chkFRZ.TabIndex = 4
        Me.chkFRZ.Tag = "FRZ"
        Me.chkFRZ.Values.Text = "FRZ"
        '
        'chkLED
        '
        Me.chkLED.Location = New System.Drawing.Point(333, 11)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Size = New System.Drawing.Size(60, 28)
        Me.chkLED.TabIndex = 5
        Me.chkLED.Tag = "LED"
        Me.chkLED.Values.Text = "LED"
        '
        'chkKEY
        '
        Me.chkKEY.Location = New System.Drawing.Point(135, 45)
        Me.chkKEY.Name = "chkKEY"
        Me.chkKEY.Size = New System.Drawing.Size(60, 28)
        Me.chkKEY.TabIndex = 9
        Me.chkKEY.Tag = "KEY"
        Me.chkKEY.Values.Text = "KEY"
        '
        'chkBLINK
        '
        Me.chkBLINK.Location = New System.Drawing.Point(333, 45)
        Me.chkBLINK.Name = "chkBLINK"
        Me.chkBLINK.Size = New System.Drawing.Size(60, 28)
        Me.chkBLINK.TabIndex = 11
        Me.chkBLINK.Tag = "BLINK"
        Me.chkBLINK.Values.Text = "BLINK"
        '
        'chkSYS
        '
        Me.chkSYS.Location = New System.Drawing.Point(135, 11)
        Me.chkSYS.Name = "chkSYS"
        Me.chkSYS.Size = New System.Drawing.Size(60, 28)
        Me.chkSYS.TabIndex = 2
        Me.chkSYS.Tag = "SYS"
        Me.chkSYS.Values.Text = "SYS"
        '
        'CheckSetSimbolici
        '
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkBLINK)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkCNT)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkTIM)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkOUTPUT)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkINPUT)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkLED)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkSYS)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkKEY)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkFLAG)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkDATA)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkFRZ)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkRTF)
        Me.CheckSetSimbolici.CheckButtons.Add(Me.chkNVDATA)
        Me.CheckSetSimbolici.CheckedButton = Me.chkDATA
        '
        'frmEditorSimbolico
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(896, 355)
        Me.Controls.Add(Me.PanelSimbolico)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(545, 355)
        Me.Name = "frmEditorSimbolico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Editor Simbolico"
        Me.TopMost = True
        CType(Me.PanelSimbolico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSimbolico.ResumeLayout(False)
        CType(Me.KryptonSplitContainerSimb.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerSimb.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainerSimb.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerSimb.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainerSimb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainerSimb.ResumeLayout(False)
        CType(Me.dgvEditorSimbolico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxCerca.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.Panel.ResumeLayout(False)
        Me.GroupBoxCerca.Panel.PerformLayout()
        CType(Me.GroupBoxCerca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCerca.ResumeLayout(False)
        CType(Me.cmbCerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckSetSimbolici, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSimbolico As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkBLINK As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkCNT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkTIM As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkOUTPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkINPUT As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkLED As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkSYS As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkKEY As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkFLAG As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents dgvEditorSimbolico As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents GroupBoxCerca As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnCerca As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCerca As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkFRZ As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckSetSimbolici As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents chkRTF As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents lblNonTrovato As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCerca As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonSplitContainerSimb As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ColIndirizzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCommento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAddRemoveBit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColViewBit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents chkNVDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkBloccoSimbolici As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
