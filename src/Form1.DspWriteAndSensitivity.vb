' Adds to the form the MOT image checks, result logging, DSP flash writing over the serial link
' and the receiver sensitivity sweep. The MOT checks load the selected file into cpu through
' Open113 and compare it byte by byte with a reference image. DSP writing runs in a fixed order:
' boot image, erase, 256-byte write frames, then a 16-bit checksum that the DSP reports and the
' form recomputes. The sensitivity sweep runs off the UI thread. It tunes the radio with AL~
' commands, drives the RF035 or RF014 generator through Search035 or MeasureBER, and appends each
' point to the results file. It stops once the abort button has been disabled.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Returns 1 when nothing is chosen, 4 at the first differing byte and 0 when all bytes match;
    ''' drawMsgBox = 1 adds the error dialog or a half-second "OS ok" label.
    ''' </summary>
    Private Function MOTfixAreaCompare(ByVal drawMsgBox As Integer) As Integer
        If cmbMOT113.SelectedItem = "" Then
            Return 1
        End If

        Open113(CStr(cmbMOT113.SelectedItem))
        Dim ar As Integer
        ' Loads the reference image from the first arMOT24base entry whose SetMotData returns 1;
        ' later entries are not tried.
        For ar = 0 To arMOT24base.Length - 1
            If mot24base.SetMotData(arMOT24base(ar)) = 1 Then
                Exit For
            End If
        Next

        ' Checks the top 64 KiB, 0xFF0000 through 0xFFFFFF inclusive; the loop test comes after
        ' the increment, so the last address is still compared.
        Dim ll As Long = &HFF0000L
        Do
            If cpu(ll) <> mot24base(ll) Then
                If drawMsgBox = 1 Then
                    MessageBox.Show("OSにちゃう部分あり(0x" & Hex(ll) & ")", "警告", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return 4
            End If
            ll += 1
        Loop Until ll > &HFFFFFFL

        If drawMsgBox = 1 Then
            lblX100osCheckResult.Text = "OS ok"
            Wait(500)
            lblX100osCheckResult.Text = ""
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Compares the selected MOT (loaded into cpu) with a second file over an inclusive hex address
    ''' range and stops at the first difference.
    ''' </summary>
    Private Sub btnMOTcompare_Click(sender As Object, e As EventArgs) Handles btnMOTcompare.Click
        Dim i As Double
        Dim ad1 As Double
        Dim ad2 As Double

        If cmbMOT113.SelectedItem = "" Then
            Exit Sub
        End If
        If txtMOTforCompare.Text = "" Then
            Exit Sub
        End If

        Open113(CStr(cmbMOT113.SelectedItem))
        ' A file that fails to open clears the box and ends the compare.
        If mot2.OpenBinFile(txtMOTforCompare.Text) = False Then
            txtMOTforCompare.Text = ""
            Exit Sub
        End If

        ' Both bounds are read as hex, and an empty box gives Val("&H") = 0. Example: FF0000 to
        ' FF00FF compares 256 addresses, both ends included.
        ad1 = Val("&H" & txtMOTcompTop.Text)
        ad2 = Val("&H" & txtMOTcompEnd.Text)

        For i = ad1 To ad2
            If (cpu(i) <> mot2(i)) Then
                MessageBox.Show("不一致(0x" & Hex(i) & ")", "警告", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        MessageBox.Show("一致", "", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Hooked to TextChanged and SelectedIndexChanged (Mono raises no TextChanged when a DropDownList
    ''' selection changes); SelectedIndex -1 means typed text that is not in the list, so nothing
    ''' is loaded, and a nonzero updating flag suppresses reloads while the list is rebuilt.
    ''' </summary>
    Private Sub cmbMOT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMOT113.TextChanged, cmbMOT113.SelectedIndexChanged
        If cmbMOT113listUpdating = 0 Then
            If cmbMOT113.SelectedIndex <> -1 Then Open113sub(CStr(cmbMOT113.SelectedItem), cpu)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as cmbMOT113's handler: nothing happens while cmbDSPlistUpdating is nonzero or
    ''' when typed text matches no item.
    ''' </summary>
    Private Sub cmbDSP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDSP.TextChanged, cmbDSP.SelectedIndexChanged
        If cmbDSPlistUpdating = 0 Then
            If cmbDSP.SelectedIndex <> -1 Then UpdateDSPlist(CStr(cmbDSP.SelectedItem))
        End If
    End Sub

    ''' <summary>
    ''' Reacts to TextChanged only, with the same updating-flag and SelectedIndex guard as the other
    ''' two combo handlers.
    ''' </summary>
    Private Sub cmbMapFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMapFile.TextChanged
        If cmbMapFileListUpdating = 0 Then
            If cmbMapFile.SelectedIndex <> -1 Then UpdateMapFileList(CStr(cmbMapFile.SelectedItem))
        End If
    End Sub

    Private Sub btnClearHist_Click(sender As Object, e As EventArgs) Handles btnClearHist.Click
        cmbMOT113.Items.Clear()
    End Sub

    ''' <summary>
    ''' Appends one Shift_JIS line to the results file: position text, timestamp, frequency in plain
    ''' digits, then strSaveString. intToNGfile = 1 sends it to a sibling _NG file instead. Returns
    ''' False when no file is set or the write fails.
    ''' </summary>
    Private Function SaveDataToFileOfSenseResult(ByVal strSaveString As String, ByVal intToNGfile As Integer) As Boolean
        Dim ss As String
        Dim d As String

        Dim sjisEnc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim ret As Boolean = False

        'デリゲートメソッドを呼び出す
        If txtX100senseProgress.InvokeRequired Then
            Me.Invoke(Sub() txtX100senseProgress.Text = strSaveString)
        Else
            txtX100senseProgress.Text = strSaveString
        End If

        ' An empty file name skips the write, but the progress box above is still updated.
        If txtSaveFileName.Text <> "" Then
            ' Example of the NG name: C:\log\sense.txt becomes C:\log\sense_NG.txt, in the same
            ' folder with the same extension.
            d = txtSaveFileName.Text
            If intToNGfile = 1 Then
                'intToNGfile = 1 のときは _NG.txt にする
                d = String.Format("{0}\{1}_NG{2}", Path.GetDirectoryName(d), Path.GetFileNameWithoutExtension(d), Path.GetExtension(d))
            End If

            Try
                ' The escaped slashes keep "/" as the date separator whatever the culture.
                ' txtSenseNowFreq holds the grouped figure that SenseProcMain wrote, e.g.
                ' "145,000,000", and CLng with "D" turns it back into plain digits.
                ss = txtSensePosition.Text & Date.Now.ToString("yyyy\/MM\/dd HH:mm:ss") & "," & CLng(txtSenseNowFreq.Text).ToString("D") & "," & strSaveString

                System.IO.File.AppendAllText(d, ss, sjisEnc)
                System.IO.File.AppendAllText(d, vbCrLf, sjisEnc)
                ret = True
            Catch ex As Exception
                ' Any I/O or parse error, including a frequency box that CLng cannot read, shows a
                ' dialog and leaves the result False.
                MessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Picks the TxRx log file. Only a name ending in "txt" is kept; anything else clears the box,
    ''' after which SaveDataToFileTxRxTest writes nothing and returns False.
    ''' </summary>
    Private Sub btnFileTxRxTest_Click(sender As Object, e As EventArgs) Handles btnFileTxRxTest.Click
        Dim fName As String
        fName = SelectSaveFile("txt(*.txt)|*.txt|All Files(*.*)|*.*")
        If String.IsNullOrEmpty(fName) Then
            'キャンセルされたとき
            Exit Sub
        End If
        If Strings.Right(fName, 3) = "txt" Then
            txtSaveFileNameTxRxTest.Text = fName
        Else
            txtSaveFileNameTxRxTest.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Appends a timestamp with hundredths, then strSaveString and a comma when it is not empty,
    ''' then CRLF. An empty string, as btnSaveTimestamp sends, writes a timestamp-only line.
    ''' </summary>
    Private Function SaveDataToFileTxRxTest(ByVal strSaveString As String) As Boolean
        Dim d As String
        Dim sjisEnc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim ret As Boolean = False

        d = txtSaveFileNameTxRxTest.Text
        If d = "" Then
            Return False
        End If

        Try
            System.IO.File.AppendAllText(d, Date.Now.ToString("yyyy\/MM\/dd HH:mm:ss.ff") & ",", sjisEnc)
            If strSaveString <> "" Then
                System.IO.File.AppendAllText(d, strSaveString & ",", sjisEnc)
            End If
            System.IO.File.AppendAllText(d, vbCrLf, sjisEnc)
            ret = True
        Catch ex As Exception
            MessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Runs the whole DSP flash sequence and shows each reply in txtDSP. Any failed step jumps to
    ''' NG, and both outcomes fall into DONE, which hides the bar, closes the port and re-enables
    ''' the controls.
    ''' </summary>
    Private Sub btnDSPwrite_Click(sender As Object, e As EventArgs) Handles btnDSPwrite.Click
        Dim strRx As String

        StartTime = DateTime.Now

        SetControl(False)

        txtDSP.BackColor = Color.Orange
        intDoEchoCheck = 1
        txtDSP.Text = SendBootImage()
        sio.CRLF = True

        Wait(100)
        strRx = sio.SioSendData("fi", 200)
        txtDSP.Text = strRx
        Wait(100)

        txtDSP.Text = sio.SioSendData("vr", 200)    'version query
        Wait(100)
        ' Only an "fb" reply aborts here; "ok" or any other reply goes on to wait for the erase
        ' result.
        strRx = sio.SioSendData("fe1", 200)

        txtDSP.Text = strRx
        If strRx = "ok" Then
            'Flash-SectorEraserを起動
        ElseIf strRx = "fb" Then
            GoTo NG
        End If

        txtDSP.Text = "フラッシュ消去中"
        Wait(100)
        ' The empty command with the 15000 timeout value only waits for the DSP's erase result,
        ' and only "fc" counts as success.
        strRx = sio.SioSendData("", 15000)

        txtDSP.Text = strRx
        If strRx = "fc" Then
            'Flash-SectorEraseの成功
        Else
            GoTo NG
        End If

        ' Erase-only mode ends here with the flash erased and nothing written.
        If chkDSPeraseOnly.Checked Then
            txtDSP.Text = "消去のみ完了"
            txtDSP.BackColor = Color.Lime
            GoTo DONE
        End If


        'Flash-MultiByteWriteのスタート
        If SendDSPdata() = False Then
            GoTo NG
        End If

        Wait(100)
        strRx = sio.SioSendData("sc", 200)      'チェックサム計算要求
        txtDSP.Text = strRx

        If strRx = "ok" Then
            'チェックサム計算開始
        Else
            GoTo NG
        End If

        txtDSP.Text = "DSPからのチェックサム待ち"
        Wait(100)
        ' Waits for a reply of the form "sc" followed by the DSP's checksum in decimal digits,
        ' which Val reads from the third character on.
        strRx = sio.SioSendData("", 15000)
        txtDSP.Text = strRx

        If Mid(strRx, 1, 2) <> "sc" Then
            GoTo NG
        End If

        '----------------
        'チェックサム計算
        '----------------
        Dim cs As Integer
        Dim i As Integer

        ' The local checksum covers a 256 KiB (2 x 128 KiB) flash: every binDSP byte, plus 0xFF
        ' for each unwritten byte, masked to 16 bits. Example: 1000 zero bytes give (262144 -
        ' 1000) x 255 = 66591720, and 66591720 And &HFFFF = 7144. The largest possible sum, 262144
        ' x 255, fits an Integer.
        cs = 0
        For i = 0 To binDSP.Length - 1
            cs = cs + binDSP(i)
        Next
        For i = binDSP.Length To (128 * 1024) * 2 - 1
            cs = cs + &HFF
        Next

        txtDSP.Text = cs
        cs = cs And &HFFFF

        If Val(Mid(strRx, 3)) <> cs Then
            GoTo NG
        End If

        ' The "gp" reply is not checked; success has already been decided by the checksum match.
        strRx = sio.SioSendData("gp", 0)

        txtDSP.Text = "DSP書込完了"
        txtDSP.BackColor = Color.Lime
        GoTo DONE

NG:     MsgBox("ERR")

DONE:
        pbar.Visible = False
        sio.SioClose()
        SetControl(True)

    End Sub


    ''' <summary>
    ''' Sends bootImage in 400-byte chunks, 40 ms apart, and only the last chunk waits for an
    ''' 11-byte reply. Returns that reply as ASCII when its first eight bytes spell "srFlsUrt", else
    ''' an empty string. Example: 1000 bytes go as 400, 400 and 200; 800 bytes go as 400, then a
    ''' final 400. An empty image sends nothing and returns "".
    ''' </summary>
    Private Function SendBootImage() As String
        Dim ss() As Byte = New Byte(399) {}
        Dim rx() As Byte = New Byte(10) {}

        Dim i As Integer
        Dim kData As Integer
        Dim jCount As Integer
        Dim strRetRx As String
        strRetRx = ""

        kData = bootImage.Length

        jCount = 0
        ' The Integer kData is the loop condition, so any nonzero count keeps the loop going.
        Do While kData

            Wait(40)

            If kData > 400 Then
                For i = 0 To 399
                    ss(i) = bootImage(i + jCount)
                Next

                txtDSP.Text = "ブートイメージ送出中(" & jCount + 400 & "byte / " & bootImage.Length & "byte)"
                sio.SioSendBinData(ss, rx, 400, 0, 1000)
                kData = kData - 400
                jCount = jCount + 400
            Else
                For i = 0 To kData - 1
                    ss(i) = bootImage(i + jCount)
                Next

                txtDSP.Text = "ブートイメージ送出中(" & jCount + kData & "byte / " & bootImage.Length & "byte)"
                If True = sio.SioSendBinData(ss, rx, kData, 11, 3000) Then
                    If rx(0) = &H73 And rx(1) = &H72 And rx(2) = &H46 And rx(3) = &H6C And rx(4) = &H73 And rx(5) = &H55 And rx(6) = &H72 And rx(7) = &H74 Then '"srFlsUrt"を受信
                        strRetRx = System.Text.Encoding.ASCII.GetString(rx)
                    End If
                End If
                kData = 0
            End If
        Loop

        sio.SioClose()

        Return strRetRx

    End Function

    ''' <summary>
    ''' Writes binDSP as 266-byte frames: "fw", six ASCII hex address digits, 256 data bytes, then
    ''' CR LF. Each frame needs a reply starting with ASCII "fc" (0x66 0x63) before the next one is
    ''' sent. "fb" or any other reply stops with False and shows the position in txtDSP.
    ''' </summary>
    Private Function SendDSPdata() As Boolean
        Dim ss() As Byte = New Byte(265) {}
        Dim rx() As Byte = New Byte(3) {}

        Dim kData As Integer
        Dim jCount As Long        '書込位置
        Dim iCount As Integer
        Dim saddr As String

        pbar.Value = 0
        pbar.Visible = True
        pbar.Maximum = binDSP.Length

        'コマンドを含める
        ss(0) = Asc("f") 'Flash-MultiByteWrite
        ss(1) = Asc("w")
        ss(264) = 13 'CRコード 
        ss(265) = 10 'LF

        kData = binDSP.Length
        jCount = 0

        Do While (kData <> 0)

            '第２と第３は書き込みアドレス（24bit）
            saddr = Hex(jCount)

            Do While (Len(saddr) < 6)   '6桁にするのだ
                saddr = "0" & saddr
            Loop

            ss(2) = Asc(Mid(saddr, 1, 1))
            ss(3) = Asc(Mid(saddr, 2, 1))
            ss(4) = Asc(Mid(saddr, 3, 1))
            ss(5) = Asc(Mid(saddr, 4, 1))
            ss(6) = Asc(Mid(saddr, 5, 1))
            ss(7) = Asc(Mid(saddr, 6, 1))

            ' A remaining count of exactly 256 takes the final-block branch, so kData still ends
            ' at 0 and jCount at the image length.
            If kData > 256 Then
                For iCount = 0 To 255
                    ss(8 + iCount) = binDSP(jCount + iCount)
                Next
                kData = kData - 256
                jCount = jCount + 256
            Else
                For iCount = 0 To kData - 1
                    ss(8 + iCount) = binDSP(jCount + iCount)
                Next
                ' Padding with 0xFF matches the unwritten-byte value that the checksum in
                ' btnDSPwrite_Click adds for the rest of the flash.
                For iCount = kData To 255 'ここでは空きは何にしても良い
                    ss(8 + iCount) = &HFF
                Next
                jCount = jCount + kData
                kData = 0
            End If

            sio.SioSendBinData(ss, rx, 266, 4, 5000)
            If (rx(0) = &H66) And (rx(1) = &H63) Then
                txtDSP.Text = "データ書き込み中(" & jCount & "byte / " & binDSP.Length & "byte)"
                pbar.Value = jCount
                pbar.Value -= 1
            ElseIf (rx(0) = &H66) And (rx(1) = &H62) Then
                txtDSP.Text = "ERR: fb @ " & jCount
                Return False
            Else
                ' Any other reply is shown as the decimal values of its first two bytes, run
                ' together.
                txtDSP.Text = "ERR: " & rx(0) & rx(1) & " @ " & jCount
                Return False
            End If

        Loop

        sio.SioClose()

        Return True

    End Function

    ''' <summary>
    ''' Unless the check is skipped, asks the DSP its version through the radio and compares it with
    ''' the selected DSP file name, which may end the click early. It then switches the radio to
    ''' pass-through with AL~THRU0 and runs the full btnDSPwrite_Click sequence.
    ''' </summary>
    Private Sub btnALTHRU0_Click(sender As Object, e As EventArgs) Handles btnALTHRU0.Click
        SetControl(False)

        If Not chkSkipDSPverCheck.Checked Then
            strRx = sio.SioSendData("AL~DSPTHRUvr", 200)
            If strRx = "" Then GoTo ERR
            If Mid(strRx, 1, 2) <> "vr" Then GoTo ERR

            Dim o As Object
            o = Path.GetFileNameWithoutExtension(CStr(cmbDSP.SelectedItem))
            ' Both tests use the reply text as a regular expression matched against the file name:
            ' characters 3–11 for the full version, 3–8 for the type. Example: reply "vrXY1234_05"
            ' tries "XY1234_05", then "XY1234". A name holding the first needs no write; a name
            ' lacking the second asks before writing, with No as the default.
            If Regex.IsMatch(o, Mid(strRx, 3, 9)) Then
                MessageBox.Show("同一バージョンのため書換不要", "DSP", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo EXIT_EXIT
            ElseIf Regex.IsMatch(o, Mid(strRx, 3, 6)) = False Then
                Dim r As DialogResult
                r = MessageBox.Show("DSPの種類が異なるみたいやけど書き込む？", "DSP", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If r = DialogResult.No Then GoTo EXIT_EXIT
            End If
        End If

        If sio.SioSendData("AL~THRU0", 2000) <> "OK" Then GoTo ERR

        Wait(1000)
        ' btnDSPwrite_Click closes the port and re-enables the controls itself, and EXIT_EXIT then
        ' does both again.
        btnDSPwrite_Click(sender, e)

        GoTo EXIT_EXIT
ERR:
        MsgBox("ERR")
EXIT_EXIT:
        sio.SioClose()
        SetControl(True)

    End Sub

    Private Sub txtMOTforCompare_TextChanged(sender As Object, e As EventArgs) Handles txtMOTforCompare.TextChanged

    End Sub

    Private Sub btnSaveTimestamp_Click(sender As Object, e As EventArgs) Handles btnSaveTimestamp.Click
        SaveDataToFileTxRxTest("")
    End Sub

    ''' <summary>
    ''' Disabling the button is the abort signal: SenseProcMain checks btnSenseAbort.Enabled after
    ''' each frequency point and returns 4.
    ''' </summary>
    Private Sub btnSenseAbort_Click(sender As Object, e As EventArgs) Handles btnSenseAbort.Click
        btnSenseAbort.Enabled = False
    End Sub

    ''' <summary>
    ''' Set035, Search035, executeSINAD and MeasureBER use this without a null check, so Find035
    ''' must have returned REP.OK first.
    ''' </summary>
    Private rf035dev As Riken.ZED.RDS.SDK.RF035

    ''' <summary>
    ''' Opens the RF035 once and keeps it until btnDisconnectRF035; REP.NON_035 when none is there.
    ''' </summary>
    Private Function Find035() As Integer
        If rf035dev Is Nothing Then rf035dev = Riken.ZED.RDS.SDK.RF035.Open()
        If rf035dev Is Nothing Then Return REP.NON_035
        Return REP.OK
    End Function

    ''' <summary>
    ''' Sets the RF035's generator and shows its mode in txtRF035mode.
    ''' </summary>
    Private Sub Set035(ByVal freq As Long, ByVal SGdbu As Double, ByVal modulation As String, ByVal dev As Double)
        rf035dev.SetGenerator(freq, SGdbu, modulation, dev)
        ' Me.Invoke marshals the label update to the UI thread, so this can be called from the
        ' sweep's worker thread.
        Me.Invoke(Sub() txtRF035mode.Text = modulation & " " & SGdbu.ToString("0.0") & "dBu")
    End Sub

    ''' <summary>
    ''' Moves the SG level from SGdbu until the reading (SINAD for FM, S/N for AM) lies in min..max,
    ''' at most txtSenseRetry times more, then turns the RF off. Returns the last level; value holds
    ''' its reading.
    ''' </summary>
    Private Function Search035(ByVal freq As Long, ByVal SGdbu As Double, ByVal modulation As String, ByVal dev As Double, ByVal min As Double, ByVal max As Double, ByRef value As Double) As Double
        Dim retry As Integer = 0
        Do
            Set035(freq, SGdbu, modulation, dev)
            value = executeSINAD()
            ' retry counts adjustments, so txtSenseRetry = 3 allows up to four readings.
            If (value >= min AndAlso value <= max) OrElse retry >= Val(txtSenseRetry.Text) Then Exit Do
            ' Steps by how far the reading misses the window centre. Example: with a window of
            ' 11..13 dB, a reading of 8 dB at -5 dBu gives -5 + 12 - 8 = -1 dBu for the next try.
            SGdbu = SGdbu + (min + max) / 2 - value
            retry += 1
        Loop
        ' RF is turned off whether the window was reached or the retries ran out.
        rf035dev.RfOff()
        Return SGdbu
    End Function

    ''' <summary>
    ''' 12 dB SINAD sensitivity at freq (FM, deviation dev Hz) into the results file: level and
    ''' SINAD, to the _NG file when the SINAD window is not reached. Returns 0, or 1 for NG.
    ''' </summary>
    Private Function SenseFMproc(ByVal freq As Long, ByVal SGdbu As Double, ByVal dev As Double) As Integer
        Dim sinad As Double
        Dim lv As Double = Search035(freq, SGdbu, "FM", dev, Val(txtSINADmin.Text), Val(txtSINADmax.Text), sinad)
        ' NG is judged on the final reading, because Search035 can stop on the retry limit outside
        ' the window.
        Dim ng As Integer = If(sinad >= Val(txtSINADmin.Text) AndAlso sinad <= Val(txtSINADmax.Text), 0, 1)
        SaveDataToFileOfSenseResult(lv.ToString("0.0") & "dBu," & sinad.ToString("0.0") & "dB", ng)
        Return ng
    End Function

    Private Sub SINADcompleted()
        ' The RF035 calls this on its own thread, and clearing the flag releases executeSINAD's
        ' wait.
        Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), LabelX100progress, "測定完了")
        measurementProcBusy = 0
    End Sub

    ''' <summary>
    ''' One reading of the RF035 (SINAD for FM, S/N for AM); it reports on its own thread through
    ''' SINADcompleted, and this waits for that. Runs off the UI thread only.
    ''' </summary>
    Private Function executeSINAD() As Double
        ' The flag is set before StartMeasurement so that a completion arriving at once is not
        ' overwritten.
        measurementProcBusy = 1
        Me.Invoke(New Action(Of Label, String)(AddressOf setLabelText), LabelX100progress, "測定中")
        rf035dev.StartMeasurement(AddressOf SINADcompleted)
        ' Polls every 10 ms with no time limit and returns only after SINADcompleted has run.
        Do While measurementProcBusy <> 0
            Thread.Sleep(10)
        Loop
        Return rf035dev.Result
    End Function

    ''' <summary>
    ''' AM sensitivity (level reaching the S/N window) at freq. factory = 0: into the results file
    ''' as SenseFMproc does; factory = 1: an X100 test item, X100cmd sets the radio's mode first and
    ''' the level goes to txtbox. Returns 0, 1 when the radio refuses, 3 for NG.
    ''' </summary>
    Private Function SenseAMproc(ByVal freq As Long, ByVal SGdbu As Double, ByVal txtbox As TextBox, ByVal X100cmd As String, ByVal factory As Integer) As Integer
        Dim sn As Double
        Dim lv As Double
        If factory = 1 Then
            ' Both the mode command and the tuning must answer "OK". Otherwise the box shows
            ' Transceiver Error and 1 is returned without touching the generator.
            If sio.SioSendData(X100cmd, 500) <> "OK" OrElse sio.SioSendData("AL~FREQ" & freq, 500) <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
            WriteText(txtbox, 3, "Testing", "検査中")
        End If
        ' AM passes a fixed 30 as the dev argument and uses the S/N window from
        ' txtSNmin..txtSNmax.
        lv = Search035(freq, SGdbu, "AM", 30, Val(txtSNmin.Text), Val(txtSNmax.Text), sn)
        If sn >= Val(txtSNmin.Text) AndAlso sn <= Val(txtSNmax.Text) Then
            If factory = 1 Then WriteText(txtbox, 1, lv.ToString("0.0") & "dBu") Else SaveDataToFileOfSenseResult(lv.ToString("0.0") & "dBu," & sn.ToString("0.0") & "dB", 0)
            Return 0
        End If
        If factory = 1 Then WriteText(txtbox, 2, lv.ToString("0.0") & "dBu[NG]") Else SaveDataToFileOfSenseResult(lv.ToString("0.0") & "dBu," & sn.ToString("0.0") & "dB", 1)
        Return 3
    End Function

    ''' <summary>
    ''' BER sensitivity at freq, into the results file. aribNumber 98 (T98) and 61 (T61) come from
    ''' the RF014 as in TestBERproc; 0 (DMR), 1 (DSTAR) and 2 (C4FM) from the RF035.
    ''' </summary>
    Private Function SenseT98_T61proc(ByVal freq As Long, ByVal aribNumber As Integer) As Integer
        ' Indexes 0, 1 and 2 of lv pick the DMR, DSTAR and C4FM levels; 98 and 61 use the FSK and
        ' QPSK boxes instead.
        Dim lv() As String = {txtSGlvDMR.Text, txtSGlvDSTAR.Text, txtSGlvC4FM.Text}
        Dim sens As Double
        Dim ret As Integer
        ret = MeasureBER(freq, Val(If(aribNumber = 98, txtSGlvFSK.Text, If(aribNumber = 61, txtSGlvQPSK.Text, lv(aribNumber)))), aribNumber, sens)
        ' A failure writes "ERR" plus the code to the _NG file, e.g. "ERR99" for loss of sync.
        SaveDataToFileOfSenseResult(If(ret = 0, sens.ToString() & "dB", "ERR" & ret), If(ret = 0, 0, 1))
        Return ret
    End Function

    ''' <summary>
    ''' Sets the generator for aribNumber (see SenseT98_T61proc), takes three AL~BER readings as
    ''' TestBERproc does and gives calc_sens of their mean. Returns 0, 3 on a generator error, 99
    ''' on loss of sync.
    ''' </summary>
    Private Function MeasureBER(ByVal freq As Long, ByVal SGdbu As Double, ByVal aribNumber As Integer, ByRef sens As Double) As Integer
        Dim ber As Double = 0
        Dim i As Integer
        Dim rx As String
        If aribNumber = 98 OrElse aribNumber = 61 Then
            ' The RF014 calls go through Me.Invoke so that they run on the UI thread; any nonzero
            ' result returns 3 before a reading is taken.
            If Me.Invoke(Function() RF014Connect()) <> 0 Then Return 3
            If Me.Invoke(Function() RF014SetRfCombo(SGdbu, freq, If(aribNumber = 61, RF014BbType.T61ContPn9, RF014BbType.T98Fsk4ContPn9), RF014RfOutMode.Mod)) <> 0 Then Return 3
        Else
            Set035(freq, SGdbu, {"DMR", "DSTAR", "C4FM"}(aribNumber), 0)
        End If
        ' 2 s of settling, then three readings 1 s apart; the first six characters of each reply
        ' are parsed and summed.
        Thread.Sleep(2000)
        For i = 1 To 3
            Thread.Sleep(1000)
            rx = sio.SioSendData("AL~BER")
            If rx = "OOS" Then Exit For
            ber = ber + Val(Mid(rx, 1, 6))
        Next
        ' The generator is switched off before either return, including the loss-of-sync case.
        If aribNumber = 98 OrElse aribNumber = 61 Then
            Me.Invoke(Function() RF014SetRfCombo(SGdbu, freq, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off))
        Else
            rf035dev.RfOff()
        End If
        ' After a full loop i is 4, so i <= 3 means an "OOS" reply cut the loop short.
        If i <= 3 Then Return 99
        sens = calc_sens(SGdbu, ber / 3)
        Return 0
    End Function

    ''' <summary>
    ''' Walks blocks 0–2, the twelve mode check boxes and eight frequency rows per block. For each
    ''' checked mode it sets the radio's basic mode, receive mode and volumes, then sweeps each
    ''' complete row. Returns 3 when tuning fails, 4 on abort, and otherwise 0 after the wide-FM
    ''' checks.
    ''' </summary>
    Private Function SenseProcMain() As Integer
        Dim strTmp As String
        Dim blk As Integer
        Dim md As Integer
        Dim row As Integer
        Dim freq As Long
        Dim freqOffset As Long
        Dim freqStop As Long
        Dim freqStep As Long

        For blk = 0 To 2
            For md = 0 To 11
                If chkSenseMeasure(blk, md).Checked Then
                    Select Case md
                        ' Modes 0–3, 8 and 10 share one basic mode and modes 4–7, 9 and 11 the
                        ' other; the replies are not checked.
                        Case 0, 1, 2, 3, 8, 10
                            If sio.SioSendData("AL~BASICMODE01", 500) <> "OK" Then
                            End If
                        Case 4, 5, 6, 7, 9, 11
                            If sio.SioSendData("AL~BASICMODE21", 500) <> "OK" Then
                            End If
                    End Select

                    Select Case md
                        Case 0, 4
                            ' Where the named receive mode is refused, a numbered form of the
                            ' command is sent instead.
                            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
                        Case 1, 5
                            If sio.SioSendData("AL~RXMODENFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE15", 500)
                        Case 2, 6
                            If sio.SioSendData("AL~RXMODEAM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE16", 500)
                        Case 3, 7
                            ' Block 3 (blk = 2) maps modes 3/7, 8/9 and 10/11 to C4FM, DMR and
                            ' DSTAR; blocks 1 and 2 use NAM, T98 and T61.
                            If blk < 2 Then
                                If sio.SioSendData("AL~RXMODENAM", 500) <> "OK" Then
                                End If
                            Else
                                If sio.SioSendData("AL~RXMODEC4FM", 500) <> "OK" Then
                                End If
                            End If
                        Case 8, 9
                            If blk < 2 Then
                                sio.SioSendData("AL~RXMODET98", 500)
                            Else
                                sio.SioSendData("AL~RXMODEDMR", 500)
                            End If
                        Case 10, 11
                            If blk < 2 Then
                                sio.SioSendData("AL~RXMODET614", 500)
                            Else
                                sio.SioSendData("AL~RXMODEDSTAR", 500)
                            End If
                    End Select

                    ' Sets the radio volume to zero, trying the two-digit form first and the
                    ' three-digit form if refused; txtRadioVol is restored after the sweep.
                    If sio.SioSendData("AL~RADIOVOL00", 500) <> "OK" Then sio.SioSendData("AL~RADIOVOL000", 500)

                    Select Case md
                        ' AM modes use txtAMvol and all other modes txtVCOvol, formatted as two
                        ' digits, e.g. 7 becomes AL~VOL07.
                        Case 2, 3, 6, 7
                            strTmp = "AL~VOL" & Format(Val(txtAMvol.Text), "00")
                        Case Else
                            strTmp = "AL~VOL" & Format(Val(txtVCOvol.Text), "00")
                    End Select
                    If sio.SioSendData(strTmp, 500) <> "OK" Then
                    End If

                    For row = 0 To 7
                        ' A row is swept only when its start, stop and step boxes are all filled.
                        If txtSenseMeasureStart(blk, row).Text <> "" AndAlso txtSenseMeasureStop(blk, row).Text <> "" AndAlso txtSenseMeasureStep(blk, row).Text <> "" Then
                            strTmp = String.Format("Block={0}, Mode={1}, Row={2}, ", blk + 1, chkSenseMeasure(blk, md).Text, row + 1)
                            If txtSensePosition.InvokeRequired Then
                                Me.Invoke(Sub() txtSensePosition.Text = strTmp)
                            Else
                                txtSensePosition.Text = strTmp
                            End If

                            ' The boxes are in MHz, e.g. 145.5 becomes 145500000 Hz. The sweep
                            ' includes the stop value: start 144, stop 146, step 1 visits 144, 145
                            ' and 146 MHz.
                            freq = CLng(CDbl(txtSenseMeasureStart(blk, row).Text) * 1000000.0)
                            freqStop = CLng(CDbl(txtSenseMeasureStop(blk, row).Text) * 1000000.0)
                            freqStep = CLng(CDbl(txtSenseMeasureStep(blk, row).Text) * 1000000.0)

                            Do Until freq > freqStop
                                strTmp = freq.ToString("#,#")
                                If txtSenseNowFreq.InvokeRequired Then
                                    Me.Invoke(Sub() txtSenseNowFreq.Text = strTmp)
                                Else
                                    txtSenseNowFreq.Text = strTmp
                                End If

                                strTmp = sio.SioSendData("AL~FREQ" & freq, 200)
                                ' A refused tuning ends the whole sweep with 3, so the volume
                                ' restore and the wide-FM checks below do not run.
                                If strTmp <> "OK" Then Return 3

                                ' Each proc records its own NG in the results file, and its return
                                ' value is not used here.
                                Select Case md
                                    Case 0, 4
                                        ' The two FM cases differ only in deviation: 3500 for
                                        ' modes 0/4 and 1500 for modes 1/5.
                                        SenseFMproc(freq, Val(txtSGlvFSK.Text), 3500)
                                    Case 1, 5
                                        SenseFMproc(freq, Val(txtSGlvFSK.Text), 1500)
                                    Case 2, 6
                                        If blk < 2 Then
                                            SenseAMproc(freq, Val(txtSGlvFSK.Text), txtProgress, "", 0)
                                        Else
                                            ' Block 3 AM sets the generator to freq plus
                                            ' txt035freqOffset while the radio stays tuned to
                                            ' freq.
                                            freqOffset = CLng(freq + CDbl(txt035freqOffset.Text))
                                            SenseAMproc(freqOffset, Val(txtSGlvFSK.Text), txtProgress, "", 0)
                                        End If
                                    Case 3, 7
                                        If blk < 2 Then
                                            SenseAMproc(freq, Val(txtSGlvFSK.Text), txtProgress, "", 0)
                                        Else
                                            SenseT98_T61proc(freq, 2)
                                        End If
                                    Case 8, 9
                                        If blk < 2 Then
                                            SenseT98_T61proc(freq, 98)
                                        Else
                                            SenseT98_T61proc(freq, 0)
                                        End If
                                    Case 10, 11
                                        If blk < 2 Then
                                            SenseT98_T61proc(freq, 61)
                                        Else
                                            SenseT98_T61proc(freq, 1)
                                        End If
                                End Select

                                If Not btnSenseAbort.Enabled Then Return 4
                                freq = freq + freqStep
                            Loop
                        End If
                    Next
                End If
            Next
        Next

        ' After the sweep, the generator-side volume goes to zero and the radio volume returns to
        ' txtRadioVol, again trying two digits, then three.
        If sio.SioSendData("AL~VOL00", 500) <> "OK" Then
        End If
        strTmp = "AL~RADIOVOL" & Format(Val(txtRadioVol.Text), "00")
        If sio.SioSendData(strTmp, 500) <> "OK" Then
            strTmp = "AL~RADIOVOL" & Format(Val(txtRadioVol.Text), "000")
            sio.SioSendData(strTmp, 500)
        End If

        Thread.Sleep(1000)

        ' Each wide-FM check sets FM receive and a basic mode, and W1–W4 first tune a fixed
        ' frequency. senseWFMmain then runs, and a result of 4 stops the remaining checks.
        If chkSenseW0.Checked Then
            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
            If sio.SioSendData("AL~BASICMODE10", 500) <> "OK" Then
            End If
            If senseWFMmain("single") = 4 Then Return 4
        End If

        If chkSenseW1.Checked Then
            If sio.SioSendData("AL~FREQ75000000", 500) <> "OK" Then
            End If
            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
            If sio.SioSendData("AL~BASICMODE11", 500) <> "OK" Then
            End If
            If senseWFMmain("+BAND1") = 4 Then Return 4
        End If

        If chkSenseW2.Checked Then
            If sio.SioSendData("AL~FREQ145000000", 500) <> "OK" Then
            End If
            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
            If sio.SioSendData("AL~BASICMODE11", 500) <> "OK" Then
            End If
            If senseWFMmain("+BAND2") = 4 Then Return 4
        End If

        If chkSenseW3.Checked Then
            If sio.SioSendData("AL~FREQ222000000", 500) <> "OK" Then
            End If
            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
            If sio.SioSendData("AL~BASICMODE11", 500) <> "OK" Then
            End If
            If senseWFMmain("+BAND3") = 4 Then Return 4
        End If

        If chkSenseW4.Checked Then
            If sio.SioSendData("AL~FREQ433000000", 500) <> "OK" Then
            End If
            If sio.SioSendData("AL~RXMODEFM", 500) <> "OK" Then sio.SioSendData("AL~RXMODE14", 500)
            If sio.SioSendData("AL~BASICMODE11", 500) <> "OK" Then
            End If
            If senseWFMmain("+BAND4") = 4 Then Return 4
        End If

        Return 0
    End Function
End Class
