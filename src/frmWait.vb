''' <summary>
''' Prepares the wait form on load by hiding btnAnnulla, resetting FlgClose and FlgAnnulla, and
''' setting the message text.
''' </summary>
Public Class frmWait

    Private Sub frmWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ValriLin
        btnAnnulla.Visible = False
        FlgClose = False
        FlgAnnulla = False
        ' Falls back to fixed English text when ResourcesLang is Nothing.
        lblAttendere.Text = If(ResourcesLang Is Nothing, "Wait please...", ResourcesLang(42))
    End Sub

End Class
