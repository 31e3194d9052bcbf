' Drives a Bluetooth headset link by exchanging text commands over the sio serial object, and over
' sio4 for clearing pairings and logging serial numbers. Timer2 polls the headset and repaints the
' status labels. Most command handlers first save Timer2.Enabled, stop the timer and call Wait,
' then restore the saved state at their fin label, so that polling replies do not mix with a
' command sequence. EnableOrDisableButton locks the controls for the length of each sequence.
' Failures jump to an err label that shows a message and then falls through to fin, so cleanup
' runs on both paths.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polling handler. When chkTest is checked it only sends "AL" and ignores the reply. Otherwise
    ''' it asks for headset status and decodes the first and third reply bytes into label colours
    ''' and a battery level. The shared strRx and strHSmodel fields are overwritten on every tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If chkTest.Checked Then
            strRx = sio.SioSendData("AL", 50)
            If String.IsNullOrEmpty(strRx) Then
                Exit Sub
            ElseIf strRx = "OK" Then
                Exit Sub
            End If

        Else
            ' An empty reply is treated as no headset, so all status labels are reset.
            strRx = sio.SioSendData("AL~BTHS", 50)
            If String.IsNullOrEmpty(strRx) Then
                BTheadsetStatusReset()
            Else
                ' Only a reply of exactly six uppercase hex digits reaches the bit decoding below,
                ' which is what makes the Mid calls on positions 1 and 5 valid. Any other reply
                ' exits before decoding.
                If Regex.IsMatch(strRx, "^[0-9A-F]{6}$") Then
                    btnBTpairing.Text = "配対(ペアリング)成功"
                    txtBTreply.Text = strRx
                    ' The model reply is fetched on every successful tick, and the value "57" is
                    ' what later starts Timer5.
                    strHSmodel = sio.SioSendData("AL~BTHSMODEL", 50)
                ElseIf strRx = "NO AUDIO STATE" Then
                    'ペアリング中にHSの電源断されるとNO AUDIO STATEが返ると思われる
                    If btnBTpairing.Text = "配対(ペアリング)中" OrElse btnBTpairing.Text = "配対(ペアリング)成功" Then
                        BTheadsetStatusReset()
                        btnBTpairing.Text = "配対(ペアリング)"
                    End If
                    Exit Sub
                Else
                    BTheadsetStatusReset()
                    Exit Sub
                End If

                ' Each test decodes the first reply byte again and treats a nonzero And result as
                ' a set bit. Example: "9A0003" gives 0x9A = 128+16+8+2, so bits 0x80, 0x10, 0x08
                ' and 0x02 are set and 0x01 is clear.
                If CLng("&H" & Mid(strRx, 1, 2)) And &H80 Then
                    ' While bit 0x80 is set, the label stays visible only as long as Timer5 is
                    ' running. Setting the colour to SystemColors.Control hides the text against
                    ' the form background.
                    If Timer5.Enabled Then
                        lblBTdansen.ForeColor = Color.Black
                    Else
                        lblBTdansen.ForeColor = SystemColors.Control
                    End If
                Else
                    lblBTdansen.ForeColor = Color.Black
                    ' When bit 0x80 is clear, the label is shown. For model "57" Timer5 is also
                    ' started with a 3000 interval, which keeps the label visible on later ticks
                    ' even after the bit returns.
                    If strHSmodel = "57" Then
                        Timer5.Interval = 3000
                        Timer5.Enabled = True
                    End If
                End If
                If CLng("&H" & Mid(strRx, 1, 2)) And &H40 Then
                Else
                End If
                If CLng("&H" & Mid(strRx, 1, 2)) And &H20 Then
                Else
                End If
                ' Bits 0x10, 0x08, 0x02 and 0x01 each map to one label, black when set and
                ' background-coloured when clear.
                If CLng("&H" & Mid(strRx, 1, 2)) And &H10 Then
                    lblBTpowerKey.ForeColor = Color.Black
                Else
                    lblBTpowerKey.ForeColor = SystemColors.Control
                End If
                If CLng("&H" & Mid(strRx, 1, 2)) And &H8 Then
                    lblBTptt.ForeColor = Color.Black
                Else
                    lblBTptt.ForeColor = SystemColors.Control
                End If
                If CLng("&H" & Mid(strRx, 1, 2)) And &H2 Then
                    lblBTup.ForeColor = Color.Black
                Else
                    lblBTup.ForeColor = SystemColors.Control
                End If
                If CLng("&H" & Mid(strRx, 1, 2)) And &H1 Then
                    lblBTdn.ForeColor = Color.Black
                Else
                    lblBTdn.ForeColor = SystemColors.Control
                End If
                ' The battery level is the low two bits of the third byte, so it ranges from 0 to
                ' 3. For "9A0003", Mid(strRx, 5, 2) is "03" and 3 And 3 gives 3.
                lblBTbatt.Text = "電池余量" & Val(CLng("&H" & Mid(strRx, 5, 2)) And &H3)
                lblBTbatt.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles pairing. From the in-progress or success caption it stops polling and returns to
    ''' idle. Otherwise it runs the full pairing sequence and waits until the headset reports the
    ''' paired state.
    ''' </summary>
    Private Sub btnBTpairing_Click(sender As System.Object, e As System.EventArgs) Handles btnBTpairing.Click

        If btnBTpairing.Text = "配対(ペアリング)中" OrElse btnBTpairing.Text = "配対(ペアリング)成功" Then
            Timer2.Enabled = False
            BTheadsetStatusReset()
            btnBTpairing.Text = "配対(ペアリング)"
        Else
            Timer2.Enabled = False
            EnableOrDisableButton(False)
            ' Only the pairing button stays enabled, so it remains clickable while the sequence
            ' runs.
            btnBTpairing.Enabled = True
            btnBTvox.Text = "声控(VOX)"
            btnBTcb.Text = "自己声音確認(CB)"
            BTheadsetStatusReset()
            Wait(150)

            strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
            If strRx <> "OK" Then
                GoTo err
            End If

            strRx = sio.SioSendData("AL~VOX0", 200)
            If strRx <> "OK" Then
                GoTo err
            End If

            strRx = sio.SioSendData("AL~CB0", 200)
            If strRx <> "OK" Then
                GoTo err
            End If

            ' VOX and CB are switched off first, and the captions above are reset to match.
            strRx = sio.SioSendData("AL~BTON", 200)            '裏コマンド送信
            If strRx <> "OK" Then
                GoTo err
            End If
            Wait(1000)

            ' The reply to BTCLR is ignored, so the sequence goes on whatever it returns.
            strRx = sio.SioSendData("AL~BTCLR", 1000)           '裏コマンド送信
            If strRx <> "OK" Then
                '問題なし　EMでもAIでも場合ＯＫじゃない
            Else
                '問題なし
            End If

            strRx = sio.SioSendData("AL~BTPR", 200)             '裏コマンド送信
            If strRx <> "OK" Then
                GoTo err
            End If
            BTheadsetStatusReset()
            btnBTpairing.Text = "配対(ペアリング)中"
            ' This loop has no count limit. It ends when the status reply shows "07", when
            ' BTDEBUGOFF fails, or when the caption has returned to the idle text.
            Do
                strRx = sio.SioSendData("AL~BTSTT", 200)
                If Regex.IsMatch(strRx, "^[0-9A-F]{4,10}$") Then
                    ' Characters 3 and 4 of the status reply carry the state. For example, "0107"
                    ' gives Mid(strRx, 3, 2) = "07", which counts as paired.
                    If Mid(strRx, 3, 2) = "07" Then
                        btnBTpairing.Text = "配対(ペアリング)成功"
                        strHSmodel = sio.SioSendData("AL~BTHSMODEL", 50)       '裏コマンド送信
                        ' Timer2 was disabled at the start, so this branch normally runs, turning
                        ' debug output off before polling is resumed.
                        If Not Timer2.Enabled Then
                            strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
                            If strRx <> "OK" Then
                                btnBTpairing.Text = "配対(ペアリング)"
                                ' Exit Do leaves the loop straight into the err label below, so
                                ' this failure also shows the error message before the buttons are
                                ' re-enabled.
                                Exit Do
                            End If
                            Timer2.Enabled = True
                        End If
                        GoTo fin
                    End If
                    Wait(500)
                End If
                If btnBTpairing.Text = "配対(ペアリング)" Then
                    GoTo fin
                End If
            Loop

err:
            MsgBox("ERR(btnBTpairing)")
fin:
            EnableOrDisableButton(True)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the CB setting. A query reply of "00" means it is off, so CB5 is sent; any other
    ''' reply sends CB0. The caption records the new state.
    ''' </summary>
    Private Sub btnBTcb_Click(sender As System.Object, e As System.EventArgs) Handles btnBTcb.Click
        Dim blnTimerEnabled As Boolean

        EnableOrDisableButton(False)
        ' The timer's state is saved so that fin restores polling only if it was running before.
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
        If strRx <> "OK" Then
            GoTo err
        End If

        strRx = sio.SioSendData("AL~CB", 1000)
        If strRx = "00" Then
            strRx = sio.SioSendData("AL~CB5", 1000)             '裏コマンド送信
            If strRx = "OK" Then
                btnBTcb.Text = "自己声音確認(CB)有効"
            Else
                GoTo err
            End If
        Else
            strRx = sio.SioSendData("AL~CB0", 1000)             '裏コマンド送信
            If strRx = "OK" Then
                btnBTcb.Text = "自己声音確認(CB)無効"
            Else
                GoTo err
            End If
        End If
        GoTo fin

err:
        MsgBox("ERR")

fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

    ''' <summary>
    ''' Toggles VOX. Switching on sends VOX01, the level from cmbBTvox, and a check read, retrying
    ''' the whole set when the check fails. Switching off sends VOX0.
    ''' </summary>
    Private Sub btnBTvox_Click(sender As System.Object, e As System.EventArgs) Handles btnBTvox.Click
        Dim blnTimerEnabled As Boolean  ''Timer2.Enabledないデータ退避用
        Dim z As String
        Dim i As Integer              '失敗時5回ループ用

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
        If strRx <> "OK" Then
            GoTo err
        End If

        strRx = sio.SioSendData("AL~VOX", 1000)
        If strRx = "00" Then
            i = 0
            Do
                z = "AL~VOX01"
                strRx = sio.SioSendData(z, 1000)
                If strRx <> "OK" Then
                    GoTo err
                End If

                ' The level is the combo index plus one, so the first entry sends "AL~VOXLV1".
                z = "AL~VOXLV" & (cmbBTvox.SelectedIndex + 1)
                strRx = sio.SioSendData(z, 1000)
                If strRx <> "OK" Then
                    GoTo err
                End If

                z = "AL~DSPTHRUvl"                          ''voxがオンでスレッシュ1だとOK vl00001、スレッシュ10だとvl00000
                strRx = sio.SioSendData(z, 1000)            '裏コマンド送信
                ' Only the exact reply "vl00001" counts as success. Any other reply sends VOX0 and
                ' tries again.
                If strRx = "vl00001" Then
                    btnBTvox.Text = "声控(VOX)有効"
                    Exit Do
                End If
                strRx = sio.SioSendData("AL~VOX0", 1000)
                ' i starts at 0 and is tested before being incremented, so the set runs six times
                ' in all, on i = 0 through 5, before the error path is taken.
                If i >= 5 Then
                    GoTo err
                End If
                i = i + 1
                Wait(500)
            Loop
        Else
            strRx = sio.SioSendData("AL~VOX0", 1000)
            If strRx = "OK" Then
                btnBTvox.Text = "声控(VOX)無効"
            Else
                GoTo err
            End If
        End If
        GoTo fin

err:
        MsgBox("ERR")

fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

    ''' <summary>
    ''' Reads the VOX threshold into txtVoxThresh. Only a reply of one or two decimal digits is
    ''' accepted; anything else goes to err.
    ''' </summary>
    Private Sub btnReadVoxThresh_Click(sender As System.Object, e As System.EventArgs) Handles btnReadVoxThresh.Click
        Dim blnTimerEnabled As Boolean

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
        If strRx <> "OK" Then
            GoTo err
        End If

        strRx = sio.SioSendData("AL~DSPVOX", 200)            '裏コマンド送信
        If Regex.IsMatch(strRx, "^\d{1,2}$") Then
            txtVoxThresh.Text = strRx
        Else
            GoTo err
        End If

        GoTo fin
err:
        MsgBox("ERR")
fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

    Private Sub btnWriteVoxThresh_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteVoxThresh.Click
        Dim blnTimerEnabled As Boolean

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
        If strRx <> "OK" Then
            GoTo err
        End If

        ' The text box contents are appended to the command as they are, with no check in this
        ' method, and success requires the exact reply "OK".
        strRx = sio.SioSendData("AL~DSPVOX" & txtVoxThresh.Text, 200)            '裏コマンド送信
        If strRx <> "OK" Then
            GoTo err
        End If

        GoTo fin
err:
        MsgBox("ERR")
fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

    ''' <summary>
    ''' Clears the headset's pairings by sending AL~RST through sio4. It tries three times at one
    ''' baud rate, then three more at the other, so six attempts at most before reporting failure.
    ''' </summary>
    Private Sub btnHSbtClear_Click(sender As System.Object, e As System.EventArgs) Handles btnHSbtClear.Click
        Dim blnTimerEnabled As Boolean
        Dim i As Integer
        Dim j As Integer

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        ' With chkEMS87 checked and chkNoAG clear, AL~BTHFUART1 is sent through SendCommand and
        ' sio is closed before sio4 is used. The fin block sends AL~BTHFUART0 to undo it.
        If chkEMS87.Checked Then
            If chkNoAG.Checked Then
            Else
                SendCommand("AL~BTHFUART1")
                sio.SioClose()
                Wait(200)
            End If
        End If

        i = 0
        sio.SioClose()
        ' chkSIO4baudRate chooses which of 115200 and 38400 is tried first. The second pass swaps
        ' to the other rate.
        If chkSIO4baudRate.Checked Then
            sio4.BAUD_RATE = 115200
        Else
            sio4.BAUD_RATE = 38400
        End If

        Do
            For j = 0 To 2
                strRx = sio4.SioSendData("AL~RST", 1000)
                If strRx = "OK" Then
                    sio4.SioClose()
                    ' After a successful reset, sio is set to 115200 to send AL~NOBT unless
                    ' chkNoAG is checked. fin restores sio to the rate chosen in cmbBaud.
                    sio.BAUD_RATE = 115200

                    If chkNoAG.Checked Then
                        MessageBox.Show("清除成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        GoTo fin
                    Else
                        strRx = sio.SioSendData("AL~NOBT", 200)
                        If strRx = "OK" Then
                            MessageBox.Show("清除成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            GoTo fin
                        Else

                            MessageBox.Show("AG停止失敗", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            GoTo fin
                        End If
                    End If
                End If
                Wait(500)
            Next

            ' i marks the second pass, so the Do loop runs at most twice.
            If i = 1 Then
                Exit Do
            Else
                i = 1
                sio4.SioClose()
                If Not chkSIO4baudRate.Checked Then
                    sio4.BAUD_RATE = 115200
                Else
                    sio4.BAUD_RATE = 38400
                End If
            End If
        Loop
        MessageBox.Show("失敗(清除藍牙配対)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
fin:
        If chkEMS87.Checked Then
            If chkNoAG.Checked Then
            Else
                SendCommand("AL~BTHFUART0")
                sio.SioClose()
            End If
        End If
        sio.SioClose()
        sio4.SioClose()
        sio.BAUD_RATE = cmbBaud.SelectedItem
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)
    End Sub

    ''' <summary>
    ''' Sends the BTCR2 command with a hex number built from txtBtVoiceNumber, then increments the
    ''' number and selects it for the next press. With chkVoice checked, 128 is added: "5" becomes
    ''' Hex(133) = "85", sending "AL~BTCR285".
    ''' </summary>
    Private Sub btnBtVoice_Click(sender As System.Object, e As System.EventArgs) Handles btnBtVoice.Click
        If chkVoice.Checked Then
            sio.SioSendData("AL~BTCR2" & Hex(128 + Val(txtBtVoiceNumber.Text)), 200)
        Else
            ' Without chkVoice, values under 16 get a leading zero so there are always two hex
            ' digits. "5" sends "AL~BTCR205" and "20" sends "AL~BTCR214".
            If Val(txtBtVoiceNumber.Text) < 16 Then
                sio.SioSendData("AL~BTCR20" & Hex(Val(txtBtVoiceNumber.Text)), 200)
            Else
                sio.SioSendData("AL~BTCR2" & Hex(Val(txtBtVoiceNumber.Text)), 200)
            End If
        End If
        txtBtVoiceNumber.Text = Val(txtBtVoiceNumber.Text) + 1
        txtBtVoiceNumber.SelectAll()
        txtBtVoiceNumber.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the number box runs the same send-and-increment steps as btnBtVoice_Click.
    ''' </summary>
    Private Sub txtBtVoiceNumber_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBtVoiceNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkVoice.Checked Then
                sio.SioSendData("AL~BTCR2" & Hex(128 + Val(txtBtVoiceNumber.Text)), 200)
            Else
                If Val(txtBtVoiceNumber.Text) < 16 Then
                    sio.SioSendData("AL~BTCR20" & Hex(Val(txtBtVoiceNumber.Text)), 200)
                Else
                    sio.SioSendData("AL~BTCR2" & Hex(Val(txtBtVoiceNumber.Text)), 200)
                End If
            End If
            txtBtVoiceNumber.Text = Val(txtBtVoiceNumber.Text) + 1
            txtBtVoiceNumber.SelectAll()
            txtBtVoiceNumber.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Chooses the log file. A path is kept only if it ends in lower-case "txt"; otherwise the file
    ''' box is cleared. A cancelled dialog leaves it unchanged.
    ''' </summary>
    Private Sub btnSerialSaveFile_Click(sender As System.Object, e As System.EventArgs) Handles btnBTserialSaveFile.Click
        Dim SaveFile As String
        SaveFile = SelectSaveFile("txt(*.txt)|*.txt|All Files(*.*)|*.*")
        If String.IsNullOrEmpty(SaveFile) Then
        Else
            If Microsoft.VisualBasic.Right(SaveFile, 3) = "txt" Then
                txtBTserialSaveFile.Text = SaveFile
            Else
                txtBTserialSaveFile.Text = ""
            End If
        End If

        txtBTserial.Text = ""
        txtBTserial.Focus()
    End Sub



    ''' <summary>
    ''' Logs one headset through sio4. It checks the stored name, writes the name with the serial
    ''' for the listed models, reads the version and address, then appends one line to the chosen
    ''' file. Every pass through the inner loop ends with a jump to err or fin.
    ''' </summary>
    Private Sub btnBTserialSave_Click(sender As Object, e As System.EventArgs) Handles btnBTserialSave.Click
        Dim blnTimerEnabled As Boolean
        Dim strNo As String         ''書込文字列
        Dim i As Integer
        Dim j As Integer

        Dim strRx2 As String = ""
        Dim strRx3 As String = ""
        Dim strRx4 As String = ""
        Dim strRx10 As String = ""
        Dim strHFname As String
        Dim strVersion As String
        Dim strEchoBackVersionMessage As String
        Dim strLocalEncoding = Encoding.GetEncoding("shift_jis")

        Dim strMessage As String
        Dim strLogFile As String
        Dim strInfo As String

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled

        strMessage = "失敗(保存)"
        ' Both the file path and the serial must be filled, otherwise nothing is sent and the
        ' controls are simply re-enabled.
        If txtBTserialSaveFile.Text = "" OrElse txtBTserial.Text = "" Then
            MessageBox.Show(strMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo fin
        End If

        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        If chkEMS87.Checked Then
            If chkNoAG.Checked Then
            Else
                SendCommand("AL~BTHFUART1")
                sio.SioClose()
                Wait(200)
            End If
        End If

        i = 0
        sio.SioClose()
        If chkSIO4baudRate.Checked Then
            sio4.BAUD_RATE = 115200
        Else
            sio4.BAUD_RATE = 38400
        End If
        Do
            For j = 0 To 2
                ''HF名前取得（９個の一部舞うHFは９個の後半がカタカナで返って来る。）BTも同じ相手にコマンド送るのに９個の返事が６個しか返らない
                strHFname = ReadHFname()
                ' An empty name gets one more read after Wait(1000) before it is treated as
                ' unreadable.
                If strHFname = "" Then
                    Wait(1000)
                    strHFname = ReadHFname()
                End If
                If strHFname = "(default name)" Then
                    strMessage = "失敗(HF名前未書込)"
                    GoTo err
                ElseIf strHFname = "" Then
                    strMessage = "失敗(HF名前不可読出)"
                    GoTo err
                ElseIf Mid(strHFname, 1, 9) <> "DRARALIN-" AndAlso Mid(strHFname, 1, 3) <> "AL-" Then
                    strMessage = "失敗(HF名前不正？)"
                    GoTo err

                ElseIf strHFname = "AL-EME80WMA" OrElse strHFname = "AL-EMS87W" OrElse _
                    strHFname = "AL-EMS87WNC" OrElse strHFname = "AL-EME83WNC" OrElse _
                    strHFname = "AL-EMS938W" OrElse strHFname = "AL-DRDPM62W" OrElse strHFname = "AL-EME90WNC" OrElse strHFname = "AL-DJDPS72W" OrElse strHFname = "AL-EME80WS" Then       'EMS87でのPairingのLinkkeyString6桁パスワード

                    WriteHFname(strHFname & "-" & txtBTserial.Text)

                End If

                strVersion = sio4.SioSendData("AL~PSR2E", 1000)
                ' "NG" leaves the version empty, which later gives the warning form of the success
                ' message. A reply starting with eight digits is cut to those eight characters.
                If strVersion = "NG" Then
                    strVersion = ""
                ElseIf Regex.IsMatch(strVersion, "^\d{8}") Then
                    strVersion = Mid(strVersion, 1, 8)
                Else
                    strVersion = strVersion
                End If
                ' 番地情報取得
                strEchoBackVersionMessage = sio4.SioSendData("AL~ADDR", 1000)
                ' A valid address reply is 12 characters long. Up to four more reads are made;
                ' each wrong-length reply is kept, in order, in strRx2, strRx3, strRx4 and
                ' strRx10.
                If strEchoBackVersionMessage.Length <> 12 Then
                    strRx2 = strEchoBackVersionMessage
                    Wait(500)
                    strEchoBackVersionMessage = sio4.SioSendData("AL~ADDR", 1000)
                End If
                If strEchoBackVersionMessage.Length <> 12 Then
                    strRx3 = strEchoBackVersionMessage
                    Wait(500)
                    strEchoBackVersionMessage = sio4.SioSendData("AL~ADDR", 1000)
                End If
                If strEchoBackVersionMessage.Length <> 12 Then
                    strRx4 = strEchoBackVersionMessage
                    Wait(500)
                    strEchoBackVersionMessage = sio4.SioSendData("AL~ADDR", 1000)
                End If
                If strEchoBackVersionMessage.Length <> 12 Then
                    strRx10 = strEchoBackVersionMessage
                    Wait(500)
                    strEchoBackVersionMessage = sio4.SioSendData("AL~ADDR", 1000)
                End If

                ' The address must be the fixed prefix in the pattern followed by six hex digits,
                ' unless chkIgnore2442BC is checked.
                If Regex.IsMatch(strEchoBackVersionMessage, "^2442BC[0-9A-Fa-f]{6}$") OrElse chkIgnore2442BC.Checked Then
                    strLogFile = txtBTserialSaveFile.Text
                    strNo = txtBTserial.Text
                    Try
                        If System.IO.File.Exists(strLogFile) Then

                            ' When CheckCsvFile returns True, nothing is appended and the method
                            ' goes straight to cleanup. A new file instead gets the
                            ' strBTfileHeading line first.
                            If CheckCsvFile(strLogFile, strNo, strEchoBackVersionMessage) Then

                                GoTo fin
                            End If

                        Else
                            System.IO.File.AppendAllText(strLogFile, strBTfileHeading & vbCrLf, strLocalEncoding)
                        End If
                        strHFname = ReadHFname()
                        If chkModelNameAndSerialNumber.Checked Then
                            ' The serial text is used as a regular-expression pattern here, so
                            ' characters such as "." match more than themselves.
                            If Regex.IsMatch(strHFname, strNo) Then
                                ' OK
                            Else
                                strMessage = "HF名にシリアル番号が含まれていません"
                                GoTo err
                            End If
                        End If

                        ' The record is name, version, serial, address and date. The escaped slash
                        ' in the format keeps "/" literal whatever the culture's date separator.
                        strInfo = strHFname & "," & strVersion & "," & strNo & "," & strEchoBackVersionMessage & "," & Date.Now.ToString("yyyy\/MM\/dd")
                        System.IO.File.AppendAllText(strLogFile, strInfo, strLocalEncoding)
                        System.IO.File.AppendAllText(strLogFile, vbCrLf, strLocalEncoding)
                        If strVersion = "" Then
                            MessageBox.Show("保存成功(version不明)" & " [" & strInfo & "]", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show("保存成功" & " [" & strInfo & "]", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Catch ex As System.Exception
                        MessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    GoTo fin
                Else
                    strMessage = "失敗(番地確認)"
                    GoTo err
                End If
            Next

            If i = 1 Then
                Exit Do
            Else
                i = 1
                sio4.SioClose()
                If Not chkSIO4baudRate.Checked Then
                    sio4.BAUD_RATE = 115200
                Else
                    sio4.BAUD_RATE = 38400
                End If
            End If
        Loop

err:
        MessageBox.Show(strMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

fin:

        If chkEMS87.Checked Then
            If chkNoAG.Checked Then
            Else
                SendCommand("AL~BTHFUART0")
                sio.SioClose()
            End If
        End If
        sio4.SioClose()
        sio.BAUD_RATE = cmbBaud.SelectedItem
        Timer2.Enabled = blnTimerEnabled   ''Enabled戻し

        EnableOrDisableButton(True)

        ' The serial box is cleared and focused on every exit, ready for the next headset.
        txtBTserial.Text = ""
        txtBTserial.Focus()

    End Sub


    ''' <summary>
    ''' Sends a port reset directly, without the BTDEBUGOFF step the other handlers use, and needs
    ''' the reply "OK".
    ''' </summary>
    Private Sub btnBTportReset_Click(sender As System.Object, e As System.EventArgs) Handles btnBTportReset.Click
        Dim blnTimerEnabled As Boolean

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTPORTRESET", 500)
        If strRx = "OK" Then
            MsgBox("OK")
        Else
            GoTo err
        End If

        GoTo fin

err:
        MsgBox("ERR")

fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

    ''' <summary>
    ''' Sets Enabled on the pairing, VOX, CB, save, channel, reset and port controls together.
    ''' Handlers call it with False before a command sequence and with True at fin.
    ''' </summary>
    Private Sub EnableOrDisableButton(truefalse As Boolean)

        btnBTpairing.Enabled = truefalse
        btnBTcb.Enabled = truefalse
        btnBTstart.Enabled = truefalse
        btnBTvox.Enabled = truefalse
        btnReadVoxThresh.Enabled = truefalse
        btnWriteVoxThresh.Enabled = truefalse
        btnBTserialSave.Enabled = truefalse
        btnBTportReset.Enabled = truefalse
        btnBTserialSaveFile.Enabled = truefalse
        txtBTserial.Enabled = truefalse
        cmbComm1.Enabled = truefalse
        cmbBaud.Enabled = truefalse

        chkEcho.Enabled = truefalse
        chkNoCr.Enabled = truefalse
        chkCrLf.Enabled = truefalse
        chkTailOnly.Enabled = truefalse
        btnBtVoice.Enabled = truefalse
        btnReadChan.Enabled = truefalse
        btnWriteChan.Enabled = truefalse
        btnHSbtClear.Enabled = truefalse
        btnRestart.Enabled = truefalse
        btnRescueEME80.Enabled = truefalse
        btn0822cvc.Enabled = truefalse

    End Sub

    ''' <summary>
    ''' Reads the channel into cmbBTchan. The lower-case "ch" query answers in decimal; if it
    ''' answers "NG", the upper-case "CH" query is used and its answer is read as two hex digits.
    ''' </summary>
    Private Sub btnReadChan_Click(sender As System.Object, e As System.EventArgs) Handles btnReadChan.Click
        Dim blnTimerEnabled As Boolean

        EnableOrDisableButton(False)
        blnTimerEnabled = Timer2.Enabled   ''Enabled情況退避
        If Timer2.Enabled Then
            Timer2.Enabled = False
            Wait(150)
        End If

        strRx = sio.SioSendData("AL~BTDEBUGOFF", 200)
        If strRx <> "OK" Then
            MsgBox("BTDEBUGOFFコマンドに対する応答が不正です")
            GoTo fin
        End If

        strRx = sio.SioSendData("AL~ch", 200)
        If strRx = "NG" Then
            strRx = sio.SioSendData("AL~CH", 200)
            ' For example, "0A" is 10, giving index 9. The pattern only accepts values "00" to
            ' "1F".
            If Regex.IsMatch(strRx, "^[01][0-9A-F]$") Then
                cmbBTchan.SelectedIndex = CInt(Val("&H" & strRx) - 1)
            Else
                GoTo err
            End If
        Else
            ' Decimal replies 1 to 9 or 10 to 39 are accepted, so "12" selects index 11.
            If Regex.IsMatch(strRx, "^[1-9]$") OrElse Regex.IsMatch(strRx, "^[123]\d$") Then
                cmbBTchan.SelectedIndex = CInt(Val(strRx) - 1)
            Else
                GoTo err
            End If
        End If

        GoTo fin
err:
        MsgBox("ERR")
fin:
        Timer2.Enabled = blnTimerEnabled
        EnableOrDisableButton(True)

    End Sub

End Class
