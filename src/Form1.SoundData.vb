' Loads voice data from a text file into an in-memory flash image, then talks to a device over a
' serial port to erase, verify and append that image. SoundOpen reads the file line by line.
' Header lines go to SetSoundSection, hex data lines are staged by SetSoundRdData, and each
' finished voice is committed by SetSoundWtData, which packs its bytes and a 24-byte descriptor
' record into SoundWriteData and adds to the running checksums; setSoundCode then packs a summary
' code. The device routines send or compare against these shared fields, so a file must be loaded
' before SoundCheckSum, SoundCheckSumAdd, SoundWriteCode or SoundAddWrite can succeed, and
' ResetSoundData returns everything to the empty state. Each routine that calls SendAscData opens
' the port first and reaches ClosePort at comEndProc however it finishes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSoundCodeRead As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Voice-name text boxes indexed by voice number; setSoundText writes to them and
    ''' ResetSoundData clears indexes 1 through SOUND_MAX_NUMBER, so the array must reach index 254.
    ''' </summary>
    Dim txtSound() As TextBox
    ''' <summary>
    ''' Equals 2^24, which matches the 24-bit offset and length fields in each descriptor record;
    ''' the six-hex-digit sizes parsed by SetSoundSection can reach at most 16777215.
    ''' </summary>
    Const SOUND_MAX_SIZE As Integer = 16777216
    Const SOUND_MAX_NUMBER As Integer = 254
    ''' <summary>
    ''' Staging buffer for one voice's bytes; it is refilled from index 0 for each voice because
    ''' SoundOpen resets Sidx to 0 whenever a new voice title starts.
    ''' </summary>
    Dim SoundReadData() As Byte
    ''' <summary>
    ''' The 24-byte descriptor record that SetSoundWtData builds for the voice being committed.
    ''' </summary>
    Dim SoundReadState() As Byte
    ''' <summary>
    ''' Flash image: voice bytes are packed one after another from offset 0, and descriptor records
    ''' sit from offset SoundFlashSize onward, SOUND_STATE_BIT bytes apart per voice number.
    ''' </summary>
    Dim SoundWriteData() As Byte
    ''' <summary>
    ''' Row n-1 holds the descriptor built from the file for voice n; SoundAddWrite requires the
    ''' records read back from the device to match these byte for byte.
    ''' </summary>
    Dim SoundFileState(,) As Byte
    Dim SoundUnitState(,) As Byte
    ''' <summary>
    ''' Sum of every committed voice byte; SoundReadSum compares it with the sum the device reports.
    ''' </summary>
    Dim SoundSetSum As Long
    ''' <summary>
    ''' Count of voice bytes placed so far, which is also the offset where the next voice starts.
    ''' SoundOpen treats zero as "nothing loaded yet".
    ''' </summary>
    Dim SoundSetSize As Integer
    ''' <summary>
    ''' Number of voices committed so far; it is also the 1-based slot of the most recent voice.
    ''' </summary>
    Dim SoundSetNumber As Short
    Dim SoundSetCode As Long
    ''' <summary>
    ''' Sum of the 16-bit record checksums; only its low 18 bits enter SoundSetCode.
    ''' </summary>
    Dim SoundStateSum As Long
    ''' <summary>
    ''' Set only when SetSoundSection accepts a section; the device routines refuse to work, or use
    ''' placeholder progress ranges, while it is False.
    ''' </summary>
    Dim SoundSectionFlg As Boolean
    Dim SoundModel As String
    Dim SoundNumber As Integer
    Dim SoundAllSize As Integer
    Dim SoundStateSize As Integer
    ''' <summary>
    ''' Upper limit for voice data, and the offset where the descriptor area begins in
    ''' SoundWriteData.
    ''' </summary>
    Dim SoundFlashSize As Integer
    ''' <summary>
    ''' Cleared by SetSoundRdData and checked by SoundOpen after every line; a nonzero value is
    ''' reported with the line count.
    ''' </summary>
    Dim intErrCode As Short
    '送信/受信 データバッファ
    Dim OutBuffStr As String
    ''' <summary>
    ''' Reply bytes; callers read reply fields at offsets counted from stim, the character count of
    ''' the command that was sent.
    ''' </summary>
    Dim InBuff() As Byte

    ''' <summary>
    ''' Asks for a file and loads it into the shared sound state without resetting it first. A file
    ''' loaded while SoundSetSize is nonzero therefore appends its voices after those already
    ''' present, until SetSoundWtData runs out of slots or flash space.
    ''' </summary>
    Private Sub SoundOpen()
        Dim inFile As Integer
        Dim FPath As String
        Dim strLine As String
        Dim SetTitle As String
        Dim idx As Integer
        Dim Sidx As Integer
        Dim st As Short

        Dim fileDlg As New OpenFileDialog
        On Error GoTo OpenErrorProc

        '***** 追加する登録ファイルのパスを取得する *****
        With fileDlg
            .RestoreDirectory = True
            .Filter = "Sound file (*.txt)|*.txt|All files (*.*)|*.*"
            .ShowDialog() 'ダイアログボックスを表示する
        End With

        ' If the dialog is cancelled, FileName is empty, so the method returns before any state
        ' changes.
        If Len(fileDlg.FileName) = 0 Then
            Exit Sub '何も指定されていなかった場合は終了
        Else
            FPath = fileDlg.FileName 'ファイルのフルパスを取得する
        End If

        '***** ファイルを開くプロセス *****
        On Error GoTo SoundFileErrorVer
        inFile = FreeFile()   '空いているファイル番号を取得する
        FileOpen(inFile, FPath, OpenMode.Input) 'ファイルをオープンする
        Me.Cursor = Cursors.WaitCursor

        idx = 0
        ' Only the last three characters of the path are checked, case-insensitively; any other
        ' extension falls through to the version-error message.
        Select Case UCase(Microsoft.VisualBasic.Right(FPath, 3))
            Case "TXT"
                SetTitle = ""
                txtLastVoiceNumber.Text = "0"
                ' idx counts lines read, so the error message can report where parsing stopped.
                Do While Not EOF(inFile)
                    strLine = LineInput(inFile)

                    If idx = 0 Then
                        '1行目を読む
                        If Microsoft.VisualBasic.Left(strLine, 17) = "AlOne_Voice_Data_" Then
                            SetTitle = Microsoft.VisualBasic.Mid(strLine, 18, 10)
                            Sidx = 0
                            If SoundSetSize = 0 Then
                                SoundModel = "MN_ALLTYPE"
                                st = SetSoundSection("2200006421F600")
                                If st = 0 Then
                                    GoTo SoundFileErrorSize
                                End If
                            End If
                            ' The text box holds a string, but VB converts it numerically for "+
                            ' 1", so it counts voices: "2" becomes 3.
                            txtLastVoiceNumber.Text = txtLastVoiceNumber.Text + 1
                        ElseIf Microsoft.VisualBasic.Left(strLine, 17) = "Al_Voice_Section_" And Microsoft.VisualBasic.Mid(strLine, 33, 3) = "MN_" Then
                            SoundModel = Microsoft.VisualBasic.Mid(strLine, 33, 10)
                            SetTitle = Microsoft.VisualBasic.Mid(strLine, 18, 14)
                            Sidx = 0
                            st = SetSoundSection(SetTitle)
                            If st = 0 Then
                                GoTo SoundFileErrorSize
                            End If
                        Else
                            GoTo SoundFileErrorVer
                        End If
                    Else
                        ' A voice title on the second line only names the first voice. Its data
                        ' must not be committed yet, because nothing has been read for it.
                        If Microsoft.VisualBasic.Left(strLine, 17) = "AlOne_Voice_Data_" And idx = 1 Then
                            SetTitle = Microsoft.VisualBasic.Mid(strLine, 18, 10)
                            Sidx = 0
                            txtLastVoiceNumber.Text = txtLastVoiceNumber.Text + 1
                        ElseIf Microsoft.VisualBasic.Left(strLine, 17) = "ALNxt_Voice_Data_" Then
                            st = SetSoundWtData(SetTitle, Sidx)
                            If st = 0 Then
                                GoTo SoundFileErrorSize
                            End If
                            ProgMemoryBarState(SoundSetSize)
                            SetTitle = Microsoft.VisualBasic.Mid(strLine, 18, 10)
                            Sidx = 0
                            txtLastVoiceNumber.Text = txtLastVoiceNumber.Text + 1
                        Else
                            ' Any other line must be a row of hex bytes. SetSoundRdData returns
                            ' how many bytes it stored, which advances Sidx; a return of 0,
                            ' including for an empty line, aborts as a format error.
                            st = SetSoundRdData(strLine, Sidx)
                            If st = 0 Then
                                GoTo SoundFileErrorVer
                            End If
                            Sidx = Sidx + st
                        End If
                    End If
                    idx = idx + 1
                    If intErrCode <> 0 Then
                        GoTo SoundFileErrorVer
                    End If
                Loop
                ' The last voice has no following header, so it is committed here after EOF;
                ' setSoundCode must run after it so the code includes its checksum.
                st = SetSoundWtData(SetTitle, Sidx)
                If st = 0 Then
                    GoTo SoundFileErrorSize
                End If
                setSoundCode()
                ProgMemoryBarState(SoundSetSize)
            Case Else
                GoTo SoundFileErrorVer
        End Select
        FileClose(inFile)
        Me.Cursor = Cursors.Default
        GoTo OpenEndProc          '終了処理ロジックへ分岐する

OpenErrorProc: 'エラー発生時の処理ロジック
        FileClose(inFile)
        GoTo OpenEndProc          '終了処理ロジックへ分岐する
' Reached without closing the file here, but execution never leaves before OpenEndProc, which
' closes it.
SoundFileErrorSize:
        MessageBox.Show("Size Over", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo OpenEndProc          '終了処理ロジックへ分岐する
SoundFileErrorVer:
        ' No GoTo follows the message, so execution falls through into OpenEndProc, which closes
        ' the file and restores the cursor.
        FileClose(inFile)
        If intErrCode <> 0 Then
            MessageBox.Show("Error Code = " & intErrCode & " ; Line = " & idx, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show("File Open Error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
OpenEndProc: '終了処理ロジック
        FileClose(inFile)
        Me.Cursor = Cursors.Default
    End Sub
    '-------------------------------
    'サウンド情報エリアの設定
    '　セクション情報(15文字)　
    '　　19..0:	サウンドサイズ(合計)
    '　　23..20:	未定
    '　　31..24: 登録音声数
    '　　23..0:　フラッシュ使用サイズ　
    '-------------------------------
    Private Function SetSoundSection(ByVal strLine As String) As Short
        Dim AllSize As Integer
        Dim Number As Integer
        Dim FlashSize As Integer
        Dim StateSize As Integer

        AllSize = Val("&H" & Mid(strLine, 1, 6) & "&")
        Number = Val("&H" & Mid(strLine, 7, 2))
        FlashSize = Val("&H" & Mid(strLine, 9, 6) & "&")
        StateSize = AllSize - FlashSize
        If AllSize > SOUND_MAX_SIZE Or AllSize <= 0 Then
            Return 0
        ElseIf FlashSize > SOUND_MAX_SIZE Or FlashSize <= 0 Then
            Return 0
        ElseIf Number > SOUND_MAX_NUMBER Or Number <= 0 Then
            Return 0
        ElseIf StateSize < Number * SOUND_STATE_BIT Or (StateSize Mod SOUND_NUMBER) <> 0 Then
            Return 0
        Else
            SoundNumber = Number
            SoundAllSize = AllSize
            SoundStateSize = StateSize
            SoundFlashSize = FlashSize
            SoundSectionFlg = True
            Return 1
        End If
    End Function
    '-------------------------------
    'サウンドデータの読み込み
    '-------------------------------
    Private Function SetSoundRdData(ByVal strLine As String, ByVal intCnt As Integer) As Short
        Dim i As Short
        Dim k As Short
        Dim idx As Short
        Dim wk As String
        Dim temp As Short

        intErrCode = 0                          'エラーコードをクリアする
        k = strLine.Length
        ' Integer division drops a trailing partial token. "0x1F,0x20" has length 9, which gives k
        ' = 1, so only 0x1F is read.
        k = k \ 5
        If k <= 0 Then
            Return 0
        ElseIf intCnt + k >= SoundFlashSize Then
            Return 0
        Else
            For i = 0 To k - 1
                idx = i * 5 + 1
                If Microsoft.VisualBasic.Mid(strLine, idx, 2) = "0x" And Microsoft.VisualBasic.Mid(strLine, idx + 4, 1) = "," Then
                    wk = Microsoft.VisualBasic.Mid(strLine, idx + 2, 2)
                    temp = Val("&H" & wk)
                    If temp < 0 Or temp > 255 Then
                        Return 0
                    Else
                        SoundReadData(intCnt + i) = temp
                    End If
                Else
                    Return 0
                End If
            Next i
            Return k
        End If
    End Function
    '-------------------------------
    'サウンドデータの書き込み設定
    '　データ情報エリアの設定
    '　　23..0: データサム
    '　　31..24:	データサイズ
    '　　49..32: フラッシュ開始位置
    '　　63..50: 未定
    '-------------------------------
    Private Function SetSoundWtData(ByVal RdTitle As String, ByVal RdSize As Integer) As Short
        Dim slen As Short
        Dim i As Integer
        Dim temp As Integer
        Dim DataSum As Long
        Dim LenSum As Integer

        ' The slot counter is advanced before the size check, so a size failure still uses up one
        ' voice number.
        If SoundSetNumber < SoundNumber Then
            SoundSetNumber = SoundSetNumber + 1
        Else
            Return 0
        End If
        If SoundSetSize + RdSize > SoundFlashSize Then
            Return 0
        Else
            DataSum = 0
            For i = 0 To RdSize - 1
                SoundWriteData(SoundSetSize + i) = SoundReadData(i)
                DataSum = DataSum + SoundReadData(i)
            Next i
            SoundSetSize = SoundSetSize + RdSize
            ' Descriptor layout: byte 0 is the voice number, bytes 1–3 the start offset, and bytes
            ' 4–6 the length, each big-endian. For example, 3 bytes placed after 256 earlier bytes
            ' give 00 01 00 and 00 00 03.
            SoundReadState(0) = SoundSetNumber
            ' ">>" binds tighter than "-" in VB, so the offset is SoundSetSize minus the
            ' right-shifted RdSize, not the shifted start offset.
            SoundReadState(1) = (SoundSetSize - RdSize >> 16) And &HFF
            SoundReadState(2) = (SoundSetSize - RdSize >> 8) And &HFF
            SoundReadState(3) = (SoundSetSize - RdSize >> 0) And &HFF
            SoundReadState(4) = (RdSize >> 16) And &HFF
            SoundReadState(5) = (RdSize >> 8) And &HFF
            SoundReadState(6) = (RdSize >> 0) And &HFF
            slen = RdTitle.Length
            ' Bytes 7–16 hold up to 10 title characters, zero-padded; SoundOpen cuts titles to 10
            ' characters with Mid(…, 18, 10).
            For i = 7 To 16
                SoundReadState(i) = 0
            Next i
            If slen > 0 Then
                For i = 1 To slen
                    SoundReadState(7 + (i - 1)) = (Asc(Microsoft.VisualBasic.Mid(RdTitle, i, 1))) And &HFF
                Next i
            End If
            ' Bytes 17–20 hold the byte sum big-endian. For example, bytes 10, 20 and 30 give 00
            ' 00 00 3C. Byte 21 is always FF.
            SoundReadState(17) = (DataSum >> 24) And &HFF
            SoundReadState(18) = (DataSum >> 16) And &HFF
            SoundReadState(19) = (DataSum >> 8) And &HFF
            SoundReadState(20) = (DataSum >> 0) And &HFF
            SoundReadState(21) = &HFF
            LenSum = 0
            ' Bytes 22–23 are the 16-bit sum of bytes 0–21; SoundAddWrite applies the same check
            ' to records it reads back from the device.
            For i = 0 To 21
                LenSum = LenSum + SoundReadState(i)
            Next i
            SoundReadState(22) = (LenSum >> 8) And &HFF
            SoundReadState(23) = (LenSum >> 0) And &HFF
            For i = 0 To 23
                ' The record for voice n goes to SoundFlashSize + (n-1)*SOUND_STATE_BIT, right
                ' after the voice-data area.
                SoundWriteData(SoundFlashSize + (SoundSetNumber - 1) * SOUND_STATE_BIT + i) = SoundReadState(i)
            Next i

            temp = 0
            temp = temp + SoundReadState(17) : temp = temp * 256 + SoundReadState(18)
            temp = temp * 256 + SoundReadState(19) : temp = temp * 256 + SoundReadState(20)
            SoundSetSum = SoundSetSum + DataSum

            temp = 0
            temp = temp + SoundReadState(22) : temp = temp * 256 + SoundReadState(23)
            SoundStateSum = SoundStateSum + temp

            setSoundText(SoundSetNumber, RdTitle)
            For i = 0 To 23
                SoundFileState(SoundSetNumber - 1, i) = SoundReadState(i)
            Next i
            Return 1
        End If
    End Function
    '-------------------------------
    'サウンドデータの書き込み設定
    '-------------------------------
    Private Sub setSoundCode()
        SoundSetCode = 0
        SoundSetCode = SoundSetCode + SoundFlashSize
        SoundSetCode = ((SoundSetCode >> 16) << 8) + SoundNumber
        SoundSetCode = (SoundSetCode << 18)
        SoundSetCode = SoundSetCode + (SoundStateSum And &H3FFFF)
    End Sub
    '-------------------------------
    'サウンドデータの初期化
    '-------------------------------
    Private Sub ResetSoundData()
        Dim i As Integer

        '保存データクリア
        SoundSetSize = 0
        SoundSetNumber = 0
        SoundSetCode = 0
        For i = 1 To SOUND_MAX_NUMBER
            setSoundText(i, "")
        Next i
        For i = 0 To (SOUND_MAX_SIZE - 1)
            SoundWriteData(i) = 0
        Next i
        For i = 0 To (SOUND_MAX_SIZE - 1)
            SoundReadData(i) = 0
        Next i
        For i = 0 To 23
            SoundReadState(i) = 0
        Next i
        SoundNumber = 0
        SoundAllSize = 0
        SoundStateSize = 0
        SoundFlashSize = 0
        SoundSetSum = 0
        SoundStateSum = 0
        SoundSectionFlg = False
        SoundModel = ""
        txtSoundCodeRead.Text = ""                      'テキストボックスをクリアする
        txtSoundCodeRead.BackColor = Color.White
        ProgMemoryBarState(0)
        ProgWriteBarState(0, 0)
    End Sub

    '-------------------------------
    'サウンドデータの設定
    '-------------------------------
    Private Sub setSoundText(ByVal txtNmber As Short, ByVal txtName As String)
        txtSound(txtNmber).Text = txtName
    End Sub
    '-------------------------------
    'サウンドデータの消去
    '-------------------------------
    Private Function SoundErase() As Short
        Dim result As Short
        Dim temp As Short
        Dim txdata As Integer
        Dim stim As Short
        Dim ctim As Short
        Dim ptim As Integer
        Dim ltim As Integer
        Dim errKeyErase As Boolean

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError

        OpenPort()
        ' With no section loaded, a fixed 100/50 progress range is used, because SoundFlashSize is
        ' still 0.
        If SoundSectionFlg = False Then
            ptim = 100
            ltim = 50
            errKeyErase = True
        Else
            ptim = SoundFlashSize
            ltim = SoundFlashSize \ 2
        End If
        ProgWriteBarState(0, ptim)
        ' stim equals the character count of OutBuffStr including vbCr: 12 + 1 = 13. ctim is the
        ' count SendAscData must reach before the reply is judged.
        stim = 13
        ctim = 17
        OutBuffStr = "AL~SDCONNECT" & vbCr
        txdata = SendAscData(stim, ctim, 1)
        If txdata >= ctim Then
            temp = OKorNG(stim)
            If temp <> 3 Then
                GoTo SoundConectError
            End If
        Else
            GoTo SoundConectError
        End If

        ProgWriteBarState(ltim, ptim)
        stim = 11
        ctim = 15
        OutBuffStr = "AL~SDERASE" & vbCr
        txdata = SendAscData(stim, ctim, 60)

        If txdata >= ctim Then
            temp = OKorNG(stim)
            If temp = 0 Then
                ProgWriteBarState(ptim, ptim)
                result = temp
            Else
                result = 8
            End If
        Else
            result = 8
        End If
        GoTo comEndProc
comError:
        result = 8
        GoTo comEndProc
SoundConectError:
        result = 1
comEndProc:
        ClosePort()
        SoundErase = result
    End Function
    '-------------------------------
    'サウンドデータのチェックサム確認
    '-------------------------------
    Private Function SoundCheckSum() As Short
        Dim result As Short
        Dim temp As Short
        Dim txdata As Integer
        Dim stim As Short
        Dim ctim As Short

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError

        OpenPort()
        If SoundSectionFlg Then
            ProgWriteBarState(0, SoundFlashSize)
            stim = 9
            ctim = 13
            OutBuffStr = "AL~SDSUM" & vbCr
            txdata = SendAscData(stim, ctim, 1)

            If txdata >= ctim Then
                temp = OKorNG(stim)
                If temp = 0 Then
                    ProgWriteBarState(SoundFlashSize, SoundFlashSize)
                    result = temp
                Else
                    result = 8
                End If
            Else
                result = 8
            End If
        Else
            GoTo SoundNoSection
        End If
        GoTo comEndProc
comError:
        result = 8
        GoTo comEndProc
SoundNoSection:
        result = 1
comEndProc:
        ClosePort()
        SoundCheckSum = result
    End Function
    '-------------------------------
    'サウンドデータの追加チェックサム確認
    '-------------------------------
    Private Function SoundCheckSumAdd(ByVal UnitNumber As Short, ByVal SetNumber As Short) As Short
        Dim result As Short
        Dim wNumber As String
        Dim temp As Short
        Dim txdata As Integer
        Dim stim As Short
        Dim ctim As Short

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError

        OpenPort()
        If SoundSectionFlg Then
            ProgWriteBarState(0, SoundFlashSize)
            wNumber = ""
            wNumber = wNumber + Hex((UnitNumber >> 4) And &HF)
            wNumber = wNumber + Hex((UnitNumber >> 0) And &HF)
            wNumber = wNumber + Hex((SetNumber >> 4) And &HF)
            wNumber = wNumber + Hex((SetNumber >> 0) And &HF)
            stim = 14
            ctim = 18
            OutBuffStr = "AL~SDASUM" & wNumber & vbCr
            txdata = SendAscData(stim, ctim, 2)

            If txdata >= ctim Then
                temp = OKorNG(stim)
                If temp = 0 Then
                    ProgWriteBarState(SoundFlashSize, SoundFlashSize)
                    result = temp
                Else
                    result = 8
                End If
            Else
                result = 8
            End If
        Else
            GoTo SoundNoSection
        End If
        GoTo comEndProc
comError:
        result = 8
        GoTo comEndProc
SoundNoSection:
        result = 1
comEndProc:
        ClosePort()
        SoundCheckSumAdd = result
    End Function
    '-------------------------------
    'サウンドデータの読み出し
    '-------------------------------
    Private Function SoundReadSum() As Short
        Dim result As Short
        Dim wNumber As String
        Dim sNumber As Long
        Dim txdata As Integer
        Dim stim As Short
        Dim ctim As Short

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError

        OpenPort()
        stim = 10
        ctim = 20
        OutBuffStr = "AL~SDRSUM" & vbCr
        txdata = SendAscData(stim, ctim, 1)

        If txdata >= ctim Then
            wNumber = Chr(InBuff(stim + 2)) & Chr(InBuff(stim + 3)) & Chr(InBuff(stim + 4)) & Chr(InBuff(stim + 5)) & Chr(InBuff(stim + 6)) & Chr(InBuff(stim + 7)) & Chr(InBuff(stim + 8)) & Chr(InBuff(stim + 9))
            sNumber = Val("&H" & wNumber)
            If SoundSetSum = sNumber Then
                result = 0
            Else
                GoTo SoundNoSection
            End If
        Else
            GoTo SoundNoSection
        End If
        GoTo comEndProc
comError:
        result = 8
        GoTo comEndProc
SoundNoSection:
        result = 1
comEndProc:
        ClosePort()
        SoundReadSum = result
    End Function
    '-------------------------------
    'サウンドデータの読み出し
    '-------------------------------
    Private Function SoundReadCode() As String
        Dim result As String
        Dim wNumber As String
        Dim txdata As Integer
        Dim stim As Short
        Dim ctim As Short

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError

        OpenPort()
        stim = 9
        ctim = 19
        OutBuffStr = "AL~SDCDR" & vbCr
        txdata = SendAscData(stim, ctim, 1)

        If txdata >= ctim Then
            wNumber = Chr(InBuff(stim + 2)) & Chr(InBuff(stim + 3)) & Chr(InBuff(stim + 4)) & Chr(InBuff(stim + 5)) & Chr(InBuff(stim + 6)) & Chr(InBuff(stim + 7)) & Chr(InBuff(stim + 8)) & Chr(InBuff(stim + 9))
            result = wNumber
        Else
            GoTo SoundNoSection
        End If
        GoTo comEndProc
comError:
        result = PrmStrError            'エラーコードをセット
        GoTo comEndProc
SoundNoSection:
        result = PrmStrError            'エラーコードをセット
comEndProc:
        ClosePort()
        SoundReadCode = result
    End Function
    '-------------------------------
    'サウンドデータの書き込み
    '-------------------------------
    Private Function SoundWriteCode() As Short
        Dim wNumber As String
        Dim temp As Short

        If SoundSetCode = 0 Then
            Return 1
        Else
            wNumber = "AL~SDCDW"
            wNumber = wNumber + Hex((SoundSetCode >> 28) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 24) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 20) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 16) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 12) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 8) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 4) And &HF)
            wNumber = wNumber + Hex((SoundSetCode >> 0) And &HF)
            temp = SetRfUnitCmd(wNumber, True)
            If temp = 0 Then
                Return 0
            Else
                Return 1
            End If
        End If
    End Function

    ''' <summary>
    ''' Appends the loaded voices after those already on the device. It reads each slot's record,
    ''' checks that the stored voices match the file's first records, and sums their lengths to find
    ''' where new data starts. It then erases the state area and writes with SoundWrite before
    ''' verifying with SoundCheckSumAdd. Results: 0 (the unset default) for success, 1 for a failed
    ''' check before writing begins, 8 for an early runtime error, 9 for a record mismatch, 10 for
    ''' any failure after setErr is set, and 11 when the device already holds all voices.
    ''' </summary>
    Private Function SoundAddWrite() As Short
        Dim i As Short                      'サウンドドライブナンバー
        Dim stim As Short                   '送信データバッファのサイズ
        Dim ctim As Short                   '受信データバッファのサイズ
        Dim txdata As Integer               '送信データンバッファの使用サイズ
        Dim wCnt As Integer
        Dim sCnt As Integer
        Dim fractionSize As Integer
        Dim n As Integer

        Dim number As Short
        Dim setErr As Short
        Dim temp As Short
        Dim txdata1 As Integer               '送信データンバッファの使用サイズ
        Dim str1 As String

        Dim wNumber As Integer
        Dim sNumber As Integer

        setErr = 0

        SetBaudRat(cmbBaud.SelectedItem)
        OutBuffStr = ""
        On Error GoTo comError


        OpenPort()
        If SoundSectionFlg Then
            ProgWriteBarState(0, SoundFlashSize)
            ProgWriteBarState((SoundFlashSize \ 2), SoundFlashSize)
            ' SoundUnitState rows are cleared so that slots the device reports as empty keep all
            ' zero bytes.
            For i = 0 To (SoundSetNumber - 1)
                For n = 0 To 23
                    SoundUnitState(i, n) = 0
                Next n
            Next i

            number = 0
            ' Slot numbers are sent as two hex digits, so slot 10 gives "AL~SDSTREAD0A". A leading
            ' record byte of 0 marks an empty slot, which is skipped without being counted.
            For i = 1 To SoundSetNumber
                str1 = ""
                str1 = str1 + Hex((i >> 4) And &HF)
                str1 = str1 + Hex((i >> 0) And &HF)
                stim = 14
                ctim = 40
                OutBuffStr = "AL~SDSTREAD" & str1 & vbCr
                txdata = SendAscData(stim, ctim, 10)
                If txdata >= ctim Then
                    If InBuff(stim) <> 0 Then
                        wNumber = 0
                        ' Recomputes the record's 16-bit checksum the same way SetSoundWtData
                        ' built it; a mismatch is treated as a communication failure.
                        For n = 0 To 21
                            wNumber = wNumber + InBuff(stim + n)
                        Next n
                        sNumber = InBuff(stim + 22) * 256 + InBuff(stim + 23)
                        If wNumber <> sNumber Then
                            GoTo SoundConectError
                        Else
                            For n = 0 To 23
                                SoundUnitState(i - 1, n) = InBuff(stim + n)
                            Next n
                            number = number + 1
                        End If
                    Else
                        'データ未作成
                    End If
                Else
                    GoTo SoundConectError
                End If
            Next i
            If number >= SoundSetNumber Then
                'データが存在するならば、ドライブは埋まり
                SoundAddWrite = 11
                GoTo comEndProc
            End If
            ' The device's voices must equal the file's first `number` descriptors exactly, byte
            ' for byte; otherwise nothing is written.
            For i = 0 To (number - 1)
                For n = 0 To 23
                    If SoundUnitState(i, n) <> SoundFileState(i, n) Then
                        'データの一致なし
                        GoTo SoundWriteError
                    End If
                Next n
            Next i
            sCnt = 0
            ' Bytes 4–6 of each stored record are its big-endian length, so sCnt is the byte count
            ' already on the device and therefore where the appended data begins.
            For i = 0 To (number - 1)
                wCnt = 0
                wCnt = SoundUnitState(i, 4) * 65536
                wCnt = wCnt + SoundUnitState(i, 5) * 256
                wCnt = wCnt + SoundUnitState(i, 6)
                sCnt = sCnt + wCnt
            Next i
            wCnt = sCnt
            ' Example: wCnt 4660 gives 4660 Mod 256 = 52 and fractionSize 204; a multiple of 256 gives 256,
            ' not 0.
            fractionSize = 256 - (wCnt Mod 256)
            n = number

            ' From here on the device can be modified, so every failure is reported as 10.
            setErr = 1

            stim = 13
            ctim = 17
            OutBuffStr = "AL~SDCONNECT" & vbCr
            txdata = SendAscData(stim, ctim, 1)
            If txdata >= ctim Then
                temp = OKorNG(stim)
                If temp <> 3 Then
                    GoTo SoundConectError
                End If
            Else
                GoTo SoundConectError
            End If

            stim = 13
            ctim = 17
            OutBuffStr = "AL~SDSTERASE" & vbCr
            txdata1 = SendAscData(stim, ctim, 10)

            If txdata1 >= ctim Then
                temp = OKorNG(stim)
                If temp <> 0 Then
                    GoTo SoundConectError
                End If
            Else
                GoTo SoundConectError
            End If

            ProgWriteBarState(SoundFlashSize, SoundFlashSize)

            temp = SoundWrite(wCnt, fractionSize)
            If temp <> 0 Then
                GoTo SoundConectError
            End If
            temp = SoundCheckSumAdd(n, SoundSetNumber)
            If temp <> 0 Then
                GoTo SoundConectError
            End If
        Else
            GoTo SoundConectError
        End If
        GoTo comEndProc
comError:
        If setErr Then
            SoundAddWrite = 10
        Else
            SoundAddWrite = 8
        End If
        GoTo comEndProc
SoundConectError:
        If setErr Then
            SoundAddWrite = 10
        Else
            SoundAddWrite = 1
        End If
        GoTo comEndProc
SoundWriteError:
        SoundAddWrite = 9
comEndProc:
        setErr = 0
        ClosePort()
    End Function

End Class
