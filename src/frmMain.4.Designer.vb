Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
