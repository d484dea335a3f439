Imports ValriLin.Variabili_Costanti

''' <summary>The start as frmMain_Load joins it, and the rules it rests on.</summary>
Public Class StartTests

    Public Sub New()
        ' Brings up the program on its first call only; later tests see the state this start left.
        Ui.Start()
    End Sub

    <Fact>
    Public Sub StartShowsMainWindowInItalianWithOperandsAndDefaultList()
        Ui.Run(Sub()
                   ' Start waited for frmMain to show, and frmMain_Load has closed the splash by
                   ' then.
                   Assert.False(Ui.Forms.frmSplashScreen.Visible)
                   ' The Italiano file gives 188 texts, and the first of its non-empty lines
                   ' labels the exit item.
                   Assert.Equal(188, ResourcesLang.Count)
                   Dim Lines = File.ReadAllLines(Path.Combine(WorkDirectory, "Languages", "Italiano.txt")).Where(Function(l) l <> String.Empty).ToList()
                   Assert.Equal("&" & Lines(0), Ui.Forms.frmMain.tsmEsci.Text)
                   ' Plc 0: DATA come first, addressed with "_", then the other areas.
                   Assert.Equal("_", Separatore)
                   Assert.Equal(2048, NumDATA)
                   Assert.Equal("DATA_00", ElencoOperandi(0).Indirizzo)
                   Assert.Equal(0, IdOperandi("DATA_00"))
                   ' The start writes this file into Resources.
                   Assert.True(File.Exists(Path.Combine(WorkDirectory, "Resources", "TmpIstructionList.txt")))
                   ' Icons start at 32 px; the options test shows 16 px for the other size.
                   Assert.Equal(32, Ui.Forms.frmMain.tsmFile.Image.Width)
                   Assert.Equal(32, Ui.Forms.frmMain.MenuStripMain.ImageScalingSize.Width)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedSettingsKeepTheValuesThatWereNotTouched()
        Ui.Run(Sub()
                   ' Reload drops the unsaved changes of earlier tests, so the save and reload
                   ' round trip shows what is on disk.
                   ValriLin.My.MySettings.Default.Reload()
                   ValriLin.My.MySettings.Default.AddrPLC = "7"
                   ValriLin.My.MySettings.Default.Save()
                   ValriLin.My.MySettings.Default.Reload()
                   ' Values not touched keep what is on disk: 2101 and 127.
                   Assert.Equal("2101", ValriLin.My.MySettings.Default.IP_Port)
                   Assert.Equal("127", ValriLin.My.MySettings.Default.IP_Addr_0)
                   Assert.Equal("7", ValriLin.My.MySettings.Default.AddrPLC)
                   ' Puts back "0" and saves it for later runs.
                   ValriLin.My.MySettings.Default.AddrPLC = "0"
                   ValriLin.My.MySettings.Default.Save()
               End Sub)
    End Sub

    <Fact>
    Public Sub FixedSymbolsOfTheLanguageAreSet()
        Ui.Run(Sub()
                   ' The start sets the fixed symbols from the language's file, so DATA_124 has
                   ' its name.
                   Assert.Equal("ETH_IP_1", ElencoOperandi(IdOperandi("DATA_124")).Simbolico)
               End Sub)
    End Sub

End Class
