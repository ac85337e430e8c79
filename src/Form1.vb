Public Class Form1

    ' One box of the ignition maps, at a row (0 to 11) and column (0 to 11) of the grid. Even rows
    ' hold rpm, odd rows angles in degrees.
    Private Function NewMapBox(ByVal boxName As String, ByVal row As Integer, ByVal column As Integer) As System.Windows.Forms.NumericUpDown
        Dim box As New System.Windows.Forms.NumericUpDown
        CType(box, System.ComponentModel.ISupportInitialize).BeginInit()
        If row Mod 2 = 1 Then
            box.DecimalPlaces = 1
            box.Increment = 0.1D
            box.Maximum = 6553.5D
        Else
            box.Increment = 100
            box.Maximum = 25500
        End If
        box.Location = New System.Drawing.Point(150 + 66 * column, 200 + 26 * row)
        box.Name = boxName
        box.Size = New System.Drawing.Size(62, 20)
        box.TabIndex = 100 + 12 * row + column
        CType(box, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controls.Add(box)
        Return box
    End Function

    ' Mono's NumericUpDown can miss a Text set and keep its old Value; the Value follows the text
    ' here before CollectData_pcdi24 reads it.
    Private Sub MakeValuesFollowText()
        For Each box As Control In Me.Controls
            If TypeOf box Is NumericUpDown AndAlso IsNumeric(box.Text) Then CType(box, NumericUpDown).Value = CDec(box.Text)
        Next
    End Sub

    ' The poll: while no unit is open it tries to open one; an open unit is asked for its identity
    ' and data version, and a failed exchange closes the handle.
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not AvrOpen Then Avr_Open()
        If AvrOpen Then
            Avr_ReadVersions()
            If comErr = 1 Then Avr_Close()
        End If
        If AvrOpen Then
            LabelStatus.Text = AvrDeviceVerTxt & "   boot " & AvrBootVer & "   software " & AvrSoftwareVer & "   data " & AvrDataVer
        Else
            LabelStatus.Text = "No unit answers."
        End If
        ButtonRead.Enabled = AvrOpen
        ButtonWrite.Enabled = AvrOpen
        ButtonMonitor.Enabled = AvrOpen
    End Sub

    Private Sub ButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRead.Click
        Dim eepData() As Byte = Avr_ReadEeprom(0, 348)
        If comErr = 1 Then
            MsgBox("Communication error!", MsgBoxStyle.OkOnly, "Error!")
            Exit Sub
        End If
        SetAvrDataVer(eepData)
        avrEepDataString = ""
        For i As Integer = 2 To 347
            avrEepDataString = avrEepDataString & eepData(i).ToString("X2")
        Next
        avrDataString = ConvertAvrEepDataToString_pcdi24(avrEepDataString)
        ShowDataString_pcdi24()
    End Sub

    Private Sub ButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWrite.Click
        MakeValuesFollowText()
        CollectData_pcdi24()
        ConvertAvrStringToEepData_pcdi24(avrDataString)
        Avr_WriteEeprom(0, dataArray, dataArraySize)
        If comErr = 1 Then MsgBox("Communication error!", MsgBoxStyle.OkOnly, "Error!")
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then OpenSettingsFile(OpenFileDialog1.FileName)
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then SaveSettingsFile(SaveFileDialog1.FileName)
    End Sub

    Public Sub OpenSettingsFile(ByVal fileName As String)
        avrDataString = System.IO.File.ReadAllText(fileName)
        Try
            ShowDataString_pcdi24()
        Catch ex As InvalidCastException
            ' a check box's line or value is missing, so its text can't be read as 0 or 1
            MsgBox("Data error!", MsgBoxStyle.OkOnly, "Error!")
        End Try
    End Sub

    Public Sub SaveSettingsFile(ByVal fileName As String)
        MakeValuesFollowText()
        CollectData_pcdi24()
        System.IO.File.WriteAllText(fileName, avrDataString)
    End Sub

    Private Sub ButtonMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMonitor.Click
        Timer1.Enabled = False
        FormMonitor.Show()
    End Sub

End Class
