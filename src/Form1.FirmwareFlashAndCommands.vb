' Drives a device over serial ports from the form: loading and flashing firmware images, sending
' typed or preset text commands and showing their replies, picking ports, baud rates and line
' options, and comparing source files across three folders. Flashing runs a fixed sequence on the
' main port: load the image, check the device version, font area, link and model, then switch to
' the flash baud rate and hand over to cpu.FlashMacro. Command sends all go through
' SendCommandSub, which pauses Timer2, closes the shared main port, sends with a timeout and
' writes the reply into txtRes and txtRes2. The cpu image, the sio ports and the response text
' boxes are shared by these handlers, and SetControl(False)/SetControl(True) bracket every long
' operation.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub btnOpenMOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMOT.Click
        Dim Opened_File As String

        Opened_File = SelectOpenFile("mot(*.mot)|*.mot|All Files(*.*)|*.*")
        If Opened_File <> "" Then
            ' Open113 loads the chosen file into the cpu image; btnFlash_Click calls it again with
            ' the list selection before flashing.
            Open113(Opened_File)
        End If
    End Sub

    Private Sub btnFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlash.Click, btnFlashRX_2.Click
        Dim cpuver As String
        Dim addr As Integer
        Dim i As Integer, j As Integer
        Dim pb As ProgressBar
        Dim cpuChange As Boolean = False
        Dim result As Integer

        ' The progress bar matching the tab the button sits on is reused by FlashMacro and hidden
        ' again at the end.
        If TabControl1.SelectedTab.Name = TabPageFirmware.Name Then
            pb = pbar
        ElseIf TabControl1.SelectedTab.Name = TabPageCommand.Name Then
            pb = pbar2
        End If

        SetControl(False)

        txtFlash.Text = ""
        ' The image is reloaded from the combo box selection, so the version, model and font
        ' checks below read the bytes of the file about to be written.
        If Not Open113(cmbMOT113.SelectedItem) Then GoTo FlashGaiyou_Failed

        ' With the front-side flash option on, every device query is skipped and the code goes
        ' straight to the baud switch and FlashMacro.
        If chkFrontFlash.Visible AndAlso chkFrontFlash.Checked Then

        Else

            If Not chkSkipCPUverCheck.Checked Then
                cpuver = sio.SioSendData("AL~VER", 200)
                If cpuver = "" Then GoTo FlashGaiyou_Failed
                ' A device reply equal to the image's version ends the run early with an
                ' information box and nothing is written.
                If cpuver = txtMOTver.Text Then
                    MessageBox.Show("同一バージョンのため書換不要", "CPU", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    GoTo FlashGaiyou_End
                End If
            End If

            'skip font処理
            If Regex.IsMatch(txtMOTmodel.Text, "^DJ-?X100") Then
                If Regex.IsMatch(System.Environment.MachineName, MY_PC) OrElse intAsIf_MY_PC = 1 Then
                    result = MOTfixAreaCompare(1)
                End If

                ' The font area is skipped only if the device already holds the same bytes, so the
                ' first 64 bytes at F80000 are read back and compared.
                If chkSkipFont.Checked Then
                    'フォントエリアの先頭と同一かチェックする
                    cpuver = sio.SioSendData("AL~ROMFFF80000R", 200)
                    For j = 0 To 63
                        ' The reply is hex text with two characters per byte: for j = 3,
                        ' Mid(cpuver, 7, 2) is compared with cpu(&HF80003).
                        If cpu(&HF80000 + j) <> Val("&H" & Mid(cpuver, 1 + j * 2, 2)) Then
                            Exit For
                        End If
                    Next
                    ' A For loop leaves j at 64 only when all 64 bytes matched; an early Exit For
                    ' leaves it smaller, and the font area is then written.
                    If j <> 64 Then
                        chkSkipFont.Checked = False
                        ' cpuChange makes the end block re-tick chkSkipFont, so the user's choice
                        ' survives a run that had to include the font.
                        cpuChange = True
                    End If
                End If

                ' A second check compares the last 4 bytes at FEFFF0 in the same way, so both ends
                ' of the font area must match before it is skipped.
                If chkSkipFont.Checked Then
                    'フォントエリアの最後と一致するか
                    cpuver = sio.SioSendData("AL~ROMFFFEFFF0R", 200)
                    For j = 0 To 3
                        If cpu(&HFEFFF0 + j) <> Val("&H" & Mid(cpuver, 1 + j * 2, 2)) Then
                            Exit For
                        End If
                    Next
                    If j <> 4 Then
                        chkSkipFont.Checked = False
                        cpuChange = True
                    End If
                End If

            End If

            txtFlash.Text = "Uart check"
            ' If the device does not answer "OK" at the current baud rate, the port is reopened at
            ' the flash rate and asked again, since the device may already be running at that
            ' speed.
            If sio.SioSendData("AL", 200) <> "OK" Then
                'タイムアウトしたか、今の速度ではERR
                sio.SioClose()
                Thread.Sleep(100)
                sio.BAUD_RATE = cmbBaudFlash.SelectedItem
                If sio.SioSendData("AL", 200) <> "OK" Then
                    GoTo FlashGaiyou_Failed
                End If
            End If

            If Not chkSkipModel.Checked Then
                If txtMOTmodel.Text = "" Then
                    MsgBox("MODEL NG")
                    GoTo FlashGaiyou_End
                End If

                ' The model reply is compared character by character with the 8 image bytes at
                ' FFFF00; i ends at 8 only on a match.
                cpuver = sio.SioSendData("AL~WHO", 200)
                If cpuver <> "" Then
                    For i = 0 To 7
                        ' A 0 or FF byte ends the stored name: if the reply has the same length at
                        ' that point, i is forced to 8. Example: image "ABC" then 0 with reply
                        ' "ABC" matches at i = 3; reply "ABCD" fails at i = 3 because 0 differs
                        ' from "D".
                        If cpu(&HFFFF00 + i) = &H0 OrElse cpu(&HFFFF00 + i) = &HFF Then
                            If Len(cpuver) = i Then
                                i = 8
                                Exit For
                            End If
                        End If
                        If Len(cpuver) = i Then Exit For
                        If cpu(&HFFFF00 + i) <> Asc(Mid(cpuver, i + 1, 1)) Then Exit For
                    Next
                    ' Some model names are accepted even when the byte compare fails: a DR-BU60D
                    ' image takes an XEDC46 reply, an XEDC46 image takes "DR-BU60D" or any XEDC46
                    ' reply, and an XEDC15 image takes any XEDC15 reply.
                    If i <> 8 Then
                        If txtMOTmodel.Text = "DR-BU60D" Then
                            If Mid(cpuver, 1, 6) = "XEDC46" Then
                                i = 8
                            End If
                        ElseIf Mid(txtMOTmodel.Text, 1, 6) = "XEDC46" Then
                            'if not "DR-BU60D", then return "XEDC46051"
                            'if "XEDC46052" then reutrn "DR-BU60D" + CR
                            '以降のバージョンはDR-BU60Dに戻ったのでOK扱い
                            If cpuver = "DR-BU60D" Then
                                i = 8
                            ElseIf Mid(cpuver, 1, 6) = "XEDC46" Then
                                i = 8
                            End If
                        ElseIf Mid(txtMOTmodel.Text, 1, 6) = "XEDC15" Then
                            '通常通りでOK
                            If Mid(cpuver, 1, 6) = "XEDC15" Then
                                i = 8
                            End If
                        End If
                    End If
                    If i <> 8 Then
                        MsgBox("MODEL NG")
                        GoTo FlashGaiyou_End
                    End If
                End If
            End If
        End If

        ' The port is closed before the baud change so the next open uses the flash rate.
        sio.SioClose()
        Thread.Sleep(100)
        sio.BAUD_RATE = cmbBaudFlash.SelectedItem

        If rdoManual.Checked Then
            ' In manual mode the ten block checkboxes choose the blocks FlashMacro writes.
            For addr = 0 To 9
                cpu.TARGET_BLOCK(addr) = chkBlock(addr).Checked
            Next
        End If

        cpu.ROM_SIZE = 384
        cpu.SKIP_FONT = False
        ' cpuver still holds the last reply stored in it: the WHO reply when the model check ran,
        ' otherwise an earlier version or ROM reply. The compares need exact text, including the
        ' two trailing spaces of "XE3030  ".
        If cpuver = "DJ-DPS15" Then

        ElseIf cpuver = "XE3030  " Then
            cpu.ROM_SIZE = 128
        Else
            cpu.SKIP_FONT = chkSkipFont.Checked
        End If

        'OSを含める場合
        If chkOS.Checked OrElse chkOSinOre.Checked Then
            cpu.INCLUDE_OS = True
        Else
            cpu.INCLUDE_OS = False
        End If

        If Not cpu.FlashMacro(rdoAuto.Checked, txtFlash, pb) Then
            GoTo FlashGaiyou_Failed
        End If

        GoTo FlashGaiyou_End

' The failure path shows the error text and then falls through into the end block, so both paths
' restore the port and the UI.
FlashGaiyou_Failed:
        MsgBox(PrmStrError)

FlashGaiyou_End:
        ' The normal command baud rate is restored and the port closed so later command sends do
        ' not run at the flash rate.
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio.SioClose()
        pb.Visible = False
        If cpuChange Then chkSkipFont.Checked = True

        SetControl(True)
    End Sub

    Private Sub btnVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVer.Click
        SetControl(False)

        txtVer.Text = ""
        ' The version reply goes into the shared strRx; an empty reply counts as an error.
        strRx = sio.SioSendData("AL~VER", 200)
        If strRx <> "" Then
            txtVer.Text = strRx
        Else
            MsgBox("ERR")
        End If
        sio.SioClose()

        SetControl(True)
    End Sub

    Private Sub btnCS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCS.Click
        txtCS2.Text = ""
        ' Both inputs are read as hex through Val("&H" & ...), so an empty box gives 0; the
        ' checksum is shown in hex.
        txtCS2.Text = Hex(cpu.GetCS(Val("&H" & txtCS0.Text), Val("&H" & txtCS1.Text)))
    End Sub

    Private Sub btnCommand_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim index As Integer
        Dim str As String

        'actionするinstanceを決定
        index = Array.IndexOf(btnCommand, sender)

        ' A text box coloured HScolor marks a command for the second port (sio4), which goes
        ' through AccessHFuart.
        If txtCommand(index).BackColor = HScolor Then
            AccessHFuart(txtCommand(index).Text)

        ElseIf Control.ModifierKeys = Keys.Control OrElse Control.ModifierKeys = Keys.Shift Then
            SendCommand(txtCommand(index).Text & "R")
        Else
            str = txtCommand(index).Text
            If chkCommentHead.Checked Then
                ' The head option keeps everything from the first keyword onward. Example: "1:
                ' AL~VER // ver" becomes "AL~VER // ver", and the tail option then gives "AL~VER".
                ' With no keyword the result is "", and SendCommandSub ignores it.
                str = Regex.Match(str, "(AL|MODEM|LINK|MPORT|TIME|SAVE).*").ToString()
            End If
            If chkCommentTail.Checked Then
                If Regex.IsMatch(str, " *//.*") Then
                    str = Regex.Replace(str, " *//.*", "")
                End If
            End If

            txtCmdConfirm.Text = str
            SendCommand(str)
        End If
    End Sub

    ''' <summary>
    ''' txt is ByRef and callers pass a text box's Text property, so VB copies the space-stripped
    ''' text back into that box.
    ''' </summary>
    Private Sub AccessHFuart(ByRef txt As String)
        Dim str As String

        If chkEMS87.Checked Then
            ' When the module routing is enabled, "AL~BTHFUART1" is sent on the main port first,
            ' and the 200 ms wait comes before the second port is used.
            If Not chkNoAG.Checked Then
                SendCommand("AL~BTHFUART1")
                sio.SioClose() '強制的にclose
                Wait(200)
            End If
        End If

        txt = Regex.Replace(txt, " ", "")

        SendCommandSio4(txt)

        ' The second port's reply is saved here because the later SendCommand on the main port
        ' overwrites txtRes with its own reply.
        str = txtRes.Text

        sio4.SioClose() '強制的にclose

        If chkEMS87.Checked AndAlso Not chkNoAG.Checked Then
            'comm moduleを復活
            SendCommand("AL~BTHFUART0")
            sio.SioClose() '強制的にclose
        End If

        ' Both response boxes get the saved second-port reply back after the main-port restore
        ' command.
        txtRes.Text = str
        txtRes2.Text = str
    End Sub

    Private Sub SendCommand(ByVal txt As String)
        SendCommandSub(txt, sio)
    End Sub

    Private Sub SendCommandSio4(ByVal txt As String)
        SendCommandSub(txt, sio4)
    End Sub

    ''' <summary>
    ''' Every command send goes through this routine: it disables the UI, pauses the Timer2 polling,
    ''' sends with a timeout, shows the reply and then restores the port, UI and timer state.
    ''' </summary>
    Private Sub SendCommandSub(ByVal txt As String, ByVal sio_ As serial_io)
        Dim i As Integer
        Dim str As String
        Dim byteData() As Byte = {0, 0}
        Dim timerWasEnabled As Boolean

        If txt = "" Then Return

        SetControl(False)

        timerWasEnabled = Timer2.Enabled '現在の状態を記憶
        ' The running timer is stopped and the main port closed after a 150 ms wait so polling
        ' does not share the line with this send; the timer's prior state is restored at the end.
        If Timer2.Enabled Then 'timer中だったら一旦止める
            Timer2.Enabled = False
            Wait(150)
            sio.SioClose() '強制的にclose
        End If

        If chkTimeout.Checked Then
            ' A custom timeout is read with Val, so non-numeric text gives 0; without the option
            ' the wait is 10000.
            strRx = sio_.SioSendData(txt, CInt(Val(txtTimeout.Text)))
        Else
            strRx = sio_.SioSendData(txt, 10000)
        End If
        ' An empty reply is treated as failure and reported with the port name and command; the
        ' cleanup below still runs.
        If strRx = "" Then
            str = "失敗(" + sio_.COMM + ":" + txt + ")"
            MessageBox.Show(str, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo SendCommandSub_Err
        End If

        'REC LCDのときは2byteずつ返ってくるのでPB変換
        If txt = "AL~LCD" Then
            ' Reply hex pairs become bytes: "8140" has length 4, so (4 + 1) \ 2 = 2 bytes, indices
            ' 0 and 1; an odd length adds one byte for the last lone digit.
            ReDim byteData((Len(strRx) + 1) \ 2 - 1)
            i = 0
            Do While strRx <> ""
                byteData(i) = CByte("&H" & Mid(strRx, 1, 2))
                strRx = Mid(strRx, 3)
                i += 1
            Loop
            ' The bytes are decoded as Shift-JIS text.
            str = Encoding.GetEncoding("sjis").GetString(byteData)
            txtRes.Text = str
            txtRes2.Text = str
        Else
            ' CRLF is first folded to CR, then every CR expanded to CRLF, so both lone CR and CRLF
            ' end up as a single CRLF; a lone LF is left unchanged.
            strRx = strRx.Replace(vbCrLf, vbCr) 'CRLF -> CR
            strRx = strRx.Replace(vbCr, vbCrLf) 'CR -> CRLF
            txtRes.Text = strRx
            txtRes2.Text = strRx
        End If

SendCommandSub_Err:
        ' The port stays open only when the keep-open option is ticked.
        If Not chkPortNoClose.Checked Then
            sio_.SioClose() '強制的にclose
        End If

        SetControl(True)
        Timer2.Enabled = timerWasEnabled '記憶した状態を復元
    End Sub

    Private Sub cmbComm1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbComm1.MouseDown, cmbCom3.MouseDown, cmbCom2.MouseDown, cmbCommBT.MouseDown
        Dim com As String
        Dim cb As ComboBox, str As String

        ' The list is rebuilt from the serial port names on every mouse-down so newly attached
        ' ports appear, and the previous selection is set again by value.
        cb = sender

        str = cb.SelectedItem

        cb.Items.Clear()
        For Each com In My.Computer.Ports.SerialPortNames
            cb.Items.Add(com)
        Next
        cb.SelectedItem = str
    End Sub

    Private Sub cmbCom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComm1.SelectedIndexChanged
        ' Each port combo box is paired with one port object (cmbComm1 with sio, cmbCom2 with
        ' sio2, cmbCom3 with sio3, cmbCommBT with sio4), which is closed before its port name
        ' changes so the next send opens the new port.
        sio.SioClose()
        sio.COMM = cmbComm1.SelectedItem
    End Sub

    Private Sub cmbCom2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCom2.SelectedIndexChanged
        sio2.SioClose()
        sio2.COMM = cmbCom2.SelectedItem
    End Sub

    Private Sub cmbCom3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCom3.SelectedIndexChanged
        sio3.SioClose()
        sio3.COMM = cmbCom3.SelectedItem
    End Sub

    Private Sub cmbCommBT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCommBT.SelectedIndexChanged
        sio4.SioClose()
        sio4.COMM = cmbCommBT.SelectedItem
    End Sub

    Private Sub cmbbaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        sio.BAUD_RATE = cmbBaud.SelectedItem
    End Sub

    Private Sub cmbbaud2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud2.SelectedIndexChanged
        sio2.BAUD_RATE = cmbBaud2.SelectedItem
    End Sub

    Private Sub cmbbaud3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBaud3.SelectedIndexChanged
        sio3.BAUD_RATE = cmbBaud3.SelectedItem
    End Sub

    Private Sub chkEcho_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEcho.CheckedChanged
        sio.ECHO = chkEcho.Checked
    End Sub

    Private Sub chkTailOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTailOnly.CheckedChanged
        sio.TAIL_ONLY = chkTailOnly.Checked
    End Sub

    Private Sub chkCrLf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCrLf.CheckedChanged
        sio.CRLF = chkCrLf.Checked
    End Sub

    Private Sub txtCommand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim index As Integer
        Dim str As String

        'actionするinstanceを決定
        index = Array.IndexOf(txtCommand, sender)

        If Control.ModifierKeys = Keys.Control OrElse Control.ModifierKeys = Keys.Shift Then

        End If

        ' Enter sends this box's own text; here only Ctrl alone (not Shift) gives the raw "R"
        ' form.
        If e.KeyCode = Keys.Enter Then
            If txtCommand(index).BackColor = HScolor Then
                AccessHFuart(txtCommand(index).Text)
                Return
            ElseIf Control.ModifierKeys = Keys.Control Then
                SendCommand(txtCommand(index).Text & "R")
                Return
            End If
            str = txtCommand(index).Text
        ElseIf e.KeyCode = Keys.F1 Then
            str = txtCommand(0).Text
        ElseIf e.KeyCode = Keys.F2 Then
            str = txtCommand(1).Text
        ElseIf e.KeyCode = Keys.F3 Then
            str = txtCommand(2).Text
        ElseIf e.KeyCode = Keys.F4 Then
            str = txtCommand(3).Text
        ElseIf e.KeyCode = Keys.F5 Then
            str = txtCommand(4).Text
        ElseIf e.KeyCode = Keys.F6 Then
            str = txtCommand(5).Text
        ElseIf e.KeyCode = Keys.F7 Then
            str = txtCommand(6).Text
        ElseIf e.KeyCode = Keys.F8 Then
            str = txtCommand(7).Text
        ElseIf e.KeyCode = Keys.F9 Then
            str = txtCommand(8).Text
        ElseIf e.KeyCode = Keys.F10 Then
            str = txtCommand(9).Text
        Else
            Return
        End If

        If chkCommentHead.Checked Then
            str = Regex.Match(str, "(AL|MODEM|LINK|MPORT|TIME|SAVE).*").ToString()
        End If
        If chkCommentTail.Checked Then
            If Regex.IsMatch(str, " *//.*") Then
                str = Regex.Replace(str, " *//.*", "")
            End If
        End If

        txtCmdConfirm.Text = str
        SendCommand(str)
    End Sub

    Private Sub txtSound_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim index As Integer

        'actionするinstanceを決定
        index = Array.IndexOf(txtSound, sender)
        If e.KeyCode = Keys.Enter Then

            ' The box's array position is sent as the voice number, up to 200.
            If index > 200 Then Exit Sub

            SendCommand("AL~VOICE" & index)
        End If
    End Sub

    Private Sub txtSound_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer

        'actionするinstanceを決定
        index = Array.IndexOf(txtSound, sender)

        If index > 200 Then Exit Sub

        SendCommand("AL~VOICE" & index)
    End Sub

    Private Sub rdoAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAuto.CheckedChanged
        Dim i As Integer

        For i = 0 To 9
            ' Block checkboxes and the preset buttons are shown only in manual mode.
            chkBlock(i).Visible = rdoManual.Checked
        Next
        btn512.Visible = rdoManual.Checked
        btn384.Visible = rdoManual.Checked
        btn256.Visible = rdoManual.Checked
    End Sub

    Private Sub rdoManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoManual.CheckedChanged
        '何もしない
    End Sub

    Private Sub btn512_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn512.Click
        Dim i As Integer

        ' Each preset clears all ten blocks and then ticks a range starting at 1, so block 0 is
        ' never ticked by a preset.
        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 9
            chkBlock(i).Checked = True
        Next
    End Sub

    Private Sub btn384_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn384.Click
        Dim i As Integer

        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 7
            chkBlock(i).Checked = True
        Next
    End Sub

    Private Sub btn256_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn256.Click
        Dim i As Integer

        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 5
            chkBlock(i).Checked = True
        Next
    End Sub

    Private Sub txtRes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRes.GotFocus
        Dim str As String

        str = txtRes.Text

        ' Line endings are made uniform with the same two-step CR/CRLF fold as in SendCommandSub
        ' before the text is copied.
        str = str.Replace(vbCrLf, vbCr) 'CRLF -> CR
        str = str.Replace(vbCr, vbCrLf) 'CR -> CRLF

        ' Clipboard.SetText rejects an empty string, so an empty box copies nothing.
        If str = "" Then Return

        Clipboard.SetText(str)

        ' The brief blue flash shows the copy happened.
        txtRes.BackColor = Color.Blue
        Wait(50)
        txtRes.BackColor = SystemColors.Control

        txtRes.Text = str

        ' Focus is moved away so that the next click on txtRes raises GotFocus again and copies
        ' again.
        txtCmd0.Focus()
    End Sub

    Private Sub txtRes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRes.KeyDown
        ' Enter is filtered out because txtCommand_KeyDown would index the command array with -1
        ' for this box; function keys are passed on.
        If e.KeyCode = Keys.Enter Then Return

        txtCommand_KeyDown(sender, e)

    End Sub

    Private Sub chkNoCr_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoCr.CheckedChanged
        sio.NO_CR = chkNoCr.Checked
    End Sub

    ''' <summary>
    ''' Compares one file across three folders (txtFile1, the fixed M80MAIN folder and txtFile2),
    ''' read as Shift-JIS lines. skip 1, 2 or 3 leaves that folder out as if it had 0 lines. Each
    ''' pair adds "=" or "&lt;&gt;@" with the first differing 1-based line.
    ''' </summary>
    Private Function File_Check(ByVal fname As String, ByVal skip As Integer) As String
        Dim i As Long
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim iMaxLine(2) As Integer
        Dim iMinLine As Integer
        Dim strData1() As String, strData2() As String, strData3() As String

        File_Check = ""

        Try

            If skip <> 1 AndAlso File.Exists(txtFile1.Text & "\" & fname) Then
                '指定ファイルが存在するか？
                strData1 = System.IO.File.ReadAllLines(txtFile1.Text & "\" & fname, enc)
                iMaxLine(0) = strData1.Length
            Else
                iMaxLine(0) = 0
            End If

            If skip <> 2 AndAlso File.Exists("d:\al\M80MAIN\" & fname) Then
                '指定ファイルが存在するか？
                strData2 = System.IO.File.ReadAllLines("d:\al\M80MAIN\" & fname, enc)
                iMaxLine(1) = strData2.Length
            Else
                iMaxLine(1) = 0
            End If

            If skip <> 3 AndAlso File.Exists(txtFile2.Text & "\" & fname) Then
                '指定ファイルが存在するか？
                strData3 = System.IO.File.ReadAllLines(txtFile2.Text & "\" & fname, enc)
                iMaxLine(2) = strData3.Length
            Else
                iMaxLine(2) = 0
            End If

            ' With equal line counts a full scan leaves i at the count, giving "="; an early exit
            ' gives i + 1 as the first differing line. Two empty or skipped files count as equal.
            If iMaxLine(0) = iMaxLine(1) Then
                For i = 0 To iMaxLine(0) - 1
                    If strData1(i) <> strData2(i) Then Exit For
                Next
                If i = iMaxLine(0) Then
                    File_Check = File_Check & "S70=M80 / "
                Else
                    File_Check = File_Check & "S70<>M80@" & i + 1 & " / "
                End If
            Else
                ' With unequal counts only the shared prefix is compared; if it matches, the
                ' reported line is one past the shorter file. If either side has 0 lines nothing
                ' is added for the pair.
                iMinLine = iMaxLine(0)
                If iMaxLine(1) < iMinLine Then iMinLine = iMaxLine(1)
                If iMinLine > 0 Then
                    For i = 0 To iMinLine - 1
                        If strData1(i) <> strData2(i) Then Exit For
                    Next
                    File_Check = File_Check & "S70<>M80@" & i + 1 & " / "
                End If
            End If

            If iMaxLine(1) = iMaxLine(2) Then
                For i = 0 To iMaxLine(1) - 1
                    If strData2(i) <> strData3(i) Then Exit For
                Next
                If i = iMaxLine(1) Then
                    File_Check = File_Check & "M80=M60 / "
                Else
                    File_Check = File_Check & "M80<>M60@" & i + 1 & " / "
                End If
            Else
                iMinLine = iMaxLine(1)
                If iMaxLine(2) < iMinLine Then iMinLine = iMaxLine(2)
                If iMinLine > 0 Then
                    For i = 0 To iMinLine - 1
                        If strData2(i) <> strData3(i) Then Exit For
                    Next
                    File_Check = File_Check & "M80<>M60@" & i + 1 & " / "
                End If
            End If

            If iMaxLine(0) = iMaxLine(2) Then
                For i = 0 To iMaxLine(0) - 1
                    If strData1(i) <> strData3(i) Then Exit For
                Next
                If i = iMaxLine(0) Then
                    File_Check = File_Check & "S70=M60 / "
                Else
                    File_Check = File_Check & "S70<>M60@" & i + 1 & " / "
                End If
            Else
                iMinLine = iMaxLine(0)
                If iMaxLine(2) < iMinLine Then iMinLine = iMaxLine(2)
                If iMinLine > 0 Then
                    For i = 0 To iMinLine - 1
                        If strData1(i) <> strData3(i) Then Exit For
                    Next
                    File_Check = File_Check & "S70<>M60@" & i + 1 & " / "
                End If
            End If
            fname = "[" & fname & "] "
            ' The name is padded on the left to 13 characters so the rows line up in txtFC.
            Do While Len(fname) < 13
                fname = " " & fname
            Loop
            ' An empty result means no pair produced any text; all three "=" gives OK; otherwise
            ' the trailing " / " (3 characters) is cut off.
            If File_Check = "" Then
                File_Check = fname & "全部違う"
            ElseIf File_Check = "S70=M80 / M80=M60 / S70=M60 / " Then
                File_Check = fname & "OK"
            Else
                File_Check = fname & Mid(File_Check, 1, Len(File_Check) - 3)
            End If

        Catch ex As Exception
            ' On an exception the row holds the file name and the error text instead of the
            ' compare result.
            File_Check = fname & " : " & Err.Description

        End Try

        Return File_Check
    End Function

    Private Sub btnFC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFC3.Click
        txtFC.Text = ""

        ' One row per file, each checked with File_Check; a nonzero second argument leaves one
        ' folder out for that file.
        txtFC.Text = txtFC.Text & File_Check("ad.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("beep.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("bk.c", 1) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("bt.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("btw.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("dbsct.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("dsp.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("eep2w.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("fl.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("func.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("general.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("init.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("intprg.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("key.c", 3) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("lcd.c", 2) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("lcd_gen.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("lis.c", 3) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("mode.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("pll.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("save.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("setmode.c", 2) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("state.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("timer.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("uart.c", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("uart2.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("ud.c", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("bt.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("def.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("dsp.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("font.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("func.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("init.h", 0) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("lcd_tbl.h", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("proto.h", 0) & vbCrLf

        txtFC.Text = txtFC.Text & File_Check("var.h", 0) & vbCrLf

    End Sub

    Private Sub btnCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCon.Click
        Dim res As Integer

        res = RF014Connect()

        ' A return of 0 is taken as success and swaps which of the connect and disconnect buttons
        ' is enabled.
        If res = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            btnCon.Enabled = True
            btnDis.Enabled = False
        End If
    End Sub

    Private Sub btnDis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDis.Click
        Dim res As Integer

        ' The RF014 mode is set to TxTest before closing, and the buttons swap only when the close
        ' returns 0.
        RF014SetMode(RF014Mode.TxTest)
        res = RF014Close()
        If res = 0 Then
            btnCon.Enabled = True
            btnDis.Enabled = False
        Else
            btnCon.Enabled = False
            btnDis.Enabled = True
        End If
    End Sub

End Class
