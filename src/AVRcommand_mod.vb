''' <summary>
''' Talks to the ignition unit over FTDI's D2XX calls, and holds the hex and settings-text helpers
''' that pcdi24_mod and FormMonitor use.
''' </summary>
Module AVRcommand_mod
    ' ----------------------------------------------------------------------------------------------------
    '   Protocol: a command letter and its argument bytes (words low byte first) go out in one
    '   FT_Write; the answer has a fixed length and is read with FT_Read.
    '     I                 identity: 8 characters of device text, boot and software version bytes
    '     A addr            set the live address; answers "A"
    '     R                 one live byte at the address, after which the address moves on
    '     E addr count      count EEPROM bytes from addr
    '     W addr count data write count EEPROM bytes from addr; answers "W"
    ' ----------------------------------------------------------------------------------------------------

    Public ftHandle As Integer
    ''' <summary>True while a unit is open on ftHandle.</summary>
    Public AvrOpen As Boolean
    ''' <summary>0 after a good exchange with the unit, 1 after a failed one.</summary>
    Public comErr As Byte
    ''' <summary>Set to 1 by GetDataPosition when a tag or a value is not in the text.</summary>
    Public dataError As Byte

    Public AvrDeviceVerTxt As String = ""
    Public AvrBootVer As String = ""
    Public AvrSoftwareVer As String = ""
    ''' <summary>EEPROM bytes 0 and 1 as two two-digit decimals, such as "0103".</summary>
    Public AvrDataVer As String = ""

    ' two hex digits to 0..255
    Public Function ConvertStrToDec(ByVal hexStr As String) As Integer
        Return Convert.ToInt32(hexStr.Substring(0, 2), 16)
    End Function

    ' four hex digits, low byte first: "7D00" gives 125
    Public Function Convert16StrToDec(ByVal hexStr As String) As Integer
        Return ConvertStrToDec(hexStr.Substring(0, 2)) + 256 * ConvertStrToDec(hexStr.Substring(2, 2))
    End Function

    ' two hex digits as a two's-complement byte: "E7" gives -25
    Public Function ConvertStrToSignedDec(ByVal hexStr As String) As Integer
        Dim value As Integer = ConvertStrToDec(hexStr)
        If value > 127 Then value = value - 256
        Return value
    End Function

    ''' <summary>
    ''' Where the n-th (from 0) space-separated value after the tag starts. The values end at the
    ''' line's &lt;label&gt; or at the end of the line. A missing tag or value sets dataError = 1 and
    ''' gives the end of the text.
    ''' </summary>
    Public Function GetDataPosition(ByVal dataStr As String, ByVal tag As String, ByVal n As Integer) As Integer
        Dim pos As Integer = dataStr.IndexOf(tag)
        If pos >= 0 Then
            pos = pos + tag.Length
            For value As Integer = 0 To n
                Do While pos < dataStr.Length AndAlso dataStr(pos) = " "
                    pos = pos + 1
                Loop
                If pos >= dataStr.Length OrElse dataStr(pos) = "<" OrElse dataStr(pos) = vbCr OrElse dataStr(pos) = vbLf Then Exit For
                If value = n Then Return pos
                pos = pos + GetDataLength(dataStr, pos)
            Next
        End If
        dataError = 1
        Return dataStr.Length
    End Function

    ' length of the value at position, up to the next space or the end of the line
    Public Function GetDataLength(ByVal dataStr As String, ByVal position As Integer) As Integer
        Dim endPos As Integer = dataStr.IndexOfAny(New Char() {" "c, ControlChars.Cr, ControlChars.Lf}, position)
        If endPos < 0 Then endPos = dataStr.Length
        Return endPos - position
    End Function

    ' one exchange with the unit; comErr = 1 when the write fails or the answer is short
    Private Function AvrExchange(ByVal command() As Byte, ByVal answerLength As Integer) As Byte()
        Dim answer(answerLength - 1) As Byte
        Dim bytesDone As Integer
        comErr = 1
        If FT_Write(ftHandle, command, command.Length, bytesDone) <> FT_OK Or bytesDone <> command.Length Then Return answer
        If FT_Read(ftHandle, answer, answerLength, bytesDone) <> FT_OK Or bytesDone < answerLength Then Return answer
        comErr = 0
        Return answer
    End Function

    Public Function Avr_Open() As Boolean
        AvrOpen = (FT_Open(0, ftHandle) = FT_OK)
        If AvrOpen Then FT_Purge(ftHandle, FT_PURGE_RX)
        Return AvrOpen
    End Function

    Public Sub Avr_Close()
        If AvrOpen Then FT_Close(ftHandle)
        AvrOpen = False
    End Sub

    ' identity into AvrDeviceVerTxt, AvrBootVer and AvrSoftwareVer, then AvrDataVer
    Public Sub Avr_ReadVersions()
        Dim answer() As Byte = AvrExchange(New Byte() {Asc("I")}, 12)
        If comErr = 1 Then Exit Sub
        AvrDeviceVerTxt = System.Text.Encoding.ASCII.GetString(answer, 0, 8).Trim()
        AvrBootVer = answer(8) & "." & answer(9)
        AvrSoftwareVer = answer(10) & "." & answer(11)
        answer = Avr_ReadEeprom(0, 2)
        If comErr = 1 Then Exit Sub
        SetAvrDataVer(answer)
    End Sub

    ' AvrDataVer from EEPROM bytes 0 and 1, as the "04:" line of the settings text needs it
    Public Sub SetAvrDataVer(ByVal eepData() As Byte)
        AvrDataVer = Format(eepData(0), "00") & Format(eepData(1), "00")
    End Sub

    Public Function Avr_ReadEeprom(ByVal address As Integer, ByVal count As Integer) As Byte()
        Return AvrExchange(New Byte() {Asc("E"), address And &HFF, address >> 8, count And &HFF, count >> 8}, count)
    End Function

    Public Sub Avr_WriteEeprom(ByVal address As Integer, ByVal data() As Byte, ByVal count As Integer)
        Dim command(4 + count) As Byte
        command(0) = Asc("W")
        command(1) = address And &HFF
        command(2) = address >> 8
        command(3) = count And &HFF
        command(4) = count >> 8
        Array.Copy(data, 0, command, 5, count)
        AvrExchange(command, 1)
    End Sub

    Public Sub AVR_SetAddress(ByVal address As Integer)
        AvrExchange(New Byte() {Asc("A"), address And &HFF, address >> 8}, 1)
    End Sub

    ' one live byte at the address as two hex digits; the unit then moves the address on
    Public Function Avr_ReadData() As String
        Return AvrExchange(New Byte() {Asc("R")}, 1)(0).ToString("X2")
    End Function

End Module
