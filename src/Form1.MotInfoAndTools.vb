' Reads identification strings out of a loaded firmware image and fills the form with them, talks
' to a connected unit over the `sio` serial link, and offers a few converters. The serial tools
' are the test mode, restart, version and serial queries, the combined sound-and-firmware update,
' CSV command scripts, and a range-adjust loop that drives the RF014 SDK. The converters turn a
' 128x64 BMP into binary byte literals and turn typed hex into a CRC-terminated, PN9-whitened
' frame. Serial handlers share the form fields `strRx`, `st` and `deviceHandle`, and each path
' ends with `sio.SioClose()`.
Imports System.ComponentModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading.Thread
Imports System.IO
Imports System.Linq

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Caption for the error message boxes raised by `OpenCsvAndComm`.
    ''' </summary>
    Private Const PrmStrError As String = "ERROR"

    ''' <summary>
    ''' Every string field here is read the same way: at most 16 bytes (128 for the long comment),
    ''' stopping at the first zero byte and dropping bytes outside printable ASCII 20h–7Eh. The
    ''' model string read first chooses which address block the version, DSP version and comments
    ''' come from.
    ''' </summary>
    Private Sub ExpandMotInformation(ByVal targetCPU As RX113_CPU)
        Dim tmp As String
        Dim i As Integer

        tmp = ""
        For i = &HFF0000 To &HFF000F
            If targetCPU(i) = 0 Then Exit For
            If targetCPU(i) < &H20 Then Continue For
            If targetCPU(i) > &H7E Then Continue For
            tmp = tmp & Chr(targetCPU(i))
        Next
        txtMOTmodel.Text = tmp
        txtUSBvendorID.Visible = False

        ' For this model only the version is refreshed; the DSP version and comment boxes keep
        ' whatever they held before.
        If Mid(txtMOTmodel.Text, 1, 6) = "XE3030" Then
            tmp = ""
            For i = &HFF5150 To &HFF515F
                If targetCPU(i) = 0 Then Exit For
                If targetCPU(i) < &H20 Then Continue For
                If targetCPU(i) > &H7E Then Continue For
                tmp = tmp & Chr(targetCPU(i))
            Next
            txtMOTver.Text = tmp
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^DJ-?X100") Then
            ' The vendor ID box is hidden just above for every model and shown only in this
            ' branch.
            txtUSBvendorID.Visible = True
            ' The byte at the higher address is printed first, and each byte is padded to two
            ' digits.
            txtUSBvendorID.Text = "0x" & Hex(targetCPU(&HFF7C7E)).PadLeft(2, "0"c) & Hex(targetCPU(&HFF7C7D)).PadLeft(2, "0"c)
            ' Four fixed marker bytes choose between two layouts; each layout has version, DSP
            ' version and comment at offsets 0, 10h and 20h of its block.
            If targetCPU(&HFB1A00) = &H76 AndAlso
                targetCPU(&HFB1A01) = &H65 AndAlso
                targetCPU(&HFB1A02) = &H72 AndAlso
                targetCPU(&HFB1A03) = &H20 Then
                tmp = ""
                For i = &HFB1A00 To &HFB1A0F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMOTver.Text = tmp
                tmp = ""
                For i = &HFB1A10 To &HFB1A1F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMotDspVer.Text = tmp
                tmp = ""
                For i = &HFB1A20 To &HFB1A2F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMOTcomment.Text = tmp
            Else
                tmp = ""
                For i = &HF80000 To &HF8000F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMOTver.Text = tmp
                tmp = ""
                For i = &HF80010 To &HF8001F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMotDspVer.Text = tmp
                tmp = ""
                For i = &HF80020 To &HF8002F
                    If targetCPU(i) = 0 Then Exit For
                    If targetCPU(i) < &H20 Then Continue For
                    If targetCPU(i) > &H7E Then Continue For
                    tmp = tmp & Chr(targetCPU(i))
                Next
                txtMOTcomment.Text = tmp
            End If
        Else
            ' For all other models the fields sit around FDC000h, below and above the version.
            tmp = ""
            For i = &HFDC000 To &HFDC00F
                If targetCPU(i) = 0 Then Exit For
                If targetCPU(i) < &H20 Then Continue For
                If targetCPU(i) > &H7E Then Continue For
                tmp = tmp & Chr(targetCPU(i))
            Next
            txtMOTver.Text = tmp
            tmp = ""
            For i = &HFDBFE0 To &HFDBFEF
                If targetCPU(i) = 0 Then Exit For
                If targetCPU(i) < &H20 Then Continue For
                If targetCPU(i) > &H7E Then Continue For
                tmp = tmp & Chr(targetCPU(i))
            Next
            txtMotDspVer.Text = tmp
            tmp = ""
            ' This long comment may run to 128 bytes, where every other field is capped at 16.
            For i = &HFDBF00 To &HFDBF7F
                If targetCPU(i) = 0 Then Exit For
                If targetCPU(i) < &H20 Then Continue For
                If targetCPU(i) > &H7E Then Continue For
                tmp = tmp & Chr(targetCPU(i))
            Next
            txtMOTcommentLong.Text = tmp
            tmp = ""
            For i = &HFDC010 To &HFDC01F
                If targetCPU(i) = 0 Then Exit For
                If targetCPU(i) < &H20 Then Continue For
                If targetCPU(i) > &H7E Then Continue For
                tmp = tmp & Chr(targetCPU(i))
            Next
            txtMOTcomment.Text = tmp
        End If

        'CS0側のチェック
        txtCS0.BackColor = SystemColors.Window
        ' The background colour is reset first, so a light-blue mark left by an earlier image does
        ' not carry over.
        txtCS1.Text = "FFFFFF"
        ' Order matters: DJ-X100 must be caught before the general `^DJ` pattern, and `^DR.*DPM8`
        ' before `^DR.*DP`, which would also match it.
        If Regex.IsMatch(txtMOTmodel.Text, "^DJ-?X100") Then
            txtCS0.Text = "E00000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^M6[12]FRONT") Then
            txtCS0.Text = "FC0000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^M60FRONT") Then
            txtCS0.Text = "FC0000"
            ' Only an M60FRONT whose version starts with "2." keeps the normal background.
            If Regex.IsMatch(txtMOTver.Text, "^2\.") Then
            Else
                txtCS0.BackColor = Color.LightBlue
            End If
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^DR.*DPM8") Then
            txtCS0.Text = "FC0000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^DR.*DP") Then
            txtCS0.Text = "F80000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^(XETP2D|XESP1)") Then
            txtCS0.Text = "FA0000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^(DJ|XEGSCR|XESTJR|XE9030|DR.*BU)") Then
            txtCS0.Text = "FC0000"
        ElseIf Regex.IsMatch(txtMOTmodel.Text, "^XEDC") Then
            txtCS0.Text = "FC0000"
            txtCS0.BackColor = Color.LightBlue
        Else
            txtCS0.Text = "FFFFFF"
            txtCS0.BackColor = Color.LightBlue
        End If

        ' The exact match includes two trailing spaces; spaces are printable, so they survive the
        ' filtering above and stay part of the model text.
        If txtMOTmodel.Text = "DJ-X82  " Then
            cmbBaud.SelectedItem = "76800"
            cmbBaudFlash.SelectedItem = "76800"
            ' The same `GetCS` range is evaluated up to three times and compared as a hex string;
            ' the messages appear only on machines whose name matches `MY_PC`.
            If Hex(cpu.GetCS(Val("&HFFC000"), Val("&HFFFFFF"))) = "226666" Then
            ElseIf Hex(cpu.GetCS(Val("&HFFC000"), Val("&HFFFFFF"))) = "2271B0" Then
                If Regex.IsMatch(Environment.MachineName, MY_PC) Then MsgBox("リセットルーチンにプルアップがないバージョン")
            ElseIf Hex(cpu.GetCS(Val("&HFFC000"), Val("&HFFFFFF"))) = "2271BD" Then
                If Regex.IsMatch(Environment.MachineName, MY_PC) Then MsgBox("保護エリアの通信速度が38400bps版です")
            Else
                If Regex.IsMatch(Environment.MachineName, MY_PC) Then MsgBox("保護エリアが変わってしまってるかも")
            End If
        Else
            cmbBaud.SelectedItem = "115200"
            cmbBaudFlash.SelectedItem = "115200"
        End If
    End Sub

    ''' <summary>
    ''' An empty reply falls through to the "ERR" box; any non-empty reply jumps past it; both paths
    ''' close the port.
    ''' </summary>
    Private Sub btnTestMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestMode.Click
        '無線機用特殊モード
        strRx = sio.SioSendData("AL~TEST", 1000)
        If strRx = "" Then Else GoTo ERR_LABEL1
        MsgBox("ERR")
ERR_LABEL1:
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Same reply handling as the test-mode button, but with a 2000 ms timeout.
    ''' </summary>
    Private Sub btnEzRestart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEzRestart.Click
        strRx = sio.SioSendData("AL~RESTART", 2000)
        If strRx = "" Then Else GoTo ERR_LABEL1
        MsgBox("ERR")
