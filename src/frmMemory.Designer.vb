<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemory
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemory))
        Me.PanelEEprom = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.txtAddrFinale = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtAddrIniziale = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.rbLONG = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbWORD = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbBYTE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.lblDuePunti5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblCOM = New System.Windows.Forms.Label()
        Me.lblAttendere = New System.Windows.Forms.Label()
        Me.lblAddrFinale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAddrIniziale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.btnCambio = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnStart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEsci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBoxEEprom = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblDuePunti3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDuePunti1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblPercentuale = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValByteTx = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValByteTotali = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblStato = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTrasmessi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDaTrasmettere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelDebug = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rbQuadFlash = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbEEprom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbDATA = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picLeggiMemoria = New System.Windows.Forms.PictureBox()
        Me.picScriviMemoria = New System.Windows.Forms.PictureBox()
        Me.TimerMemory = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEEprom.SuspendLayout()
        CType(Me.GroupBoxEEprom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxEEprom.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxEEprom.Panel.SuspendLayout()
        Me.GroupBoxEEprom.SuspendLayout()
        CType(Me.PanelDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDebug.SuspendLayout()
        CType(Me.picLeggiMemoria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScriviMemoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEEprom
        '
        Me.PanelEEprom.Controls.Add(Me.lblHelp)
        Me.PanelEEprom.Controls.Add(Me.txtAddrFinale)
        Me.PanelEEprom.Controls.Add(Me.txtAddrIniziale)
        Me.PanelEEprom.Controls.Add(Me.rbLONG)
        Me.PanelEEprom.Controls.Add(Me.rbWORD)
        Me.PanelEEprom.Controls.Add(Me.rbBYTE)
        Me.PanelEEprom.Controls.Add(Me.lblTitolo)
        Me.PanelEEprom.Controls.Add(Me.lblDuePunti5)
        Me.PanelEEprom.Controls.Add(Me.lblDuePunti4)
        Me.PanelEEprom.Controls.Add(Me.lblCOM)
        Me.PanelEEprom.Controls.Add(Me.lblAttendere)
        Me.PanelEEprom.Controls.Add(Me.lblAddrFinale)
        Me.PanelEEprom.Controls.Add(Me.lblAddrIniziale)
        Me.PanelEEprom.Controls.Add(Me.ProgressBar)
        Me.PanelEEprom.Controls.Add(Me.btnCambio)
        Me.PanelEEprom.Controls.Add(Me.btnStart)
        Me.PanelEEprom.Controls.Add(Me.btnAnnulla)
        Me.PanelEEprom.Controls.Add(Me.btnEsci)
        Me.PanelEEprom.Controls.Add(Me.GroupBoxEEprom)
        Me.PanelEEprom.Controls.Add(Me.PanelDebug)
        Me.PanelEEprom.Controls.Add(Me.picLeggiMemoria)
        Me.PanelEEprom.Controls.Add(Me.picScriviMemoria)
        Me.PanelEEprom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEEprom.Location = New System.Drawing.Point(0, 0)
        Me.PanelEEprom.Name = "PanelEEprom"
        Me.PanelEEprom.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelEEprom.Size = New System.Drawing.Size(515, 425)
        Me.PanelEEprom.TabIndex = 0
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Image = My.Resources.Info16
        Me.lblHelp.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHelp.Location = New System.Drawing.Point(353, 85)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(148, 47)
        Me.lblHelp.TabIndex = 64
        Me.lblHelp.Text = "..."
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAddrFinale
        '
        Me.txtAddrFinale.Location = New System.Drawing.Point(226, 112)
        Me.txtAddrFinale.Name = "txtAddrFinale"
        Me.txtAddrFinale.Size = New System.Drawing.Size(103, 20)
        Me.txtAddrFinale.TabIndex = 63
        Me.txtAddrFinale.Text = "0"
        Me.txtAddrFinale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAddrIniziale
        '
        Me.txtAddrIniziale.Location = New System.Drawing.Point(226, 85)
        Me.txtAddrIniziale.Name = "txtAddrIniziale"
        Me.txtAddrIniziale.Size = New System.Drawing.Size(103, 20)
        Me.txtAddrIniziale.TabIndex = 62
        Me.txtAddrIniziale.Text = "0"
        Me.txtAddrIniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbLONG
        '
        Me.rbLONG.AutoSize = False
        Me.rbLONG.Images.CheckedNormal = CType(resources.GetObject("rbLONG.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbLONG.Images.CheckedPressed = CType(resources.GetObject("rbLONG.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbLONG.Images.CheckedTracking = CType(resources.GetObject("rbLONG.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbLONG.Images.UncheckedNormal = CType(resources.GetObject("rbLONG.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbLONG.Images.UncheckedPressed = CType(resources.GetObject("rbLONG.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbLONG.Images.UncheckedTracking = CType(resources.GetObject("rbLONG.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbLONG.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbLONG.Location = New System.Drawing.Point(353, 50)
        Me.rbLONG.Name = "rbLONG"
        Me.rbLONG.Size = New System.Drawing.Size(143, 29)
        Me.rbLONG.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbLONG.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbLONG.TabIndex = 61
        Me.rbLONG.Tag = "1"
        Me.rbLONG.Values.Text = "Lettura a LONG"
        '
        'rbWORD
        '
        Me.rbWORD.AutoSize = False
        Me.rbWORD.Images.CheckedNormal = CType(resources.GetObject("rbWORD.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbWORD.Images.CheckedPressed = CType(resources.GetObject("rbWORD.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbWORD.Images.CheckedTracking = CType(resources.GetObject("rbWORD.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedNormal = CType(resources.GetObject("rbWORD.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedPressed = CType(resources.GetObject("rbWORD.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbWORD.Images.UncheckedTracking = CType(resources.GetObject("rbWORD.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbWORD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbWORD.Location = New System.Drawing.Point(186, 50)
        Me.rbWORD.Name = "rbWORD"
        Me.rbWORD.Size = New System.Drawing.Size(143, 29)
        Me.rbWORD.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbWORD.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbWORD.TabIndex = 1
        Me.rbWORD.Tag = "1"
        Me.rbWORD.Values.Text = "Lettura a WORD"
        '
        'rbBYTE
        '
        Me.rbBYTE.AutoSize = False
        Me.rbBYTE.Checked = True
        Me.rbBYTE.Images.CheckedNormal = CType(resources.GetObject("rbBYTE.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbBYTE.Images.CheckedPressed = CType(resources.GetObject("rbBYTE.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbBYTE.Images.CheckedTracking = CType(resources.GetObject("rbBYTE.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedNormal = CType(resources.GetObject("rbBYTE.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedPressed = CType(resources.GetObject("rbBYTE.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbBYTE.Images.UncheckedTracking = CType(resources.GetObject("rbBYTE.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbBYTE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbBYTE.Location = New System.Drawing.Point(19, 50)
        Me.rbBYTE.Name = "rbBYTE"
        Me.rbBYTE.Size = New System.Drawing.Size(143, 29)
        Me.rbBYTE.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbBYTE.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbBYTE.TabIndex = 0
        Me.rbBYTE.Tag = "0"
        Me.rbBYTE.Values.Text = "Lettura a BYTE"
        '
        'lblTitolo
        '
        Me.lblTitolo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(17, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(484, 38)
        Me.lblTitolo.TabIndex = 2
        Me.lblTitolo.Text = "Digitare il valore Iniziale (BYTE/WORD) e il valore Finale (BYTE/WORD) o sceglierl" & _
    "i direttamente dall'elenco!"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDuePunti5
        '
        Me.lblDuePunti5.AutoSize = False
        Me.lblDuePunti5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti5.Location = New System.Drawing.Point(188, 111)
        Me.lblDuePunti5.Name = "lblDuePunti5"
        Me.lblDuePunti5.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti5.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti5.TabIndex = 6
        Me.lblDuePunti5.Values.Text = ":"
        '
        'lblDuePunti4
        '
        Me.lblDuePunti4.AutoSize = False
        Me.lblDuePunti4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti4.Location = New System.Drawing.Point(188, 84)
        Me.lblDuePunti4.Name = "lblDuePunti4"
        Me.lblDuePunti4.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti4.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti4.TabIndex = 4
        Me.lblDuePunti4.Values.Text = ":"
        '
        'lblCOM
        '
        Me.lblCOM.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblCOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOM.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOM.ForeColor = System.Drawing.Color.Black
        Me.lblCOM.Image = CType(resources.GetObject("lblCOM.Image"), System.Drawing.Image)
        Me.lblCOM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCOM.Location = New System.Drawing.Point(17, 318)
        Me.lblCOM.Name = "lblCOM"
        Me.lblCOM.Size = New System.Drawing.Size(145, 45)
        Me.lblCOM.TabIndex = 9
        Me.lblCOM.Text = "COM 1 : 9600"
        Me.lblCOM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAttendere
        '
        Me.lblAttendere.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblAttendere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAttendere.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.ForeColor = System.Drawing.Color.Black
        Me.lblAttendere.Image = CType(resources.GetObject("lblAttendere.Image"), System.Drawing.Image)
        Me.lblAttendere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAttendere.Location = New System.Drawing.Point(172, 318)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(201, 45)
        Me.lblAttendere.TabIndex = 10
        Me.lblAttendere.Text = "Attendere Prego"
        Me.lblAttendere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAttendere.Visible = False
        '
        'lblAddrFinale
        '
        Me.lblAddrFinale.AutoSize = False
        Me.lblAddrFinale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAddrFinale.Location = New System.Drawing.Point(55, 111)
        Me.lblAddrFinale.Name = "lblAddrFinale"
        Me.lblAddrFinale.Size = New System.Drawing.Size(111, 21)
        Me.lblAddrFinale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrFinale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrFinale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAddrFinale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrFinale.TabIndex = 5
        Me.lblAddrFinale.Values.Text = "BYTE - Finale"
        '
        'lblAddrIniziale
        '
        Me.lblAddrIniziale.AutoSize = False
        Me.lblAddrIniziale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAddrIniziale.Location = New System.Drawing.Point(55, 84)
        Me.lblAddrIniziale.Name = "lblAddrIniziale"
        Me.lblAddrIniziale.Size = New System.Drawing.Size(111, 21)
        Me.lblAddrIniziale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrIniziale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrIniziale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAddrIniziale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblAddrIniziale.TabIndex = 3
        Me.lblAddrIniziale.Values.Text = "BYTE - Iniziale"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(17, 267)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(356, 45)
        Me.ProgressBar.TabIndex = 8
        '
        'btnCambio
        '
        Me.btnCambio.Location = New System.Drawing.Point(17, 368)
        Me.btnCambio.Name = "btnCambio"
        Me.btnCambio.Size = New System.Drawing.Size(356, 45)
        Me.btnCambio.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnCambio.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnCambio.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnCambio.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnCambio.TabIndex = 14
        Me.btnCambio.Values.Image = CType(resources.GetObject("btnCambio.Values.Image"), System.Drawing.Image)
        Me.btnCambio.Values.Text = "Passa a : ""Scrivi EEprom"" [ F1 ]"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(379, 317)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(122, 45)
        Me.btnStart.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnStart.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnStart.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnStart.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnStart.TabIndex = 12
        Me.btnStart.Values.Image = CType(resources.GetObject("btnStart.Values.Image"), System.Drawing.Image)
        Me.btnStart.Values.Text = "Start [ F3 ]"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(379, 267)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(122, 45)
        Me.btnAnnulla.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnAnnulla.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnAnnulla.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAnnulla.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla [ F2 ]"
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(379, 368)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(122, 45)
        Me.btnEsci.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnEsci.StateCommon.Content.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.MultiLine = ComponentFactory.Krypton.Toolkit.InheritBool.[True]
        Me.btnEsci.StateCommon.Content.ShortText.MultiLineH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnEsci.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnEsci.TabIndex = 13
        Me.btnEsci.Values.Image = CType(resources.GetObject("btnEsci.Values.Image"), System.Drawing.Image)
        Me.btnEsci.Values.Text = "Esci [ F4 ]"
        '
        'GroupBoxEEprom
        '
        Me.GroupBoxEEprom.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.GroupBoxEEprom.Location = New System.Drawing.Point(17, 139)
        Me.GroupBoxEEprom.Name = "GroupBoxEEprom"
        '
        'GroupBoxEEprom.Panel
        '
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti3)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti2)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDuePunti1)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblPercentuale)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblValByteTx)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblValByteTotali)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblStato)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblTrasmessi)
        Me.GroupBoxEEprom.Panel.Controls.Add(Me.lblDaTrasmettere)
        Me.GroupBoxEEprom.Size = New System.Drawing.Size(291, 121)
        Me.GroupBoxEEprom.TabIndex = 7
        Me.GroupBoxEEprom.Text = "EEprom"
        Me.GroupBoxEEprom.Values.Heading = "EEprom"
        Me.GroupBoxEEprom.Values.Image = CType(resources.GetObject("GroupBoxEEprom.Values.Image"), System.Drawing.Image)
        '
        'lblDuePunti3
        '
        Me.lblDuePunti3.AutoSize = False
        Me.lblDuePunti3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti3.Location = New System.Drawing.Point(138, 59)
        Me.lblDuePunti3.Name = "lblDuePunti3"
        Me.lblDuePunti3.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti3.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti3.TabIndex = 9
        Me.lblDuePunti3.Values.Text = ":"
        '
        'lblDuePunti2
        '
        Me.lblDuePunti2.AutoSize = False
        Me.lblDuePunti2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti2.Location = New System.Drawing.Point(138, 32)
        Me.lblDuePunti2.Name = "lblDuePunti2"
        Me.lblDuePunti2.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti2.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti2.TabIndex = 6
        Me.lblDuePunti2.Values.Text = ":"
        '
        'lblDuePunti1
        '
        Me.lblDuePunti1.AutoSize = False
        Me.lblDuePunti1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDuePunti1.Location = New System.Drawing.Point(138, 5)
        Me.lblDuePunti1.Name = "lblDuePunti1"
        Me.lblDuePunti1.Size = New System.Drawing.Size(32, 21)
        Me.lblDuePunti1.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDuePunti1.TabIndex = 3
        Me.lblDuePunti1.Values.Text = ":"
        '
        'lblPercentuale
        '
        Me.lblPercentuale.AutoSize = False
        Me.lblPercentuale.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblPercentuale.Location = New System.Drawing.Point(170, 59)
        Me.lblPercentuale.Name = "lblPercentuale"
        Me.lblPercentuale.Size = New System.Drawing.Size(105, 21)
        Me.lblPercentuale.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblPercentuale.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPercentuale.TabIndex = 10
        Me.lblPercentuale.Values.Image = CType(resources.GetObject("lblPercentuale.Values.Image"), System.Drawing.Image)
        Me.lblPercentuale.Values.Text = "0 %"
        '
        'lblValByteTx
        '
        Me.lblValByteTx.AutoSize = False
        Me.lblValByteTx.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValByteTx.Location = New System.Drawing.Point(170, 32)
        Me.lblValByteTx.Name = "lblValByteTx"
        Me.lblValByteTx.Size = New System.Drawing.Size(105, 21)
        Me.lblValByteTx.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTx.TabIndex = 7
        Me.lblValByteTx.Values.Text = "0"
        '
        'lblValByteTotali
        '
        Me.lblValByteTotali.AutoSize = False
        Me.lblValByteTotali.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblValByteTotali.Location = New System.Drawing.Point(170, 5)
        Me.lblValByteTotali.Name = "lblValByteTotali"
        Me.lblValByteTotali.Size = New System.Drawing.Size(105, 21)
        Me.lblValByteTotali.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblValByteTotali.TabIndex = 4
        Me.lblValByteTotali.Values.Text = "0"
        '
        'lblStato
        '
        Me.lblStato.AutoSize = False
        Me.lblStato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblStato.Location = New System.Drawing.Point(11, 59)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(127, 21)
        Me.lblStato.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblStato.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblStato.TabIndex = 8
        Me.lblStato.Values.Text = "Stato"
        '
        'lblTrasmessi
        '
        Me.lblTrasmessi.AutoSize = False
        Me.lblTrasmessi.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTrasmessi.Location = New System.Drawing.Point(11, 32)
        Me.lblTrasmessi.Name = "lblTrasmessi"
        Me.lblTrasmessi.Size = New System.Drawing.Size(127, 21)
        Me.lblTrasmessi.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblTrasmessi.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblTrasmessi.TabIndex = 5
        Me.lblTrasmessi.Values.Text = "Bytes Trasmessi"
        '
        'lblDaTrasmettere
        '
        Me.lblDaTrasmettere.AutoSize = False
        Me.lblDaTrasmettere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblDaTrasmettere.Location = New System.Drawing.Point(11, 5)
        Me.lblDaTrasmettere.Name = "lblDaTrasmettere"
        Me.lblDaTrasmettere.Size = New System.Drawing.Size(127, 21)
        Me.lblDaTrasmettere.StateCommon.LongText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.StateCommon.LongText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblDaTrasmettere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblDaTrasmettere.TabIndex = 2
        Me.lblDaTrasmettere.Values.Text = "Bytes da Trasmettere"
        '
        'PanelDebug
        '
        Me.PanelDebug.Controls.Add(Me.rbQuadFlash)
        Me.PanelDebug.Controls.Add(Me.rbEEprom)
        Me.PanelDebug.Controls.Add(Me.rbDATA)
        Me.PanelDebug.Location = New System.Drawing.Point(318, 154)
        Me.PanelDebug.Name = "PanelDebug"
        Me.PanelDebug.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelDebug.Size = New System.Drawing.Size(183, 106)
        Me.PanelDebug.TabIndex = 60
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
        Me.rbQuadFlash.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbQuadFlash.Location = New System.Drawing.Point(12, 65)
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
        Me.rbEEprom.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbEEprom.Location = New System.Drawing.Point(12, 41)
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
        Me.rbDATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDATA.Location = New System.Drawing.Point(12, 17)
        Me.rbDATA.Name = "rbDATA"
        Me.rbDATA.Size = New System.Drawing.Size(158, 24)
        Me.rbDATA.TabIndex = 0
        Me.rbDATA.Values.Text = "DATA [ d ] - F10"
        '
        'picLeggiMemoria
        '
        Me.picLeggiMemoria.BackColor = System.Drawing.Color.Transparent
        Me.picLeggiMemoria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLeggiMemoria.Image = CType(resources.GetObject("picLeggiMemoria.Image"), System.Drawing.Image)
        Me.picLeggiMemoria.Location = New System.Drawing.Point(318, 154)
        Me.picLeggiMemoria.Name = "picLeggiMemoria"
        Me.picLeggiMemoria.Size = New System.Drawing.Size(183, 106)
        Me.picLeggiMemoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLeggiMemoria.TabIndex = 59
        Me.picLeggiMemoria.TabStop = False
        '
        'picScriviMemoria
        '
        Me.picScriviMemoria.BackColor = System.Drawing.Color.Transparent
        Me.picScriviMemoria.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picScriviMemoria.Image = CType(resources.GetObject("picScriviMemoria.Image"), System.Drawing.Image)
        Me.picScriviMemoria.Location = New System.Drawing.Point(318, 154)
        Me.picScriviMemoria.Name = "picScriviMemoria"
        Me.picScriviMemoria.Size = New System.Drawing.Size(183, 106)
        Me.picScriviMemoria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picScriviMemoria.TabIndex = 37
        Me.picScriviMemoria.TabStop = False
        '
        'TimerMemory
        '
        Me.TimerMemory.Enabled = True
        '
        'frmMemory
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(515, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelEEprom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMemory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Memoria"
        CType(Me.PanelEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEEprom.ResumeLayout(False)
        Me.PanelEEprom.PerformLayout()
        CType(Me.GroupBoxEEprom.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEEprom.Panel.ResumeLayout(False)
        CType(Me.GroupBoxEEprom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxEEprom.ResumeLayout(False)
        CType(Me.PanelDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDebug.ResumeLayout(False)
        CType(Me.picLeggiMemoria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScriviMemoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEEprom As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picScriviMemoria As System.Windows.Forms.PictureBox
    Friend WithEvents btnEsci As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCambio As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblAddrFinale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblAddrIniziale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TimerMemory As System.Windows.Forms.Timer
    Private WithEvents lblCOM As System.Windows.Forms.Label
    Private WithEvents lblAttendere As System.Windows.Forms.Label
    Friend WithEvents GroupBoxEEprom As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents lblDuePunti3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblPercentuale As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValByteTx As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValByteTotali As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblStato As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTrasmessi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDaTrasmettere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLeggiMemoria As System.Windows.Forms.PictureBox
    Friend WithEvents rbWORD As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbBYTE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblDuePunti5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDuePunti4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents PanelDebug As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbQuadFlash As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbEEprom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDATA As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbLONG As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtAddrIniziale As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtAddrFinale As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents lblHelp As System.Windows.Forms.Label
End Class
