<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIP_Address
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIP_Address))
        Me.PanelIPAddress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIPAddr3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtIPAddr0 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.PanelIPAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIPAddress.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelIPAddress
        '
        Me.PanelIPAddress.Controls.Add(Me.btnAnnulla)
        Me.PanelIPAddress.Controls.Add(Me.btnOK)
        Me.PanelIPAddress.Controls.Add(Me.txtIPAddr3)
        Me.PanelIPAddress.Controls.Add(Me.txtIPAddr2)
        Me.PanelIPAddress.Controls.Add(Me.txtIPAddr1)
        Me.PanelIPAddress.Controls.Add(Me.txtIPAddr0)
        Me.PanelIPAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelIPAddress.Location = New System.Drawing.Point(0, 0)
        Me.PanelIPAddress.Name = "PanelIPAddress"
        Me.PanelIPAddress.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PanelIPAddress.Size = New System.Drawing.Size(257, 94)
        Me.PanelIPAddress.TabIndex = 0
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(132, 38)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(100, 44)
        Me.btnAnnulla.TabIndex = 24
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(24, 38)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 44)
        Me.btnOK.TabIndex = 23
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "OK"
        '
        'txtIPAddr3
        '
        Me.txtIPAddr3.Location = New System.Drawing.Point(186, 12)
        Me.txtIPAddr3.MaxLength = 3
        Me.txtIPAddr3.Name = "txtIPAddr3"
        Me.txtIPAddr3.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr3.TabIndex = 22
        Me.txtIPAddr3.Text = "120"
        Me.txtIPAddr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr2
        '
        Me.txtIPAddr2.Location = New System.Drawing.Point(132, 12)
        Me.txtIPAddr2.MaxLength = 3
        Me.txtIPAddr2.Name = "txtIPAddr2"
        Me.txtIPAddr2.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr2.TabIndex = 21
        Me.txtIPAddr2.Text = "1"
        Me.txtIPAddr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr1
        '
        Me.txtIPAddr1.Location = New System.Drawing.Point(78, 12)
        Me.txtIPAddr1.MaxLength = 3
        Me.txtIPAddr1.Name = "txtIPAddr1"
        Me.txtIPAddr1.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr1.TabIndex = 20
        Me.txtIPAddr1.Text = "168"
        Me.txtIPAddr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddr0
        '
        Me.txtIPAddr0.Location = New System.Drawing.Point(24, 12)
        Me.txtIPAddr0.MaxLength = 3
        Me.txtIPAddr0.Name = "txtIPAddr0"
        Me.txtIPAddr0.Size = New System.Drawing.Size(46, 20)
        Me.txtIPAddr0.TabIndex = 19
        Me.txtIPAddr0.Text = "192"
        Me.txtIPAddr0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmIP_Address
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(257, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelIPAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmIP_Address"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x"
        CType(Me.PanelIPAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIPAddress.ResumeLayout(False)
        Me.PanelIPAddress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelIPAddress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtIPAddr3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtIPAddr0 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
