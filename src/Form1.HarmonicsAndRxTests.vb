Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is the receive frequency that every receive test below tunes the generator to, except
    ''' TestCSproc with ch61, which uses a fixed frequency.
    ''' </summary>
    Private dblFreqTestRx As Double

#Region "  検査項目／画面コントロール"

    ''' <summary>
    ''' There are three boxes per array, indexed by the power argument of TestHarmonics and filled
    ''' in Form1_Load in L, M, H order.
    ''' </summary>
    Private txtTestHarm As TextBox()
    Private txtTest26Harm As TextBox()

#End Region

#Region "  高調波レベル測定"

    ''' <summary>
    ''' 高調波を測定する
    ''' </summary>
    ''' <param name="power">0=Hi/1=M/2=L</param>
    Private Function TestHarmonics(ByVal power As Integer, ByVal passLevel As Double) As Integer
        '***********************************************************
        ' 引数  power = 0(Hi),1(M),2(L)
        ' 戻り値　 0=OK/1=RF014 Error/2=RF014 Error/10=OVER
        ' 目的  指定出力における高調波レベルの過大を検査
        '***********************************************************

        Dim second As Double
        Dim third As Double
        Dim txtTarget As System.Windows.Forms.TextBox

        ' The pattern matches "XEALT26" with at most one trailing space, so "XEALT26 " selects the
        ' ALT26 boxes, while "XEALT26A" does not.
        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtTarget = txtTest26Harm(power)
        Else
            txtTarget = txtTestHarm(power)
        End If
        ' Throughout this file, WriteText's second argument is 3 while a test runs, 2 on failure
        ' and 1 on pass; the last two arguments are English and Japanese text.
        WriteText(txtTarget, 3, "Testing", "検査中")
        Dim txMon As New RF014TxMonitor
        Dim TxHarm As New RF014TxHarmonics

        ' Each failing step has its own return code: 1 for mode, 2 for frequency, 3 for TESTHARM,
        ' 4 for TX, 6 for monitor, 5 for harmonics, 10 for over the limit and 11 for the return to
        ' receive.
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
            Return 1
        End If

        If RF014SetFreq(dblFreqTestTx) <> 0 Then
            WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
            Return 2
        End If

        ' Trim turns the Integer into text, so power 2 sends "AL~TESTHARM2".
        If sio.SioSendData("AL~TESTHARM" & Trim(power), 1000) <> "OK" Then
            WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
            Return 3
        End If
        If sio.SioSendData("AL~TX", 500) <> "OK" Then
            WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' The transmitter is keyed by AL~TX and given one second before monitoring starts.
        Wait(1000)
        ' On this path no text is written here and 6 is returned.
        If GetMonitorWithAdjustRange3times(txMon, txtTarget) <> 0 Then Return 6
        ' CallbackFunction is passed as the progress callback, and it updates Label1 through
        ' Invoke.
        st = RF014Sdk.ExecuteTxHarmonics(deviceHandle, TxHarm, AddressOf CallbackFunction)
        If st <> RF014Status.Success Then
            WriteText(txtTarget, 2, "RF014 Error", "RF014 Error")
            Return 5
        End If

        ' The loss from txtLossTest is added to both ratios; CDbl throws if that box does not hold
        ' a number. For example, a ratio of -65.2 plus a loss of 3.0 gives -62.2, which passes a
        ' passLevel of -60. A value equal to passLevel also passes.
        second = TxHarm.SecondRatio + CDbl(txtLossTest.Text)
        third = TxHarm.ThirdRatio + CDbl(txtLossTest.Text)
        If second > passLevel OrElse third > passLevel Then
            ' Mid keeps the first six characters, so -62.2345 is shown as "-62.23". Returning 10
            ' here skips the AL~RXW command below.
            WriteText(txtTarget, 2, Mid(CStr(second), 1, 6) & " : " & Mid(CStr(third), 1, 6), "")
            Return 10
        End If

        ' AL~RXW is sent only after both harmonics have passed.
        If sio.SioSendData("AL~RXW", 500) <> "OK" Then
            WriteText(txtTarget, 2, "Transceiver Error", "Transceiver Error")
            Return 11
        End If
        WriteText(txtTarget, 1, Mid(CStr(second), 1, 6) & " : " & Mid(CStr(third), 1, 6), "")
        Return 0
    End Function

    ''' <summary>
    ''' "{0,3:F0}" rounds progress to a whole number, right-aligned in three characters, so 7.6
    ''' shows as "  8". Invoke runs setLabelText on the UI thread and waits for it to finish; the
    ''' callback returns 1 every time.
    ''' </summary>
    Private Function CallbackFunction(progress As Double) As Integer
        Invoke(New Action(Of Label, String)(AddressOf setLabelText), Label1, String.Format("測定中({0,3:F0} %)", progress))
        Return 1
    End Function

    ''' <summary>
    ''' This is the target of the Invoke delegate in CallbackFunction.
    ''' </summary>
    Private Sub setLabelText(label As Label, text As String)
        label.Text = text
    End Sub


