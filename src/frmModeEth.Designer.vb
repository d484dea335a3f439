<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeEth
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PanelModeEth As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnWebServer As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnProtocolli As ComponentFactory.Krypton.Toolkit.KryptonButton

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeEth))
        Me.PanelModeEth = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.btnChiudi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnWebServer = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnProtocolli = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.PanelModeEth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelModeEth.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelModeEth
        '
        Me.PanelModeEth.Controls.Add(Me.lblTitolo)
        Me.PanelModeEth.Controls.Add(Me.btnChiudi)
        Me.PanelModeEth.Controls.Add(Me.btnWebServer)
        Me.PanelModeEth.Controls.Add(Me.btnProtocolli)
        Me.PanelModeEth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelModeEth.Location = New System.Drawing.Point(0, 0)
        Me.PanelModeEth.Name = "PanelModeEth"
        Me.PanelModeEth.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ContextMenuOuter
        Me.PanelModeEth.Size = New System.Drawing.Size(543, 144)
        Me.PanelModeEth.TabIndex = 0
        '
        'lblTitolo
        '
        Me.lblTitolo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTitolo.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTitolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitolo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Black
        Me.lblTitolo.Image = My.Resources.Info16
        Me.lblTitolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitolo.Location = New System.Drawing.Point(9, 9)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(525, 42)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "x"
        Me.lblTitolo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnChiudi
        '
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Location = New System.Drawing.Point(363, 54)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(171, 78)
        Me.btnChiudi.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnChiudi.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Values.Image = CType(resources.GetObject("btnChiudi.Values.Image"), System.Drawing.Image)
        Me.btnChiudi.Values.Text = "Chiudi [ C ]"
        '
        'btnWebServer
        '
        Me.btnWebServer.Location = New System.Drawing.Point(186, 54)
        Me.btnWebServer.Name = "btnWebServer"
        Me.btnWebServer.Size = New System.Drawing.Size(171, 78)
        Me.btnWebServer.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnWebServer.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnWebServer.TabIndex = 2
        Me.btnWebServer.Values.Image = CType(resources.GetObject("btnWebServer.Values.Image"), System.Drawing.Image)
        Me.btnWebServer.Values.Text = "Imposta : Web Server [ W ]"
        '
        'btnProtocolli
        '
        Me.btnProtocolli.Location = New System.Drawing.Point(9, 54)
        Me.btnProtocolli.Name = "btnProtocolli"
        Me.btnProtocolli.Size = New System.Drawing.Size(171, 78)
        Me.btnProtocolli.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnProtocolli.StateCommon.Content.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnProtocolli.TabIndex = 1
        Me.btnProtocolli.Values.Image = CType(resources.GetObject("btnProtocolli.Values.Image"), System.Drawing.Image)
        Me.btnProtocolli.Values.Text = "Imposta : Protocolli [ P ]"
        '
        'frmModeEth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(543, 144)
        Me.Controls.Add(Me.PanelModeEth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModeEth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x"
        CType(Me.PanelModeEth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelModeEth.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblTitolo As System.Windows.Forms.Label
End Class
