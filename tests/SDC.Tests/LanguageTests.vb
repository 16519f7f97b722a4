Imports SDC.My

Public Class LanguageTests
    <Fact>
    Public Sub Job13_LngStrGivesDutchEnglishOrTheBareKey()
        Assert.Equal("Zondag", SDC.ModSDC.LngStr("0201", "NL"))
        Assert.Equal("Sunday", SDC.ModSDC.LngStr("0201", "EN"))
        ' An unknown key gives back the key followed by the language code.
        Assert.Equal("9999EN", SDC.ModSDC.LngStr("9999", "EN"))
    End Sub

    <Fact>
    Public Sub Job12_SwitchingToEnglishTranslatesCalendarAndDivider()
        Ui.Run(Sub()
                   Dim panel = Ui.StartPanel("Language", "NL", "Birth", "1970-05-01", "Length", "180", "FromYear", "2024", "ToYear", "2024", "Nothing", "True")
                   Ui.Press(panel, Keys.F5)
                   ' The calendar is built while Dutch is active, so its descriptions are stored
                   ' in Dutch.
                   MyProject.Forms.FrmCAL.Btn1.PerformClick()
                   Assert.Contains("Eerste Paasdag, Begin zomertijd, Weekend", Ui.Query("SELECT `Description` FROM `SDC_CAL` WHERE `Date` = '2024-03-31'"))

                   Ui.Press(panel, Keys.F12)
                   Dim log = MyProject.Forms.FrmLOG
                   Assert.True(log.Rbt1.Checked)
                   ' Ticking Rbt2 switches to English at once: the stored day names, the holiday
                   ' texts, the divider subject (ID_LTP 2) and the form title are translated. Btn1
                   ' then saves Language as EN.
                   log.Rbt2.Checked = True
                   Assert.Equal("Sunday", Ui.Query("SELECT `Day` FROM `SDC_CAL` WHERE `Date` = '2024-03-31'").Single())
                   Assert.Equal("Easter Sunday, Start of summer time, Weekend", Ui.Query("SELECT `Description` FROM `SDC_CAL` WHERE `Date` = '2024-03-31'").Single())
                   Assert.Equal("Kings Day, Weekend", Ui.Query("SELECT `Description` FROM `SDC_CAL` WHERE `Date` = '2024-04-27'").Single())
                   Assert.Equal("DIVIDER LINE", Ui.Query("SELECT `Subject` FROM `SDC_DAT` WHERE `ID_LTP` = 2").Single())
                   Assert.Equal("SDC - Settings", log.Text)
                   log.Btn1.PerformClick()
                   Assert.Equal({"EN"}, Ui.Query("SELECT `KValue` FROM `SDC_SET` WHERE `KName` = 'Language'"))
                   MyProject.Forms.FrmSDC.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Job12_HeightCheckRefusesEmptyOrSmall()
        Ui.Run(Sub()
                   Ui.Press(Ui.StartPanel("Language", "EN"), Keys.F12)
                   Dim log = MyProject.Forms.FrmLOG
                   log.Txt1.Text = "1970-05-01"
                   ' Both an empty height and 50 are refused with the same message, and the form
                   ' stays open. Txt6 is cleared for each case.
                   For Each height In {"", "50"}
                       log.Txt6.Text = ""
                       log.Txt2.Text = height
                       log.Btn1.PerformClick()
                       Assert.True(log.Visible)
                       Assert.Contains(SDC.ModSDC.LngStr("0120", "EN"), log.Txt6.Text)
                   Next
                   log.Close()
                   MyProject.Forms.FrmSDC.Close()
               End Sub)
    End Sub
End Class
