<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    Friend WithEvents PanelVelviLin As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents tssLabelStato As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLabelFlag As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLabelCOM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEsci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOpzioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTema As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Blue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Silver As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaOffice2010Black As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTemaSparkleOrange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaSparklePurple As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaSparkleBlue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTemaProfessionalSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTemaProfessionalOffice2003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLinguaPC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmItaliano As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInglese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPolacco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTedesco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPortaComPc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscPortaComPc As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsmIcone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscIcone As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsmQuestion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DLC_Manager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents PanelDebugger As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SplitContainerDebugger As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents txtVelocitaScrittura As System.Windows.Forms.TextBox
    Friend WithEvents PanelSerRem As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbRemoto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbSeriale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblKeyOff As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbDebugOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblVelocitaScrittura As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbDebugON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnExpand As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancellaDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkScriviFileLog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents dgvDebugger As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ColModifica As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDimensione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValoreAttuale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColScriviValore As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents tsmDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDebugger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAccendiSpegniDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerDebug As System.Windows.Forms.Timer
    Friend WithEvents tsmDebugGPRS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBaudRate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tscBaudRate As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmEditorSimbolico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImpostaSimboliciFissi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmImpostaDataOra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmSetDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOpzioniProgetto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSalvaElencoVarDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCaricaElencoVarDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelDebug As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbQuadFlash As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbEEprom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDATA As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkALL As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLabelIcone As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckSetDebug As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents btnAggiorna As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIniAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblIniAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelWide As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbFloatingPoint As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbLong As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbWord As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents tsmModeEth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShowConfEth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tsmMemoria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLeggiMemoria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmScriviMemoria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHEX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDEC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
