' Drives a connected unit over two serial links, sio and sio4. It sends text commands that start
' with "AL~" and checks each reply left in the shared field strRx, usually against "OK", "NG" or
' empty. Handlers here set the Bluetooth channel, list, select and delete paired devices, read a
' stored comment, read and write a name stored as hex bytes, and write a model-specific set of
' keys through WriteHFmodel. Most handlers close their port when done, so each click starts a
' fresh exchange. Longer sequences first disable buttons and pause Timer2, then restore both on
' every exit path through GoTo labels.
Imports System.IO.Ports
Imports System.Text

Imports System.Threading.Thread
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the debug-off command and then the channel chosen in cmbBTchan. Each command needs an
    ''' exact "OK" reply, or the sequence stops with a message. Any failure jumps to L, so the timer
    ''' state and buttons are restored on every path.
    ''' </summary>
    Private Sub btnWriteChan_Click(sender As Object, e As EventArgs) Handles btnWriteChan.Click
        Dim boolTimer2 As Boolean                           'Added v2.17 ランプ表示用TimerEnableフラグ一時記憶用変数

        EnableOrDisableButton(False)                             'ボタン操作禁止  Added v2.39

        ' The previous Timer2 state is saved here and written back at L. A timer that was already
        ' stopped before the click therefore stays stopped afterward.
        boolTimer2 = Timer2.Enabled
        If Timer2.Enabled = True Then                           'ランプ表示用タイマーを停止 Added v2.17
            Timer2.Enabled = False
            ' The 150 ms pause after stopping Timer2 comes before any serial traffic, the same
            ' wait used in WriteHFmodel.
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)           'BTDEBUGOFFコマンドのSend＆Receive
        If strRx <> "OK" Then
            MsgBox("BTDEBUGOFFコマンドに対する応答が不正です")
            GoTo L
        End If

        ' The channel is the list index plus one, formatted as two digits: index 0 sends "AL~CH01"
        ' and index 9 sends "AL~CH10".
        strRx = sio.SioSendData("AL~CH" & Format(cmbBTchan.SelectedIndex + 1, "00"), 200)
        If strRx <> "OK" Then                               '戻り値Chk
            MsgBox("ERR")
            GoTo L
        End If

L:
        ' Reached after success and after either failure, so the saved flag always goes back.
        Timer2.Enabled = boolTimer2                             'ランプ表示用タイマー起動フラグを元に戻す Added v2.17

        EnableOrDisableButton(True)                            'ボタン操作禁止 解除 Added v2.39

    End Sub

    Private Sub chkTest_CheckedChanged(sender As Object, e As EventArgs) Handles chkTest.CheckedChanged
        ' Checking the box runs Timer2 directly, without the save-and-restore that the write
        ' handlers use.
        If chkTest.Checked = True Then
            Timer2.Enabled = True
        Else
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub btnDPX2pairingMode_Click(sender As Object, e As EventArgs) Handles btnDPX2pairingMode.Click
        ' Uses a two-second timeout, long compared with other commands here. Only an empty reply
        ' counts as failure; any other text is accepted.
        strRx = sio.SioSendData("AL~BTPR", 2000)
        If strRx = "" Then
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

    Private Sub btnHSpairingMode_Click(sender As Object, e As EventArgs) Handles btnHSpairingMode.Click
        ' Same pattern as the handler above, but over sio4 and with its own command.
        strRx = sio4.SioSendData("AL~RST", 2000)
        If strRx = "" Then
            MsgBox("ERR")
        End If
        sio4.SioClose()
    End Sub

    ''' <summary>
    ''' Asks for the number of paired devices, then reads each entry by index into listPairing.
    ''' </summary>
    Private Sub btReadPairing_Click(sender As Object, e As EventArgs) Handles btReadPairing.Click
        Dim n As Integer = 0
        Dim cnt As Integer
        Dim loop_cnt As Integer
        ' Up to 10 attempts are allowed, but only empty replies are retried. Every other reply
        ' ends the loop on its first pass.
        loop_cnt = 10
        Do While loop_cnt <> 0
            strRx = sio.SioSendData("AL~BTPI?", 100)                'EME30JC ver1.68 BTPIコマンドのSend＆Receive
            If String.IsNullOrEmpty(strRx) Then                              '受信エラーの場合
                loop_cnt = loop_cnt - 1
                If loop_cnt <> 0 Then
                    ' Waits 200 ms between retries. After the tenth empty reply, the message is
                    ' shown instead.
                    Sleep(200)
                Else
                    MsgBox("ペアリング情報を取得できませんでした")
                    Exit Do
                End If
            ElseIf strRx = "NG" Then
                MsgBox("Bluetoothの設定をONにしてからボタンを押してください")
                Exit Do
            ElseIf strRx = "0" Then
                MsgBox("ペアリングされた機器はありません")
                listPairing.Items.Clear()
                Exit Do
            ElseIf strRx.Length = 1 Then
                ' The list is cleared only once a count has arrived, so failed reads leave the
                ' previous entries in place.
                listPairing.Items.Clear()                                              	'ペアデバイスリストをクリア
                cnt = CInt(strRx)
                For n = 0 To cnt - 1
                    strRx = sio.SioSendData("AL~BTPI" & n, 100)
                    ' Each entry keeps at most its first 99 characters. Its first 12 characters
                    ' are what the connect and delete buttons send back to the unit.
                    listPairing.Items.Add(Mid(strRx, 1, 99))						'ペアリングリストに追加
                Next
                Exit Do
            Else
                MsgBox("ペアリング情報を取得できませんでした")
                Exit Do
            End If
        Loop

        sio.SioClose()

    End Sub

    Private Sub btConnectPairing_Click(sender As Object, e As EventArgs) Handles btConnectPairing.Click
        ' Only a non-empty selection sends anything; the port is closed either way. The exact
        ' command is also echoed into txtDebug before it is sent.
        If listPairing.SelectedItem <> "" Then                                          '選択している
            txtDebug.Text = "AL~BTSID" & Mid(listPairing.SelectedItem, 1, 12)
            ' The reply is stored but not examined, so no message appears whichever way the unit
            ' answers.
            strRx = sio.SioSendData("AL~BTSID" & Mid(listPairing.SelectedItem, 1, 12), 100)             '選択されたデバイスのアドレスをBT設定
        End If
        sio.SioClose()
    End Sub

    Private Sub btDeletePairing_Click(sender As Object, e As EventArgs) Handles btDeletePairing.Click
        If listPairing.SelectedItem <> "" Then                                      '選択している
            txtDebug.Text = "AL~BTPC" & Mid(listPairing.SelectedItem, 1, 12)
            ' Uses a 500 ms timeout. Only an exact "OK" counts as removed. The list entry stays
            ' until the list is re-read or cleared with btnListClear.
            strRx = sio.SioSendData("AL~BTPC" & Mid(listPairing.SelectedItem, 1, 12), 500)
            If String.IsNullOrEmpty(strRx) Then                   'EME30JC V1.66
                MsgBox("ペアリング情報を解除できませんでした。")                        'EME30JC V1.66
            ElseIf strRx = "OK" Then
                MsgBox("ペアリング情報を解除しました")
            Else
                MsgBox("ペアリング情報を解除できませんでした")
            End If
        End If
        sio.SioClose()
    End Sub

    Private Sub btnListClear_Click(sender As Object, e As EventArgs) Handles btnListClear.Click                'EME30JC V1.66
        listPairing.Items.Clear()                                                                           'エントリーリストをクリア
    End Sub                                                                                                 'EME30JC V1.66

    Private Sub btnClearComment_Click(sender As Object, e As EventArgs) Handles btnClearComment.Click
        txtComment.Text = ""
    End Sub

    ''' <summary>
    ''' Reads a comment stored on the unit as hex text and shows only its printable characters in
    ''' txtComment.
    ''' </summary>
    Private Sub btnComment_Click(sender As Object, e As EventArgs) Handles btnComment.Click
        'コメント読み出し　AL~ROMDFFD0R
        Dim strComment As String
        Dim m As Integer

        ' SetControl(False) here pairs with SetControl(True) at the end, which every path reaches
        ' through L1.
        Call SetControl(False)
        txtComment.Text = ""

        strComment = ""
        If strComment = "" Then

            strComment = ""

            ' An empty reply jumps to L2 for the error message and leaves txtComment empty.
            strRx = sio.SioSendData("AL~ROMDFFD0R", 200)
            If strRx = "" Then
                GoTo L2
            End If

            ' m indexes the reply in steps of two characters from 1 and stops once it reaches 32.
            ' At most 16 bytes (positions 1, 3, … 31) are therefore decoded.
            m = 1
            Do
                ' A zero byte ends the comment early. Bytes below 32 or above 126 are skipped and
                ' the rest are converted, so the pair "41" (65) adds "A".
                If Val("&H" & Mid(strRx, m, 2)) = 0 Then
                    Exit Do
                ElseIf Val("&H" & Mid(strRx, m, 2)) < 32 Then

                ElseIf Val("&H" & Mid(strRx, m, 2)) > 126 Then

                Else
                    strComment = strComment & Chr(Val("&H" & Mid(strRx, m, 2)))
                End If
                m = m + 2
            Loop Until m >= 32
            txtComment.Text = strComment

        End If

        ' Success skips the error message but still closes the port and re-enables the controls.
        GoTo L1
