' Fills an about-style dialog on load with the assembly's metadata and localized caption and label
' prefixes, closes it on OK, and opens the web site when the link label is clicked.
Imports System.IO
Public Class frmInfo

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.ValriLin

        ' Impostare il titolo della form di dialogo
        Dim ApplicationTitle As String
        ' An empty assembly title falls back to the assembly name without its extension, so the
        ' caption still names the program.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Index 93 of ResourcesLang supplies the localized prefix, and the title follows it after
        ' a space.
        Me.Text = String.Format(Variabili_Costanti.ResourcesLang(93) & " {0}", ApplicationTitle)
        ' Inizializzare il testo nella finestra di dialogo
        TextBoxDescription.Text = My.Application.Info.Description + vbNewLine + String.Empty + vbNewLine + _
            "Via Esempio n^ 1" + vbNewLine + "00100 Città - ITALY" + vbNewLine + _
            "Tel : 000/000000" + vbNewLine + "Fax : 000/000001"
        LabelProductName.Text = My.Application.Info.ProductName
        ' Version.ToString yields all four parts, for example 1.2.0.0.
        LabelVersion.Text = String.Format(Variabili_Costanti.ResourcesLang(94) & " {0}", My.Application.Info.Version.ToString())
        LabelData.Text = "Data " & My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabelWebSite.LinkClicked
        ' Process.Start hands the URL to the system's default handler, usually the browser.
        System.Diagnostics.Process.Start("http://www.softwarehouse.example")
    End Sub

End Class
