' Drives the receiver's adjustment and test screens over a serial link. Each button handler checks
' the model reply, walks the ticked items and exchanges AL~ commands through sio (sio4 for the
' second interface). Each item writes its result into its own box, and the run's overall status
' goes to txtProgress82. Finished runs can store their results on the radio, append them to a
' day's CSV, or append frequency sweeps (sensitivity, bit error rate) to a chosen text file. Most
' handlers close sio when they finish.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes only if all ten polls of AL~TRAINFOUND answer "1" with the first tester setting, and
    ''' all ten polls after switching answer "0". Returns 10 when the test mode cannot be entered, 4
    ''' for any other failure and 0 on success; the caller treats any non-zero value as a failure.
    ''' </summary>
    Private Function Test82tr2280(ByVal alcmd As String, ByVal SG_Lv0 As Double, ByVal txtbox As TextBox) As Integer
        WriteText(txtbox, 3, "Testing", "検査中")

        ' The caller passes the command that selects this test, and FM is forced because the
        ' routine only checks an FM signal.
        If SetFactTestModeAndRf007freq(alcmd, "FM") <> 0 Then
            WriteText(txtbox, 2, "[NG] SetFactTestModeAndRf007freq", "")
            Return 10
        End If

        ' The last three arguments are 0 and 1 here and become 1 and 0 for the second phase; only
        ' this change separates the two phases.
        If SetRfTesterMode("FM", SG_Lv0, 2, 0, 1) <> 0 Then
            WriteText(txtbox, 2, "[NG] SetRfTesterMode", "")
            Return 4
        End If

        ' Gives the radio a second to settle on the new signal before polling, and the second
        ' phase waits 1.5 s for the same reason.
        Wait(1000)
        ' The loop variable is not used, so this simply repeats the check ten times, 100 ms apart,
        ' and stops at the first wrong reply.
        For i As Integer = 10 To 1 Step -1
            Wait(100) 'です1はトレーニングシグナルを見つかりました
            strRx = sio.SioSendData("AL~TRAINFOUND", 1000)
            If strRx <> "1" Then
                WriteText(txtbox, 2, "[NG] Train can't find", "")
                Return 4
            End If
        Next

        ' After the change the radio must stop reporting the signal, so the expected reply flips
        ' from "1" to "0".
        If SetRfTesterMode("FM", SG_Lv0, 2, 1, 0) <> 0 Then
            WriteText(txtbox, 2, "[NG] SetRfTesterMode", "")
            Return 4
        End If
        Wait(1500)
        For i As Integer = 10 To 1 Step -1
            Wait(100)
            strRx = sio.SioSendData("AL~TRAINFOUND", 1000)
            If strRx <> "0" Then
                WriteText(txtbox, 2, "[NG] Train found", "")
                Return 4
            End If
        Next

        WriteText(txtbox, 1, "OK", "")
        Return 0

    End Function

    ''' <summary>
    ''' Toggles every adjustment checkbox together, using the first box as the reference: if it is
    ''' ticked, all are cleared; otherwise all are ticked, even when the others were mixed.
    ''' </summary>
    Private Sub btnCheck82adj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck82adj.Click

        Dim iFlg As Boolean

        If chk82adjSql3L.Checked = True Then
            iFlg = False
        Else
            iFlg = True
        End If

        chk82adjSql3L.Checked = iFlg
        chk82adjSql3H.Checked = iFlg
        chk82adjSmFmtL.Checked = iFlg
        chk82adjSmtFmH.Checked = iFlg
        chk82adjSqlAL.Checked = iFlg
        chk82adjSqlAH.Checked = iFlg
        chk82adjSmtAmL.Checked = iFlg
        chk82adjSmtAmH.Checked = iFlg
        chk82adj5v.Checked = iFlg
    End Sub

    ''' <summary>
    ''' Same toggle as for the adjustments, driven by chk82bp2 and applied to every test checkbox.
    ''' </summary>
    Private Sub btnCheck82test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck82test.Click

        Dim iFlg As Boolean

        If chk82bp2.Checked = True Then
            iFlg = False
        Else
            iFlg = True
        End If

        chk82bp2.Checked = iFlg
        chk82bp3.Checked = iFlg
        chk82bp4.Checked = iFlg
        chk82bp1.Checked = iFlg
        chk82distN.Checked = iFlg
        chk82distA.Checked = iFlg
        chk82snN.Checked = iFlg
        chk82afN.Checked = iFlg
        chk82sqlN.Checked = iFlg
        chk82sqlA.Checked = iFlg
        chk82smtN.Checked = iFlg
        chk82smtA.Checked = iFlg
        chk82att.Checked = iFlg
        chk82tr2280.Checked = iFlg
        chk82commIF.Checked = iFlg
        chk82shipping.Checked = iFlg
        chk82chip.Checked = iFlg


    End Sub

    ''' <summary>
    ''' Level 0 with empty text resets each adjustment result box before a new run.
    ''' </summary>
    Private Sub btnClear82adj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear82adj.Click

        WriteText(txt82adjSqlFm1, 0, "", "")
        WriteText(txt82adjSqlFm9, 0, "", "")
        WriteText(txt82adjSmtFmL, 0, "", "")
        WriteText(txt82adjSmtFmH, 0, "", "")
        WriteText(txt82adjSqlAm1, 0, "", "")
        WriteText(txt82adjSqlAm9, 0, "", "")
        WriteText(txt82adjSmtAmL, 0, "", "")
        WriteText(txt82adjSmtAmH, 0, "", "")
        WriteText(txt82adj5v, 0, "", "")

    End Sub

    ''' <summary>
    ''' Resets every test result box, including the shipping box, which has its own name.
    ''' </summary>
    Private Sub btnClear82test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear82test.Click

        WriteText(txt82bp2, 0, "", "")
        WriteText(txt82bp3, 0, "", "")
        WriteText(txt82bp4, 0, "", "")
        WriteText(txt82bp1, 0, "", "")
        WriteText(txt82distN, 0, "", "")
        WriteText(txt82distA, 0, "", "")
        WriteText(txt82snN, 0, "", "")
        WriteText(txt82afN, 0, "", "")
        WriteText(txt82sqlN, 0, "", "")
        WriteText(txt82sqlA, 0, "", "")
        WriteText(txt82smtN, 0, "", "")
        WriteText(txt82smtA, 0, "", "")
        WriteText(txt82att, 0, "", "")
        WriteText(txt82tr2280, 0, "", "")
        WriteText(txt82commIF, 0, "", "")
        WriteText(txt82shippingResult, 0, "", "")
        WriteText(txt82chip, 0, "", "")

    End Sub

    ''' <summary>
    ''' Runs the checked X82 adjustments in screen order: SQL/SMT of FM and AM under the RF007 signal
    ''' of its txt82adj*_SG box (dBu EMF), then the battery at 5 V. Each item is AL~ADJ with the
    ''' name of its result box (AL~ADJSQLFM1 ...), its AL~ADJGET value shown in that box.
    ''' </summary>
    Private Sub btn82adjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82adjust.Click
        ' The three arrays are indexed together, so entry i of chk, txt and sg must describe the
        ' same item. Reordering one array without the others sends the wrong command and signal
        ' level.
        Dim chk() As CheckBox = {chk82adjSql3L, chk82adjSql3H, chk82adjSmFmtL, chk82adjSmtFmH, chk82adjSqlAL, chk82adjSqlAH, chk82adjSmtAmL, chk82adjSmtAmH, chk82adj5v}
        Dim txt() As TextBox = {txt82adjSqlFm1, txt82adjSqlFm9, txt82adjSmtFmL, txt82adjSmtFmH, txt82adjSqlAm1, txt82adjSqlAm9, txt82adjSmtAmL, txt82adjSmtAmH, txt82adj5v}
        ' The last item has no signal box; the loop uses Nothing to choose the power supply path
        ' instead of the tester.
        Dim sg() As TextBox = {txt82adjSqlFm1_SG, txt82adjSqlFm9_SG, txt82adjSmtFmL_SG, txt82adjSmtFmH_SG, txt82adjSqlAm1_SG, txt82adjSqlAm9_SG, txt82adjSmtAmL_SG, txt82adjSmtAmH_SG, Nothing}
        Dim strVal As String
        Dim ErrTotal As Integer = 0

        WriteText(txtProgress82, 0, "", "")
        ' With nothing ticked, the handler returns before sending anything to the radio.
        If Not chk.Any(Function(c) c.Checked) Then
            WriteText(txtProgress82, 2, "Select Adjust Item(s)", "調整する項目が選択されていません")
            Exit Sub
        End If

        strModel = sio.SioSendData("AL~WHO", 200)
        ' The pattern allows one optional trailing space after the model name and nothing else. On
        ' a mismatch the port is closed and no adjustment is attempted.
        If System.Text.RegularExpressions.Regex.IsMatch(strModel, "^DJ-X82 ?$") = False Then
            WriteText(txtProgress82, 2, "Model NG", "無線機が不一致か判別できません")
            sio.SioClose()
            Exit Sub
        End If
        WriteText(txtProgress82, 0, "Start Adjusting", "調整開始")

        ' Failures do not stop the run: an error marks ErrTotal and Continue For moves to the next
        ' ticked item, so a later item still runs after an earlier one failed.
        For i = 0 To chk.Length - 1
            If chk(i).Checked = False Then Continue For
            WriteText(txt(i), 3, "Adjusting", "調整中")
            ' Index 8 sets a 5 V supply. Indexes 0 to 3 drive the tester in FM and 4 to 7 in AM,
            ' at the box value minus 113, so a box holding 10 gives -103.
            If sg(i) Is Nothing Then
                If SetPowerSupply(5.0, 1000) <> 0 Then
                    WriteText(txt(i), 2, "Power Supply Err", "")
                    ErrTotal = 1
                    Continue For
                End If
            ElseIf SetRfTesterMode(IIf(i < 4, "FM", "AM"), Val(sg(i).Text) - 113, RF007RfOutMode.Mod, RF007AfGenMode.Internal, RF007State.Disable) <> 0 Then
                WriteText(txt(i), 2, "RF007 Error", "RF007 Error")
                ErrTotal = 1
                Continue For
            End If
            ' Mid from position 9 drops the "txt82adj" prefix of the result box name. For example,
            ' txt82adjSqlFm1 becomes SQLFM1 and the command AL~ADJSQLFM1, so renaming a box
            ' changes the command sent.
            If sio.SioSendData("AL~ADJ" & UCase(Mid(txt(i).Name, 9)), 1000) <> "OK" Then
                WriteText(txt(i), 2, "Transceiver Error", "Transceiver Error")
                ErrTotal = 1
                Continue For
            End If
            ' Waits one second after the radio accepts the command before asking for the stored
            ' value.
            Wait(1000)
            strVal = sio.SioSendData("AL~ADJGET", 1000)
            ' Only a four-character reply is accepted. It is read as hexadecimal, so "00FF" is
            ' shown as 255 and "0100" as 256.
            If Len(strVal) <> 4 Then
                WriteText(txt(i), 2, "Transceiver Error", "Transceiver Error")
                ErrTotal = 1
            Else
                WriteText(txt(i), 1, CStr(Val("&H" & strVal)), "")
            End If
        Next
        ' Releases the supply whenever the 5 V item is ticked, even if that item failed earlier in
        ' the loop.
        If chk82adj5v.Checked Then ReleasePowerSupply()

        ' AL~ADJFIN is sent after every run, and a reply other than OK also counts as an error.
        If sio.SioSendData("AL~ADJFIN", 1000) <> "OK" Then ErrTotal = 1
        If ErrTotal = 0 Then
            WriteText(txtProgress82, 1, "Success adjusting", "調整が終了しました")
            If chk82finishSound.Checked Then RfTestSoundOK()
        Else
            WriteText(txtProgress82, 2, "Finish adjusting(include NG)", "調整が終了しました(NG項目あり)")
            If chk82finishSound.Checked Then RfTestSoundNG()
        End If
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Runs the checked X82 test items in the order of chk82test. The sense items (BP1..BP4, ATT)
    ''' put the radio in the test of their name (AL~TESTBP2 ...), which answers its receive
    ''' frequency, and judge the RF007 12 dB SINAD level against their PASS box; BP1 (PASS 5, the
    ''' AM level of the sweep) is AM. The items without a measurement here (DIST, S/N, AF, SQL, SMT, CHIP) are left
    ''' as they are. Results go to the radio (chkAutoSave82) and, with a save folder, to its CSV.
    ''' </summary>
    Private Sub btn82test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82test.Click
        ' Entries 0 to 3 pair with chk82test and txt82test at the same index; index 3 is the one
        ' measured in AM.
        Dim pass() As TextBox = {txt82bp2Pass, txt82bp3Pass, txt82bp4Pass, txt82bp1Pass}
        Dim fail As Integer = 0

        WriteText(txtProgress82, 0, "", "")
        ' Uses the array of all test checkboxes, so ticking any item is enough to start.
        If Not chk82test.Any(Function(c) c.Checked) Then
            WriteText(txtProgress82, 2, "Select Test Item(s)", "テストする項目が選択されていません")
            Exit Sub
        End If

        strModel = sio.SioSendData("AL~WHO", 200)
        If System.Text.RegularExpressions.Regex.IsMatch(strModel, "^DJ-X82 ?$") = False Then
            WriteText(txtProgress82, 2, "Model NG", "無線機が不一致か判別できません")
            sio.SioClose()
            Exit Sub
        End If
        WriteText(txtProgress82, 0, "Start Testing", "検査開始")

        ' Test82sense returns 0 or 1, so OR-ing keeps fail at 1 once any sense item has failed.
        For i = 0 To 3
            If chk82test(i).Checked Then fail = fail Or Test82sense(IIf(i = 3, "AM", "FM"), Val(pass(i).Text), txt82test(i))
        Next
        If chk82att.Checked Then fail = fail Or Test82sense("FM", Val(txt82attPass.Text), txt82att)
        ' AndAlso runs these procedures only when their box is ticked. The train test takes its
        ' signal level from the squelch signal box minus 113.
        If chk82tr2280.Checked AndAlso Test82tr2280("AL~TESTTR2280", Val(txt82sqlN_SG.Text) - 113, txt82tr2280) <> 0 Then fail = 1
        If chk82commIF.Checked AndAlso Test82commIFproc(txt82commIF) <> 0 Then fail = 1
        If chk82shipping.Checked AndAlso Test82shippingProc(txt82shippingResult) <> 0 Then fail = 1

        ' The final AL~TESTFIN is sent whatever the results were, and a reply other than OK makes
        ' the run fail.
        If sio.SioSendData("AL~TESTFIN", 1000) <> "OK" Then fail = 1
        If chkAutoSave82.Checked Then WriteToX82FromMe()
        ' The file name carries only the date, so every run on the same day is appended to one
        ' CSV, and a heading is written only when the file is new.
        If txtSaveFolderName82.Text <> "" Then saveCSVx82(Path.Combine(txtSaveFolderName82.Text, "X82_" & DateTime.Now.ToString("yyyyMMdd") & ".csv"))

        If fail = 0 Then
            WriteText(txtProgress82, 1, "Success testing", "検査が終了しました")
            If chk82finishSound.Checked Then RfTestSoundOK()
        Else
            WriteText(txtProgress82, 2, "Finish testing(include NG)", "検査が終了しました(NG項目あり)")
            If chk82finishSound.Checked Then RfTestSoundNG()
        End If
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' One sense item: AL~TEST with the box's item name sets the RF007 to the frequency the radio
    ''' answers, then GetRfRxSens judges against passLevel. Returns 0 on pass, else 1.
    ''' </summary>
    Private Function Test82sense(ByVal strMod As String, ByVal passLevel As Double, ByVal txtbox As TextBox) As Integer
        WriteText(txtbox, 3, "Testing", "検査中")
        ' Mid from position 6 drops "txt82" from the box name, so txt82bp2 gives AL~TESTBP2 and
        ' txt82att gives AL~TESTATT.
        If SetFactTestModeAndRf007freq("AL~TEST" & UCase(Mid(txtbox.Name, 6)), strMod) <> 0 Then
            WriteText(txtbox, 2, "[NG] SetFactTestModeAndRf007freq", "")
            Return 1
        End If
        ' The tester is set to the pass level minus 113 before the measurement, so a pass level of
        ' -5 is sent as -118.
        If SetRfTesterMode(strMod, passLevel - 113, RF007RfOutMode.Mod, RF007AfGenMode.Internal, RF007State.Disable) <> 0 Then
            WriteText(txtbox, 2, "[NG] SetRfTesterMode", "")
            Return 1
        End If
        ' Any non-zero result from GetRfRxSens is folded to 1, so callers can combine the results
        ' with OR.
        Return IIf(GetRfRxSens(strMod, passLevel, txtbox, 0) = 0, 0, 1)
    End Function

    Private Sub btn82senseStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82senseStart.Click

        Dim iRet As Long
        Dim iStart As Double
        Dim iEnd As Double
        Dim iStep As Double
        Dim iNowFreq As Double

        Dim strBuf As String
        Dim strMod As String
        Dim strNowResult As String
        Dim strNowImageResult As String

        Dim temp As String

        ' No sweep starts until a result file is chosen, because every step appends to it.
        If txt82senseSaveFile.Text = "" Then
            MsgBox("保存ファイルを指定しといて")
            Exit Sub
        End If

        WriteText(txt82senseNowFreq, 0, "", "")
        WriteText(txt82senseMod, 0, "", "")
        WriteText(txt82senseNowResult, 0, "", "")
        WriteText(txt82sensePrevResult, 0, "", "")

        ' The start, end and step boxes are entered in MHz and converted to Hz. For example, 38,
        ' 39 and 0.5 give the steps 38000000, 38500000 and 39000000.
        iStart = CDbl(txt82senseStart.Text) * 1000000.0#
        iEnd = CDbl(txt82senseEnd.Text) * 1000000.0#
        iStep = CDbl(txt82senseStep.Text) * 1000000.0#

        ' The end value is included when the steps land on it exactly. Any failure at a step shows
        ' a message and leaves the handler without closing the port or showing the end message.
        For iNowFreq = iStart To iEnd Step iStep
            txt82senseNowFreq.Text = CStr(iNowFreq)

            '周波数を設定
            iRet = Set82freq(iNowFreq)
            ' The empty Then branch means only the Else path acts, and it stops the sweep.
            If iRet <> 0 Then
            Else
                MsgBox("Freq error")
                Exit Sub
            End If

            'modulation fmです取得する
            strBuf = sio.SioSendData("AL~MODU", 200)
            ' Only FM or AM is accepted; it chooses both the tester mode and the level used for
            ' the measurement below.
            If strBuf = "FM" Then
            ElseIf strBuf = "AM" Then
            Else
                MsgBox("MOD error")
                Exit Sub
            End If
            strMod = strBuf
            txt82senseMod.Text = strMod

            '周波数を設定する
            iRet = SetRfUnitFreq(iNowFreq, strMod, 0)
            If iRet <> 0 Then
                MsgBox("Freq error")
                Exit Sub
            End If

            '感度測定
            If strMod = "FM" Then
                ' FM is measured at -5 and AM at 5, the same levels for every frequency in the
                ' sweep.
                GetRfRxSens(strMod, -5, txt82senseNowResult, 0)
            ElseIf strMod = "AM" Then
                GetRfRxSens(strMod, 5, txt82senseNowResult, 0)
            End If

            strNowResult = txt82senseNowResult.Text

            ' The colour of the copied result follows its "[NG]" prefix, so the previous-result
            ' box keeps the pass or fail state after the current box is reused.
            If Mid(strNowResult, 1, 4) = "[NG]" Then
                WriteText(txt82sensePrevResult, 2, strNowResult, "")
            Else
                WriteText(txt82sensePrevResult, 1, strNowResult, "")
            End If
            ' Lets the form repaint between measurements, because the whole sweep runs on the UI
            ' thread.
            Application.DoEvents()

            '感度測定2
            If strMod = "FM" Then
                ' The second measurement differs only in its last argument of 1 and goes to the
                ' image boxes. It is never judged here, only copied and saved.
                GetRfRxSens(strMod, -5, txt82senseImageNowResult, 1)
            ElseIf strMod = "AM" Then
                GetRfRxSens(strMod, 5, txt82senseImageNowResult, 1)
            End If
            strNowImageResult = txt82senseImageNowResult.Text
            WriteText(txt82senseImagePrevResult, 0, strNowImageResult, "")
            Application.DoEvents()

            'データはNG場合、ファイルを保存する
            'データはNGだったら、NGファイルを保存する
            If Mid(strNowResult, 1, 4) = "[NG]" Then
                ' A failing line drops the four-character "[NG]" prefix from the front, adds the
                ' marker at the end, and is written to both the main file and the NG file.
                temp = Mid(txt82senseNowResult.Text, 5) & "," & strNowImageResult & "," & "[NG]"
                SaveDataToFileOfSenseResult82(temp, 0)
                SaveDataToFileOfSenseResult82(temp, 1)
            Else
                ' Passing lines go only to the main file, so the NG file holds just the failures.
                temp = strNowResult & "," & strNowImageResult
                SaveDataToFileOfSenseResult82(temp, 0)
            End If

        Next

        sio.SioClose()
        MsgBox("感度測定終了")

    End Sub

    Private Sub btn82senseSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82senseSaveFile.Click

        Dim strSelectedFile As String

        strSelectedFile = SelectSaveFile("txt(*.txt)|*.txt|All Files(*.*)|*.*")

        If String.IsNullOrEmpty(strSelectedFile) Then
            Exit Sub
        End If

        ' Only names ending in txt are accepted; any other choice clears the file box, which
        ' blocks the sweep.
        If Microsoft.VisualBasic.Right(strSelectedFile, 3) = "txt" Then
            txt82senseSaveFile.Text = strSelectedFile
            ' The NG file sits beside the main file with _NG added before the extension, so
            ' sense.txt pairs with sense_NG.txt.
            strSelectedFile = String.Format("{0}\{1}_NG{2}", System.IO.Path.GetDirectoryName(strSelectedFile),
                                System.IO.Path.GetFileNameWithoutExtension(strSelectedFile),
                                System.IO.Path.GetExtension(strSelectedFile))
            txt82senseSaveFileForNG.Text = strSelectedFile
        Else
            txt82senseSaveFile.Text = ""
        End If

    End Sub

    Private Function SaveDataToFileOfSenseResult82(ByVal strSaveString As String, ByVal intToNGfile As Integer) As Boolean

        Dim returnVal As Boolean
        Dim strToSaveString As String
        Dim strFileName As String

        'http://www.atmarkit.co.jp/bbs/phpBB/viewtopic.php?topic=5974&forum=7
        'Encoding.GetEncodingを使って適当な引数でEncodingを取得する。
        ' ↑
        'SHIFT JIS - "shift_jis"
        'ISO-8859-1 - "iso-8859-1"
        'UTF-8 - "utf-8"
        '="DateTime,38000000,FM,-107.8,FM,-88.7,FM,-107.4,[NG]"
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")

        returnVal = False

        ' Returns False without writing when no main file is set.
        If txt82senseSaveFile.Text = "" Then
            Return False
        End If

        '保存するファイル名を決める
        strFileName = txt82senseSaveFile.Text
        ' A value of 1 sends the line to the NG file, and any other value sends it to the main
        ' file.
        If intToNGfile = 1 Then
            strFileName = txt82senseSaveFileForNG.Text
        End If

        ' Each line is timestamp, frequency as a whole number of Hz, modulation, then the caller's
        ' text. The escaped slashes keep "/" in the date whatever the culture's separator is.
        Try
            'データ前にする
            strToSaveString = DateTime.Now.ToString("yyyy\/MM\/dd HH:mm:ss") & "," _
                & CLng(txt82senseNowFreq.Text).ToString("D") & "," _
                & txt82senseMod.Text & "," _
                & strSaveString

            'データはファイルを記録する
            System.IO.File.AppendAllText(strFileName, strToSaveString, enc)
            ' The line break is appended separately, so each call adds exactly one line.
            System.IO.File.AppendAllText(strFileName, vbCrLf, enc)
            returnVal = True

        Catch run As System.Exception
            ' Write errors are reported through a message box and the method returns False; the
            ' sweep itself keeps going.
            MessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return returnVal

    End Function

    'BATTの結果をクリップボードにコピーする
    Private Sub btnX82battResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX82battResult.Click

        Dim strData As String
        Dim iTu1 As Integer
        Dim iTu2 As Integer

        Dim strBattData As String
        Dim strTimeData As String

        ' Any non-empty reply is taken as a live link; an empty one jumps to the error message.
        strRx = sio.SioSendData("AL~DJ-X82  ", 100)
        If strRx = "" Then
            GoTo errlabel
        End If

        'バッテリー容量
        strRx = sio.SioSendData("AL~FFF80R", 1000)
        ' The capacity block must be exactly 128 characters, or the whole report is abandoned.
        If String.IsNullOrEmpty(strRx) OrElse strRx.Length <> 128 Then
            GoTo errlabel
        End If

        ' Each value is a 16-bit number stored low byte first, so the character pairs are swapped
        ' before reading them as hexadecimal. For example, "3C00" becomes "003C", which is 60
        ' minutes.
        strBattData = ""

        '0表示は0階から
        iTu1 = Val("&H" & Mid(strRx, 39, 2) & Mid(strRx, 37, 2))
        strBattData = strBattData & "電池マーク1段階目" & iTu1.ToString & "分, "
        iTu1 = Val("&H" & Mid(strRx, 43, 2) & Mid(strRx, 41, 2))
        strBattData = strBattData & "電池マーク2段階目" & iTu1.ToString & "分, "
        ' The first two words are both read, and the larger of the two is reported as the time
        ' until empty.
        iTu1 = Val("&H" & Mid(strRx, 3, 2) & Mid(strRx, 1, 2))
        iTu2 = Val("&H" & Mid(strRx, 7, 2) & Mid(strRx, 5, 2))
        If iTu1 < iTu2 Then
            iTu1 = iTu2
        End If
        strBattData = strBattData & "電池が空になるまで" & iTu1.ToString & "分 "

        'バッテリー放電特性
        strRx = sio.SioSendData("AL~F0600L", 1000)
        ' The discharge block must be exactly 2048 characters, which is 512 four-character words.
        If String.IsNullOrEmpty(strRx) OrElse strRx.Length <> 2048 Then
            GoTo errlabel
        End If

        strData = ""
        strTimeData = ""
        ' Reads one four-character word at a time from the front of the reply.
        Do While strRx.Length >= 4
            strData = Mid(strRx, 1, 4) '先頭の4バイトを取得
            strRx = Mid(strRx, 5) '4バイト削除
            ' A "0000" word ends the list, so the data after the first zero word is ignored.
            If strData = "0000" Then
                Exit Do
            End If

            ' Each word has its bytes swapped and lands on its own line starting with an
            ' apostrophe, and these lines are what is copied to the clipboard.
            strTimeData = strTimeData & "'" & Mid(strData, 3, 2) & Mid(strData, 1, 2) & vbCrLf
        Loop

        ' The capacity text is always shown; the clipboard is overwritten only when at least one
        ' discharge word was found.
        If strTimeData = "" Then
            MsgBox(strBattData)
            MsgBox("グラフのデータはない")
        Else
            MsgBox(strBattData)
            Clipboard.SetText(strTimeData)
            MsgBox("グラフのデータはクリップボードにコピーしといた")
        End If

        ' The normal path jumps past the error message, so both paths end by closing the port.
        GoTo restlabel

