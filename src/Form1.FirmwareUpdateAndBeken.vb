' Gives a maintenance form its serial-port tools for the connected radio: regex test buttons,
' reading and writing a short stored name, a combined CPU-then-DSP firmware update, dumping part
' of the loaded CPU image to a file, and two tabs of 127 register editors. Every device exchange
' goes through the shared sio object with SioSendData, and replies land in the shared strRx field
' or a local buffer. Handlers that leave the port open rely on a later SioClose, either their own
' or their caller's. The register handlers index the txtBeken/lblBeken/chkBeken arrays, so
' PutControls must have filled them before any tab button is used.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'DSP48 HFNAMEリセットボタン
    Private Sub btnResetHFnameDSP48_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnResetHFnameDSP48.Click
        ' Returns the name box to read mode. The read button is enabled and highlighted, writing
        ' is blocked, and the text box is locked. The double-click on lblDSP48 does the reverse.
        btnReadHFnameDSP48.Enabled = True
        btnReadHFnameDSP48.BackColor = Color.Yellow
        btnWriteHFnameDSP48.Enabled = False
        btnWriteHFnameDSP48.BackColor = Color.Transparent
        txtDSP48.Enabled = False
    End Sub

    '正規表現テストボタン
    Private Sub btnRegExTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRegExTest.Click
        ' An empty box gets a sample value, so the test always has input.
        If txtHFname.Text = "" Then txtHFname.Text = "AL-EME80WMA-M000401"
        ' The outer pattern needs one of three model strings, then "-M" and exactly six digits.
        ' The inner pattern also needs the first digit to be 0. Example: "...-M000401" passes
        ' both, becomes "...-M100401" and shows OK1. Because the three models never contain "-M0",
        ' Replace only touches the one before the digits.
        If System.Text.RegularExpressions.Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W)-M\d{6}$") Then
            If System.Text.RegularExpressions.Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W)-M0\d{5}$") Then
                txtHFname.Text = System.Text.RegularExpressions.Regex.Replace(txtHFname.Text, "-M0", "-M1")
                MsgBox("OK1")
            Else
                MsgBox("OK2")
            End If
        Else
            MsgBox("NG")
        End If
    End Sub

    '正規表現 判定と抽出ボタン
    Private Sub btnRegExJudgeAndExtract_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRegExJudgeAndExtract.Click
        If System.Text.RegularExpressions.Regex.IsMatch(txtRegExPlain.Text, txtRegExPattern.Text) Then
            ' Match returns only the first match, so later matches in the plain text are not
            ' shown.
            txtRegExResult.Text = System.Text.RegularExpressions.Regex.Match(txtRegExPlain.Text, txtRegExPattern.Text).Value
        Else
            MsgBox("NG")
        End If
    End Sub

    '正規表現 判定と置換ボタン
    Private Sub btnRegExJudgeAndRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRegExJudgeAndRemove.Click
        If System.Text.RegularExpressions.Regex.IsMatch(txtRegExPlain.Text, txtRegExPattern.Text) Then
            ' Replace rewrites every match. The replacement text may use .NET substitutions such
            ' as $1.
            txtRegExResult.Text = System.Text.RegularExpressions.Regex.Replace(txtRegExPlain.Text, txtRegExPattern.Text, txtRegExReplace.Text)
        Else
            MsgBox("NG")
        End If
    End Sub

    'DSPラベル左ダブルクリック
    Private Sub lblDSPeraseOnly_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDSPeraseOnly.DoubleClick
        ' The equality test needs exactly Ctrl+Shift held. Adding Alt, or holding only one of the
        ' two keys, does nothing.
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            btnDSPwrite.Enabled = True
            chkDSPeraseOnly.Enabled = True
        End If
    End Sub

    'DSP書換えファイルのバージョン参照のラベルをダブルクリック時の処理
    Private Sub lblDSP48_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDSP48.DoubleClick
        ' Switches to write mode: the text box is editable, reading is blocked, and the write
        ' button is highlighted.
        txtDSP48.Enabled = True
        btnReadHFnameDSP48.Enabled = False
        btnReadHFnameDSP48.BackColor = Color.Transparent
        btnWriteHFnameDSP48.Enabled = True
        btnWriteHFnameDSP48.BackColor = Color.Yellow
    End Sub

    'WFMテスト周波数のラベルをダブルクリック時の処理
    Private Sub lblTestFreqWFM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTestFreqWFM.DoubleClick
        ' Uses the same exact Ctrl+Shift chord to unlock the test frequency box.
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            txtTestFreqWFM.Enabled = True
        End If
    End Sub

