' Form event handlers and helpers for a device test tool. They write or verify PS key register
' commands from a .psr file over the sio4 serial port, restart the unit, write a fixed CVC value,
' step a PW-A power supply through voltages with the TMI_ calls, send query commands over sio,
' write custom baseband data through RF014Sdk on a background delegate, and shut down the PC. The
' serial routines share one pattern: save and stop Timer2, close sio, use sio4, then close sio4,
' restore sio.BAUD_RATE from cmbBaud and restore Timer2. strRx holds the latest reply, DeviceId is
' the PW-A handle (0 means closed), and isBusy links the baseband write to its completion
' callback.
Imports System.Text.RegularExpressions
Imports Riken.ZED.RDS.SDK

Partial Public Class Form1
    Inherits Form

    'AG-87B/AGU-87BのPSデータを書き込むボタンをクリック時の処理
    Private Sub btnEMS87B_Click(sender As Object, e As EventArgs) _
       Handles btnEMS87B.Click
        ' The button group is disabled first, and at the end only the clicked button is re-enabled
        ' through the late-bound sender.enabled.
        EnableDisableEMxButton(False)
        ' The test is for Ctrl+Shift exactly, so if Alt is also held the handler falls through to
        ' the normal write. With Ctrl+Shift, the click toggles a text box that shows the two PS
        ' key strings instead of writing anything.
        If ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtConfirmEMS87cmd.Visible Then
                txtConfirmEMS87cmd.Visible = False
            Else
                txtConfirmEMS87cmd.Visible = True
                txtConfirmEMS87cmd.Text = strEMS87PSkeyCharge & vbCrLf & strEMS87PSkeyGain
            End If
        Else
            WriteHFmodel("EMS87")
        End If
        sender.enabled = True
    End Sub

    'AG-87W/BGU-87BのPSデータを書き込むボタンをクリック時の処理
    Private Sub btnEME83B_Click(sender As Object, e As EventArgs) _
       Handles btnEME83W.Click
        ' This follows the same pattern as the AG-87B handler, including the Ctrl+Shift toggle of
        ' the same EMS87 strings, but the write passes the "EME83WNC" model.
        EnableDisableEMxButton(False)
        If ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtConfirmEMS87cmd.Visible Then
                txtConfirmEMS87cmd.Visible = False
            Else
                txtConfirmEMS87cmd.Visible = True
                txtConfirmEMS87cmd.Text = strEMS87PSkeyCharge & vbCrLf & strEMS87PSkeyGain
            End If
        Else
            WriteHFmodel("EME83WNC")
        End If
        sender.enabled = True
    End Sub

    'ファイル選択ボタンをクリック時の処理(PSR0用)
    Private Sub btnOpenPsrFile0_Click(sender As Object, e As EventArgs) _
       Handles btnOpenPsrFile0.Click
        ' LoadPsrFile returns a count here, so the bare If treats any nonzero count as success. On
        ' a zero count, txtPsrFile0 keeps whatever path it showed before.
        Dim strFile As String

        'ファイル選択ダイアログを表示
        strFile = SelectOpenFile("psr(*.psr)|*.psr|" & "All Files(*.*)|*.*")

        'ファイルを選択した場合
        If strFile <> "" Then

            'psrファイルを読み込む
            If LoadPsrFile(strFile) Then

                'psrファイル名を表示
                txtPsrFile0.Text = strFile

            End If

        End If
    End Sub

    'ファイル選択ボタンをクリック時の処理(PSR1用)
    Private Sub btnOpenPsrFile1_Click(sender As Object, e As EventArgs) _
       Handles btnOpenPsrFile1.Click
        ' Unlike the PSR0 handler, a zero count from LoadPsrFile clears txtPsrFile1, so the write
        ' and verify buttons then see an empty path and do nothing.
        Dim strFile As String

        'ファイル選択ダイアログを表示
        strFile = SelectOpenFile("psr(*.psr)|*.psr|" & "All Files(*.*)|*.*")

        'ファイルを選択した場合
        If strFile <> "" Then

            'psrファイルを読み込む
            If LoadPsrFile(strFile) = 0 Then

                '読み込みエラーのときは読み込みを取り消す
                txtPsrFile1.Text = ""

            Else

                txtPsrFile1.Text = strFile

            End If

        End If
    End Sub

    'pswコマンド書き込みボタンをクリック時の処理(PSR0用)
    Private Sub btnWritePsrFile0_Click(sender As Object, e As EventArgs) _
        Handles btnWritePsrFile0.Click
        ' Mode 0 sends each stored line as a write and expects "OK" back.
        LoadAndWritePsrFile(txtPsrFile0.Text, 0)
    End Sub

    'pswコマンド書き込みボタンをクリック時の処理(PSR1用)
    Private Sub btnWritePsrFile1_Click(sender As Object, e As EventArgs) _
        Handles btnWritePsrFile1.Click
        LoadAndWritePsrFile(txtPsrFile1.Text, 0)
    End Sub

    'pswコマンド確認ボタンをクリック時の処理(PSR0用)
    Private Sub btnVerifyPsrFile0_Click(sender As Object, e As EventArgs) _
    Handles btnVerifyPsrFile0.Click
        ' Mode 1 turns each stored write into a read and compares the hex data in the reply with
        ' the file's value.
        LoadAndWritePsrFile(txtPsrFile0.Text, 1)
    End Sub

    'pswコマンド確認ボタンをクリック時の処理(PSR1用)
    Private Sub btnVerifyPsrFile1_Click(sender As Object, e As EventArgs) _
    Handles btnVerifyPsrFile1.Click
        LoadAndWritePsrFile(txtPsrFile1.Text, 1)
    End Sub

    'psrコマンドを読み込んで書き込む処理
    Private Sub LoadAndWritePsrFile(strFile As String, intVeryfyMode As Integer)
        ' intAllCount is the count returned by LoadPsrFile. The loop walks strPSW from index 0
        ' until it reaches an empty entry, so the result is "OK" only when that empty entry sits
        ' exactly at index intAllCount.
        Dim i, intTryCount, intAllCount As Integer
        Dim blnTimerEnabled As Boolean

        '結果をクリア
        txtRes2.Text = ""

        'ファイルが選択されていない場合は終了
        If strFile = "" Then
            ' An empty path returns before any port or timer is touched, so there is nothing to
            ' restore.
            Exit Sub
        End If

        'PSRファイルの読み込み
        intAllCount = LoadPsrFile(strFile)
        If intAllCount = 0 Then

            '─────────────────対象のコマンドがなかった場合

            '処理を中断
            Exit Sub

        End If

        '─────────────────書き込み処理

        'ボタンを使用不可にする
        EnableOrDisableButton(False)

        'ポート通信中止
        blnTimerEnabled = Timer2.Enabled
        ' The timer's previous state is saved so it can be restored exactly at the end. The 150 ms
        ' pause comes before the ports are closed and reused.
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        '受信感度制御モードのCVCをAUTに設定
        If chkEMS87.Checked Then
            ' "AL~BTHFUART1" is sent only when chkEMS87 is checked and chkNoAG is not. The cleanup
            ' sends "AL~BTHFUART0" under the same two conditions, so the pair stays matched.
            If Not chkNoAG.Checked Then
                SendCommand("AL~BTHFUART1")
                sio.SioClose()
                Wait(200)
            End If
        End If

        'ポートを閉じる
        sio.SioClose()

        'Sio4シリアルポートを設定
        sio4.BAUD_RATE = 38400

        'リトライ回数をクリア
        intTryCount = 0

        'アクセス数表示
        txtRes2.Text = "0 /" & intAllCount
        ' intTryCount is not reset per line, so the three retries of 500 ms each are shared across
        ' the whole file. A fourth failure anywhere ends the run as NG.
        i = 0
        Do
            If Not strPSW(i) = "" Then
                If intVeryfyMode = 1 Then

                    'レジスタ確認モードの時
                    strRx = sio4.SioSendData(
                        Regex.Replace(Mid(strPSW(i), 1, 8), "W", "R"), 200)

                    '余計な文字列を削除
                    strRx = Regex.Replace(strRx, "[^0-9A-Fa-f]", "")

                    If Not strRx = Mid(strPSW(i), 10) Then

                        'レジスタ読み込みの結果が不正の場合

                        If intTryCount < 3 Then
                            intTryCount = intTryCount + 1
                            Wait(500)
                            ' Continue Do retries the same index i because i is only advanced
                            ' after a success.
                            Continue Do
                        Else

                            'エラー
                            Exit Do

                        End If
                    Else
                        Wait(50)

                    End If

                Else

                    'レジスタ書き込みモードの時
                    strRx = sio4.SioSendData(strPSW(i), 200)

                    'OK以外の場合
                    If strRx <> "OK" Then

                        If intTryCount < 3 Then
                            intTryCount = intTryCount + 1
                            Wait(500)
                            Continue Do
                        Else

                            'エラー
                            Exit Do

                        End If

                    End If

                End If

                'アクセス数表示
                txtRes2.Text = (i + 1) & "/" & intAllCount

                i = i + 1
                ' When i reaches 101, indices 0 to 100 have been sent. The loop then leaves
                ' through the failure path with a message box and NG, even if every line
                ' succeeded.
                If i > 100 Then

                    '100項目まで

                    Exit Do

                End If

            Else

                'コマンドが終わった場合

                '正常に書き込めた場合
                If i = intAllCount Then

                    ' An empty entry reached before intAllCount lines have been processed shows NG
                    ' without the message box, because the GoTo skips it.
                    txtRes2.Text = "OK"

                Else

                    '書き込みエラーだった場合
                    txtRes2.Text = "NG"

                End If

                ' The GoTo jumps over the failure message box. Only the Exit Do paths (retries
                ' exhausted or more than 100 lines) show it.
                GoTo EndOfFor

            End If

        Loop

        'ＮＧの場合

        MessageBox.Show("失敗", Text,
                        MessageBoxButtons.OK, MessageBoxIcon.Error)

        txtRes2.Text = "NG"

