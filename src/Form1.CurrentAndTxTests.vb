' Checks a transceiver's supply current and its transmit signal (frequency, power, deviation,
' occupied bandwidth, FSK error and ACPR) and shows each result in the form's text boxes. Each Tx
' test follows the same order: mark its box "Testing", put the RF014 analyzer in TxTest mode at
' dblFreqTestTx, send an "AL~TEST..." command over sio and require "OK", start transmitting, read
' the analyzer monitor, then judge against limits. WriteText's second argument is 3 while testing,
' 1 on success, 2 on Judge 1 errors and 4 on Judge 2 errors or skipped readings. Every test
' returns 0 on pass, otherwise a code for the step that stopped it. The model radio buttons and
' strModel choose which limits and extra steps apply.
Imports System
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Device number passed to TMI_MoniDataQ whenever the supply voltage and current are read.
    ''' </summary>
    Public DeviceId As Integer
    ''' <summary>
    ''' MVoltage, MCurrent and MCvcc are passed to every TMI_MoniDataQ call; TestCurrentProc and
    ''' TestPowProc both judge MCurrent after that call.
    ''' </summary>
    Dim MVoltage As Double
    Dim MCurrent As Double
    Dim MCvcc As Byte
    ''' <summary>
    ''' Analyzer frequency set by RF014SetFreq in every Tx test, and the reference that
    ''' TestFreqProc's reading is compared with; it must be set before any of those tests runs.
    ''' </summary>
    Private dblFreqTestTx As Double
    ''' <summary>
    ''' Result boxes indexed by the power argument of TestAcpr, so they must be filled for every
    ''' power level that is tested, or the lookup raises.
    ''' </summary>
    Private txtTestAcpr() As TextBox
    Private txtTest26Acpr() As TextBox

    Friend WithEvents rdoModelDC46 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTest26Plus3_192 As System.Windows.Forms.TextBox
    Friend WithEvents txtTest26Plus1_192 As System.Windows.Forms.TextBox
    Friend WithEvents txtTest26FskError192 As System.Windows.Forms.TextBox

#Region "power supply"
    ''' <summary>
    ''' Prepares the transceiver, sets the supply, reads its current and judges it against a
    ''' per-model window. Returns 1 if the transceiver doesn't answer "OK", 4 on a BTW timeout, and
    ''' 2 for supply errors or a current outside the window.
    ''' </summary>
    Private Function TestCurrentProc() As Integer
        WriteText(txtTestCurrent, 3, "Testing", "検査中")
        If rdoModelDPX2.Checked Then
            If (sio.SioSendData("AL~TESTBT", 3000) <> "OK") Then
                WriteText(txtTestCurrent, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        Else
            If (sio.SioSendData("AL~ADJALLDISP", 2000) <> "OK") Then
                WriteText(txtTestCurrent, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
            If rdoModelS71.Checked Or rdoModelS72.Checked Then
                ' On S71 and S72 this wait gives an extra second after the display command before
                ' the current is measured.
                Wait(1000)
            End If
        End If

        If rdoModelS72.Checked Then
            ' Polls AL~BTWSTATE until it answers 01, 02 or 04. With 20 tries and a 500 wait
            ' between failed replies, the poll gives up after the 20th bad reply, that is after 19
            ' waits of about 9.5 s in all, not counting each query's own timeout.
            Dim retryCount = 20
            While True
                Dim status = sio.SioSendData("AL~BTWSTATE", 500)
                If (status = "02" OrElse status = "01") OrElse status = "04" Then
                    Exit While
                End If
                retryCount -= 1
                If retryCount = 0 Then
                    WriteText(txtTestCurrent, 2, "BTW Error", "BTW Error")
                    Return 4
                End If
                Wait(500)
            End While
        End If

        ' Any non-zero result from SetPowerSupply is shown in the message so the operator can see
        ' which supply error occurred.
        Dim ret = SetPowerSupply(8.0, 2000)
        If ret <> 0 Then
            WriteText(txtTestCurrent, 2, "Power Supply Err : " & ret, "")
            Return 2
        End If

        ' A negative result means the supply could not be read. The current judged below is taken
        ' from MCurrent after this call.
        If (TMI_MoniDataQ(DeviceId, 1, MVoltage, MCurrent, MCvcc) < 0) Then
            WriteText(txtTestCurrent, 2, "Power Supply Err", "")
            Return 2
        End If
        Dim strValue As String
        ' The reading is judged after rounding to three decimals, because Val parses this string.
        ' For example, 0.1504 becomes "0.150" and passes the 0.15 limit, while 0.1506 becomes
        ' "0.151" and fails.
        strValue = MCurrent.ToString("F3")
        ' Not (Not DPX2 And Not S71) equals DPX2 Or S71, so this branch applies to DPX2, S71 and
        ' S72, with a 0.100 to 0.150 A window. Every other model gets 0.100 to 0.135 A. Both ends
        ' of each window pass.
        If Not (Not rdoModelDPX2.Checked AndAlso Not rdoModelS71.Checked) OrElse rdoModelS72.Checked Then
            If Val(strValue) > 0.15 Or Val(strValue) < 0.1 Then '2010/21/09
                WriteText(txtTestCurrent, 2, strValue & "A", "") '-Judge 1 error
                Return 2
            End If
        Else
            If Val(strValue) > 0.135 Or Val(strValue) < 0.1 Then '該当機種の消費電流上限が上がったため適用(2017/11/21 EBS-1)
                WriteText(txtTestCurrent, 2, strValue & "A", "") '-Judge 1 error
                Return 2
            End If
        End If

        WriteText(txtTestCurrent, 1, strValue & "A", "")   '-Success
        Return 0
    End Function
#End Region

#Region "Tx Test"
#Region "Tx Frequency"

    ''' <summary>
    ''' Measures the carrier frequency and passes if it is within 200 of dblFreqTestTx either way.
    ''' waitTx is handed to TXandWait unchanged. Returns 1 or 2 for analyzer setup, 3 or 4 for
    ''' transceiver errors, 6 for a failed monitor read, 99 for a NaN reading, 7 if the reading is
    ''' too low, 8 if too high, and 9 if AL~RXW fails.
    ''' </summary>
    Private Function TestFreqProc(ByVal mode As String, ByVal waitTx As Integer) As Integer
        Dim txMon As RF014TxMonitor

        Dim txtbox As TextBox
        ' "FREQ", "FREQ260" and "FREQ192" each have their own box, and any other mode falls back
        ' to txtTestFreq2. The same mode string is appended to "AL~TEST", so it must also be a
        ' command the transceiver answers "OK" to.
        If mode = "FREQ" Then
            txtbox = txtTestFreq
        ElseIf mode = "FREQ260" Then
            txtbox = txtTest26Freq260
        ElseIf mode = "FREQ192" Then
            txtbox = txtTest26Freq192
        Else
            txtbox = txtTestFreq2
        End If

        WriteText(txtbox, 3, "Testing", "検査中") 'テスト中
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        If (sio.SioSendData("AL~TEST" & mode, 1000) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        If TXandWait(waitTx) <> 0 Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' This function writes nothing to the box on this path and just returns 6.
        If GetMonitorWithAdjustRange3times(txMon, txtbox) <> 0 Then
            Return 6
        End If

        ' The reading is turned into text here, so a NaN measurement shows as text starting "NaN"
        ' and is reported as it stands with code 99.
        If Mid(txMon.TxRfFrequency, 1, 3) = "NaN" Then
            WriteText(txtbox, 2, txMon.TxRfFrequency, txMon.TxRfFrequency)
            Return 99
        End If

        ' Inserts a dot after the third character. For example, a reading whose text is 351200012
        ' is shown as "351.200012MHz".
        Dim Frequency As String = Mid(txMon.TxRfFrequency, 1, 3) & "." & Mid(txMon.TxRfFrequency, 4, 6) & "MHz"

        ' Take a target of 351200000: a reading of 351199850 is 150 below and passes, while
        ' 351200250 is 250 above and returns 8. A difference of exactly 200 passes.
        If txMon.TxRfFrequency < dblFreqTestTx Then
            If dblFreqTestTx - txMon.TxRfFrequency > 200 Then
                WriteText(txtbox, 2, Frequency, Frequency)
                Return 7
            End If

        Else
            If (txMon.TxRfFrequency - dblFreqTestTx) > 200 Then
                WriteText(txtbox, 2, Frequency, Frequency)
                Return 8
            End If
        End If

        ' AL~RXW is sent only after the judgement passes; every failure return above leaves it
        ' unsent.
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 9
        End If
        WriteText(txtbox, 1, Frequency, Frequency)
        Return 0
    End Function
#End Region
#Region "Tx Power"
    ''' <summary>
    ''' Judges transmit power in two tiers. power selects the AL~TESTPOW level. The outer min/max
    ''' limits give Judge 1 failures (codes 10 and 11); the inner min2/max2 limits give Judge 2
    ''' failures (codes 12 and 13). For some models, the supply current during transmission is also
    ''' checked (code 15).
    ''' </summary>
    Private Function TestPowProc(ByVal power As Integer, ByVal power_min_dB As Double, _
                                 ByVal power_max_dB As Double, ByVal power_min2_dB As Double, _
                                 ByVal power_max2_dB As Double, ByVal txtbox As TextBox) As Integer
        WriteText(txtbox, 3, "Testing", "検査中") 'テスト中

        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If

        If (sio.SioSendData("AL~TESTPOW" & CStr(power), 1000) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        If TXandWait(1) <> 0 Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If

        Dim txMon As RF014TxMonitor
        If GetMonitorWithAdjustRange3times(txMon, txtbox) <> 0 Then
            Return 6
        End If

        Dim power_W As Double
        ' The analyzer reading is corrected by the path loss typed into txtLossTest. CDbl raises
        ' if that text is not a number.
        Dim power_dBm = txMon.TxRfPower + CDbl(txtLossTest.Text)
        ' Converts dBm to mW, and the split keeps only the integer part. For example, 37 dBm gives
        ' 5011.87 mW, which is shown as "5011mW".
        power_W = 10 ^ (power_dBm / 10)
        Dim strPowerW() As String
        strPowerW = power_W.ToString().Split("."c)
        Dim RoundPower = strPowerW(0) & "mW"
        ' The outer limits are checked first, so a value outside both ranges is always reported as
        ' a Judge 1 failure.
        If power_dBm < power_min_dB Then
            WriteText(txtbox, 2, RoundPower, RoundPower) '-Judge 1 error
            Return 10
        ElseIf power_dBm > power_max_dB Then
            WriteText(txtbox, 2, RoundPower, RoundPower) '-Judge 1 error
            Return 11
        ElseIf power_dBm < power_min2_dB Then
            WriteText(txtbox, 4, RoundPower, RoundPower) '-Judge 2 error
            Return 12
        ElseIf power_dBm > power_max2_dB Then
            WriteText(txtbox, 4, RoundPower, RoundPower) '-Judge 2 error
            Return 13
        End If

        ' The supply is read only for the listed models, and only when chkTexio is both checked
        ' and visible. M80 is in this list, so its per-level judgement below has a fresh reading.
        If ((rdoModelM60.Checked OrElse rdoModelM61.Checked OrElse rdoModelM62.Checked OrElse rdoModelM80.Checked _
              OrElse rdoModelDC15.Checked OrElse rdoModelDC46.Checked _
              OrElse rdoModelBU60D.Checked OrElse rdoModelBU61D.Checked) AndAlso chkTexio.Checked AndAlso chkTexio.Visible) Then
            If (TMI_MoniDataQ(DeviceId, 1, MVoltage, MCurrent, MCvcc) < 0) Then
                WriteText(txtbox, 2, "Power Supply Err", "")
                Return 14
            End If
        End If

        ' The current was read before AL~RXW is sent, so it comes from the state TXandWait set up.
        ' A current failure below returns 15 after the transceiver has already answered this
        ' command.
        If sio.SioSendData("AL~RXW", 500) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 16
        End If

        ' These models share a 1.8 A limit; the box shows the power followed by the current, for
        ' example "5011mW(1.62A)".
        If ((rdoModelM60.Checked OrElse rdoModelM61.Checked OrElse rdoModelM62.Checked _
              OrElse rdoModelDC15.Checked OrElse rdoModelDC46.Checked _
              OrElse rdoModelBU60D.Checked OrElse rdoModelBU61D.Checked) AndAlso chkTexio.Checked AndAlso chkTexio.Visible) Then
            If (MCurrent > 1.8) Then
                WriteText(txtbox, 2, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "") '-Judge 1 error
                Return 15
            Else
                WriteText(txtbox, 1, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "")   '-Success
                Return 0
            End If
        ElseIf rdoModelM80.Checked AndAlso chkTexio.Checked AndAlso chkTexio.Visible Then
            If (power = 2 AndAlso MCurrent > 1.8) Then
                WriteText(txtbox, 2, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "") '-Judge 1 error
                Return 15
            ElseIf (power = 1 AndAlso MCurrent > 1.3) Then
                WriteText(txtbox, 2, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "") '-Judge 1 error
                Return 15
            ElseIf (power = 0 AndAlso MCurrent > 1.1) Then
                WriteText(txtbox, 2, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "") '-Judge 1 error
                Return 15
            Else
                WriteText(txtbox, 1, RoundPower & "(" & MCurrent.ToString("F2") & "A)", "")   '-Success
                Return 0
            End If
        Else
            WriteText(txtbox, 1, RoundPower, "")
            Return 0

        End If
    End Function
#End Region

    ''' <summary>
    ''' Reads the analyzer's power at dblFreq with no AL~TEST command sent. After a range over or
    ''' under, it runs one range adjustment and reads again. The result is 1 when the corrected
    ''' power is above the threshold, and other non-zero codes mark analyzer or transceiver
    ''' failures.
    ''' </summary>
    Private Function CheckRigPower(ByVal dblFreq As Double) As Integer
        Dim txMon As RF014TxMonitor
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then Return 1
        If (RF014SetFreq(dblFreq) <> 0) Then Return 2
        ' Gives the analyzer a second at the new frequency before the transceiver is switched and
        ' the monitor is read.
        Wait(1000)
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then Return 14
        If (RF014GetTxMonitor(txMon) <> 0) Then Return 5    ' 波形モニタ
        ' st and deviceHandle are the form's shared RF014 status and device handle, also used by
        ' TestAcpr.
        If (txMon.TxRangeOver <> 0) OrElse (txMon.TxRangeUnder <> 0) Then
            st = RF014Sdk.ExecuteAdjustRange(deviceHandle)
            If (st <> RF014Status.SUCCESS) Then
                Return 6
            End If
            Wait(1000)
            If (RF014GetTxMonitor(txMon) <> 0) Then
                Return 8
            End If
            If (txMon.TxRangeOver <> 0) OrElse (txMon.TxRangeUnder <> 0) Then
                Return 0
            End If
        End If
        Dim power_dBm As Double
        power_dBm = txMon.TxRfPower + CDbl(txtLossTest.Text)
        ' 10 * Log10(10) is 10, so any corrected power above 10 dBm (10 mW) returns 1.
        If power_dBm > (10 * Math.Log10(10)) Then
            Return 1
        End If
        Return 0
    End Function

#Region "DEV"
    ''' <summary>
    ''' Measures peak-to-peak deviation and passes when it is between min and max, both ends
    ''' included. The mode string picks the box and is appended to "AL~TEST". Code 4 covers both a
    ''' BTW timeout and a TXandWait failure.
    ''' </summary>
    Private Function TestDevProc(ByVal mode As String, ByVal min As Double, ByVal max As Double) As Integer
        Dim txMon As RF014TxMonitor

        Dim txtbox As TextBox
        ' DEVBT and DEVCSR write to the same box; any unlisted mode uses txtTestDev2.
        If mode = "DEV" Then
            txtbox = txtTestDev
        ElseIf mode = "DEVBT" OrElse mode = "DEVCSR" Then
            txtbox = txtTestDevBT
        ElseIf mode = "DEV260" Then
            txtbox = txtTest26dev260
        ElseIf mode = "DEV192" Then
            txtbox = txtTest26dev192
        Else
            txtbox = txtTestDev2
        End If

        WriteText(txtbox, 3, "Testing", "検査中") 'テスト中
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        If (sio.SioSendData("AL~TEST" & mode, 1000) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        ' The half-second pause follows the test command; on S72 with DEVBT, the BTW poll below
        ' also runs before transmitting.
        Wait(500)

        ' The same 20-try BTW poll as in TestCurrentProc, here only for the DEVBT mode on S72.
        If mode = "DEVBT" AndAlso rdoModelS72.Checked Then
            Dim retryCount = 20
            While True
                Dim status = sio.SioSendData("AL~BTWSTATE", 500)
                If (status = "02" OrElse status = "01") OrElse status = "04" Then
                    Exit While
                End If
                retryCount -= 1
                If retryCount = 0 Then
                    WriteText(txtbox, 2, "BTW Error", "BTW Error")
                    Return 4
                End If
                Wait(500)
            End While
        End If

        If TXandWait(1) <> 0 Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        If GetMonitorWithAdjustRange3times(txMon, txtbox) <> 0 Then
            Return 5
        End If
        If txMon.DeviationPeakToPeak < min Then
            WriteText(txtbox, 2, Mid(txMon.DeviationPeakToPeak, 1, 7) & "Hz", "") '-Judge 1 error
            Return 6
        ElseIf txMon.DeviationPeakToPeak > max Then
            WriteText(txtbox, 2, Mid(txMon.DeviationPeakToPeak, 1, 7) & "Hz", "") '-Judge 1 error
            Return 7
        End If
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 8
        End If
        ' The value shown is the first seven characters of the reading, cut rather than rounded.
        ' For example, 2345.678912 is shown as "2345.67Hz".
        WriteText(txtbox, 1, Mid(txMon.DeviationPeakToPeak, 1, 7) & "Hz", "")   '-Success
        Return 0
    End Function
#End Region
#Region "OCBW"
    ''' <summary>
    ''' Passes when occupied bandwidth is strictly below passLevel; a reading equal to passLevel
    ''' fails with code 6.
    ''' </summary>
    Private Function TestObw(ByVal passLevel As Double) As Integer
        Dim txMon As RF014TxMonitor
        Dim txtbox As TextBox
        ' The pattern also accepts the model string with one trailing space.
        If System.Text.RegularExpressions.Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26Obw
        Else
            txtbox = txtTestObw
        End If
        WriteText(txtbox, 3, "Testing", "検査中")
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        If (sio.SioSendData("AL~TESTOBW", 1000) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        If TXandWait(1) <> 0 Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        If GetMonitorWithAdjustRange3times(txMon, txtbox) <> 0 Then
            Return 5
        End If
        If (txMon.OccupiedBandwidth >= passLevel) Then
            WriteText(txtbox, 2, Mid(txMon.OccupiedBandwidth, 1, 4) & "Hz", "") '-Judge 1 error
            Return 6
        End If
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "")
            Return 8
        End If
        ' Shows only the first four characters, so 5800.3 is shown as "5800Hz".
        WriteText(txtbox, 1, Mid(txMon.OccupiedBandwidth, 1, 4) & "Hz", "")   '-Success
        Return 0
    End Function
#End Region

#Region "Fsk Error"
    ''' <summary>
    ''' Takes two analyzer reads: FskError from the monitor after the first transmission, and the
    ''' four symbol deviations from RF014GetTxMonitorEx after a second one. Only FskError decides
    ''' the return value. The symbol deviations are shown in their boxes but never change it. Code 8
    ''' covers both an AL~RXW failure and an FSK error failure.
    ''' </summary>
    Private Function TestFskErrorProc(ByVal mode As String) As Integer
        Dim txMon As RF014TxMonitor
        Dim txMonEx = New RF014TxMonitorEx

        ' "260", "192" and "" have their own box sets; every other mode, including "CSR", uses the
        ' BT boxes.
        Dim plusTextBox, plus3TextBox, plus1TextBox, minus3TextBox, minus1TextBox As TextBox
        If mode = "260" Then
            plusTextBox = txtTest26FskError260
            plus3TextBox = txtTest26Plus3_260
            plus1TextBox = txtTest26Plus1_260
            minus3TextBox = txtTest26Minus3_260
            minus1TextBox = txtTest26Minus1_260
        ElseIf mode = "192" Then
            plusTextBox = txtTest26FskError192
            plus3TextBox = txtTest26Plus3_192
            plus1TextBox = txtTest26Plus1_192
            minus3TextBox = txtTest26Minus3_192
            minus1TextBox = txtTest26Minus1_192
        ElseIf mode = "" Then
            plusTextBox = txtTestFskError
            plus3TextBox = txtPlus3
            plus1TextBox = txtPlus1
            minus3TextBox = txtMinus3
            minus1TextBox = txtMinus1
        Else
            plusTextBox = txtTestFskErrorBT
            plus3TextBox = txtPlus3BT
            plus1TextBox = txtPlus1BT
            minus3TextBox = txtMinus3BT
            minus1TextBox = txtMinus1BT
        End If

        ' Nominal deviation of the +1 symbol; the ±3 windows below use three times this value.
        Dim symbolDeviation As Double = 315
        If mode = "CSR" Then symbolDeviation = 260

        WriteText(plusTextBox, 3, "Testing", "検査中") 'テスト中
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(plusTextBox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(plusTextBox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        If (sio.SioSendData("AL~TESTFSKERROR" & mode, 1000) <> "OK") Then
            WriteText(plusTextBox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        Wait(500)

        ' Because of the box name check, the BTW poll runs on S72 for every mode that uses the BT
        ' boxes, not only one mode string.
        If plusTextBox.Name = txtTestFskErrorBT.Name AndAlso rdoModelS72.Checked Then
            Dim retryCount = 20
            While True
                Dim status = sio.SioSendData("AL~BTWSTATE", 500)
                If (status = "02" OrElse status = "01") OrElse status = "04" Then
                    Exit While
                End If
                retryCount -= 1
                If retryCount = 0 Then
                    WriteText(plusTextBox, 2, "BTW Error", "BTW Error")
                    Return 4
                End If
                Wait(500)
            End While
        End If

        If TXandWait(1) <> 0 Then
            WriteText(plusTextBox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        If GetMonitorWithAdjustRange3times(txMon, plusTextBox) <> 0 Then
            Return 5
        End If
        If TXandWait(1) <> 0 Then
            WriteText(plusTextBox, 2, "Transceiver Error", "Transceiver Error")
            Return 6
        End If
        ' The extended read follows the second TXandWait so that the symbol deviations come from a
        ' fresh transmission.
        If RF014GetTxMonitorEx(txMonEx) <> 0 Then
            WriteText(plusTextBox, 2, "RF014 Error", "RF014 Error")
            Return 7
        End If
        ' AL~RXW is sent before any judging, so the transceiver has already been answered even
        ' when the FSK error fails below.
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then
            WriteText(plusTextBox, 2, "Transceiver Error", "")
            Return 8
        End If

        Dim result = True

        ' The negated And chain equals S72 Or M80 Or a strModel matching the DPS7 pattern. Those
        ' models, and strModel matching the XEALT26 pattern, fail at 3% or more. All other models
        ' fail at 1.9% or more.
        If Not (Not rdoModelS72.Checked AndAlso Not rdoModelM80.Checked AndAlso Not Regex.IsMatch(strModel, "^DJ-?DPS7[01]A$")) OrElse Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            ' Adding 0.0 keeps the value numeric before Mid cuts its text. For example, 1.2345 is
            ' shown as "1.23%".
            If txMon.FskError + 0.0 >= 3 Then
                WriteText(plusTextBox, 2, Mid((txMon.FskError + 0.0), 1, 4) & "%", "") '-Judge 1 error
                result = False
            Else
                WriteText(plusTextBox, 1, Mid((txMon.FskError + 0.0), 1, 4) & "%", "")   '-Success
            End If
        Else
            If txMon.FskError + 0.0 >= 1.9 Then
                WriteText(plusTextBox, 2, Mid((txMon.FskError + 0.0), 1, 4) & "%", "") '-Judge 1 error
                result = False
            Else
                WriteText(plusTextBox, 1, Mid((txMon.FskError + 0.0), 1, 4) & "%", "")   '-Success
            End If

        End If

        ' Matches "NaN" in any letter case in the reading's text. A NaN reading shows "---" with
        ' status 4 and does not affect the result.
        If System.Text.RegularExpressions.Regex.IsMatch(txMonEx.Plus3SymbolDeviation.ToString(), "[Nn][Aa][Nn]") Then
            WriteText(plus3TextBox, 4, "---", "") 'skip
        Else
            ' Adding 0.005 and keeping six characters rounds to two decimals, so 945.126 becomes
            ' 945.131, shown as "945.13".
            Dim strtmp As String = Mid(txMonEx.Plus3SymbolDeviation + 0.005, 1, 6)
            ' With symbolDeviation 315, the +3 symbol passes from 897.75 to 992.25, both ends included.
            If Val(strtmp) < symbolDeviation * 3 * 0.95 Or Val(strtmp) > symbolDeviation * 3 * 1.05 Then
                WriteText(plus3TextBox, 2, strtmp, "") '-Judge 1 error
            Else
                WriteText(plus3TextBox, 1, strtmp, "")   '-Success
            End If
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(txMonEx.Plus1SymbolDeviation.ToString(), "[Nn][Aa][Nn]") Then
            WriteText(plus1TextBox, 4, "---", "") 'skip
        Else
            Dim strtmp As String = Mid(txMonEx.Plus1SymbolDeviation + 0.005, 1, 6)
            ' With symbolDeviation 315, the +1 symbol passes from 299.25 to 330.75, both ends included.
            If Val(strtmp) < symbolDeviation * 0.95 Or Val(strtmp) > symbolDeviation * 1.05 Then
                WriteText(plus1TextBox, 2, strtmp, "") '-Judge 1 error
            Else
                WriteText(plus1TextBox, 1, strtmp, "")   '-Success
            End If
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(txMonEx.Minus1SymbolDeviation.ToString(), "[Nn][Aa][Nn]") Then
            WriteText(minus1TextBox, 4, "---", "") 'skip
        Else
            ' Subtracting 0.005 and keeping seven characters leaves room for the minus sign and
            ' rounds away from zero, so -315.457 becomes "-315.46".
            Dim strtmp As String = Mid(txMonEx.Minus1SymbolDeviation - 0.005, 1, 7)
            ' This mirrors the +1 window: with symbolDeviation 315, values from -330.75 to -299.25 pass.
            If Val(strtmp) > symbolDeviation * -0.95 Or Val(strtmp) < symbolDeviation * -1.05 Then
                WriteText(minus1TextBox, 2, strtmp, "") '-Judge 1 error
            Else
                WriteText(minus1TextBox, 1, strtmp, "")   '-Success
            End If
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(txMonEx.Minus3SymbolDeviation.ToString(), "[Nn][Aa][Nn]") Then
            WriteText(minus3TextBox, 4, "---", "") 'skip
        Else
            Dim strtmp As String = Mid(txMonEx.Minus3SymbolDeviation - 0.005, 1, 7)
            ' With symbolDeviation 315, values from -992.25 to -897.75 pass.
            If Val(strtmp) > symbolDeviation * 3 * -0.95 Or Val(strtmp) < symbolDeviation * 3 * -1.05 Then
                WriteText(minus3TextBox, 2, strtmp, "") '-Judge 1 error
            Else
                WriteText(minus3TextBox, 1, strtmp, "")   '-Success
            End If
        End If

        ' Only the FSK error judgement sets result; symbol deviation failures are shown but still
        ' return 0.
        If result = False Then Return 8
        Return 0

    End Function

#End Region
#Region "ACPR"
    ''' <summary>
    ''' Measures adjacent channel power at one power level and fails if either side, after the loss
    ''' correction, reaches passLevel. power indexes the box arrays and is appended to AL~TESTACPR.
    ''' Code 6 covers both a failed monitor read and an ACPR failure.
    ''' </summary>
    Private Function TestAcpr(ByVal power As Integer, ByVal passLevel As Double) As Integer
        Dim txMon As RF014TxMonitor
        Dim txtbox As TextBox
        ' Uses the same strModel pattern as TestObw to choose between the two box arrays.
        If System.Text.RegularExpressions.Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26Acpr(power)
        Else
            txtbox = txtTestAcpr(power)
        End If

        WriteText(txtbox, 3, "Testing", "検査中")    ' "テスト中"
        If (RF014SetMode(RF014Mode.TxTest) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        If (RF014SetFreq(dblFreqTestTx) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If

        If (sio.SioSendData("AL~TESTACPR" & CStr(power), 1000) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        ' Unlike the other tests, this one sends AL~TX itself and waits one second, instead of
        ' calling TXandWait.
        If (sio.SioSendData("AL~TX", 500) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        Wait(1000)
        Dim txAcp As RF014TxAdjacentChannel
        If GetMonitorWithAdjustRange3times(txMon, txtbox) <> 0 Then
            Return 6
        End If
        ' The monitor read just before this also handles range adjustment. Then the SDK fills
        ' txAcp, passing CallbackFunction to the call.
        st = RF014Sdk.ExecuteTxAdjacentChannel(deviceHandle, txAcp, AddressOf CallbackFunction)
        If st <> RF014Status.SUCCESS Then
            WriteText(txtbox, 2, "RF014 Range Error", "")
            Return 5
        End If

        Dim lAcpr, uAcpr As Double
        uAcpr = txAcp.UpperAcpr + CDbl(txtLossTest.Text)
        lAcpr = txAcp.LowerAcpr + CDbl(txtLossTest.Text)
        ' With passLevel -60, an upper value of -62.3 and a lower value of -59.8 fail on the lower
        ' side. A value exactly equal to passLevel also fails.
        If (uAcpr >= passLevel) OrElse (lAcpr >= passLevel) Then
            WriteText(txtbox, 2, Mid(uAcpr, 1, 6) & " : " & Mid(lAcpr, 1, 6), "") '-Judge 1 error
            Return 6
        End If
        If (sio.SioSendData("AL~RXW", 500) <> "OK") Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 7
        End If
        WriteText(txtbox, 1, Mid(uAcpr, 1, 6) & " : " & Mid(lAcpr, 1, 6), "")   '-Success
        Return 0
    End Function
#End Region
#End Region

End Class
