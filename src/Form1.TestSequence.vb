' Runs one full production test of a radio over its serial link. It checks which test items are
' selected, identifies the connected model, and derives that model's pass limits and
' signal-generator levels. It then runs each checked item in a fixed order and reports an overall
' verdict in txtProgress. Commands go through sio.SioSendData and succeed on an "OK" reply, while
' measurements are handed to the Test* routines, which return 0 on a pass. A disabled btnStop is
' read as an abort request between items, and the Finally block disables btnStop and releases the
' supply on any exit from inside the Try.
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "テスト"
    ''' <summary>
    ''' Works as a linear script: an early Exit Sub leaves every later item unrun, while a failed
    ''' item only sets fail and the run carries on. The one exit before the Try (nothing selected)
    ''' skips the Finally, so the supply and btnStop are left untouched.
    ''' </summary>
    Private Sub btnTest_Click_sub(sender As System.Object, e As System.EventArgs)
        ' i holds the latest item result (0 = pass), j counts down retries, k walks the power
        ' index from 2 to 0, and fail becomes 1 once any item fails.
        Dim i, j, k, fail As Integer
        Dim buf As String
        ' Per power index 0..2, lower and upper transmit-power limits in decibels; the "O" arrays
        ' are a second limit pair handed to TestPowProc and are filled with the same values in
        ' every model branch below.
        Dim dblPowerLo(2), dblPowerHi(2) As Double
        Dim dblPowerLoO(2), dblPowerHiO(2) As Double
        Dim dblHarmPassLevel(2) As Double
        Dim test_type As Integer
        Dim rfSupport As RF014Support

        ' forceCH31 is set True only around the CH31 BER runs; clearing it here keeps a previous
        ' run that exited between setting and clearing it from carrying the flag into this one.
        forceCH31 = False

        txtMacAddress.Text = ""
        ' WriteText takes a status code and English and Japanese texts; this method uses 0 for
        ' progress, 1 for success, 2 for errors, 3 for the closing countdown and 4 for aborts.
        WriteText(txtProgress, 0, "", "")

        ' test_type is a bit set: bit 1 marks items that need the RF014 connection (used at the
        ' connect step and the CheckRigPower step), bit 2 marks temperature, battery and current.
        ' A hidden checkbox counts as unchecked.
        test_type = 0
        If chkTestTemp.Visible = True AndAlso chkTestTemp.Checked = True Then test_type = test_type Or 2
        If chkTestFreq.Visible = True AndAlso chkTestFreq.Checked = True Then test_type = test_type Or 1
        If chkTestPow(2).Visible = True AndAlso chkTestPow(2).Checked = True Then test_type = test_type Or 1
        If chkTestPow(1).Visible = True AndAlso chkTestPow(1).Checked = True Then test_type = test_type Or 1
        If chkTestPow(0).Visible = True AndAlso chkTestPow(0).Checked = True Then test_type = test_type Or 1
        If chkTestDev.Visible = True AndAlso chkTestDev.Checked = True Then test_type = test_type Or 1
        If chkTestSql.Visible = True AndAlso chkTestSql.Checked = True Then test_type = test_type Or 1
        If chkTestBERbt.Visible = True AndAlso chkTestBERbt.Checked = True Then test_type = test_type Or 1
        If chkTestSmt.Visible = True AndAlso chkTestSmt.Checked = True Then test_type = test_type Or 1
        If chkTestSmt2.Visible = True AndAlso chkTestSmt2.Checked = True Then test_type = test_type Or 1
        If chkTestCS.Visible = True AndAlso chkTestCS.Checked = True Then test_type = test_type Or 1
        If chkTestBER.Visible = True AndAlso chkTestBER.Checked = True Then test_type = test_type Or 1
        If chkTestATT.Visible = True AndAlso chkTestATT.Checked = True Then test_type = test_type Or 1
        If chkTestObw.Visible = True AndAlso chkTestObw.Checked = True Then test_type = test_type Or 1
        If chkTestAcpr(2).Visible = True AndAlso chkTestAcpr(2).Checked = True Then test_type = test_type Or 1
        If chkTestAcpr(1).Visible = True AndAlso chkTestAcpr(1).Checked = True Then test_type = test_type Or 1
        If chkTestAcpr(0).Visible = True AndAlso chkTestAcpr(0).Checked = True Then test_type = test_type Or 1
        If chkTestHarm(2).Visible = True AndAlso chkTestHarm(2).Checked = True Then test_type = test_type Or 1
        If chkTestHarm(1).Visible = True AndAlso chkTestHarm(1).Checked = True Then test_type = test_type Or 1
        If chkTestHarm(0).Visible = True AndAlso chkTestHarm(0).Checked = True Then test_type = test_type Or 1
        If chkTestFskError.Visible = True AndAlso chkTestFskError.Checked = True Then test_type = test_type Or 1
        If chkTestAgc.Visible = True AndAlso chkTestAgc.Checked = True Then test_type = test_type Or 1
        If chkTestBatt.Visible = True AndAlso chkTestBatt.Checked = True Then test_type = test_type Or 2
        If chkTestCurrent.Visible = True AndAlso chkTestCurrent.Checked = True Then test_type = test_type Or 2
        If chkTestFreq2.Visible = True AndAlso chkTestFreq2.Checked = True Then test_type = test_type Or 1
        If chkTestDev2.Visible = True AndAlso chkTestDev2.Checked = True Then test_type = test_type Or 1
        If chkTestBER26V.Visible = True AndAlso chkTestBER26V.Checked = True Then test_type = test_type Or 1
        If chkTest1KHZ.Visible = True AndAlso chkTest1KHZ.Checked = True Then test_type = test_type Or 1
        If chkTestDevBT.Visible = True AndAlso chkTestDevBT.Checked = True Then test_type = test_type Or 1
        If chkTestFskErrorBT.Visible = True AndAlso chkTestFskErrorBT.Checked = True Then test_type = test_type Or 1


        ' Returns before the Try, so no supply setting is made and no Finally runs.
        If test_type = 0 Then
            WriteText(txtProgress, 2, "Select Test Item(s)", "テストする項目が選択されていません")
            Exit Sub
        End If

        Try
        ' CDbl throws on non-numeric text in txtTexioInit; with no Catch the exception leaves this
        ' method, though the Finally still runs first.
        SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
        ' Enabling btnStop arms the abort flag; each later "btnStop.Enabled = False" check ends
        ' the run with an "Aborted" message.
        btnStop.Enabled = True

        If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
            'DPX停止
            j = 5
            ' Up to five tries with Wait(100) between; the loop leaves on the first "OK" with j
            ' still above 0, so j = 0 afterwards means none of the five replies was "OK".
            While j <> 0
                If sio.SioSendData("AL~LCDX", 200) = "OK" Then Exit While
                j -= 1
                Wait(100)
            End While
            If j = 0 Then
                WriteText(txtProgress, 2, "Can't stop LCD or Model NG. Try again.", "LCDを停止できないか機種が異なります。再実行。")
                Exit Sub
            End If
        End If

        ' The reply is kept in the strModel field; it is matched here and again for the DPX
        ' carrier-sense level and the extra DJ-DPX2E CS run.
        strModel = sio.SioSendData("AL~WHO", 200)
        ' The reply must match the pattern and the matching model button must be checked;
        ' rdoModelGen skips the check. For example "DJ-DPS70E" or "DJDPS70" pass with rdoModelS70,
        ' while "DJ-DPS70X" falls through to "Model NG". Branches are tried in order and the first
        ' match sets the limits.
        If rdoModelGen.Checked = True OrElse _
            (Regex.IsMatch(strModel, "^DJ-?DPS70[EA]?$") AndAlso rdoModelS70.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DJ-?DPS71[EA]?$") AndAlso rdoModelS71.Checked) OrElse _
            (strModel = "DJDPS72W" AndAlso rdoModelS72.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DJ-?BU70DE?$") AndAlso rdoModelBU70D.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DJ-DPX1[ E]$") AndAlso rdoModelDPX1.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DJ-DPX2[ E]$") AndAlso rdoModelDPX2.Checked) OrElse _
            (Regex.IsMatch(strModel, "^XESTJR(  |E |2 |2E)$") AndAlso rdoModelSTJR.Checked) OrElse _
            (Regex.IsMatch(strModel, "^XESTJRT[ E]$") AndAlso rdoModelSTJRT.Checked) OrElse _
            (Regex.IsMatch(strModel, "^XEGSCR[ E] $") AndAlso rdoModelGSCR.Checked) OrElse _
            (Regex.IsMatch(strModel, "^XEGSCRT[ E]$") AndAlso rdoModelGSCRT.Checked) Then
            ' Limits are 10*log10 of each bound, so 800 gives 29.03 and 1100 gives 30.41; the
            ' later branches widen only indexes 0 and 1.
            dblPowerLo(0) = 10 * Math.Log10(800)    '29.03
            dblPowerHi(0) = 10 * Math.Log10(1100)   '30.41
            dblPowerLo(1) = 10 * Math.Log10(1800)   '32.55
            dblPowerHi(1) = 10 * Math.Log10(2200)   '33.42
            dblPowerLo(2) = 10 * Math.Log10(5000)   '36.99
            dblPowerHi(2) = 10 * Math.Log10(5400)   '37.32
            dblPowerLoO(0) = dblPowerLo(0)          '29.03
            dblPowerHiO(0) = dblPowerHi(0)          '30.41
            dblPowerLoO(1) = dblPowerLo(1)          '32.55
            dblPowerHiO(1) = dblPowerHi(1)          '33.42
            dblPowerLoO(2) = dblPowerLo(2)          '36.99
            dblPowerHiO(2) = dblPowerHi(2)          '37.32
            ' Harmonics pass levels per power index, passed to TestHarmonics near the end; every
            ' branch sets -58 for index 0 and -61 for indexes 1 and 2.
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            ' Within this branch only the BER level differs between STJR/STJRT, GSCR and the rest;
            ' both SMT levels use the S70 bases for all of them.
            If rdoModelSTJR.Checked = True OrElse rdoModelSTJRT.Checked = True Then
                ' txtLossTest is added to each base level here, before the box is rewritten by Val
                ' further down.
                SG_TEST_BER = SG_TEST_BER_BASE_STJR + txtLossTest.Text
            ElseIf rdoModelGSCR.Checked = True Then
                SG_TEST_BER = SG_TEST_BER_BASE_GSCR + txtLossTest.Text
            Else
                SG_TEST_BER = SG_TEST_BER_BASE_S70 + txtLossTest.Text
            End If
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_S70 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_S70 + txtLossTest.Text
        ElseIf (Regex.IsMatch(strModel, "^DR-?DPM60E?$") AndAlso rdoModelM60.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?DPM61E?$") AndAlso rdoModelM61.Checked) OrElse _
            (strModel = "DRDPM62W" AndAlso rdoModelM62.Checked) Then
            ' Same decibel scheme with wider windows: 10*log10(1200) ≈ 30.79, 10*log10(1700) ≈
            ' 32.30 and 10*log10(2300) ≈ 33.62.
            dblPowerLo(0) = 10 * Math.Log10(800)
            dblPowerHi(0) = 10 * Math.Log10(1200)
            dblPowerLo(1) = 10 * Math.Log10(1700)
            dblPowerHi(1) = 10 * Math.Log10(2300)
            dblPowerLo(2) = 10 * Math.Log10(5000)
            dblPowerHi(2) = 10 * Math.Log10(5400)
            dblPowerLoO(0) = dblPowerLo(0)
            dblPowerHiO(0) = dblPowerHi(0)
            dblPowerLoO(1) = dblPowerLo(1)
            dblPowerHiO(1) = dblPowerHi(1)
            dblPowerLoO(2) = dblPowerLo(2)
            dblPowerHiO(2) = dblPowerHi(2)
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            ' The M60 family uses the M60 bases for all three levels; the DC46 and BU60D/BU61D
            ' branches below swap in the M46 base for BER only.
            SG_TEST_BER = SG_TEST_BER_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_M60 + txtLossTest.Text
        ElseIf (Regex.IsMatch(strModel, "^DR-?DPM80E?$") AndAlso rdoModelM80.Checked) OrElse _
                (Regex.IsMatch(strModel, "^DR-?DPM81E?$") AndAlso rdoModelM80.Checked) OrElse _
                (strModel = "DRDPM82W" AndAlso rdoModelM80.Checked) Then
            ' Each of the three replies here is accepted only with rdoModelM80 checked, and the
            ' limits and levels equal the M60 branch.
            dblPowerLo(0) = 10 * Math.Log10(800)
            dblPowerHi(0) = 10 * Math.Log10(1200)
            dblPowerLo(1) = 10 * Math.Log10(1700)
            dblPowerHi(1) = 10 * Math.Log10(2300)
            dblPowerLo(2) = 10 * Math.Log10(5000)
            dblPowerHi(2) = 10 * Math.Log10(5400)
            dblPowerLoO(0) = dblPowerLo(0)
            dblPowerHiO(0) = dblPowerHi(0)
            dblPowerLoO(1) = dblPowerLo(1)
            dblPowerHiO(1) = dblPowerHi(1)
            dblPowerLoO(2) = dblPowerLo(2)
            dblPowerHiO(2) = dblPowerHi(2)
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            SG_TEST_BER = SG_TEST_BER_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_M60 + txtLossTest.Text
        ElseIf (Mid(strModel, 1, 6) = "XEDC15" AndAlso rdoModelDC15.Checked) Then
            ' DC15 (and DC46 below) is recognised by the first six characters of the reply alone,
            ' so any suffix is accepted.
            dblPowerLo(0) = 10 * Math.Log10(800)
            dblPowerHi(0) = 10 * Math.Log10(1200)
            dblPowerLo(1) = 10 * Math.Log10(1700)
            dblPowerHi(1) = 10 * Math.Log10(2300)
            dblPowerLo(2) = 10 * Math.Log10(5000)
            dblPowerHi(2) = 10 * Math.Log10(5400)
            dblPowerLoO(0) = dblPowerLo(0)
            dblPowerHiO(0) = dblPowerHi(0)
            dblPowerLoO(1) = dblPowerLo(1)
            dblPowerHiO(1) = dblPowerHi(1)
            dblPowerLoO(2) = dblPowerLo(2)
            dblPowerHiO(2) = dblPowerHi(2)
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            SG_TEST_BER = SG_TEST_BER_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_M60 + txtLossTest.Text
        ElseIf (Mid(strModel, 1, 6) = "XEDC46" AndAlso rdoModelDC46.Checked) Then
            dblPowerLo(0) = 10 * Math.Log10(800)
            dblPowerHi(0) = 10 * Math.Log10(1200)
            dblPowerLo(1) = 10 * Math.Log10(1700)
            dblPowerHi(1) = 10 * Math.Log10(2300)
            dblPowerLo(2) = 10 * Math.Log10(5000)
            dblPowerHi(2) = 10 * Math.Log10(5400)
            dblPowerLoO(0) = dblPowerLo(0)
            dblPowerHiO(0) = dblPowerHi(0)
            dblPowerLoO(1) = dblPowerLo(1)
            dblPowerHiO(1) = dblPowerHi(1)
            dblPowerLoO(2) = dblPowerLo(2)
            dblPowerHiO(2) = dblPowerHi(2)
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            SG_TEST_BER = SG_TEST_BER_BASE_M46 + txtLossTest.Text
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_M60 + txtLossTest.Text
        ElseIf (Regex.IsMatch(strModel, "^DR-?BU60DE?$") AndAlso rdoModelBU60D.Checked) OrElse _
                (Regex.IsMatch(strModel, "^DR-?BU61DE?$") AndAlso rdoModelBU61D.Checked) Then
            dblPowerLo(0) = 10 * Math.Log10(800)
            dblPowerHi(0) = 10 * Math.Log10(1200)
            dblPowerLo(1) = 10 * Math.Log10(1700)
            dblPowerHi(1) = 10 * Math.Log10(2300)
            dblPowerLo(2) = 10 * Math.Log10(5000)
            dblPowerHi(2) = 10 * Math.Log10(5400)
            dblPowerLoO(0) = dblPowerLo(0)
            dblPowerHiO(0) = dblPowerHi(0)
            dblPowerLoO(1) = dblPowerLo(1)
            dblPowerHiO(1) = dblPowerHi(1)
            dblPowerLoO(2) = dblPowerLo(2)
            dblPowerHiO(2) = dblPowerHi(2)
            dblHarmPassLevel(0) = -58
            dblHarmPassLevel(1) = -61
            dblHarmPassLevel(2) = -61
            SG_TEST_BER = SG_TEST_BER_BASE_M46 + txtLossTest.Text
            SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_M60 + txtLossTest.Text
            SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_M60 + txtLossTest.Text
        Else
            ' No branch matched: the reply is not a known model or does not agree with the checked
            ' button, so the limits stay unset and the run stops.
            WriteText(txtProgress, 2, "Model NG", "無線機が不一致か判別できません")
            Exit Sub
        End If

        ' Optional override of the lower limit for index 2. Val returns 0 for non-numeric text,
        ' which the range check rejects; 5200 gives 10*log10(5200) ≈ 37.16, while 4500 and 6000
        ' are ignored because both bounds are exclusive.
        If txt5Wjudge.Enabled = True Then
            If Val(txt5Wjudge.Text) > 4500 AndAlso Val(txt5Wjudge.Text) < 6000 Then
                dblPowerLo(2) = 10 * Math.Log10(Val(txt5Wjudge.Text))
                dblPowerLoO(2) = dblPowerLo(2)
            End If
        End If

        ' DPX models get their own carrier-sense base, using the same pattern-plus-button test as
        ' the model match above.
        If (Regex.IsMatch(strModel, "^DJ-DPX1[ E]$") AndAlso rdoModelDPX1.Checked) OrElse _
                (Regex.IsMatch(strModel, "^DJ-DPX2[ E]$") AndAlso rdoModelDPX2.Checked) Then
            SG_TEST_CS = SG_TEST_CS_BASE_DPX1 + txtLossTest.Text
        Else
            SG_TEST_CS = SG_TEST_CS_BASE + txtLossTest.Text
        End If

        ' Rewrites the box with its numeric value, so text such as "3.5dB" becomes "3.5" for the
        ' sums below and for later runs.
        txtLossTest.Text = Val(txtLossTest.Text)
        SG_TEST_SQL5 = SG_TEST_SQL5_BASE + txtLossTest.Text
        SG_TEST_SMT_OFF = SG_TEST_SMT_OFF_BASE + txtLossTest.Text
        SG_TEST_SMT2_OFF = SG_TEST_SMT2_OFF_BASE + txtLossTest.Text
        SG_TEST_AGC_STRONG = SG_TEST_AGC_STRONG_BASE + txtLossTest.Text
        ' The strong AGC level is capped after the loss is added: a base plus loss of 52 becomes
        ' 50. The weak level has no cap.
        If SG_TEST_AGC_STRONG > 50 Then SG_TEST_AGC_STRONG = 50
        SG_TEST_AGC_WEAK = SG_TEST_AGC_WEAK_BASE + txtLossTest.Text

        ' fail collects item failures only; aborts and setup errors leave through Exit Sub
        ' instead.
        fail = 0

        WriteText(txtProgress, 0, "Start Testing", "検査開始")

        ' A visible MAC box means this model has a Bluetooth address that must be read and checked
        ' before any test item.
        If txtMacAddress.Visible = True Then    'Bluetoothアドレスの読み込み
            ' These four models skip the BTDEBUGOFF step; every other model must answer "OK"
            ' within five tries or the run stops.
            If rdoModelM61.Checked = False AndAlso rdoModelM62.Checked = False AndAlso rdoModelBU61D.Checked = False AndAlso rdoModelS72.Checked = False Then
                'Bluetoothデバッグ停止
                j = 5
                While j <> 0
                    If sio.SioSendData("AL~BTDEBUGOFF", 200) = "OK" Then Exit While
                    j -= 1
                    Wait(100)
                End While
                If j = 0 Then
                    WriteText(txtProgress, 2, "Can't stop BT debug or Model NG. Try again.", "BTデバッグを停止できないか機種が異なります。再実行。")
                    Exit Sub
                End If
            End If
            ' S71/S72 and M61/M62/BU61D get AL~ADJALLDISP and a fixed wait (2000 or 3000) before
            ' the address read; the other models read it at once.
            If rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True Then
                sio.SioSendData("AL~ADJALLDISP", 2000)
                Wait(2000)
            ElseIf rdoModelM61.Checked = True OrElse rdoModelM62.Checked = True OrElse rdoModelBU61D.Checked = True Then
                sio.SioSendData("AL~ADJALLDISP", 2000)
                Wait(3000)
            End If
            ' M62 and S72 are asked with AL~ADDR, the rest with AL~BTADDR. A reply is accepted
            ' only as exactly twelve hex digits starting with "2442BC"; an empty or other reply
            ' uses up one of the five tries.
            j = 5
            buf = ""
            While j <> 0
                If rdoModelM62.Checked = True OrElse rdoModelS72.Checked Then
                    buf = sio.SioSendData("AL~ADDR", 1000)
                Else
                    buf = sio.SioSendData("AL~BTADDR", 1000)
                End If
                If String.IsNullOrEmpty(buf) Then
                ElseIf Regex.IsMatch(buf, "^2442BC[0-9A-Fa-f]{6}$") Then
                    Exit While
                End If
                j -= 1
                Wait(100)
            End While

            ' The last reply is shown even when it was rejected. A twelve-character reply is
            ' grouped 4-2-6, so "2442BC0A1B2C" shows as "2442 BC 0A1B2C"; other lengths are shown
            ' unchanged.
            If String.IsNullOrEmpty(buf) Then
            ElseIf buf.Length = 12 Then
                txtMacAddress.Text = Mid(buf, 1, 4) + " " + Mid(buf, 5, 2) + " " + Mid(buf, 7)
            Else
                txtMacAddress.Text = buf
            End If
            ' j = 0 means no try matched the pattern, so the run stops and the last reply appears
            ' in the message.
            If j = 0 Then
                WriteText(txtProgress, 2, "Bad Bluetooth address:" + buf, "Bluetoothのアドレスがおかしい:" + buf)
                Exit Sub
            End If
        End If

        ' An Integer used in If is True when nonzero, so this runs when bit 1 is set; a return of
        ' 0 from RF014Connect counts as connected, and the connect and disconnect buttons are
        ' swapped.
        If (test_type And 1) Then
            If RF014Connect() = 0 Then
                btnCon.Enabled = False
                btnDis.Enabled = True
            Else
                WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
                Exit Sub
            End If
        End If
        ' The same abort block recurs after each step that can take time, so a stop request is
        ' honoured at the next item boundary.
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' DPX models must answer AL~RUN? with "OK". If the first query fails, up to fifteen more
        ' follow, each after a countdown message and Wait(1000), and AL~TEST must then answer "OK"
        ' as well.
        If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
            'DPX起動
            strRx = sio.SioSendData("AL~RUN?", 100)
            If strRx <> "OK" Then
                j = 15
                While j <> 0
                    WriteText(txtProgress, 0, "Wait for staring : " + CStr(j), "起動待ち。リトライ残り" + CStr(j) + "回")
                    Wait(1000)
                    If sio.SioSendData("AL~RUN?", 100) = "OK" Then Exit While
                    j -= 1
                End While
            End If
            If j = 0 Then
                WriteText(txtProgress, 2, "Try again.", "もう一度やり直してください")
                Exit Sub
            End If

            'DPX検査開始
            If sio.SioSendData("AL~TEST", 1000) <> "OK" Then
                WriteText(txtProgress, 2, "Try again.", "もう一度やり直してください")
                Exit Sub
            End If
        End If

        ' The AL~EX? reply picks the channel command form: AL~CHE with "OK", AL~CH otherwise. The
        ' list index is zero-based, so index 0 sends "01" and index 11 sends "12".
        sio.SioSendData("AL~ADJALLDISP", 200)
        If sio.SioSendData("AL~EX?", 200) = "OK" Then
            buf = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
        Else
            buf = "AL~CH" + Format(cmbCHtest.SelectedIndex + 1, "00")
        End If
        ' A refused channel command stops the run before any measurement item.
        If sio.SioSendData(buf, 200) <> "OK" Then
            WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
            Exit Sub
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' From here each item has the same shape: it runs when visible and checked, a nonzero
        ' result sets fail, and an abort check follows.
        If chkTestTemp.Visible = True AndAlso chkTestTemp.Checked = True Then
            WriteText(txtProgress, 0, "Start Temp. test", "温度センサ検査開始")
            i = TestTempProc(txtTestTemp)
            If i <> 0 Then fail = 1
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' Only these models have the second frequency item; DC15 measures with "FREQ2125", the
        ' others with "FREQR".
        If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse rdoModelBU70D.Checked = True OrElse _
            rdoModelDC15.Checked = True OrElse rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True Then
            If chkTestFreq2.Visible = True AndAlso chkTestFreq2.Checked = True Then
                If rdoModelDC15.Checked = True Then
                    WriteText(txtProgress, 0, "Start sub freq. test", "周波数検査2開始")
                    i = TestFreqProc("FREQ2125", 2)
                Else
                    WriteText(txtProgress, 0, "Start RX freq. test", "受信用周波数検査開始")
                    i = TestFreqProc("FREQR", 2)
                End If
                ' A failed frequency, power, DEV, FSK, OBW, ACPR or harmonics item is followed by
                ' AL~RXW, which is sent without checking its reply.
                If i <> 0 Then
                    fail = 1
                    sio.SioSendData("AL~RXW", 200)
                End If
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        End If

        If chkTestFreq.Visible = True AndAlso chkTestFreq.Checked = True Then
            WriteText(txtProgress, 0, "Start freq. test", "周波数検査開始")
            i = TestFreqProc("FREQ", 2)
            ' A result of 99 gets one more try after Wait(1000); any other nonzero result counts
            ' as a failure at once.
            If i = 99 Then
                Wait(1000)
                i = TestFreqProc("FREQ", 2)
            End If
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        ' Power items run from index 2 down to 0, each with its own limit pairs from the model
        ' branch (or the override above) and its own result box.
        For k = 2 To 0 Step -1
            If chkTestPow(k).Visible = True AndAlso chkTestPow(k).Checked = True Then
                WriteText(txtProgress, 0, "Start TX power " & arIndex2Watt(k) & " test", "パワー検査 " & arIndex2Watt(k) & " 開始")
                i = TestPowProc(k, dblPowerLo(k), dblPowerHi(k), dblPowerLoO(k), dblPowerHiO(k), txtTestPow(k))
                If i <> 0 Then
                    fail = 1
                    sio.SioSendData("AL~RXW", 200)
                End If
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        Next

        If rdoModelDC15.Checked = True Then
            If chkTestDev2.Visible = True AndAlso chkTestDev2.Checked = True Then
                WriteText(txtProgress, 0, "Start DEV(for 21.25) test", "DEV(21.25MHz)検査開始")
                ' Both DEV windows are centred on 1203: 1083..1323 is ±120, while the
                ' 1178.94..1227.06 window used below is ±24.06, which is ±2%.
                i = TestDevProc("DEV2125", 1083, 1323)
                If i <> 0 Then
                    fail = 1
                    sio.SioSendData("AL~RXW", 200)
                End If
            End If
        End If

        If chkTestDev.Visible = True AndAlso chkTestDev.Checked = True Then
            WriteText(txtProgress, 0, "Start DEV test", "DEV検査開始")
            ' Models in neither list, such as rdoModelGen, skip the measurement and count as a
            ' pass with i = 0.
            If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
                    rdoModelBU70D.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse _
                    rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse _
                    rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True OrElse _
                    rdoModelM80.Checked = True Then
                i = TestDevProc("DEV", 1178.94, 1227.06)
            ElseIf rdoModelM60.Checked = True OrElse rdoModelM61.Checked = True OrElse rdoModelM62.Checked = True OrElse _
                    rdoModelDC15.Checked = True OrElse rdoModelDC46.Checked = True OrElse rdoModelBU60D.Checked = True OrElse _
                    rdoModelBU61D.Checked = True Then
                i = TestDevProc("DEV", 1083, 1323)
            Else
                i = 0
            End If
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTestDevBT.Visible = True AndAlso chkTestDevBT.Checked = True Then
            If rdoModelSTJRT.Checked = True Then
                WriteText(txtProgress, 0, "Start DEV(for CSR) test", "DEV(CSR)検査開始")
                ' The STJRT window 980..1020 is ±20 around 1000; other models use "DEVBT" with the
                ' narrow window centred on 1203.
                i = TestDevProc("DEVCSR", 980, 1020)
            Else
                WriteText(txtProgress, 0, "Start DEV BT test", "DEV BT検査開始")
                i = TestDevProc("DEVBT", 1178.94, 1227.06)
            End If
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTestFskError.Visible = True AndAlso chkTestFskError.Checked = True Then
            WriteText(txtProgress, 0, "Start FSK error test", "FSKエラー検査開始")
            i = TestFskErrorProc("")
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' STJRT passes "CSR" and the other models pass "BT", the same split as the DEV BT item
        ' above.
        If chkTestFskErrorBT.Visible = True AndAlso chkTestFskErrorBT.Checked = True Then
            If rdoModelSTJRT.Checked = True Then
                WriteText(txtProgress, 0, "Start FSK error CSR test", "FSKエラーCSR検査開始")
                i = TestFskErrorProc("CSR")
            Else
                WriteText(txtProgress, 0, "Start FSK error BT test", "FSKエラーBT検査開始")
                i = TestFskErrorProc("BT")
            End If
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' Runs once, after all the RF014 items above and before the level-driven items below; a
        ' nonzero result for dblFreqTestTx stops the run with the message that the radio cannot
        ' return to receive.
        If (test_type And 1) Then
            If CheckRigPower(dblFreqTestTx) <> 0 Then
                WriteText(txtProgress, 4, "Transceiver can't change RX mode", "無線機が受信に戻れないため中断しました")
                Exit Sub
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' SQL, SMT and CS each get one retry at the same level, and only a second failure sets
        ' fail.
        If chkTestSql.Visible = True AndAlso chkTestSql.Checked = True Then
            WriteText(txtProgress, 0, "Start SQL test", "SQL検査開始")
            i = TestSQLproc(SG_TEST_SQL5)
            If i <> 0 Then
                WriteText(txtProgress, 0, "Retry SQL test", "SQL検査リトライ")
                i = TestSQLproc(SG_TEST_SQL5)
                If i <> 0 Then fail = 1
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The empty Then branch skips both SMT items for DPX models, together with their abort
        ' checks.
        If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
        Else
            If chkTestSmt.Visible = True AndAlso chkTestSmt.Checked = True Then
                WriteText(txtProgress, 0, "Start SMT test", "SMT検査開始")
                i = TestSMTproc(SG_TEST_SMT_ON, 2, SG_TEST_SMT_OFF)
                If i <> 0 Then
                    WriteText(txtProgress, 0, "Retry SMT test", "SMT検査リトライ")
                    i = TestSMTproc(SG_TEST_SMT_ON, 2, SG_TEST_SMT_OFF)
                    If i <> 0 Then fail = 1
                End If
            End If

            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If

            ' SMT2 has no retry, unlike SMT above.
            If chkTestSmt2.Visible = True AndAlso chkTestSmt2.Checked = True Then
                WriteText(txtProgress, 0, "Start SMT2 test", "SMT2検査開始")
                i = TestSMT2proc(SG_TEST_SMT2_ON, 12, SG_TEST_SMT2_OFF)
                If i <> 0 Then fail = 1
            End If

            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        End If


        If chkTestCS.Visible = True AndAlso chkTestCS.Checked = True Then
            WriteText(txtProgress, 0, "Start CS test", "CS検査開始")
            i = TestCSproc(SG_TEST_CS, False)
            If i <> 0 Then
                WriteText(txtProgress, 0, "Retry CS test", "CS検査リトライ")
                i = TestCSproc(SG_TEST_CS, False)
                If i <> 0 Then fail = 1
            End If

            ' Only the exact reply "DJ-DPX2E" adds a CS run on channel 61 with True as the second
            ' argument. The chosen channel is then restored with the AL~CHE form without querying
            ' AL~EX?, and a refused channel command stops the run.
            If strModel = "DJ-DPX2E" Then
                buf = "AL~CHE61"
                If sio.SioSendData(buf, 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                    Exit Sub
                End If

                WriteText(txtProgress, 0, "Start CS test", "CS検査(61ch)開始")
                i = TestCSproc(SG_TEST_CS, True)
                If i <> 0 Then
                    If i <> 0 Then fail = 1
                End If

                buf = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
                If sio.SioSendData(buf, 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                    Exit Sub
                End If
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' For M60, M61 and M62 radios that answer AL~EX? with "OK", a second BER run follows on
        ' CHE31 with the fixed frequency 351387500 in place of dblFreqTestRx; both runs report
        ' into the same box.
        If chkTestBER.Visible = True AndAlso chkTestBER.Checked = True Then
            WriteText(txtProgress, 0, "Start BER test", "BER測定開始")
            i = TestBERproc(SG_TEST_BER, txtTestBER, dblFreqTestRx)
            If i <> 0 Then fail = 1
            If rdoModelM60.Checked = False AndAlso rdoModelM61.Checked = False AndAlso rdoModelM62.Checked = False Then
            ElseIf sio.SioSendData("AL~EX?", 200) = "OK" Then
                buf = "AL~CHE31"
                If sio.SioSendData(buf, 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                    Exit Sub
                End If

                ' forceCH31 is a field and is True only during the CH31 run; it is cleared once
                ' the test channel has been restored.
                forceCH31 = True
                WriteText(txtProgress, 0, "Start BER (CH31) test", "BER測定(CH31)開始")
                i = TestBERproc(SG_TEST_BER, txtTestBER, 351387500)
                If i <> 0 Then fail = 1

                buf = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
                If sio.SioSendData(buf, 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                    Exit Sub
                End If

                forceCH31 = False
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' BER with BT on reuses the plain BER level and receive frequency but reports into
        ' txtTestBERbt; it is offered only for S71, S72 and DPX2.
        If rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse rdoModelDPX2.Checked = True Then
            If chkTestBERbt.Visible = True AndAlso chkTestBERbt.Checked = True Then
                WriteText(txtProgress, 0, "Start BER(BT ON)", "BER(BT ON)測定開始")
                i = TestBERproc(SG_TEST_BER, txtTestBERbt, dblFreqTestRx)
                If i <> 0 Then fail = 1
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' AGC receives the weak level and the capped strong level; only the models listed here run
        ' it.
        If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
            rdoModelBU70D.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse _
            rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse _
            rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True OrElse _
            rdoModelM80.Checked = True Then
            If chkTestAgc.Visible = True AndAlso chkTestAgc.Checked = True Then
                WriteText(txtProgress, 0, "Start AGC test", "AGC検査開始")
                i = TestAGCproc(SG_TEST_AGC_WEAK, SG_TEST_AGC_STRONG)
                If i <> 0 Then fail = 1
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        End If

        ' ATT reuses the BER level and receive frequency, with its own result box.
        If chkTestATT.Visible = True AndAlso chkTestATT.Checked = True Then
            WriteText(txtProgress, 0, "Start ATT test", "ATT検査開始")
            i = TestATTproc(SG_TEST_BER, txtTestATT, dblFreqTestRx)
            If i <> 0 Then fail = 1
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest1KHZ.Visible = True AndAlso chkTest1KHZ.Checked = True Then
            WriteText(txtProgress, 0, "Start 1kHz sound test", "1kHz検査開始")
            i = Test1kHzProc(txtTest1KHZ)
            If i <> 0 Then fail = 1
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
            rdoModelBU70D.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse _
            rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse _
            rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True Then
            ' Battery and current items need chkTexio checked as well as their own boxes, and only
            ' these models run them.
            If chkTexio.Visible = True AndAlso chkTexio.Checked = True Then
                If chkTestBatt.Visible = True AndAlso chkTestBatt.Checked = True Then
                    WriteText(txtProgress, 0, "Start Battery test", "電池検査開始")
                    i = TestBattProc()
                    ' Sets the supply to 8 after the battery test, whatever its result, before the
                    ' current item runs.
                    SetPowerSupply(8, 1000)
                    If i <> 0 Then fail = 1
                End If
                If btnStop.Enabled = False Then
                    WriteText(txtProgress, 4, "Aborted", "中断しました")
                    Exit Sub
                End If
                If chkTestCurrent.Visible = True AndAlso chkTestCurrent.Checked = True Then
                    WriteText(txtProgress, 0, "Start Current test", "電流確認")
                    i = TestCurrentProc()
                    If i <> 0 Then fail = 1
                End If
                If btnStop.Enabled = False Then
                    WriteText(txtProgress, 4, "Aborted", "中断しました")
                    Exit Sub
                End If
            End If
        End If


        ' OBW receives 5800 for the listed models and 4000 for all others.
        If chkTestObw.Visible = True AndAlso chkTestObw.Checked = True Then
            WriteText(txtProgress, 0, "Start OBW test", "OBW検査開始")
            If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
                    rdoModelBU70D.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True OrElse _
                    rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse _
                    rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True Then
                i = TestObw(5800)
            Else
                i = TestObw(4000)
            End If
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' ACPR receives -45 for every power index, from 2 down to 0.
        For k = 2 To 0 Step -1
            If chkTestAcpr(k).Visible = True AndAlso chkTestAcpr(k).Checked = True Then
                WriteText(txtProgress, 0, "Start ACPR " & arIndex2Watt(k) & " test", "ACPR " & arIndex2Watt(k) & " 検査開始")
                i = TestAcpr(k, -45)    '隣接-45dBm
                If i <> 0 Then
                    fail = 1
                    sio.SioSendData("AL~RXW", 200)
                End If
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        Next

        ' Harmonics use the per-index pass levels set in the model branch, so index 0 is judged
        ' against -58 and the others against -61.
        For k = 2 To 0 Step -1
            If chkTestHarm(k).Visible = True AndAlso chkTestHarm(k).Checked = True Then
                WriteText(txtProgress, 0, "Start HARMONICS " & arIndex2Watt(k) & " test", "HARMONICS " & arIndex2Watt(k) & " 検査開始")
                i = TestHarmonics(k, dblHarmPassLevel(k))
                If i <> 0 Then
                    fail = 1
                    sio.SioSendData("AL~RXW", 200)
                End If
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        Next

        If rdoModelM60.Checked = True OrElse rdoModelM61.Checked = True OrElse rdoModelM62.Checked = True OrElse _
                rdoModelM80.Checked = True OrElse rdoModelDC15.Checked = True OrElse rdoModelDC46.Checked = True OrElse _
                rdoModelBU60D.Checked = True OrElse rdoModelBU61D.Checked = True Then
            If chkTestBER26V.Visible = True AndAlso chkTestBER26V.Checked = True Then
                ' The BER26V item repeats the BER sequence, including the CH31 rerun, with the
                ' supply taken from txtTexioInit26V and restored from txtTexioInit afterwards. An
                ' exit in between leaves the supply to the Finally release.
                SetPowerSupply(CDbl(txtTexioInit26V.Text), 1000)
                WriteText(txtProgress, 0, "Start BER test", "BER測定開始")
                i = TestBERproc(SG_TEST_BER, txtTestBER26V, dblFreqTestRx)
                If i <> 0 Then fail = 1
                If rdoModelM60.Checked = False AndAlso rdoModelM61.Checked = False AndAlso rdoModelM62.Checked = False Then
                ElseIf sio.SioSendData("AL~EX?", 200) = "OK" Then
                    buf = "AL~CHE31"
                    If sio.SioSendData(buf, 200) <> "OK" Then
                        WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                        Exit Sub
                    End If

                    forceCH31 = True
                    WriteText(txtProgress, 0, "Start BER (CH31) test", "BER測定(CH31)開始")
                    i = TestBERproc(SG_TEST_BER, txtTestBER26V, 351387500)
                    If i <> 0 Then fail = 1

                    buf = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
                    If sio.SioSendData(buf, 200) <> "OK" Then
                        WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                        Exit Sub
                    End If

                    forceCH31 = False
                End If
                SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
            End If
        End If

        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        'クロージング
        j = 3
        ' Closing needs an "OK" to AL~TESTFIN within three tries; each miss shows a countdown with
        ' status 3 and waits Wait(1000).
        While j <> 0
            strRx = sio.SioSendData("AL~TESTFIN", 1000)
            If strRx = "OK" Then Exit While
            WriteText(txtProgress, 3, "Closing process : " + CStr(j), "終了処理中" + CStr(j))
            Wait(1000)
            j -= 1
        End While
        If j = 0 Then
            WriteText(txtProgress, 2, "Closing process NG", "終了処理NG")
            Exit Sub
        End If

        ' With auto save on, UpdateResultStringDCR(1) builds the text appended to AL~TESTSAVE. A
        ' refused save stops the run, while an empty string shows the failure message but still
        ' lets the verdict below be shown.
        If chkAutoSave.Checked = True Then
            strRx = UpdateResultStringDCR(1)
            If strRx <> "" Then
                buf = "AL~TESTSAVE" + strRx
                If sio.SioSendData(buf, 2000) <> "OK" Then
                    WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                    Exit Sub
                End If
            Else
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            End If
        End If

        ' The verdict reflects item results only: status 1 when no item failed, status 2 when at
        ' least one did.
        If fail = 0 Then
            WriteText(txtProgress, 1, "Success testing", "検査が終了しました")
        Else
            WriteText(txtProgress, 2, "Finish testing(include NG)", "検査が終了しました(NG項目あり)")
        End If

        ' The stop button is disabled and the supply released however the run ends.
        Finally
            ' With no Catch, an exception still passes on to the caller after these two lines run.
            btnStop.Enabled = False
            ReleasePowerSupply()
        End Try
    End Sub
#End Region
End Class
