Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelVelviLin = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PanelDebugger = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SplitContainerDebugger = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblAddress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelWide = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbFloatingPoint = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbLong = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbWord = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnAggiorna = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkALL = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.PanelDebug = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbQuadFlash = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbEEprom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDATA = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtVelocitaScrittura = New System.Windows.Forms.TextBox()
        Me.PanelSerRem = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbRemoto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbSeriale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblKeyOff = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbDebugOFF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblVelocitaScrittura = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.rbDebugON = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.btnExpand = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancellaDebug = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAggiungiDebug = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkScriviFileLog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtIniAddr = New System.Windows.Forms.TextBox()
        Me.lblIniAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkDATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.dgvDebugger = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColModifica = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDimensione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColValoreAttuale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColScriviValore = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditorSimbolico = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmImpostaSimboliciFissi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmImpostaDataOra = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmModeEth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmShowConfEth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSetDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSalvaElencoVarDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCaricaElencoVarDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMemoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLeggiMemoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmScriviMemoria = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDEC = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDebugger = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAccendiSpegniDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDebugGPRS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOpzioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTema = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Blue = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Silver = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaOffice2010Black = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTemaSparkleOrange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaSparklePurple = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaSparkleBlue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTemaProfessionalSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTemaProfessionalOffice2003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLinguaPC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItaliano = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInglese = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPolacco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTedesco = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPortaComPc = New System.Windows.Forms.ToolStripMenuItem()
        Me.tscPortaComPc = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmBaudRate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tscBaudRate = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmIcone = New System.Windows.Forms.ToolStripMenuItem()
        Me.tscIcone = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOpzioniProgetto = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQuestion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssLabelStato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelFlag = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelCOM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLabelIcone = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DLC_Manager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.ToolTipHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerDebug = New System.Windows.Forms.Timer(Me.components)
        Me.CheckSetDebug = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        CType(Me.PanelVelviLin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVelviLin.SuspendLayout()
        CType(Me.PanelDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDebugger.SuspendLayout()
        CType(Me.SplitContainerDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerDebugger.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel1.SuspendLayout()
        CType(Me.SplitContainerDebugger.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDebugger.Panel2.SuspendLayout()
        Me.SplitContainerDebugger.SuspendLayout()
        CType(Me.PanelWide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWide.SuspendLayout()
        CType(Me.PanelDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDebug.SuspendLayout()
        CType(Me.PanelSerRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSerRem.SuspendLayout()
        CType(Me.dgvDebugger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripMain.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        CType(Me.CheckSetDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelVelviLin
        '
        Me.PanelVelviLin.Controls.Add(Me.PanelDebugger)
        Me.PanelVelviLin.Controls.Add(Me.MenuStripMain)
        Me.PanelVelviLin.Controls.Add(Me.StatusStrip)
        Me.PanelVelviLin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVelviLin.Location = New System.Drawing.Point(0, 0)
        Me.PanelVelviLin.Name = "PanelVelviLin"
        Me.PanelVelviLin.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderForm
        Me.PanelVelviLin.Size = New System.Drawing.Size(990, 519)
        Me.PanelVelviLin.TabIndex = 0
        '
        'PanelDebugger
        '
        Me.PanelDebugger.Controls.Add(Me.SplitContainerDebugger)
        Me.PanelDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDebugger.Location = New System.Drawing.Point(0, 24)
        Me.PanelDebugger.Name = "PanelDebugger"
        Me.PanelDebugger.Size = New System.Drawing.Size(990, 452)
        Me.PanelDebugger.TabIndex = 132
        '
        'SplitContainerDebugger
        '
        Me.SplitContainerDebugger.Cursor = System.Windows.Forms.Cursors.Default
        Me.SplitContainerDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDebugger.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerDebugger.IsSplitterFixed = True
        Me.SplitContainerDebugger.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDebugger.Name = "SplitContainerDebugger"
        '
        'SplitContainerDebugger.Panel1
        '
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.txtAddress)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblAddress)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.PanelWide)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnAggiorna)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.chkALL)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.PanelDebug)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.txtVelocitaScrittura)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.PanelSerRem)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblKeyOff)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.rbDebugOFF)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblVelocitaScrittura)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.rbDebugON)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnExpand)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnCancellaDebug)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.btnAggiungiDebug)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.chkScriviFileLog)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.txtIniAddr)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.lblIniAddr)
        Me.SplitContainerDebugger.Panel1.Controls.Add(Me.chkDATA)
        CType(Me.SplitContainerDebugger.Panel1, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.SplitContainerDebugger.Panel1MinSize = 180
        '
        'SplitContainerDebugger.Panel2
        '
        Me.SplitContainerDebugger.Panel2.Controls.Add(Me.dgvDebugger)
        CType(Me.SplitContainerDebugger.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderForm
        CType(Me.SplitContainerDebugger.Panel2, ComponentFactory.Krypton.Toolkit.KryptonPanel).StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.SplitContainerDebugger.Panel2MinSize = 180
        Me.SplitContainerDebugger.Size = New System.Drawing.Size(990, 452)
        Me.SplitContainerDebugger.SplitterDistance = 180
        Me.SplitContainerDebugger.SplitterWidth = 2
        Me.SplitContainerDebugger.TabIndex = 0
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(119, 213)
        Me.txtAddress.MaxLength = 8
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(59, 20)
        Me.txtAddress.TabIndex = 13
        Me.txtAddress.Text = "0"
        Me.txtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = False
        Me.lblAddress.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.lblAddress.Location = New System.Drawing.Point(2, 211)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(117, 24)
        Me.lblAddress.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddress.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddress.TabIndex = 12
        Me.lblAddress.Values.Text = "Indirizzo PLC :"
        '
        'PanelWide
        '
        Me.PanelWide.Controls.Add(Me.rbFloatingPoint)
        Me.PanelWide.Controls.Add(Me.rbLong)
        Me.PanelWide.Controls.Add(Me.rbWord)
        Me.PanelWide.Location = New System.Drawing.Point(8, 369)
        Me.PanelWide.Name = "PanelWide"
        Me.PanelWide.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderForm
        Me.PanelWide.Size = New System.Drawing.Size(164, 80)
        Me.PanelWide.TabIndex = 15
        '
        'rbFloatingPoint
        '
        Me.rbFloatingPoint.AutoSize = False
        Me.rbFloatingPoint.Images.CheckedNormal = CType(resources.GetObject("rbFloatingPoint.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbFloatingPoint.Images.CheckedPressed = CType(resources.GetObject("rbFloatingPoint.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbFloatingPoint.Images.CheckedTracking = CType(resources.GetObject("rbFloatingPoint.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbFloatingPoint.Images.UncheckedNormal = CType(resources.GetObject("rbFloatingPoint.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbFloatingPoint.Images.UncheckedPressed = CType(resources.GetObject("rbFloatingPoint.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbFloatingPoint.Images.UncheckedTracking = CType(resources.GetObject("rbFloatingPoint.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbFloatingPoint.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbFloatingPoint.Location = New System.Drawing.Point(3, 51)
        Me.rbFloatingPoint.Name = "rbFloatingPoint"
        Me.rbFloatingPoint.Size = New System.Drawing.Size(158, 24)
        Me.rbFloatingPoint.TabIndex = 2
        Me.rbFloatingPoint.Values.Text = "FLOAT - CTRL+F"
        '
        'rbLong
        '
        Me.rbLong.AutoSize = False
        Me.rbLong.Images.CheckedNormal = CType(resources.GetObject("rbLong.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLong.Images.CheckedPressed = CType(resources.GetObject("rbLong.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLong.Images.CheckedTracking = CType(resources.GetObject("rbLong.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLong.Images.UncheckedNormal = CType(resources.GetObject("rbLong.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLong.Images.UncheckedPressed = CType(resources.GetObject("rbLong.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLong.Images.UncheckedTracking = CType(resources.GetObject("rbLong.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLong.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbLong.Location = New System.Drawing.Point(3, 27)
        Me.rbLong.Name = "rbLong"
        Me.rbLong.Size = New System.Drawing.Size(158, 24)
        Me.rbLong.TabIndex = 1
        Me.rbLong.Values.Text = "LONG - CTRL+L"
        '
        'rbWord
        '
        Me.rbWord.AutoSize = False
        Me.rbWord.Checked = True
        Me.rbWord.Images.CheckedNormal = CType(resources.GetObject("rbWord.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWord.Images.CheckedPressed = CType(resources.GetObject("rbWord.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWord.Images.CheckedTracking = CType(resources.GetObject("rbWord.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWord.Images.UncheckedNormal = CType(resources.GetObject("rbWord.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWord.Images.UncheckedPressed = CType(resources.GetObject("rbWord.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWord.Images.UncheckedTracking = CType(resources.GetObject("rbWord.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWord.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbWord.Location = New System.Drawing.Point(3, 3)
        Me.rbWord.Name = "rbWord"
        Me.rbWord.Size = New System.Drawing.Size(158, 24)
        Me.rbWord.TabIndex = 0
        Me.rbWord.Values.Text = "WORD - CTRL+W"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(9, 249)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(164, 28)
        Me.btnAggiorna.TabIndex = 14
        Me.btnAggiorna.Values.Image = CType(resources.GetObject("btnAggiorna.Values.Image"), System.Drawing.Image)
        Me.btnAggiorna.Values.Text = "Aggiorna"
        Me.btnAggiorna.Visible = False
        '
        'chkALL
        '
        Me.chkALL.Location = New System.Drawing.Point(9, 249)
        Me.chkALL.Name = "chkALL"
        Me.chkALL.Size = New System.Drawing.Size(164, 28)
        Me.chkALL.TabIndex = 12
        Me.chkALL.Tag = "ALL"
        Me.chkALL.Values.Text = "Tutti i DATA"
        '
        'PanelDebug
        '
        Me.PanelDebug.Controls.Add(Me.rbQuadFlash)
        Me.PanelDebug.Controls.Add(Me.rbEEprom)
        Me.PanelDebug.Controls.Add(Me.rbDATA)
        Me.PanelDebug.Location = New System.Drawing.Point(8, 283)
        Me.PanelDebug.Name = "PanelDebug"
        Me.PanelDebug.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderForm
        Me.PanelDebug.Size = New System.Drawing.Size(164, 80)
        Me.PanelDebug.TabIndex = 14
        '
        'rbQuadFlash
        '
        Me.rbQuadFlash.AutoSize = False
        Me.rbQuadFlash.Images.CheckedNormal = CType(resources.GetObject("rbQuadFlash.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbQuadFlash.Images.CheckedPressed = CType(resources.GetObject("rbQuadFlash.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbQuadFlash.Images.CheckedTracking = CType(resources.GetObject("rbQuadFlash.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbQuadFlash.Images.UncheckedNormal = CType(resources.GetObject("rbQuadFlash.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbQuadFlash.Images.UncheckedPressed = CType(resources.GetObject("rbQuadFlash.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbQuadFlash.Images.UncheckedTracking = CType(resources.GetObject("rbQuadFlash.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbQuadFlash.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbQuadFlash.Location = New System.Drawing.Point(3, 51)
        Me.rbQuadFlash.Name = "rbQuadFlash"
        Me.rbQuadFlash.Size = New System.Drawing.Size(158, 24)
        Me.rbQuadFlash.TabIndex = 2
        Me.rbQuadFlash.Values.Text = "Quad Flash [q]-F12"
        '
        'rbEEprom
        '
        Me.rbEEprom.AutoSize = False
        Me.rbEEprom.Images.CheckedNormal = CType(resources.GetObject("rbEEprom.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbEEprom.Images.CheckedPressed = CType(resources.GetObject("rbEEprom.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbEEprom.Images.CheckedTracking = CType(resources.GetObject("rbEEprom.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedNormal = CType(resources.GetObject("rbEEprom.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedPressed = CType(resources.GetObject("rbEEprom.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbEEprom.Images.UncheckedTracking = CType(resources.GetObject("rbEEprom.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbEEprom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbEEprom.Location = New System.Drawing.Point(3, 27)
        Me.rbEEprom.Name = "rbEEprom"
        Me.rbEEprom.Size = New System.Drawing.Size(158, 24)
        Me.rbEEprom.TabIndex = 1
        Me.rbEEprom.Values.Text = "EEprom [ e ] - F11"
        '
        'rbDATA
        '
        Me.rbDATA.AutoSize = False
        Me.rbDATA.Checked = True
        Me.rbDATA.Images.CheckedNormal = CType(resources.GetObject("rbDATA.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDATA.Images.CheckedPressed = CType(resources.GetObject("rbDATA.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDATA.Images.CheckedTracking = CType(resources.GetObject("rbDATA.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDATA.Images.UncheckedNormal = CType(resources.GetObject("rbDATA.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDATA.Images.UncheckedPressed = CType(resources.GetObject("rbDATA.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDATA.Images.UncheckedTracking = CType(resources.GetObject("rbDATA.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbDATA.Location = New System.Drawing.Point(3, 3)
        Me.rbDATA.Name = "rbDATA"
        Me.rbDATA.Size = New System.Drawing.Size(158, 24)
        Me.rbDATA.TabIndex = 0
        Me.rbDATA.Values.Text = "DATA [ d ] - F10"
        '
        'txtVelocitaScrittura
        '
        Me.txtVelocitaScrittura.Location = New System.Drawing.Point(119, 149)
        Me.txtVelocitaScrittura.MaxLength = 5
        Me.txtVelocitaScrittura.Name = "txtVelocitaScrittura"
        Me.txtVelocitaScrittura.Size = New System.Drawing.Size(59, 20)
        Me.txtVelocitaScrittura.TabIndex = 8
        Me.txtVelocitaScrittura.Text = "100"
        Me.txtVelocitaScrittura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelSerRem
        '
        Me.PanelSerRem.Controls.Add(Me.rbRemoto)
        Me.PanelSerRem.Controls.Add(Me.rbSeriale)
        Me.PanelSerRem.Location = New System.Drawing.Point(1, 71)
        Me.PanelSerRem.Name = "PanelSerRem"
        Me.PanelSerRem.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.PanelSerRem.Size = New System.Drawing.Size(177, 24)
        Me.PanelSerRem.TabIndex = 13
        '
        'rbRemoto
        '
        Me.rbRemoto.AutoSize = False
        Me.rbRemoto.Images.CheckedNormal = CType(resources.GetObject("rbRemoto.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedPressed = CType(resources.GetObject("rbRemoto.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.CheckedTracking = CType(resources.GetObject("rbRemoto.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedNormal = CType(resources.GetObject("rbRemoto.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedPressed = CType(resources.GetObject("rbRemoto.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbRemoto.Images.UncheckedTracking = CType(resources.GetObject("rbRemoto.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbRemoto.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbRemoto.Location = New System.Drawing.Point(81, 0)
        Me.rbRemoto.Name = "rbRemoto"
        Me.rbRemoto.Size = New System.Drawing.Size(96, 24)
        Me.rbRemoto.TabIndex = 1
        Me.rbRemoto.Values.Text = "Remoto"
        '
        'rbSeriale
        '
        Me.rbSeriale.AutoSize = False
        Me.rbSeriale.Checked = True
        Me.rbSeriale.Images.CheckedNormal = CType(resources.GetObject("rbSeriale.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedPressed = CType(resources.GetObject("rbSeriale.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.CheckedTracking = CType(resources.GetObject("rbSeriale.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedNormal = CType(resources.GetObject("rbSeriale.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedPressed = CType(resources.GetObject("rbSeriale.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbSeriale.Images.UncheckedTracking = CType(resources.GetObject("rbSeriale.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbSeriale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbSeriale.Location = New System.Drawing.Point(0, 0)
        Me.rbSeriale.Name = "rbSeriale"
        Me.rbSeriale.Size = New System.Drawing.Size(81, 24)
        Me.rbSeriale.TabIndex = 0
        Me.rbSeriale.Values.Text = "Seriale"
        '
        'lblKeyOff
        '
        Me.lblKeyOff.AutoSize = False
        Me.lblKeyOff.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.lblKeyOff.Location = New System.Drawing.Point(7, 50)
        Me.lblKeyOff.Name = "lblKeyOff"
        Me.lblKeyOff.Size = New System.Drawing.Size(166, 21)
        Me.lblKeyOff.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblKeyOff.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblKeyOff.TabIndex = 3
        Me.lblKeyOff.Values.Text = "[CTRL+MAIUSC+D]"
        '
        'rbDebugOFF
        '
        Me.rbDebugOFF.AutoSize = False
        Me.rbDebugOFF.Checked = True
        Me.rbDebugOFF.Images.CheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.CheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedNormal = CType(resources.GetObject("rbDebugOFF.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedPressed = CType(resources.GetObject("rbDebugOFF.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugOFF.Images.UncheckedTracking = CType(resources.GetObject("rbDebugOFF.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugOFF.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbDebugOFF.Location = New System.Drawing.Point(7, 26)
        Me.rbDebugOFF.Name = "rbDebugOFF"
        Me.rbDebugOFF.Size = New System.Drawing.Size(81, 24)
        Me.rbDebugOFF.TabIndex = 1
        Me.rbDebugOFF.Values.Text = "OFF"
        '
        'lblVelocitaScrittura
        '
        Me.lblVelocitaScrittura.AutoSize = False
        Me.lblVelocitaScrittura.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.lblVelocitaScrittura.Location = New System.Drawing.Point(2, 147)
        Me.lblVelocitaScrittura.Name = "lblVelocitaScrittura"
        Me.lblVelocitaScrittura.Size = New System.Drawing.Size(117, 24)
        Me.lblVelocitaScrittura.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVelocitaScrittura.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblVelocitaScrittura.TabIndex = 7
        Me.lblVelocitaScrittura.Values.Text = "Velocita [ msec ] :"
        '
        'rbDebugON
        '
        Me.rbDebugON.AutoSize = False
        Me.rbDebugON.Images.CheckedNormal = CType(resources.GetObject("rbDebugON.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedPressed = CType(resources.GetObject("rbDebugON.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.CheckedTracking = CType(resources.GetObject("rbDebugON.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedNormal = CType(resources.GetObject("rbDebugON.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedPressed = CType(resources.GetObject("rbDebugON.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbDebugON.Images.UncheckedTracking = CType(resources.GetObject("rbDebugON.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbDebugON.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.rbDebugON.Location = New System.Drawing.Point(94, 26)
        Me.rbDebugON.Name = "rbDebugON"
        Me.rbDebugON.Size = New System.Drawing.Size(81, 24)
        Me.rbDebugON.TabIndex = 2
        Me.rbDebugON.Values.Text = "ON"
        '
        'btnExpand
        '
        Me.btnExpand.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnExpand.Location = New System.Drawing.Point(0, 0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(180, 26)
        Me.btnExpand.TabIndex = 0
        Me.btnExpand.Values.Image = CType(resources.GetObject("btnExpand.Values.Image"), System.Drawing.Image)
        Me.btnExpand.Values.Text = "Espandi"
        '
        'btnCancellaDebug
        '
        Me.btnCancellaDebug.Location = New System.Drawing.Point(91, 95)
        Me.btnCancellaDebug.Name = "btnCancellaDebug"
        Me.btnCancellaDebug.Size = New System.Drawing.Size(81, 32)
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCancellaDebug.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCancellaDebug.StateCommon.Content.LongText.ColorAlign = ComponentFactory.Krypton.Toolkit.PaletteRectangleAlign.Form
        Me.btnCancellaDebug.TabIndex = 5
        Me.btnCancellaDebug.Values.Image = CType(resources.GetObject("btnCancellaDebug.Values.Image"), System.Drawing.Image)
        Me.btnCancellaDebug.Values.Text = "Cancella"
        '
        'btnAggiungiDebug
        '
        Me.btnAggiungiDebug.Location = New System.Drawing.Point(6, 95)
        Me.btnAggiungiDebug.Name = "btnAggiungiDebug"
        Me.btnAggiungiDebug.Size = New System.Drawing.Size(81, 32)
        Me.btnAggiungiDebug.TabIndex = 4
        Me.btnAggiungiDebug.Values.Image = CType(resources.GetObject("btnAggiungiDebug.Values.Image"), System.Drawing.Image)
        Me.btnAggiungiDebug.Values.Text = "Aggiungi"
        '
        'chkScriviFileLog
        '
        Me.chkScriviFileLog.AutoSize = False
        Me.chkScriviFileLog.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chkScriviFileLog.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.chkScriviFileLog.Location = New System.Drawing.Point(-1, 127)
        Me.chkScriviFileLog.Name = "chkScriviFileLog"
        Me.chkScriviFileLog.Size = New System.Drawing.Size(180, 20)
        Me.chkScriviFileLog.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.chkScriviFileLog.TabIndex = 6
        Me.chkScriviFileLog.Text = "Scrivi File di Log"
        Me.chkScriviFileLog.Values.Image = CType(resources.GetObject("chkScriviFileLog.Values.Image"), System.Drawing.Image)
        Me.chkScriviFileLog.Values.Text = "Scrivi File di Log"
        '
        'txtIniAddr
        '
        Me.txtIniAddr.Location = New System.Drawing.Point(119, 181)
        Me.txtIniAddr.MaxLength = 8
        Me.txtIniAddr.Name = "txtIniAddr"
        Me.txtIniAddr.Size = New System.Drawing.Size(59, 20)
        Me.txtIniAddr.TabIndex = 11
        Me.txtIniAddr.Text = "0"
        Me.txtIniAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIniAddr.Visible = False
        '
        'lblIniAddr
        '
        Me.lblIniAddr.AutoSize = False
        Me.lblIniAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me.lblIniAddr.Location = New System.Drawing.Point(2, 179)
        Me.lblIniAddr.Name = "lblIniAddr"
        Me.lblIniAddr.Size = New System.Drawing.Size(117, 24)
        Me.lblIniAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIniAddr.TabIndex = 9
        Me.lblIniAddr.Values.Text = "Indirizzo Iniziale :"
        Me.lblIniAddr.Visible = False
        '
        'chkDATA
        '
        Me.chkDATA.Checked = True
        Me.chkDATA.Location = New System.Drawing.Point(8, 177)
        Me.chkDATA.Name = "chkDATA"
        Me.chkDATA.Size = New System.Drawing.Size(164, 28)
        Me.chkDATA.TabIndex = 10
        Me.chkDATA.Tag = "DATA"
        Me.chkDATA.Values.Text = "DATA Selezionati"
        '
        'dgvDebugger
        '
        Me.dgvDebugger.AllowUserToAddRows = False
        Me.dgvDebugger.AllowUserToDeleteRows = False
        Me.dgvDebugger.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDebugger.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDebugger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDebugger.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColModifica, Me.ColAddr, Me.ColSimbolico, Me.ColTipo, Me.ColDimensione, Me.ColValoreAttuale, Me.ColScriviValore})
        Me.dgvDebugger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDebugger.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvDebugger.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvDebugger.GridStyles.StyleColumn = ComponentFactory.Krypton.Toolkit.GridStyle.Sheet
        Me.dgvDebugger.HideOuterBorders = True
        Me.dgvDebugger.Location = New System.Drawing.Point(0, 0)
        Me.dgvDebugger.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvDebugger.MultiSelect = False
        Me.dgvDebugger.Name = "dgvDebugger"
        Me.dgvDebugger.RowHeadersWidth = 30
        Me.dgvDebugger.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvDebugger.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDebugger.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvDebugger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebugger.Size = New System.Drawing.Size(808, 452)
        Me.dgvDebugger.TabIndex = 0
        '
        'ColModifica
        '
        Me.ColModifica.HeaderText = "Modifica"
        Me.ColModifica.Name = "ColModifica"
        Me.ColModifica.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'ColAddr
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColAddr.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColAddr.HeaderText = "Indirizzo"
        Me.ColAddr.MaxInputLength = 5
        Me.ColAddr.Name = "ColAddr"
        Me.ColAddr.ReadOnly = True
        Me.ColAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAddr.Width = 150
        '
        'ColSimbolico
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.MaxInputLength = 12
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.ReadOnly = True
        Me.ColSimbolico.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSimbolico.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColTipo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColTipo.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColTipo.HeaderText = "Tipo"
        Me.ColTipo.Name = "ColTipo"
        Me.ColTipo.ReadOnly = True
        Me.ColTipo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColDimensione
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColDimensione.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColDimensione.HeaderText = "Dimensione"
        Me.ColDimensione.Name = "ColDimensione"
        Me.ColDimensione.ReadOnly = True
        Me.ColDimensione.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColDimensione.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColValoreAttuale
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Yellow
        Me.ColValoreAttuale.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColValoreAttuale.HeaderText = "Valore"
        Me.ColValoreAttuale.MaxInputLength = 9
        Me.ColValoreAttuale.Name = "ColValoreAttuale"
        Me.ColValoreAttuale.ReadOnly = True
        Me.ColValoreAttuale.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColValoreAttuale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColScriviValore
        '
        Me.ColScriviValore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColScriviValore.HeaderText = "Scrivi"
        Me.ColScriviValore.Name = "ColScriviValore"
        Me.ColScriviValore.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColScriviValore.Text = "Nuovo Valore"
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmMemoria, Me.tsmDebug, Me.tsmOpzioni, Me.tsmQuestion})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(990, 24)
        Me.MenuStripMain.TabIndex = 0
        Me.MenuStripMain.Text = "MenuStrip"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEditorSimbolico, Me.tsmImpostaSimboliciFissi, Me.ToolStripSeparator2, Me.tsmImpostaDataOra, Me.ToolStripSeparator3, Me.tsmModeEth, Me.tsmShowConfEth, Me.tsmSetDefault, Me.ToolStripSeparator4, Me.tsmSalvaElencoVarDebug, Me.tsmCaricaElencoVarDebug, Me.ToolStripSeparator6, Me.tsmEsci})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(37, 20)
        Me.tsmFile.Text = "&File"
        '
        'tsmEditorSimbolico
        '
        Me.tsmEditorSimbolico.Name = "tsmEditorSimbolico"
        Me.tsmEditorSimbolico.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmEditorSimbolico.Size = New System.Drawing.Size(322, 22)
        Me.tsmEditorSimbolico.Text = "Editor Simbolico"
        '
        'tsmImpostaSimboliciFissi
        '
        Me.tsmImpostaSimboliciFissi.Name = "tsmImpostaSimboliciFissi"
        Me.tsmImpostaSimboliciFissi.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmImpostaSimboliciFissi.Size = New System.Drawing.Size(322, 22)
        Me.tsmImpostaSimboliciFissi.Text = "Imposta Simbolici Fissi"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(319, 6)
        '
        'tsmImpostaDataOra
        '
        Me.tsmImpostaDataOra.Name = "tsmImpostaDataOra"
        Me.tsmImpostaDataOra.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmImpostaDataOra.Size = New System.Drawing.Size(322, 22)
        Me.tsmImpostaDataOra.Text = "Imposta Data Ora"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(319, 6)
        '
        'tsmModeEth
        '
        Me.tsmModeEth.Name = "tsmModeEth"
        Me.tsmModeEth.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmModeEth.Size = New System.Drawing.Size(322, 22)
        Me.tsmModeEth.Text = "&Imposta Modalità Ethernet"
        '
        'tsmShowConfEth
        '
        Me.tsmShowConfEth.Name = "tsmShowConfEth"
        Me.tsmShowConfEth.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmShowConfEth.Size = New System.Drawing.Size(322, 22)
        Me.tsmShowConfEth.Text = "&Mostra Configurazione Porta Ethernet"
        '
        'tsmSetDefault
        '
        Me.tsmSetDefault.Name = "tsmSetDefault"
        Me.tsmSetDefault.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmSetDefault.Size = New System.Drawing.Size(322, 22)
        Me.tsmSetDefault.Text = "Set Default da Remoto"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(319, 6)
        '
        'tsmSalvaElencoVarDebug
        '
        Me.tsmSalvaElencoVarDebug.Name = "tsmSalvaElencoVarDebug"
        Me.tsmSalvaElencoVarDebug.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmSalvaElencoVarDebug.Size = New System.Drawing.Size(322, 22)
        Me.tsmSalvaElencoVarDebug.Text = "Salva Elenco Variabili Debug"
        '
        'tsmCaricaElencoVarDebug
        '
        Me.tsmCaricaElencoVarDebug.Name = "tsmCaricaElencoVarDebug"
        Me.tsmCaricaElencoVarDebug.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmCaricaElencoVarDebug.Size = New System.Drawing.Size(322, 22)
        Me.tsmCaricaElencoVarDebug.Text = "Carica Elenco Variabili Debug"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(319, 6)
        '
        'tsmEsci
        '
        Me.tsmEsci.Name = "tsmEsci"
        Me.tsmEsci.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmEsci.Size = New System.Drawing.Size(322, 22)
        Me.tsmEsci.Text = "E&sci"
        '
        'tsmMemoria
        '
        Me.tsmMemoria.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmLeggiMemoria, Me.tsmScriviMemoria})
        Me.tsmMemoria.Name = "tsmMemoria"
        Me.tsmMemoria.Size = New System.Drawing.Size(67, 20)
        Me.tsmMemoria.Text = "&Memoria"
        '
        'tsmLeggiMemoria
        '
        Me.tsmLeggiMemoria.Name = "tsmLeggiMemoria"
        Me.tsmLeggiMemoria.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.tsmLeggiMemoria.Size = New System.Drawing.Size(206, 22)
        Me.tsmLeggiMemoria.Text = "Leggi Memoria"
        '
        'tsmScriviMemoria
        '
        Me.tsmScriviMemoria.Name = "tsmScriviMemoria"
        Me.tsmScriviMemoria.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.tsmScriviMemoria.Size = New System.Drawing.Size(206, 22)
        Me.tsmScriviMemoria.Text = "Scrivi Memoria"
        '
        'tsmDebug
        '
        Me.tsmDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHEX, Me.tsmDEC, Me.ToolStripSeparator7, Me.tsmDebugger, Me.tsmAccendiSpegniDebug, Me.ToolStripSeparator1, Me.tsmDebugGPRS})
        Me.tsmDebug.Name = "tsmDebug"
        Me.tsmDebug.Size = New System.Drawing.Size(54, 20)
        Me.tsmDebug.Text = "&Debug"
        '
        'tsmHEX
        '
        Me.tsmHEX.Name = "tsmHEX"
        Me.tsmHEX.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmHEX.Size = New System.Drawing.Size(259, 22)
        Me.tsmHEX.Text = "HEX"
        '
        'tsmDEC
        '
        Me.tsmDEC.Name = "tsmDEC"
        Me.tsmDEC.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.tsmDEC.Size = New System.Drawing.Size(259, 22)
        Me.tsmDEC.Text = "DEC"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(256, 6)
        '
        'tsmDebugger
        '
        Me.tsmDebugger.Name = "tsmDebugger"
        Me.tsmDebugger.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmDebugger.Size = New System.Drawing.Size(259, 22)
        Me.tsmDebugger.Text = "&Espandi"
        '
        'tsmAccendiSpegniDebug
        '
        Me.tsmAccendiSpegniDebug.CheckOnClick = True
        Me.tsmAccendiSpegniDebug.Name = "tsmAccendiSpegniDebug"
        Me.tsmAccendiSpegniDebug.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmAccendiSpegniDebug.Size = New System.Drawing.Size(259, 22)
        Me.tsmAccendiSpegniDebug.Text = "DEBUG = OFF"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(256, 6)
        '
        'tsmDebugGPRS
        '
        Me.tsmDebugGPRS.Name = "tsmDebugGPRS"
        Me.tsmDebugGPRS.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmDebugGPRS.Size = New System.Drawing.Size(259, 22)
        Me.tsmDebugGPRS.Text = "&Debugger MODEM GPRS = OFF"
        '
        'tsmOpzioni
        '
        Me.tsmOpzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTema, Me.tsmLinguaPC, Me.tsmPortaComPc, Me.tsmBaudRate, Me.tsmIcone, Me.ToolStripSeparator5, Me.tsmOpzioniProgetto})
        Me.tsmOpzioni.Name = "tsmOpzioni"
        Me.tsmOpzioni.Size = New System.Drawing.Size(60, 20)
        Me.tsmOpzioni.Text = "&Opzioni"
        '
        'tsmTema
        '
        Me.tsmTema.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTemaOffice2010Blue, Me.tsmTemaOffice2010Silver, Me.tsmTemaOffice2010Black, Me.ToolStripSeparator54, Me.tsmTemaSparkleOrange, Me.tsmTemaSparklePurple, Me.tsmTemaSparkleBlue, Me.ToolStripSeparator55, Me.tsmTemaProfessionalSystem, Me.tsmTemaProfessionalOffice2003})
        Me.tsmTema.Name = "tsmTema"
        Me.tsmTema.Size = New System.Drawing.Size(213, 22)
        Me.tsmTema.Text = "&Temi del Programma"
        '
        'tsmTemaOffice2010Blue
        '
        Me.tsmTemaOffice2010Blue.Checked = True
        Me.tsmTemaOffice2010Blue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmTemaOffice2010Blue.Name = "tsmTemaOffice2010Blue"
        Me.tsmTemaOffice2010Blue.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Blue.Text = "&Blu"
        '
        'tsmTemaOffice2010Silver
        '
        Me.tsmTemaOffice2010Silver.Name = "tsmTemaOffice2010Silver"
        Me.tsmTemaOffice2010Silver.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Silver.Text = "&Argento"
        '
        'tsmTemaOffice2010Black
        '
        Me.tsmTemaOffice2010Black.Name = "tsmTemaOffice2010Black"
        Me.tsmTemaOffice2010Black.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaOffice2010Black.Text = "&Nero"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(212, 6)
        '
        'tsmTemaSparkleOrange
        '
        Me.tsmTemaSparkleOrange.Name = "tsmTemaSparkleOrange"
        Me.tsmTemaSparkleOrange.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparkleOrange.Text = "&Scuro con Effetti Arancioni"
        '
        'tsmTemaSparklePurple
        '
        Me.tsmTemaSparklePurple.Name = "tsmTemaSparklePurple"
        Me.tsmTemaSparklePurple.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparklePurple.Text = "&Scuro con Effetti Viola"
        '
        'tsmTemaSparkleBlue
        '
        Me.tsmTemaSparkleBlue.Name = "tsmTemaSparkleBlue"
        Me.tsmTemaSparkleBlue.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaSparkleBlue.Text = "&Scuro con Effetti Blu"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(212, 6)
        '
        'tsmTemaProfessionalSystem
        '
        Me.tsmTemaProfessionalSystem.Name = "tsmTemaProfessionalSystem"
        Me.tsmTemaProfessionalSystem.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaProfessionalSystem.Text = "&Sistema"
        '
        'tsmTemaProfessionalOffice2003
        '
        Me.tsmTemaProfessionalOffice2003.Name = "tsmTemaProfessionalOffice2003"
        Me.tsmTemaProfessionalOffice2003.Size = New System.Drawing.Size(215, 22)
        Me.tsmTemaProfessionalOffice2003.Text = "&Professionale"
        '
        'tsmLinguaPC
        '
        Me.tsmLinguaPC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItaliano, Me.tsmInglese, Me.tsmPolacco, Me.tsmTedesco})
        Me.tsmLinguaPC.Name = "tsmLinguaPC"
        Me.tsmLinguaPC.Size = New System.Drawing.Size(213, 22)
        Me.tsmLinguaPC.Text = "&Lingua PC"
        '
        'tsmItaliano
        '
        Me.tsmItaliano.Name = "tsmItaliano"
        Me.tsmItaliano.Size = New System.Drawing.Size(116, 22)
        Me.tsmItaliano.Tag = "0"
        Me.tsmItaliano.Text = "&Italiano"
        '
        'tsmInglese
        '
        Me.tsmInglese.Name = "tsmInglese"
        Me.tsmInglese.Size = New System.Drawing.Size(116, 22)
        Me.tsmInglese.Tag = "1"
        Me.tsmInglese.Text = "Ingles&e"
        '
        'tsmPolacco
        '
        Me.tsmPolacco.Name = "tsmPolacco"
        Me.tsmPolacco.Size = New System.Drawing.Size(116, 22)
        Me.tsmPolacco.Tag = "2"
        Me.tsmPolacco.Text = "&Polacco"
        '
        'tsmTedesco
        '
        Me.tsmTedesco.Enabled = False
        Me.tsmTedesco.Name = "tsmTedesco"
        Me.tsmTedesco.Size = New System.Drawing.Size(116, 22)
        Me.tsmTedesco.Tag = "3"
        Me.tsmTedesco.Text = "&Tedesco"
        '
        'tsmPortaComPc
        '
        Me.tsmPortaComPc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscPortaComPc})
        Me.tsmPortaComPc.Name = "tsmPortaComPc"
        Me.tsmPortaComPc.Size = New System.Drawing.Size(213, 22)
        Me.tsmPortaComPc.Text = "Porta &COM PC"
        '
        'tscPortaComPc
        '
        Me.tscPortaComPc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscPortaComPc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscPortaComPc.Items.AddRange(New Object() {"COM 1", "COM 2", "COM 3", "COM 4", "COM 5", "COM 6", "COM 7", "COM 8", "COM 9", "COM 10", "COM 11", "COM 12", "COM 13", "COM 14"})
        Me.tscPortaComPc.Name = "tscPortaComPc"
        Me.tscPortaComPc.Size = New System.Drawing.Size(121, 23)
        '
        'tsmBaudRate
        '
        Me.tsmBaudRate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscBaudRate})
        Me.tsmBaudRate.Name = "tsmBaudRate"
        Me.tsmBaudRate.Size = New System.Drawing.Size(213, 22)
        Me.tsmBaudRate.Text = "Baud Rate"
        '
        'tscBaudRate
        '
        Me.tscBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscBaudRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "115200", "230400", "460800"})
        Me.tscBaudRate.Name = "tscBaudRate"
        Me.tscBaudRate.Size = New System.Drawing.Size(121, 23)
        '
        'tsmIcone
        '
        Me.tsmIcone.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscIcone})
        Me.tsmIcone.Name = "tsmIcone"
        Me.tsmIcone.Size = New System.Drawing.Size(213, 22)
        Me.tsmIcone.Text = "&Icone"
        '
        'tscIcone
        '
        Me.tscIcone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscIcone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tscIcone.Items.AddRange(New Object() {"Grandi", "Piccole"})
        Me.tscIcone.Name = "tscIcone"
        Me.tscIcone.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(210, 6)
        '
        'tsmOpzioniProgetto
        '
        Me.tsmOpzioniProgetto.Name = "tsmOpzioniProgetto"
        Me.tsmOpzioniProgetto.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmOpzioniProgetto.Size = New System.Drawing.Size(213, 22)
        Me.tsmOpzioniProgetto.Text = "Opzioni &Progetto"
        '
        'tsmQuestion
        '
        Me.tsmQuestion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp, Me.ToolStripSeparator45, Me.tsmInfo})
        Me.tsmQuestion.Name = "tsmQuestion"
        Me.tsmQuestion.Size = New System.Drawing.Size(24, 20)
        Me.tsmQuestion.Text = "&?"
        '
        'tsmHelp
        '
        Me.tsmHelp.Enabled = False
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmHelp.Size = New System.Drawing.Size(153, 22)
        Me.tsmHelp.Text = "&Help"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(150, 6)
        '
        'tsmInfo
        '
        Me.tsmInfo.Name = "tsmInfo"
        Me.tsmInfo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsmInfo.Size = New System.Drawing.Size(153, 22)
        Me.tsmInfo.Text = "&Info"
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLabelStato, Me.ToolStripStatusLabel1, Me.tssLabelFlag, Me.ToolStripStatusLabel2, Me.tssLabelCOM, Me.ToolStripStatusLabel3, Me.tssLabelIcone})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 476)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip.Size = New System.Drawing.Size(990, 43)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.Stretch = False
        Me.StatusStrip.TabIndex = 1
        '
        'tssLabelStato
        '
        Me.tssLabelStato.AutoSize = False
        Me.tssLabelStato.Image = CType(resources.GetObject("tssLabelStato.Image"), System.Drawing.Image)
        Me.tssLabelStato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelStato.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tssLabelStato.Name = "tssLabelStato"
        Me.tssLabelStato.Size = New System.Drawing.Size(500, 38)
        Me.tssLabelStato.Text = "Tema del Programma : Nero"
        Me.tssLabelStato.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 38)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'tssLabelFlag
        '
        Me.tssLabelFlag.AutoSize = False
        Me.tssLabelFlag.Name = "tssLabelFlag"
        Me.tssLabelFlag.Size = New System.Drawing.Size(40, 38)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 38)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'tssLabelCOM
        '
        Me.tssLabelCOM.AutoSize = False
        Me.tssLabelCOM.Image = CType(resources.GetObject("tssLabelCOM.Image"), System.Drawing.Image)
        Me.tssLabelCOM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelCOM.Name = "tssLabelCOM"
        Me.tssLabelCOM.Size = New System.Drawing.Size(200, 38)
        Me.tssLabelCOM.Text = "COM 1 : 19200 , None , 8 , One"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 38)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'tssLabelIcone
        '
        Me.tssLabelIcone.AutoSize = False
        Me.tssLabelIcone.Image = CType(resources.GetObject("tssLabelIcone.Image"), System.Drawing.Image)
        Me.tssLabelIcone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLabelIcone.Name = "tssLabelIcone"
        Me.tssLabelIcone.Size = New System.Drawing.Size(200, 38)
        Me.tssLabelIcone.Text = "Icone : Grandi"
        Me.tssLabelIcone.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolTipHelp
        '
        Me.ToolTipHelp.AutomaticDelay = 50
        Me.ToolTipHelp.AutoPopDelay = 30000
        Me.ToolTipHelp.BackColor = System.Drawing.Color.Khaki
        Me.ToolTipHelp.InitialDelay = 50
        Me.ToolTipHelp.ReshowDelay = 10
        Me.ToolTipHelp.ShowAlways = True
        Me.ToolTipHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTipHelp.ToolTipTitle = "Help :"
        '
        'TimerDebug
        '
        Me.TimerDebug.Interval = 1
        '
        'CheckSetDebug
        '
        Me.CheckSetDebug.CheckButtons.Add(Me.chkDATA)
        Me.CheckSetDebug.CheckButtons.Add(Me.chkALL)
        Me.CheckSetDebug.CheckedButton = Me.chkDATA
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 519)
        Me.Controls.Add(Me.PanelVelviLin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelviLin Visual  - Vers. 1.0.0.0"
        CType(Me.PanelVelviLin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVelviLin.ResumeLayout(False)
        Me.PanelVelviLin.PerformLayout()
        CType(Me.PanelDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDebugger.ResumeLayout(False)
        CType(Me.SplitContainerDebugger.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.Panel1.ResumeLayout(False)
        Me.SplitContainerDebugger.Panel1.PerformLayout()
        CType(Me.SplitContainerDebugger.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDebugger.ResumeLayout(False)
        CType(Me.PanelWide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWide.ResumeLayout(False)
        CType(Me.PanelDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDebug.ResumeLayout(False)
        CType(Me.PanelSerRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSerRem.ResumeLayout(False)
        CType(Me.dgvDebugger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.CheckSetDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
