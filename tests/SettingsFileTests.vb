Public Class SettingsFileTests

    ' The settings text of the sample unit with some bytes changed, as Read makes it.
    Private Function SettingsText(ByVal ParamArray changes() As Integer) As String
        Dim eeprom() As Byte = System.IO.File.ReadAllBytes(System.IO.Path.Combine(NewUnit(changes), "eeprom.bin"))
        Dim hexPairs As String = ""
        For i As Integer = 2 To 347
            hexPairs = hexPairs & eeprom(i).ToString("X2")
        Next
        DalveLin.AvrDataVer = "0103"
        Return DalveLin.ConvertAvrEepDataToString_pcdi24(hexPairs)
    End Function

    ' A file's values reach the boxes and are saved back unchanged, also when the file before it
    ' left the same text in the boxes.
    <Fact>
    Public Sub OpenedFileIsSavedBackUnchanged()
        Dim folder As String = NewUnit()
        Dim firstFile As String = System.IO.Path.Combine(folder, "first.txt")
        Dim secondFile As String = System.IO.Path.Combine(folder, "second.txt")
        Dim savedFile As String = System.IO.Path.Combine(folder, "saved.txt")
        System.IO.File.WriteAllText(firstFile, SettingsText())
        ' static angle 12.5, rpm 4500 at map #2 TPS 100 % column 12, advance 2 -2.5, TPS enable on
        Dim second As String = SettingsText(2, &H7D, 3, 0, 331, 45, 343, &HE7, 335, 1)
        System.IO.File.WriteAllText(secondFile, second)

        MainForm.OpenSettingsFile(firstFile)
        MainForm.OpenSettingsFile(secondFile)
        Assert.Equal("12.5", MainForm.StaticAngle.Text)
        Assert.Equal("4500", MainForm.Ign2Tps3Rpm12.Text)
        Assert.Equal("-2.5", MainForm.Advance2.Text)
        Assert.True(MainForm.TpsEnable.Checked)
        MainForm.SaveSettingsFile(savedFile)

        DalveLin.ConvertAvrStringToEepData_pcdi24(second)
        Dim expected() As Byte = CType(DalveLin.dataArray.Clone(), Byte())
        DalveLin.ConvertAvrStringToEepData_pcdi24(System.IO.File.ReadAllText(savedFile))
        Assert.Equal(expected, DalveLin.dataArray)
    End Sub

End Class
