' Adjusts a transceiver's transmit power and its peak-to-peak frequency deviation. It steps the
' radio's adjust value over the serial link sio while the RF014 tester measures the output. Both
' functions follow the same order: put the tester in TxTest at dblFreqAdjTx, send the radio an
' adjust-mode command, start transmitting, then loop up to 255 times. Each pass moves the adjust
' value one step toward the target until the reading crosses it, then settles on the nearest step.
' Each function returns 0 after writing the result to a text box, or a nonzero code after writing
' an error text. Option Strict Off lets txtLossAdj.Text and "&H"-prefixed replies convert to
' numbers implicitly.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Local Variables"
#End Region
#Region "送信出力を調整"
    ' Purpose   : 送信出力を調整
    ' Receive   : power         - Power値（HEX値）
    '             target_power_dB - 目標Power(dBm)
    '             power_val_min - Power値(HEX)最小値
    '             power_val_max - Power値(HEX)最大値
    '             txtbox        - 表示するテキストボックス
    ' Return    : Error code
    Private Function AdjPowProc(ByVal power As Integer, ByVal target_power_dB As Double, ByVal power_val_min As Integer,
                                ByVal power_val_max As Integer, ByVal txtbox As TextBox) As Integer
        ' RETRY bounds the coarse steps: i counts down from 255 to 1, and a loop that never
        ' reaches Exit For ends with i = 0, which the final check reads as failure to converge.
        Const RETRY As Integer = 255
        Dim i As Integer
        Dim tx_mon As RF014TxMonitor
        Dim dig As Double
        Dim rx As String
        Dim result As String
        Dim val1 As Integer, val2 As Integer, val3 As Integer
        Dim up_down As Integer
        Dim dif As Double, dif1 As Double, dif2 As Double, dif3 As Double

        ' WriteText takes a level plus English and Japanese text; this function uses 3 while
        ' adjusting, 2 for errors and 1 for the final result.
        WriteText(txtbox, 3, "Adjusting", "調整中")

        ' RF014をModeTxTestにする
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        ' 調整用送信周波数設定
        If RF014SetFreq(dblFreqAdjTx) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        ' 無線機を調整モードにする
        If sio.SioSendData("AL~ADJPOW" + VB.Trim(power), 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        ' 送信
        If (TXandWait(1) <> 0) Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If

        ' up_down remembers the previous coarse step: 1 after a step up, 0 after a step down.
        ' Starting at 2 matches neither branch's test, so the first pass always takes a coarse
        ' step and cannot exit.
        up_down = 2
        For i = RETRY To 1 Step -1
            ' 送信
            rx = sio.SioSendData("AL~TX10", 500)
            If rx <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 5
            End If

            ' 平均値取得
            If GetMonitorWithAdjustRange3times(tx_mon, txtbox) Then
                Return 6
            End If

            ' ロスアダプタ加算
            dig = tx_mon.TxRfPower + txtLossAdj.Text

            ' Below target: either keep stepping up, or, if the last step went down, the reading
            ' has just crossed the target and the fine comparison runs.
            If dig < target_power_dB Then       ' 目標値より低い
                ' The fine comparison measures three adjust values: the current one (dif), one
                ' step up (dif1) and two steps up (dif2). Each is measured with TX20, a 500 ms
                ' wait and one RF014GetTxMonitor reading instead of the averaged monitor call.
                If up_down = 0 Then
                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If

                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' 目標値
                    dif = Math.Abs(target_power_dB - dig)

                    ' 現在のAdjust値
                    val1 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' UP
                    result = sio.SioSendData("AL~ADJVALUP", 1000)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 11
                    End If

                    'TX20
                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If

                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' アップ後の目標値
                    dif1 = Math.Abs(target_power_dB - dig)

                    ' 次のAdjust値
                    val2 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' UP
                    result = sio.SioSendData("AL~ADJVALUP", 1000)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 11
                    End If

                    'TX20
                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If

                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' 3段アップ後の目標値
                    dif2 = Math.Abs(target_power_dB - dig)

                    ' 3段後のAdjust値
                    val3 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' RXW(TXを解除しないとアップしない)
                    result = sio.SioSendData("AL~RXW", 500)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 16
                    End If
                    ' Picks the value nearest the target: 2 for two steps up, 1 for one step up, 0
                    ' for the starting value. For example, dif = 0.4, dif1 = 0.1, dif2 = 0.3 gives
                    ' dif1 < dif2 and dif >= dif1, so up_down = 1. On a tie the later step wins:
                    ' dif = dif1 gives 1, and dif1 = dif2 gives 2 unless dif is smaller.
                    up_down = 2 '不定
                    If dif1 < dif2 Then
                        up_down = 1 '段アップ
                        If dif < dif1 Then
                            up_down = 0 'ノーアップ
                        End If
                    Else
                        If dif < dif2 Then
                            up_down = 0 'ノーアップ
                        End If
                    End If
                    Dim debug_str As String = String.Format("var={0}, dif={1}, dif1={2}, dif2={3}",
                            val1, dif, dif1, dif2)

                    ' The radio now sits two steps above the start. Choice 2 keeps it there, 1
                    ' takes one step down, and 0 takes two steps down, back to the starting value.
                    If up_down = 2 Then
                        'NOP
                    ElseIf up_down = 1 Then

                        ' down 1times
                        result = sio.SioSendData("AL~ADJVALDN", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If

                    Else
                        ' down 2times
                        result = sio.SioSendData("AL~ADJVALDN", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If

                        result = sio.SioSendData("AL~ADJVALDN", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If
                    End If

                    ' Leaving through Exit For keeps i nonzero, which the end of the function
                    ' treats as success.
                    Exit For
                End If


                ' ループ1回目のみ範囲外チェック
                If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
                    'EHEA-TXエラーはチェックしないNOP
                ElseIf rdoModelBU70D.Checked = True Then
                    'BU70Dもチェックしない
                Else
                    ' This range check is skipped when strModel is "XEALT26" (optionally followed
                    ' by a space) or BU70D is selected. Otherwise it runs every time this branch
                    ' takes a coarse step up. The reply must be exactly four characters; it is
                    ' read as hex, and a value at or above power_val_max stops with "Range over"
                    ' before any further step up.
                    strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                    If Len(strRx) <> 4 Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 4
                    End If
                    If Val("&H" & strRx) >= power_val_max Then
                        WriteText(txtbox, 2, "Range over", "Range over")
                        Return 4
                    End If
                End If
                ' UP
                result = sio.SioSendData("AL~ADJVALUP", 1000)
                If result <> "OK" Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 12
                End If

                dif = target_power_dB - dig
                ' Setting up_down to 1 arms the upper branch: if the next reading is at or above
                ' target, it runs the fine comparison instead of stepping down.
                up_down = 1

            Else        ' 目標値より高い
                ' At or above target after a step up means the reading has just crossed from
                ' below. The comparison mirrors the one above, using steps down: dif at the
                ' current value, dif1 one step down, dif2 two steps down.
                If up_down = 1 Then
                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If

                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' 目標値
                    dif = Math.Abs(target_power_dB - dig)

                    ' 現在のAdjust値
                    val1 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' DN
                    result = sio.SioSendData("AL~ADJVALDN", 1000)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 11
                    End If

                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If

                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' 目標値
                    dif1 = Math.Abs(target_power_dB - dig)

                    ' 次のAdjust値
                    val2 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' DN
                    result = sio.SioSendData("AL~ADJVALDN", 1000)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 11
                    End If
                    result = sio.SioSendData("AL~TX20", 500)
                    If result <> "OK" Then
                        Return 1
                    End If

                    Wait(500)

                    If RF014GetTxMonitor(tx_mon) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                        Return 15
                    End If
                    dig = tx_mon.TxRfPower + txtLossAdj.Text

                    ' 2段後の目標値
                    dif2 = Math.Abs(target_power_dB - dig)

                    ' 2段後のAdjust値
                    val3 = "&H" + sio.SioSendData("AL~ADJVALREAD", 1000)
                    ' RXW(TXを解除しないとアップしない)
                    result = sio.SioSendData("AL~RXW", 500)
                    If result <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 16
                    End If
                    ' Same nearest-value rule as the upward case. Choice 2 keeps two steps down, 1
                    ' takes one step up, and 0 takes two steps up, back to where the crossing was
                    ' measured.
                    up_down = 2 '不定
                    If dif1 < dif2 Then
                        up_down = 1 '段ダウン
                        If dif < dif1 Then
                            up_down = 0 'ノーダウン
                        End If
                    Else
                        If dif < dif2 Then
                            up_down = 0 'ノーダウン
                        End If
                    End If
                    Dim debug_str As String = String.Format("var={0}, dif={1}, dif1={2}, dif2={3}",
                            val1, dif, dif1, dif2)

                    If up_down = 2 Then
                        'NOP
                    ElseIf up_down = 1 Then
                        ' UP 1times
                        result = sio.SioSendData("AL~ADJVALUP", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If
                    Else
                        ' UP 2times
                        result = sio.SioSendData("AL~ADJVALUP", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If
                        result = sio.SioSendData("AL~ADJVALUP", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 13
                        End If
                    End If
                    Exit For
                End If


                ' ループ1回目のみ範囲外チェック
                If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
                    'EHEA-TXエラーはチェックしないNOP
                ElseIf rdoModelBU70D.Checked = True Then
                    'BU70Dもチェックしない
                Else
                    ' Floor check mirroring the ceiling check: the same models skip it, the same
                    ' four-character hex reply is required, and a value at or below power_val_min
                    ' stops with "Range under".
                    strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                    If Len(strRx) <> 4 Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 4
                    End If

                    If Val("&H" & strRx) <= power_val_min Then
                        WriteText(txtbox, 2, "Range under", "Range under")
                        Return 4
                    End If
                End If

                ' DN
                result = sio.SioSendData("AL~ADJVALDN", 1000)
                If result <> "OK" Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 14
                End If

                dif = dig - target_power_dB
                ' Setting up_down to 0 arms the lower branch: if the next reading falls below
                ' target, it runs its fine comparison.
                up_down = 0

            End If
        Next

        ' 送信
        If (TXandWait(1) <> 0) Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' get power value
        If RF014GetTxMonitor(tx_mon) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 15
        End If
        ' ロスアダプタ加算
        dig = tx_mon.TxRfPower + txtLossAdj.Text

        ' RXWで受信に切り替え
        result = sio.SioSendData("AL~RXW", 500)
        If result <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 16
        End If

        ' Only a loop left through Exit For has i <> 0; running all 255 coarse steps ends with
        ' code 17.
        If i <> 0 Then
            ' OK表示
            Dim dig_power As Double
            ' Converts dBm to mW and shows the text before the '.'. For example, dig = 37 gives
            ' 10^3.7 ≈ 5011.87, shown as "5011mW"; 30 dBm gives exactly 1000 with no '.', shown as
            ' "1000mW".
            dig_power = 10 ^ (dig / 10)
            Dim ss() As String = dig_power.ToString.Split("."c)
            WriteText(txtbox, 1, ss(0) + "mW", ss(0) + "mW")
            Return 0
        End If

        WriteText(txtbox, 2, "Error", "Error")
        Return 17

    End Function
#End Region
#Region "最大周波数偏差を調整 [AdjDevProc]"
    ''' <summary>
    ''' mode picks the output text box, the deviation target and the command suffix. The same
    ''' crossing search as the power routine then runs on tx_mon.DeviationPeakToPeak, but only the
    ''' value before and after the crossing step are compared.
    ''' </summary>
    Private Function AdjDevProc(ByVal mode As String) As Integer
        Const RETRY As Integer = 255
        Dim i As Integer
        Dim tx_mon As RF014TxMonitor
        Dim result As String
        Dim val1 As Integer, val2 As Integer, val3 As Integer
        Dim up_down As Integer
        Dim dif As Double, dif1 As Double, dif2 As Double, dif3 As Double
        Dim target_dev As Integer
        Dim txtbox As TextBox

        ' Any mode other than DEV, DEVBT, DEVCSR, DEV260 or DEV192 reports into txtAdjDev2.
        If mode = "DEV" Then
            txtbox = txtAdjDev
        ElseIf mode = "DEVBT" OrElse mode = "DEVCSR" Then
            txtbox = txtAdjDevBT
        ElseIf mode = "DEV260" Then
            txtbox = txtAdj26Dev260
        ElseIf mode = "DEV192" Then
            txtbox = txtAdj26Dev192
        Else
            txtbox = txtAdjDev2
        End If

        ' The target is compared with DeviationPeakToPeak, and the final reading is shown with an
        ' "Hz" suffix. DEVCSR uses 1000; every other mode uses 1203.
        target_dev = 1203

        If mode = "DEVCSR" Then
            target_dev = 1000
        End If

        WriteText(txtbox, 3, "Adjusting", "調整中")

        ' RF014をModeTxTestにする
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If
        ' 調整用送信周波数設定
        If RF014SetFreq(dblFreqAdjTx) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If
        ' 無線機を調整モードにする
        If sio.SioSendData("AL~ADJ" & mode, 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        Wait(500)

        ' DEVBT 状態チェック
        If mode = "DEVBT" AndAlso rdoModelS72.Checked = True Then
            Dim ret As String
            Dim cnt As Integer = 20

            While 1
                ret = sio.SioSendData("AL~BTWSTATE", 500)

                If ret = "02" OrElse ret = "01" OrElse ret = "04" Then
                    Exit While
                Else
                    cnt -= 1
                    If cnt = 0 Then
                        WriteText(txtbox, 2, "BTW Error", "BTW Error")
                        Return 4
                    End If
                End If
                Wait(500)
            End While
        End If

        ' 送信
        If (TXandWait(1) <> 0) Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If

        ' up_down follows the same rule as in the power routine: 1 after a step up, 0 after a step
        ' down, 2 before any step. dif1 holds the distance from target measured just before the
        ' last coarse step.
        up_down = 2
        For i = RETRY To 1 Step -1
            ' 送信
            ' TX10
            result = sio.SioSendData("AL~TX10", 500)
            If result <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 5
            End If


            ' Devに変更
            If GetMonitorWithAdjustRange3times(tx_mon, txtbox) Then
                Return 6
            End If
            ' 平均値取得
            If RF014GetTxMonitor(tx_mon) <> 0 Then
                WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
                Return 6
            End If
            If tx_mon.DeviationPeakToPeak < target_dev Then       ' 目標値より低い
                ' Below target after a step down: dif is the current shortfall and dif1 the
                ' overshoot before that step. If the shortfall is not smaller, the step is undone.
                ' For example, target 1203, previous 1240 (dif1 = 37), now 1180 (dif = 23): 23 <
                ' 37, so the value stays.
                If up_down = 0 Then

                    ' 目標値
                    dif = target_dev - tx_mon.DeviationPeakToPeak

                    ' 次の送信Deviationが現在より小さくなるならAdjust値をアップする
                    If dif >= dif1 Then
                        ' UP
                        result = sio.SioSendData("AL~ADJVALUP", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 7
                        End If
                    End If

                    Exit For
                End If

                ' ループ1回目のみ範囲外チェック
                strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                If Len(strRx) <> 4 Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 4
                End If

                ' S71, S72 or strModel DJ-DPS70A/DJDPS71A-style names use 9999; S70, DPX1, DPX2,
                ' STJR, GSCR, STJRT and GSCRT use 4000; M80 uses 5500; others use 5000.
                If (rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse Regex.IsMatch(strModel, "^DJ-?DPS7[01]A$")) Then
                    If Val("&H" & strRx) >= 9999 Then
                        WriteText(txtbox, 2, "Range over(H)", "Range over(H)")
                        Return 4
                    End If
                ElseIf (rdoModelS70.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse
                        rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse rdoModelSTJRT.Checked = True OrElse
                        rdoModelGSCRT.Checked = True) Then
                    If Val("&H" & strRx) >= 4000 Then
                        WriteText(txtbox, 2, "Range over(H)", "Range over(H)")
                        Return 4
                    End If
                Else
                    If rdoModelM80.Checked = True Then
                        If Val("&H" & strRx) >= 5500 Then
                            WriteText(txtbox, 2, "Range over(H)", "Range over(H)")
                            Return 4
                        End If
                    Else
                        If Val("&H" & strRx) >= 5000 Then
                            WriteText(txtbox, 2, "Range over(H)", "Range over(H)")
                            Return 4
                        End If
                    End If
                End If

                ' UP
                result = sio.SioSendData("AL~ADJVALUP", 1000)
                If result <> "OK" Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 8
                End If

                ' The shortfall before this step is kept in dif1 so the next pass can judge
                ' whether crossing the target moved closer to it.
                dif1 = target_dev - tx_mon.DeviationPeakToPeak
                up_down = 1

            Else        ' 目標値より高い
                ' Above or at target after a step up: dif is the overshoot and dif1 the shortfall
                ' before that step; the step is undone by one ADJVALDN when the overshoot is not
                ' smaller.
                If up_down = 1 Then
                    ' 目標値
                    dif = tx_mon.DeviationPeakToPeak - target_dev

                    ' 次の送信Deviationが現在より小さくなるならAdjust値をさげる
                    If dif >= dif1 Then
                        result = sio.SioSendData("AL~ADJVALDN", 1000)
                        If result <> "OK" Then
                            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                            Return 9
                        End If
                    End If

                    Exit For

                End If

                ' ループ1回目のみ範囲外チェック
                strRx = sio.SioSendData("AL~ADJVALREAD", 1000)
                If Len(strRx) <> 4 Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 4
                End If
                ' Floor check before each coarse step down. The limits are DPX1/DPX2 1000; S71,
                ' S72 or matching strModel 1; STJRT/GSCRT 2500; M80 3500; others 3000. Reaching
                ' one ends with "Range over(L)".
                If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
                    If Val("&H" & strRx) <= 1000 Then
                        WriteText(txtbox, 2, "Range over(L)", "Range over(L)")
                        Return 4
                    End If
                ElseIf rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse Regex.IsMatch(strModel, "^DJ-?DPS7[01]A$") Then
                    If Val("&H" & strRx) <= 1 Then
                        WriteText(txtbox, 2, "Range over(L)", "Range over(L)")
                        Return 4
                    End If
                ElseIf rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True Then
                    If Val("&H" & strRx) <= 2500 Then
                        WriteText(txtbox, 2, "Range over(L)", "Range over(L)")
                        Return 4
                    End If
                ElseIf rdoModelM80.Checked = True Then
                    If Val("&H" & strRx) <= 3500 Then
                        WriteText(txtbox, 2, "Range over(L)", "Range over(L)")
                        Return 4
                    End If
                Else
                    If Val("&H" & strRx) <= 3000 Then
                        WriteText(txtbox, 2, "Range over(L)", "Range over(L)")
                        Return 4
                    End If
                End If

                result = sio.SioSendData("AL~ADJVALDN", 1000)
                If result <> "OK" Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 10
                End If

                ' Stores the overshoot before this step down for the lower branch's comparison on
                ' the next pass.
                dif1 = tx_mon.DeviationPeakToPeak - target_dev
                up_down = 0

            End If
        Next

        ' A final reading supplies the displayed deviation, and RXW switches the radio back to
        ' receive. Their failures return 11 and 12, separate from the codes used inside the loop.
        If (RF014GetTxMonitor(tx_mon) <> 0) Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 11
        End If

        result = sio.SioSendData("AL~RXW", 500)
        If result <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 12
        End If


        ' Mid converts the deviation to text and keeps its first seven characters, e.g.
        ' 1203.456789 is shown as "1203.45Hz". An exhausted loop leaves i = 0 and returns 13.
        If i <> 0 Then
            ' OK表示
            WriteText(txtbox, 1, Mid(tx_mon.DeviationPeakToPeak, 1, 7) + "Hz", Mid(tx_mon.DeviationPeakToPeak, 1, 7) + "Hz")
            Return 0
        End If

        WriteText(txtbox, 2, "Error", "Error")
        Return 13

    End Function
#End Region

End Class