ERR_LABEL1:
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' The sequence is: stop LCD output, read the current version, write the sound data, flash the
    ''' firmware, then read version and serial again. Every early exit closes the port, clears the
    ''' progress bar and re-enables the tab control that is disabled right below.
    ''' </summary>
    Private Sub btnVoiceAndFirmware_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoiceAndFirmware.Click
        Dim addResult As Int16
        Dim wNowVer, strRec, strSerial As String
        Dim tryCnt, i As Integer

        TabControl1.Enabled = False

        If SoundSectionFlg = False Then
            MessageBox.Show("Select correct sound file", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Exit Sub
        End If

        ' Up to five attempts, 100 ms apart; `tryCnt` reaches 0 only if every attempt failed, e.g.
        ' success on the fifth try leaves it at 1.
        tryCnt = 5
        While tryCnt > 0
            If sio.SioSendData("AL~LCDX", 50) = "OK" Then
                Exit While
            End If
            tryCnt -= 1
            Wait(100)
        End While
        sio.SioClose()

        If tryCnt = 0 Then
            MessageBox.Show("LCD output can't be stopped.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        End If

        wNowVer = sio.SioSendData("AL~VER", 200)
        sio.SioClose()

        If wNowVer = "" Then
            MessageBox.Show("Version number can't be read.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        End If

        ' Equal version text means nothing is written and the update is skipped.
        If wNowVer = txtMOTx1ver.Text Then
            MessageBox.Show("Same firmware is already written.", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        End If

        ' Return codes from `SoundAddWrite`: 10, 9 and any other non-zero value except 11 abort
        ' with their own message; 11 continues as if it were 0.
        addResult = SoundAddWrite()
        If addResult = 10 Then
            MessageBox.Show("Add NG. Need to write again.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        ElseIf addResult = 9 Then
            MessageBox.Show("Can't add sound", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        ElseIf addResult = 11 Then
            '再書き込みができない場合は無視する
        ElseIf addResult <> 0 Then
            MessageBox.Show("Add NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            sio.SioClose()
            ProgWriteBarState(0, 0)
            TabControl1.Enabled = True
            Return
        End If

        ProgWriteBarState(0, 0)
        ' The flashing runs synchronously through the same handler as its own button before the
        ' version is polled again.
        btnFlashX1_Click(sender, e)

        tryCnt = 3
        ' Waits one second before each of three version reads, giving the unit up to about three
        ' seconds to answer after flashing.
        While tryCnt > 0
            Wait(1000)
            wNowVer = sio.SioSendData("AL~VER", 200)
            If wNowVer <> "" Then
                Exit While
            End If
            tryCnt -= 1
        End While

        If tryCnt = 0 Then
            MessageBox.Show("Version number can't be read.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo ErrReturn
        End If

        strSerial = sio.SioSendData("AL~SER", 200)
        If strSerial = "" Then
            MessageBox.Show("Serial number can't be read.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo ErrReturn
        End If
        'コマンドにサフィックスがない場合，エラー時にNGが帰る
        If strSerial = "NG" Then strSerial = ""

        Dim display As String = "Version number : " + wNowVer + vbNewLine + "Serial number : " + strSerial
        MessageBox.Show(display, "Update finished successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
ErrReturn:
        sio.SioClose()
        ProgWriteBarState(0, 0)
        TabControl1.Enabled = True
    End Sub

    ''' <summary>
    ''' Any non-empty reply is shown as is; the port is closed and the controls re-enabled on both
    ''' paths.
    ''' </summary>
    Private Sub btnVer2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVer2.Click
        strRx = sio.SioSendData("AL~VER", 200)
        If strRx = "" Then GoTo ERR_LABEL1
        MessageBox.Show(strRx, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        GoTo RET_LABEL1
ERR_LABEL1:
        MsgBox("ERR")
RET_LABEL1:
        sio.SioClose()
        SetControl(True)
    End Sub


    ''' <summary>
    ''' Return codes: 0 means the reading is in range; 1 means the first monitor read failed; 2, 3
    ''' and 4 mean the read after adjustment 1, 2 or 3 failed; 5 means the reading is still out of
    ''' range after three adjustments; 8 means the transceiver did not answer "OK". `monitor` holds
    ''' the last reading on return.
    ''' </summary>
    Private Function GetMonitorWithAdjustRange3times(ByRef monitor As RF014TxMonitor, ByVal txtbox As System.Windows.Forms.TextBox) As Integer
        Dim strRxSip As String

        If RF014GetTxMonitor(monitor) <> 0 Then Return 1
        If monitor.TxRangeOver <> 0 Or monitor.TxRangeUnder <> 0 Then
            ' The first attempt sends AL~TX20 and the later ones AL~TX25, with settle delays of
            ' 500, 1000 and 1500 ms before each `ExecuteAdjustRange`.
            strRxSip = sio.SioSendData("AL~TX20", 500)
            If strRxSip <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 8
            End If
            Wait(500)

            WriteText(txtbox, 3, "Adjust range1", "レンジ調整1")
            st = RF014Sdk.ExecuteAdjustRange(deviceHandle)
            ' A failing `ExecuteAdjustRange` is only logged; what decides the next step is the
            ' monitor reading taken afterwards.
            If st <> 0 Then
                WriteText(txtbox, 3, "Adjust range1 err", "レンジ調整1Err")
            End If
            If RF014GetTxMonitor(monitor) <> 0 Then
                WriteText(txtbox, 2, "RF014 Error", "")
                Return 2                                    'NG
            End If

            '2度目
            If monitor.TxRangeOver <> 0 Or monitor.TxRangeUnder <> 0 Then
                strRxSip = sio.SioSendData("AL~TX25", 500)
                If strRxSip <> "OK" Then
                    WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                    Return 8
                End If
                Wait(1000)

                WriteText(txtbox, 3, "Adjust range2", "レンジ調整2")
                st = RF014Sdk.ExecuteAdjustRange(deviceHandle)
                If st <> 0 Then WriteText(txtbox, 3, "Adjust range2 err", "レンジ調整2Err")
                If RF014GetTxMonitor(monitor) <> 0 Then
                    WriteText(txtbox, 2, "RF014 Error", "")
                    Return 3                                    'NG
                End If

                '3度目
                If monitor.TxRangeOver <> 0 Or monitor.TxRangeUnder <> 0 Then
                    strRxSip = sio.SioSendData("AL~TX25", 500)
                    If strRxSip <> "OK" Then
                        WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                        Return 8
                    End If
                    Wait(1500)

                    WriteText(txtbox, 3, "Adjust range3", "レンジ調整3")
                    st = RF014Sdk.ExecuteAdjustRange(deviceHandle)
                    If st <> 0 Then WriteText(txtbox, 3, "Adjust range3 err", "レンジ調整3Err")
                    If RF014GetTxMonitor(monitor) <> 0 Then
                        WriteText(txtbox, 2, "RF014 Error", "")
                        Return 4                                    'NG
                    End If

                    If monitor.TxRangeOver <> 0 Or monitor.TxRangeUnder <> 0 Then
                        WriteText(txtbox, 2, "Adjust range error", "レンジ調整エラー")
                        Return 5                                    'NG
                    End If
                End If
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Each Shift_JIS line is `command,expected-regex,timeout-ms`; the command is sent, the reply
    ''' is appended to `txtManualRes` after a 1-based line number, and a reply that does not match
    ''' stops the script.
    ''' </summary>
    Private Sub OpenCsvAndComm(ByVal strFileName As String)
        Dim strCollection() As String
        Dim sjisEnc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim i As Integer
        Try
            Dim timeout As Integer
            Dim strDmy As String
            Dim lines() As String = File.ReadAllLines(strFileName, sjisEnc)
            For i = 0 To lines.Length - 1
                strCollection = Split(lines(i), ",")    ' ","で分割
                txtManualRes.Text = txtManualRes.Text & CStr(i + 1) & ") " & strCollection(0) & ","
                If UBound(strCollection) > 1 Then
                    ' `Val` gives 0 for a missing or non-numeric field, so both that and an
                    ' explicit 0 fall back to 2000 ms.
                    timeout = CInt(Val(strCollection(2)))
                    If timeout = 0 Then timeout = 2000
                Else
                    timeout = 2000
                End If

                If UBound(strCollection) = 0 Then
                    ' An empty pattern matches any reply, so a line holding only a command never
                    ' fails the check.
                    strDmy = ""
                Else
                    strDmy = strCollection(1)
                End If

                strRx = sio.SioSendData(strCollection(0), timeout)
                txtManualRes.Text = txtManualRes.Text & strRx
                If Regex.IsMatch(strRx, strDmy) Then
                    txtManualRes.Text = txtManualRes.Text & vbCrLf
                Else
                    txtManualRes.Text = txtManualRes.Text & "[NG]" & vbCrLf
                    MessageBox.Show("ERROR at line " & CStr(i + 1), PrmStrError)
                    GoTo E_BreakLoop
                End If
            Next
        Catch
            ' File errors and invalid patterns end up here; either way the output gets a closing
            ' line break and the port is closed.
            MessageBox.Show(Err.Description, PrmStrError)
        End Try
