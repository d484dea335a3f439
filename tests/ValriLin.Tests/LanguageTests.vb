Imports ValriLin.Variabili_Costanti

''' <summary>Opzioni > Lingua PC and File > Imposta Simbolici Fissi in each language.</summary>
Public Class LanguageTests

    ''' <summary>
    ''' Ui.Start brings the program up only on its first call, so whichever test runs first starts
    ''' it and every later constructor call returns at once.
    ''' </summary>
    Public Sub New()
        Ui.Start()
    End Sub

    ''' <summary>
    ''' Reads Languages\&lt;Language&gt;.txt under WorkDirectory and returns its first non-empty
    ''' line; the exit item's text is expected to be that line with an "&amp;" in front. First
    ''' throws if the file has no non-empty line.
    ''' </summary>
    Private Shared Function FirstText(ByVal Language As String) As String
        Return File.ReadAllLines(Path.Combine(WorkDirectory, "Languages", Language & ".txt")).First(Function(l) l <> String.Empty)
    End Function

    <Fact>
    Public Sub ChoosingALanguageRelabelsTheWindowAndSetsItsFixedSymbols()
        Dim Main = Ui.Forms.frmMain
        Try
            ' Each pair holds a menu item, the language file it should load and the value it
            ' should store in LinguaPC; the loop ends with the item whose Id is 2 still chosen.
            For Each Choice In {New With {.Item = Main.tsmInglese, .Name = "Inglese", .Id = 1},
                                New With {.Item = Main.tsmPolacco, .Name = "Polacco", .Id = 2}}
                Ui.Run(Sub() Choice.Item.PerformClick())
                Ui.Run(Sub()
                           Assert.Equal("&" & FirstText(Choice.Name), Main.tsmEsci.Text)
                           ' Column 1's header must equal text 27 of the list just loaded, so the
                           ' grid is relabelled as well as the menu.
                           Assert.Equal(ResourcesLang(27), Main.dgvDebugger.Columns(1).HeaderText)
                           Assert.True(Choice.Item.Checked)
                           Assert.False(Main.tsmItaliano.Checked)
                           Assert.Equal(Choice.Id, ValriLin.My.MySettings.Default.LinguaPC)
                       End Sub)
            Next
            ' The fixed symbols come from the chosen language's file: HTTPD_PORTA in Italian.
            Ui.AnswerMessage(DialogResult.Yes)
            ' Handlers are taken in queue order and Answer only takes message boxes, so Yes goes
            ' to the first box the job opens and OK to the second.
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() Main.tsmImpostaSimboliciFissi.PerformClick())
            ' The last language chosen in the loop is the one with Id 2, so DATA_145 gets that
            ' file's name.
            Ui.Run(Sub() Assert.Equal("HTTPD_PORT", ElencoOperandi(IdOperandi("DATA_145")).Simbolico))
        Finally
            ' Runs even when an assertion failed, putting back Italiano and its fixed symbols,
            ' which the other test classes expect.
            Ui.Run(Sub() Main.tsmItaliano.PerformClick())
            Ui.AnswerMessage(DialogResult.Yes)
            Ui.AnswerMessage(DialogResult.OK)
            Ui.Run(Sub() Main.tsmImpostaSimboliciFissi.PerformClick())
        End Try
        Ui.Run(Sub()
                   Assert.Equal("&" & FirstText("Italiano"), Main.tsmEsci.Text)
                   Assert.Equal("HTTPD_PORTA", ElencoOperandi(IdOperandi("DATA_145")).Simbolico)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingLanguageFileIsReportedAndTheTextsStay()
        Dim Settings = ValriLin.My.MySettings.Default
        Ui.AnswerMessage(DialogResult.OK)
        Ui.Run(Sub()
                   Dim Texts = ResourcesLang
                   ' 3 points at a language file the load can't find; the message asserted below
                   ' names Tedesco.txt.
                   Settings.LinguaPC = 3
                   Try
                       AggiornaLingua()
                   Finally
                       ' Put back before the assertion, so a failure can't leave the bad value for
                       ' later tests.
                       Settings.LinguaPC = 0
                   End Try
                   ' The same list object is still in place, so the failed load replaced nothing.
                   Assert.Same(Texts, ResourcesLang)
               End Sub)
        ' Ui stores each message as "caption: text#hash", so the caption is matched at the start
        ' and the file name inside.
        Assert.Contains(Ui.TakeMessages(), Function(m) m.StartsWith("File Not Found!: The file '") AndAlso m.Contains("Tedesco.txt"))
    End Sub

End Class
