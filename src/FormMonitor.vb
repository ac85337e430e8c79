''' <summary>
''' Shows live engine readings from the device on this form while the main form stays disabled. Load
''' disables Form1. Each timer tick stops both timers, sets device addresses, reads bytes and fills
''' the labels, then restarts its own timer unless exit was requested. After exit or ten failed
''' attempts it re-enables Form1 and its timer and closes.
''' </summary>
Public Class FormMonitor

    ''' <summary>
    ''' Set to 1 by the exit button and checked at the end of each successful tick; 0 keeps polling
    ''' going.
    ''' </summary>
    Public ExitButton As Byte

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ComIn As String
        Dim ComInDec As String
        Dim Param As Decimal
        Dim RetryCnt As Byte = 0

        ' Both timers stay off during the exchange so no other tick can talk to the device
        ' mid-read.
        Timer1.Enabled = False
        Form1.Timer1.Enabled = False

        Do
            Call AVR_SetAddress(0)
            If comErr = 1 Then GoTo ComError
            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ' Reads after one address set follow on without setting it again; two reads are joined
            ' before the 16-bit conversion.
            ComIn = ComIn & Avr_ReadData()
            If comErr = 1 Then GoTo ComError

            LabelRpm.Text = Convert16StrToDec(ComIn)

            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ComIn = ComIn & Avr_ReadData()
            If comErr = 1 Then GoTo ComError

            ' The angle comes in tenths, so a raw 125 shows as "12.5".
            Param = Convert16StrToDec(ComIn) / 10
            LabelIgnAngle.Text = Format(Param, "0.0")

            ' TPS
            Call AVR_SetAddress(5)
            If comErr = 1 Then GoTo ComError
            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError

            ComInDec = ConvertStrToDec(ComIn)
            LabelTps.Text = ComInDec & "%"

            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ComInDec = ConvertStrToDec(ComIn)
            LabelIgnMap.Text = "#" & ComInDec

            ' POWER-JET
            Call AVR_SetAddress(8)
            If comErr = 1 Then GoTo ComError
            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ' The first read is discarded and only the second sets the label; values other than 0
            ' or 1 leave it unchanged.
            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ComInDec = ConvertStrToDec(ComIn)
            If ComInDec = 0 Then LabelPowerJet1.Text = "OFF"
            If ComInDec = 1 Then LabelPowerJet1.Text = "ON"


            ' REV LIMIT
            Call AVR_SetAddress(13)
            ComIn = Avr_ReadData()
            If comErr = 1 Then GoTo ComError
            ComInDec = ConvertStrToDec(ComIn)
            If ComInDec = 0 Then LabelRevLimit.Text = ""
            If ComInDec = 1 Then LabelRevLimit.Text = "REV LIMIT"

            ' Only an error leads back round the loop.
            If ExitButton = 1 Then
                Exit Do
            Else
                Timer1.Enabled = True
                Exit Sub
            End If

ComError:
            ' The loop stops when the count reaches 10.
            RetryCnt = RetryCnt + 1
        Loop While RetryCnt < 10
        Timer1.Enabled = False

        Form1.Enabled = True
        Form1.Timer1.Enabled = True
        Close()
    End Sub

    Private Sub Button_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exit.Click
        ExitButton = 1
        ' If a tick is running, its timer is off, so the tick itself sees ExitButton and closes
        ' the form.
        If Timer1.Enabled = True Then
            Call FT_Purge(ftHandle, FT_PURGE_RX)
            Timer1.Enabled = False
            Form1.Enabled = True
            Form1.Timer1.Enabled = True
            Close()
        End If
    End Sub

    Private Sub FormMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ExitButton = 0
        Form1.Enabled = False

        ' Only visibility depends on the checkbox; each tick still reads TPS.
        If Form1.TpsEnable.Checked = True Then
            LabelTps.Visible = True
            LabelTpsName.Visible = True
        Else
            LabelTps.Visible = False
            LabelTpsName.Visible = False
        End If

    End Sub


End Class
