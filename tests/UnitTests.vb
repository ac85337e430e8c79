Public Class UnitTests

    ' Read puts the decoded EEPROM of the unit into the boxes.
    <Fact>
    Public Sub ReadShowsTheUnitsSettings()
        ' static angle 7D 00, first rpm of map #1 45, advance 1 E7, TPS enable 1, power-jet on rpm
        ' and on TPS 130 and 200 (unsigned)
        NewUnit(2, &H7D, 3, 0, 236, 45, 342, &HE7, 335, 1, 344, 130, 346, 200)
        ShowWithUnit()
        MainForm.ButtonRead.PerformClick()
        Assert.Equal("12.5", MainForm.StaticAngle.Text)
        Assert.Equal("4500", MainForm.Ign1Tps1Rpm1.Text)
        Assert.Equal("-2.5", MainForm.Advance1.Text)
        Assert.True(MainForm.TpsEnable.Checked)
        Assert.Equal("13000", MainForm.PowerJet1OnRpm.Text)
        Assert.Equal("200", MainForm.PowerJet1OnTps.Text)
    End Sub

    ' Write leaves the unit's EEPROM holding the encoded values of the boxes.
    <Fact>
    Public Sub WriteStoresTheBoxesInTheUnit()
        Dim folder As String = NewUnit()
        ShowWithUnit()
        MainForm.ButtonRead.PerformClick()
        MainForm.Ign1Tps1Angle1.Text = "12.5"
        MainForm.Ign2Tps3Rpm12.Text = "4500"
        MainForm.Advance2.Text = "-2.5"
        MainForm.ButtonWrite.PerformClick()
        Dim eeprom() As Byte = System.IO.File.ReadAllBytes(System.IO.Path.Combine(folder, "eeprom.bin"))
        Assert.Equal(New Byte() {&H7D, 0}, New Byte() {eeprom(32), eeprom(33)})
        Assert.Equal(45, CInt(eeprom(331)))
        Assert.Equal(&HE7, CInt(eeprom(343)))
        Assert.Equal(1, CInt(eeprom(0)))
    End Sub

    ' The poll shows the unit's versions; with no unit it says so and leaves Read disabled.
    <Fact>
    Public Sub PollShowsTheUnitOrThatNoneAnswers()
        Dim folder As String = NewUnit(0, 2, 1, 7)
        ShowWithUnit()
        Assert.True(WaitFor(Function() MainForm.LabelStatus.Text.EndsWith("data 0207")), MainForm.LabelStatus.Text)
        Assert.Equal("PCDI-24   boot 1.2   software 3.1   data 0207", MainForm.LabelStatus.Text)

        System.IO.File.Delete(System.IO.Path.Combine(folder, "eeprom.bin"))
        Assert.True(WaitFor(Function() MainForm.LabelStatus.Text = "No unit answers."))
        Assert.False(MainForm.ButtonRead.Enabled)
        Assert.False(MainForm.ButtonMonitor.Enabled)
        Assert.False(DalveLin.AvrOpen)
    End Sub

End Class
