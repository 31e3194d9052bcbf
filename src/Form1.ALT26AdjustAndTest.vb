' Drives the ALT26 adjust and test tab: selection buttons tick or clear rows of
' checkbox/result-box tables, and the adjust handler runs a fixed sequence of item procedures over
' the serial link sio. An adjust run first powers the supply and checks the model reply to AL~WHO.
' It then derives signal-generator levels from the base constants plus the loss offset in
' txtLossAdj. After that it steps through frequency, power, deviation, sensitivity and SQL/SMT
' items, each run only when its checkbox is visible and checked. Between items it polls
' btnStop.Enabled as the abort flag, and it finishes with AL~ADJFIN. Test results can be appended
' to a CSV or sent to the radio with AL~TESTSAVE.
Imports System.Math
Imports System.IO.Ports
Imports System.Text
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' 調整のSG出力レベル (dBuV EMF = dBm + 113; + txtLossAdj)。検査のレベルに合わせた値: SQL1/SQL9 の間に
    ' SQL5 検査の -110dBm、SMT1/SMT3 の間に SMT 検査の -120dBm、SMT2-12 に SMT2 検査の -120dBm (1dB/段)
    Dim SG_ADJ_AGC_START_BASE = 67          ' -46dBm (上限 50)
    ''' <summary>
    ''' Each base below becomes its working level by adding the number in txtLossAdj at the start of
    ''' an adjust run; for example, with a loss of 3, SQL1 becomes -7 + 3 = -4.
    ''' </summary>
    Dim SG_ADJ_AGC_STOP_BASE = 33           ' -80dBm
    Dim SG_ADJ_SQL1_BASE = -7               ' -120dBm
    Dim SG_ADJ_SQL9_BASE_OTHER = 13         ' -100dBm
    Dim SG_ADJ_CS_BASE_OTHER = 53           ' -60dBm
    Dim SG_ADJ_SMT1_BASE = -8               ' -121dBm
    Dim SG_ADJ_SMT3_BASE = -6               ' -119dBm
    Dim SG_ADJ_SMT2_1_BASE = -18            ' -131dBm
    Dim SG_ADJ_SMT2_12_BASE = -7            ' -120dBm
    Dim SG_ADJ_BER_BASE_S70 = -5            ' -118dBm
    ''' <summary>
    ''' These working levels have no declared type, so they hold Object values that
    ''' btnAdj26_Click_sub recomputes on every run; SG_ADJ_BER is only set once the model reply has
    ''' matched.
    ''' </summary>
    Dim SG_ADJ_AGC_START
    Dim SG_ADJ_AGC_STOP
    Dim SG_ADJ_SQL1
    Dim SG_ADJ_SQL9
    Dim SG_ADJ_CS
    Dim SG_ADJ_SMT1
    Dim SG_ADJ_SMT3
    Dim SG_ADJ_SMT2_1
    Dim SG_ADJ_SMT2_12
    Dim SG_ADJ_BER

    ''' <summary>
    ''' Receive frequency in Hz, taken from a MHz text box times 1000000; for example, 150.5 becomes
    ''' 150500000.
    ''' </summary>
    Dim dblFreqAdjRx As Double

    ''' <summary>
    ''' Read with the power index 0 to 2 to build the progress text for each power item.
    ''' </summary>
    Dim arIndex2Watt As Array

    ''' <summary>
    ''' Indexed (frequency row 0 to 2, power index 0 to 2), in step with txtAdj26Pow and the
    ''' txtAdj26freq row.
    ''' </summary>
    Dim chkAdj26Pow(,) As CheckBox
    Dim txtAdj26Pow(,) As TextBox
    ''' <summary>
    ''' Indexed (frequency row 0 to 2, sensitivity index 0 to 1), in step with txtAdj26Sense.
    ''' </summary>
    Dim chkAdj26Sense(,) As CheckBox
    Dim txtAdj26Sense(,) As TextBox
    ''' <summary>
    ''' In each table, column 0 holds the item's CheckBox and column 1 holds its result control,
    ''' whose red back colour marks a failed item.
    ''' </summary>
    Dim ar26adjustControl(,) As Control
    Dim ar26testControl(,) As Control
    Dim ar26exTestControl(,) As Control
    Dim txtAdj26freq() As TextBox

    ''' <summary>
    ''' Value 0 clears every item and 1 checks every item; 2 clears them, then ticks each item whose
    ''' result box is red. Any other value also clears, because chkParam keeps its default False.
    ''' </summary>
    Private Sub CheckTest26Item(ByVal param As Integer)
        Dim chkParam As Boolean
        Select Case param
            Case 0, 2
                chkParam = False
            Case 1
                chkParam = True
        End Select
        ' Index 2 selects failed items only: it clears every box, then ORs in a red result colour
        ' for each row.
        For i = 0 To ar26testControl.GetLength(0) - 1
            DirectCast(ar26testControl(i, 0), CheckBox).Checked = chkParam OrElse (param = 2 AndAlso ar26testControl(i, 1).BackColor = Color.Red)
        Next
    End Sub

    Private Sub btnSel26Test_Click(sender As Object, e As EventArgs) Handles btnSel26Test.Click
        ' The state of chkTest26Temp acts as the toggle: if it is ticked, every item is cleared,
        ' otherwise every item is checked.
        If chkTest26Temp.Checked = True Then CheckTest26Item(0) Else CheckTest26Item(1)
    End Sub

    ''' <summary>
    ''' Same rules as CheckTest26Item, applied to the extra test table ar26exTestControl.
    ''' </summary>
    Private Sub CheckTest26ItemEx(ByVal param As Integer)
        Dim chkParam As Boolean
        Select Case param
            Case 0, 2
                chkParam = False
            Case 1
                chkParam = True
        End Select
        For i = 0 To ar26exTestControl.GetLength(0) - 1
            DirectCast(ar26exTestControl(i, 0), CheckBox).Checked = chkParam OrElse (param = 2 AndAlso ar26exTestControl(i, 1).BackColor = Color.Red)
        Next
    End Sub
    Private Sub btnSel26TestEx_Click(sender As Object, e As EventArgs) Handles btnSel26TestEx.Click
        ' chkTest26obw acts as the toggle for the extra table, in the same way chkTest26Temp does
        ' for the main one.
        If chkTest26obw.Checked = True Then CheckTest26ItemEx(0) Else CheckTest26ItemEx(1)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Re-selects only the items whose result box is red, so that failed tests can be run
        ' again.
        CheckTest26Item(2)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        CheckTest26ItemEx(2)
    End Sub

    Private Sub btnClear26text_Click(sender As Object, e As EventArgs) Handles btnClear26text.Click
        Dim strParam As String = ""
        Dim idx As Integer

        Call WriteText(txtProgress, 0, strParam, "")
        ' Only column 1 (the result controls) is cleared; the checkbox selections stay as they
        ' are.
        For idx = 0 To ar26adjustControl.GetLength(0) - 1
            Call WriteText(ar26adjustControl(idx, 1), 0, strParam, "")
        Next
        For idx = 0 To ar26testControl.GetLength(0) - 1
            Call WriteText(ar26testControl(idx, 1), 0, strParam, "")
        Next
        For idx = 0 To ar26exTestControl.GetLength(0) - 1
            Call WriteText(ar26exTestControl(idx, 1), 0, strParam, "")
        Next
        Call WriteText(txt1kHzEMS97, 0, "", "")
        Call WriteText(txt1kHz4pole, 0, "", "")
        Call WriteText(txt1kHzExtTerm, 0, "", "")
    End Sub
    ''' <summary>
    ''' Unlike the test tables, there is no red-only selection here, so index 2 simply clears like
    ''' index 0.
    ''' </summary>
    Private Sub CheckAdj26Item(ByVal param As Integer)
        Dim chkParam As Boolean
        Select Case param
            Case 0, 2
                chkParam = False
            Case 1
                chkParam = True
        End Select
        For i = 0 To ar26adjustControl.GetLength(0) - 1
            DirectCast(ar26adjustControl(i, 0), CheckBox).Checked = chkParam
        Next
    End Sub
    Private Sub btnSel26Adj_Click(sender As Object, e As EventArgs) Handles btnSel26Adj.Click
        ' chkAdj26Freq260 acts as the toggle, since it heads the adjust table.
        If chkAdj26Freq260.Checked = True Then CheckAdj26Item(0) Else CheckAdj26Item(1)
    End Sub

    Private Sub btnAdj26_Click(sender As Object, e As EventArgs) Handles btnAdj26.Click
        Call btnAdj26_Click_sub(sender, e)
    End Sub
    Private Sub btnAdj26_Click_sub(sender As Object, e As EventArgs)
        Dim intG3E(2) As Integer
        Dim dblRfOutLv(2) As Double
        Dim intSMSP(2) As Integer

        Dim Err2, ErrTotal, SelTotal As Integer

        Call WriteText(txtProgress, 0, "", "")

        ' Bit 1 is set if any visible, checked adjust item exists; it later decides whether the
        ' connection to RF014 and the rig-power check take place.
        SelTotal = 0
        For i = 0 To ar26adjustControl.GetLength(0) - 1
            If ar26adjustControl(i, 0).Visible = True Then If DirectCast(ar26adjustControl(i, 0), CheckBox).Checked = True Then SelTotal = SelTotal Or 1
        Next
        ' Returns before the Try, so the power supply is not touched when nothing is selected.
        If SelTotal = 0 Then
            Call WriteText(txtProgress, 2, "Select Adjust Item(s)", "調整する項目が選択されていません")
            Exit Sub
        End If

        ' Every Exit Sub after this point still passes through Finally, which disables btnStop and
        ' releases the power supply.
        Try
        Call SetPowerSupply(txtTexioInit.Text, 1000)
        btnStop.Enabled = True
        strModel = sio.SioSendData("AL~WHO", 200)
        ' The pattern allows a single optional trailing space after the model name.
        If System.Text.RegularExpressions.Regex.IsMatch(strModel, "^XEALT26 ?$") = True Then
            ' The levels come to 30, about 36.99 and 40, indexed in the same way as intG3E and
            ' intSMSP; index 2 pairs 40 with 200 and 140.
            dblRfOutLv(0) = 10 * Math.Log10(1000)
            dblRfOutLv(1) = 10 * Math.Log10(5000)
            dblRfOutLv(2) = 10 * Math.Log10(10000)

            intG3E(0) = 150 : intG3E(1) = 160 : intG3E(2) = 200
            intSMSP(0) = 90 : intSMSP(1) = 100 : intSMSP(2) = 140
            ' Uses Val directly, so this level is correct even before txtLossAdj is normalised
            ' below.
            SG_ADJ_BER = SG_ADJ_BER_BASE_S70 + Val(txtLossAdj.Text)
        Else
            Call WriteText(txtProgress, 2, "Model NG", "無線機が不一致か判別できません")
            Exit Sub
        End If

        ' Rewrites the box with its numeric value (an empty box becomes 0, "2.5dB" becomes 2.5),
        ' so that the late-bound additions below add numbers.
        txtLossAdj.Text = Val(txtLossAdj.Text)
        SG_ADJ_AGC_START = SG_ADJ_AGC_START_BASE + txtLossAdj.Text
        ' The base 67 already exceeds 50, so with a loss of 0 the level is clamped to 50; only a
        ' loss below -17 leaves it under the cap.
        If SG_ADJ_AGC_START > 50 Then SG_ADJ_AGC_START = 50
        SG_ADJ_AGC_STOP = SG_ADJ_AGC_STOP_BASE + txtLossAdj.Text
        SG_ADJ_SQL1 = SG_ADJ_SQL1_BASE + txtLossAdj.Text
        SG_ADJ_SQL9 = SG_ADJ_SQL9_BASE_OTHER + txtLossAdj.Text
        SG_ADJ_CS = SG_ADJ_CS_BASE_OTHER + txtLossAdj.Text
        SG_ADJ_SMT1 = SG_ADJ_SMT1_BASE + txtLossAdj.Text
        SG_ADJ_SMT3 = SG_ADJ_SMT3_BASE + txtLossAdj.Text
        SG_ADJ_SMT2_1 = SG_ADJ_SMT2_1_BASE + txtLossAdj.Text
        SG_ADJ_SMT2_12 = SG_ADJ_SMT2_12_BASE + txtLossAdj.Text

        ErrTotal = 0
        Call WriteText(txtProgress, 0, "Start Adjusting", "調整開始")
        If (SelTotal And &H1) Then
            If RF014Connect() = 0 Then
                btnCon.Enabled = False
                btnDis.Enabled = True
            Else
                Call WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
                Exit Sub
            End If
        End If
        ' btnStop.Enabled is the abort flag: clearing it between steps stops the run at the next
        ' check like this one.
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        '受信周波数設定
        dblFreqAdjRx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        '送信周波数設定
        dblFreqAdjTx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        ' The frequency is sent in Hz as text, and any reply other than "OK" ends the run.
        If sio.SioSendData("AL~FREQ" & dblFreqAdjRx, 200) <> "OK" Then
            Call WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
            Exit Sub
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Freq260.Visible = True AndAlso chkAdj26Freq260.Checked = True Then
            Call WriteText(txtProgress, 0, "Start freq. adjusting", "周波数調整26.0M開始")
            Err2 = AdjFreqProc("FREQ260", 2)
            ' After a failed transmit-side item (frequency, power or deviation), AL~RXW is sent
            ' and the run continues; receive-side items further down do not send it.
            If Err2 <> 0 Then
                ErrTotal = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Freq192.Visible = True AndAlso chkAdj26Freq192.Checked = True Then
            Call WriteText(txtProgress, 0, "Start sub freq. adjusting", "周波数調整19.2M開始")
            Err2 = AdjFreqProc("FREQ192", 2)
            If Err2 <> 0 Then
                ErrTotal = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' Each of the three rows in txtAdj26freq sets its own frequency before its power items
        ' run.
        For freq19M = 0 To 2
            '受信周波数設定
            dblFreqAdjRx = Val(txtAdj26freq(freq19M).Text) * 1000000
            '送信周波数設定
            dblFreqAdjTx = Val(txtAdj26freq(freq19M).Text) * 1000000
            If sio.SioSendData("AL~FREQ" & dblFreqAdjTx, 200) <> "OK" Then
                Call WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
                Exit Sub
            End If

            ' Power indexes run from 2 down to 0, so the highest level in the tables is adjusted
            ' first at each frequency.
            For param = 2 To 0 Step -1
                If chkAdj26Pow(freq19M, param).Visible = True AndAlso chkAdj26Pow(freq19M, param).Checked = True Then
                    Call WriteText(txtProgress, 0, "Start TX power " & arIndex2Watt(param) & " adjusting", "パワー調整 " & arIndex2Watt(param) & " 開始")
                    ' The adjusted value goes to the result box for this frequency and power
                    ' index.
                    Err2 = AdjPowProc(param, dblRfOutLv(param), intSMSP(param), intG3E(param), txtAdj26Pow(freq19M, param))
                    If Err2 <> 0 Then
                        ErrTotal = 1
                        sio.SioSendData("AL~RXW", 200)
                    End If
                End If
                If btnStop.Enabled = False Then
                    Call WriteText(txtProgress, 4, "Aborted", "中断しました")
                    Exit Sub
                End If
            Next
        Next

        '受信周波数設定
        dblFreqAdjRx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        '送信周波数設定
        dblFreqAdjTx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        ' Deviation and the later SQL/SMT captures run at the ordinary frequency, so it is sent
        ' again after the per-row loop.
        If sio.SioSendData("AL~FREQ" & dblFreqAdjRx, 200) <> "OK" Then
            Call WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
            Exit Sub
        End If

        If chkAdj26Dev260.Visible = True AndAlso chkAdj26Dev260.Checked = True Then
            Call WriteText(txtProgress, 0, "Start DEV(26M) adjusting", "")
            Err2 = AdjDevProc("DEV260")
            If Err2 <> 0 Then
                ErrTotal = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Dev192.Visible = True AndAlso chkAdj26Dev192.Checked = True Then
            Call WriteText(txtProgress, 0, "Start DEV(19.2M) adjusting", "")
            Err2 = AdjDevProc("DEV192")
            If Err2 <> 0 Then
                ErrTotal = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If SelTotal And &H1 Then
            ' A true result means the radio did not return to receive, and the run stops before
            ' the receive-side items.
            If CheckRigPower(dblFreqAdjTx) Then
                Call WriteText(txtProgress, 4, "Transceiver can't change RX mode", "無線機が受信に戻れないため中断しました")
                Exit Sub
            End If
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' Sensitivity uses the same three frequency rows as power, with two items per row, taken
        ' in order 0 then 1.
        For freq19M = 0 To 2
            '受信周波数設定
            dblFreqAdjRx = Val(txtAdj26freq(freq19M).Text) * 1000000
            '送信周波数設定
            dblFreqAdjTx = Val(txtAdj26freq(freq19M).Text) * 1000000
            If sio.SioSendData("AL~FREQ" & dblFreqAdjTx, 200) <> "OK" Then
                Call WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
                Exit Sub
            End If

            For param = 0 To 1
                If chkAdj26Sense(freq19M, param).Visible = True AndAlso chkAdj26Sense(freq19M, param).Checked = True Then
                    Call WriteText(txtProgress, 0, "Start RX sense adjusting", "受信感度調整開始")
                    Err2 = AdjSensProc(-5, txtAdj26Sense(freq19M, param))
                    If Err2 <> 0 Then ErrTotal = 1
                End If
            Next
        Next

        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        '受信周波数設定
        dblFreqAdjRx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        '送信周波数設定
        dblFreqAdjTx = Val(txtAdj26FreqOrdinary.Text) * 1000000
        If sio.SioSendData("AL~FREQ" & dblFreqAdjRx, 200) <> "OK" Then
            Call WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
            Exit Sub
        End If

        If chkAdj26Sql1.Visible = True AndAlso chkAdj26Sql1.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SQL1 Lv.", "SQL1取込開始")
            ' Each capture gets the signal-generator level worked out earlier from its base plus
            ' the loss offset.
            Err2 = AdjSQLSMTproc("SQL1", SG_ADJ_SQL1)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Sql9.Visible = True AndAlso chkAdj26Sql9.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SQL9 Lv.", "SQL9取込開始")
            Err2 = AdjSQLSMTproc("SQL9", SG_ADJ_SQL9)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26CS.Visible = True AndAlso chkAdj26CS.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting CS Lv.", "CS取込開始")
            Err2 = AdjSQLSMTproc("CS", SG_ADJ_CS)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Smt1.Visible = True AndAlso chkAdj26Smt1.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SMT1 Lv.", "SMT1取込開始")
            Err2 = AdjSQLSMTproc("SMT1", SG_ADJ_SMT1)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Smt3.Visible = True AndAlso chkAdj26Smt3.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SMT3 Lv.", "SMT3取込開始")
            Err2 = AdjSQLSMTproc("SMT3", SG_ADJ_SMT3)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Smt21.Visible = True AndAlso chkAdj26Smt21.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SMT2-1 Lv.", "SMT2-1取込開始")
            Err2 = AdjSQLSMTproc("SMT21", SG_ADJ_SMT2_1)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdj26Smt212.Visible = True AndAlso chkAdj26Smt212.Checked = True Then
            Call WriteText(txtProgress, 0, "Start getting SMT2-12 Lv.", "SMT2-12取込開始")
            Err2 = AdjSQLSMTproc("SMT212", SG_ADJ_SMT2_12)
            If Err2 <> 0 Then ErrTotal = 1
        End If
        If btnStop.Enabled = False Then
            Call WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        Dim wLoopCtr As Integer
        ' Tries AL~ADJFIN up to three times with a 1 s wait after each failure; Exit For leaves
        ' wLoopCtr at 3, 2 or 1.
        For wLoopCtr = 3 To 1 Step -1
            strRx = sio.SioSendData("AL~ADJFIN", 1000)
            If strRx = "OK" Then Exit For
            Call WriteText(txtProgress, 3, "Closing process : " & wLoopCtr, "終了処理中" & wLoopCtr)
            Call Wait(1000)
        Next

        ' The counter reaches 0 only when all three replies were not "OK"; for example, failures
        ' at 3, 2 and 1 step it down to 0.
        If wLoopCtr = 0 Then
            Call WriteText(txtProgress, 2, "Closing process NG", "終了処理NG")
            Exit Sub
        End If

        ' ErrTotal is a flag, not a count: any failed item makes the final message report NG.
        If ErrTotal = 0 Then
            Call WriteText(txtProgress, 1, "Success adjusting", "調整が終了しました")
        Else
            Call WriteText(txtProgress, 2, "Finish adjusting(include NG)", "調整が終了しました(NG項目あり)")
        End If
        Finally
            ' Clearing btnStop here also means a later abort check cannot see a leftover enabled
            ' state from this run.
            btnStop.Enabled = False
            Call ReleasePowerSupply()
        End Try
    End Sub
    Private Sub btnTest26_Click(sender As Object, e As EventArgs) Handles btnTest26.Click
        Dim txtEncoding As Encoding = Encoding.GetEncoding("shift_jis")

        ' The serial link is closed after every test run, whatever the result.
        Call btnTest26_Click_sub(sender, e)
        sio.SioClose()
    End Sub

    Private Sub chkTest26FskError260_CheckedChanged(sender As Object, e As EventArgs) Handles chkTest26FskError260.CheckedChanged
        ' The symbol boxes are results of the FSK error item and follow its check.
        chkTest26Plus3_260.Checked = chkTest26FskError260.Checked
        chkTest26Plus1_260.Checked = chkTest26FskError260.Checked
        chkTest26Minus1_260.Checked = chkTest26FskError260.Checked
        chkTest26Minus3_260.Checked = chkTest26FskError260.Checked
    End Sub

    Private Sub chkTest26FskError192_CheckedChanged(sender As Object, e As EventArgs) Handles chkTest26FskError192.CheckedChanged
        ' Mirrors the 19.2M FSK error check onto its four symbol boxes.
        chkTest26Plus3_192.Checked = chkTest26FskError192.Checked
        chkTest26Plus1_192.Checked = chkTest26FskError192.Checked
        chkTest26Minus1_192.Checked = chkTest26FskError192.Checked
        chkTest26Minus3_192.Checked = chkTest26FskError192.Checked
    End Sub

    ''' <summary>
    ''' Appends every ALT26 result box to a CSV the user picks, under a heading of the item names
    ''' when the file is new.
    ''' </summary>
    Private Sub btnSaveCSV26_Click(sender As Object, e As EventArgs) Handles btnSaveCSV26.Click
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")

        WriteText(txtProgress, 0, "", "")
        Try
            Dim theFileName As String = SelectSaveFile("csv files(*.csv)|*.csv|All files(*.*)|*.*")
            If String.IsNullOrEmpty(theFileName) Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                Exit Sub
            End If
            If IO.File.Exists(theFileName) = False Then
                ' The heading is written only when the file does not exist yet; each name drops
                ' its first three characters (for example, "chkXyz" becomes "Xyz").
                IO.File.AppendAllText(theFileName, String.Join(",", chk26test.Select(Function(c) c.Name.Substring(3))) & vbCrLf, enc)
            End If
            ' Each data row ends with an extra comma, so it has one more field than the heading;
            ' shift_jis is used for both.
            IO.File.AppendAllText(theFileName, String.Join(",", txt26test.Select(Function(t) t.Text)) & "," & vbCrLf, enc)
            WriteText(txtProgress, 1, "Saved successfully", "保存しました")
        Catch
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
        End Try
        ' Runs after both success and failure, including the empty-file-name case.
        SetControl(True)
    End Sub

    Private Sub btnSaveCheckedItem26_Click(sender As Object, e As EventArgs) Handles btnSaveCheckedItem26.Click
        WriteText(txtProgress, 0, "", "")
        ' An empty result string is treated as a failure, and nothing is sent.
        strRx = UpdateResultString26()
        If strRx <> "" Then
            ' Allows 2000 ms for the radio's reply, longer than the 200 ms used for setting
            ' commands.
            If sio.SioSendData("AL~TESTSAVE" & strRx, 2000) <> "OK" Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            Else
                WriteText(txtProgress, 1, "Saved successfully", "保存しました")
            End If
        Else
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
        End If
        ' Closes the link whether or not the save succeeded.
        sio.SioClose()
    End Sub
End Class