errlabel:

        MsgBox("ERR")

restlabel:

        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Sends the current result string to the radio with the AL~TESTSAVE prefix and reports a
    ''' failure if the string is empty or the radio does not answer OK; the port is closed in both
    ''' cases.
    ''' </summary>
    Private Sub WriteToX82FromMe()

        strRx = UpdateResultString82()
        If strRx <> "" Then
            strRx = "AL~TESTSAVE" & strRx
            If sio.SioSendData(strRx, 2000) <> "OK" Then
                WriteText(txtProgress82, 2, "Data save failed.", "データの保存に失敗しました")
            End If
        Else
            WriteText(txtProgress82, 2, "Data save failed.", "データの保存に失敗しました")
        End If

        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Reads the results stored on the radio back into the test boxes, one comma-separated field
    ''' per box.
    ''' </summary>
    Private Sub ReadFromX82AndPutOnMe()

        Dim strReadBuf() As String
        Dim i As Integer

        WriteText(txtProgress82, 0, "", "")

        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            WriteText(txtProgress82, 2, "Can't read from transceiver", "データを無線機から読み出せませんでした")
            sio.SioClose()
            Exit Sub
        End If

        ' A radio with nothing stored is treated as one empty field, which then gets padded below.
        If strRx = "<< No data >>" Then
            strRx = ","
        End If

        strReadBuf = Split(strRx, ",")
        ' Commas are added until there are more fields than test items, so indexing up to
        ' int82testItemNumber - 1 never runs past the array even for a short reply.
        Do Until strReadBuf.Length > int82testItemNumber
            strRx = strRx & ","
            strReadBuf = Split(strRx, ",")
        Loop

        ' A field containing "[NG]" is written at level 2, an empty field at level 0 and any other
        ' text at level 1.
        For i = 0 To int82testItemNumber - 1
            If System.Text.RegularExpressions.Regex.IsMatch(strReadBuf(i), "\[NG\]") Then
                WriteText(txt82test(i), 2, strReadBuf(i), "")
            Else
                If strReadBuf(i) = "" Then
                    WriteText(txt82test(i), 0, strReadBuf(i), "")
                Else
                    WriteText(txt82test(i), 1, strReadBuf(i), "")
                End If
            End If
        Next

        WriteText(txtProgress82, 1, "Read successfully", "読み出しました")
        sio.SioClose()

    End Sub

    Private Sub btnFrom82toMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrom82toMe.Click
        ReadFromX82AndPutOnMe()
    End Sub

    Private Sub btnSaveCheckedItem82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCheckedItem82.Click
        WriteText(txtProgress82, 0, "", "")
        WriteToX82FromMe()
    End Sub

    ''' <summary>
    ''' The chosen folder makes btn82test append its dated CSV there after each run; leaving it
    ''' empty turns that off.
    ''' </summary>
    Private Sub btnSaveFolderName82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFolderName82.Click
        Using dlg As New FolderBrowserDialog()
            dlg.Description = "フォルダを選択してください。"
            If dlg.ShowDialog() = DialogResult.OK Then
                txtSaveFolderName82.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    ''' <summary>
    ''' An empty argument makes saveCSVx82 ask for the file.
    ''' </summary>
    Private Sub btnSaveFileFromMe82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFileFromMe82.Click
        Dim iRet As Integer
        iRet = saveCSVx82("")
        If iRet = 0 Then
            MessageBox.Show("Successed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Failed", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Appends the current result string as one CSV line and returns 0 when it is written, or 1
    ''' when the dialog is cancelled or writing throws.
    ''' </summary>
    Private Function saveCSVx82(ByVal strFileArg As String) As Integer
        Dim ret As Integer
        Dim strFile As String
        Dim strSelectedFile As String
        Dim strBuf As String
        'http://www.atmarkit.co.jp/bbs/phpBB/viewtopic.php?topic=5974&forum=7
        'Encoding.GetEncodingを使って適当な引数でEncodingを取得する。
        ' ↑
        'SHIFT JIS - "shift_jis"
        'ISO-8859-1 - "iso-8859-1"
        'UTF-8 - "utf-8"
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")

        ret = 0
        WriteText(txtProgress82, 0, "", "")

        ' A new file gets the heading line first, while an existing file is only appended to, so
        ' the heading appears once per file.
        Try

            '保存ファイルを選択してください
            If strFileArg = "" Then
                ' This dialog appears only when the caller passed no file name.
                strSelectedFile = SelectSaveFile("csv files(*.csv)|*.csv|All files(*.*)|*.*")
                If String.IsNullOrEmpty(strSelectedFile) Then
                    '選択せった？
                    WriteText(txtProgress82, 2, "Data save failed.", "データの保存に失敗しました")
                    ret = 1
                    ' The jump skips the writes but still reaches the shared close and SetControl
                    ' steps below.
                    GoTo L1
                Else
                    strFile = strSelectedFile
                End If
            Else
                strFile = strFileArg
            End If

            'ファイルはありますか？
            If System.IO.File.Exists(strFile) = True Then
                '追加記録
            Else
                'ないです　項を記録
                System.IO.File.AppendAllText(strFile, strFactTestSaveItemHeading82 & vbCrLf, enc)
            End If

            '結果を記録
            strBuf = UpdateResultString82()
            System.IO.File.AppendAllText(strFile, strBuf, enc)
            System.IO.File.AppendAllText(strFile, vbCrLf, enc)

            WriteText(txtProgress82, 1, "Saved successfully", "保存しました")

        Catch run As System.Exception

            WriteText(txtProgress82, 2, "Data save failed.", "データの保存に失敗しました")
            ret = 1

        End Try

L1:

        ' The serial port is closed and the controls are re-enabled on every path, including
        ' errors and a cancelled dialog.
        sio.SioClose()
        Call SetControl(True)
        Return ret

    End Function

    ''' <summary>
    ''' Only a double-click with Shift and Ctrl both held, and no other modifier, switches the
    ''' auto-save box between enabled and disabled.
    ''' </summary>
    Private Sub lblAutoSave82_Click(sender As Object, e As EventArgs) Handles lblAutoSave82.DoubleClick
        If Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then

            If chkAutoSave82.Enabled = True Then
                chkAutoSave82.Enabled = False
            Else
                chkAutoSave82.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' With Shift and Ctrl held, enables or disables the four signal-level boxes together,
    ''' following the squelch box's current state.
    ''' </summary>
    Private Sub lbl82SGoutput_Click(sender As Object, e As EventArgs) Handles lbl82SGoutput.DoubleClick
        If Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            Dim iFlg As Boolean
            If txt82sqlN_SG.Enabled = True Then
                iFlg = False
            Else
                iFlg = True
            End If

            txt82sqlN_SG.Enabled = iFlg
            txt82smtN_SG.Enabled = iFlg
            txt82sqlA_SG.Enabled = iFlg
            txt82smtA_SG.Enabled = iFlg
        End If


    End Sub

    ''' <summary>
    ''' The new state is taken from the first pass box before the modifier check, but it is applied
    ''' only while Shift and Ctrl are both held.
    ''' </summary>
    Private Sub lbl82passLv_Click(sender As Object, e As EventArgs) Handles lbl82passLv.DoubleClick
        Dim iFlg As Boolean
        If txt82bp2Pass.Enabled = True Then
            iFlg = False
        Else
            iFlg = True
        End If

        If Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            txt82bp2Pass.Enabled = iFlg
            txt82bp3Pass.Enabled = iFlg
            txt82bp4Pass.Enabled = iFlg
            txt82bp1Pass.Enabled = iFlg
            txt82distNpass.Enabled = iFlg
            txt82distApass.Enabled = iFlg
            txt82snNpass.Enabled = iFlg
            txt82afNpass.Enabled = iFlg
            txt82shippingCorrectVal.Enabled = iFlg
            txt82attPass.Enabled = iFlg

        End If
    End Sub


    ''' <summary>
    ''' Unlike the other label toggles, this one needs no modifier keys: any double-click flips
    ''' every adjustment signal box to the opposite of the first box's state.
    ''' </summary>
    Private Sub lbl82adjSG_Click(sender As Object, e As EventArgs) Handles lbl82adjSG.DoubleClick
        Dim iFlg As Boolean
        If txt82adjSqlFm1_SG.Enabled = True Then
            iFlg = False
        Else
            iFlg = True
        End If

        txt82adjSqlFm1_SG.Enabled = iFlg
        txt82adjSqlFm9_SG.Enabled = iFlg
        txt82adjSmtFmL_SG.Enabled = iFlg
        txt82adjSmtFmH_SG.Enabled = iFlg
        txt82adjSqlAm1_SG.Enabled = iFlg
        txt82adjSqlAm9_SG.Enabled = iFlg
        txt82adjSmtAmL_SG.Enabled = iFlg
        txt82adjSmtAmH_SG.Enabled = iFlg

    End Sub


    '==================================================================================
    'Test82commIFProc - 2020.12.11
    '    Communication I/F - USB and ERW-7 test
    '    return value = 0 - OK
    '                 = 1 - NG
    Private Function Test82commIFproc(ByVal txtbox As TextBox) As Integer

        ' Bit 1 records a "USB" reply and bit 2 an "ERW-7" reply. Only the value 3, with both
        ' names seen across the two ports, passes. If both ports give the same name the item
        ' fails, and if neither answers no message is written and 1 is returned.
        Dim iRetVal As Integer

        WriteText(txtbox, 3, "Testing", "検査中")
        iRetVal = 0

        ' The first query goes through the main port, which is closed before the second port is
        ' opened.
        strRx = sio.SioSendData("AL~COMMIF", 1000)
        If strRx = "USB" Then
            iRetVal = iRetVal Or 1
        ElseIf strRx = "ERW-7" Then
            iRetVal = iRetVal Or 2
        End If
        sio.SioClose()

        ' The second port is queried at 76800 baud, and its reply is merged into the same bit
        ' value.
        sio4.BAUD_RATE = 76800
        strRx = sio4.SioSendData("AL~COMMIF", 1000)
        If strRx = "USB" Then
            iRetVal = iRetVal Or 1
        ElseIf strRx = "ERW-7" Then
            iRetVal = iRetVal Or 2
        End If
        sio4.SioClose()

        ' For example, USB on the first port and nothing on the second gives 1, which is reported
        ' as "USB only".
        If iRetVal = 1 Then
            WriteText(txtbox, 2, "[NG] USB only OK", "")
        ElseIf iRetVal = 2 Then
            WriteText(txtbox, 2, "[NG] ERW-7 only OK", "")
        ElseIf iRetVal = 3 Then
            WriteText(txtbox, 1, "OK", "")
            Return 0
        End If
        Return 1

    End Function

    ''' <summary>
    ''' Judges the radio's shipping memory check and returns 0 for pass or 1 for fail.
    ''' </summary>
    Private Function Test82shippingProc(ByVal txtbox As TextBox) As Integer
        WriteText(txtbox, 3, "Testing", "検査中")

        'shipping?
        strRx = sio.SioSendData("AL~CHECK_SHIPPING_MEMORY_EEPROM", 2000)
        ' Any reply starting with "SAME" passes without looking at the expected value.
        If Mid(strRx, 1, 4) = "SAME" Then
            WriteText(txtbox, 1, "OK", "")
            Return 0
        ElseIf strRx.Length = 8 Then
            ' An eight-character reply passes only if it matches the expected value box exactly,
            ' as a string, so letter case counts.
            If txt82shippingCorrectVal.Text = strRx Then
                WriteText(txtbox, 1, "OK 0x" & strRx, "")
                Return 0
            Else
                WriteText(txtbox, 2, "[NG] 0x" & strRx, "")
                Return 1
            End If
        Else
            ' Any other length is failed and the raw reply is shown for diagnosis.
            WriteText(txtbox, 2, "[NG] Bad response : " & strRx, "")
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Sends the first sense item's test command so that the radio enters test mode by hand.
    ''' </summary>
    Private Sub btnEnterTestModeX82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterTestModeX82.Click

        '検査モードに入力
        strRx = sio.SioSendData("AL~TESTBP2", 1000)
        ' A non-empty reply jumps straight to the close step. An empty reply falls through into
        ' the error label and shows ERR before closing.
        If strRx = "" Then
        Else
            GoTo labelLast
        End If

labelErr:

        MsgBox("ERR")

labelLast:

        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Rewrites the progress text at a level chosen from the current background colour: white gives
    ''' 1, blue 2, red 3, green 4, orange 0, and any other colour 1. The text itself is kept.
    ''' </summary>
    Private Sub Label122_Click(sender As Object, e As EventArgs) Handles Label122.DoubleClick

        Dim rYear As String
        rYear = txtProgress82.Text

        If txtProgress82.BackColor = System.Drawing.Color.White Then
            WriteText(txtProgress82, 1, rYear, "")

        ElseIf txtProgress82.BackColor = System.Drawing.Color.Blue Then
            WriteText(txtProgress82, 2, rYear, "")

        ElseIf txtProgress82.BackColor = System.Drawing.Color.Red Then
            WriteText(txtProgress82, 3, rYear, "")

        ElseIf txtProgress82.BackColor = System.Drawing.Color.Green Then
            WriteText(txtProgress82, 4, rYear, "")

        ElseIf txtProgress82.BackColor = System.Drawing.Color.Orange Then
            WriteText(txtProgress82, 0, rYear, "")

        Else

            WriteText(txtProgress82, 1, rYear, "")

        End If

    End Sub

    Private Sub lbl82passLv_Click_1(sender As Object, e As EventArgs) Handles lbl82passLv.Click

    End Sub

    ''' <summary>
    ''' The offset box is shown only while its checkbox is ticked.
    ''' </summary>
    Private Sub chk82FreqOffset_CheckedChanged(sender As Object, e As EventArgs) Handles chk82FreqOffset.CheckedChanged
        If chk82FreqOffset.Checked Then
            txt82FreqOffset.Visible = True
        Else
            txt82FreqOffset.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only a 64-character reply is shown; any other reply leaves the previous ID in the box.
    ''' </summary>
    Private Sub btn82CpuID_Click(sender As Object, e As EventArgs) Handles btn82CpuID.Click
        strRx = sio.SioSendData("AL~UNIQUEIDREAD", 2000)
        If strRx.Length = 64 Then
            txt82CpuID.Text = strRx
        End If
        sio.SioClose()
    End Sub

    Private Sub btnClear82CpuID_Click(sender As Object, e As EventArgs) Handles btnClear82CpuID.Click
        txt82CpuID.Text = ""
    End Sub

    Private Sub RfTestSoundStop()
        Dim s As Stream = Nothing
        Dim sp As New System.Media.SoundPlayer(s)
        If Not sp Is Nothing Then
            sp.Stop()
            sp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Plays the pass sound from an embedded wave resource, and the fail sound below follows the
    ''' same steps.
    ''' </summary>
    Private Sub RfTestSoundOK()
        'リソースからWavファイルをStreamで取得
        Dim s As Stream = My.Resources.TEST_OK_SOUND
        'Streamから再生
        Dim sp As New System.Media.SoundPlayer(s)
        sp.Play()

        sp.Dispose()
    End Sub
    Private Sub RfTestSoundNG()
        'リソースからWavファイルをStreamで取得
        Dim s As Stream = My.Resources.TEST_NG_SOUND
        'Streamから再生
        Dim sp As New System.Media.SoundPlayer(s)
        sp.Play()

        sp.Dispose()
    End Sub

    ''' <summary>
    ''' Sweeps frequencies and measures bit error rate through TestBERproc, appending one line per
    ''' measurement to the chosen file.
    ''' </summary>
    Private Sub btn260tkStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn260tkStart.Click

        Dim iStart As Double
        Dim iEnd As Double
        Dim iStep As Double
        Dim iNowFreq As Double

        Dim str19 As String
        Dim ichk As Integer

        If txt260file.Text = "" Then
            MsgBox("保存ファイルを指定しといて")
            Exit Sub
        End If

        ' A non-zero result from RF014Connect stops the handler before any frequency is set.
        ichk = RF014Connect()

        '接続されるか
        If ichk <> 0 Then
            WriteText(txt260result, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            Exit Sub
        End If

        ' Start and end are in MHz but the step is in kHz. For example, 260, 261 and 500 step from
        ' 260000000 to 261000000 in 500000 Hz steps.
        iStart = CDbl(txt260startFreq.Text) * 1000000.0#
        iEnd = CDbl(txt260endFreq.Text) * 1000000.0#
        iStep = CDbl(txt260step.Text) * 1000.0#

        For iNowFreq = iStart To iEnd Step iStep
            txt260nowFreq.Text = CStr(iNowFreq)

            '周波数を設定
            strRx = sio.SioSendData("AL~FREQ" & iNowFreq, 500)
            ' The radio must answer OK to the frequency command, or the sweep stops with a
            ' message.
            If strRx = "OK" Then
            Else
                MsgBox("Freq error")
                Exit Sub
            End If

LabelReMeasure:
            'ビットエラーレート測定 
            ichk = TestBERproc(Val(txt260SG.Text), txt260result, iNowFreq)
            ' Results of 0 and 99 both continue the sweep; any other value stops it without
            ' closing the port.
            If ichk = 0 Or ichk = 99 Then
            Else
                '異常発生した場合も保存
                MsgBox("Error")
                Exit Sub
            End If

            ' The label is 19.2MHz for the plain 19.2 choice or the 19.2 half of the alternating
            ' choice, and 26.0MHz for everything else.
            If rdoTCXO19.Checked = True Or rdoTCXO1926_19.Checked = True Then
                str19 = CLng(txt260nowFreq.Text).ToString("D") & "," & txt260result.Text & "," & "19.2MHz"
            Else
                str19 = CLng(txt260nowFreq.Text).ToString("D") & "," & txt260result.Text & "," & "26.0MHz"
            End If

            SaveDataToFileOf260(str19)

            ' In alternating mode the same frequency is measured twice: after the 19.2 line is
            ' saved the choice moves to the 26 half and the jump repeats the measurement, which is
            ' then saved as 26.0MHz.
            If rdoTCXO1926_19.Checked = True Then
                rdoTCXO1926_26.Checked = True
                GoTo LabelReMeasure
            End If

            ' Moving the choice back to the 19.2 half before the next frequency makes each
            ' frequency start again at 19.2.
            If rdoTCXO1926_26.Checked = True Then
                rdoTCXO1926_19.Checked = True
            End If
        Next

        sio.SioClose()
        MsgBox("感度測定終了")

    End Sub

    Private Sub btn260file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn260file.Click

        Dim strSelectedFile As String

        strSelectedFile = SelectSaveFile("txt(*.txt)|*.txt|All Files(*.*)|*.*")

        If String.IsNullOrEmpty(strSelectedFile) Then
            Exit Sub
        End If

        ' As with the sense file, only names ending in txt are kept, and any other choice clears
        ' the box so the sweep will not start.
        If Microsoft.VisualBasic.Right(strSelectedFile, 3) = "txt" Then
            txt260file.Text = strSelectedFile
            strSelectedFile = String.Format("{0}\{1}_NG{2}", System.IO.Path.GetDirectoryName(strSelectedFile),
                                System.IO.Path.GetFileNameWithoutExtension(strSelectedFile),
                                System.IO.Path.GetExtension(strSelectedFile))

        Else
            txt260file.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Appends one line with the date and time as two separate CSV fields followed by the caller's
    ''' text, and returns False when no file is set or the write throws.
    ''' </summary>
    Private Function SaveDataToFileOf260(ByVal strSaveString As String) As Boolean

        Dim returnVal As Boolean
        Dim strToSaveString As String
        Dim strFileName As String

        'http://www.atmarkit.co.jp/bbs/phpBB/viewtopic.php?topic=5974&forum=7
        'Encoding.GetEncodingを使って適当な引数でEncodingを取得する。
        ' ↑
        'SHIFT JIS - "shift_jis"
        'ISO-8859-1 - "iso-8859-1"
        'UTF-8 - "utf-8"
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")

        returnVal = False

        If txt260file.Text = "" Then
            Return False
        End If

        '保存するファイル名を決める
        strFileName = txt260file.Text

        ' The date keeps literal slashes through the escaped format, and the time follows after a
        ' comma so spreadsheets split them into two columns.
        Try
            'データ前にする
            strToSaveString = DateTime.Now.ToString("yyyy\/MM\/dd,HH:mm:ss") & "," & strSaveString

            'データはファイルを記録する
            System.IO.File.AppendAllText(strFileName, strToSaveString, enc)
            System.IO.File.AppendAllText(strFileName, vbCrLf, enc)
            returnVal = True

        Catch run As System.Exception
            MessageBox.Show(Err.Description, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return returnVal

    End Function

End Class
