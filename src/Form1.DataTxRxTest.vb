' Runs serial data-transfer tests between a radio under test on sio2 and a jig on sio3, and checks
' the RTS/CTS lines on sio2, sio3 or sio4. A test button puts sio2 into the mode it needs and
' calls StartDataTest, which opens both ports, resets the counters and starts Timer3 and Timer4.
' On each tick, Timer3 builds one numbered frame and sends it from one port. Timer4 polls the
' other port, reads whole frames and checks that each frame's sequence byte matches the number
' received so far. Both timers share the counters, the test mode and the retry count, and either
' one can restart the run, set a blue or red verdict, or call StopDataTest.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The names of this box and txtCTSRTS2 decide in TestRTS_CTS whether the line test runs on
    ''' sio2 or sio3.
    ''' </summary>
    Friend WithEvents txtCTSRTS As System.Windows.Forms.TextBox
    Friend WithEvents txtCTSRTS2 As System.Windows.Forms.TextBox


    '文字列受信データ


    '仮想COMポート
    Public sio2 As serial_io
    ''' <summary>
    ''' sio3 is the jig port opened by SetJIG, and sio2 is the radio port opened by SetDUT; the data
    ''' tests read and write both of them.
    ''' </summary>
    Public sio3 As serial_io
    ''' <summary>
    ''' Used only by the RS-232C line test, which sets its baud rate from cmbBaud and restores its
    ''' line-ending flags afterwards.
    ''' </summary>
    Public sio4 As serial_io


    'テスト用
    Private intTxCounter As Integer
    ''' <summary>
    ''' intTxCounter counts frames sent and this counts frames received in order; the low byte of
    ''' each is the frame sequence number, and their difference is the delay Timer3 checks.
    ''' </summary>
    Private intRxCounter As Integer
    ''' <summary>
    ''' Holds a TxRxTest value that decides which port sends (Timer3) and which port receives
    ''' (Timer4).
    ''' </summary>
    Private intTestMode As Integer
    ''' <summary>
    ''' Restarts used in the current run; rdoRetry1 allows one and rdoRetry2 allows two.
    ''' </summary>
    Private intTxRxRetryCounter As Integer

    ''' <summary>
    ''' Must hold up to 1150 bytes, the longest frame Timer3 builds.
    ''' </summary>
    Private TxBuff() As Byte
    ''' <summary>
    ''' Receives a whole frame in Timer4, and also the bytes drained after a retry, which can be
    ''' more than one frame.
    ''' </summary>
    Private RxBuff() As Byte

    ''' <summary>
    ''' Each entry is a hex string giving one byte per two characters, so a 512-byte payload needs
    ''' 1024 characters; entries are picked by intTxCounter Mod 64 and the entry after it.
    ''' </summary>
    Private arGPS As System.Array

    Private Const SOUND_NUMBER As Integer = 256

    Private Sub btnRxTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRxTest.Click, btnTxTest.Click, btnTxRxTest.Click, btnRxTestSTJR.Click, btnTxRxTestSTJRT.Click, btnRxTestSTJRT.Click, btnTxTestSTJRT.Click, btnTxTestALT26.Click

        ' Command replies are read with echo on and CR/LF handling off; the plain buttons below
        ' use the opposite settings for the data test.
        If (sender.name = btnRxTestSTJR.Name) OrElse (sender.name = btnRxTestSTJRT.Name) OrElse (sender.name = btnTxTestSTJRT.Name) OrElse (sender.name = btnTxRxTestSTJRT.Name) Then
            sio2.ECHO = True
            sio2.CRLF = False
            sio2.TAIL_ONLY = False
            sio2.NO_CR = False

            If (sender.name = btnRxTestSTJRT.Name) OrElse (sender.name = btnTxTestSTJRT.Name) OrElse (sender.name = btnTxRxTestSTJRT.Name) Then

                ' If the first "++++" does not return "@00", it is sent once more before giving
                ' up.
                strRx = sio2.SioSendData("++++", 200)
                If (strRx <> "@00") Then

                    strRx = sio2.SioSendData("++++", 200)

                    If (strRx <> "@00") Then

                        MsgBox("無線機をコマンドモードに移行できませんでした")
                        sio2.ECHO = False
                        sio2.CRLF = True
                        sio2.TAIL_ONLY = True
                        sio2.NO_CR = False
                        sio2.SioClose()
                        Exit Sub
                    End If

                End If


            End If


            ' The format must be set while in command mode; the failure messages give DRARALIN as
            ' 512 bytes and CSR as 400, which match the frame lengths Timer3 and Timer4 use.
            If btnTxRxModeDRARALIN.Checked Then
                strRx = sio2.SioSendData("AL~FORMAT1", 200)
                If (strRx <> "OK") Then
                    MsgBox("FORMATをALINCO(512bytes)に設定できませんでした")
                    sio2.ECHO = False
                    sio2.CRLF = True
                    sio2.TAIL_ONLY = True
                    sio2.NO_CR = False
                    sio2.SioClose()
                    Exit Sub
                End If
            ElseIf btnTxRxModeCSR.Checked Then
                If (sio2.SioSendData("AL~FORMAT0", 500) <> "OK") Then
                    MsgBox("FORMATをCSR(400bytes)に設定できませんでした")
                    sio2.ECHO = False
                    sio2.CRLF = True
                    sio2.TAIL_ONLY = True
                    sio2.NO_CR = False
                    sio2.SioClose()
                    Exit Sub
                End If
            End If

            If (sender.name = btnRxTestSTJRT.Name) OrElse (sender.name = btnTxTestSTJRT.Name) OrElse (sender.name = btnTxRxTestSTJRT.Name) Then
                If (sio2.SioSendData("++++", 200) <> "@02") Then

                    If (sio2.SioSendData("++++", 200) <> "@02") Then

                        MsgBox("無線機をデータモードに移行できませんでした")
                        sio2.ECHO = False
                        sio2.CRLF = True
                        sio2.TAIL_ONLY = True
                        sio2.NO_CR = False
                        sio2.SioClose()
                        Exit Sub
                    End If
                End If

            End If
            ' Leaves 1.5 s between the last mode command and the first frame Timer3 sends.
            Wait(1500)

        Else
            ' The ALT26 button sends numbered text lines and returns without starting the timed
            ' test.
            If (sender.name = btnTxTestALT26.Name) Then

                sio2.ECHO = True
                sio2.CRLF = False
                sio2.TAIL_ONLY = False
                sio2.NO_CR = False

                sio2.SioOpen()

                btnTxRxModeALT26.Checked = True
                Dim strTxData As String

                For i As Integer = 0 To Val(txtRetryCount.Text)

                    strTxData = "AL~TXDATA"
                    strTxData += i.ToString("D4")
                    txtTestStatus.Text = strTxData

                    ' Pads each line with 17 dashes after "AL~TXDATA" and the four-digit index,
                    ' then ends it with CR.
                    For j As Integer = 0 To 16

                        strTxData += "-"

                    Next
                    strTxData += vbCr
                    strRx = sio2.SioSendData(strTxData, 2000)
                    ' The first reply other than "Next" stops the loop.
                    If (strRx <> "Next") Then
                        Exit For
                    End If

                Next

                sio2.SioClose()


                Exit Sub

            End If

            sio2.ECHO = False
            sio2.CRLF = True
            sio2.TAIL_ONLY = True
            sio2.NO_CR = False

            ' Plain buttons always run with the DRARALIN radio button selected, whatever was chosen
            ' before.
            btnTxRxModeDRARALIN.Checked = True

        End If


        ' In Rx runs the jig sends and the radio is read; in Tx runs and in the first half of TxRx
        ' runs the radio sends and the jig is read.
        If (sender.name = btnRxTest.Name) OrElse (sender.name = btnRxTestSTJR.Name) OrElse (sender.name = btnRxTestSTJRT.Name) Then
            StartDataTest(TxRxTest.Rx, "受信検査")
        ElseIf (sender.name = btnTxRxTest.Name) OrElse (sender.name = btnTxRxTestSTJRT.Name) Then
            StartDataTest(TxRxTest.TR_Tx, "送受信検査の送信")
        ElseIf (sender.name = btnTxTestSTJRT.Name) OrElse (sender.name = btnTxTest.Name) Then
            StartDataTest(TxRxTest.Tx, "送信検査")
        ElseIf (sender.name = btnTxTestALT26.Name) Then
            StartDataTest(TxRxTest.Tx, "送信検査")
        End If

    End Sub

    ''' <summary>
    ''' Timer3 starts at 1 ms, so the first frame goes out at once, and then sets its own interval;
    ''' Timer4 checks the receiving port every 100 ms. Timer4 also calls this to start the TR_Rx
    ''' half, which reopens the ports and zeroes the counters.
    ''' </summary>
    Private Sub StartDataTest(ByVal testMode As Integer, ByVal strItem As String)

        ' On failure the test stops before any timer or counter is touched.
        If (SetDUT() = False) Then
            MessageBox.Show("ERR")

            Exit Sub
        End If

        If (SetJIG() = False) Then
            MessageBox.Show("ERR")

            Exit Sub
        End If


        txtTestRx.Text = ""

        btnTxTest.Enabled = False
        btnRxTest.Enabled = False
        btnStopTest.Enabled = True
        txtTestStatus.ForeColor = Color.Black

        If strItem <> "" Then
            txtTestStatus.Text = strItem
        End If

        txtTestCounter.Text = ""

        intTxCounter = 0
        intRxCounter = 0
        intTestMode = testMode
        Timer3.Interval = 1
        Timer3.Enabled = True
        Timer4.Interval = 100
        Timer4.Enabled = True


        intTxRxRetryCounter = 0
        ' Marks the first attempt; each retry replaces this with "2回目", "3回目".
        txtRetryCount.Text = "初回"

    End Sub


    ''' <summary>
    ''' Returns False when the port cannot be opened.
    ''' </summary>
    Private Function SetDUT() As Boolean

        SetDUT = sio2.SioOpen()

    End Function

    ''' <summary>
    ''' Opens the jig port; StartDataTest shows "ERR" and stops if this fails.
    ''' </summary>
    Private Function SetJIG() As Boolean

        SetJIG = sio3.SioOpen()

    End Function


    Private Sub btnStopTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopTest.Click

        StopDataTest()

    End Sub


    ''' <summary>
    ''' Timer3 is stopped first so no new frame is sent, and Timer4 stays enabled through the 1.5 s
    ''' wait. Then Timer4 is stopped, the start buttons come back and both ports are closed.
    ''' </summary>
    Private Sub StopDataTest()
        lblTxRxTest.Visible = False

        Timer3.Enabled = False
        Wait(1500)
        Timer4.Enabled = False
        btnTxTest.Enabled = True
        btnRxTest.Enabled = True
        btnStopTest.Enabled = False
        sio2.SioClose()
        sio3.SioClose()

    End Sub


    ''' <summary>
    ''' Builds one frame whose sequence byte is intTxCounter Mod 256 and sends it. The length chosen
    ''' here must match the one Timer4 works out from the same check boxes, because Timer4 reads
    ''' exactly that many bytes per frame.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        ' The first frame after a start or retry sets a longer gap before the second frame: 2000
        ' ms with chk1024, otherwise 1300 ms. Later frames follow every 1000 ms.
        If (intTxCounter = 0) Then
            If (chk1024.Checked = True) Then
                Timer3.Interval = 2000

            Else
                Timer3.Interval = 1300

            End If
        Else
            If (chk1024.Checked = True) Then
                Timer3.Interval = 1000

            Else
                Timer3.Interval = 1000

            End If


        End If


        Dim x As Integer
        Dim len As Integer
        ' An ISRI frame has 9 fixed header bytes followed by 512 payload bytes, 521 bytes in all.
        If (chkISRI.Checked = True) Then

            TxBuff(0) = &H3E
            TxBuff(1) = &H61
            TxBuff(2) = &H62
            TxBuff(3) = &H20
            TxBuff(4) = &H35
            TxBuff(5) = &H31
            TxBuff(6) = &H32
            TxBuff(7) = &HD
            TxBuff(8) = &HA

            ' Each payload byte comes from two hex characters: "&H" & "3F" converts to the byte
            ' 63. The loop fills indexes 9 to 520.
            For x = 0 To 256 * 2 - 1
                TxBuff(x + 9) = "&H" & Mid(arGPS(intTxCounter Mod 64), 1 + x * 2, 2)

            Next

            ' The sequence number overwrites the first payload byte after the loop has run; Timer4
            ' reads it back from hex characters 19 and 20. For example, frame 300 carries 300 Mod
            ' 256 = 44.
            TxBuff(9) = intTxCounter Mod 256

            len = 9 + 256 * 2
        Else
            ' The size options are checked in the same order as in Timer4: chkISRI, chk1100byte,
            ' chk1024, the CSR radio button, and otherwise 512 bytes.
            If (chk1100byte.Checked = True) Then
                ' With chkSameCharacter, every byte equals the sequence number, so byte 0 needs no
                ' overwrite.
                If (chkSameCharacter.Checked = True) Then
                    For i As Integer = 0 To 1150 - 1
                        TxBuff(i) = intTxCounter Mod 256
                    Next
                Else
                    For i As Integer = 0 To 512 - 1
                        TxBuff(i) = "&H" & Mid(arGPS(intTxCounter Mod 64), 1 + i * 2, 2)
                    Next

                    ' The second block of 512 bytes comes from the next arGPS entry.
                    For i As Integer = 512 To 1024 - 1
                        TxBuff(i) = "&H" & Mid(arGPS((intTxCounter Mod 64) + 1), 1 + (i - 512) * 2, 2)

                    Next


                    ' The last 126 bytes repeat the start of that same next entry.
                    For i As Integer = 1024 To 1150 - 1
                        TxBuff(i) = "&H" & Mid(arGPS((intTxCounter Mod 64) + 1), 1 + (i - 1024) * 2, 2)

                    Next
                    ' Byte 0 carries the sequence number that Timer4 reads at hex position 1.
                    TxBuff(0) = intTxCounter Mod 256
                End If

                len = 1150


            ElseIf (chk1024.Checked = True) Then
                If (chkSameCharacter.Checked = True) Then
                    For i As Integer = 0 To 512 * 2 - 1
                        TxBuff(i) = intTxCounter Mod 256
                    Next
                Else


                    For i As Integer = 0 To 512 - 1
                        TxBuff(i) = "&H" & Mid(arGPS(intTxCounter Mod 64), 1 + i * 2, 2)
                    Next

                    For i As Integer = 512 To 512 * 2 - 1
                        TxBuff(i) = "&H" & Mid(arGPS((intTxCounter Mod 64) + 1), 1 + (i - 512) * 2, 2)

                    Next

                    TxBuff(0) = intTxCounter Mod 256

                End If

                len = 512 * 2

            ElseIf (btnTxRxModeCSR.Checked = True) Then
                If (chkSameCharacter.Checked = True) Then
                    For i As Integer = 0 To 400 - 1
                        TxBuff(i) = intTxCounter Mod 256
                    Next
                Else

                    For i As Integer = 0 To 400 - 1
                        TxBuff(i) = "&H" & Mid(arGPS(intTxCounter Mod 64), 1 + i * 2, 2)
                    Next

                    TxBuff(0) = intTxCounter Mod 256
                End If

                len = 400

            Else

                If (chkSameCharacter.Checked = True) Then
                    For i As Integer = 0 To 512 - 1
                        TxBuff(i) = intTxCounter Mod 256
                    Next
                Else

                    For i As Integer = 0 To 512 - 1
                        TxBuff(i) = "&H" & Mid(arGPS(intTxCounter Mod 64), 1 + i * 2, 2)
                    Next
                    TxBuff(0) = intTxCounter Mod 256

                End If

                len = 512
            End If


        End If

        ' The radio sends in Tx and TR_Tx; the jig sends in every other mode.
        If (intTestMode = TxRxTest.Tx) OrElse (intTestMode = TxRxTest.TR_Tx) Then
            sio2.SioSendBinData(TxBuff, RxBuff, len, 0, 3000)
        Else
            sio3.SioSendBinData(TxBuff, RxBuff, len, 0, 3000)
        End If



        ' Toggling the label on each tick makes it blink while frames are going out.
        If (lblTxRxTest.Visible = False) Then
            lblTxRxTest.Visible = True
        Else
            lblTxRxTest.Visible = False
        End If
        intTxCounter = intTxCounter + 1
        txtTestCounter.Text = CStr(intTxCounter) + " / " + CStr(intRxCounter)

        ' The delay check applies only when intTestMode is 1 to 4.
        If (intTestMode >= 1) AndAlso (intTestMode < 5) Then

            ' intTxCounter has already been incremented here. With txtMaxDelay at 3, sending the
            ' 5th frame while only 1 has arrived gives 5 - 1 = 4 > 3, which fails.
            If (intTxCounter - intRxCounter > Val(txtMaxDelay.Text)) Then
                ' Black means no verdict yet. Once the status is blue or red, for example in
                ' non-stop runs, the delay no longer acts.
                If (txtTestStatus.ForeColor = Color.Black) Then
                    ' If neither retry option is checked, the first delay is a failure.
                    If ((rdoRetry1.Checked = True) AndAlso (intTxRxRetryCounter = 0)) OrElse ((rdoRetry2.Checked = True) AndAlso (intTxRxRetryCounter < 2)) Then

                        ' Both timers pause for the 3 s wait, and Timer4 goes back to its earlier
                        ' state. Because intTxCounter is 0 again, the next tick uses the
                        ' first-frame interval.
                        Timer3.Enabled = False
                        Dim bEnable As Boolean
                        bEnable = Timer4.Enabled
                        Timer4.Enabled = False
                        intTxRxRetryCounter = intTxRxRetryCounter + 1
                        txtRetryCount.Text = CStr(intTxRxRetryCounter + 1) + "回目"
                        intTxCounter = 0
                        intRxCounter = 0
                        txtTestCounter.Text = CStr(intTxCounter) + " / " + CStr(intRxCounter)
                        Wait(3000)
                        Timer3.Enabled = True
                        Timer4.Enabled = bEnable
                    Else
                        txtTestStatus.ForeColor = Color.Red

                        If intTestMode = TxRxTest.Tx Then
                            txtTestStatus.Text = "送信ＮＧ(遅延)"
                        ElseIf intTestMode = TxRxTest.Rx Then
                            txtTestStatus.Text = "受信ＮＧ(遅延)"
                        ElseIf intTestMode = TxRxTest.TR_Tx Then
                            txtTestStatus.Text = "送受信の送信ＮＧ(遅延)"
                        ElseIf intTestMode = TxRxTest.TR_Rx Then
                            txtTestStatus.Text = "送受信の受信ＮＧ(遅延)"
                        End If


                        System.Media.SystemSounds.Asterisk.Play()
                        Wait(1200)
                        System.Media.SystemSounds.Asterisk.Play()
                        If chkNonStop.Checked = False Then
                            StopDataTest()
                        End If

                    End If

                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Waits for a whole frame and reads it. The frame is accepted only if its sequence byte equals
    ''' intRxCounter Mod 256, so a lost, extra or reordered frame is reported as missing (欠落).
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim RxLine As String
        Dim strByte As String
        Dim port As serial_io
        Dim len As Integer

        If (chkISRI.Checked = True) Then
            ' 521 bytes matches Timer3's ISRI frame: 9 header bytes plus 512 payload bytes.
            len = (256 * 2 + 8 + 1)
        Else

            If (chk1100byte.Checked = True) Then
                len = 1150
            ElseIf (chk1024.Checked = True) Then
                len = (512 * 2)
            ElseIf (btnTxRxModeCSR.Checked = True) Then
                len = 400
            Else
                len = 512
            End If
        End If


        ' Reads from the port opposite the sender; RxOnly also reads from the jig port.
        If (intTestMode = TxRxTest.Tx) OrElse (intTestMode = TxRxTest.TR_Tx) OrElse (intTestMode = TxRxTest.RxOnly) Then
            port = sio3
        Else
            port = sio2
        End If

        ' A partly arrived frame stays in the buffer until a later 100 ms poll finds all of it.
        If (port.port.BytesToRead < len) Then
            Exit Sub
        End If

        port.port.Read(RxBuff, 0, len)
        RxLine = ""

        ' Each byte becomes two uppercase hex digits, padded where needed (10 gives "A", then
        ' "0A"), so byte k occupies characters 2k+1 and 2k+2.
        For i As Integer = 0 To len - 1
            strByte = Hex(RxBuff(i))
            While (strByte.Length < 2)
                strByte = "0" + strByte
            End While

            RxLine += strByte


        Next
        txtTestRx.Text = RxLine
        SaveDataToFileTxRxTest("")


        Dim nextPos As Integer
        ' Position 19 is byte 9, the ISRI sequence byte; position 1 is byte 0.
        If (chkISRI.Checked = True) Then
            nextPos = 9 + 8 + 1 + 1
        Else
            nextPos = 1
        End If

        ' The count wraps the same way as Timer3's: when intRxCounter is 256, the expected byte is
        ' 00.
        If (Val("&H" & Mid(RxLine, nextPos, 2)) = (intRxCounter) Mod 256) Then

            intRxCounter = intRxCounter + 1
            txtTestCounter.Text = CStr(intTxCounter) + " / " + CStr(intRxCounter)
            ' Only the first time the count reaches txtPassBorder while the status is still black
            ' sets the verdict.
            If (intRxCounter >= Val(txtPassBorder.Text)) Then
                If (txtTestStatus.ForeColor = Color.Black) Then
                    txtTestStatus.ForeColor = Color.Blue
                    If intTestMode = TxRxTest.Tx Then
                        txtTestStatus.Text = "送信ＯＫ"
                    ElseIf intTestMode = TxRxTest.Rx Then
                        txtTestStatus.Text = "受信ＯＫ"
                    ElseIf intTestMode = TxRxTest.TR_Tx Then
                        txtTestStatus.Text = "送受信の送信ＯＫ"
                    ElseIf intTestMode = TxRxTest.TR_Rx Then
                        txtTestStatus.Text = "送受信ＯＫ"
                    Else
                        txtTestStatus.Text = "単独受信ＯＫ"
                    End If

                    If chkNonStop.Checked = False Then
                        StopDataTest()

                    End If

                    ' When the transmit half passes, the run waits 2 s and starts the receive half
                    ' with the jig sending. Beeps sound only for final verdicts.
                    If (intTestMode = TxRxTest.TR_Tx) Then
                        Wait(2000)
                        StartDataTest(TxRxTest.TR_Rx, "送受信検査の受信")
                    Else
                        System.Media.SystemSounds.Asterisk.Play()
                        Wait(1200)
                        System.Media.SystemSounds.Asterisk.Play()
                    End If

                End If
            End If
        Else
            ' A wrong sequence byte leads to a retry, or to a red verdict once the allowed retries
            ' are used up.
            If (txtTestStatus.ForeColor = Color.Black) Then
                If ((rdoRetry1.Checked = True) AndAlso (intTxRxRetryCounter = 0)) OrElse ((rdoRetry2.Checked = True) AndAlso (intTxRxRetryCounter < 2)) Then

                    Timer4.Enabled = False
                    Dim bEnable As Boolean
                    bEnable = Timer3.Enabled
                    Timer3.Enabled = False
                    intTxRxRetryCounter = intTxRxRetryCounter + 1
                    txtRetryCount.Text = CStr(intTxRxRetryCounter + 1) + "回目"
                    intTxCounter = 0
                    intRxCounter = 0
                    txtTestCounter.Text = CStr(intTxCounter) + " / " + CStr(intRxCounter)
                    Wait(3000)
                    ' After the 3 s wait, bytes already buffered are thrown away so that the next
                    ' read starts on a new frame.
                    If (port.port.BytesToRead >= 1) Then
                        port.port.Read(RxBuff, 0, port.port.BytesToRead)
                    End If
                    ' Timer4 is always turned back on, while Timer3 goes back to the state it had
                    ' before.
                    Timer4.Enabled = True
                    Timer3.Enabled = bEnable
                Else
                    txtTestStatus.ForeColor = Color.Red

                    If intTestMode = TxRxTest.Tx Then
                        txtTestStatus.Text = "送信ＮＧ(欠落)"
                    ElseIf intTestMode = TxRxTest.Rx Then
                        txtTestStatus.Text = "受信ＮＧ(欠落)"
                    ElseIf intTestMode = TxRxTest.TR_Tx Then
                        txtTestStatus.Text = "送受信の送信ＮＧ(欠落)"
                    ElseIf intTestMode = TxRxTest.TR_Rx Then
                        txtTestStatus.Text = "送受信の受信ＮＧ(欠落)"
                    Else
                        ' Other modes show how many frames arrived in order before the failure.
                        txtTestStatus.Text = "単独受信NG[" + CStr(intRxCounter) + "]"
                    End If

                    System.Media.SystemSounds.Asterisk.Play()
                    Wait(1200)
                    System.Media.SystemSounds.Asterisk.Play()
                    If chkNonStop.Checked = False Then
                        StopDataTest()
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 on success, or a code from 2 to 9 that names the step that failed. The textbox
    ''' passed in decides the port and receives the messages.
    ''' </summary>
    Private Function TestRTS_CTS(ByVal txtbox As TextBox) As Integer

        Dim port As serial_io

        If (txtbox.Name = txtCTSRTS.Name) Then
            port = sio2
        ElseIf (txtbox.Name = txtCTSRTS2.Name) Then
            port = sio3
        ElseIf (txtbox.Name = txtTest26rs232c.Name) Then
            ' The RS-232C panel talks to sio4 at the baud rate chosen in the combo box, with no
            ' line-ending handling; these flags are reset at the end.
            sio4.BAUD_RATE = cmbBaud.SelectedItem
            sio4.TAIL_ONLY = False
            sio4.CRLF = False
            sio4.ECHO = False
            sio4.NO_CR = False

            port = sio4
        End If

        Dim strCmd As String

        Dim nResult As Integer

        nResult = 1

        WriteText(txtbox, 3, "Start testing", "検査開始")
        port.SioOpen()

        ' ISRI radios use the ">" prefix with no command-mode switch; the sio4 panel also skips
        ' the switch.
        If (chkISRI.Checked = True) Then
            strCmd = ">"
        Else

            strCmd = "AL~"

            If (txtbox.Name <> txtTest26rs232c.Name) Then
                If (port.SioSendData("++++", 200) <> "@00") Then

                    If (port.SioSendData("++++", 200) <> "@00") Then

                        WriteText(txtbox, 2, "Can't communicate with transceiver", "無線機と通信できません")
                        nResult = 2
                        GoTo RTS_CTS_FAIL
                    End If

                End If
            End If
        End If

        ' The device drives its RTS low and then high, and the PC checks CTS 50 ms after each
        ' change. Then the PC drives its RTS and asks the device to report its CTS. Finally "RTS0"
        ' is sent.
        strRx = port.SioSendData(strCmd + "RTSL", 1000)
        If (strRx <> "OK") Then
            WriteText(txtbox, 2, "Can't communicate with transceiver", "無線機と通信できません")
            nResult = 3
            GoTo RTS_CTS_FAIL
        End If

        Wait(50)
        ' After RTSL the PC must see CTS asserted, and after RTSH it must see CTS not asserted.
        If (port.port.CtsHolding = False) Then
            WriteText(txtbox, 2, "Check RTS line", "RTSのラインを確認してください")
            nResult = 4
            GoTo RTS_CTS_FAIL

        End If


        If (port.SioSendData(strCmd + "RTSH", 1000) <> "OK") Then
            WriteText(txtbox, 2, "Can't communicate with transceiver", "無線機と通信できません")
            nResult = 5
            GoTo RTS_CTS_FAIL
        End If

        Wait(50)
        If (port.port.CtsHolding = True) Then
            WriteText(txtbox, 2, "Check RTS line", "RTSのラインを確認してください")
            nResult = 6
            GoTo RTS_CTS_FAIL
        End If

        ' With the PC's RTS on, the device must report "LO"; with it off, the device must report
        ' "HI".
        port.port.RtsEnable = True


        Wait(50)


        If (port.SioSendData(strCmd + "CTS", 1000) <> "LO") Then
            WriteText(txtbox, 2, "Check CTS line", "CTSのラインを確認してください")
            nResult = 7
            GoTo RTS_CTS_FAIL

        End If

        port.port.RtsEnable = False
        Wait(50)

        If (port.SioSendData(strCmd + "CTS", 1000) <> "HI") Then
            WriteText(txtbox, 2, "Check CTS line", "CTSのラインを確認してください")
            nResult = 8
            GoTo RTS_CTS_FAIL
        End If

        If (port.SioSendData(strCmd + "RTS0", 1000) <> "OK") Then
            WriteText(txtbox, 2, "Can't communicate with transceiver", "無線機と通信できません")
            nResult = 9
            GoTo RTS_CTS_FAIL
        End If

        WriteText(txtbox, 1, "Success", "検査成功")

        nResult = 0

