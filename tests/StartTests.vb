''' <summary>
''' Starts the program through My.MyApplication and, once Form1 is visible, counts its NumericUpDown
''' boxes and looks up two controls by name before closing it.
''' </summary>
Public Class StartTests

    ' The program's start: My.MyApplication makes Form1 its main form and shows it with every
    ' setting and both maps.
    <Fact>
    Public Sub StartShowsForm1WithEverySettingAndBothMaps()
        Dim app As New DalveLin.My.MyApplication()
        Dim seen As String = ""
        Dim onIdle As EventHandler =
            Sub(sender, e)
                ' Idle fires again and again, so a filled seen limits the check to one pass, and
                ' ticks before the form shows are skipped.
                If seen <> "" Or Not MainForm.Visible Then Exit Sub
                Dim boxes As Integer = 0
                For Each c As Control In MainForm.Controls
                    If TypeOf c Is NumericUpDown Then boxes = boxes + 1
                Next
                seen = boxes & " " & MainForm.Controls.ContainsKey("TpsEnable") & " " & MainForm.Controls.ContainsKey("Ign2Tps3Rpm12")
                MainForm.Close()
            End Sub
        AddHandler Application.Idle, onIdle
        Try
            app.Run(New String() {})
        Finally
            RemoveHandler Application.Idle, onIdle
        End Try
        Assert.Equal("160 True True", seen)
    End Sub

End Class