L2:
        MsgBox("ERR")
L1:
        sio.SioClose()

        Call SetControl(True)

    End Sub

    ''' <summary>
    ''' An empty result is the failure signal. The "(default name)" returned for an "NG" reply
    ''' counts as success and is shown as is.
    ''' </summary>
    Private Sub btnReadHFname_Click(sender As Object, e As EventArgs) Handles btnReadHFname.Click
        'EME80WS以降
        txtHFname.Text = ReadHFname()               '140524
        If txtHFname.Text = "" Then         '140524
            MessageBox.Show("失敗", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)       '140524
        End If                                  '140524
    End Sub

    ''' <summary>
    ''' Reads the name as hex text over sio4 and returns its printable ASCII characters. It returns
    ''' "(default name)" on "NG" and an empty string when no reply arrives.
    ''' </summary>
    Private Function ReadHFname() As String
        Dim chr1 As String
        ReadHFname = ""
        strRx = sio4.SioSendData("AL~PSR2D", 1000)
        If String.IsNullOrEmpty(strRx) Then
        ElseIf strRx = "NG" Then
            ReadHFname = "(default name)"
        Else
            ' Only the first 64 hex digits are used, which is at most 32 bytes.
            strRx = Mid(strRx, 1, 64)                       'Modify 140523
            Do
                If strRx = "" Then
                    Exit Do
                Else
                    ' Each pass takes two hex digits, keeps the byte if it is from 32 to 126, and
                    ' drops those digits from strRx. Unlike the comment reader, a zero byte is
                    ' skipped rather than ending the loop, so "41" followed by "00" yields just
                    ' "A".
                    chr1 = Mid(strRx, 1, 2)      'ASCII 
                    If Val("&H" & chr1) >= 32 AndAlso Val("&H" & chr1) < 127 Then
                        ReadHFname = ReadHFname & Chr(Val("&H" & chr1))
                    End If
                    strRx = Mid(strRx, 3)                     'Modify 140523
                End If

            Loop
        End If
        ' Closed on every path, including the empty-reply one.
        sio4.SioClose()         '140529

    End Function

    ''' <summary>
    ''' The name is cut to its first 31 characters before encoding. Any non-zero return shows an
    ''' error; sio4 is closed either way.
    ''' </summary>
    Private Sub btnWriteHFname_Click(sender As Object, e As EventArgs) Handles btnWriteHFname.Click
        '31byte以上は書き込みを拒否  Modify 140523
        If WriteHFname(Mid(txtHFname.Text, 1, 31)) <> 0 Then
            MsgBox("ERR")
        End If
        sio4.SioClose()

    End Sub

    ''' <summary>
    ''' Encodes a name as hex text and writes it over sio4. Returns 0 only when the unit replies
    ''' "OK", otherwise 1.
    ''' </summary>
    Private Function WriteHFname(ByVal strName As String) As Integer
        Dim strVal As String
        strVal = ""
        Do
            If strName = "" Then
                Exit Do
            Else
                ' A character outside 32 to 126 aborts with 1 before anything is sent. Because
                ' each kept code is at least 32, Hex always gives exactly two digits.
                If Asc(Mid(strName, 1, 1)) >= 32 AndAlso Asc(Mid(strName, 1, 1)) < 127 Then
                    strVal = strVal & Hex(Asc(Mid(strName, 1, 1))) 'ASCII 
                Else
                    GoTo L1
                End If
                strName = Mid(strName, 2)
            End If
        Loop
        ' Pads with "0" to a multiple of four hex digits: "ABC" becomes "414243", then "41424300".
        ' Thirty-one characters give 62 digits, padded to 64. An empty name sends no digits after
        ' the comma.
        Do While ((strVal.Length Mod 4) <> 0)
            strVal = strVal & "0"
        Loop
        '書き込む
        strRx = sio4.SioSendData("AL~PSW2D," & strVal, 1000)
        ' An empty reply and any reply other than "OK" both fall through to L1 and return 1.
        If String.IsNullOrEmpty(strRx) Then
        ElseIf strRx = "OK" Then
            GoTo M
        End If

