' Form1 handlers for the X100 factory tabs. They read text boxes, build "AL~" command strings,
' send them to the radio over `sio` (or `sio4` for the Bluetooth keys) and treat any reply but
' "OK" as a failure. Measurement items drive the RF035 or RF014 signal generator and write results
' through `WriteText`. Several loops take a button's Enabled flag as their stop signal:
' `btnSenseAbort` for the sweep and `btnBattTestStop` for the battery test. On tab changes,
' controls that two pages share are moved between them. The Bluetooth name and key write expects a
' read first: only a successful read enables the write button.
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Sweeps the rows of block index 3 (shown as "Block=4") at each step from start to stop and
    ''' runs `SenseFMproc` at each point. Returns 0 when all rows finish, 3 when the radio refuses a
    ''' frequency, and 4 when the abort button has been disabled.
    ''' </summary>
    Private Function senseWFMmain(txtProgressMode As String) As Integer
        Dim i As Integer
        Dim strCommand As String
        Dim lngStart As Long
        Dim lngStop As Long
        Dim lngStep As Long
        ' `i` is fixed, so only the fourth block of the `txtSense` text-box arrays is read.
        i = 3
        For j = 0 To 3
            ' A row runs only if start, stop and step are all filled in. A row with any empty
            ' field is skipped completely.
            If Not (txtSenseMeasureStart(i, j).Text = "" OrElse txtSenseMeasureStop(i, j).Text = "" OrElse txtSenseMeasureStep(i, j).Text = "") Then
                strCommand = String.Format("Block=4, Mode={0}, Row={1}, ", txtProgressMode, j + 1)
                ' The sweep may run off the UI thread, so the progress text goes through
                ' `Me.Invoke` in that case and is set directly otherwise.
                If txtSensePosition.InvokeRequired Then
                    'ƒXƒŒƒbƒh‚ª•Û—L‚µ‚Ä‚¢‚é‚Ì‚ÍUI‚Å‚Í‚È‚¢
                    Me.Invoke(Sub() progressReport(strCommand))
                Else
                    ' UIƒXƒŒƒbƒh‚¾‚Á‚½
                    txtSensePosition.Text = strCommand
                End If
                ' The fields hold MHz and are scaled to whole Hz, so 76.1 becomes 76,100,000.
                ' `CDbl` throws on text that is not numeric.
                lngStart = CLng(CDbl(txtSenseMeasureStart(i, j).Text) * 1000000)
                lngStop = CLng(CDbl(txtSenseMeasureStop(i, j).Text) * 1000000)
                lngStep = CLng(CDbl(txtSenseMeasureStep(i, j).Text) * 1000000)
                ' Stop is included. For example, start 76.0, stop 76.2 and step 0.1 give 76.0,
                ' 76.1 and 76.2 MHz. Step must be positive, because the loop only ends when adding
                ' it passes stop.
                Do While Not lngStart > lngStop
                    strCommand = lngStart.ToString("#,#")
                    If txtSenseNowFreq.InvokeRequired Then
                        ' `Control.Invoke` waits for the call to finish, so the captured
                        ' `strCommand` is read before it is reused for the radio reply below.
                        Me.Invoke(Sub() senseFreqReport(strCommand))
                    Else
                        txtSenseNowFreq.Text = strCommand
                    End If
                    ' The frequency goes out in Hz with no separators, for example
                    ' "AL~FREQ76100000", with a 200 ms reply timeout.
                    strCommand = sio.SioSendData("AL~FREQ" & CStr(lngStart), 200)
                    If strCommand <> "OK" Then
                        Return 3
                    End If
                    ' Measures at this point with the signal-generator level taken from
                    ' `txtSGlvFSK`.
                    SenseFMproc(lngStart, Val(txtSGlvFSK.Text), 50000)
                    ' Abort is checked once per frequency point, after the measurement finishes.
                    If btnSenseAbort.Enabled = False Then
                        Return 4
                    End If
                    lngStart += lngStep
                Loop
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Takes the chosen path only if its last three characters are "txt". A file such as "log.csv",
    ''' picked under the All Files filter, clears the field instead.
    ''' </summary>
    Private Sub btnlSaveFileSelect_Click(sender As Object, e As EventArgs) Handles btnlSaveFileSelect.Click
        Dim strFN As String
        strFN = SelectSaveFile("txt(*.txt)|*.txt|All Files(*.*)|*.*")
        If String.IsNullOrEmpty(strFN) = True Then Exit Sub
        If Strings.Right(strFN, 3) = "txt" Then
            txtSaveFileName.Text = strFN
        Else
            txtSaveFileName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The new state is the opposite of cell (0,0). From a mixed state, every cell of the 10×4 grid
    ''' ends up with that one value.
    ''' </summary>
    Private Sub btnCheckX100adj_Click(sender As Object, e As EventArgs) Handles btnCheckX100adj.Click
        Dim bolCheck As Boolean
        If chkAdjX100new(0, 0).Checked = True Then
            bolCheck = False
        Else
            bolCheck = True
        End If
        For intM = 0 To 9
            For intC = 0 To 3
                chkAdjX100new(intM, intC).Checked = bolCheck
            Next
        Next

    End Sub

    Private Sub btnDebug035FM_Click(sender As Object, e As EventArgs) Handles btnDebug035FM.Click
        MsgBox("FM OK")
    End Sub

    Private Sub btnDebug035AM_Click(sender As Object, e As EventArgs) Handles btnDebug035AM.Click
    End Sub

    ''' <summary>
    ''' Sends the given number of knob steps one way, then the same number back the other way. Each
    ''' direction uses its own wait per step in milliseconds. An empty step count reads as 0 through
    ''' `Val`, and then no keys are sent.
    ''' </summary>
    Private Sub btnLeaveComeBackTest_Click(sender As Object, e As EventArgs) Handles btnLeaveComeBackTest.Click
        Dim intCount As Integer
        Dim intWait As Integer
        intCount = CInt(Val(txtWFMleaveSteps.Text))
        Do While intCount <> 0
            If chkWFMccw.Checked Then
                sio.SioSendData("AL~KEYSREL", 200)
            Else
                sio.SioSendData("AL~KEYSRER", 200)
            End If
            ' The wait is read again on each step, so changing the field takes effect in the
            ' middle of a run.
            intWait = CInt(Val(txtWFMleaveWait.Text))
            If intWait <> 0 Then Threading.Thread.Sleep(intWait)
            intCount -= 1
        Loop
        ' The reverse pass swaps the two key commands and keeps the same count, which brings the
        ' radio back to its starting position.
        intCount = CInt(Val(txtWFMleaveSteps.Text))
        Do While intCount <> 0
            If chkWFMccw.Checked Then
                sio.SioSendData("AL~KEYSRER", 200)
            Else
                sio.SioSendData("AL~KEYSREL", 200)
            End If
            intWait = CInt(Val(txtWFMcomeBackWait.Text))
            If intWait <> 0 Then Threading.Thread.Sleep(intWait)
            intCount -= 1
        Loop
    End Sub

    Private Sub btnClearHFname_Click(sender As Object, e As EventArgs) Handles btnClearHFname.Click
        txtHFname.Text = ""
    End Sub

    ''' <summary>
    ''' Uses the `txtBTserial` text as a regex pattern and looks for it anywhere in the HF name.
    ''' Metacharacters in the serial act as regex syntax. An empty serial matches any name, and a
    ''' pattern that does not parse throws.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim str1 As String
        Dim str2 As String

        str1 = txtBTserial.Text
        str2 = txtHFname.Text

        If Regex.IsMatch(str2, str1) Then
            MessageBox.Show("Include", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Not include", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Only items from index 4 upward are toggled, and items 0–3 are left alone. The new state is
    ''' the opposite of item 4.
    ''' </summary>
    Private Sub btnCheckX100test_Click(sender As Object, e As EventArgs) Handles btnCheckX100test.Click
        Dim bolCheck As Boolean
        If chkX100test(4).Checked = True Then
            bolCheck = False
        Else
            bolCheck = True
        End If
        For intM = 4 To intX100testItemNumber - 1
            chkX100test(intM).Checked = bolCheck
        Next
    End Sub

    ''' <summary>
    ''' Ticks exactly the items whose result text contains "[NG]", so that a new run covers only the
    ''' failures. The backslashes make the brackets literal characters.
    ''' </summary>
    Private Sub btnCheckX100testNGitem_Click(sender As Object, e As EventArgs) Handles btnCheckX100testNGitem.Click
        For intM = 4 To intX100testItemNumber - 1
            If Regex.IsMatch(txtX100test(intM).Text, "\[NG\]") Then
                chkX100test(intM).Checked = True
            Else
                chkX100test(intM).Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears results from index 4 upward and the progress box. Items 0–3 keep their text.
    ''' </summary>
    Private Sub btnClearX100test_Click(sender As Object, e As EventArgs) Handles btnClearX100test.Click
        For intM = 4 To intX100testItemNumber - 1
            WriteText(txtX100test(intM), 0, "", "")
        Next
        WriteText(txtProgress, 0, "", "")
    End Sub

    ''' <summary>
    ''' X100 test item: X100cmd sets the radio's mode, then the 12 dB SINAD level at freq goes to
    ''' txtbox, [NG] when the SINAD window is not reached. Returns 0, 1 when the radio refuses, 3
    ''' for NG.
    ''' </summary>
    Private Function X100SenseFMproc(txtbox As TextBox, freq As Long, SGdbu As Double, dev As Double, X100cmd As String) As Integer
        Dim sinad As Double
        Dim lv As Double
        ' `OrElse` stops early, so the frequency is not sent when the mode command is refused.
        If sio.SioSendData(X100cmd, 500) <> "OK" OrElse sio.SioSendData("AL~FREQ" & freq, 500) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        WriteText(txtbox, 3, "Testing", "検査中")
        ' `Search035` gets the SINAD window from the form fields. The verdict below uses `sinad`
        ' as it stands after this call.
        lv = Search035(freq, SGdbu, "FM", dev, Val(txtSINADmin.Text), Val(txtSINADmax.Text), sinad)
        ' Both limits are inclusive. With min 11 and max 13, a SINAD of 12.0 writes the level as,
        ' for example, "-3.5dBu" and returns 0. A SINAD of 13.5 writes the level with "[NG]" and
        ' returns 3.
        If sinad >= Val(txtSINADmin.Text) AndAlso sinad <= Val(txtSINADmax.Text) Then
            WriteText(txtbox, 1, lv.ToString("0.0") & "dBu")
            Return 0
        End If
        WriteText(txtbox, 2, lv.ToString("0.0") & "dBu[NG]")
        Return 3
    End Function

    ''' <summary>
    ''' X100 test item: X100cmd sets the radio's mode, then the BER sensitivity at freq (see
    ''' MeasureBER) goes to txtbox. Returns 0, 1 when the radio refuses, else MeasureBER's code.
    ''' </summary>
    Private Function X100testBERproc(txtbox As TextBox, freq As Long, SGdbu As Double, aribNumber As Integer, X100cmd As String) As Integer
        Dim sens As Double
        Dim ret As Integer
        ' Same radio set-up as the SINAD item: frequency is sent only after the mode command is
        ' accepted, each with a 500 ms timeout.
        If sio.SioSendData(X100cmd, 500) <> "OK" OrElse sio.SioSendData("AL~FREQ" & freq, 500) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        WriteText(txtbox, 3, "Test(" & CStr(SGdbu) & "dB)", "検査中(" & CStr(SGdbu) & "dB)")
        ret = MeasureBER(freq, SGdbu, aribNumber, sens)
        ' Code 99 is reported as loss of sync and any other nonzero code as an RF014 error. The
        ' caller receives the raw code in both cases.
        If ret = 99 Then
            WriteText(txtbox, 2, "Out of sync[NG]")
        ElseIf ret <> 0 Then
            WriteText(txtbox, 2, "RF014 Error[NG]")
        Else
            WriteText(txtbox, 1, CStr(sens) & "dB")
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Builds one "name = result" line per item, including items 0–3, joined with CRLF. The button
    ''' then flashes blue for 50 ms as feedback.
    ''' </summary>
    Private Sub btnCopyTestResult_Click(sender As Object, e As EventArgs) Handles btnCopyTestResult.Click
        Dim X100text As String
        Dim i As Integer
        X100text = ""
        For i = 0 To intX100testItemNumber - 1
            X100text = X100text & X100testItems(i) & " = " & txtX100test(i).Text & vbCrLf
        Next
        Clipboard.SetText(X100text)
        btnCopyTestResult.BackColor = Color.Blue
        Wait(50)
        btnCopyTestResult.BackColor = Color.Transparent
    End Sub

    Private Sub btnTestHowling2_Click(sender As Object, e As EventArgs) Handles btnTestHowling2.Click
        ' As btnTestHowling does with the RF014: the radio in howling test mode gets a strong tone,
        ' here from the RF035 at band 1's frequency.
        If Find035() <> REP.OK Then
            MessageBox.Show("RF035が見つからん", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The RF035 is set only after the radio accepts howling test mode.
        If sio.SioSendData("AL~TESTHOWLING", 1000) = "OK" Then
            Set035(CLng(Val(txtAdjFreqBand1.Text) * 1000000.0), 50, "FM", 3500)
        Else
            MsgBox("ERR")
        End If
        ' The radio port is closed on both paths.
        sio.SioClose()
    End Sub

    Private Sub btnEarAnt_Click(sender As Object, e As EventArgs) Handles btnEarAnt.Click
        ' The reply is kept in the shared `strRx` and is not checked here.
        strRx = sio.SioSendData("AL~TESTEAR_ANT", 1000)
    End Sub

    Private Sub btnDisconnectRF035_Click(sender As Object, e As EventArgs) Handles btnDisconnectRF035.Click
        ' Setting the reference to Nothing marks the RF035 as disconnected. The `IsNot` check
        ' makes a second click do nothing.
        If rf035dev IsNot Nothing Then rf035dev.Close()
        rf035dev = Nothing
        txtRF035mode.Text = ""
    End Sub

    ''' <summary>
    ''' Passing False locks the listed factory buttons and enables only Abort. Passing True does the
    ''' reverse, so Abort is enabled exactly when the others are not.
    ''' </summary>
    Private Sub SetX100factButton(val As Boolean)
        btnCheckX100test.Enabled = val
        btnTestX100.Enabled = val
        btnClearX100test.Enabled = val
        btnAdjustX100.Enabled = val
        btnTestHowling2.Enabled = val
        btnEarAnt.Enabled = val
        btnDisconnectRF035.Enabled = val
        btnAllBlack2.Enabled = val
        btnExitFact2.Enabled = val
        If val = False Then
            btnX100factAbort.Enabled = True
        Else
            btnX100factAbort.Enabled = False
        End If
    End Sub

    Private Sub btnX100factAbort_Click(sender As Object, e As EventArgs) Handles btnX100factAbort.Click
        ' This handler only clears Abort's own Enabled flag.
        btnX100factAbort.Enabled = False
    End Sub

    Private Sub btnX100buttonEnable_Click(sender As Object, e As EventArgs) Handles btnX100buttonEnable.Click
        ' Manual recovery: re-enables the factory buttons and disables Abort.
        SetX100factButton(True)
    End Sub

    ''' <summary>
    ''' Locks both start buttons and enables Stop, then runs the FM cycle only if both times are
    ''' nonzero and the frequency is within 30–470 MHz, with both ends allowed. An empty time reads
    ''' as 0 and is rejected. A frequency of 470.5 is rejected.
    ''' </summary>
    Private Sub btnBattTestFMstart_Click(sender As Object, e As EventArgs) Handles btnBattTestFMstart.Click
        btnBattTestFMstart.Enabled = False
        btnBattTestT98start.Enabled = False
        btnBattTestStop.Enabled = True
        If Val(txtBattTestSGonTime.Text) = 0 OrElse Val(txtBattTestSGoffTime.Text) = 0 Then
            MessageBox.Show("どっちか、あるいは両方の時間が0になってる", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If Val(txtBattTestFreq.Text) < 30.0 OrElse Val(txtBattTestFreq.Text) > 470.0 Then
                MessageBox.Show("周波数が範囲外", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                BattTestSG(False)
            End If
        End If
        ' Runs once `BattTestSG` returns, which happens after Stop is pressed or when no signal
        ' generator is found. Stop is left enabled here.
        btnBattTestFMstart.Enabled = True
        btnBattTestT98start.Enabled = True
        btnBattTestStop.Enabled = True
    End Sub

    ''' <summary>
    ''' Battery test: the SG at txtBattTestFreq (MHz) is on for the on time and off for the off time
    ''' (seconds), over and over until STOP; FM from the RF035, or T98 from the RF014.
    ''' </summary>
    Private Sub BattTestSG(t98 As Boolean)
        ' MHz to Hz, so 145.5 becomes 145,500,000.
        Dim freq As Long = CLng(Val(txtBattTestFreq.Text) * 1000000.0)
        If t98 Then
            ' The T98 path needs the RF014 and the FM path needs the RF035. Either one failing to
            ' connect ends the test before any output.
            If RF014Connect() <> 0 Then Exit Sub
        ElseIf Find035() <> REP.OK Then
            MessageBox.Show("RF035が見つからん", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Runs until `btnBattTestStop_Click` clears Stop's Enabled flag.
        Do While btnBattTestStop.Enabled
            If t98 Then RF014SetRfCombo(Val(txtSGlvFSK.Text), freq, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Mod) Else Set035(freq, Val(txtSGlvFSK.Text), "FM", 3500)
            lblBattTestSGon.Visible = True
            ' The times are in seconds and `Wait` takes milliseconds, so 2.5 becomes 2500.
            Wait(CInt(Val(txtBattTestSGonTime.Text) * 1000))
            ' Output is switched off on every pass, including the last one, so the generator is
            ' not left on after Stop.
            If t98 Then RF014SetRfCombo(Val(txtSGlvFSK.Text), freq, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) Else rf035dev.RfOff()
            lblBattTestSGon.Visible = False
            ' If Stop was pressed during the on time, the off wait is skipped and the loop exits
            ' at once.
            If btnBattTestStop.Enabled Then Wait(CInt(Val(txtBattTestSGoffTime.Text) * 1000))
        Loop
    End Sub

    Private Sub btnBattTestStop_Click(sender As Object, e As EventArgs) Handles btnBattTestStop.Click
        btnBattTestStop.Enabled = False
    End Sub

    ''' <summary>
    ''' Same checks and button handling as the FM start, but runs the T98 cycle on the RF014.
    ''' </summary>
    Private Sub btnBattTestT98start_Click(sender As Object, e As EventArgs) Handles btnBattTestT98start.Click
        btnBattTestFMstart.Enabled = False
        btnBattTestT98start.Enabled = False
        btnBattTestStop.Enabled = True
        If Val(txtBattTestSGonTime.Text) = 0 OrElse Val(txtBattTestSGoffTime.Text) = 0 Then
            MessageBox.Show("どっちか、あるいは両方の時間が0になってる", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If Val(txtBattTestFreq.Text) < 30.0 OrElse Val(txtBattTestFreq.Text) > 470.0 Then
                MessageBox.Show("周波数が範囲外", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                BattTestSG(True)
            End If
        End If
        btnBattTestFMstart.Enabled = True
        btnBattTestT98start.Enabled = True
        btnBattTestStop.Enabled = True
    End Sub

    Private Sub btnALLCDSYNC_Click(sender As Object, e As EventArgs) Handles btnALLCDSYNC.Click
        Dim strTmp As String
        ' Sends four horizontal and then four vertical fields, each followed by a comma. The third
        ' field of each group is the back porch plus 4 (horizontal) or plus 1 (vertical). For
        ' example, an H back porch of 40 gives "...,40,44,...". The other fields are sent as
        ' typed.
        strTmp = "AL~LCDSYNC" &
            txtHPfrontPorchLast.Text & "," & txtHPbackPorch.Text & "," & (Val(txtHPbackPorch.Text) + 4).ToString & "," & txtHPfrontPorchTop.Text & "," &
            txtVPfrontPorchLast.Text & "," & txtVPbackPorch.Text & "," & (Val(txtVPbackPorch.Text) + 1).ToString & "," & txtVPfrontPorchTop.Text & ","
        strRx = sio.SioSendData(strTmp, 200)
        If strRx <> "OK" Then
            MsgBox("ERR")
        End If
        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Sends two bytes in lowercase hex, each padded to two digits: the V driver back porch plus 1,
    ''' then the H driver back porch plus 4.
    ''' </summary>
    Private Sub btnALLCDB1W_Click(sender As Object, e As EventArgs) Handles btnALLCDB1W.Click
        Dim strTmp As String
        Dim intX As Long
        Dim strY As String
        ' For example, V = 9 gives 10, which is "0a", and H = 40 gives 44, which is "2c". The
        ' command is then "AL~LCDB1WEE0a2c". Values above 255 give more than two digits, because
        ' `PadLeft` never truncates.
        intX = CLng(Val(txtVPbackPorchDriver.Text) + 1)
        strY = Convert.ToString(intX, 16)
        strY = strY.PadLeft(2, "0"c)
        strTmp = "AL~LCDB1WEE" & strY
        intX = CLng(Val(txtHPbackPorchDriver.Text) + 4)
        strY = Convert.ToString(intX, 16)
        strY = strY.PadLeft(2, "0"c)
        strTmp += strY
        strRx = sio.SioSendData(strTmp, 200)
        If strRx <> "OK" Then
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Tabs are matched by their `ToString` text, "TabPage: {caption}", so renaming a tab caption
    ''' stops its branch from running. A control has only one parent, so each shared control is
    ''' removed from the other pages and then added to this one.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.ToString() = "TabPage: {X100 adjust}" Then
            TabPageAdjTest.Controls.Remove(txtProgress)
            TabPageALT26.Controls.Remove(txtProgress)
            ' Each page places the progress box at its own coordinates.
            TabPageX100adjust.Controls.Add(txtProgress)
            txtProgress.Left = 15
            txtProgress.Top = 11
        ElseIf TabControl1.SelectedTab.ToString() = "TabPage: {Adj & Test}" Then
            TabPageX100adjust.Controls.Remove(txtProgress)
            TabPageALT26.Controls.Remove(txtProgress)
            TabPageAdjTest.Controls.Add(txtProgress)
            txtProgress.Left = 17
            txtProgress.Top = 15
            TabPageALT26.Controls.Remove(btnExitFact)
            TabPageALT26.Controls.Remove(btnAllBlack)
            TabPageALT26.Controls.Remove(btnUserReset)
            TabPageALT26.Controls.Remove(btnDis)
            TabPageALT26.Controls.Remove(txtRF014ser)
            TabPageALT26.Controls.Remove(btnOpenClosePWA)
            TabPageALT26.Controls.Remove(txtTexioSettingVoltage)
            TabPageALT26.Controls.Remove(grpTexio)
            grpTest26.Controls.Remove(lblLossTest)
            grpTest26.Controls.Remove(txtLossTest)
            grpAdj26.Controls.Remove(lblLossAdj)
            grpAdj26.Controls.Remove(txtLossAdj)
            ' The loss label and field move from the 26 groups back into the Adj & Test groups.
            grpTest.Controls.Add(lblLossTest)
            grpTest.Controls.Add(txtLossTest)
            grpAdj.Controls.Add(lblLossAdj)
            grpAdj.Controls.Add(txtLossAdj)

            TabPageAdjTest.Controls.Add(btnExitFact)
            TabPageAdjTest.Controls.Add(btnAllBlack)
            TabPageAdjTest.Controls.Add(btnUserReset)
            TabPageAdjTest.Controls.Add(btnDis)
            TabPageAdjTest.Controls.Add(txtRF014ser)
            TabPageAdjTest.Controls.Add(btnOpenClosePWA)
            TabPageAdjTest.Controls.Add(txtTexioSettingVoltage)
            TabPageAdjTest.Controls.Add(grpTexio)
            ' Only one of the two 1 kHz controls is shown on each page: EMS97 here, external
            ' terminal on XEALT26.
            btn1kHzEMS97.Visible = True
            txt1kHzEMS97.Visible = True
            btn1kHzExtTerm.Visible = False
            txt1kHzExtTerm.Visible = False
            grpTexio.Left = 796
            grpTexio.Top = 310
            lblLossAdj.Left = 88
            lblLossAdj.Top = 54
            txtLossAdj.Left = 145
            txtLossAdj.Top = 49
            lblLossTest.Left = 380
            lblLossTest.Top = 56
            txtLossTest.Left = 326
            txtLossTest.Top = 52
            txtTexioInit26V.Visible = True
            lblTexioInit26V.Visible = True
            ' The initial voltage is changed only if it still holds the XEALT26 default. A value
            ' the user typed is kept.
            If txtTexioInit.Text = "24.0" Then txtTexioInit.Text = "13.8"
            ' Calls the `rdoS70` handler directly so that its settings are applied again for this
            ' page.
            rdoS70_CheckedChanged(sender, e)
        ElseIf TabControl1.SelectedTab.ToString() = "TabPage: {Bluetooth}" Then
            ' Both Bluetooth pages share these four controls. Each branch moves them onto the
            ' selected page.
            TabPageBluetooth2.Controls.Remove(btnHSbtClear)
            TabPageBluetooth2.Controls.Remove(btnReadHFname)
            TabPageBluetooth2.Controls.Remove(txtHFname)
            TabPageBluetooth2.Controls.Remove(btnClearHFname)
            TabPageBluetooth.Controls.Add(btnHSbtClear)
            TabPageBluetooth.Controls.Add(btnReadHFname)
            TabPageBluetooth.Controls.Add(txtHFname)
            TabPageBluetooth.Controls.Add(btnClearHFname)
        ElseIf TabControl1.SelectedTab.ToString() = "TabPage: {Bluetooth2}" Then
            TabPageBluetooth.Controls.Remove(btnHSbtClear)
            TabPageBluetooth.Controls.Remove(btnReadHFname)
            TabPageBluetooth.Controls.Remove(txtHFname)
            TabPageBluetooth.Controls.Remove(btnClearHFname)
            TabPageBluetooth2.Controls.Add(btnHSbtClear)
            TabPageBluetooth2.Controls.Add(btnReadHFname)
            TabPageBluetooth2.Controls.Add(txtHFname)
            TabPageBluetooth2.Controls.Add(btnClearHFname)
        ElseIf TabControl1.SelectedTab.ToString() = "TabPage: {XEALT26}" Then
            TabPageX100adjust.Controls.Remove(txtProgress)
            TabPageAdjTest.Controls.Remove(txtProgress)
            TabPageALT26.Controls.Add(txtProgress)
            txtProgress.Left = 17
            txtProgress.Top = 15
            TabPageAdjTest.Controls.Remove(btnExitFact)
            TabPageAdjTest.Controls.Remove(btnAllBlack)
            TabPageAdjTest.Controls.Remove(btnUserReset)
            TabPageAdjTest.Controls.Remove(btnDis)
            TabPageAdjTest.Controls.Remove(txtRF014ser)
            TabPageAdjTest.Controls.Remove(btnOpenClosePWA)
            TabPageAdjTest.Controls.Remove(txtTexioSettingVoltage)
            TabPageAdjTest.Controls.Remove(grpTexio)
            grpTest.Controls.Remove(lblLossTest)
            grpTest.Controls.Remove(txtLossTest)
            grpAdj.Controls.Remove(lblLossAdj)
            grpAdj.Controls.Remove(txtLossAdj)
            TabPageALT26.Controls.Add(btnExitFact)
            TabPageALT26.Controls.Add(btnAllBlack)
            TabPageALT26.Controls.Add(btnUserReset)
            TabPageALT26.Controls.Add(btnDis)
            TabPageALT26.Controls.Add(txtRF014ser)
            TabPageALT26.Controls.Add(btnOpenClosePWA)
            TabPageALT26.Controls.Add(txtTexioSettingVoltage)
            TabPageALT26.Controls.Add(grpTexio)
            grpTest26.Controls.Add(lblLossTest)
            grpTest26.Controls.Add(txtLossTest)
            grpAdj26.Controls.Add(lblLossAdj)
            grpAdj26.Controls.Add(txtLossAdj)
            grpTexio.Left = 963
            grpTexio.Top = 425
            txtLossTest.Left = 20
            txtLossTest.Top = 80
            lblLossTest.Left = 80
            lblLossTest.Top = 82
            ' XEALT26 always forces both loss values to 0.4.
            If txtLossAdj.Text <> "0.4" Then txtLossAdj.Text = "0.4"
            If txtLossTest.Text <> "0.4" Then txtLossTest.Text = "0.4"
            btn1kHzEMS97.Visible = False
            txt1kHzEMS97.Visible = False
            btn1kHzExtTerm.Visible = True
            txt1kHzExtTerm.Visible = True

            ' Removing and adding again puts `grpTest26` last in the page's collection, which
            ' changes its z-order relative to the controls just moved in.
            TabPageALT26.Controls.Remove(grpTest26)
            TabPageALT26.Controls.Add(grpTest26)
            txtTexioInit26V.Visible = False
            lblTexioInit26V.Visible = False
            ' Only the two other-page defaults, 8.0 and 13.8, are replaced with 24.0. Any other
            ' value is kept.
            If txtTexioInit.Text = "8.0" OrElse txtTexioInit.Text = "13.8" Then txtTexioInit.Text = "24.0"
        End If
        ' This check is outside the chain, so every tab change sets the COM port label text and
        ' position.
        If TabControl1.SelectedTab.ToString() = "TabPage: {XEALT26}" Then
            lblHScommPort.Text = "RS232C" & vbCrLf & "COM port"
            lblHScommPort.Top = 408
        Else
            lblHScommPort.Text = "HS COM port"
            lblHScommPort.Top = 419
        End If
    End Sub

    Private Sub btnFromRadioToMe_Click(sender As Object, e As EventArgs) Handles btnFromRadioToMe.Click
        ReadFromX100AndPutOnMe()
    End Sub

    Private Sub chkX100att_CheckedChanged(sender As Object, e As EventArgs) Handles chkX100att.CheckedChanged
        ' One-way mirror: changing `chkX100attOn` itself does not update `chkX100att`.
        chkX100attOn.Checked = chkX100att.Checked
    End Sub

    Private Sub chkX100clockShift_CheckedChanged(sender As Object, e As EventArgs) Handles chkX100clockShift.CheckedChanged
        chkX100clockShiftOn.Checked = chkX100clockShift.Checked
    End Sub

    Private Sub lblDetailedSINAD_Click(sender As Object, e As EventArgs) Handles lblDetailedSINAD.DoubleClick
        ' Unlocks only when the modifiers are exactly Shift and Ctrl. Adding Alt makes the
        ' comparison fail.
        If Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            chkDetailedSINAD.Enabled = True
        End If
    End Sub

    Private Sub btnReadHFnameDSP48_Click(sender As Object, e As EventArgs) Handles btnReadHFnameDSP48.Click
        ' Both fields are cleared first, so a failed read leaves no stale value that the write
        ' step could send.
        txtHFname.Text = ""
        txtDSP48.Text = ""
        txtHFname.Text = ReadHFname()
        If txtHFname.Text = "" Then
            MessageBox.Show("失敗(0)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Name must be one of three model prefixes followed by "-M" and six digits. A mismatch
        ' only shows a message, and the read continues.
        If Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W)-M\d{6}$") Then
        Else
            MessageBox.Show("失敗(1)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The key value is read over `sio4` with a 500 ms timeout. An empty reply stops the
        ' handler before the write is enabled.
        txtDSP48.Text = sio4.SioSendData("AL~PSR62", 500)
        If txtDSP48.Text = "" Then
            MessageBox.Show("失敗(2)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("読出成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Moves the highlight from Read to Write, so a write can only follow a successful read.
        btnReadHFnameDSP48.Enabled = False
        btnReadHFnameDSP48.BackColor = Color.Transparent
        btnWriteHFnameDSP48.Enabled = True
        btnWriteHFnameDSP48.BackColor = Color.Yellow
    End Sub

    Private Sub btnWriteHFnameDSP48_Click(sender As Object, e As EventArgs) Handles btnWriteHFnameDSP48.Click
        Dim i As Integer
        ' Accepts a fourth model prefix that the read check does not. Serials that start with 0
        ' get the name written. Serials that start with 1 skip the name write and go straight to
        ' the key writes. Any other serial stops with a format error.
        If Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W|EMS87WNC)-M\d{6}$") Then
            If Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W|EMS87WNC)-M0\d{5}$") Then
                ' `Mid` is 1-based and keeps at most 31 characters. A shorter name is passed
                ' whole.
                If WriteHFname(Mid(txtHFname.Text, 1, 31)) <> 0 Then
                    MessageBox.Show("失敗(0)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf Regex.IsMatch(txtHFname.Text, "^AL-(EME80WMA|EME83WNC|EMS87W|EMS87WNC)-M1\d{5}$") Then

            Else
                MessageBox.Show("名前のフォーマットが違う(0)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            MessageBox.Show("名前のフォーマットが違う(1)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Writes back the value in `txtDSP48`. An empty reply and a reply other than "OK" are
        ' reported separately.
        strRx = sio4.SioSendData("AL~PSW62," & txtDSP48.Text, 500)
        If String.IsNullOrEmpty(strRx) = True Then
            MessageBox.Show("失敗(PSW62:NULL)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If strRx = "OK" Then

        Else
            MessageBox.Show("失敗(PSW62:NOT OK)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The radio buttons choose which extra key pair is written. If neither is checked, no
        ' extra keys are written.
        If rdoRewrite83.Checked = True Then
            i = 0
            ' Up to three tries per key. "OK" exits early with `i` below 3, and each failed try is
            ' followed by a 500 ms wait. For example, "OK" on the second try leaves `i` = 1. `i` =
            ' 3 means all three tries failed.
            Do Until i >= 3
                strRx = sio4.SioSendData(strEME83W9dB_PSkeyDSP44, 200)
                If String.IsNullOrEmpty(strRx) = True Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                i += 1
                Wait(500)
            Loop
            If i = 3 Then
                MessageBox.Show("失敗(PSW5E)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The second key is sent only after the first one succeeds.
            i = 0
            Do Until i >= 3
                strRx = sio4.SioSendData(strEME83W9dB_PSkeyDSP45, 200)
                If String.IsNullOrEmpty(strRx) = True Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                i += 1
                Wait(500)
            Loop
            If i = 3 Then
                MessageBox.Show("失敗(PSW5F)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf rdoRewrite87wnc.Checked = True Then
            ' Same three-try pattern as above, using the other key pair.
            i = 0
            Do Until i >= 3
                strRx = sio4.SioSendData(strEMS87WNC9dB_PSkeyDSP44, 200)
                If String.IsNullOrEmpty(strRx) = True Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                i += 1
                Wait(500)
            Loop
            If i = 3 Then
                MessageBox.Show("失敗(PSW5E)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            i = 0
            Do Until i >= 3
                strRx = sio4.SioSendData(strEMS87WNC9dB_PSkeyDSP45, 200)
                If String.IsNullOrEmpty(strRx) = True Then
                ElseIf strRx = "OK" Then
                    Exit Do
                End If
                i += 1
                Wait(500)
            Loop
            If i = 3 Then
                MessageBox.Show("失敗(PSW5F)", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' Moves the highlight back to Read so the next unit starts with a read. `txtDSP48` is also
        ' disabled.
        MessageBox.Show("書込成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        btnReadHFnameDSP48.Enabled = True
        btnReadHFnameDSP48.BackColor = Color.Yellow
        btnWriteHFnameDSP48.Enabled = False
        btnWriteHFnameDSP48.BackColor = Color.Transparent
        txtDSP48.Enabled = False
    End Sub

End Class
