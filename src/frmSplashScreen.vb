''' <summary>
''' Refreshes itself once shown, then shows the main form; load enables visual styles for the
''' application.
''' </summary>
Public NotInheritable Class frmSplashScreen

    Private Sub frmSplashScreen_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        frmMain.Show()
    End Sub

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Application.EnableVisualStyles()
    End Sub
End Class
