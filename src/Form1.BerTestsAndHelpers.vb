' Runs the BER and out-of-sync checks of a transceiver over the serial link, and keeps the form's
' result boxes, check boxes and channel frequencies in step. TestBERproc and TestATTproc follow
' one sequence: optionally write the custom baseband data, send a start command through sio, set
' the RF014 output, wait, take three "AL~BER" readings, switch the output off, return to TxTest,
' then mark the result box through WriteText. WriteText's colors are shared state: red marks a
' failure, and CheckNormalTestItem, CheckExtTestItem and the channel-31 retest read that red back.
' Wait pumps the message loop on Timer1, so the form stays live during each pause. The channel
' combo handlers fill the Tx and Rx frequency fields that the tests use.
Imports System.IO.Ports
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Returns 0 on pass, 1 when the baseband file write or a start command fails, 3 when the RF014
    ''' output cannot be set, 4 when the BTW state never settles, 7 or 8 when switching the output
    ''' off or restoring TxTest fails, 9 when the sensitivity misses the model limit, and 99 on an
    ''' "OOS" reply. Every nonzero path has already painted txtBox red. The Name of txtBox selects
    ''' both the start command and the limits applied.
    ''' </summary>
    Private Function TestBERproc(ByVal SG_Lv As Double, ByVal txtBox As TextBox, ByVal freq As Double) As Integer
        Dim iCheck As Integer
        Dim iCheckFileRes As Integer
        Dim hr As Integer
        Dim SG_Gain As Double
        Dim dblBER As Double
        Dim dblSens As Double
        Dim strPrevResult As String
        Dim fForced31ch As Boolean


        ' A nonzero result from WriteCustomBasebandData stops the test before anything is sent to
        ' the set, since the custom baseband is what the RF014 setup below uses.
        If useCustomeBaseband = True Then
            iCheckFileRes = WriteCustomBasebandData()
            If iCheckFileRes <> 0 Then
                WriteText(txtBox, 2, "ファイル不在")
                TestBERproc = 1
                Exit Function
            End If
        End If

        ' In the channel-31 retest, the old text and whether it was red are saved before the box
        ' is overwritten. The final result can then show both readings and keep an earlier failure
        ' red.
        If forceCH31 = True Then
            strPrevResult = txtBox.Text
            If txtBox.BackColor = Color.Red Then
                fForced31ch = True
            Else
                fForced31ch = False
            End If
            WriteText(txtBox, 3, "31ch Testing", "31ch検査中")
        Else
            WriteText(txtBox, 3, "Testing", "検査中")
        End If

        ' The start command depends on the box passed in: txtX100ber and the plain BER boxes send
        ' TESTBER, the BT boxes TESTBERBT, txtTestATT TESTATT, txt260result TESTBER192 or
        ' TESTBER260 by TCXO choice, and any other box TESTBERAUTO. Any reply but "OK" returns 1.
        If txtBox.Name = txtX100ber.Name Then
            If sio.SioSendData("AL~TESTBER") <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                TestBERproc = 1
                Exit Function
            End If
        ElseIf txtBox.Name = txtAdjBERbt.Name OrElse txtBox.Name = txtTestBERbt.Name Then
            If sio.SioSendData("AL~TESTBERBT") <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                TestBERproc = 1
                Exit Function
            End If
        ElseIf txtBox.Name = txtAdjBER.Name OrElse txtBox.Name = txtTestBER.Name OrElse txtBox.Name = txtTestBER26V.Name Then
            If sio.SioSendData("AL~TESTBER") <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                TestBERproc = 1
                Exit Function
            End If
        ElseIf txtBox.Name = txtTestATT.Name Then
            If sio.SioSendData("AL~TESTATT") <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                TestBERproc = 1
                Exit Function
            End If
        ElseIf txtBox.Name = txt260result.Name Then
            If rdoTCXO19.Checked = True OrElse rdoTCXO1926_19.Checked = True Then
                If sio.SioSendData("AL~TESTBER192") <> "OK" Then
                    WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                    TestBERproc = 1
                    Exit Function
                End If
            Else
                If sio.SioSendData("AL~TESTBER260") <> "OK" Then
                    WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                    TestBERproc = 1
                    Exit Function
                End If
            End If
        Else
            If sio.SioSendData("AL~TESTBERAUTO") <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                TestBERproc = 1
                Exit Function
            End If
        End If

        ' Every box but txt260result also sends FORMAT1 when strModel is exactly "XESTJR2"
        ' followed by a space or "E", or when the STJRT model is selected. The error text calls
        ' this the change to 4800bps mode.
        If txtBox.Name = txt260result.Name Then
        Else
            If Regex.IsMatch(strModel, "^XESTJR2[ E]$") OrElse rdoModelSTJRT.Checked = True Then
                If sio.SioSendData("AL~FORMAT1") <> "OK" Then
                    WriteText(txtBox, 2, "4800bps mode transition Error", "4800bpsモードへの変更が失敗しました")
                    TestBERproc = 1
                    Exit Function
                End If
            End If
        End If
        Wait(500)


        ' For the BT boxes on the S72, polls AL~BTWSTATE until it answers "01", "02" or "04".
        ' count allows 20 queries with a 500 ms pause after each failure, about 10 s plus reply
        ' time, and then returns 4. The last failing query returns without pausing.
        If txtBox.Name = txtAdjBERbt.Name OrElse txtBox.Name = txtTestBERbt.Name Then
            If rdoModelS72.Checked = True Then
                Dim count As Integer = 20
                Do

                    Dim strState As String = sio.SioSendData("AL~BTWSTATE", 500)

                    If strState = "02" OrElse strState = "01" OrElse strState = "04" Then
                        Exit Do
                    End If

                    count -= 1
                    If count = 0 Then
                        WriteText(txtBox, 2, "BTW Error", "BTW Error")
                        Return 4
                    End If
                    Wait(500)
                Loop
            End If
        End If

        ' RF設定
        SG_Gain = SG_Lv
        ' txtX100ber skips all RF014 control here, at the output shut-off and on an out-of-sync
        ' reply, so that path only talks to the set over sio.
        If txtBox.Name = txtX100ber.Name Then
            'bypass
        Else
            If useCustomeBaseband = True Then
                hr = RF014SetRfCombo(SG_Gain, freq, RF014BbType.Custom, RF014RfOutMode.Mod)
            Else
                ' Without the custom baseband, the QPSK check box picks T61ContPn9 and otherwise
                ' T98Fsk4ContPn9. Both use RfOutMode.Mod at SG_Gain on freq.
                If chkX100berQPSK.Checked = True Then
                    hr = RF014SetRfCombo(SG_Gain, freq, RF014BbType.T61ContPn9, RF014RfOutMode.Mod)
                Else
                    hr = RF014SetRfCombo(SG_Gain, freq, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Mod)
                End If
            End If
            If hr <> 0 Then
                WriteText(txtBox, 2, "RF014 Error")
                TestBERproc = 3
                Exit Function
            End If
        End If

        ' The box shows the level under test. The two 1 s waits plus the 1 s at the top of the
        ' loop put the first reading about 3 s after the output is set.
        WriteText(txtBox, 3, "Test(" & CStr(SG_Gain) & "dB)", "検査中(" & CStr(SG_Gain) & "dB)")
        Wait(1000)
        Wait(1000)
        iCheck = 3

        ' strLastValidBerString is form state, cleared here and rebuilt from every raw reply plus
        ' a comma, e.g. "r1,r2,r3,". txt260result shows it in front of the sensitivity.
        dblBER = 0
        strLastValidBerString = ""
        While (iCheck <> 0)
            Wait(1000)
            ' strRx is form-level state shared with the button handlers, so it holds the last
            ' reply of whichever ran last.
            strRx = sio.SioSendData("AL~BER")

            ' An "OOS" reply ends the test at once: only the mode is set back to TxTest, without
            ' checking its result, before returning 99.
            If strRx = "OOS" Then
                WriteText(txtBox, 2, "Out of sync")
                If txtBox.Name = txtX100ber.Name Then
                    'bypass
                Else
                    hr = RF014SetMode(RF014Mode.TxTest)
                End If
                Return 99
            End If

            ' Val reads only the first six characters of the reply and stops at the first
            ' character it cannot parse. A reply such as "0.0120xyz" adds 0.012, and an empty
            ' reply adds 0.
            dblBER = dblBER + Val(Mid(strRx, 1, 6))

            strLastValidBerString = strLastValidBerString & strRx & ","
            iCheck -= 1
        End While
        If txtBox.Name = txtX100ber.Name Then
            'bypass
        Else
            ' Switches the output off using dblFreqTestRx, set by GetdblFreqTest, and the
            ' T98Fsk4ContPn9 baseband. A failure returns 7, and a failure to restore TxTest below
            ' returns 8.
            hr = RF014SetRfCombo(SG_Lv, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off)
            If hr <> 0 Then
                WriteText(txtBox, 2, "RF014 Error")
                TestBERproc = 7
                Exit Function
            End If

            hr = RF014SetMode(RF014Mode.TxTest)
            If hr <> 0 Then
                WriteText(txtBox, 2, "RF014 Error")
                TestBERproc = 8
                Exit Function
            End If
        End If

        ' The three readings are averaged before calc_sens. For example, 0.012, 0.009 and 0.006
        ' sum to 0.027, so 0.009 is passed along with SG_Lv.
        dblSens = calc_sens(SG_Lv, dblBER / 3)

        ' txt260result is written blue with the raw readings and the sensitivity, and always
        ' returns 0, because no limit is checked for it.
        If txtBox.Name = txt260result.Name Then
            WriteText(txtBox, 1, strLastValidBerString & CStr(dblSens) & "dB")
            TestBERproc = 0
        Else

            ' Limits are upper bounds: a sensitivity at or above the model's limit fails with 9.
            ' txtTestBER26V uses -3.0 dB for DC46, BU60D and BU61D; for other models it uses 2.0
            ' dB in the channel-31 retest and 0.0 dB otherwise.
            If txtBox.Name = txtTestBER26V.Name Then
                If rdoModelDC46.Checked = True OrElse rdoModelBU60D.Checked = True OrElse rdoModelBU61D.Checked = True Then
                    If (dblSens >= -3.0) Then
                        WriteText(txtBox, 2, CStr(dblSens) & "dB")
                        Return 9
                    End If
                Else
                    If forceCH31 = True Then
                        If (dblSens >= 2.0) Then
                            WriteText(txtBox, 2, strPrevResult & " / " & CStr(dblSens) & "dB")
                            Return 9
                        End If
                    Else
                        If (dblSens >= 0.0) Then
                            WriteText(txtBox, 2, CStr(dblSens) & "dB")
                            Return 9
                        End If
                    End If

                End If
            Else
                ' Other boxes use -5.0 dB for the S70/S71/S72/BU70D/DPX group and -7.0 dB for the
                ' STJR/GSCR group. DC15/DC46/BU60D/BU61D use -3.0 dB, and M60/M61/M62/M80 use -1.5
                ' dB in the channel-31 retest or -3.0 dB otherwise. A model in none of these
                ' groups gets no limit. Example: an S70 reading -4.2 dB fails, since -4.2 >= -5.0,
                ' while -6.0 dB passes.
                If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse rdoModelBU70D.Checked = True OrElse rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
                    If (dblSens >= -5.0) Then
                        WriteText(txtBox, 2, CStr(dblSens) & "dB")
                        Return 9
                    End If
                ElseIf rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked = True Then
                    If (dblSens >= -7.0) Then
                        WriteText(txtBox, 2, CStr(dblSens) & "dB")
                        Return 9
                    End If
                ElseIf rdoModelDC15.Checked = True OrElse rdoModelDC46.Checked = True OrElse rdoModelBU60D.Checked = True OrElse rdoModelBU61D.Checked = True Then
                    If (dblSens >= -3.0) Then
                        WriteText(txtBox, 2, CStr(dblSens) & "dB")
                        Return 9
                    End If
                ElseIf rdoModelM60.Checked = True OrElse rdoModelM61.Checked = True OrElse rdoModelM62.Checked = True OrElse rdoModelM80.Checked = True Then
                    If forceCH31 = True Then
                        If (dblSens >= -1.5) Then
                            WriteText(txtBox, 2, strPrevResult & " / " & CStr(dblSens) & "dB")
                            Return 9
                        End If
                    Else
                        If (dblSens >= -3.0) Then
                            WriteText(txtBox, 2, CStr(dblSens) & "dB")
                            Return 9
                        End If
                    End If
                End If
            End If

            ' On pass, the channel-31 retest shows "previous / new" and stays red if the previous
            ' result was red, so a retest never turns an earlier failure blue. Otherwise the
            ' sensitivity alone is shown in blue.
            If forceCH31 = True Then
                If fForced31ch = True Then
                    WriteText(txtBox, 2, strPrevResult & " / " & CStr(dblSens) & "dB")
                Else
                    WriteText(txtBox, 1, strPrevResult & " / " & CStr(dblSens) & "dB")
                End If
            Else
                WriteText(txtBox, 1, CStr(dblSens) & "dB")
            End If
            TestBERproc = 0
        End If
    End Function

    ''' <summary>
    ''' Follows TestBERproc with the pass condition reversed: all three AL~BER replies must be
    ''' "OOS", and any other reply returns 99 after setting TxTest. Codes 1, 3, 7 and 8 mean what
    ''' they do in TestBERproc; on 0 the box shows "Out of Sync OK" in blue.
    ''' </summary>
    Private Function TestATTproc(ByVal SG_Lv As Double, ByVal txtBox As TextBox, ByVal freq As Double) As Integer
        Dim iCheck As Integer
        Dim iCheckFileRes As Integer
        Dim hr As Integer
        Dim SG_Gain As Double


        If useCustomeBaseband = True Then
            iCheckFileRes = WriteCustomBasebandData()
            If iCheckFileRes <> 0 Then
                WriteText(txtBox, 2, "ファイル不在")
                TestATTproc = 1
                Exit Function
            End If
        End If
        WriteText(txtBox, 3, "Testing", "検査中")


        If sio.SioSendData("AL~TESTATT") <> "OK" Then
            WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
            TestATTproc = 1
            Exit Function
        End If
        Wait(500)

        ' RF設定
        SG_Gain = SG_Lv
        If useCustomeBaseband = True Then
            hr = RF014SetRfCombo(SG_Gain, freq, RF014BbType.Custom, RF014RfOutMode.Mod)
        Else
            ' The QPSK check box is not consulted here, so the non-custom baseband is always
            ' T98Fsk4ContPn9.
            hr = RF014SetRfCombo(SG_Gain, freq, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Mod)
        End If
        If hr <> 0 Then
            WriteText(txtBox, 2, "RF014 Error")
            TestATTproc = 3
            Exit Function
        End If

        WriteText(txtBox, 3, "Test(" & CStr(SG_Gain) & "dB)", "検査中(" & CStr(SG_Gain) & "dB)")
        Wait(1000)
        Wait(1000)
        iCheck = 3
        ' Only cleared here; the replies in this test are neither stored nor summed.
        strLastValidBerString = ""

        While (iCheck <> 0)
            Wait(1000)
            strRx = sio.SioSendData("AL~BER")
            ' The empty Then branch makes "OOS" the passing reply. Each pass through the loop
            ' first waits 1 s.
            If strRx = "OOS" Then
            Else
                WriteText(txtBox, 2, "Not Out of sync")
                hr = RF014SetMode(RF014Mode.TxTest)
                Return 99
            End If


            iCheck -= 1
        End While

        ' Output off and TxTest restore as in TestBERproc, returning 7 or 8 on failure.
        hr = RF014SetRfCombo(SG_Lv, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off)
        If hr <> 0 Then
            WriteText(txtBox, 2, "RF014 Error")
            TestATTproc = 7
            Exit Function
        End If

        hr = RF014SetMode(RF014Mode.TxTest)
        If hr <> 0 Then
            WriteText(txtBox, 2, "RF014 Error")
            TestATTproc = 8
            Exit Function
        End If


        WriteText(txtBox, 1, "Out of Sync OK")
        TestATTproc = 0


    End Function

    ''' <summary>
    ''' Disabling the timer on its first tick is what ends the loop in Wait, so each enable gives
    ''' one tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Holds the caller for TimeVal milliseconds without freezing the form: it arms Timer1 and
    ''' pumps Application.DoEvents until Timer1_Tick disables it. Other events, button clicks
    ''' included, can run during the pause. A Wait started from one of them shares the same timer,
    ''' and its tick ends both loops. Always returns 0.
    ''' </summary>
    Public Function Wait(ByVal TimeVal As Integer) As Integer
        Timer1.Interval = TimeVal
        Timer1.Enabled = True
        While Timer1.Enabled
            Application.DoEvents()
        End While
        Wait = 0
    End Function

    Private Sub cmbCHadj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCHadj.SelectedIndexChanged
        GetdblFreqAdj()
    End Sub
    ''' <summary>
    ''' Takes the first "ddd.ddd" number in the channel text as MHz for Tx. If the text contains
    ''' "468.", the first "468." number becomes Rx; otherwise Rx equals Tx. For "440.1250 468.5000",
    ''' Tx is 440125000 and Rx is 468500000. Text with no match gives Val an empty string, so the
    ''' frequency is 0 Hz.
    ''' </summary>
    Private Sub GetdblFreqAdj()
        dblFreqAdjTx = Val(Regex.Match(cmbCHadj.Text, "\d{3}\.\d*").ToString()) * 1000000

        ' The Double is converted implicitly to text, so the box shows Hz.
        txtFreqAdjTx.Text = dblFreqAdjTx
        If Regex.IsMatch(cmbCHadj.Text, "468\.") Then
            dblFreqAdjRx = Val(Regex.Match(cmbCHadj.Text, "468\.\d*").ToString()) * 1000000
        Else
            dblFreqAdjRx = dblFreqAdjTx
        End If
        txtFreqAdjRx.Text = dblFreqAdjRx

    End Sub
    Private Sub cmbCHtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCHtest.SelectedIndexChanged
        GetdblFreqTest()
    End Sub
    ''' <summary>
    ''' Same parsing as GetdblFreqAdj, for the test channel. dblFreqTestRx is also the frequency
    ''' TestBERproc and TestATTproc use when switching the RF014 output off.
    ''' </summary>
    Private Sub GetdblFreqTest()


        dblFreqTestTx = Val(Regex.Match(cmbCHtest.Text, "\d{3}\.\d*").ToString()) * 1000000

        txtFreqTestTx.Text = dblFreqTestTx
        If Regex.IsMatch(cmbCHtest.Text, "468\.") Then
            dblFreqTestRx = Val(Regex.Match(cmbCHtest.Text, "468\.\d*").ToString()) * 1000000
        Else
            dblFreqTestRx = dblFreqTestTx
        End If

        txtFreqTestRx.Text = dblFreqTestRx

    End Sub

    ''' <summary>
    ''' Sets every adjustment check box to val, including all three chkAdjPow entries.
    ''' </summary>
    Private Sub CheckAllAdjItem(ByVal val As Boolean)
        chkAdjFreq2.Checked = val
        chkAdjFreq.Checked = val
        chkAdjPow(2).Checked = val
        chkAdjPow(1).Checked = val
        chkAdjPow(0).Checked = val
        chkAdjDev2.Checked = val
        chkAdjDev.Checked = val
        chkAdjAGCstart.Checked = val
        chkAdjAGCstop.Checked = val
        chkAdjSql1.Checked = val
        chkAdjSql9.Checked = val
        chkAdjCS.Checked = val
        chkAdjCSopp.Checked = val
        chkAdjSmt1.Checked = val
        chkAdjSmt3.Checked = val
        chkAdjSmt21.Checked = val
        chkAdjSmt212.Checked = val
        chkAdjSens.Checked = val
        chkAdjBatt1.Checked = val
        chkAdjBatt2.Checked = val
        chkAdjBER.Checked = val
        chkAdjVox.Checked = val
        chkAdjBERbt.Checked = val
        chkAdjDevBT.Checked = val
        chkAdjBtwVox.Checked = val

    End Sub
    ''' <summary>
    ''' param 0 clears every normal test check box and 1 sets them all. param 2 clears them and then
    ''' rechecks only the items whose result box WriteText painted red. Any other value also clears
    ''' them, since val keeps its default False.
    ''' </summary>
    Private Sub CheckNormalTestItem(ByVal param As Integer)
        'param = 0 : check all off
        'param = 1 : check all on
        'param = 2 : check red

        Dim val As Boolean
        If param = 0 OrElse param = 2 Then
            val = False
        ElseIf param = 1 Then
            val = True
        End If

        chkTestTemp.Checked = val
        chkTestFreq.Checked = val
        chkTestPow(2).Checked = val
        chkTestPow(1).Checked = val
        chkTestPow(0).Checked = val
        chkTestDev2.Checked = val
        chkTestDev.Checked = val
        chkTestSql.Checked = val
        chkTestSmt.Checked = val
        chkTestSmt2.Checked = val
        chkTestCS.Checked = val
        chkTestBER.Checked = val
        chkTestATT.Checked = val
        chkTest1KHZ.Checked = val
        chkTestBatt.Checked = val
        chkTestCurrent.Checked = val
        chkTestAgc.Checked = val
        chkTestFskError.Checked = val
        chkTestFreq2.Checked = val
        chkTestBERbt.Checked = val
        chkTestDevBT.Checked = val
        chkTestFskErrorBT.Checked = val

        If param = 2 Then
            If txtTestTemp.BackColor = Color.Red Then chkTestTemp.Checked = True
            If txtTestFreq.BackColor = Color.Red Then chkTestFreq.Checked = True
            If txtTestPow(2).BackColor = Color.Red Then chkTestPow(2).Checked = True
            If txtTestPow(1).BackColor = Color.Red Then chkTestPow(1).Checked = True
            If txtTestPow(0).BackColor = Color.Red Then chkTestPow(0).Checked = True
            If txtTestDev2.BackColor = Color.Red Then chkTestDev2.Checked = True
            If txtTestDev.BackColor = Color.Red Then chkTestDev.Checked = True
            If txtTestSql.BackColor = Color.Red Then chkTestSql.Checked = True
            If txtTestSmt.BackColor = Color.Red Then chkTestSmt.Checked = True
            If txtTestSmt2.BackColor = Color.Red Then chkTestSmt2.Checked = True
            If txtTestCS.BackColor = Color.Red Then chkTestCS.Checked = True
            If txtTestBER.BackColor = Color.Red Then chkTestBER.Checked = True
            If txtTest1KHZ.BackColor = Color.Red Then chkTest1KHZ.Checked = True
            If txtTestBatt.BackColor = Color.Red Then chkTestBatt.Checked = True
            If txtTestCurrent.BackColor = Color.Red Then chkTestCurrent.Checked = True
            If txtTestAgc.BackColor = Color.Red Then chkTestAgc.Checked = True

            ' The FSK error item is rechecked if its own box or any of the
            ' Plus3/Plus1/Minus1/Minus3 boxes is red; the BT line below works the same way.
            If txtTestFskError.BackColor = Color.Red OrElse txtPlus3.BackColor = Color.Red OrElse txtPlus1.BackColor = Color.Red OrElse txtMinus1.BackColor = Color.Red OrElse txtMinus3.BackColor = Color.Red Then chkTestFskError.Checked = True
            If txtTestFreq2.BackColor = Color.Red Then chkTestFreq2.Checked = True
            If txtTestBERbt.BackColor = Color.Red Then chkTestBERbt.Checked = True
            If txtTestDevBT.BackColor = Color.Red Then chkTestDevBT.Checked = True
            If txtTestFskErrorBT.BackColor = Color.Red OrElse txtPlus3BT.BackColor = Color.Red OrElse txtPlus1BT.BackColor = Color.Red OrElse txtMinus1BT.BackColor = Color.Red OrElse txtMinus3BT.BackColor = Color.Red Then chkTestFskErrorBT.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Same three param modes as CheckNormalTestItem, applied to the OBW check box and each ACPR
    ''' and harmonic entry at indexes 0 to 2.
    ''' </summary>
    Private Sub CheckExtTestItem(ByVal param As Integer)
        'param = 0 : check all off
        'param = 1 : check all on
        'param = 2 : check red

        Dim val As Boolean
        If param = 0 OrElse param = 2 Then
            val = False
        ElseIf param = 1 Then
            val = True
        End If

        chkTestObw.Checked = val
        chkTestAcpr(2).Checked = val
        chkTestAcpr(1).Checked = val
        chkTestAcpr(0).Checked = val
        chkTestHarm(2).Checked = val
        chkTestHarm(1).Checked = val
        chkTestHarm(0).Checked = val
        If param = 2 Then
            If txtTestObw.BackColor = Color.Red Then chkTestObw.Checked = True
            If txtTestAcpr(2).BackColor = Color.Red Then chkTestAcpr(2).Checked = True
            If txtTestAcpr(1).BackColor = Color.Red Then chkTestAcpr(1).Checked = True
            If txtTestAcpr(0).BackColor = Color.Red Then chkTestAcpr(0).Checked = True
            If txtTestHarm(2).BackColor = Color.Red Then chkTestHarm(2).Checked = True
            If txtTestHarm(1).BackColor = Color.Red Then chkTestHarm(1).Checked = True
            If txtTestHarm(0).BackColor = Color.Red Then chkTestHarm(0).Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Shows str1 only when chkJapanese is ticked and str1 is not empty, otherwise str0, so
    ''' English-only calls still work in Japanese mode. mode sets the colors: 0 black on white, 1
    ''' white on blue, 2 white on red, 3 white on green, 4 black on orange. Any other mode changes
    ''' only the text. The red of mode 2 is what the recheck and channel-31 logic read as a failure.
    ''' </summary>
    Private Sub WriteText(ByVal txt As TextBox, ByVal mode As Integer, ByVal str0 As String, Optional ByVal str1 As String = "")
        '0:Normal 1:End 2:Error 3:Testing 4:orenge colored box

        Dim value1 As String
        Dim value0 As String
        Dim txtBox As TextBox = txt

        value0 = str0
        value1 = str1

        ' From another thread, the text and both colors go to the UI thread through Me.Invoke,
        ' each as its own blocking call.
        If (txtBox.InvokeRequired) Then
            If chkJapanese.Checked = False OrElse value1 = "" Then
                Me.Invoke(Sub() txtBox.Text = value0)
            Else
                Me.Invoke(Sub() txtBox.Text = value1)
            End If
            If mode = 0 Then
                Me.Invoke(Sub() txtBox.BackColor = Color.White)
                Me.Invoke(Sub() txtBox.ForeColor = Color.Black)
            ElseIf mode = 1 Then
                Me.Invoke(Sub() txtBox.BackColor = Color.Blue)
                Me.Invoke(Sub() txtBox.ForeColor = Color.White)
            ElseIf mode = 2 Then
                Me.Invoke(Sub() txtBox.BackColor = Color.Red)
                Me.Invoke(Sub() txtBox.ForeColor = Color.White)
            ElseIf mode = 3 Then
                Me.Invoke(Sub() txtBox.BackColor = Color.Green)
                Me.Invoke(Sub() txtBox.ForeColor = Color.White)
            ElseIf mode = 4 Then
                Me.Invoke(Sub() txtBox.BackColor = Color.Orange)
                Me.Invoke(Sub() txtBox.ForeColor = Color.Black)
            End If
        Else
            If chkJapanese.Checked = False OrElse value1 = "" Then
                txtBox.Text = value0
            Else
                txtBox.Text = value1
            End If
            If mode = 0 Then
                txtBox.BackColor = Color.White
                txtBox.ForeColor = Color.Black
            ElseIf mode = 1 Then
                txtBox.BackColor = Color.Blue
                txtBox.ForeColor = Color.White
            ElseIf mode = 2 Then
                txtBox.BackColor = Color.Red
                txtBox.ForeColor = Color.White
            ElseIf mode = 3 Then
                txtBox.BackColor = Color.Green
                txtBox.ForeColor = Color.White
            ElseIf mode = 4 Then
                txtBox.BackColor = Color.Orange
                txtBox.ForeColor = Color.Black
            End If
        End If


    End Sub


    ''' <summary>
    ''' Resets each listed box to empty text with mode 0 colors. This also clears the red marks that
    ''' the recheck mode of CheckNormalTestItem and CheckExtTestItem relies on.
    ''' </summary>
    Private Sub btnClearTextbox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearTextbox.Click
        WriteText(txtProgress, 0, "", "")
        WriteText(txtAdjFreq, 0, "", "")
        WriteText(txtAdjPow(0), 0, "", "")
        WriteText(txtAdjPow(1), 0, "", "")
        WriteText(txtAdjPow(2), 0, "", "")
        WriteText(txtAdjDev, 0, "", "")
        WriteText(txtAdjAGCstart, 0, "", "")
        WriteText(txtAdjAGCstop, 0, "", "")
        WriteText(txtAdjSql1, 0, "", "")
        WriteText(txtAdjSql9, 0, "", "")
        WriteText(txtAdjCS, 0, "", "")
        WriteText(txtAdjCSopp, 0, "", "")
        WriteText(txtAdjSmt1, 0, "", "")
        WriteText(txtAdjSmt3, 0, "", "")
        WriteText(txtAdjSmt21, 0, "", "")
        WriteText(txtAdjSmt212, 0, "", "")
        WriteText(txtAdjSens, 0, "", "")
        WriteText(txtAdjBatt1, 0, "", "")
        WriteText(txtAdjBatt2, 0, "", "")
        WriteText(txtAdjBER, 0, "", "")
        WriteText(txtAdjFreq2, 0, "", "")
        WriteText(txtAdjDev2, 0, "", "")
        WriteText(txtAdjVox, 0, "", "")
        WriteText(txtAdjBERbt, 0, "", "")
        WriteText(txtAdjDevBT, 0, "", "")

        WriteText(txtTestTemp, 0, "", "")
        WriteText(txtTestFreq, 0, "", "")
        WriteText(txtTestPow(0), 0, "", "")
        WriteText(txtTestPow(1), 0, "", "")
        WriteText(txtTestPow(2), 0, "", "")
        WriteText(txtTestDev, 0, "", "")
        WriteText(txtTestSql, 0, "", "")
        WriteText(txtTestSmt, 0, "", "")
        WriteText(txtTestSmt2, 0, "", "")
        WriteText(txtTestCS, 0, "", "")
        WriteText(txtTestBER, 0, "", "")
        WriteText(txtTestATT, 0, "", "")
        WriteText(txtTest1KHZ, 0, "", "")
        WriteText(txtTestAgc, 0, "", "")

        WriteText(txtTestObw, 0, "", "")
        WriteText(txtTestAcpr(0), 0, "", "")
        WriteText(txtTestAcpr(1), 0, "", "")
        WriteText(txtTestAcpr(2), 0, "", "")
        WriteText(txtTestHarm(0), 0, "", "")
        WriteText(txtTestHarm(1), 0, "", "")
        WriteText(txtTestHarm(2), 0, "", "")

        WriteText(txtTestFskError, 0, "", "")
        WriteText(txtPlus3, 0, "", "")
        WriteText(txtPlus1, 0, "", "")
        WriteText(txtMinus1, 0, "", "")
        WriteText(txtMinus3, 0, "", "")
        WriteText(txtTestFreq2, 0, "", "")
        WriteText(txtTestBER26V, 0, "", "")
        WriteText(txtTestDev2, 0, "", "")
        WriteText(txtTestBERbt, 0, "", "")
        WriteText(txtTestBatt, 0, "", "")
        WriteText(txtTestCurrent, 0, "", "")
        WriteText(txtTestDevBT, 0, "", "")
        WriteText(txtTestFskErrorBT, 0, "", "")
        WriteText(txtPlus3BT, 0, "", "")
        WriteText(txtPlus1BT, 0, "", "")
        WriteText(txtMinus1BT, 0, "", "")
        WriteText(txtMinus3BT, 0, "", "")
        WriteText(txtMacAddress, 0, "", "")


        WriteText(txtAdjBtwVox, 0, "", "")
        WriteText(txt1kHzEMS97, 0, "", "")
        WriteText(txt1kHz4pole, 0, "", "")
        WriteText(txt1kHzExtTerm, 0, "", "")
    End Sub

    ''' <summary>
    ''' Shared by three buttons: sends AL~ADJOFF, shows "ERR" only on an empty reply, and closes the
    ''' port whatever the reply.
    ''' </summary>
    Private Sub btnExitFact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExitFact.Click, btnExitFact2.Click, btnExitFact3.Click
        strRx = sio.SioSendData("AL~ADJOFF")
        If strRx = "" Then
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' DPX1 and DPX2 receive AL~ADJ, every other model AL~ADJALLDISP. The empty-reply check and the
    ''' port close match btnExitFact_Click.
    ''' </summary>
    Private Sub btnAllBlack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllBlack.Click, btnAllBlack2.Click, btnAllBlack3.Click
        If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
            strRx = sio.SioSendData("AL~ADJ")
        Else
            strRx = sio.SioSendData("AL~ADJALLDISP")
        End If
        If strRx = "" Then
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

    Private Sub btnUserReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserReset.Click, btnUserReset2.Click
        ' Passes 1500 as the second SioSendData argument, as the BTW polling passes 500. An empty
        ' reply shows "ERR", and the port is closed either way.
        strRx = sio.SioSendData("AL~USERRESET", 1500)
        If strRx = "" Then
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Joins 18 adjustment result texts in a fixed order, each followed by a comma. The string
    ''' therefore always ends with a comma, and an empty box yields an empty field, e.g. "a,,b,".
    ''' Inserting or moving a line shifts every later field for whatever reads this string.
    ''' </summary>
    Private Function GetAdjustResultString() As String
        GetAdjustResultString = ""
        GetAdjustResultString = GetAdjustResultString & txtAdjFreq.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjPowH.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjPowM.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjPowL.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjDev.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjAGCstart.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjAGCstop.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSql1.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSql9.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjCS.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjCSopp.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSmt1.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSmt3.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSmt21.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSmt212.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjSens.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjBatt1.Text & ","
        GetAdjustResultString = GetAdjustResultString & txtAdjBER.Text & ","
    End Function

End Class
