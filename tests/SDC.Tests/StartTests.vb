Imports SDC.My

Public Class StartTests
    <Fact>
    Public Sub Job1_StartCreatesDatabaseWithTablesAndSampleLines()
        Ui.Run(Sub()
                   ' Starting on a fresh folder is expected to create the database file, the
                   ' Archive folder and all nine tables.
                   Ui.StartPanel("Language", "EN")
                   Dim folder = SDC.Program.Path
                   Assert.True(File.Exists(Path.Combine(folder, "SDC.sqlite")))
                   Assert.True(Directory.Exists(Path.Combine(folder, "Archive")))
                   For Each table In {"SDC_BMI", "SDC_BPD", "SDC_CAL", "SDC_DAT", "SDC_LFT", "SDC_LTP", "SDC_SET", "SDC_STP", "SDC_TMP"}
                       Assert.True(SDC.DataBase.IsTable(table), table)
                   Next
                   ' The label must hold the first sample line in both English and Dutch.
                   Dim panel = MyProject.Forms.FrmSDC.Lbl1.Text
                   Assert.Contains("This is a sample line number 1", panel)
                   Assert.Contains("Dit is voorbeeld regel nummer 1", panel)
                   ' The default form instance lives for the whole process. Run also disposes any
                   ' form left open.
                   MyProject.Forms.FrmSDC.Close()
               End Sub)
    End Sub
End Class
