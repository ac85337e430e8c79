<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.StaticAngle = New System.Windows.Forms.NumericUpDown
        Me.RevLimit = New System.Windows.Forms.NumericUpDown
        Me.DelayComp = New System.Windows.Forms.NumericUpDown
        Me.PulsesPerRev = New System.Windows.Forms.NumericUpDown
        Me.IgnMap = New System.Windows.Forms.NumericUpDown
        Me.IgnMap1Points = New System.Windows.Forms.NumericUpDown
        Me.IgnMap2Points = New System.Windows.Forms.NumericUpDown
        Me.Advance1 = New System.Windows.Forms.NumericUpDown
        Me.Advance2 = New System.Windows.Forms.NumericUpDown
        Me.TpsClose = New System.Windows.Forms.NumericUpDown
        Me.TpsOpen = New System.Windows.Forms.NumericUpDown
        Me.ShiftKillTime = New System.Windows.Forms.NumericUpDown
        Me.PowerJet1OnRpm = New System.Windows.Forms.NumericUpDown
        Me.PowerJet1OffRpm = New System.Windows.Forms.NumericUpDown
        Me.PowerJet1OnTps = New System.Windows.Forms.NumericUpDown
        Me.PowerJet1OffTps = New System.Windows.Forms.NumericUpDown
        Me.IgnMapSw = New System.Windows.Forms.CheckBox
        Me.TpsEnable = New System.Windows.Forms.CheckBox
        Me.ButtonRead = New System.Windows.Forms.Button
        Me.ButtonWrite = New System.Windows.Forms.Button
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonMonitor = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnMap1Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnMap2Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Advance1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Advance2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TpsClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TpsOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PowerJet1OnRpm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PowerJet1OffRpm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PowerJet1OnTps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PowerJet1OffTps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StaticAngle
        '
        Me.StaticAngle.DecimalPlaces = 1
        Me.StaticAngle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StaticAngle.Location = New System.Drawing.Point(142, 12)
        Me.StaticAngle.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.StaticAngle.Name = "StaticAngle"
        Me.StaticAngle.Size = New System.Drawing.Size(80, 20)
        Me.StaticAngle.TabIndex = 1
        '
        'RevLimit
        '
        Me.RevLimit.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RevLimit.Location = New System.Drawing.Point(142, 40)
        Me.RevLimit.Maximum = New Decimal(New Integer() {25500, 0, 0, 0})
        Me.RevLimit.Name = "RevLimit"
        Me.RevLimit.Size = New System.Drawing.Size(80, 20)
        Me.RevLimit.TabIndex = 2
        '
        'DelayComp
        '
        Me.DelayComp.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DelayComp.Location = New System.Drawing.Point(142, 68)
        Me.DelayComp.Maximum = New Decimal(New Integer() {2550, 0, 0, 0})
        Me.DelayComp.Name = "DelayComp"
        Me.DelayComp.Size = New System.Drawing.Size(80, 20)
        Me.DelayComp.TabIndex = 3
        '
        'PulsesPerRev
        '
        Me.PulsesPerRev.Location = New System.Drawing.Point(142, 96)
        Me.PulsesPerRev.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PulsesPerRev.Name = "PulsesPerRev"
        Me.PulsesPerRev.Size = New System.Drawing.Size(80, 20)
        Me.PulsesPerRev.TabIndex = 4
        '
        'IgnMap
        '
        Me.IgnMap.Location = New System.Drawing.Point(142, 124)
        Me.IgnMap.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IgnMap.Name = "IgnMap"
        Me.IgnMap.Size = New System.Drawing.Size(80, 20)
        Me.IgnMap.TabIndex = 5
        '
        'IgnMap1Points
        '
        Me.IgnMap1Points.Location = New System.Drawing.Point(382, 12)
        Me.IgnMap1Points.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IgnMap1Points.Name = "IgnMap1Points"
        Me.IgnMap1Points.Size = New System.Drawing.Size(80, 20)
        Me.IgnMap1Points.TabIndex = 6
        '
        'IgnMap2Points
        '
        Me.IgnMap2Points.Location = New System.Drawing.Point(382, 40)
        Me.IgnMap2Points.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.IgnMap2Points.Name = "IgnMap2Points"
        Me.IgnMap2Points.Size = New System.Drawing.Size(80, 20)
        Me.IgnMap2Points.TabIndex = 7
        '
        'Advance1
        '
        Me.Advance1.DecimalPlaces = 1
        Me.Advance1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Advance1.Location = New System.Drawing.Point(382, 96)
        Me.Advance1.Maximum = New Decimal(New Integer() {127, 0, 0, 65536})
        Me.Advance1.Minimum = New Decimal(New Integer() {128, 0, 0, -2147418112})
        Me.Advance1.Name = "Advance1"
        Me.Advance1.Size = New System.Drawing.Size(80, 20)
        Me.Advance1.TabIndex = 8
        '
        'Advance2
        '
        Me.Advance2.DecimalPlaces = 1
        Me.Advance2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Advance2.Location = New System.Drawing.Point(382, 124)
        Me.Advance2.Maximum = New Decimal(New Integer() {127, 0, 0, 65536})
        Me.Advance2.Minimum = New Decimal(New Integer() {128, 0, 0, -2147418112})
        Me.Advance2.Name = "Advance2"
        Me.Advance2.Size = New System.Drawing.Size(80, 20)
        Me.Advance2.TabIndex = 9
        '
        'TpsClose
        '
        Me.TpsClose.Location = New System.Drawing.Point(622, 40)
        Me.TpsClose.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.TpsClose.Name = "TpsClose"
        Me.TpsClose.Size = New System.Drawing.Size(80, 20)
        Me.TpsClose.TabIndex = 10
        '
        'TpsOpen
        '
        Me.TpsOpen.Location = New System.Drawing.Point(622, 68)
        Me.TpsOpen.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.TpsOpen.Name = "TpsOpen"
        Me.TpsOpen.Size = New System.Drawing.Size(80, 20)
        Me.TpsOpen.TabIndex = 11
        '
        'ShiftKillTime
        '
        Me.ShiftKillTime.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ShiftKillTime.Location = New System.Drawing.Point(622, 96)
        Me.ShiftKillTime.Maximum = New Decimal(New Integer() {2550, 0, 0, 0})
        Me.ShiftKillTime.Name = "ShiftKillTime"
        Me.ShiftKillTime.Size = New System.Drawing.Size(80, 20)
        Me.ShiftKillTime.TabIndex = 12
        '
        'PowerJet1OnRpm
        '
        Me.PowerJet1OnRpm.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.PowerJet1OnRpm.Location = New System.Drawing.Point(862, 12)
        Me.PowerJet1OnRpm.Maximum = New Decimal(New Integer() {25500, 0, 0, 0})
        Me.PowerJet1OnRpm.Name = "PowerJet1OnRpm"
        Me.PowerJet1OnRpm.Size = New System.Drawing.Size(80, 20)
        Me.PowerJet1OnRpm.TabIndex = 13
        '
        'PowerJet1OffRpm
        '
        Me.PowerJet1OffRpm.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.PowerJet1OffRpm.Location = New System.Drawing.Point(862, 40)
        Me.PowerJet1OffRpm.Maximum = New Decimal(New Integer() {25500, 0, 0, 0})
        Me.PowerJet1OffRpm.Name = "PowerJet1OffRpm"
        Me.PowerJet1OffRpm.Size = New System.Drawing.Size(80, 20)
        Me.PowerJet1OffRpm.TabIndex = 14
        '
        'PowerJet1OnTps
        '
        Me.PowerJet1OnTps.Location = New System.Drawing.Point(862, 68)
        Me.PowerJet1OnTps.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PowerJet1OnTps.Name = "PowerJet1OnTps"
        Me.PowerJet1OnTps.Size = New System.Drawing.Size(80, 20)
        Me.PowerJet1OnTps.TabIndex = 15
        '
        'PowerJet1OffTps
        '
        Me.PowerJet1OffTps.Location = New System.Drawing.Point(862, 96)
        Me.PowerJet1OffTps.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.PowerJet1OffTps.Name = "PowerJet1OffTps"
        Me.PowerJet1OffTps.Size = New System.Drawing.Size(80, 20)
        Me.PowerJet1OffTps.TabIndex = 16
        '
        'IgnMapSw
        '
        Me.IgnMapSw.AutoSize = True
        Me.IgnMapSw.Location = New System.Drawing.Point(252, 68)
        Me.IgnMapSw.Name = "IgnMapSw"
        Me.IgnMapSw.Size = New System.Drawing.Size(110, 17)
        Me.IgnMapSw.TabIndex = 17
        Me.IgnMapSw.Text = "Ign. map switch"
        Me.IgnMapSw.UseVisualStyleBackColor = True
        '
        'TpsEnable
        '
        Me.TpsEnable.AutoSize = True
        Me.TpsEnable.Location = New System.Drawing.Point(492, 12)
        Me.TpsEnable.Name = "TpsEnable"
        Me.TpsEnable.Size = New System.Drawing.Size(110, 17)
        Me.TpsEnable.TabIndex = 18
        Me.TpsEnable.Text = "TPS enable"
        Me.TpsEnable.UseVisualStyleBackColor = True
        '
        'ButtonRead
        '
        Me.ButtonRead.Enabled = False
        Me.ButtonRead.Location = New System.Drawing.Point(12, 160)
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Size = New System.Drawing.Size(88, 23)
        Me.ButtonRead.TabIndex = 19
        Me.ButtonRead.Text = "Read"
        Me.ButtonRead.UseVisualStyleBackColor = True
        '
        'ButtonWrite
        '
        Me.ButtonWrite.Enabled = False
        Me.ButtonWrite.Location = New System.Drawing.Point(108, 160)
        Me.ButtonWrite.Name = "ButtonWrite"
        Me.ButtonWrite.Size = New System.Drawing.Size(88, 23)
        Me.ButtonWrite.TabIndex = 20
        Me.ButtonWrite.Text = "Write"
        Me.ButtonWrite.UseVisualStyleBackColor = True
        '
        'ButtonOpen
        '
        Me.ButtonOpen.Location = New System.Drawing.Point(204, 160)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(88, 23)
        Me.ButtonOpen.TabIndex = 21
        Me.ButtonOpen.Text = "Open"
        Me.ButtonOpen.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(300, 160)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(88, 23)
        Me.ButtonSave.TabIndex = 22
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonMonitor
        '
        Me.ButtonMonitor.Enabled = False
        Me.ButtonMonitor.Location = New System.Drawing.Point(396, 160)
        Me.ButtonMonitor.Name = "ButtonMonitor"
        Me.ButtonMonitor.Size = New System.Drawing.Size(88, 23)
        Me.ButtonMonitor.TabIndex = 23
        Me.ButtonMonitor.Text = "Monitor"
        Me.ButtonMonitor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Static angle [deg]"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Rev limit [rpm]"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Delay comp."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Pulses per rev."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Ign. setting nr"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(252, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Map #1 points"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(252, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Map #2 points"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(252, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Advance 1 [deg]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(252, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Advance 2 [deg]"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(492, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "TPS close"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(492, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "TPS open"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(492, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Shift kill time [ms]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(732, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Power jet on [rpm]"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(732, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Power jet off [rpm]"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(732, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Power jet on TPS [%]"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(732, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Power jet off TPS [%]"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 202)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "#1 TPS 0-33 % rpm"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "#1 TPS 0-33 % deg"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 254)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "#1 TPS 66 % rpm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 280)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "#1 TPS 66 % deg"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 306)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "#1 TPS 100 % rpm"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 332)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "#1 TPS 100 % deg"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 358)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "#2 TPS 0-33 % rpm"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 384)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "#2 TPS 0-33 % deg"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 410)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "#2 TPS 66 % rpm"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 436)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "#2 TPS 66 % deg"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 462)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "#2 TPS 100 % rpm"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 488)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "#2 TPS 100 % deg"
        '
        'LabelStatus
        '
        Me.LabelStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelStatus.Location = New System.Drawing.Point(500, 160)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(440, 23)
        Me.LabelStatus.Text = "No unit answers."
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Settings text (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Settings text (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'ignition maps: one row for each map, TPS band and kind, 12 columns
        '
        Me.Ign1Tps1Rpm1 = NewMapBox("Ign1Tps1Rpm1", 0, 0)
        Me.Ign1Tps1Rpm2 = NewMapBox("Ign1Tps1Rpm2", 0, 1)
        Me.Ign1Tps1Rpm3 = NewMapBox("Ign1Tps1Rpm3", 0, 2)
        Me.Ign1Tps1Rpm4 = NewMapBox("Ign1Tps1Rpm4", 0, 3)
        Me.Ign1Tps1Rpm5 = NewMapBox("Ign1Tps1Rpm5", 0, 4)
        Me.Ign1Tps1Rpm6 = NewMapBox("Ign1Tps1Rpm6", 0, 5)
        Me.Ign1Tps1Rpm7 = NewMapBox("Ign1Tps1Rpm7", 0, 6)
        Me.Ign1Tps1Rpm8 = NewMapBox("Ign1Tps1Rpm8", 0, 7)
        Me.Ign1Tps1Rpm9 = NewMapBox("Ign1Tps1Rpm9", 0, 8)
        Me.Ign1Tps1Rpm10 = NewMapBox("Ign1Tps1Rpm10", 0, 9)
        Me.Ign1Tps1Rpm11 = NewMapBox("Ign1Tps1Rpm11", 0, 10)
        Me.Ign1Tps1Rpm12 = NewMapBox("Ign1Tps1Rpm12", 0, 11)
        Me.Ign1Tps1Angle1 = NewMapBox("Ign1Tps1Angle1", 1, 0)
        Me.Ign1Tps1Angle2 = NewMapBox("Ign1Tps1Angle2", 1, 1)
        Me.Ign1Tps1Angle3 = NewMapBox("Ign1Tps1Angle3", 1, 2)
        Me.Ign1Tps1Angle4 = NewMapBox("Ign1Tps1Angle4", 1, 3)
        Me.Ign1Tps1Angle5 = NewMapBox("Ign1Tps1Angle5", 1, 4)
        Me.Ign1Tps1Angle6 = NewMapBox("Ign1Tps1Angle6", 1, 5)
        Me.Ign1Tps1Angle7 = NewMapBox("Ign1Tps1Angle7", 1, 6)
        Me.Ign1Tps1Angle8 = NewMapBox("Ign1Tps1Angle8", 1, 7)
        Me.Ign1Tps1Angle9 = NewMapBox("Ign1Tps1Angle9", 1, 8)
        Me.Ign1Tps1Angle10 = NewMapBox("Ign1Tps1Angle10", 1, 9)
        Me.Ign1Tps1Angle11 = NewMapBox("Ign1Tps1Angle11", 1, 10)
        Me.Ign1Tps1Angle12 = NewMapBox("Ign1Tps1Angle12", 1, 11)
        Me.Ign1Tps2Rpm1 = NewMapBox("Ign1Tps2Rpm1", 2, 0)
        Me.Ign1Tps2Rpm2 = NewMapBox("Ign1Tps2Rpm2", 2, 1)
        Me.Ign1Tps2Rpm3 = NewMapBox("Ign1Tps2Rpm3", 2, 2)
        Me.Ign1Tps2Rpm4 = NewMapBox("Ign1Tps2Rpm4", 2, 3)
        Me.Ign1Tps2Rpm5 = NewMapBox("Ign1Tps2Rpm5", 2, 4)
        Me.Ign1Tps2Rpm6 = NewMapBox("Ign1Tps2Rpm6", 2, 5)
        Me.Ign1Tps2Rpm7 = NewMapBox("Ign1Tps2Rpm7", 2, 6)
        Me.Ign1Tps2Rpm8 = NewMapBox("Ign1Tps2Rpm8", 2, 7)
        Me.Ign1Tps2Rpm9 = NewMapBox("Ign1Tps2Rpm9", 2, 8)
        Me.Ign1Tps2Rpm10 = NewMapBox("Ign1Tps2Rpm10", 2, 9)
        Me.Ign1Tps2Rpm11 = NewMapBox("Ign1Tps2Rpm11", 2, 10)
        Me.Ign1Tps2Rpm12 = NewMapBox("Ign1Tps2Rpm12", 2, 11)
        Me.Ign1Tps2Angle1 = NewMapBox("Ign1Tps2Angle1", 3, 0)
        Me.Ign1Tps2Angle2 = NewMapBox("Ign1Tps2Angle2", 3, 1)
        Me.Ign1Tps2Angle3 = NewMapBox("Ign1Tps2Angle3", 3, 2)
        Me.Ign1Tps2Angle4 = NewMapBox("Ign1Tps2Angle4", 3, 3)
        Me.Ign1Tps2Angle5 = NewMapBox("Ign1Tps2Angle5", 3, 4)
        Me.Ign1Tps2Angle6 = NewMapBox("Ign1Tps2Angle6", 3, 5)
        Me.Ign1Tps2Angle7 = NewMapBox("Ign1Tps2Angle7", 3, 6)
        Me.Ign1Tps2Angle8 = NewMapBox("Ign1Tps2Angle8", 3, 7)
        Me.Ign1Tps2Angle9 = NewMapBox("Ign1Tps2Angle9", 3, 8)
        Me.Ign1Tps2Angle10 = NewMapBox("Ign1Tps2Angle10", 3, 9)
        Me.Ign1Tps2Angle11 = NewMapBox("Ign1Tps2Angle11", 3, 10)
        Me.Ign1Tps2Angle12 = NewMapBox("Ign1Tps2Angle12", 3, 11)
        Me.Ign1Tps3Rpm1 = NewMapBox("Ign1Tps3Rpm1", 4, 0)
        Me.Ign1Tps3Rpm2 = NewMapBox("Ign1Tps3Rpm2", 4, 1)
        Me.Ign1Tps3Rpm3 = NewMapBox("Ign1Tps3Rpm3", 4, 2)
        Me.Ign1Tps3Rpm4 = NewMapBox("Ign1Tps3Rpm4", 4, 3)
        Me.Ign1Tps3Rpm5 = NewMapBox("Ign1Tps3Rpm5", 4, 4)
        Me.Ign1Tps3Rpm6 = NewMapBox("Ign1Tps3Rpm6", 4, 5)
        Me.Ign1Tps3Rpm7 = NewMapBox("Ign1Tps3Rpm7", 4, 6)
        Me.Ign1Tps3Rpm8 = NewMapBox("Ign1Tps3Rpm8", 4, 7)
        Me.Ign1Tps3Rpm9 = NewMapBox("Ign1Tps3Rpm9", 4, 8)
        Me.Ign1Tps3Rpm10 = NewMapBox("Ign1Tps3Rpm10", 4, 9)
        Me.Ign1Tps3Rpm11 = NewMapBox("Ign1Tps3Rpm11", 4, 10)
        Me.Ign1Tps3Rpm12 = NewMapBox("Ign1Tps3Rpm12", 4, 11)
        Me.Ign1Tps3Angle1 = NewMapBox("Ign1Tps3Angle1", 5, 0)
        Me.Ign1Tps3Angle2 = NewMapBox("Ign1Tps3Angle2", 5, 1)
        Me.Ign1Tps3Angle3 = NewMapBox("Ign1Tps3Angle3", 5, 2)
        Me.Ign1Tps3Angle4 = NewMapBox("Ign1Tps3Angle4", 5, 3)
        Me.Ign1Tps3Angle5 = NewMapBox("Ign1Tps3Angle5", 5, 4)
        Me.Ign1Tps3Angle6 = NewMapBox("Ign1Tps3Angle6", 5, 5)
        Me.Ign1Tps3Angle7 = NewMapBox("Ign1Tps3Angle7", 5, 6)
        Me.Ign1Tps3Angle8 = NewMapBox("Ign1Tps3Angle8", 5, 7)
        Me.Ign1Tps3Angle9 = NewMapBox("Ign1Tps3Angle9", 5, 8)
        Me.Ign1Tps3Angle10 = NewMapBox("Ign1Tps3Angle10", 5, 9)
        Me.Ign1Tps3Angle11 = NewMapBox("Ign1Tps3Angle11", 5, 10)
        Me.Ign1Tps3Angle12 = NewMapBox("Ign1Tps3Angle12", 5, 11)
        Me.Ign2Tps1Rpm1 = NewMapBox("Ign2Tps1Rpm1", 6, 0)
        Me.Ign2Tps1Rpm2 = NewMapBox("Ign2Tps1Rpm2", 6, 1)
        Me.Ign2Tps1Rpm3 = NewMapBox("Ign2Tps1Rpm3", 6, 2)
        Me.Ign2Tps1Rpm4 = NewMapBox("Ign2Tps1Rpm4", 6, 3)
        Me.Ign2Tps1Rpm5 = NewMapBox("Ign2Tps1Rpm5", 6, 4)
        Me.Ign2Tps1Rpm6 = NewMapBox("Ign2Tps1Rpm6", 6, 5)
        Me.Ign2Tps1Rpm7 = NewMapBox("Ign2Tps1Rpm7", 6, 6)
        Me.Ign2Tps1Rpm8 = NewMapBox("Ign2Tps1Rpm8", 6, 7)
        Me.Ign2Tps1Rpm9 = NewMapBox("Ign2Tps1Rpm9", 6, 8)
        Me.Ign2Tps1Rpm10 = NewMapBox("Ign2Tps1Rpm10", 6, 9)
        Me.Ign2Tps1Rpm11 = NewMapBox("Ign2Tps1Rpm11", 6, 10)
        Me.Ign2Tps1Rpm12 = NewMapBox("Ign2Tps1Rpm12", 6, 11)
        Me.Ign2Tps1Angle1 = NewMapBox("Ign2Tps1Angle1", 7, 0)
        Me.Ign2Tps1Angle2 = NewMapBox("Ign2Tps1Angle2", 7, 1)
        Me.Ign2Tps1Angle3 = NewMapBox("Ign2Tps1Angle3", 7, 2)
        Me.Ign2Tps1Angle4 = NewMapBox("Ign2Tps1Angle4", 7, 3)
        Me.Ign2Tps1Angle5 = NewMapBox("Ign2Tps1Angle5", 7, 4)
        Me.Ign2Tps1Angle6 = NewMapBox("Ign2Tps1Angle6", 7, 5)
        Me.Ign2Tps1Angle7 = NewMapBox("Ign2Tps1Angle7", 7, 6)
        Me.Ign2Tps1Angle8 = NewMapBox("Ign2Tps1Angle8", 7, 7)
        Me.Ign2Tps1Angle9 = NewMapBox("Ign2Tps1Angle9", 7, 8)
        Me.Ign2Tps1Angle10 = NewMapBox("Ign2Tps1Angle10", 7, 9)
        Me.Ign2Tps1Angle11 = NewMapBox("Ign2Tps1Angle11", 7, 10)
        Me.Ign2Tps1Angle12 = NewMapBox("Ign2Tps1Angle12", 7, 11)
        Me.Ign2Tps2Rpm1 = NewMapBox("Ign2Tps2Rpm1", 8, 0)
        Me.Ign2Tps2Rpm2 = NewMapBox("Ign2Tps2Rpm2", 8, 1)
        Me.Ign2Tps2Rpm3 = NewMapBox("Ign2Tps2Rpm3", 8, 2)
        Me.Ign2Tps2Rpm4 = NewMapBox("Ign2Tps2Rpm4", 8, 3)
        Me.Ign2Tps2Rpm5 = NewMapBox("Ign2Tps2Rpm5", 8, 4)
        Me.Ign2Tps2Rpm6 = NewMapBox("Ign2Tps2Rpm6", 8, 5)
        Me.Ign2Tps2Rpm7 = NewMapBox("Ign2Tps2Rpm7", 8, 6)
        Me.Ign2Tps2Rpm8 = NewMapBox("Ign2Tps2Rpm8", 8, 7)
        Me.Ign2Tps2Rpm9 = NewMapBox("Ign2Tps2Rpm9", 8, 8)
        Me.Ign2Tps2Rpm10 = NewMapBox("Ign2Tps2Rpm10", 8, 9)
        Me.Ign2Tps2Rpm11 = NewMapBox("Ign2Tps2Rpm11", 8, 10)
        Me.Ign2Tps2Rpm12 = NewMapBox("Ign2Tps2Rpm12", 8, 11)
        Me.Ign2Tps2Angle1 = NewMapBox("Ign2Tps2Angle1", 9, 0)
        Me.Ign2Tps2Angle2 = NewMapBox("Ign2Tps2Angle2", 9, 1)
        Me.Ign2Tps2Angle3 = NewMapBox("Ign2Tps2Angle3", 9, 2)
        Me.Ign2Tps2Angle4 = NewMapBox("Ign2Tps2Angle4", 9, 3)
        Me.Ign2Tps2Angle5 = NewMapBox("Ign2Tps2Angle5", 9, 4)
        Me.Ign2Tps2Angle6 = NewMapBox("Ign2Tps2Angle6", 9, 5)
        Me.Ign2Tps2Angle7 = NewMapBox("Ign2Tps2Angle7", 9, 6)
        Me.Ign2Tps2Angle8 = NewMapBox("Ign2Tps2Angle8", 9, 7)
        Me.Ign2Tps2Angle9 = NewMapBox("Ign2Tps2Angle9", 9, 8)
        Me.Ign2Tps2Angle10 = NewMapBox("Ign2Tps2Angle10", 9, 9)
        Me.Ign2Tps2Angle11 = NewMapBox("Ign2Tps2Angle11", 9, 10)
        Me.Ign2Tps2Angle12 = NewMapBox("Ign2Tps2Angle12", 9, 11)
        Me.Ign2Tps3Rpm1 = NewMapBox("Ign2Tps3Rpm1", 10, 0)
        Me.Ign2Tps3Rpm2 = NewMapBox("Ign2Tps3Rpm2", 10, 1)
        Me.Ign2Tps3Rpm3 = NewMapBox("Ign2Tps3Rpm3", 10, 2)
        Me.Ign2Tps3Rpm4 = NewMapBox("Ign2Tps3Rpm4", 10, 3)
        Me.Ign2Tps3Rpm5 = NewMapBox("Ign2Tps3Rpm5", 10, 4)
        Me.Ign2Tps3Rpm6 = NewMapBox("Ign2Tps3Rpm6", 10, 5)
        Me.Ign2Tps3Rpm7 = NewMapBox("Ign2Tps3Rpm7", 10, 6)
        Me.Ign2Tps3Rpm8 = NewMapBox("Ign2Tps3Rpm8", 10, 7)
        Me.Ign2Tps3Rpm9 = NewMapBox("Ign2Tps3Rpm9", 10, 8)
        Me.Ign2Tps3Rpm10 = NewMapBox("Ign2Tps3Rpm10", 10, 9)
        Me.Ign2Tps3Rpm11 = NewMapBox("Ign2Tps3Rpm11", 10, 10)
        Me.Ign2Tps3Rpm12 = NewMapBox("Ign2Tps3Rpm12", 10, 11)
        Me.Ign2Tps3Angle1 = NewMapBox("Ign2Tps3Angle1", 11, 0)
        Me.Ign2Tps3Angle2 = NewMapBox("Ign2Tps3Angle2", 11, 1)
        Me.Ign2Tps3Angle3 = NewMapBox("Ign2Tps3Angle3", 11, 2)
        Me.Ign2Tps3Angle4 = NewMapBox("Ign2Tps3Angle4", 11, 3)
        Me.Ign2Tps3Angle5 = NewMapBox("Ign2Tps3Angle5", 11, 4)
        Me.Ign2Tps3Angle6 = NewMapBox("Ign2Tps3Angle6", 11, 5)
        Me.Ign2Tps3Angle7 = NewMapBox("Ign2Tps3Angle7", 11, 6)
        Me.Ign2Tps3Angle8 = NewMapBox("Ign2Tps3Angle8", 11, 7)
        Me.Ign2Tps3Angle9 = NewMapBox("Ign2Tps3Angle9", 11, 8)
        Me.Ign2Tps3Angle10 = NewMapBox("Ign2Tps3Angle10", 11, 9)
        Me.Ign2Tps3Angle11 = NewMapBox("Ign2Tps3Angle11", 11, 10)
        Me.Ign2Tps3Angle12 = NewMapBox("Ign2Tps3Angle12", 11, 11)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 518)
        Me.Controls.Add(Me.StaticAngle)
        Me.Controls.Add(Me.RevLimit)
        Me.Controls.Add(Me.DelayComp)
        Me.Controls.Add(Me.PulsesPerRev)
        Me.Controls.Add(Me.IgnMap)
        Me.Controls.Add(Me.IgnMap1Points)
        Me.Controls.Add(Me.IgnMap2Points)
        Me.Controls.Add(Me.Advance1)
        Me.Controls.Add(Me.Advance2)
        Me.Controls.Add(Me.TpsClose)
        Me.Controls.Add(Me.TpsOpen)
        Me.Controls.Add(Me.ShiftKillTime)
        Me.Controls.Add(Me.PowerJet1OnRpm)
        Me.Controls.Add(Me.PowerJet1OffRpm)
        Me.Controls.Add(Me.PowerJet1OnTps)
        Me.Controls.Add(Me.PowerJet1OffTps)
        Me.Controls.Add(Me.IgnMapSw)
        Me.Controls.Add(Me.TpsEnable)
        Me.Controls.Add(Me.ButtonRead)
        Me.Controls.Add(Me.ButtonWrite)
        Me.Controls.Add(Me.ButtonOpen)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonMonitor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.LabelStatus)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ignition settings"
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IgnMap1Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IgnMap2Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Advance1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Advance2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TpsClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TpsOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PowerJet1OnRpm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PowerJet1OffRpm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PowerJet1OnTps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PowerJet1OffTps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StaticAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents RevLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents DelayComp As System.Windows.Forms.NumericUpDown
    Friend WithEvents PulsesPerRev As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMap1Points As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMap2Points As System.Windows.Forms.NumericUpDown
    Friend WithEvents Advance1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Advance2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TpsClose As System.Windows.Forms.NumericUpDown
    Friend WithEvents TpsOpen As System.Windows.Forms.NumericUpDown
    Friend WithEvents ShiftKillTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents PowerJet1OnRpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents PowerJet1OffRpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents PowerJet1OnTps As System.Windows.Forms.NumericUpDown
    Friend WithEvents PowerJet1OffTps As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMapSw As System.Windows.Forms.CheckBox
    Friend WithEvents TpsEnable As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonRead As System.Windows.Forms.Button
    Friend WithEvents ButtonWrite As System.Windows.Forms.Button
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonMonitor As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Ign1Tps1Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps1Angle12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps2Angle12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign1Tps3Angle12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps1Angle12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps2Angle12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Rpm12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ign2Tps3Angle12 As System.Windows.Forms.NumericUpDown
End Class
