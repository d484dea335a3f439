<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimbolicoBIT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSimbolicoBIT))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelSimbolicoBIT = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblData = New System.Windows.Forms.Label()
        Me.btnAnnulla = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgvEditorSimbolico = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColIndirizzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSimbolico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColCommento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PanelSimbolicoBIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSimbolicoBIT.SuspendLayout()
        CType(Me.dgvEditorSimbolico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelSimbolicoBIT
        '
        Me.PanelSimbolicoBIT.Controls.Add(Me.lblData)
        Me.PanelSimbolicoBIT.Controls.Add(Me.btnAnnulla)
        Me.PanelSimbolicoBIT.Controls.Add(Me.btnOK)
        Me.PanelSimbolicoBIT.Controls.Add(Me.dgvEditorSimbolico)
        Me.PanelSimbolicoBIT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSimbolicoBIT.Location = New System.Drawing.Point(0, 0)
        Me.PanelSimbolicoBIT.Name = "PanelSimbolicoBIT"
        Me.PanelSimbolicoBIT.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.PanelSimbolicoBIT.Size = New System.Drawing.Size(721, 316)
        Me.PanelSimbolicoBIT.TabIndex = 0
        '
        'lblData
        '
        Me.lblData.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.ForeColor = System.Drawing.Color.Black
        Me.lblData.Image = CType(resources.GetObject("lblData.Image"), System.Drawing.Image)
        Me.lblData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblData.Location = New System.Drawing.Point(12, 259)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(145, 44)
        Me.lblData.TabIndex = 1
        Me.lblData.Text = "DATA.1000"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(551, 259)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(158, 44)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Values.Image = CType(resources.GetObject("btnAnnulla.Values.Image"), System.Drawing.Image)
        Me.btnAnnulla.Values.Text = "Annulla"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(387, 259)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(158, 44)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Values.Image = CType(resources.GetObject("btnOK.Values.Image"), System.Drawing.Image)
        Me.btnOK.Values.Text = "Salva ed Esci"
        '
        'dgvEditorSimbolico
        '
        Me.dgvEditorSimbolico.AllowUserToAddRows = False
        Me.dgvEditorSimbolico.AllowUserToDeleteRows = False
        Me.dgvEditorSimbolico.AllowUserToResizeColumns = False
        Me.dgvEditorSimbolico.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvEditorSimbolico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEditorSimbolico.ColumnHeadersHeight = 30
        Me.dgvEditorSimbolico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIndirizzo, Me.ColSimbolico, Me.ColCommento})
        Me.dgvEditorSimbolico.GridStyles.Style = ComponentFactory.Krypton.Toolkit.DataGridViewStyle.Mixed
        Me.dgvEditorSimbolico.GridStyles.StyleBackground = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvEditorSimbolico.HideOuterBorders = True
        Me.dgvEditorSimbolico.Location = New System.Drawing.Point(12, 12)
        Me.dgvEditorSimbolico.MultiSelect = False
        Me.dgvEditorSimbolico.Name = "dgvEditorSimbolico"
        Me.dgvEditorSimbolico.RowHeadersVisible = False
        Me.dgvEditorSimbolico.RowHeadersWidth = 40
        Me.dgvEditorSimbolico.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dgvEditorSimbolico.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEditorSimbolico.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvEditorSimbolico.RowTemplate.Height = 28
        Me.dgvEditorSimbolico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEditorSimbolico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvEditorSimbolico.Size = New System.Drawing.Size(697, 241)
        Me.dgvEditorSimbolico.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dgvEditorSimbolico.StateCommon.DataCell.Border.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Solid
        Me.dgvEditorSimbolico.StateCommon.DataCell.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.dgvEditorSimbolico.TabIndex = 0
        '
        'ColIndirizzo
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColIndirizzo.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColIndirizzo.HeaderText = "Bit"
        Me.ColIndirizzo.MaxInputLength = 2
        Me.ColIndirizzo.Name = "ColIndirizzo"
        Me.ColIndirizzo.ReadOnly = True
        Me.ColIndirizzo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIndirizzo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColSimbolico
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSimbolico.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColSimbolico.HeaderText = "Simbolico"
        Me.ColSimbolico.MaxInputLength = 12
        Me.ColSimbolico.Name = "ColSimbolico"
        Me.ColSimbolico.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSimbolico.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSimbolico.Width = 170
        '
        'ColCommento
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColCommento.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColCommento.HeaderText = "Commento"
        Me.ColCommento.MaxInputLength = 40
        Me.ColCommento.Name = "ColCommento"
        Me.ColCommento.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColCommento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColCommento.Width = 400
        '
        'frmSimbolicoBIT
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(721, 316)
        Me.Controls.Add(Me.PanelSimbolicoBIT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSimbolicoBIT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simbolico BIT"
        Me.TopMost = True
        CType(Me.PanelSimbolicoBIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSimbolicoBIT.ResumeLayout(False)
        CType(Me.dgvEditorSimbolico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSimbolicoBIT As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dgvEditorSimbolico As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents btnAnnulla As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents ColIndirizzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColCommento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
