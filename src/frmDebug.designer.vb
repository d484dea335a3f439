<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebug
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelDebugger As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SplitContainerDebugger As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents dgvDebugger As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents rbDebugON As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDebugOFF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblVelocitaScrittura As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCancellaDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAggiungiDebug As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnChiudi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblComSettings As System.Windows.Forms.Label
    Friend WithEvents TimerDebug As System.Windows.Forms.Timer
    Friend WithEvents chkScriviFileLog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SplitContainerPrincipale As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents lblFileLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSfoglia As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTipHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lblKeyOnOff As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rbSeriale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbRemoto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PanelSerRem As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtVelocitaScrittura As System.Windows.Forms.TextBox
    Friend WithEvents chkDATA As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents chkALL As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents CheckSetDebug As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents ColModifica As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSimbolico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDimensione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValoreAttuale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColScriviValore As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnCopiaPrimoData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDataDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDownloadLog As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelDebug As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbQuadFlash As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbEEprom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbDATA As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents btnAggiorna As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIniAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblIniAddr As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PanelWide As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rbFloatingPoint As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbLong As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rbWord As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