E_BreakLoop:

        txtManualRes.Text = txtManualRes.Text & vbCrLf
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Takes the pixel data at byte 54 as a bottom-up 128x64 image with 3 bytes a pixel. A row is
    ''' then 384 bytes, a multiple of 4, so no row padding is skipped.
    ''' </summary>
    Private Function OpenBMPandConvertToG7(ByVal strFileName As String) As String
        Dim fsSource As New FileStream(strFileName, FileMode.Open, FileAccess.Read)

        'Wordの配列でなくByteの配列で良いと思う
        Dim bData() As Byte
        Dim blen As Integer
        ' The whole file is read in chunks of at most 1024 bytes, since a single `Read` may return
        ' fewer bytes than asked for.
        blen = fsSource.Length
        ReDim bData(blen - 1)

        Dim bytesRead As Integer
        Dim numBytesToRead As Integer = blen
        Dim numBytesRead As Integer = 0
        While numBytesToRead > 0
            bytesRead = fsSource.Read(bData, numBytesRead, Math.Min(1024, numBytesToRead))
            numBytesRead += bytesRead
            numBytesToRead -= bytesRead
        End While
        fsSource.Close()

        '「0b00010000,
        Dim bitmapsrc(63, 131) As Byte
        Dim x, y, j As Integer

        j = 54
        ' Rows are stored bottom-up, so the first pixel row read fills row 63.
        For y = 63 To 0 Step -1
            For x = 0 To 127
                ' Only white becomes 0 and only the two darkest greys (0,0,0 and 1,1,1) become 1;
                ' every other colour also becomes 0.
                If bData(j) = &HFF And bData(j + 1) = &HFF And bData(j + 2) = &HFF Then
                    bitmapsrc(y, x) = 0
                ElseIf bData(j) = 1 And bData(j + 1) = 1 And bData(j + 2) = 1 Then
                    bitmapsrc(y, x) = 1
                ElseIf bData(j) = 0 And bData(j + 1) = 0 And bData(j + 2) = 0 Then
                    bitmapsrc(y, x) = 1
                Else
                    bitmapsrc(y, x) = 0
                End If
                j += 3
            Next
            ' Columns 128–131 pad each row to 132 columns with zeros.
            For x = 128 To 131
                bitmapsrc(y, x) = 0
            Next
        Next
        Dim strDmy As String = ""
        ' The outer loop walks the 132 columns and the inner one the 64 rows, so each output line
        ' is one column as eight `0bxxxxxxxx,` literals, top pixel first. A column whose top pixel
        ' alone is dark starts `0b10000000,0b00000000,`.
        For y = 0 To 131
            For x = 0 To 63
                If x Mod 8 = 0 Then
                    strDmy += "0b"
                End If
                strDmy += CStr(bitmapsrc(x, y))
                If x Mod 8 = 7 Then
                    strDmy += ","
                End If
            Next x
            strDmy += vbCrLf
        Next y

        Return strDmy
    End Function

    ' The data whitening sequence XORed over the frame: PN9 (x^9 + x^5 + 1, seed 1FFh), as two hex
    ' digits a byte for the 1026 bytes the frame may hold.
    Private strWhitening As String = MakePN9(1026)

    ''' <summary>
    ''' Each step shifts the 9-bit register right and feeds bit 0 XOR bit 5 into bit 8; the low byte
    ''' is output before every eight steps, so the first pair is "FF".
    ''' </summary>
    Private Shared Function MakePN9(count As Integer) As String
        Dim reg As Integer = &H1FF
        Dim sb As New StringBuilder
        For i As Integer = 0 To count - 1
            sb.Append((reg And &HFF).ToString("X2"))
            For b As Integer = 0 To 7
                reg = (reg >> 1) Or ((((reg >> 5) Xor reg) And 1) << 8)
            Next
        Next
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Parses hex from `txtSMS` and appends two zero bytes. It then computes a CRC with polynomial
    ''' 1021h over data plus padding, stores the CRC big-endian in the padding, and XORs every byte
    ''' with `strWhitening`.
    ''' </summary>
    Private Sub btnWhitening_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWhitening.Click
        Dim strDmy, strDmy2 As String
        Dim targetString As String
        Dim crctmp As Integer
        Dim i As Integer
        Dim FCBitmap(1025) As Byte

        strDmy = txtSMS.Text
        ' Strips `0x`, commas and whitespace, so both `0x12, 0x34` and `1234` give bytes 12h 34h.
        targetString = Regex.Replace(strDmy, "(0x|,|\r|\n|\t|\s)", "")
        strDmy2 = targetString
        i = 0
        While targetString <> ""
            ' Two digits are taken at a time; an odd-length string ends with a single-digit byte.
            FCBitmap(i) = CByte("&H" + Mid(targetString, 1, 2))
            targetString = Mid(targetString, 3)
            i = i + 1
        End While
        ' The byte count is shown in hex and decimal, e.g. 3 bytes give `0x3(3)`.
        txtByte.Text = "0x" & Hex(i) & "(" & CStr(i) & ")"
        FCBitmap(i) = 0
        i = i + 1
        FCBitmap(i) = 0
        i = i + 1
        Dim wordlength As Integer
        wordlength = i
        strDmy = ""
        ' Rewriting the bytes as uppercase two-digit hex lets the comparison below flag lowercase
        ' or odd-length input, which round-trips differently.
        For i = 0 To wordlength - 3
            If FCBitmap(i) < 16 Then
                strDmy = strDmy & "0" & Hex(FCBitmap(i))
            Else
                strDmy = strDmy & Hex(FCBitmap(i))
            End If
        Next
        txtSMS.Text = strDmy
        If strDmy <> strDmy2 Then MsgBox("strDmyとstrDmy2が異なるので確認すること")

        Dim line As Integer
        Dim k As Integer
        crctmp = 0
        ' The two zero bytes are shifted in as well, and the XOR with 11021h clears bit 16 each
        ' time, so `crctmp` stays within 16 bits. With empty input the CRC is 0000.
        For line = 0 To wordlength - 1
            k = &H80
            While k <> 0
                crctmp = crctmp << 1
                If (FCBitmap(line) And k) <> 0 Then crctmp = crctmp + 1
                If (crctmp And &H10000) <> 0 Then
                    crctmp = crctmp Xor &H11021
                End If
                k = k >> 1
            End While
        Next line
        txtCRC.Text = Hex(crctmp)
        While txtCRC.Text.Length < 4
            txtCRC.Text = "0" & txtCRC.Text
        End While

        ' The CRC overwrites the two zero bytes, high byte first.
        FCBitmap(wordlength - 2) = crctmp >> 8
        FCBitmap(wordlength - 1) = crctmp And &HFF

        strDmy = ""
        For i = 0 To wordlength - 1
            ' The whitening applies to the CRC bytes too; with empty input the output is just the
            ' first two whitening bytes.
            FCBitmap(i) = FCBitmap(i) Xor CLng("&H" + Mid(strWhitening, i * 2 + 1, 2))
            If FCBitmap(i) < 16 Then
                strDmy = strDmy & "0" & Hex(FCBitmap(i))
            Else
                strDmy = strDmy & Hex(FCBitmap(i))
            End If
        Next i
        txtFC.Text = strDmy
    End Sub

    Private Sub btnClearOreInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearOreInput.Click
        txtSMS.Text = ""
    End Sub

    Private Sub btnCopyOreInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyOreInput.Click
        Dim getCopyString As String
        getCopyString = txtSMS.Text
        If getCopyString = "" Then Exit Sub
        ' The empty-text check above is needed because `Clipboard.SetText` throws on an empty
        ' string; the 50 ms blue flash signals the copy, and the box then gets
        ' `SystemColors.Control` whatever its earlier colour.
        Clipboard.SetText(getCopyString)
        txtSMS.BackColor = Color.Blue
        Wait(50)
        txtSMS.BackColor = SystemColors.Control
    End Sub

    Private Sub btnCopyOreOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyOreOutput.Click
        Dim getCopyString As String
        getCopyString = txtFC.Text
        If getCopyString = "" Then Exit Sub
        ' Same as the input copy, applied to the whitened output box.
        Clipboard.SetText(getCopyString)
        txtFC.BackColor = Color.Blue
        Wait(50)
        txtFC.BackColor = SystemColors.Control
    End Sub


    ' ヘッドセット
    ' BT to GMRS に表示するステータスをリセット
    Private Sub BTheadsetStatusReset()
        ' All six labels get `SystemColors.Control` as their text colour, so on a background of
        ' that colour their text no longer shows.
        lblBTbatt.ForeColor = SystemColors.Control
        lblBTdansen.ForeColor = SystemColors.Control
        lblBTpowerKey.ForeColor = SystemColors.Control
        lblBTptt.ForeColor = SystemColors.Control
        lblBTup.ForeColor = SystemColors.Control
        lblBTdn.ForeColor = SystemColors.Control
    End Sub

End Class
