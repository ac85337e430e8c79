Public Class SettingsTextRuleTests

    ' Words are stored low byte first, signed bytes in two's complement.
    <Fact>
    Public Sub HexValuesAreReadLowByteFirstAndSigned()
        Assert.Equal(125, DalveLin.Convert16StrToDec("7D00"))
        Assert.Equal(8000, DalveLin.Convert16StrToDec("401F"))
        Assert.Equal(-25, DalveLin.ConvertStrToSignedDec("E7"))
        Assert.Equal(127, DalveLin.ConvertStrToSignedDec("7F"))
        Assert.Equal(231, DalveLin.ConvertStrToDec("E7"))
    End Sub

    ' The n-th value after a tag, up to the next space; a missing tag or value sets dataError.
    <Fact>
    Public Sub ValuesAreFoundByTagAndMissingOnesSetDataError()
        Dim text As String = "05: 12.5 <static angle>" & vbCrLf & "16: 12 8 <nr ign points>" & vbCrLf & "17: 1" & vbCrLf
        DalveLin.dataError = 0
        Dim pos As Integer = DalveLin.GetDataPosition(text, "16:", 1)
        Assert.Equal("8", text.Substring(pos, DalveLin.GetDataLength(text, pos)))
        pos = DalveLin.GetDataPosition(text, "17:", 0)
        Assert.Equal("1", text.Substring(pos, DalveLin.GetDataLength(text, pos)))
        Assert.Equal(0, CInt(DalveLin.dataError))

        DalveLin.GetDataPosition(text, "16:", 2)
        Assert.Equal(1, CInt(DalveLin.dataError))
        DalveLin.dataError = 0
        DalveLin.GetDataPosition(text, "17:", 1)
        Assert.Equal(1, CInt(DalveLin.dataError))
        DalveLin.dataError = 0
        DalveLin.GetDataPosition(text, "06:", 0)
        Assert.Equal(1, CInt(DalveLin.dataError))
    End Sub

End Class
