<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniProgetto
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniProgetto))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.GroupBoxPLC = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chk1024DATA = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.rbCPU_ARM = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbFujitsuM91 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbMicro36109 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbVersioneD = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.rbStandard = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBoxRemote = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtPorta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPorta = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblIPAddr = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtIPAddr3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.GroupBoxPLC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxPLC.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPLC.Panel.SuspendLayout()
        Me.GroupBoxPLC.SuspendLayout()
        CType(Me.GroupBoxRemote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxRemote.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRemote.Panel.SuspendLayout()
        Me.GroupBoxRemote.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.GroupBoxPLC)
        Me.KryptonPanel.Controls.Add(Me.GroupBoxRemote)
        Me.KryptonPanel.Controls.Add(Me.btnAnnulla)
        Me.KryptonPanel.Controls.Add(Me.btnOK)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(464, 305)
        Me.KryptonPanel.TabIndex = 0
        '
        'GroupBoxPLC
        '
        Me.GroupBoxPLC.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxPLC.Name = "GroupBoxPLC"
        '
        'GroupBoxPLC.Panel
        '
        Me.GroupBoxPLC.Panel.Controls.Add(Me.chk1024DATA)
        Me.GroupBoxPLC.Panel.Controls.Add(Me.rbCPU_ARM)
        Me.GroupBoxPLC.Panel.Controls.Add(Me.rbFujitsuM91)
        Me.GroupBoxPLC.Panel.Controls.Add(Me.rbMicro36109)
        Me.GroupBoxPLC.Panel.Controls.Add(Me.rbVersioneD)
        Me.GroupBoxPLC.Panel.Controls.Add(Me.rbStandard)
        Me.GroupBoxPLC.Size = New System.Drawing.Size(440, 146)
        Me.GroupBoxPLC.TabIndex = 0
        Me.GroupBoxPLC.Text = "Tipo PLC"
        Me.GroupBoxPLC.Values.Heading = "Tipo PLC"
        Me.GroupBoxPLC.Values.Image = CType(resources.GetObject("GroupBoxPLC.Values.Image"), System.Drawing.Image)
        '
        'chk1024DATA
        '
        Me.chk1024DATA.CheckPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Right
        Me.chk1024DATA.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chk1024DATA.Location = New System.Drawing.Point(266, 58)
        Me.chk1024DATA.Name = "chk1024DATA"
        Me.chk1024DATA.Size = New System.Drawing.Size(150, 20)
        Me.chk1024DATA.TabIndex = 5
        Me.chk1024DATA.Text = ">> Num. DATA = 1024"
        Me.chk1024DATA.Values.Text = ">> Num. DATA = 1024"
        '
        'rbCPU_ARM
        '
        Me.rbCPU_ARM.AutoSize = False
        Me.rbCPU_ARM.Images.CheckedNormal = CType(resources.GetObject("rbCPU_ARM.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbCPU_ARM.Images.CheckedPressed = CType(resources.GetObject("rbCPU_ARM.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbCPU_ARM.Images.CheckedTracking = CType(resources.GetObject("rbCPU_ARM.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbCPU_ARM.Images.UncheckedNormal = CType(resources.GetObject("rbCPU_ARM.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbCPU_ARM.Images.UncheckedPressed = CType(resources.GetObject("rbCPU_ARM.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbCPU_ARM.Images.UncheckedTracking = CType(resources.GetObject("rbCPU_ARM.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbCPU_ARM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbCPU_ARM.Location = New System.Drawing.Point(157, 54)
        Me.rbCPU_ARM.Name = "rbCPU_ARM"
        Me.rbCPU_ARM.Size = New System.Drawing.Size(109, 29)
        Me.rbCPU_ARM.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbCPU_ARM.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbCPU_ARM.TabIndex = 4
        Me.rbCPU_ARM.Tag = "5"
        Me.rbCPU_ARM.Values.Text = "CPU ARM"
        '
        'rbFujitsuM91
        '
        Me.rbFujitsuM91.AutoSize = False
        Me.rbFujitsuM91.Images.CheckedNormal = CType(resources.GetObject("rbFujitsuM91.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbFujitsuM91.Images.CheckedPressed = CType(resources.GetObject("rbFujitsuM91.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbFujitsuM91.Images.CheckedTracking = CType(resources.GetObject("rbFujitsuM91.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbFujitsuM91.Images.UncheckedNormal = CType(resources.GetObject("rbFujitsuM91.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbFujitsuM91.Images.UncheckedPressed = CType(resources.GetObject("rbFujitsuM91.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbFujitsuM91.Images.UncheckedTracking = CType(resources.GetObject("rbFujitsuM91.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbFujitsuM91.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbFujitsuM91.Location = New System.Drawing.Point(157, 25)
        Me.rbFujitsuM91.Name = "rbFujitsuM91"
        Me.rbFujitsuM91.Size = New System.Drawing.Size(131, 29)
        Me.rbFujitsuM91.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbFujitsuM91.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbFujitsuM91.TabIndex = 3
        Me.rbFujitsuM91.Tag = "4"
        Me.rbFujitsuM91.Values.Text = "Fujitsu - M91"
        '
        'rbMicro36109
        '
        Me.rbMicro36109.AutoSize = False
        Me.rbMicro36109.Images.CheckedNormal = CType(resources.GetObject("rbMicro36109.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbMicro36109.Images.CheckedPressed = CType(resources.GetObject("rbMicro36109.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbMicro36109.Images.CheckedTracking = CType(resources.GetObject("rbMicro36109.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbMicro36109.Images.UncheckedNormal = CType(resources.GetObject("rbMicro36109.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbMicro36109.Images.UncheckedPressed = CType(resources.GetObject("rbMicro36109.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbMicro36109.Images.UncheckedTracking = CType(resources.GetObject("rbMicro36109.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbMicro36109.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbMicro36109.Location = New System.Drawing.Point(13, 67)
        Me.rbMicro36109.Name = "rbMicro36109"
        Me.rbMicro36109.Size = New System.Drawing.Size(131, 29)
        Me.rbMicro36109.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbMicro36109.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbMicro36109.TabIndex = 2
        Me.rbMicro36109.Tag = "3"
        Me.rbMicro36109.Values.Text = "Micro 36109"
        '
        'rbVersioneD
        '
        Me.rbVersioneD.AutoSize = False
        Me.rbVersioneD.Images.CheckedNormal = CType(resources.GetObject("rbVersioneD.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbVersioneD.Images.CheckedPressed = CType(resources.GetObject("rbVersioneD.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbVersioneD.Images.CheckedTracking = CType(resources.GetObject("rbVersioneD.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbVersioneD.Images.UncheckedNormal = CType(resources.GetObject("rbVersioneD.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbVersioneD.Images.UncheckedPressed = CType(resources.GetObject("rbVersioneD.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbVersioneD.Images.UncheckedTracking = CType(resources.GetObject("rbVersioneD.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbVersioneD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbVersioneD.Location = New System.Drawing.Point(13, 38)
        Me.rbVersioneD.Name = "rbVersioneD"
        Me.rbVersioneD.Size = New System.Drawing.Size(131, 29)
        Me.rbVersioneD.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbVersioneD.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbVersioneD.TabIndex = 1
        Me.rbVersioneD.Tag = "2"
        Me.rbVersioneD.Values.Text = "Versione D"
        '
        'rbStandard
        '
        Me.rbStandard.AutoSize = False
        Me.rbStandard.Checked = True
        Me.rbStandard.Images.CheckedNormal = CType(resources.GetObject("rbStandard.Images.CheckedNormal"), System.Drawing.Image)
        Me.rbStandard.Images.CheckedPressed = CType(resources.GetObject("rbStandard.Images.CheckedPressed"), System.Drawing.Image)
        Me.rbStandard.Images.CheckedTracking = CType(resources.GetObject("rbStandard.Images.CheckedTracking"), System.Drawing.Image)
        Me.rbStandard.Images.UncheckedNormal = CType(resources.GetObject("rbStandard.Images.UncheckedNormal"), System.Drawing.Image)
        Me.rbStandard.Images.UncheckedPressed = CType(resources.GetObject("rbStandard.Images.UncheckedPressed"), System.Drawing.Image)
        Me.rbStandard.Images.UncheckedTracking = CType(resources.GetObject("rbStandard.Images.UncheckedTracking"), System.Drawing.Image)
        Me.rbStandard.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.rbStandard.Location = New System.Drawing.Point(13, 9)
        Me.rbStandard.Name = "rbStandard"
        Me.rbStandard.Size = New System.Drawing.Size(131, 29)
        Me.rbStandard.StateCommon.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.rbStandard.StateCommon.Image.ImageV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.rbStandard.TabIndex = 0
        Me.rbStandard.Tag = "0"
        Me.rbStandard.Values.Text = "Standard"
        '
        'GroupBoxRemote
        '
        Me.GroupBoxRemote.Location = New System.Drawing.Point(12, 175)
        Me.GroupBoxRemote.Name = "GroupBoxRemote"
        '
        'GroupBoxRemote.Panel
        '
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtPorta)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.lblPorta)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.lblIPAddr)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr3)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr2)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr1)
        Me.GroupBoxRemote.Panel.Controls.Add(Me.txtIPAddr0)
        Me.GroupBoxRemote.Size = New System.Drawing.Size(324, 118)
        Me.GroupBoxRemote.TabIndex = 1
        Me.GroupBoxRemote.Text = "Debug da REMOTO"
        Me.GroupBoxRemote.Values.Heading = "Debug da REMOTO"
        Me.GroupBoxRemote.Values.Image = CType(resources.GetObject("GroupBoxRemote.Values.Image"), System.Drawing.Image)
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(113, 40)
        Me.txtPorta.MaxLength = 5
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(46, 20)
        Me.txtPorta.TabIndex = 6
        Me.txtPorta.Text = "2101"
        Me.txtPorta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPorta
        '
        Me.lblPorta.AutoSize = False
        Me.lblPorta.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblPorta.Location = New System.Drawing.Point(23, 41)
        Me.lblPorta.Name = "lblPorta"
        Me.lblPorta.Size = New System.Drawing.Size(90, 21)
        Me.lblPorta.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblPorta.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblPorta.TabIndex = 5
        Me.lblPorta.Values.Text = "Porta :"
        '
        'lblIPAddr
        '
        Me.lblIPAddr.AutoSize = False
        Me.lblIPAddr.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblIPAddr.Location = New System.Drawing.Point(23, 18)
        Me.lblIPAddr.Name = "lblIPAddr"
        Me.lblIPAddr.Size = New System.Drawing.Size(90, 21)
        Me.lblIPAddr.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblIPAddr.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIPAddr.TabIndex = 0
        Me.lblIPAddr.Values.Text = "Indirizzo IP :"
        '
        'txtIPAddr3
        '
        Me.txtIPAddr3.Location = New System.Drawing.Point(251, 18)
        Me.txtIPAddr3.MaxLength = 3
        Me.txtIPAddr3.Name = "txtIPAddr3"
        Me.txtIPAddr3.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr3.TabIndex = 4
        Me.txtIPAddr3.Text = "120"
        Me.txtIPAddr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr2
        '
        Me.txtIPAddr2.Location = New System.Drawing.Point(205, 18)
        Me.txtIPAddr2.MaxLength = 3
        Me.txtIPAddr2.Name = "txtIPAddr2"
        Me.txtIPAddr2.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr2.TabIndex = 3
        Me.txtIPAddr2.Text = "1"
        Me.txtIPAddr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr1
        '
        Me.txtIPAddr1.Location = New System.Drawing.Point(159, 18)
        Me.txtIPAddr1.MaxLength = 3
        Me.txtIPAddr1.Name = "txtIPAddr1"
        Me.txtIPAddr1.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr1.TabIndex = 2
        Me.txtIPAddr1.Text = "168"
        Me.txtIPAddr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr0
        '
        Me.txtIPAddr0.Location = New System.Drawing.Point(113, 18)
        Me.txtIPAddr0.MaxLength = 3
        Me.txtIPAddr0.Name = "txtIPAddr0"
        Me.txtIPAddr0.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr0.TabIndex = 1
        Me.txtIPAddr0.Text = "192"
        Me.txtIPAddr0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(342, 231)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(110, 62)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(342, 163)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 62)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'frmOpzioniProgetto
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(464, 305)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmOpzioniProgetto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opzioni Progetto"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.GroupBoxPLC.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPLC.Panel.ResumeLayout(False)
        Me.GroupBoxPLC.Panel.PerformLayout()
        CType(Me.GroupBoxPLC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPLC.ResumeLayout(False)
        CType(Me.GroupBoxRemote.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRemote.Panel.ResumeLayout(False)
        Me.GroupBoxRemote.Panel.PerformLayout()
        CType(Me.GroupBoxRemote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRemote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBoxPLC As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents rbCPU_ARM As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbFujitsuM91 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbMicro36109 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbVersioneD As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbStandard As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents GroupBoxRemote As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtPorta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblPorta As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblIPAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIPAddr3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chk1024DATA As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
