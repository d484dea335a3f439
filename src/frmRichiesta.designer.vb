<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRichiesta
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRichiesta))
        Me.PanelRichiesta = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PanelSegno = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbConSegno = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbSenzaSegno = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PanelDecHex = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbHEX = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rbDEC = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.dudSegno = New System.Windows.Forms.DomainUpDown
        Me.lblRichiesta = New System.Windows.Forms.Label
        Me.cmbRichiesta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picSfondo = New System.Windows.Forms.PictureBox
        Me.txtRisposta = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.rbInFondo = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.cmbIncremento = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.rbPosCorrente = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblIncremento = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ImageListBackground = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PanelRichiesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRichiesta.SuspendLayout()
        CType(Me.PanelSegno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSegno.SuspendLayout()
        CType(Me.PanelDecHex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDecHex.SuspendLayout()
        CType(Me.cmbRichiesta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIncremento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelRichiesta
        '
        Me.PanelRichiesta.Controls.Add(Me.PanelSegno)
        Me.PanelRichiesta.Controls.Add(Me.PanelDecHex)
        Me.PanelRichiesta.Controls.Add(Me.dudSegno)
        Me.PanelRichiesta.Controls.Add(Me.lblRichiesta)
        Me.PanelRichiesta.Controls.Add(Me.cmbRichiesta)
        Me.PanelRichiesta.Controls.Add(Me.btnAnnulla)
        Me.PanelRichiesta.Controls.Add(Me.btnOK)
        Me.PanelRichiesta.Controls.Add(Me.picSfondo)
        Me.PanelRichiesta.Controls.Add(Me.txtRisposta)
        Me.PanelRichiesta.Controls.Add(Me.rbInFondo)
        Me.PanelRichiesta.Controls.Add(Me.cmbIncremento)
        Me.PanelRichiesta.Controls.Add(Me.rbPosCorrente)
        Me.PanelRichiesta.Controls.Add(Me.lblIncremento)
        Me.PanelRichiesta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRichiesta.Location = New System.Drawing.Point(0, 0)
        Me.PanelRichiesta.Name = "PanelRichiesta"
        Me.PanelRichiesta.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormDialog
        Me.PanelRichiesta.Size = New System.Drawing.Size(520, 171)
        Me.PanelRichiesta.TabIndex = 0
        '
        'PanelSegno
        '
        Me.PanelSegno.Controls.Add(Me.rbConSegno)
        Me.PanelSegno.Controls.Add(Me.rbSenzaSegno)
        Me.PanelSegno.Location = New System.Drawing.Point(191, 104)
        Me.PanelSegno.Name = "PanelSegno"
        Me.PanelSegno.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormDialog
        Me.PanelSegno.Size = New System.Drawing.Size(117, 55)
        Me.PanelSegno.TabIndex = 11
        '
        'rbConSegno
        '
        Me.rbConSegno.AutoSize = False
        Me.rbConSegno.Checked = True
        Me.rbConSegno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbConSegno.Location = New System.Drawing.Point(5, 5)
        Me.rbConSegno.Name = "rbConSegno"
        Me.rbConSegno.Size = New System.Drawing.Size(107, 20)
        Me.rbConSegno.TabIndex = 0
        Me.rbConSegno.Tag = "0"
        Me.rbConSegno.Values.Text = "CON Segno"
        '
        'rbSenzaSegno
        '
        Me.rbSenzaSegno.AutoSize = False
        Me.rbSenzaSegno.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbSenzaSegno.Location = New System.Drawing.Point(5, 30)
        Me.rbSenzaSegno.Name = "rbSenzaSegno"
        Me.rbSenzaSegno.Size = New System.Drawing.Size(107, 20)
        Me.rbSenzaSegno.TabIndex = 1
        Me.rbSenzaSegno.Tag = "0"
        Me.rbSenzaSegno.Values.Text = "SENZA Segno"
        '
        'PanelDecHex
        '
        Me.PanelDecHex.Controls.Add(Me.rbHEX)
        Me.PanelDecHex.Controls.Add(Me.rbDEC)
        Me.PanelDecHex.Location = New System.Drawing.Point(136, 104)
        Me.PanelDecHex.Name = "PanelDecHex"
        Me.PanelDecHex.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormDialog
        Me.PanelDecHex.Size = New System.Drawing.Size(55, 55)
        Me.PanelDecHex.TabIndex = 10
        '
        'rbHEX
        '
        Me.rbHEX.AutoSize = False
        Me.rbHEX.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbHEX.Location = New System.Drawing.Point(5, 30)
        Me.rbHEX.Name = "rbHEX"
        Me.rbHEX.Size = New System.Drawing.Size(45, 20)
        Me.rbHEX.TabIndex = 1
        Me.rbHEX.Tag = "0"
        Me.rbHEX.Values.Text = "HEX"
        '
        'rbDEC
        '
        Me.rbDEC.AutoSize = False
        Me.rbDEC.Checked = True
        Me.rbDEC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbDEC.Location = New System.Drawing.Point(5, 5)
        Me.rbDEC.Name = "rbDEC"
        Me.rbDEC.Size = New System.Drawing.Size(45, 20)
        Me.rbDEC.TabIndex = 0
        Me.rbDEC.Tag = "0"
        Me.rbDEC.Values.Text = "DEC"
        '
        'dudSegno
        '
        Me.dudSegno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dudSegno.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dudSegno.InterceptArrowKeys = False
        Me.dudSegno.Items.Add("+")
        Me.dudSegno.Items.Add("-")
        Me.dudSegno.Location = New System.Drawing.Point(136, 59)
        Me.dudSegno.Name = "dudSegno"
        Me.dudSegno.ReadOnly = True
        Me.dudSegno.Size = New System.Drawing.Size(32, 20)
        Me.dudSegno.TabIndex = 1
        Me.dudSegno.Text = "+"
        Me.dudSegno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.dudSegno.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.dudSegno.Visible = False
        '
        'lblRichiesta
        '
        Me.lblRichiesta.BackColor = System.Drawing.Color.LightYellow
        Me.lblRichiesta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRichiesta.ForeColor = System.Drawing.Color.Black
        Me.lblRichiesta.Location = New System.Drawing.Point(136, 8)
        Me.lblRichiesta.Name = "lblRichiesta"
        Me.lblRichiesta.Size = New System.Drawing.Size(368, 42)
        Me.lblRichiesta.TabIndex = 0
        Me.lblRichiesta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbRichiesta
        '
        Me.cmbRichiesta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRichiesta.DropDownWidth = 194
        Me.cmbRichiesta.Location = New System.Drawing.Point(229, 59)
        Me.cmbRichiesta.Name = "cmbRichiesta"
        Me.cmbRichiesta.Size = New System.Drawing.Size(194, 21)
        Me.cmbRichiesta.TabIndex = 3
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(414, 116)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(94, 44)
        Me.btnAnnulla.TabIndex = 9
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(314, 116)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 44)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Location = New System.Drawing.Point(4, 8)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 151)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 5
        Me.picSfondo.TabStop = False
        '
        'txtRisposta
        '
        Me.txtRisposta.Location = New System.Drawing.Point(136, 59)
        Me.txtRisposta.MaxLength = 40
        Me.txtRisposta.Name = "txtRisposta"
        Me.txtRisposta.Size = New System.Drawing.Size(368, 20)
        Me.txtRisposta.TabIndex = 2
        Me.txtRisposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbInFondo
        '
        Me.rbInFondo.AutoSize = False
        Me.rbInFondo.Checked = True
        Me.rbInFondo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbInFondo.Location = New System.Drawing.Point(305, 89)
        Me.rbInFondo.Name = "rbInFondo"
        Me.rbInFondo.Size = New System.Drawing.Size(199, 20)
        Me.rbInFondo.TabIndex = 6
        Me.rbInFondo.Values.Text = "In fondo al Network"
        Me.rbInFondo.Visible = False
        '
        'cmbIncremento
        '
        Me.cmbIncremento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncremento.DropDownWidth = 194
        Me.cmbIncremento.Location = New System.Drawing.Point(329, 89)
        Me.cmbIncremento.Name = "cmbIncremento"
        Me.cmbIncremento.Size = New System.Drawing.Size(94, 21)
        Me.cmbIncremento.TabIndex = 7
        Me.cmbIncremento.Visible = False
        '
        'rbPosCorrente
        '
        Me.rbPosCorrente.AutoSize = False
        Me.rbPosCorrente.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.rbPosCorrente.Location = New System.Drawing.Point(136, 89)
        Me.rbPosCorrente.Name = "rbPosCorrente"
        Me.rbPosCorrente.Size = New System.Drawing.Size(155, 20)
        Me.rbPosCorrente.TabIndex = 4
        Me.rbPosCorrente.Values.Text = "Nella posizione corrente"
        Me.rbPosCorrente.Visible = False
        '
        'lblIncremento
        '
        Me.lblIncremento.AutoSize = False
        Me.lblIncremento.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblIncremento.Location = New System.Drawing.Point(136, 89)
        Me.lblIncremento.Name = "lblIncremento"
        Me.lblIncremento.Size = New System.Drawing.Size(187, 21)
        Me.lblIncremento.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblIncremento.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblIncremento.TabIndex = 6
        Me.lblIncremento.UseMnemonic = False
        Me.lblIncremento.Values.Text = "Incrementa di [0 = Copia] :"
        Me.lblIncremento.Visible = False
        '
        'ImageListBackground
        '
        Me.ImageListBackground.ImageStream = CType(resources.GetObject("ImageListBackground.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListBackground.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListBackground.Images.SetKeyName(0, "New Value OK.png")
        Me.ImageListBackground.Images.SetKeyName(1, "ScriviSimbolico.png")
        '
        'frmRichiesta
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(520, 171)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelRichiesta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRichiesta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Richiesta"
        Me.TopMost = True
        CType(Me.PanelRichiesta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRichiesta.ResumeLayout(False)
        Me.PanelRichiesta.PerformLayout()
        CType(Me.PanelSegno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegno.ResumeLayout(False)
        CType(Me.PanelDecHex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDecHex.ResumeLayout(False)
        CType(Me.cmbRichiesta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIncremento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelRichiesta As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbRichiesta As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtRisposta As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListBackground As System.Windows.Forms.ImageList
    Friend WithEvents lblRichiesta As System.Windows.Forms.Label
    Friend WithEvents rbInFondo As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbPosCorrente As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblIncremento As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbIncremento As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents dudSegno As System.Windows.Forms.DomainUpDown
    Friend WithEvents PanelDecHex As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbSenzaSegno As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbConSegno As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbHEX As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDEC As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelSegno As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
