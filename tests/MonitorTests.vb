''' <summary>
''' Drives Form1's monitor against the stub unit, whose live.bin supplies the live bytes: it checks
''' the decoded labels, then that deleting live.bin closes the monitor and restarts Form1's poll.
''' </summary>
Public Class MonitorTests

    ' Monitor shows the unit's live values; with live.bin gone the monitor closes and Form1
    ' comes back with its poll running.
    <Fact>
    Public Sub MonitorShowsLiveValuesAndClosesWhenTheUnitStopsAnswering()
        Dim live As String = System.IO.Path.Combine(NewUnit(), "live.bin")
        ' Words go low byte first, so &H40, &H1F is 8000 and &H7D, 0 is 125, shown as 12.5.
        System.IO.File.WriteAllBytes(live, New Byte() {&H40, &H1F, &H7D, 0, 0, &H28, 2, 0, 0, 1, 0, 0, 0, 1})
        ShowWithUnit()
        MainForm.TpsEnable.Checked = True
        MainForm.ButtonMonitor.PerformClick()
        Dim monitor As DalveLin.FormMonitor = DalveLin.My.MyProject.Forms.FormMonitor
        Assert.True(WaitFor(Function() monitor.LabelRpm.Text = "8000"))
        Assert.False(MainForm.Enabled)
        Assert.False(MainForm.Timer1.Enabled)
        Assert.Equal("12.5", monitor.LabelIgnAngle.Text)
        Assert.Equal("40%", monitor.LabelTps.Text)
        Assert.True(monitor.LabelTps.Visible)
        Assert.Equal("#2", monitor.LabelIgnMap.Text)
        Assert.Equal("ON", monitor.LabelPowerJet1.Text)
        Assert.Equal("REV LIMIT", monitor.LabelRevLimit.Text)

        ' Without live.bin the stub gives no answer to R, so AvrExchange gets a short read and
        ' sets comErr to 1.
        System.IO.File.Delete(live)
        Assert.True(WaitFor(Function() monitor.IsDisposed))
        Assert.True(MainForm.Enabled)
        Assert.True(MainForm.Timer1.Enabled)
    End Sub

End Class