EndOfFor:

        '受感度制御モードのCVCをATTに設定
        If chkEMS87.Checked Then
            If Not chkNoAG.Checked Then

                ' This matches the "AL~BTHFUART1" sent before the loop and runs on every exit path
                ' after the loop.
                SendCommand("AL~BTHFUART0")
                sio.SioClose()

            End If

        End If

        sio4.SioClose()

        ' sio is reopened later at the baud rate chosen in cmbBaud. Timer2 is restored to the
        ' state it had before this routine ran.
        sio.BAUD_RATE = cmbBaud.SelectedItem

        'ポート通信再開
        Timer2.Enabled = blnTimerEnabled

        'ボタンを使用可にする
        EnableOrDisableButton(True)

    End Sub

    'タブコントロールをダブル()クリックした時の処理
    Private Sub TabControl1_DoubleClick(sender As Object, e As EventArgs) _
        Handles lblBTptt.DoubleClick

        ' Ctrl+Shift reorders the tabs by removing them all and adding them back, because Add
        ' appends at the end. The only change is that TabPageForOre moves to the last position.
        ' The size changes below apply with or without the modifier keys.
        If ModifierKeys = (Keys.Control Or Keys.Shift) Then

            '横向きモード追加

            'タブをすべて削除
            TabControl1.TabPages.Remove(TabPageFirmware)
            TabControl1.TabPages.Remove(TabPageCommand)
            TabControl1.TabPages.Remove(TabPageAdjTest)
            TabControl1.TabPages.Remove(TabPageForOre)
            TabControl1.TabPages.Remove(TabPageDataTest)
            TabControl1.TabPages.Remove(TabPageSound)
            TabControl1.TabPages.Remove(TabPageBluetooth)
            TabControl1.TabPages.Remove(TabPageNote)

            'タブ順序変更

            TabControl1.TabPages.Add(TabPageFirmware)
            TabControl1.TabPages.Add(TabPageCommand)
            TabControl1.TabPages.Add(TabPageAdjTest)
            TabControl1.TabPages.Add(TabPageDataTest)
            TabControl1.TabPages.Add(TabPageSound)
            TabControl1.TabPages.Add(TabPageBluetooth)
            TabControl1.TabPages.Add(TabPageNote)
            TabControl1.TabPages.Add(TabPageForOre)
            TabControl1.SelectedTab = TabPageBluetooth

        End If
        TabControl1.Width = 1041
        grpCommSettings.Left = 1059
        Me.Width = 1178
    End Sub

    'txtCommentをダブルクリックした時の処理
    Private Sub txtComment_TextChanged(sender As Object, e As EventArgs) _
        Handles txtComment.DoubleClick
        ' A double-click reveals the Bluetooth voice controls. Nothing here hides them again.
        chkVoice.Visible = True
        txtBtVoiceNumber.Visible = True
        btnBtVoice.Visible = True
    End Sub

    'リスタートボタンをクリック時の処理
    Private Sub btnRestart_Click(sender As Object, e As EventArgs) _
       Handles btnRestart.Click
        ' intFlgSetBaudRate works as a flag: 0 on the first pass and 1 after the baud rate has
        ' been switched once.
        Dim i, intFlgSetBaudRate As Integer
        Dim blnTimerEnabled As Boolean

        'ボタンを使用不可にする
        EnableOrDisableButton(False)

        'ポート通信中止
        blnTimerEnabled = Timer2.Enabled
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        '受信感度制御モードのCVCをAUTに設定
        If chkEMS87.Checked Then
            If Not chkNoAG.Checked Then
                SendCommand("AL~BTHFUART1")
                sio.SioClose()
                Wait(200)
            End If
        End If

        intFlgSetBaudRate = 0

        'ポートを閉じる
        sio.SioClose()

        'Sio4シリアルポートを設定
        If chkSIO4baudRate.Checked Then
            ' With the box unchecked, the first pass tries 38400 and the second tries 115200. With
            ' it checked, the order is reversed.
            sio4.BAUD_RATE = 115200
        Else
            sio4.BAUD_RATE = 38400
        End If

        ' Each pass sends "AL~RESTART" up to three times, with a 1000 ms reply timeout and a 500
        ' ms pause between tries. That makes two passes and at most six tries before the failure
        ' message.
        Do
            i = 0
            While i < 3
                'リスタートコマンドを送信
                strRx = sio4.SioSendData("AL~RESTART", 1000)

                If strRx = "OK" Then
                    MessageBox.Show("再起動成功", Text,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    ' Exit Do leaves both the inner While and the outer Do, so a success skips the
                    ' baud-rate switch.
                    Exit Do
                End If
                i = i + 1
                Wait(500)
            End While

            If intFlgSetBaudRate Then
                'ＮＧの場合

                MessageBox.Show("失敗(再起動)", Text,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Do
            Else
                intFlgSetBaudRate = 1
                ' sio4 is closed before its rate changes so that the next send starts at the new
                ' baud rate.
                sio4.SioClose()
                'Sio4シリアルポートを設定
                If Not chkSIO4baudRate.Checked Then
                    sio4.BAUD_RATE = 115200
                Else
                    sio4.BAUD_RATE = 38400
                End If
            End If

        Loop

        '受感度制御モードのCVCをATTに設定
        If chkEMS87.Checked Then
            If Not chkNoAG.Checked Then

                SendCommand("AL~BTHFUART0")
                sio.SioClose()

            End If

        End If

        sio.SioClose()

        sio4.SioClose()

        sio.BAUD_RATE = cmbBaud.SelectedItem

        Timer2.Enabled = blnTimerEnabled

        'ボタンを使用可にする
        EnableOrDisableButton(True)

    End Sub
    Private Sub btn0822cvc_Click(sender As Object, e As EventArgs) _
        Handles btn0822cvc.Click
        Dim i As Integer
        Dim blnTimerEnabled As Boolean

        'ボタンを使用不可にする
        EnableOrDisableButton(False)

        'ポート通信中止
        blnTimerEnabled = Timer2.Enabled
        ' Unlike the other sio4 routines, this one stops Timer2 unconditionally and never sends
        ' the BTHFUART commands.
        Timer2.Enabled = False
        Wait(150)

        'ポートを閉じる
        sio.SioClose()

        i = 0
        While i < 3

            ' The fixed value for PS key 62 is written and then read back. Only the first 20
            ' characters of the reply are compared with the written value.
            strRx = sio4.SioSendData("AL~PSW62,CB9AA971BC11ECCA01FF", 200)
            If strRx = "OK" Then
                strRx = sio4.SioSendData("AL~PSR62", 200)
                If Mid(strRx, 1, 20) = "CB9AA971BC11ECCA01FF" Then
                    MsgBox("CVC書込完了")
                Else
                    MsgBox("失敗")
                End If
                ' Once a write returns "OK", the loop ends whether or not the read-back matched,
                ' so i stays below 3 and the "失敗" below is not shown a second time.
                Exit While
            End If
            i = i + 1
            Wait(500)
        End While

        'ＮＧの場合
        If i = 3 Then
            MsgBox("失敗")
        End If

        sio4.SioClose()

        sio.BAUD_RATE = cmbBaud.SelectedItem

        'ポート通信再開
        Timer2.Enabled = blnTimerEnabled

        'ボタンを使用可にする
        EnableOrDisableButton(True)

    End Sub

    'BTVOX SelectedIndexChanged
    Private Sub cmbBTvox_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cmbBTvox.SelectedIndexChanged

    End Sub

    'lblBTdansenのタイマー
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' This is a one-shot timer: the first tick stops it and sets lblBTdansen's text colour to
        ' SystemColors.Control.
        Timer5.Enabled = False
        lblBTdansen.ForeColor = SystemColors.Control
    End Sub

    '開発者用ポート選択ラベルをダブルクリック
    Private Sub lblHScommPort_DoubleClick(sender As Object, e As EventArgs) _
        Handles lblHScommPort.DoubleClick
        ' chkEMS87 gates the BTHFUART commands sent around the sio4 routines, and Ctrl+Shift on
        ' this label is the only place here that enables it.
        If ModifierKeys = (Keys.Control Or Keys.Shift) Then
            'AG-87設定を使用可にする
            chkEMS87.Enabled = True
        End If
    End Sub

    'PW-A制御(Open or Close)
    Private Sub btnOpenClosePWA_Click(sender As Object, e As EventArgs) Handles btnOpenClosePWA.Click
        ' DeviceId 0 means the supply is closed. Any other value takes the close branch.
        If DeviceId = 0 Then
            '閉じられている

            'PW-Aを開く

            '初期化
            PcAddr = 1
            SYSAddr = ":ADDR 1"

            'HSハンドラー・ポートオープン
            DeviceId = TMI_HandleOpen("PW-A", "USB:1:1")
            ' After opening, the supply is set to output off, channel 1, setting display, auto
            ' output and a 2 A current before any voltage is applied.
            If DeviceId > 0 Then

                '初期の本体設定
                TMI_MainOutput(DeviceId, 0)                          '出力OFF
                TMI_OutputSel(DeviceId, 1, 1)      'CH1

                TMI_Display(DeviceId, 1)             '電源設定値表示
                TMI_Preset(DeviceId, 1)              '自動出力ON
                TMI_Current(DeviceId, 1, 1, 2) '2A

                btnOpenClosePWA.Text = "CLOSE"
                txtTexioSettingVoltage.Text = ""

                'Char 5 V 出力
                If TMI_Voltage(DeviceId, 1, 1, 5) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "5.0V"

                Wait(1000)

                'Block7.2 V 出力
                If TMI_Voltage(DeviceId, 1, 1, 7.2) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "7.2V"

                Wait(1000)

                'Char 6.3 （6.3V)
                If TMI_Voltage(DeviceId, 1, 1, 6.3) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "6.3V"

                Wait(1000)

                'Char 4.8 （4.8V)
                If TMI_Voltage(DeviceId, 1, 1, 4.8) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "4.8V"

                Wait(1000)

                'Char 8 （8.0V)
                If TMI_Voltage(DeviceId, 1, 1, 8) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "8.0V"

                Wait(1000)

                ' The same five settings (5.0, 7.2, 6.3, 4.8 and 8.0 V, one second apart) are run
                ' first with the output off and then again with it on. The supply is left on at
                ' 8.0 V.
                TMI_MainOutput(DeviceId, 1)                          '出力ON

                'Char 5 V 出力
                If TMI_Voltage(DeviceId, 1, 1, 5) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "5.0V"

                Wait(1000)

                'Block7.2 V 出力
                If TMI_Voltage(DeviceId, 1, 1, 7.2) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "7.2V"

                Wait(1000)

                'Char 6.3 （6.3V)
                If TMI_Voltage(DeviceId, 1, 1, 6.3) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "6.3V"

                Wait(1000)

                'Char 4.8 （4.8V)
                If TMI_Voltage(DeviceId, 1, 1, 4.8) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "4.8V"

                Wait(1000)

                'Char 8 （8.0V)
                If TMI_Voltage(DeviceId, 1, 1, 8) < 0 Then Exit Sub
                txtTexioSettingVoltage.Text = "8.0V"

                Wait(1000)

            Else
                txtTexioSettingVoltage.Text = "Device Open ERR"
            End If

        Else

            '開かれている
            'PW-Aを閉じる
            TMI_MainOutput(DeviceId, 0)         '出力OFF
            ' The output is switched off before the supply returns to local control and the handle
            ' is closed.
            TMI_RemoteLocal(DeviceId)

            TMI_HandleClose(DeviceId)
            ' Resetting DeviceId to 0 is what makes the next click open the supply again.
            DeviceId = 0
            btnOpenClosePWA.Text = "OPEN"

            'Textの表示をクリア
            txtTexioSettingVoltage.Text = ""

        End If
    End Sub

    'PW-Aの電圧と電流を設定(voltage:電圧 waitTime:待ち時間)
    Private Function SetPowerSupply(voltage As Double, waitTime As Integer) As Integer

        'PW-Aが使用不可設定になっていればリターン
        If chkTexio.Checked = False OrElse chkTexio.Visible = False Then Return 3

        'PW-Aが開かれていなければ開く
        If DeviceId <= 0 Then

            'HSハンドラー・ポートオープン
            DeviceId = TMI_HandleOpen("PW-A", "USB:1:1")

            ' The return codes are 0 for success, 1 when the supply cannot be opened, 2 when the
            ' voltage call fails, and 3 when the PW-A checkbox is unchecked or hidden.
            If DeviceId <= 0 Then

                Return 1

            End If

        End If

        '初期の本体設定
        TMI_MainOutput(DeviceId, 1)                          '出力ON
        ' The output is switched on before the new voltage is set. The device opened here stays
        ' open until ReleasePowerSupply runs, and btnOpenClosePWA's text is not changed.
        TMI_OutputSel(DeviceId, 1, 1)      'CH1

        TMI_Display(DeviceId, 1)             '電源設定値表示
        TMI_Preset(DeviceId, 1)              '自動出力ON
        TMI_Current(DeviceId, 1, 1, 2) '2A

        '電圧を設定する
        If TMI_Voltage(DeviceId, 1, 1, voltage + Val(txtPARcorrectionValue.Text)) < 0 Then Return 2

        ' The offset is read with Val, so non-numeric text counts as 0. For example, a voltage of
        ' 5.0 with "0.1" in the box requests 5.1 V. A waitTime of 0 skips the pause.
        If waitTime Then Wait(waitTime)

        Return 0

    End Function

    'PW-Aが開かれている場合リリース
    Private Sub ReleasePowerSupply()

        ' Unlike the close button, this does not switch the output off. It only returns the supply
        ' to local control and frees the handle.
        If DeviceId = 0 Then Exit Sub

        '開かれている
        'PW-Aを閉じる
        TMI_RemoteLocal(DeviceId)

        TMI_HandleClose(DeviceId)
        DeviceId = 0

    End Sub

    'txtWho Clearボタンをクリック時の処理
    Private Sub btnClearWho_Click(sender As Object, e As EventArgs) _
        Handles btnClearWho.Click
        txtWho.Text = ""
    End Sub

    'txtFrontVer Clearボタンをクリック時の処理
    Private Sub btnClearFrontVer_Click(sender As Object, e As EventArgs) _
        Handles btnClearFrontVer.Click
        txtFrontVer.Text = ""
    End Sub

    'Who?ボタンをクリック時の処理
    Private Sub btnWho_Click(sender As Object, e As EventArgs) _
        Handles btnWho.Click

        ' SetControl brackets the query. Timer2 is not stopped here, and sio is closed again after
        ' the single command.
        SetControl(False)

        '表示部分をクリア
        txtWho.Text = ""

        ' Any non-empty reply is shown as-is. Only an empty reply counts as an error.
        strRx = sio.SioSendData("AL~WHO", 200)
        If Not strRx = "" Then

            txtWho.Text = strRx

        Else

            'NGの場合エラー表示

            MsgBox("ERR")

        End If

        sio.SioClose()

        SetControl(True)

    End Sub

    'Front Ver?ボタンをクリック時の処理
    Private Sub btnFrontVer_Click(sender As Object, e As EventArgs) _
        Handles btnFrontVer.Click

        SetControl(False)

        '表示部分をクリア
        txtFrontVer.Text = ""

        strRx = sio.SioSendData("AL~FRONTVER", 200)
        If Not strRx = "" Then

            txtFrontVer.Text = strRx

        Else

            'NGの場合エラー表示

            MsgBox("ERR")

        End If

        sio.SioClose()

        SetControl(True)
    End Sub

    'EC52-B639(BlueChip)にコマンドを送る
    Private Sub btnPlus4_Click(sender As Object, e As EventArgs) _
        Handles btnPlus4.Click

        txtWho.Text = ""

        ' The 1200 ms timeout is longer than the one used for the other sio queries.
        strRx = sio.SioSendData("++++", 1200)
        ' A recognised reply is shown on the button for 500 ms and then the button text is
        ' restored. Any other non-empty reply goes to a message box, and an empty reply is
        ' ignored.
        If strRx = "@00" OrElse strRx = "@02" OrElse strRx = "@fa" _
            OrElse strRx = "Data mode" OrElse
            strRx = "Command mode" Then

            '仮OK

            btnPlus4.Text = strRx
            Wait(500)
            btnPlus4.Text = "++++"

        Else

            If strRx <> "" Then
                MsgBox(strRx)
            End If

        End If

        sio.SioClose()

    End Sub

    'コマンドバンクの設定が変更された時の処理
    Private Sub rdoCmdBank_CheckedChanged(sender As Object, e As EventArgs)

        ' A bank switch raises this event for the bank losing its check, which is saved, and for
        ' the bank gaining it, which is cleared and then loaded.
        Dim i, j As Integer
        Dim strFileName As String

        '表示変更中は処理を無視
        If intDisableCmdBankChange = 1 Then
            ' A flag value of 1 suppresses saving and loading while the radio buttons are being
            ' changed from code.
            Exit Sub
        End If

        'どのバンクがうごかされたか調べる
        For j = 0 To rdoCmdBank.Length - 1
            'どのバンクが選択されたか探す
            If sender.name = rdoCmdBank(j).Name Then
                ' The sender is matched to its bank by control Name through late binding, and the
                ' bank index j picks the file. For example, bank 2 loads "cmd_bank_2.ini".
                If sender.checked = False Then

                    'チェックが解除されたときはデータを保存
                    SaveCmdFile(j)

                Else

                    'チェックがついた時はデータをクリアして読み込む

                    '表示をクリア
                    For i = 0 To txtCommand.Length - 1
                        ' Every command box is emptied first, so boxes the ini file does not set
                        ' stay blank.
                        txtCommand(i).Text = ""
                    Next

                    'iniファイル名
                    strFileName = "cmd_bank_" & j & ".ini"

                    'iniファイルを読み込んで設定する
                    LoadIniFile(strFileName)

                End If

            End If
        Next

    End Sub

    'MOT_113_380_cpu.binの書式を変更
    Private Sub btnMotArrange_Click(sender As Object, e As EventArgs) _
        Handles btnMotArrange.Click

        ' The item currently selected in cmbMOT113 is passed to cpu.ProcessBinFile.
        cpu.ProcessBinFile(cmbMOT113.SelectedItem)

    End Sub

    ''' <summary>
    ''' This enables the shutdown privilege on the current process token, which Windows requires
    ''' before ExitWindowsEx can power the machine off. It does nothing on platforms other than
    ''' Win32NT.
    ''' </summary>
    Public Shared Sub AdjustToken()

        'PCシャットダウン前の操作

        If Not Environment.OSVersion.Platform = PlatformID.Win32NT Then Exit Sub

        Dim token_handle As IntPtr
        OpenProcessToken(GetCurrentProcess(), TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY,
            token_handle)
        Dim tkp As New TOKEN_PRIVILEGES()
        tkp.Attributes = SE_PRIVILEGE_ENABLED
        tkp.PrivilegeCount = 1

        ' Passing Nothing as the system name looks up the privilege on the local machine. The
        ' return values of these API calls are not checked.
        LookupPrivilegeValue(CStr(Nothing), SE_SHUTDOWN_NAME, tkp.Luid)

        AdjustTokenPrivileges(token_handle, False, tkp, 0, IntPtr.Zero, IntPtr.Zero)

        CloseHandle(token_handle)

    End Sub

    'シャットダウンボタン押したときの処理
    Private Sub btnShutdown_Click(sender As Object, e As EventArgs) _
        Handles btnShutdown.Click

        'シャットダウンするPCか調べる

        If System.Text.RegularExpressions.Regex.IsMatch(
            System.Environment.MachineName, MY_PC) OrElse intAsIf_MY_PC = 1 Then
            'ノート

            Select Case MessageBox.Show("確認ぐらいしとく？", Text,
                                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question,
                                        MessageBoxDefaultButton.Button2)

                ' Yes requests a normal power-off, and No forces it even if applications object.
                ' Button2 is the default, so pressing Enter forces the shutdown.
                Case DialogResult.Yes

                    AdjustToken()
                    ExitWindowsEx(ExitWindows.EWX_POWEROFF, 0)

                Case DialogResult.No
                    AdjustToken()

                    ExitWindowsEx(ExitWindows.EWX_POWEROFF Or ExitWindows.EWX_FORCE, 0)

                Case DialogResult.Cancel
                    'ン？

            End Select

        Else

            'ディスクトップ

            AdjustToken()

            ' Machines whose name does not match MY_PC, when intAsIf_MY_PC is not 1, are forced to
            ' power off with no confirmation.
            ExitWindowsEx(ExitWindows.EWX_POWEROFF Or ExitWindows.EWX_FORCE, 0)  '強制シャットダウン

        End If

    End Sub

    'BB用のカスタムデータを書き込むボタンを押した場合の処理
    Private Function WriteCustomBasebandData() As Integer
        Dim cusBaseState As RF014BbState

        'パターンファイルがない場合にはエラー
        If Not System.IO.File.Exists(strPatternFile) Then

            MessageBox.Show("実行ファイルと同じフォルダ内に" & vbCrLf &
                            strPatternFile & vbCrLf & "を置いてください",
                            Text, MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            ' The only return value that is not 0 is 1, for a missing pattern file. The
            ' connect-failure and already-written exits below return the Integer default of 0, the
            ' same as success.
            Return 1

        End If

        '端末を接続
        If Not RF014Connect() = 0 Then

            '接続失敗の場合は終了
            Exit Function

        End If

        '初期化状態を確認します。
        RF014Sdk.CheckCustomBasebandData(deviceHandle, strPatternFile, cusBaseState)
        ' When the pattern is already present on the device, the label says so and nothing is
        ' written.
        If cusBaseState = RF014BbState.Exist Then
            lblBBtest.Text = "既に書き込まれています"
            Exit Function
        End If

        '初期化を実行します。
        ' Please execute in a asynchronous thread. 非同期実行をしてください。
        isBusy = True
        Dim executor = New Func(Of RF014Status)(
        AddressOf executeWriteCustomBasebandData)
        ' The delegate itself is passed as the async state so that the completion callback can
        ' call EndInvoke on it.
        executor.BeginInvoke(AddressOf writeCustomBasebandDataCompleted,
        executor)

        ' After beginning asynchronous execution, wait for completion.
        ' 非同期実行後、完了まで待ちます。
        While (isBusy)
            ' The UI thread keeps pumping messages while it waits, because the progress and
            ' completion callbacks use Me.Invoke from the worker thread. Without this loop those
            ' calls could not complete. The wait ends when the completion callback clears isBusy.
            Application.DoEvents()

        End While

        Return 0

    End Function

    'BB用のカスタムデータを書き込み実行
    Private Function executeWriteCustomBasebandData() As RF014Status
        ' This runs on the worker thread. The SDK reports erase, write and verify progress through
        ' the three callbacks.
        Return (
        RF014Sdk.WriteCustomBasebandData(deviceHandle, strPatternFile,
        AddressOf eraseCallback, AddressOf writeCallback, AddressOf verifyCallback))
    End Function

    'BB用カスタムデータを書き込み完了
    Private Sub writeCustomBasebandDataCompleted(ar As IAsyncResult)
        Dim executor = TryCast(ar.AsyncState, Func(Of RF014Status))
        ' EndInvoke returns the status from the SDK. Any value other than Success is reported as a
        ' failure.
        Dim status = executor.EndInvoke(ar)
        If (status <> RF014Status.Success) Then
            Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), lblBBtest, "BB書込失敗")
        Else
            Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), lblBBtest, "BB書込完了")
        End If
        ' isBusy is cleared only after the label has been updated, which releases the wait loop in
        ' WriteCustomBasebandData.
        isBusy = False
    End Sub

    'BB用のカスタムデータを消去中
    Private Sub eraseCallback(progressPercentage As Double)

        ' "{0,3:F0}" rounds to a whole number and right-aligns it in three characters, so 7.6 is
        ' shown as "  8 %".
        Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), lblBBtest, String.Format("消去中({0,3:F0} %)", progressPercentage))

    End Sub

    'BB用のカスタムデータを書き込み中
    Private Sub writeCallback(progressPercentage As Double)

        Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), lblBBtest, String.Format("書込中({0,3:F0} %)", progressPercentage))

    End Sub

    'BB用カスタムデータの書き込みを確認中
    Private Sub verifyCallback(progressPercentage As Double)

        Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), lblBBtest, String.Format("確認中({0,3:F0} %)", progressPercentage))

    End Sub

    ':PSkeyNew書き込みチェック用コマンドボタン
    Private Sub btnPsKeyNewCmdTest_Click(sender As Object, e As EventArgs) _
    Handles btnPsKeyNewCmdTest.Click
        Dim i, intR, intCnt As Integer
        Dim strRet, strRes, strCmd, strVerifyCmd As String

        '4.34ts5th_DJ-X100_0076.pswP_800mAh_P.psw を利用し

        intCnt = 0

        ' The first block reads slots 0 to 49 with a hex index, where i=10 sends "AL~PSRA". It
        ' cross-checks each slot against the 4-digit hex address 650+i, where i=0 sends
        ' "AL~PSAR028A".
        For i = 0 To 49

            'USRデータ
            txtPsKeyNewCmdTest.Text = "USR" & i

            intR = 650 + i

            '読み込み用
            strCmd = "AL~PSR" & i.ToString("X")

            strRet = sio.SioSendData(strCmd, 1000)

            ' The filter keeps hex digits plus N and G, so an "NG" reply survives and is compared
            ' like any value. A reply that ends up empty stops the test.
            strRet = Regex.Replace(strRet, "[^0-9A-Fa-fNG]", "")
            If strRet = "" Then

                MsgBox("Error at " & strCmd)
                GoTo EndOfTest

            End If

            Wait(100)

            'ベリファイ用
            strVerifyCmd = "AL~PSAR" & (intR).ToString("X4")

            strRes = sio.SioSendData(strVerifyCmd, 1000)

            strRes = Regex.Replace(strRes, "[^0-9A-Fa-fNG]", "")
            If strRes = "" Then

                MsgBox("Error at " & strVerifyCmd)
                GoTo EndOfTest

            End If

            ' Any mismatch shows both commands and both replies run together, then ends the test.
            If Not strRet = strRes Then

                MsgBox(strCmd & strVerifyCmd & strRet & strRes)
                GoTo EndOfTest

            End If

            ' Matching "NG" pairs are counted. If all 100 pairs are NG, the final message flags
            ' the result as questionable.
            If strRet = "NG" Then
                intCnt = intCnt + 1
            End If

            Wait(100)

        Next

        For i = 0 To 49

            'DSPデータ
            txtPsKeyNewCmdTest.Text = "DSP" & i

            ' The second block uses slot index i+50, where i=0 sends "AL~PSR32", and the address
            ' 8792+i, where i=0 sends "AL~PSAR2258".
            intR = 8792 + i

            '読み込み用
            strCmd = "AL~PSR" & (i + 50).ToString("X")

            strRet = sio.SioSendData(strCmd, 1000)

            strRet = Regex.Replace(strRet, "[^0-9A-Fa-fNG]", "")
            If strRet = "" Then

                MsgBox("Error at " & strCmd)
                GoTo EndOfTest

            End If

            Wait(100)

            'ベリファイ用
            strVerifyCmd = "AL~PSAR" & (intR).ToString("X4")

            '(pswP_800mAh_P.pswファイルと違ってる箇所がある場合)
            strRes = sio.SioSendData(strVerifyCmd, 1000)

            strRes = Regex.Replace(strRes, "[^0-9A-Fa-fNG]", "")
            If strRes = "" Then

                MsgBox("Error at " & strVerifyCmd)
                GoTo EndOfTest

            End If

            If Not strRet = strRes Then

                MsgBox(strCmd & strVerifyCmd & strRet & strRes)
                GoTo EndOfTest

            End If

            If strRet = "NG" Then
                intCnt = intCnt + 1
            End If

            Wait(100)

        Next

        If intCnt = 100 Then
            MsgBox("ALL OK?(All items are ""NG"")")
        Else
            MsgBox("ALL OK")
        End If

' Every error jumps here, so sio is always closed and SetControl(True) always runs.
EndOfTest:

        sio.SioClose()

        SetControl(True)

    End Sub

    'lblMaxDelayのダブルクリック時の処理
    Private Sub lblMaxDelay_DoubleClick(sender As Object, e As EventArgs) _
        Handles lblMaxDelay.DoubleClick
        ' Ctrl+Shift on the label is the only way here to make txtMaxDelay editable.
        If ModifierKeys = (Keys.Control Or Keys.Shift) Then
            txtMaxDelay.Enabled = True
        End If
    End Sub

    'ECP設定をクリアした時の処理
    Private Sub btnERW7_Click(sender As Object, e As EventArgs) _
        Handles btnERW7.Click
        ' Echo is turned on and the three line-ending options are cleared.
        chkEcho.Checked = True
        chkNoCr.Checked = False
        chkCrLf.Checked = False
        chkTailOnly.Checked = False
    End Sub

    'ECP設定をRS-232Cにした時の処理
    Private Sub btn232C_Click(sender As Object, e As EventArgs) _
        Handles btn232C.Click
        ' Echo is turned off, and CR+LF with tail-only is selected.
        chkEcho.Checked = False
        chkNoCr.Checked = False
        chkCrLf.Checked = True
        chkTailOnly.Checked = True
    End Sub
End Class
