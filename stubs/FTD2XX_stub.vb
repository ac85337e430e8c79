''' <summary>
''' Stand-in for FTDI's D2XX driver and the ignition unit behind it, neither of which exists here.
''' It holds only the driver calls that AVRcommand_mod makes, with FTDI's names and argument order;
''' with a real unit on Windows, FTDI's D2XX declarations take the place of this file.
''' The unit: its EEPROM is the file eeprom.bin and its live values the file live.bin, both in the
''' folder that the environment variable IGNITION_UNIT names. It answers the commands that
''' AVRcommand_mod sends; a command it can't answer gets no answer, as a silent unit would.
''' </summary>
Module FTD2XX_stub

    Public Const FT_OK As Integer = 0
    Private Const FT_INVALID_HANDLE As Integer = 1
    Private Const FT_DEVICE_NOT_FOUND As Integer = 2
    Public Const FT_PURGE_RX As Integer = 1

    ' What the unit tells of itself: its device text, boot version and software version.
    Private Const UnitDeviceTxt As String = "PCDI-24"
    Private ReadOnly UnitVersions() As Byte = {1, 2, 3, 1}

    Private Const UnitHandle As Integer = 1
    Private unitOpen As Boolean
    Private liveAddress As Integer
    Private ReadOnly unitAnswer As New List(Of Byte)

    Private Function UnitFile(ByVal fileName As String) As String
        Dim folder As String = Environment.GetEnvironmentVariable("IGNITION_UNIT")
        If String.IsNullOrEmpty(folder) Then Return ""
        Return System.IO.Path.Combine(folder, fileName)
    End Function

    Private Function IsUnit(ByVal ftHandle As Integer) As Boolean
        Return unitOpen And ftHandle = UnitHandle
    End Function

    Public Function FT_Open(ByVal intDeviceNumber As Integer, ByRef ftHandle As Integer) As Integer
        If intDeviceNumber <> 0 Or Not System.IO.File.Exists(UnitFile("eeprom.bin")) Then Return FT_DEVICE_NOT_FOUND
        unitOpen = True
        unitAnswer.Clear()
        ftHandle = UnitHandle
        Return FT_OK
    End Function

    Public Function FT_Close(ByVal ftHandle As Integer) As Integer
        If Not IsUnit(ftHandle) Then Return FT_INVALID_HANDLE
        unitOpen = False
        Return FT_OK
    End Function

    Public Function FT_Purge(ByVal ftHandle As Integer, ByVal dwMask As Integer) As Integer
        If Not IsUnit(ftHandle) Then Return FT_INVALID_HANDLE
        If (dwMask And FT_PURGE_RX) <> 0 Then unitAnswer.Clear()
        Return FT_OK
    End Function

    Public Function FT_Write(ByVal ftHandle As Integer, ByVal lpBuffer() As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer) As Integer
        If Not IsUnit(ftHandle) Then Return FT_INVALID_HANDLE
        lpdwBytesWritten = dwBytesToWrite
        UnitCommand(lpBuffer, dwBytesToWrite)
        Return FT_OK
    End Function

    ' Gives what the unit has answered, up to dwBytesToRead bytes. Fewer bytes than asked is what
    ' the driver returns when its read time-out runs out.
    Public Function FT_Read(ByVal ftHandle As Integer, ByVal lpBuffer() As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer) As Integer
        If Not IsUnit(ftHandle) Then Return FT_INVALID_HANDLE
        lpdwBytesReturned = Math.Min(dwBytesToRead, unitAnswer.Count)
        unitAnswer.CopyTo(0, lpBuffer, 0, lpdwBytesReturned)
        unitAnswer.RemoveRange(0, lpdwBytesReturned)
        Return FT_OK
    End Function

    ' The unit's side of the protocol: a command letter, then its argument bytes, words low byte
    ' first. I: identity. A addr: set the live address. R: the live byte at the address, which
    ' then moves on. E addr count: EEPROM bytes. W addr count bytes: write EEPROM bytes.
    Private Sub UnitCommand(ByVal command() As Byte, ByVal length As Integer)
        Dim eepromFile As String = UnitFile("eeprom.bin")
        If length < 1 Or Not System.IO.File.Exists(eepromFile) Then Exit Sub
        Dim eeprom() As Byte
        Dim address As Integer = 0
        Dim count As Integer = 0
        If length >= 3 Then address = command(1) + 256 * command(2)
        If length >= 5 Then count = command(3) + 256 * command(4)

        Select Case Chr(command(0))
            Case "I"
                unitAnswer.AddRange(System.Text.Encoding.ASCII.GetBytes(UnitDeviceTxt.PadRight(8)))
                unitAnswer.AddRange(UnitVersions)
            Case "A"
                If length < 3 Then Exit Sub
                liveAddress = address
                unitAnswer.Add(command(0))
            Case "R"
                If Not System.IO.File.Exists(UnitFile("live.bin")) Then Exit Sub
                Dim live() As Byte = System.IO.File.ReadAllBytes(UnitFile("live.bin"))
                If liveAddress >= live.Length Then Exit Sub
                unitAnswer.Add(live(liveAddress))
                liveAddress = liveAddress + 1
            Case "E"
                eeprom = System.IO.File.ReadAllBytes(eepromFile)
                For i As Integer = address To Math.Min(address + count, eeprom.Length) - 1
                    unitAnswer.Add(eeprom(i))
                Next
            Case "W"
                If length < 5 + count Then Exit Sub
                eeprom = System.IO.File.ReadAllBytes(eepromFile)
                If address + count > eeprom.Length Then ReDim Preserve eeprom(address + count - 1)
                Array.Copy(command, 5, eeprom, address, count)
                System.IO.File.WriteAllBytes(eepromFile, eeprom)
                unitAnswer.Add(command(0))
        End Select
    End Sub

End Module
