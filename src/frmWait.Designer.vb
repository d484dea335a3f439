<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWait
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWait))
        Me.PanelWait = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblMessaggio = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblAttendere = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSfondo = New System.Windows.Forms.PictureBox()
        Me.TimerTesti = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelWait.SuspendLayout()
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelWait
        '
        Me.PanelWait.Controls.Add(Me.btnAnnulla)
        Me.PanelWait.Controls.Add(Me.lblInfo)
        Me.PanelWait.Controls.Add(Me.lblMessaggio)
        Me.PanelWait.Controls.Add(Me.lblAttendere)
        Me.PanelWait.Controls.Add(Me.picSfondo)
        Me.PanelWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelWait.Location = New System.Drawing.Point(0, 0)
        Me.PanelWait.Name = "PanelWait"
        Me.PanelWait.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelWait.Size = New System.Drawing.Size(386, 163)
        Me.PanelWait.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(140, 89)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(234, 44)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = False
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblInfo.Location = New System.Drawing.Point(12, 139)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(331, 21)
        Me.lblInfo.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfo.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Values.Text = ""
        '
        'lblMessaggio
        '
        Me.lblMessaggio.AutoSize = False
        Me.lblMessaggio.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblMessaggio.Location = New System.Drawing.Point(140, 13)
        Me.lblMessaggio.Name = "lblMessaggio"
        Me.lblMessaggio.Size = New System.Drawing.Size(234, 21)
        Me.lblMessaggio.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMessaggio.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblMessaggio.TabIndex = 0
        Me.lblMessaggio.Values.Text = ""
        '
        'lblAttendere
        '
        Me.lblAttendere.AutoSize = False
        Me.lblAttendere.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblAttendere.Location = New System.Drawing.Point(140, 40)
        Me.lblAttendere.Name = "lblAttendere"
        Me.lblAttendere.Size = New System.Drawing.Size(234, 45)
        Me.lblAttendere.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendere.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAttendere.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.lblAttendere.TabIndex = 1
        Me.lblAttendere.Values.Text = "Attendere Prego..."
        '
        'picSfondo
        '
        Me.picSfondo.BackColor = System.Drawing.Color.Transparent
        Me.picSfondo.Image = CType(resources.GetObject("picSfondo.Image"), System.Drawing.Image)
        Me.picSfondo.Location = New System.Drawing.Point(12, 12)
        Me.picSfondo.Name = "picSfondo"
        Me.picSfondo.Size = New System.Drawing.Size(126, 122)
        Me.picSfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSfondo.TabIndex = 6
        Me.picSfondo.TabStop = False
        '
        'TimerTesti
        '
        Me.TimerTesti.Enabled = True
        '
        'frmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 163)
        Me.Controls.Add(Me.PanelWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wait"
        CType(Me.PanelWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelWait.ResumeLayout(False)
        CType(Me.picSfondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelWait As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub
    Friend WithEvents picSfondo As System.Windows.Forms.PictureBox
    Friend WithEvents lblAttendere As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblMessaggio As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TimerTesti As System.Windows.Forms.Timer
End Class