#Region "M6240-W,M62111-W,M62113-MS60"
    'M6240-W,M62111-W,M62113-MS60HFNAME書き込みボタンクリック時の処理
    Private Sub btnWriteHFnameM62S72W_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnWriteHFnameM62S72W.Click
        ' Only the first 31 characters are sent. A nonzero return means failure. The port is
        ' closed here because WriteHFnameM62S72W leaves it open.
        If WriteHFnameM62S72W(Mid(txtHFnameM62S72W.Text, 1, 31)) Then
            MsgBox("ERR")
        Else
            MsgBox("OK")
        End If
        sio.SioClose()
    End Sub
    ''' <summary>
    ''' Encodes the name as hex ASCII, pads it and sends it with a 1000 ms timeout. Returns 0 only
    ''' when the reply is exactly "OK", and 1 otherwise.
    ''' </summary>
    Private Function WriteHFnameM62S72W(ByVal strName As String) As Integer
        Dim i As Integer
        Dim strHex As String = ""

        While (strName <> "")
            i = Asc(Mid(strName, 1, 1))
            ' Only printable ASCII 32–126 is allowed. Any other character returns 1 before
            ' anything is sent. An empty name skips the loop and sends the command with no data.
            If (i >= 32) AndAlso (i < 127) Then
                ' For codes 32–126, Hex always yields two digits, so each character adds one byte
                ' pair. Example: "AB" becomes "4142".
                strHex = strHex & Hex(i)
                strName = Mid(strName, 2)
            Else
                Return 1
            End If
        End While

        ' Pads to a multiple of 4 hex digits. Example: "ABC" = "414243" becomes "41424300", adding
        ' one zero byte.
        While (strHex.Length Mod 4) <> 0
            strHex += "0"
        End While

        ' strRx is the form-wide reply field, shared with the other serial handlers in this file.
        strRx = sio.SioSendData("AL~PSW2D," & strHex, 1000)

        If String.IsNullOrEmpty(strRx) Then
            Return 1
        ElseIf strRx = "OK" Then
        Else
            Return 1
        End If

        Return 0 'OK
    End Function

    'PSR2-W,M62113-MS60HFNAME読み出しボタンクリック時の処理
    Private Sub btnReadHFnameM62W_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReadHFnameM62S72W.Click
        ' An empty result means no reply arrived. An "NG" reply still shows text ("(default
        ' name)"), so it is not reported as a failure.
        txtHFnameM62S72W.Text = ReadHFnameM62S72W()
        If txtHFnameM62S72W.Text = "" Then
            MessageBox.Show("失敗", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    'PSR2-W,M62113-MS60HFNAME読み出しファンクション
    Private Function ReadHFnameM62S72W() As String
        Dim strTemp As String
        Dim strHex As String = ""

        strRx = sio.SioSendData("AL~PSR2D", 1000)

        ' On no reply, strHex stays empty, and the caller treats that as failure.
        If String.IsNullOrEmpty(strRx) Then  'エラー
        ElseIf strRx = "NG" Then
            strHex = "(default name)"
        Else
            ' Keeps at most 64 hex digits, which is 32 bytes, and decodes them two at a time.
            strRx = Mid(strRx, 1, 64)
            While strRx <> ""
                strTemp = Mid(strRx, 1, 2)
                ' Bytes outside 32–126 are dropped instead of ending the string. This also strips
                ' the 00 padding added on write. Example: "41424300" reads back as "ABC".
                If ((Val("&H" & strTemp) >= 32) AndAlso (Val("&H" & strTemp) < 127)) Then
                    strHex = strHex & Chr(CInt(Val("&H" & strTemp)))
                End If
                strRx = Mid(strRx, 3)
            End While
        End If
        ' Unlike the write path, reading closes the port itself.
        sio.SioClose()
        Return strHex

    End Function

    'PSR2-W,M62113-MS60HFNAME消去ボタンクリック時の処理
    Private Sub btnClearHFnameM62W_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearHFnameM62S72W.Click
        ' Only clears the text box; nothing is sent to the device.
        txtHFnameM62S72W.Text = ""
    End Sub
#End Region

#Region "CPUとDSPの書換え"

    'CPUとDSPの書き換え
    Private Sub btnCPUandDSPupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCPUandDSPupdate.Click

        ' Flow: check the DSP version, check the CPU version, verify the font area and model
        ' against the image, enter boot mode, flash the CPU, then write the DSP through the DSP
        ' write button's handler. Every abort jumps to PENDING, which restores the baud rate,
        ' closes the port and re-enables controls.
        Dim i As Integer, k As Integer
        Dim PG As ProgressBar
        Dim strBuf As String, strVer As String
        ' True means the DSP still needs writing. It is cleared only when the full version
        ' matches.
        Dim boIsDSPDiffScreen As Boolean = True
        'CPUソフト書き換え開始前のデフォルト値
        Dim boIsCPUDiffScreen As Boolean = True
        ' Set when this run unchecks skip-font, so PENDING can check it again.
        Dim skipFontCleared As Boolean

        lblUpdateTime.Text = ""
        ' The start time is used for the elapsed-seconds label after both stages.
        CpuAndDspStartTime = Date.Now

        PG = pbar
        ' Controls stay disabled until PENDING calls SetControl(True), which every exit path
        ' reaches.
        SetControl(False)

        ' A valid reply starts with "vr" followed by the version text.
        strBuf = sio.SioSendData("AL~DSPTHRUvr", 500)
        If strBuf = "" Then 'エラー
            GoTo PENDING
        ElseIf strBuf = "  SLEEP" Then
            MessageBox.Show("本体の電源が入っているか確認してください", "DJ-X100", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo PENDING
        ElseIf Mid(strBuf, 1, 2) = "vr" Then
            strVer = strEmbeddedDSP
            ' The device text is used as the regex pattern against strEmbeddedDSP. Nine characters
            ' matching means the same version, so the DSP is skipped. Only the first six matching
            ' means the same type but a different version, so the DSP is written. Neither match
            ' aborts.
            If System.Text.RegularExpressions.Regex.IsMatch(strVer, Mid(strBuf, 3, 9)) Then
                boIsDSPDiffScreen = False
            ElseIf System.Text.RegularExpressions.Regex.IsMatch(strVer, Mid(strBuf, 3, 6)) Then
            Else
                MessageBox.Show("DSPの種類が異なるので確認してください", "DSP", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo PENDING
            End If
        Else
            MessageBox.Show("DSPのバージョンが確認できません", "DSP", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo PENDING
        End If

        ' An empty reply still flashes the CPU, but skips the model and font checks below. A reply
        ' equal to txtMOTver skips the CPU and jumps to DspProc.
        strBuf = sio.SioSendData("AL~VER", 200)

        If strBuf = "" Then
            lblUpdateProgress.Text = "CPU書換開始"
        ElseIf strBuf = txtMOTver.Text Then
            boIsCPUDiffScreen = False
            GoTo DspProc
        Else
            lblUpdateProgress.Text = "CPU書換開始"
            skipFontCleared = False

            txtFlash.Text = ""

            ' The font-area comparison runs only for images whose model text matches this pattern.
            If System.Text.RegularExpressions.Regex.IsMatch(txtMOTmodel.Text, "^DJ-?X100") Then
                ' Or is not short-circuiting, so both operands are evaluated before
                ' MOTfixAreaCompare runs.
                If System.Text.RegularExpressions.Regex.IsMatch(System.Environment.MachineName, MY_PC) Or intAsIf_MY_PC = 1 Then
                    i = MOTfixAreaCompare(1)
                End If

                If chkSkipFont.Checked Then
                    ' Reads 64 bytes from the device as hex pairs and compares them with the same
                    ' addresses in the cpu image.
                    strBuf = sio.SioSendData("AL~ROMFFF80000R", 200)
                    ' All 64 bytes at F80000 must equal the device's ROM read-back for k to reach
                    ' 64. Any difference clears skip-font so the fonts get written. skipFontCleared makes
                    ' PENDING tick the box again afterwards.
                    For k = 0 To 63
                        If cpu(&HF80000 + k) <> Val("&H" & Mid(strBuf, 1 + k * 2, 2)) Then Exit For
                    Next
                    If k <> 64 Then
                        chkSkipFont.Checked = False
                        skipFontCleared = True
                    End If
                End If

                ' Runs only if the first comparison kept skip-font checked. It compares 4 more
                ' bytes, and k reaches 4 only if all of them are equal.
                If chkSkipFont.Checked Then
                    strBuf = sio.SioSendData("AL~ROMFFFEFFF0R", 200)
                    For k = 0 To 3
                        If cpu(&HFEFFF0 + k) <> Val("&H" & Mid(strBuf, 1 + k * 2, 2)) Then Exit For
                    Next
                    If k <> 4 Then
                        chkSkipFont.Checked = False
                        skipFontCleared = True
                    End If
                End If
            End If

            ' chkSkipModel bypasses both the model text check and the device identity check.
            If Not chkSkipModel.Checked Then
                If txtMOTmodel.Text = "" Then
                    MsgBox("MODEL NG")
                    GoTo PENDING
                End If

                strBuf = sio.SioSendData("AL~WHO", 200)

                If System.Text.RegularExpressions.Regex.IsMatch(strBuf, "^DJ-?X100") Then
                    For k = 0 To 7
                        ' Accepts when the image's name ends (0 or FF) exactly where the device
                        ' reply ends. Example: reply "ABC" with image bytes 'A','B','C',00 accepts
                        ' at k=3. Forcing k to 8 makes the test at 252 pass.
                        If (cpu(&HFFFF00 + k) = 0 OrElse cpu(&HFFFF00 + k) = &HFF) AndAlso Len(strBuf) = k Then
                            k = 8
                            Exit For
                        End If
                        ' A reply shorter than the image name, or any differing byte, leaves k
                        ' below 8 and rejects the file. If all 8 bytes match, the loop also ends
                        ' with k=8.
                        If Len(strBuf) = k OrElse cpu(&HFFFF00 + k) <> Asc(Mid(strBuf, k + 1, 1)) Then
                            Exit For
                        End If
                    Next k

                    If k = 8 Then
                        'ok
                    Else
                        MessageBox.Show("DJ-X100のファイルを選択してください", "CPU", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        GoTo PENDING
                    End If
                Else
                    MessageBox.Show("DJ-X100を接続してください", "CPU", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    GoTo PENDING
                End If
            End If
        End If

        'CPU BOOT MODE
        Wait(200)

        ' Up to 10 tries, with the pause growing from 500 ms to 1400 ms.
        For k = 0 To 9
            strBuf = sio.SioSendData("AL~DJ-X100", 200)
            If strBuf = "OK" Then Exit For
            Wait(500 + k * 100)
        Next

        Wait(500)

        ' Continues the same counter, so both commands share one budget of 10 attempts. Example:
        ' if the first loop succeeded at k=3, this loop has 7 tries left. If the first loop used
        ' all 10, this loop does not run.
        For k = k To 9
            strBuf = sio.SioSendData("AL~F3FF00WA5", 200)
            If strBuf = "OK" Then Exit For
            Wait(500 + k * 100)
        Next

        Wait(500)

        ' The port is closed and then paused before the baud rate changes to the flash rate.
        ' PENDING switches back to the cmbBaud rate.
        sio.SioClose()
        System.Threading.Thread.Sleep(100)
        sio.BAUD_RATE = cmbBaudFlash.SelectedItem

        ' In manual mode, blocks 0–9 come from the checkboxes. Otherwise TARGET_BLOCK is left as
        ' it was.
        If rdoManual.Checked = True Then
            For i = 0 To 9
                cpu.TARGET_BLOCK(i) = chkBlock(i).Checked
            Next
        End If

        cpu.ROM_SIZE = 384
        cpu.SKIP_FONT = chkSkipFont.Checked

        ' Either OS checkbox includes the OS.
        If chkOS.Checked OrElse chkOSinOre.Checked Then
            cpu.INCLUDE_OS = True
        Else
            cpu.INCLUDE_OS = False
        End If


        ' FlashMacro gets the auto flag, the log box and the progress bar. A False result aborts
        ' to PENDING.
        If Not cpu.FlashMacro(rdoAuto.Checked, txtFlash, PG) Then
            MessageBox.Show("CPUの書き換えに失敗しました", "CPU", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo PENDING
        End If

        '_______Convert DSP Update

        If boIsDSPDiffScreen Then
            ' The 5 s wait happens only after a CPU flash, and only if a DSP write follows.
            lblUpdateProgress.Text = "再起動待ち"
            Wait(5000)
        End If

' Reached by falling through after the CPU flash, or by the jump when the CPU version already
' matched.
DspProc:
        If boIsDSPDiffScreen Then
            lblUpdateProgress.Text = "DSP書換開始"

            ' Entering DSP write mode requires an exact "OK" within 2 s.
            strBuf = sio.SioSendData("AL~THRU0", 2000)

            If strBuf <> "OK" Then
                MessageBox.Show("DSPの書換モードに移行できませんでした", "DSP", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo PENDING
            End If

            Wait(1000)

            ' Calls the DSP write button's handler directly; its outcome is not checked here.
            btnDSPwrite_Click(btnDSPwrite, New System.EventArgs())

        End If



        ''________All Finish

        lblUpdateProgress.Text = ""
        ' Elapsed time is rounded to whole seconds by the "f0" format.
        lblUpdateTime.Text = (Date.Now - CpuAndDspStartTime).TotalSeconds.ToString("f0") + "秒"

        ' The two flags pick one of four summaries. The CPU flag stays True even when the version
        ' reply was empty.
        If (boIsCPUDiffScreen = True) AndAlso (boIsDSPDiffScreen = True) Then

            MessageBox.Show("CPUを書き換えました" + vbCrLf + vbCrLf + "DSPも書き換えました", "DJ-X100", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf boIsCPUDiffScreen AndAlso Not boIsDSPDiffScreen Then
            MessageBox.Show("CPUのみ書き換えました" + vbCrLf + vbCrLf + "DSPは既に指定バージョンになっているため書き換え不要です", "CPU", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not boIsCPUDiffScreen AndAlso boIsDSPDiffScreen Then
            MessageBox.Show("DSPのみ書き換えました" + vbCrLf + vbCrLf + "CPUは既に指定バージョンになっているため書き換え不要です", "DSP", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not boIsCPUDiffScreen AndAlso Not boIsDSPDiffScreen Then
            MessageBox.Show("CPUもDSPも既に指定バージョンになっているため書き換え不要です", "DJ-X100", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' Reached only on the normal path, since aborts jump past it.
        txtDSP.Visible = False

' The common exit for both success and every abort.
PENDING:
        lblUpdateProgress.Text = ""
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio.SioClose()


        PG.Visible = False
        ' Restores the user's skip-font choice if this run cleared it.
        If skipFontCleared Then chkSkipFont.Checked = True

        SetControl(True)

    End Sub


    ''' <summary>
    ''' Only toggles the controls off and back on, with no device traffic.
    ''' </summary>
    Private Sub btnDmy1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDmy1.Click

        SetControl(False)

        SetControl(True)

    End Sub

    Private Sub getOTP()
    End Sub

    Private Sub btnDmy2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDmy2.Click

        SetControl(False)

        SetControl(True)

    End Sub

    Private Sub setOTP()
    End Sub

#End Region

#Region "BINファイル書き出し"
    ''' <summary>
    ''' Writes the image under a fixed folder, named from the model, version and comment boxes.
    ''' FileMode.Create overwrites any existing file of the same name.
    ''' </summary>
    Private Sub btnMOTtoBin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMOTtoBin.Click
        Dim strFname As String
        Dim i As Long
        Dim bw As BinaryWriter

        strFname = "D:\al\" + txtMOTmodel.Text + "_" + txtMOTver.Text + "(" + txtMOTcomment.Text + ").bin"

        bw = New BinaryWriter(New FileStream(strFname, FileMode.Create))

        'for J32
        For i = &HDF0000 To &HFFFFFF
            ' One Write for each address from DF0000 to FFFFFF inclusive, which is 0x210000
            ' (2,162,688) entries.
            bw.Write(cpu(i))
        Next

        ' Closing the BinaryWriter also closes its FileStream.
        bw.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Builds 127 sets of controls, one per register 0–126, on the two register tabs. This must run
    ''' before any tab handler, because they index these arrays.
    ''' </summary>
    Private Sub PutControls()
        Dim i As Integer

        ' Lays the controls out in a grid of 8 columns with a 130 px column pitch and 40 px row
        ' pitch. Example: i=9 is column 1, row 1, so its label sits at x=150, y=55 and its box at
        ' y=70.
        For i = 0 To 126

            txtBeken1(i) = New TextBox
            lblBeken1(i) = New Label
            txtBeken2(i) = New TextBox
            lblBeken2(i) = New Label
            chkBeken2(i) = New CheckBox

            With lblBeken1(i)
                .Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                ' Example: register 9 is labelled "9(REG_09)".
                .Text = i & "(REG_" & i.ToString("X2") & ")"
                .Size = New System.Drawing.Size(120, 20)
                .Location = New System.Drawing.Point(20 + (.Size.Width + 10) * (i Mod 8), 15 + (i \ 8) * 40)
                .TabStop = False
            End With
            With txtBeken1(i)
                .Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                .Size = New System.Drawing.Size(120, 20)
                .Text = ""
                .Location = New System.Drawing.Point(20 + (.Size.Width + 10) * (i Mod 8), 30 + (i \ 8) * 40)
                .TabStop = False
            End With

            With chkBeken2(i)
                .Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                .Text = i
                .Size = New System.Drawing.Size(20, 20)
                ' On tab 2, the checkbox sits at the column's left edge and the label is shifted
                ' 20 px right to make room for it.
                .Location = New System.Drawing.Point(20 + 130 * (i Mod 8), 12 + (i \ 8) * 40)
                .TabStop = False
                ' All start checked, so tab 2 writes every non-empty register until the user
                ' unchecks some.
                .Checked = True
            End With

            With lblBeken2(i)
                .Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                .Text = i & "(REG_" & i.ToString("X2") & ")"
                .Size = New System.Drawing.Size(100, 20)
                .Location = New System.Drawing.Point(40 + 130 * (i Mod 8), 15 + (i \ 8) * 40)
                .TabStop = False
            End With
            With txtBeken2(i)
                .Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                .Size = New System.Drawing.Size(120, 20)
                .Text = ""
                .Location = New System.Drawing.Point(20 + (.Size.Width + 10) * (i Mod 8), 30 + (i \ 8) * 40)
                .TabStop = False
            End With

            TabPageBeken.Controls.Add(txtBeken1(i))
            TabPageBeken.Controls.Add(lblBeken1(i))
            TabPageBeken2.Controls.Add(txtBeken2(i))
            TabPageBeken2.Controls.Add(lblBeken2(i))
            TabPageBeken2.Controls.Add(chkBeken2(i))

        Next

    End Sub

    'BK1tab:Tabpageの一括読み出しボタン
    Private Sub btnBKtabRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK1tabRead.Click, btnBK2tabRead.Click
        ' The sender's name picks the tab. Both tabs' buttons are disabled during the transfer.
        Dim cmd As String
        Dim i As Integer
        Dim value As Integer
        Dim strTemp As String
        Dim chk As CheckBox, data() As TextBox, lbl() As Label

        If eventSender.name = btnBK1tabRead.Name Then
            chk = chkBK1tabBinary
            data = txtBeken1
            lbl = lblBeken1
        Else
            chk = chkBK2tabBinary
            data = txtBeken2
            lbl = lblBeken2
        End If

        btnBK1tabRead.Enabled = False
        btnBK1tabWrite.Enabled = False
        chkBK1tabBinary.Enabled = False
        btnBK2tabRead.Enabled = False
        btnBK2tabWrite.Enabled = False
        chkBK2tabBinary.Enabled = False

        ' A bulk read is tried first. "NG" falls back to 127 single reads. An empty reply changes
        ' nothing. Only a 512-character reply (128 four-digit fields, of which the first 127 are
        ' used) fills the boxes, and any other length is ignored.
        cmd = "AL~REGALL3"
        strRx = sio.SioSendData(cmd, 500)

        If strRx = "NG" Then
            For i = 0 To 126
                lbl(i).BackColor = Color.Aqua
                cmd = "AL~REG" & i & "R"
                strRx = sio.SioSendData(cmd, 200)
                If strRx = "" Then 'エラー
                    ' Stops at the first empty reply, so later boxes keep their old text.
                    Exit For
                ElseIf chk.Checked Then
                    ' Binary view pads to 16 digits. Example: "00A5" is 165, which gives
                    ' "10100101" and then "0000000010100101". Longer strings keep their low 16
                    ' bits.
                    value = Val("&H" & strRx)
                    strTemp = Convert.ToString(value, 2)
                    If strTemp.Length >= 16 Then
                        strTemp = Strings.Right(strTemp, 16)
                    Else
                        strTemp = "000000000000000" & strTemp
                        strTemp = Strings.Right(strTemp, 16)
                    End If
                    data(i).Text = strTemp
                Else
                    data(i).Text = strRx
                End If
            Next
        ElseIf strRx = "" Then 'エラー
        ElseIf strRx.Length = 512 Then
            For i = 0 To 126
                lbl(i).BackColor = Color.Aqua
            Next
            If chk.Checked Then
                For i = 0 To 126
                    ' Register i occupies characters i*4+1 to i*4+4. Example: register 2 is
                    ' characters 9–12.
                    value = Val("&H" & Mid(strRx, i * 4 + 1, 4))
                    strTemp = Convert.ToString(value, 2)
                    If strTemp.Length >= 16 Then
                        strTemp = Strings.Right(strTemp, 16)
                    Else
                        strTemp = "000000000000000" & strTemp
                        strTemp = Strings.Right(strTemp, 16)
                    End If
                    data(i).Text = strTemp
                Next
            Else
                For i = 0 To 126
                    data(i).Text = Mid(strRx, i * 4 + 1, 4)
                Next
            End If
        End If

        Wait(200)

        ' Clears the highlights set during the transfer, then re-enables both tabs.
        For i = 0 To 126
            lbl(i).BackColor = Color.Transparent
        Next

        btnBK1tabRead.Enabled = True
        btnBK1tabWrite.Enabled = True
        chkBK1tabBinary.Enabled = True
        btnBK2tabRead.Enabled = True
        btnBK2tabWrite.Enabled = True
        chkBK2tabBinary.Enabled = True
    End Sub

    'BK1tab:Tabpageの2進、16進拡張チェックボックス
    Private Sub chkBekenTabBin_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBK1tabBinary.CheckedChanged, chkBK2tabBinary.CheckedChanged
        ' Converts the shown values in place whenever the checkbox flips. Empty boxes are skipped.
        Dim i As Integer, value As Integer
        Dim str As String
        Dim chk As CheckBox, data() As TextBox

        If eventSender.name = chkBK1tabBinary.Name Then
            chk = chkBK1tabBinary
            data = txtBeken1
        Else
            chk = chkBK2tabBinary
            data = txtBeken2
        End If

        For i = 0 To 126
            If data(i).Text <> "" Then
                If chk.Checked Then
                    value = Val("&H" & data(i).Text)
                    str = Convert.ToString(value, 2)
                    If str.Length >= 16 Then
                        str = Strings.Right(str, 16)
                    Else
                        str = "000000000000000" & str
                        str = Strings.Right(str, 16)
                    End If
                    data(i).Text = str
                Else
                    ' Parses base 2 and prints uppercase hex padded to 4. Example:
                    ' "0000000010100101" becomes "A5", then "00A5".
                    data(i).Text = UCase(Convert.ToString(Convert.ToInt32(data(i).Text, 2), 16))
                    If data(i).Text.Length < 4 Then
                        data(i).Text = "000" & data(i).Text
                        data(i).Text = Strings.Right(data(i).Text, 4)
                    End If
                End If
            End If
        Next
    End Sub

    'BK1tab:Tabpageの一括書込みボタン
    Private Sub btnBKtabWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK1tabWrite.Click, btnBK2tabWrite.Click
        ' Tab 1 writes every non-empty box from register 1 up (p=1 skips register 0). Tab 2 starts
        ' at 0 and writes only registers whose checkbox is set.
        Dim i As Integer, cmd As String
        Dim data() As TextBox, chk As CheckBox, write As String, lbl() As Label
        Dim writeThisReg As Boolean = False
        Dim p As Integer

        If eventSender.name = btnBK1tabWrite.Name Then
            writeThisReg = True
            chk = chkBK1tabBinary
            data = txtBeken1
            lbl = lblBeken1
            p = 1
        Else
            chk = chkBK2tabBinary
            data = txtBeken2
            lbl = lblBeken2
            p = 0
        End If

        btnBK1tabRead.Enabled = False
        btnBK1tabWrite.Enabled = False
        chkBK1tabBinary.Enabled = False
        btnBK2tabRead.Enabled = False
        btnBK2tabWrite.Enabled = False
        chkBK2tabBinary.Enabled = False

        For i = p To 126
            If eventSender.name = btnBK2tabWrite.Name Then
                writeThisReg = chkBeken2(i).Checked
            End If

            If data(i).Text <> "" AndAlso writeThisReg Then
                lbl(i).BackColor = Color.Aqua
                If chk.Checked Then
                    ' Binary text is converted back to 4-digit uppercase hex before sending.
                    write = UCase(Convert.ToString(Convert.ToInt32(data(i).Text, 2), 16))
                    If write.Length < 4 Then
                        write = "000" & write
                        write = Strings.Right(write, 4)
                    End If
                Else
                    write = data(i).Text
                End If
                ' Example: register 10 holding 00A5 sends "AL~REG10W00A5"; the index is decimal
                ' and the value is hex.
                cmd = "AL~REG" & i & "W" & write
                strRx = sio.SioSendData(cmd, 200)
                ' Stops at the first reply other than "OK", leaving later registers unwritten.
                If strRx <> "OK" Then
                    MsgBox("REG_" & i.ToString("X2") & " : NG")
                    Exit For
                End If
            End If
        Next

        Wait(200)

        For i = 0 To 126
            lbl(i).BackColor = Color.Transparent
        Next

        btnBK1tabRead.Enabled = True
        btnBK1tabWrite.Enabled = True
        chkBK1tabBinary.Enabled = True
        btnBK2tabRead.Enabled = True
        btnBK2tabWrite.Enabled = True
        chkBK2tabBinary.Enabled = True

    End Sub

    'BK1tab:Tabpageの一括コピーボタン
    Private Sub btnBKtabCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK1tabCopy.Click, btnBK2tabCopy.Click
        ' Copies all 127 values of the chosen tab to the clipboard as text, one CRLF-ended line
        ' per register.
        Dim i_wk As Integer
        Dim strClip As String
        Dim TxtKun() As TextBox, lblKun() As Label

        If eventSender.name = btnBK1tabCopy.Name Then
            TxtKun = txtBeken1
            lblKun = lblBeken1
        Else
            TxtKun = txtBeken2
            lblKun = lblBeken2
        End If

        btnBK1tabRead.Enabled = False
        btnBK1tabWrite.Enabled = False
        chkBK1tabBinary.Enabled = False
        btnBK2tabRead.Enabled = False
        btnBK2tabWrite.Enabled = False
        chkBK2tabBinary.Enabled = False

        strClip = ""
        For i_wk = 0 To 126
            lblKun(i_wk).BackColor = Color.Aqua
            ' Example line for register 9: "  9(REG_09):" followed by the box text. The index is
            ' padded to 3 characters and the hex to 2 digits.
            strClip = strClip + i_wk.ToString().PadLeft(3) + "(REG_" & Hex(i_wk).PadLeft(2, "0"c) + "):" + TxtKun(i_wk).Text + vbCrLf
        Next
        Clipboard.SetText(strClip)

        For i_wk = 0 To 126
            lblKun(i_wk).BackColor = Color.Transparent
        Next

        btnBK1tabRead.Enabled = True
        btnBK1tabWrite.Enabled = True
        chkBK1tabBinary.Enabled = True
        btnBK2tabRead.Enabled = True
        btnBK2tabWrite.Enabled = True
        chkBK2tabBinary.Enabled = True

    End Sub

    'BK1tab:Tabpageの一括クリアボタン
    Private Sub btnBKtabClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK1tabClear.Click, btnBK2tabClear.Click
        ' Empties only the chosen tab's boxes; the device is untouched.
        Dim i As Integer
        Dim data() As TextBox

        If eventSender.name = btnBK1tabClear.Name Then
            data = txtBeken1
        Else
            data = txtBeken2
        End If

        For i = 0 To 126
            data(i).Text = ""
        Next
    End Sub

    'BK2tab:全チェックボタン
    Private Sub btnBK2checkOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK2checkOn.Click
        ' Checking a box affects only which registers the tab-2 write sends.
        Dim i As Integer
        For i = 0 To 126
            chkBeken2(i).Checked = True
        Next
    End Sub

    'BK2tab:全チェック解除ボタン
    Private Sub btnBK2checkOff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBK2checkOff.Click
        ' With every box unchecked, the tab-2 write sends nothing.
        Dim i As Integer
        For i = 0 To 126
            chkBeken2(i).Checked = False
        Next
    End Sub

End Class