L1:
        WriteHFname = 1
        Exit Function
M:
        WriteHFname = 0

    End Function

    Private Sub btnConfirmBTstate_Click(sender As Object, e As EventArgs) Handles btnConfirmBTstate.Click
        ' Only the exact reply "000701" is reported as connected. Any other reply is shown in
        ' brackets after the not-connected message.
        strRx = sio.SioSendData("AL~BTSTT", 100)
        If String.IsNullOrEmpty(strRx) Then                          '受信エラーの場合
            MsgBox("状態を確認できませんでした")
        ElseIf strRx = "000701" Then                             'EME30JC
            MsgBox("HFと接続中です")
        Else
            MsgBox("未接続です" & "(" & strRx & ")")
        End If

        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Writes a fixed series of keys for the named model over sio4, then restarts the unit. A name
    ''' not matched below writes nothing and goes to the error message. Every path passes N, where
    ''' the UART switch, port, baud rate, timer and buttons are put back.
    ''' </summary>
    Private Sub WriteHFmodel(ByVal strModel As String)
        Dim d As Integer
        Dim boolTimer2 As Boolean                           'Added v2.17 ランプ表示用TimerEnableフラグ一時記憶用変数

        EnableOrDisableButton(False)                             'ボタン操作禁止  Added v2.39
        boolTimer2 = Timer2.Enabled
        If Timer2.Enabled = True Then                           'ランプ表示用タイマーを停止 Added v2.17
            Timer2.Enabled = False
            Wait(150)                                           'Timer2.Enabled切り替え後はウェイトが必要
        End If
        ' When chkEMS87 is checked and chkNoAG is not, "AL~BTHFUART1" goes out over sio before the
        ' write. "AL~BTHFUART0" follows at N under the same condition, so both are sent or
        ' neither.
        If chkEMS87.Checked = True AndAlso chkNoAG.Checked = False Then     'Modify 250618
            'AUXを"UART1"に
            SendCommand("AL~BTHFUART1")
            sio.SioClose()
            Wait(200)
        End If
        sio.SioClose()
        ' Two models use 115200 baud on sio4 and all others use 38400. At the end, sio gets its
        ' rate back from cmbBaud.
        If strModel = "DRDPM62W" OrElse strModel = "DJDPS72W" Then
            sio4.BAUD_RATE = 115200
        Else
            sio4.BAUD_RATE = 38400
        End If

        'START 140523
        'PSKEY 4AD0の書込み
        d = 0
        ' Every write step follows one pattern. d counts failed tries, and an exact "OK" leaves
        ' the loop. Anything else waits 500 ms and tries again. d reaching 3 means all three tries
        ' failed and jumps to ERR.
        Do While d < 3
            If strModel = "EME80" Then
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D653830626D6100", 200)
            ElseIf strModel = "EME80BS" Then                                            'v1.01.v115
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D65383062730000", 200)   'v1.01.v115
            ElseIf strModel = "EME81" Then                                                                      'V1.82 150530
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D653831626D6100", 200)      'V1.82 150530
            ElseIf strModel = "EME80W" Then                                                                     'V1.86 150627
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D453830574D4100", 200)              'V1.86 150627
            ElseIf strModel = "EME80WS" Then                                                                     'V1.86 150627
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D453830575300", 200)              'V1.86 150627
            ElseIf strModel = "EMS87" Then                                                                     'V1.98 160304
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D7338376200", 200)              'V1.98 160304
            ElseIf strModel = "EMS87BNC" Then                                                                     'V1.98 160422
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D733837626E6300", 200)              'V1.98 160422
            ElseIf strModel = "EMS87W" Then                                                                     'V1.98 160304
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D5338375700", 200)              'V1.98 160304
            ElseIf strModel = "EMS87WNC" Then                                                                     'V2.06 160520
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D533837574E4300", 200)              'V2.06 160520
            ElseIf strModel = "EME83B" Then                                                                    'V2.01 160425
                strRx = sio4.SioSendData("AL~PSW2D,414C494E434F2D656D6538336200", 200)              'V2.01 160425
            ElseIf strModel = "EME83WNC" Then                                   'V2.06 180703
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D453833574E4300", 200)              'V2.46 180705
            ElseIf strModel = "EMS938W" Then                                   'change 140719
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D533933385700", 200)    'chg 140719
            ElseIf strModel = "DRDPM62W" Then
                strRx = sio4.SioSendData("AL~PSW2D,414C2D445244504D36325700", 1000)      'EME30JC
            ElseIf strModel = "DJDPS72W" Then
                strRx = sio4.SioSendData("AL~PSW2D,414C2D444A44505337325700", 1000)      'EME30JC
            ElseIf strModel = "EME90WNC" Then
                strRx = sio4.SioSendData("AL~PSW2D,414C2D454D453930574E4300", 1000)      'EME30JC
            Else
                ' A model missing from this chain jumps straight to ERR before any key is written.
                GoTo ERR
            End If
            If String.IsNullOrEmpty(strRx) Then
            ElseIf strRx = "OK" Then
                Exit Do
            End If
            d = d + 1
            Wait(500)
        Loop

        If d = 3 Then
            GoTo ERR
        End If
        'END 140523

        'PSKEY 6B2C,42,44,46の書込み
        If strModel = "EMS87W" OrElse strModel = "EMS87WNC" OrElse strModel = "EME83WNC" OrElse strModel = "EMS938W" OrElse strModel = "DRDPM62W" OrElse strModel = "DJDPS72W" OrElse strModel = "EME90WNC" Then
            'V2.46 180705
        Else
            ' Models in the list above skip this step. EMS87, EME83B and EMS87BNC send
            ' strEMS87PSkeyCharge. The remaining names (EME80, EME80BS, EME81, EME80W and EME80WS)
            ' send the fixed PSW0A string.
            d = 0                                                                                   'v1.89
            Do While d < 3
                If strModel = "EMS87" OrElse strModel = "EME83B" OrElse strModel = "EMS87BNC" Then            'ver2.01 Add gain value inc EMS87BNC
                    strRx = sio4.SioSendData(strEMS87PSkeyCharge, 200)          'V1.98 160304
                ElseIf strModel = "EMS87W" OrElse strModel = "EMS87WNC" Then                                                           'v1.89
                    strRx = sio4.SioSendData(strEMS87PSkeyCharge, 200)          'V1.98 160304
                Else                                                                    'v1.54
                    strRx = sio4.SioSendData("AL~PSW0A,0414001405140014069B1EAA00AF00B400FF00FF01140014004F013E030DFFFF000000000000000006140014109A0007470B00074704000347110003471200034713000347140000000080960000000000000000000000000000000000000000000000000000", 200)   'v1.54
                End If                                                                                  'v1.54
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If
        End If

        ' In this gain step, only EMS87 and EMS87BNC send strEMS87PSkeyGain. EMS87W, EMS87WNC and
        ' EMS938W take the empty first branch, and other models match neither.
        If strModel = "EMS87W" OrElse strModel = "EMS87WNC" OrElse strModel = "EMS938W" Then
            'Not called. v1.79
        ElseIf strModel = "EMS87" OrElse strModel = "EMS87BNC" OrElse strModel = "EMS87W" OrElse strModel = "EMS87WNC" Then 'v1.28 and v1.79 v2.26
            d = 0
            Do While d < 3
                strRx = sio4.SioSendData(strEMS87PSkeyGain, 200)      'V1.98 160304
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop
            If d = 3 Then
                GoTo ERR
            End If
        End If

        If strModel = "EMS87W" OrElse strModel = "EMS938W" Then
        ElseIf strModel = "EMS87W" Then
            d = 0
            Do While d < 3
                strRx = sio4.SioSendData(strEMS87W_PSkeyDSP44, 200)
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If

            d = 0
            Do While d < 3
                strRx = sio4.SioSendData(strEMS87W_PSkeyDSP45, 200)
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If
        End If

        '165MHz band Add(v2.08)
        If strModel = "EMS87WNC" Then
            ' For EMS87WNC, two DSP keys are written in order, 44 then 45. chk83W9dB picks the 9dB
            ' variant of each key and is read again on every try. A failure on the first key stops
            ' before the second.
            d = 0
            Do While d < 3
                If chk83W9dB.Checked = True Then
                    strRx = sio4.SioSendData(strEMS87WNC9dB_PSkeyDSP44, 200)
                Else
                    strRx = sio4.SioSendData(strEMS87WNC_PSkeyDSP44, 200)
                End If
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If

            d = 0
            Do While d < 3
                If chk83W9dB.Checked = True Then
                    strRx = sio4.SioSendData(strEMS87WNC9dB_PSkeyDSP45, 200)
                Else
                    strRx = sio4.SioSendData(strEMS87WNC_PSkeyDSP45, 200)
                End If
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If
        End If

        If strModel = "EME83WNC" Then       'v2.46 180705
            ' EME83WNC follows the same two-key pattern with its own strings and the same
            ' chk83W9dB choice.
            d = 0
            Do While d < 3
                If chk83W9dB.Checked = True Then
                    strRx = sio4.SioSendData(strEME83W9dB_PSkeyDSP44, 200)
                Else
                    strRx = sio4.SioSendData(strEME83W_PSkeyDSP44, 200)
                End If
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If

            d = 0
            Do While d < 3
                If chk83W9dB.Checked = True Then
                    strRx = sio4.SioSendData(strEME83W9dB_PSkeyDSP45, 200)
                Else
                    strRx = sio4.SioSendData(strEME83W_PSkeyDSP45, 200)
                End If
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If
        End If

        If strModel = "EME83B" Then
            'PSKEY 4713と4714の書込み
            d = 0
            ' EME83B writes strEMS83PSkeyDSP11 and then strEMS83PSkeyDSP12. A failure on the first
            ' stops before the second.
            Do While d < 3
                strRx = sio4.SioSendData(strEMS83PSkeyDSP11, 200)
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If

            d = 0
            Do While d < 3
                strRx = sio4.SioSendData(strEMS83PSkeyDSP12, 200)
                If String.IsNullOrEmpty(strRx) Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                d = d + 1
                Wait(500)
            Loop

            If d = 3 Then
                GoTo ERR
            End If

        End If                      'END ver2.01
        '再起動
        d = 0
        ' The restart is tried up to three times. If all tries fail, the keys are already written,
        ' so the message reports a successful write with a failed restart, and the flow still
        ' continues at N.
        Do While d < 3
            strRx = sio4.SioSendData("AL~RESTART", 1000)
            If strRx = "OK" Then
                MessageBox.Show("成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo N
            End If
            d = d + 1
            Wait(500)
        Loop
        MessageBox.Show("再起動失敗(書込成功)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo N
' Every failed step lands here. The clean-up after N still runs, so the port, timer and buttons
' are restored after an error too.
ERR:
        MessageBox.Show("失敗(WriteHFmodel)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
N:

        If chkEMS87.Checked = True AndAlso chkNoAG.Checked = False Then             'Modify 250618

            'AUXを"UART0"に
            SendCommand("AL~BTHFUART0")
            sio.SioClose()

        End If

        sio4.SioClose()

        'ボーレートを復帰
        sio.BAUD_RATE = CLng(cmbBaud.SelectedItem)

        Timer2.Enabled = boolTimer2                             'ランプ表示用タイマー起動フラグを元に戻す Added v2.17
        EnableOrDisableButton(True)                             'ボタン操作禁止 解除 Added v2.39
    End Sub

    ''' <summary>
    ''' Each model button disables all model buttons, runs the write, then re-enables only the
    ''' clicked button. The others stay off until btnEnableEMxButton is pressed.
    ''' </summary>
    Private Sub btnEME80_Click(sender As Object, e As EventArgs) Handles btnEME80.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EME80")
        ' sender is a late-bound Object, so this sets Enabled on whichever button raised the
        ' event.
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEME80BS_Click(sender As Object, e As EventArgs) Handles btnEME80BS.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EME80BS")                                 'v1.01.115
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEME80W_Click(sender As Object, e As EventArgs) Handles btnEME80W.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EME80W")                                 'V1.86 150627
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEME80WS_Click(sender As Object, e As EventArgs) Handles btnEME80WS.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EME80WS")                                 'V1.86 150627
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEMS87W_Click(sender As Object, e As EventArgs) Handles btnEMS87W.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EMS87W")                                 'V1.98 160304
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEMS87WNC_Click(sender As Object, e As EventArgs) Handles btnEMS87WNC.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EMS87WNC")                                 'V1.98 160304
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEMS938W_Click(sender As Object, e As EventArgs) Handles btnEMS938W.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EMS938W")                                     'v1.06.119
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEMS87BNC_Click(sender As Object, e As EventArgs) Handles btnEMS87BNC.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EMS87BNC")                               'ver2.01
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnDRDPM62W_Click(sender As Object, e As EventArgs) Handles btnDRDPM62W.Click
        ' chkNoAG is set before the write, so WriteHFmodel skips both UART commands for this
        ' model. It stays checked afterward and also affects later writes for other models.
        chkNoAG.Checked = True                              'Add 250618
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        ' Set after EnableDisableEMxButton, which clears this box; in the reverse order it would
        ' be unchecked again before the write starts.
        chkSIO4baudRate.Checked = True                          'Modify 250618
        WriteHFmodel("DRDPM62W")                               'V2.46 180705
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnDJDPS72W_Click(sender As Object, e As EventArgs) Handles btnDJDPS72W.Click
        chkNoAG.Checked = True                              'Add 250618
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        chkSIO4baudRate.Checked = True                          'Add 250618
        WriteHFmodel("DJDPS72W")                               'V2.46 180705
        sender.enabled = True          'v1.45
    End Sub

    Private Sub btnEME90WNC_Click(sender As Object, e As EventArgs) Handles btnEME90WNC.Click
        EnableDisableEMxButton(False)                             'ボタン操作禁止 Added v1.87
        WriteHFmodel("EME90WNC")                               'V2.46 180705
        sender.enabled = True          'v1.45
    End Sub

    ''' <summary>
    ''' Sets Enabled on every model button listed, and clears chkSIO4baudRate whatever the argument.
    ''' </summary>
    Private Sub EnableDisableEMxButton(ByVal truefalse As Boolean)
        btnEME80.Enabled = truefalse                           'EME-30JC
        btnEME80BS.Enabled = truefalse                         'EME-30JC 'v1.01.115
        btnEME80W.Enabled = truefalse                           'V1.86 -30JC150623 'V1.86 150803_2
        btnEME80WS.Enabled = truefalse                           'V1.86 -30JC150623
        btnEMS87W.Enabled = truefalse                         'v1.54
        btnEMS87WNC.Enabled = truefalse                         'v2.05 160519
        btnEMS938W.Enabled = truefalse                         'v1.06.118
        btnEMS87BNC.Enabled = truefalse                         'B010S'v1.92 160127 -27JC
        btnEMS87B.Enabled = truefalse                         'B010S'ver2.01
        btnEME83W.Enabled = truefalse                         'B010S'v1.92 160127 -27JC
        btnDRDPM62W.Enabled = truefalse                         'B010S'V2.02 160603 -27JC
        btnDJDPS72W.Enabled = truefalse                         'B010S'V2.02 160603 -27JC
        btnEME90WNC.Enabled = truefalse                         'ComA:V2.24 180614
        chkSIO4baudRate.Checked = False                         'v2.35 210822
    End Sub

    ''' <summary>
    ''' Turns all model buttons back on after a write, including those left disabled by the model
    ''' handlers.
    ''' </summary>
    Private Sub btnEnableEMxButton_Click(sender As Object, e As EventArgs) Handles btnEnableEMxButton.Click
        EnableDisableEMxButton(True)
    End Sub

End Class