#End Region

#Region "  校正は無い検査"

    ''' <summary>
    ''' SQLを検査する
    ''' </summary>
    ''' <param name="SG_Lv">-110</param>
    Private Function TestSQLproc(ByVal SG_Lv As Double) As Integer
        '***********************************************************
        ' 引数  SG_Lv = SG出力レベル
        ' 戻り値　 0=OK/1=Transceiver Error/3=RF014 Error/4=NG/5=RF014 Error/6=RF014 Error
        ' 目的    指定出力でSQLは開/閉するか検査
        '***********************************************************

        Dim count As Integer
        Dim txtbox As TextBox
        ' The same model test as TestHarmonics picks the ALT26 box or the standard box.
        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26sql
        Else
            txtbox = txtTestSql
        End If
        WriteText(txtbox, 3, "Testing", "検査中")

        ' The radio's reply must be exactly "OK" before the generator is touched.
        If sio.SioSendData("", 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        ' The generator is set to send a CW carrier at SG_Lv on dblFreqTestRx.
        If RF014SetRfCombo(SG_Lv, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        ' Ten polls, 100 ms apart, must each start with "1"; the first miss fails at once. The
        ' attempt number shown is 11 - count, so a miss on the third poll (count = 8) shows
        ' "3/10".
        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 1, 1) <> "1" Then
                WriteText(txtbox, 2, "NG(Not open " & CStr(11 - count) & "/10)", "")
                ' The status of this mode reset is ignored, so the result stays 4.
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        ' With RF off, the next ten polls must all start with "0" after a one-second settle.
        If RF014SetRfCombo(SG_Lv, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 5
        End If
        Wait(1000)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 1, 1) <> "0" Then
                WriteText(txtbox, 2, "NG(Not close)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        ' The final mode switch is checked, so an RF014 failure here returns 6 even though both
        ' squelch checks passed.
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 6
        End If
        WriteText(txtbox, 1, "OK", "")
        Return 0
    End Function

    ''' <summary>
    ''' S-Meterを検査する
    ''' </summary>
    ''' <param name="SG_Lv0">-120</param>
    ''' <param name="SG_Lv1">-121</param>
    Private Function TestSMTproc(ByVal SG_Lv0 As Double, ByVal SmeterPass As Integer, ByVal SG_Lv1 As Double) As Integer
        '***********************************************************
        ' 引数  SG_Lv0 = SG出力レベル1
        ' 　　   SmeterPass = Sメーター数指定
        ' 　　   SG_Lv1 = SG出力レベル2
        ' 戻り値　 0=OK/1=Transceiver Error/3=RF014 Error/4=NG/6=RF014 Error
        ' 目的    指定出力でSメーター数を検査
        '***********************************************************

        Dim count As Integer
        ' Only the second reply character is compared, so SmeterPass must be a single digit; for
        ' example, 5 requires "5", and a two-digit value can never match.
        Dim txtbox As TextBox

        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26smt
        Else
            txtbox = txtTestSmt
        End If
        WriteText(txtbox, 3, "Testing", "検査中")

        If sio.SioSendData("", 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        If RF014SetRfCombo(SG_Lv0, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 2, 1) <> CStr(SmeterPass) Then
                WriteText(txtbox, 2, "NG(Lv." & SmeterPass & " test " & CStr(11 - count) & "/10)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        ' The second level stays a CW carrier, unlike TestSMT2proc, which turns RF off; both
        ' generator failures return 3.
        If RF014SetRfCombo(SG_Lv1, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 2, 1) <> "0" Then
                WriteText(txtbox, 2, "NG(Lv.0 test)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 6
        End If
        WriteText(txtbox, 1, "OK", "")
        Return 0
    End Function

    ''' <summary>
    ''' S-Meterを検査する(2014-05-09)
    ''' </summary>
    ''' <param name="SG_Lv0">-120</param>
    ''' <param name="SG_Lv1">-121</param>
    Private Function TestSMT2proc(ByVal SG_Lv0 As Double, ByVal SmeterPass As Integer, ByVal SG_Lv1 As Double) As Integer
        '***********************************************************
        ' 引数  SG_Lv0 = SG出力レベル1
        ' 　　   SmeterPass = Sメーター数指定
        ' 　　   SG_Lv1 = SG出力レベル2
        ' 戻り値　 0=OK/1=Transceiver Error/3=RF014 Error/4=NG/6=RF014 Error
        ' 目的    指定出力でSメーター数を検査
        '***********************************************************

        Dim count As Integer
        ' Here the fourth reply character is compared: "C" with the first carrier and "0" after RF
        ' is turned off.
        Dim txtbox As TextBox
        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26smt2
        Else
            txtbox = txtTestSmt2
        End If
        WriteText(txtbox, 3, "Testing", "検査中")

        If sio.SioSendData("", 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If

        If RF014SetRfCombo(SG_Lv0, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 4, 1) <> "C" Then
                WriteText(txtbox, 2, "NG(Lv.12 test)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        ' The RF is switched off for the second check.
        If RF014SetRfCombo(SG_Lv1, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 4, 1) <> "0" Then
                WriteText(txtbox, 2, "NG(Lv.0 test)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 6
        End If
        WriteText(txtbox, 1, "OK", "")
        Return 0
    End Function

    ''' <summary>
    ''' CS/CH検査
    ''' </summary>
    ''' <param name="SG_Lv">-60</param>
    Private Function TestCSproc(ByVal SG_Lv As Double, ByVal ch61 As Boolean) As Integer
        '***********************************************************
        ' 引数  SG_Lv = SG出力レベル
        '       ch61  = 1/61ch検査有
        ' 戻り値 0=OK/1=Transceiver Error/3=RF014 Error/4=NG/6=RF014 Error/7=NG
        ' 目的    指定出力でコールサインを検査
        '***********************************************************

        Dim count As Integer
        Dim txtbox As TextBox

        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then
            txtbox = txtTest26CS
        Else
            txtbox = txtTestCS
        End If

        Dim version As Integer
        Dim bak61 As String
        ' bak61 keeps the box text from before this run, so the final text can show the earlier
        ' result alongside this one.
        If ch61 Then bak61 = txtbox.Text
        WriteText(txtbox, 3, "Testing", "検査中")

        If sio.SioSendData("", 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If

        Dim f As Double
        If ch61 Then
            ' With ch61 set, the generator uses a fixed 351.575 MHz; otherwise it uses
            ' dblFreqTestRx.
            f = 351.575E+06
        Else
            f = dblFreqTestRx
        End If
        ' ADD END 20170210

        If RF014SetRfCombo(SG_Lv, f, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(500)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            ' DPX1/DPX2 expect "1" as the third reply character, and other models expect "2". Only
            ' the DPX failure text includes the earlier result.
            If rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked Then
                If Mid(strRx, 3, 1) <> "1" Then
                    If ch61 Then
                        WriteText(txtbox, 2, bak61 & "/NG Nml(" & strRx & ")", "")
                    Else
                        WriteText(txtbox, 2, "NG Nml(" & strRx & ")", "")
                    End If
                    RF014SetMode(RF014Mode.TxTest)
                    Return 4
                End If
            Else
                If Mid(strRx, 3, 1) <> "2" Then 'MetlOff/SrcSel=MSD res2
                    WriteText(txtbox, 2, "NG Nml(" & strRx & ")", "")
                    RF014SetMode(RF014Mode.TxTest)
                    Return 4
                End If
            End If
            count -= 1
        Loop

        ' 2011-0530 Add START
        ' LowPass Check
        If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
          rdoModelBU70D.Checked = True OrElse rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked Then

            ' Get Version
            strRx = sio.SioSendData("AL~VER", 200)
            ' The version digits are joined and read as a number; for example, "ver 0_04_014"
            ' gives "0" & "04" & "014", which is 4014, and "ver 0_03_999" gives 3999.
            If Mid(strRx, 1, 4) = "ver " Then
                ' ver_1_01_001-ASU
                version = CInt(Val(Mid(strRx, 5, 1) & Mid(strRx, 7, 2) & Mid(strRx, 10, 3)))
            Else
                WriteText(txtbox, 2, "Version Error", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 1
            End If

            ' Test receive
            If sio.SioSendData("", 1000) <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                RF014SetMode(RF014Mode.TxTest)
                Return 1
            End If
            ' The generator keeps the level and frequency set above, and only the radio's reply is
            ' checked again. Version 4014 or later expects "6", and older versions expect "0".
            WriteText(txtbox, 3, "Low gain test", "ゲイン変更で検査")
            Wait(1000)

            count = 10
            Do While (count <> 0)
                Wait(100)
                strRx = sio.SioSendData("", 1000)
                If version >= 4014 Then
                    If Mid(strRx, 3, 1) <> "6" Then
                        WriteText(txtbox, 2, "NG Gain(" & strRx & ")", "")
                        RF014SetMode(RF014Mode.TxTest)
                        Return 4
                    End If
                Else
                    If Mid(strRx, 3, 1) <> "0" Then
                        WriteText(txtbox, 2, "NG Gain(" & strRx & ")", "")
                        RF014SetMode(RF014Mode.TxTest)
                        Return 4
                    End If
                End If
                count -= 1
            Loop
        End If
        ' 2011-0530 Add END

        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 6
        End If

        ' If the earlier text was "OK", the box shows "OK/OK". Otherwise it shows, for example,
        ' "NG Nml(..)/OK" and returns 7, even though this run passed.
        If ch61 Then
            If bak61 = "OK" Then
                WriteText(txtbox, 1, "OK/OK", "")
            Else
                WriteText(txtbox, 2, bak61 & "/OK", "")
                Return 7
            End If
        Else
            WriteText(txtbox, 1, "OK", "")
        End If

        Return 0

    End Function

    ''' <summary>
    ''' AGCを検査する
    ''' </summary>
    ''' <param name="SG_Lv0">-80</param>
    ''' <param name="SG_Lv1">-46</param>
    Private Function TestAGCproc(ByVal SG_Lv0 As Double, ByVal SG_Lv1 As Double) As Integer
        '***********************************************************
        ' 引数  SG_Lv0 = SG出力レベル1
        ' 　　   SG_Lv1 = SG出力レベル2
        '戻り値  0=OK/1=Transceiver Error/3=RF014 Error/4=NG/6=RF014 Error
        ' 目的    指定出力でAGCレートが計算値以内か検査
        '***********************************************************
        Dim count As Integer
        ' retry allows two restarts of the long poll after a nonzero reading.
        Dim retry As Integer
        Dim txtbox As TextBox = txtTestAgc

        WriteText(txtbox, 3, "Testing", "検査中")

        If sio.SioSendData("", 1000) <> "OK" Then
            WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If

        '*********
        ' 測定_1
        '*********
        If RF014SetRfCombo(SG_Lv0, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Mod) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        ' The first check uses a modulated signal at SG_Lv0, and all ten polls must start with
        ' "0".
        WriteText(txtbox, 3, "Test(" & SG_Lv0 & "dB)", "検査中(" & SG_Lv0 & "dB)")
        Wait(1000)

        count = 10
        Do While (count <> 0)
            Wait(100)
            strRx = sio.SioSendData("", 1000)
            If Mid(strRx, 1, 1) <> "0" Then
                WriteText(txtbox, 2, "NG(not close)", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If
            count -= 1
        Loop

        '*********
        ' 測定_2
        '*********
        If RF014SetRfCombo(SG_Lv1, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Mod) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "")
            Return 3
        End If
        WriteText(txtbox, 3, "Test(" & SG_Lv1 & "dB)", "検査中(" & SG_Lv1 & "dB)")

        'GSCR 
        'Need Waiting time
        ' Important!!
        Wait(1000)
        Wait(1000)
        Wait(1000)

        ' A nonzero reading while retries remain sets count to 51, which the decrement at the end
        ' of the loop brings back to 50, so a full fresh run of 50 polls starts. The third nonzero
        ' reading fails.
        count = 50
        retry = 2
        Do While (count <> 0)
            ' 定期チェック
            Wait(100)

            strRx = sio.SioSendData("", 1000)
            ' Only an exact "OOS" reply ends the test at once, with no retry.
            If strRx = "OOS" Then
                WriteText(txtbox, 2, "Out of sync", "")
                RF014SetMode(RF014Mode.TxTest)
                Return 4
            End If

            ' Val reads the leading number of the first six characters, so a reply without a
            ' leading number also counts as 0.
            If Val(Mid(strRx, 1, 6)) <> 0 Then
                If retry = 0 Then
                    WriteText(txtbox, 2, "NG(Not 0%)", "")
                    RF014SetMode(RF014Mode.TxTest)
                    Return 4
                Else
                    WriteText(txtbox, 3, "Wait for retry", "リトライ待機中")
                    retry -= 1
                    Wait(1000)
                    count = 51
                End If
            End If

            WriteText(txtbox, 3, "Test(" & SG_Lv1 & "dB)[" & CStr(count) & "]", "検査中(" & SG_Lv1 & "dB)[" & CStr(count) & "]")
            count -= 1
        Loop

        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtbox, 2, "RF014 Error", "")
            Return 6
        End If
        WriteText(txtbox, 1, "OK", "")
        Return 0
    End Function

#End Region

#Region "  1kHz AF を検査する"


    Private Function Test1kHzProc(txtbox As TextBox) As Integer
        WriteText(txtbox, 3, "Testing", "検査中")

        ' The box's Name also chooses the pass rule after the measurement.
        If txtbox.Name = txt1kHzEMS97.Name Then
            If sio.SioSendData("", 1000) <> "OK" Then ' 1% fixed 20k BPF on
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        ElseIf txtbox.Name = txt1kHz4pole.Name Then
            If sio.SioSendData("", 1000) <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        ElseIf txtbox.Name = txt1kHzExtTerm.Name Then
            If sio.SioSendData("", 1000) <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        Else
            If sio.SioSendData("", 1000) <> "OK" Then
                WriteText(txtbox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        End If

        Dim RxMon As New RF014RxMonitor

        ' RF is switched off at level 0.0, and after one second the receive monitor is read.
        If RF014SetRfCombo(0.0, dblFreqTestRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "")
            Return 3
        End If

        Wait(1000)

        If RF014GetRxMonitor(RxMon) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "")
            RF014SetMode(RF014Mode.TxTest)
            Return 4
        End If

        ' The mode is set back to TxTest before the level is judged, so later failures leave the
        ' analyzer already in TxTest.
        If RF014SetMode(RF014Mode.TxTest) <> RF014Status.Success Then
            WriteText(txtbox, 2, "RF014 Error", "")
            Return 5
        End If

        Dim Power As Double
        ' The dB level is turned into a power ratio and scaled by 75. For example, 10 dB gives 10
        ' × 75 = 750, which fails the 800 limit, and 11 dB gives about 12.59 × 75 = 944, which
        ' passes.
        Power = 10 ^ (RxMon.RxAfLevel / 10)
        Power *= 75 '20170919 C1

        ' EMS97 and 4pole need at least 800; ExtTerm judges the raw level; every other box uses a
        ' limit chosen by model.
        If txtbox.Name = txt1kHzEMS97.Name OrElse txtbox.Name = txt1kHz4pole.Name Then
            If Power < 800.0 Then
                WriteText(txtbox, 2, Mid(CStr(Power), 1, 4) & "mW", "")
                Return 6
            End If
        ElseIf txtbox.Name = txt1kHzExtTerm.Name Then
            ' The limits are inclusive: -3.00 and 3.00 pass. This branch returns before the
            ' rounding below.
            If RxMon.RxAfLevel < -3.0 OrElse RxMon.RxAfLevel > 3.0 Then
                WriteText(txtbox, 2, RxMon.RxAfLevel.ToString("f2") & "dBm", "")
                Return 6
            End If
            WriteText(txtbox, 1, RxMon.RxAfLevel.ToString("f2") & "dBm", "")
            Return 0
        Else
            ' The S70 family needs at least 350, DPX needs 300, M80 needs 3000, and any other
            ' model needs 2000.
            If rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True OrElse rdoModelS72.Checked = True OrElse _
              rdoModelBU70D.Checked = True OrElse rdoModelSTJR.Checked = True OrElse rdoModelGSCR.Checked = True OrElse rdoModelSTJRT.Checked = True OrElse rdoModelGSCRT.Checked Then
                If Power < 350.0 Then
                    WriteText(txtbox, 2, Mid(CStr(Power), 1, 4) & "mW", "")
                    Return 6
                End If
            ElseIf rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked Then
                If Power < 300.0 Then
                    ' Only three characters are kept here, so 295.7 is shown as "295".
                    WriteText(txtbox, 2, Mid(CStr(Power), 1, 3) & "mW", "")
                    Return 6
                End If
            ElseIf rdoModelM80.Checked Then
                If Power < 3000.0 Then
                    WriteText(txtbox, 2, Mid(CStr(Power), 1, 4) & "mW", "")
                    Return 6
                End If
            Else
                If Power < 2000.0 Then
                    WriteText(txtbox, 2, Mid(CStr(Power), 1, 4) & "mW", "")
                    Return 6
                End If
            End If
        End If
        ' This rounds half up for positive values: 944.2 becomes 944, and 944.5 becomes 945.
        Power = Int(Power + 0.5)
        WriteText(txtbox, 1, CStr(Power) & "mW", "")
        Return 0

    End Function

#End Region

End Class