' Both success and every failure arrive here. A failed return to data mode ("@02") only writes a
' message and does not change the result.
RTS_CTS_FAIL:

        If (chkISRI.Checked = False) AndAlso (txtbox.Name <> txtTest26rs232c.Name) Then

            If (port.SioSendData("++++", 200) <> "@02") Then
                WriteText(txtbox, 2, "Can't communicate with transceiver", "無線機と通信できません")
            End If
        End If


        port.SioClose()

        ' These sio4 flags are restored whichever port was tested; NO_CR stays False.
        sio4.TAIL_ONLY = True
        sio4.CRLF = True
        sio4.ECHO = True

        TestRTS_CTS = nResult

    End Function


    ''' <summary>
    ''' Clears the sio2 panel's textbox, then runs the line test on sio2.
    ''' </summary>
    Private Sub btnTestCTSRTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCTSRTS.Click

        WriteText(txtCTSRTS, 0, "", "")
        Wait(50)

        TestRTS_CTS(txtCTSRTS)
    End Sub

    ''' <summary>
    ''' Clears the sio3 panel's textbox, then runs the line test on sio3.
    ''' </summary>
    Private Sub btnTestCTSRTS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCTSRTS2.Click

        WriteText(txtCTSRTS2, 0, "", "")
        Wait(50)
        TestRTS_CTS(txtCTSRTS2)
    End Sub

    Private Sub btnOpenVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SoundOpen()

    End Sub


End Class
