<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: the program's Form1, a copy of the sample unit in a temporary folder, and a wait
''' that runs the message loop so the windows' timers tick.
''' </summary>
Module TestUnit

    Public ReadOnly Property MainForm As DalveLin.Form1
        Get
            Return DalveLin.My.MyProject.Forms.Form1
        End Get
    End Property

    ' A copy of the sample unit in a new folder, named by IGNITION_UNIT; changes are byte
    ' (address, value) pairs for its eeprom.bin.
    Public Function NewUnit(ByVal ParamArray changes() As Integer) As String
        Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
        System.IO.Directory.CreateDirectory(folder)
        For Each fileName As String In {"eeprom.bin", "live.bin"}
            System.IO.File.Copy(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "unit", fileName), System.IO.Path.Combine(folder, fileName))
        Next
        Dim eeprom() As Byte = System.IO.File.ReadAllBytes(System.IO.Path.Combine(folder, "eeprom.bin"))
        For i As Integer = 0 To changes.Length - 2 Step 2
            eeprom(changes(i)) = CByte(changes(i + 1))
        Next
        System.IO.File.WriteAllBytes(System.IO.Path.Combine(folder, "eeprom.bin"), eeprom)
        Environment.SetEnvironmentVariable("IGNITION_UNIT", folder)
        Return folder
    End Function

    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(5)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ' Form1 shown, and its poll run until the unit that IGNITION_UNIT names answers.
    Public Sub ShowWithUnit()
        MainForm.Show()
        Assert.True(WaitFor(Function() MainForm.ButtonRead.Enabled), MainForm.LabelStatus.Text)
    End Sub

End Module
