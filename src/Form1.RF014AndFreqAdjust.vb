' Drives an RF014 test instrument through its SDK to measure a radio transceiver and to tune the
' transceiver's frequency adjustment value over a serial link. RF014Connect opens the single
' attached unit, and every later call goes through the shared deviceHandle. The serial number and
' standard shown in txtRF014ser and txtRF014arib act as the record of whether a device is open.
' AdjFreqProc puts the RF014 into transmit test at dblFreqAdjTx, then steps the transceiver's
' value up or down until the measured frequency crosses the target, and keeps whichever
' neighbouring value lands closer.
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms.VisualStyles
Imports System.IO
Imports RF014
Imports SerialCommunication
Imports System.Net.Mail
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by RF014Sdk.Open in RF014Connect and passed to every later SDK call, including Close.
    ''' </summary>
    Private deviceHandle As IntPtr
    ''' <summary>
    ''' Status of the most recent SDK call. Each wrapper treats any nonzero value as failure and
    ''' shows it in the message.
    ''' </summary>
    Private st As RF014Status
    ''' <summary>
    ''' Last reply read back from the transceiver for an "AL~ADJVALREAD" request, expected as four
    ''' hex digits.
    ''' </summary>
    Private strRx As String
    ''' <summary>
    ''' Target frequency: the RF014 is tuned to it, and each measured TxRfFrequency in the
    ''' adjustment loop is compared against it.
    ''' </summary>
    Private dblFreqAdjTx As Double
    ''' <summary>
    ''' Model text checked against a pattern in AdjFreqProc to choose the acceptance window for the
    ''' final adjustment value.
    ''' </summary>
    Private strModel As String

    ''' <summary>
    ''' Returns 0 on success (including reuse of an already open device), 1 if the device count
    ''' fails, 2 if there is no device, 3 if there are several, 4 if the serial read fails, 5 if no
    ''' serial is returned, 6 if open fails, and 99 if the SDK DLL cannot be loaded.
    ''' </summary>
    Private Function RF014Connect() As Integer
        Dim deviceCount As Integer, serialCount As Integer
        Dim result, aribNo As Integer
        Dim sysType As RF014System = RF014System.AribStdT98Fsk4
        aribNo = 98
        ' Standard 61 is used only when the QPSK BER option is ticked while the model group is
        ' hidden. In every other case the standard is 98.
        If chkX100berQPSK.Checked AndAlso Not grpModel.Visible Then
            aribNo = 61
            sysType = RF014System.AribStdT61
        End If
        ' A non-empty serial box means a device is already open. It is reused if its recorded
        ' standard matches the one needed now, and otherwise it is closed and reopened under the
        ' new standard.
        If txtRF014ser.Text <> "" Then
            If aribNo = 61 Then
                If CDbl(txtRF014arib.Text) = 61 Then
                    Return 0
                End If
                RF014Close()
            Else
                If CDbl(txtRF014arib.Text) = 98 Then
                    Return 0
                End If
                RF014Close()
            End If
        End If
        Application.DoEvents()
        Dim sbSerial As StringBuilder
        Dim serials() As String
        Dim serialNo As String
        ' Only the first SDK call is wrapped, because a missing DLL surfaces as
        ' DllNotFoundException on first use.
        Try
            st = RF014Sdk.GetDeviceCount(sysType, deviceCount)
            If st <> 0 Then
                Dim msgJ As String = String.Format("デバイス個数の取得に失敗しました。({0})", st)
                Dim msgE As String = String.Format("Fail to get device amount({0})", st)
                DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return 1
            End If
        Catch ex As DllNotFoundException
            Dim msgJ As String = "実行ファイルと同じフォルダ内に rf014sdk_130.dll を置いてください"
            Dim msgE As String = "Place file(rf014sdk_130.dll) in the same folder of .exe file."
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 99
        End Try
        If deviceCount = 0 Then
            Dim msgJ As String = "使用できるRF014がありません。"
            Dim msgE As String = "No RF014 available."
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            result = 2
        ElseIf deviceCount > 1 Then
            Dim msgJ As String = "使用できるRF014が複数あります。1台だけ接続してください。"
            Dim msgE As String = "Several RF014 available. Choose one."
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            result = 3
        Else
            Application.DoEvents()
            ' The buffer holds SerialBufferLength characters per device. The SDK returns the
            ' serials as one comma-separated string, and only the first entry is used, which is
            ' the only device at this point.
            sbSerial = New StringBuilder(deviceCount * RF014Sdk.SerialBufferLength)
            st = RF014Sdk.GetSerialNumbers(sysType, sbSerial, deviceCount, serialCount)
            If st <> 0 Then
                Dim msgJ As String = String.Format("シリアル番号の取得に失敗しました。({0})", st)
                Dim msgE As String = String.Format("Fail to get serial number({0})", st)
                DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                result = 4
            Else
                If serialCount = 0 Then
                    Dim msgJ As String = "使用できるRF014がありません。"
                    Dim msgE As String = "No RF014 available."
                    DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    result = 5
                Else
                    Application.DoEvents()
                    serials = sbSerial.ToString().Split(New Char() {","c})
                    serialNo = serials(0)
                    st = RF014Sdk.Open(sysType, serialNo, deviceHandle)
                    If st <> 0 Then
                        Dim msgJ As String = String.Format("デバイスのオープンに失敗しました。({0})", st)
                        Dim msgE As String = String.Format("Fail to activate the device({0})", st)
                        DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        result = 6
                    Else
                        ' Recording the serial and standard here is what lets the next
                        ' RF014Connect call skip reopening the device.
                        txtRF014ser.Text = serialNo
                        If aribNo = 61 Then
                            txtRF014arib.Text = "61"
                        Else
                            txtRF014arib.Text = "98"
                        End If
                        result = 0
                    End If
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' The serial and standard boxes are cleared only when Close succeeds, so after a failed close
    ''' RF014Connect still treats the device as open.
    ''' </summary>
    Private Function RF014Close() As Integer
        Application.DoEvents()
        st = RF014Sdk.Close(deviceHandle)
        If st <> 0 Then
            Dim msgJ As String = String.Format("デバイスのクローズに失敗しました。({0})", st)
            Dim msgE As String = String.Format("Fail to close the device({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            txtRF014ser.Text = ""
            txtRF014arib.Text = ""
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Sets the RF014 transmit-test frequency. Returns 0 on success, or 1 after showing the SDK
    ''' status.
    ''' </summary>
    Private Function RF014SetFreq(ByVal dblFreq As Double) As Integer
        Application.DoEvents()
        st = RF014Sdk.SetTxRfFrequency(deviceHandle, dblFreq)
        If st <> 0 Then
            Dim msgJ As String = String.Format("RF014の周波数設定にミスりました。({0})", st)
            Dim msgE As String = String.Format("Fail to set the freq. of RF014({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Function RF014SetMode(ByVal mode As RF014Mode) As Integer
        Application.DoEvents()
        st = RF014Sdk.SetMode(deviceHandle, mode)
        If st <> 0 Then
            Dim msgJ As String = String.Format("試験モードの移行に失敗しました。({0})", st)
            Dim msgE As String = String.Format("Fail to change TX/RX mode({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' On success, copies frequency, power, FSK error and peak-to-peak deviation into the display
    ''' boxes. When alarm checking is on, it shows a separate English-only MsgBox for each alarm
    ''' flag that is set. Returns 1 on SDK failure.
    ''' </summary>
    Private Function RF014GetTxMonitor(ByRef monitor As RF014TxMonitor) As Integer
        Application.DoEvents()
        st = RF014Sdk.GetTxMonitor(deviceHandle, monitor)
        If st <> 0 Then
            Dim msgJ As String = String.Format("送信機試験モニター値を取得できませんでした。({0})", st)
            Dim msgE As String = String.Format("Fail to get monitor values({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            txt014freq.Text = CStr(monitor.TxRfFrequency)
            txt014Pow.Text = CStr(monitor.TxRfPower)
            txt014fskErr.Text = CStr(monitor.FskError)
            txt014dev.Text = CStr(monitor.DeviationPeakToPeak)
            If chkAlarmCheck.Checked Then
                If monitor.NoBurst = RF014Alarm.Set Then MsgBox("NoBurst")
                If monitor.BatteryLow = RF014Alarm.Set Then MsgBox("BatteryLow")
                If monitor.BatteryOver = RF014Alarm.Set Then MsgBox("BatteryOver")
                If monitor.TemperatureOver = RF014Alarm.Set Then MsgBox("TemperatureOver")
                If monitor.PllUnlock = RF014Alarm.Set Then MsgBox("PllUnlock")
                If monitor.QmodUnlock = RF014Alarm.Set Then MsgBox("QmodUnlock")
                If monitor.TxRfPowerOver = RF014Alarm.Set Then MsgBox("TxRfPowerOver")
            End If
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Same display and alarm handling as RF014GetTxMonitor, but it reads the extended monitor
    ''' structure.
    ''' </summary>
    Private Function RF014GetTxMonitorEx(ByRef monitorEx As RF014TxMonitorEx) As Integer
        Application.DoEvents()
        st = RF014Sdk.GetTxMonitorEx(deviceHandle, monitorEx)
        If st <> 0 Then
            Dim msgJ As String = String.Format("送信機試験モニター値を取得できませんでした。({0})", st)
            Dim msgE As String = String.Format("Fail to get monitor values({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            txt014freq.Text = CStr(monitorEx.TxRfFrequency)
            txt014Pow.Text = CStr(monitorEx.TxRfPower)
            txt014fskErr.Text = CStr(monitorEx.FskError)
            txt014dev.Text = CStr(monitorEx.DeviationPeakToPeak)
            If chkAlarmCheck.Checked Then
                If monitorEx.NoBurst = RF014Alarm.Set Then MsgBox("NoBurst")
                If monitorEx.BatteryLow = RF014Alarm.Set Then MsgBox("BatteryLow")
                If monitorEx.BatteryOver = RF014Alarm.Set Then MsgBox("BatteryOver")
                If monitorEx.TemperatureOver = RF014Alarm.Set Then MsgBox("TemperatureOver")
                If monitorEx.PllUnlock = RF014Alarm.Set Then MsgBox("PllUnlock")
                If monitorEx.QmodUnlock = RF014Alarm.Set Then MsgBox("QmodUnlock")
                If monitorEx.TxRfPowerOver = RF014Alarm.Set Then MsgBox("TxRfPowerOver")
            End If
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Unlike the transmit monitors, this one updates no display boxes. It only reports alarms,
    ''' starting with the BER clock error, which the transmit monitors lack.
    ''' </summary>
    Private Function RF014GetRxMonitor(ByRef monitor As RF014RxMonitor) As Integer
        Application.DoEvents()
        st = RF014Sdk.GetRxMonitor(deviceHandle, monitor)
        If st <> 0 Then
            Dim msgJ As String = String.Format("受信機試験モニター値を取得できませんでした。({0})", st)
            Dim msgE As String = String.Format("Fail to get monitor values({0})", st)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 1
        Else
            If chkAlarmCheck.Checked Then
                If monitor.BerClockError = RF014Alarm.Set Then MsgBox("BerClockError")
                If monitor.BatteryLow = RF014Alarm.Set Then MsgBox("BatteryLow")
                If monitor.BatteryOver = RF014Alarm.Set Then MsgBox("BatteryOver")
                If monitor.TemperatureOver = RF014Alarm.Set Then MsgBox("TemperatureOver")
                If monitor.PllUnlock = RF014Alarm.Set Then MsgBox("PllUnlock")
                If monitor.QmodUnlock = RF014Alarm.Set Then MsgBox("QmodUnlock")
                If monitor.TxRfPowerOver = RF014Alarm.Set Then MsgBox("TxRfPowerOver")
            End If
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Always switches to receive test first. Returns 1 to 5 for failure at mode, frequency, level,
    ''' data type or output-mode setting, in that order, and 0 on success.
    ''' </summary>
    Private Function RF014SetRfCombo(ByVal SG_Lv As Double, ByVal dblFreq As Double, ByVal type As RF014BbType, ByVal mode As RF014RfOutMode) As Integer
        If RF014SetMode(RF014Mode.RxTest) <> 0 Then
            Return 1
        Else
            ' For an output mode with value 0, frequency, level and data type are left untouched,
            ' and only the output mode itself is applied below.
            If mode <> 0 Then
                Application.DoEvents()
                st = RF014Sdk.SetRxRfOutFrequency(deviceHandle, dblFreq)
                If st <> 0 Then
                    Dim msgJ As String = String.Format("周波数の設定にミスりました。({0})", st)
                    Dim msgE As String = String.Format("Fail to set the freq. of RF014({0})", st)
                    DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return 2
                End If
                Application.DoEvents()
                ' The level passed to the SDK is SG_Lv minus 113, so an SG_Lv of 10 is sent as
                ' -103.
                st = RF014Sdk.SetRxRfOutLevel(deviceHandle, SG_Lv - 113)
                If st <> 0 Then
                    Dim msgJ As String = String.Format("出力パワーの設定にミスりました。({0})", st)
                    Dim msgE As String = String.Format("Fail to set the TX power of RF014({0})", st)
                    DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return 3
                End If
                ' CW output carries no baseband data, so the data type is set only for the other
                ' nonzero modes.
                If Not (mode = RF014RfOutMode.Cw) Then
                    Application.DoEvents()
                    st = RF014Sdk.SetRxBasebandDataType(deviceHandle, type)
                    If st <> 0 Then
                        Dim msgJ As String = String.Format("出力データタイプの設定にミスりました。({0})", st)
                        Dim msgE As String = String.Format("Fail to set data type of RF014({0})", st)
                        DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        Return 4
                    End If
                End If
            End If
            Application.DoEvents()
            st = RF014Sdk.SetRxRfOutMode(deviceHandle, mode)
            If st <> 0 Then
                Dim msgJ As String = String.Format("変調出力の設定にミスりました。({0})", st)
                Dim msgE As String = String.Format("Fail to set modulation mode of RF014({0})", st)
                DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return 5
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' The language checkbox chooses which of the two prepared texts is shown. Title, buttons and
    ''' icon are the same either way.
    ''' </summary>
    Private Sub DualMessageBox(ByVal msgE As String, ByVal msgJ As String, ByVal title As String, ByVal btn As MessageBoxButtons, ByVal icon As MessageBoxIcon)
        If Not chkJapanese.Checked Then
            MessageBox.Show(msgE, title, btn, icon)
        Else
            MessageBox.Show(msgJ, title, btn, icon)
        End If
    End Sub

    ''' <summary>
    ''' Return codes: 0 on success, 1 and 2 for RF014 setup failure, 3 if the adjust command is
    ''' rejected, 4 if the transmit wait fails, the value read is malformed or the range is
    ''' exceeded, 5 to 12 for individual command failures, and 13 if all 255 iterations pass without
    ''' converging.
    ''' </summary>
    Private Function AdjFreqProc(ByVal mode As String, ByVal waitTx As Integer) As Integer
        Dim monitor As RF014TxMonitor
        Dim lastDiff As Double
        Dim lastDir, retry As Integer
        Dim txtTarget As TextBox
        ' Any mode string other than the three listed reports into txtAdjFreq2. The mode string is
        ' also appended to the "AL~ADJ" command sent below.
        If mode = "FREQ" Then
            txtTarget = txtAdjFreq
        ElseIf mode = "FREQ260" Then
            txtTarget = txtAdj26Freq260
        ElseIf mode = "FREQ192" Then
            txtTarget = txtAdj26Freq192
        Else
            txtTarget = txtAdjFreq2
        End If
        WriteText(txtTarget, 3, "Adjusting", "調整中")
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
            Return 1
        Else
            If RF014SetFreq(dblFreqAdjTx) <> 0 Then
                WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
                Return 2
            Else
                If sio.SioSendData("AL~ADJ" & mode, 1000) <> "OK" Then
                    WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                    Return 3
                Else
                    If TXandWait(waitTx) <> 0 Then
                        WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                        Return 4
                    Else
                        ' lastDir 2 means no step taken yet, 1 means the last step was up, and 0
                        ' means the last step was down. lastDiff is the distance from target
                        ' before that step.
                        lastDir = 2
                        retry = 255
                        Do While retry <> 0
                            If sio.SioSendData("AL~TX10", 500) <> "OK" Then
                                WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                Return 5
                            End If
                            ' Each pass restarts transmission with "AL~TX10" before measuring. The
                            ' helper fills monitor and handles its own error display on failure.
                            If GetMonitorWithAdjustRange3times(monitor, txtTarget) <> 0 Then Return 6
                            ' A measured frequency exactly at target takes the
                            ' lower-or-equal-is-false branch, so it is treated as above target and
                            ' stepped down.
                            If monitor.TxRfFrequency < dblFreqAdjTx Then
                                ' Below target right after a down step means the target lies
                                ' between the last two values. Example: target 100.0, previously
                                ' 100.3 (lastDiff 0.3), now 99.9. Since 0.1 is less than 0.3 the
                                ' loop stops here; otherwise it steps back up once and stops.
                                If lastDir = 0 Then
                                    If dblFreqAdjTx - monitor.TxRfFrequency < lastDiff Then
                                        Exit Do
                                    End If
                                    If sio.SioSendData("AL~ADJVALUP", 1000) <> "OK" Then
                                        WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                        Return 7
                                    End If
                                    Exit Do
                                End If
                                strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                                If Not (Len(strRx) = 4) Then
                                    WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                    Return 4
                                End If
                                ' The four-digit hex reply is parsed as an integer, for example
                                ' "00B4" gives 180. Stepping up is refused at 180 or above.
                                If Val("&H" & strRx) >= 180 Then
                                    WriteText(txtTarget, 2, "Range over", "Range over")
                                    Return 4
                                End If
                                If sio.SioSendData("AL~ADJVALUP", 1000) <> "OK" Then
                                    WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                    Return 8
                                End If
                                lastDiff = dblFreqAdjTx - monitor.TxRfFrequency
                                lastDir = 1
                            Else
                                If lastDir = 1 Then
                                    If monitor.TxRfFrequency - dblFreqAdjTx < lastDiff Then
                                        Exit Do
                                    End If
                                    If sio.SioSendData("AL~ADJVALDN", 1000) <> "OK" Then
                                        WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                        Return 9
                                    End If
                                    Exit Do
                                End If
                                strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                                If Not (Len(strRx) = 4) Then
                                    WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                    Return 4
                                End If
                                ' Stepping down is refused at 100 or below, so the loop only moves
                                ' the value within 101 to 179.
                                If Val("&H" & strRx) <= 100 Then
                                    WriteText(txtTarget, 2, "Range over", "Range over")
                                    Return 4
                                End If
                                If sio.SioSendData("AL~ADJVALDN", 1000) <> "OK" Then
                                    WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                    Return 10
                                End If
                                lastDiff = monitor.TxRfFrequency - dblFreqAdjTx
                                lastDir = 0
                            End If
                            ' Exit Do skips this decrement, so retry reaches 0 only when all 255
                            ' iterations run out without crossing the target.
                            retry -= 1
                        Loop
                        ' A fresh measurement after the final step supplies the displayed
                        ' frequency and updates the monitor boxes.
                        If RF014GetTxMonitor(monitor) <> 0 Then
                            WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
                            Return 11
                        Else
                            If sio.SioSendData("AL~RXW", 500) <> "OK" Then
                                WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
                                Return 12
                            Else
                                If retry <> 0 Then
                                    ' The frequency text is split after its third character, so a
                                    ' value whose text is "123456789" is shown as "123.456789MHz".
                                    Dim freqText As String = Mid(CStr(monitor.TxRfFrequency), 1, 3) & "." & Mid(CStr(monitor.TxRfFrequency), 4, 6) & "MHz"
                                    Dim adjVal As Integer
                                    ' The pattern accepts the model text with or without a hyphen,
                                    ' ending in 70A or 71A. These models, or the S72 option, get a
                                    ' graded check of the final value.
                                    If rdoModelS72.Checked OrElse Regex.IsMatch(strModel, "^DJ-?DPS7[01]A$") Then
                                        strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                                        adjVal = CInt(Val("&H" & strRx))
                                        ' For this case, 126 to 154 gives status 1 and 112 to 160
                                        ' otherwise gives status 4. Anything else gives status 2.
                                        ' For example, reply "0082" (130) gives status 1, and
                                        ' "0070" (112) gives status 4.
                                        If adjVal >= 126 AndAlso Not (adjVal > 154) Then
                                            WriteText(txtTarget, 1, freqText, freqText)
                                        ElseIf adjVal >= 112 AndAlso Not (adjVal > 160) Then
                                            WriteText(txtTarget, 4, freqText, freqText)
                                        Else
                                            WriteText(txtTarget, 2, freqText, freqText)
                                        End If
                                    ElseIf rdoModelM80.Checked Then
                                        strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                                        adjVal = CInt(Val("&H" & strRx))
                                        ' M80 accepts 80 to 160 with status 1; for example "00A2"
                                        ' (162) falls outside and gives status 2.
                                        If adjVal >= 80 AndAlso Not (adjVal > 160) Then
                                            WriteText(txtTarget, 1, freqText, freqText)
                                        Else
                                            WriteText(txtTarget, 2, freqText, freqText)
                                        End If
                                    Else
                                        ' Other models are not range-checked and are always shown
                                        ' with status 1 once the loop converges.
                                        WriteText(txtTarget, 1, freqText, freqText)
                                    End If
                                    Return 0
                                Else
                                    WriteText(txtTarget, 2, "Error", "Error")
                                    Return 13
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function
End Class
