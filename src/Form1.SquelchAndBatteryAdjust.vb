' Runs the SQL, SMT, CS, AGC, battery, VOX and sensitivity adjustments and the temperature and
' battery checks, each by sending text commands over sio and judging the reply. Each routine
' follows the same pattern. It marks its result TextBox as running through WriteText, sends an AL~
' command that must answer "OK", then reads a value with AL~ADJGET or a similar query. Four-digit
' hex replies are decoded with Val("&H" & ...), and the routine writes a pass or fail status and
' returns 0 or a numeric error code. Routines that need an input signal start the RF014 generator
' in CW mode at the given level, then switch its output off and put it back into TxTest mode
' before judging, so an out-of-range reading still leaves it in TxTest. Limits in AdjSQLSMTproc
' depend on strModel and the model radio buttons, and the form field strRx carries replies between
' steps in the sensitivity, temperature and battery routines.
Imports System.Text.RegularExpressions
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '------------------------------------------------------------------------------
    '	[機能]		SQL・SMT・CS調整処理
    '	[引数]		mode				：	"SQL1"		SQL1調整処理を行う
    '									："SQL9"		SQL9調整処理を行う
    '									："SMT1"		SMT1調整処理を行う
    '									："SMT3"		SMT3調整処理を行う
    '									："SMT21"		SMT21調整処理を行う
    '									："SMT212"	SMT212調整処理を行う
    '									："CS"			CS調整処理を行う
    '									："CSOPP"		SQLOPEN-PULSE調整処理を行う
    '				SG_Lv				：　SG送信レベル
    '	[戻値]		 0					：	正常終了
    '				 1					： SIOタイムアウト(transceiver)
    '				 3					：	RF014切替え失敗
    '				 4					：	SIO受信タイムアウト
    '				 5					：	RF014切替え失敗
    '				 6					：	デバイス異常
    '				 7					：	調整値NG
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function AdjSQLSMTproc(mode As String, SG_Lv As Double) As Integer

        ' strVal keeps the raw AL~ADJGET reply and strLog its decimal rendering, which is what the
        ' box shows on pass and fail alike.
        Dim strVal As String
        Dim strLog As String
        Dim txtREs As TextBox

        ' min and max bound the first reading, both inclusive, and are set only by the mode and
        ' model tables below; a mode that the matching table does not list leaves both at 0.
        Dim min As Integer
        Dim max As Integer
        ' Bounds for the second value of a nine-character reply. Four hex digits reach at most
        ' 65535, below the default 99999, so the defaults let every second value pass unless the
        ' BU70D table narrows them for CS or CSOPP.
        Dim minSmt21 As Integer = 0
        Dim maxSmt21 As Integer = 99999

        ' dblValue2nd stays 0 for a four-character reply, which also skips its range check further
        ' down.
        Dim dblValue As Double
        Dim dblValue2nd As Double

        '------------------------------------------------------------------------------
        ' ジャッジレベル
        txtREs = txtAdjSql1

        ' The pattern accepts the exact model string with at most one trailing space, and this
        ' branch ignores the radio buttons. It lists only SQL1 through CS; any other mode keeps
        ' min and max at 0 and reports into the default txtAdjSql1.
        If Regex.IsMatch(strModel, "^XEALT26 ?$") Then

            If mode = "SQL1" Then
                min = 100
                max = 400
                ' Only this branch writes to the txtAdj26 boxes; every other branch uses the
                ' shared txtAdj boxes.
                txtREs = txtAdj26Sql1

            ElseIf mode = "SQL9" Then
                min = 10
                max = 200
                txtREs = txtAdj26Sql9

            ElseIf mode = "SMT1" Then
                min = 100
                max = 350
                txtREs = txtAdj26Smt1

            ElseIf mode = "SMT3" Then
                min = 200
                max = 500
                txtREs = txtAdj26Smt3

            ElseIf mode = "SMT21" Then
                min = 50
                max = 250
                txtREs = txtAdj26Smt21

            ElseIf mode = "SMT212" Then
                min = 250
                max = 450
                txtREs = txtAdj26Smt212

            ElseIf mode = "CS" Then
                min = 150
                max = 350
                txtREs = txtAdj26CS
            End If

        Else

            ' isDPS accepts the model string with or without its hyphen and with either final
            ' digit 0 or 1. A match fails the Not isDPS guard of the next two groups and always
            ' lands on the S72 table.
            Dim isDPS As Boolean = Regex.IsMatch(strModel, "^DJ-?DPS7[01]A$")

            ' Groups are tested in order, so the first matching group wins. This first group
            ' shares one set of limits, with per-button overrides for SQL1, CS and CSOPP.
            If Not isDPS AndAlso (rdoModelS70.Checked OrElse
                rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse
                rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse
                rdoModelSTJRT.Checked OrElse rdoModelGSCRT.Checked) Then

                ' MainCore用
                If mode = "SQL1" Then
                    ' With DPX1 checked, a SQL1 reply of "0190" decodes to 400, inside 280..420,
                    ' and passes; "01C2" decodes to 450 and fails with code 7.
                    If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
                        min = 280
                        max = 420
                    Else
                        min = 230
                        max = 350
                    End If
                    txtREs = txtAdjSql1

                ElseIf mode = "SQL9" Then
                    min = 45
                    max = 200
                    txtREs = txtAdjSql9

                ElseIf mode = "SMT1" Then
                    min = 300
                    max = 420
                    txtREs = txtAdjSmt1

                ElseIf mode = "SMT3" Then
                    min = 400
                    max = 600
                    txtREs = txtAdjSmt3

                ElseIf mode = "SMT21" Then
                    min = 200
                    max = 400
                    txtREs = txtAdjSmt21

                ElseIf mode = "SMT212" Then
                    min = 400
                    max = 600
                    txtREs = txtAdjSmt212

                ElseIf mode = "CS" Then
                    If rdoModelDPX1.Checked = True OrElse rdoModelDPX2.Checked = True Then
                        min = 200
                        max = 350
                    Else
                        min = 350
                        max = 500
                    End If
                    txtREs = txtAdjCS

                ElseIf mode = "CSOPP" Then
                    ' Checked in order: DPX1, then DPX2, then S70 only when forceCH61 is set.
                    ' Every other case in this group, including S70 without forceCH61, takes
                    ' 100..300.
                    If rdoModelDPX1.Checked = True Then
                        min = 50
                        max = 200
                    ElseIf rdoModelDPX2.Checked = True Then
                        min = 150
                        max = 300
                    ElseIf rdoModelS70.Checked = True AndAlso forceCH61 Then
                        min = 300
                        max = 500
                    Else
                        min = 100
                        max = 300
                    End If
                    txtREs = txtAdjCSopp

                ElseIf mode = "AGCSTART" Then
                    ' AGCSTART and AGCSTOP are not in the header list but have entries in every
                    ' table except the XEALT26 one.
                    min = 470
                    max = 700
                    txtREs = txtAdjAGCstart

                ElseIf mode = "AGCSTOP" Then
                    min = 100
                    max = 290
                    txtREs = txtAdjAGCstop

                End If

            ElseIf Not isDPS AndAlso rdoModelS71.Checked Then

                ' MainCore&RX用(S71)
                If mode = "SQL1" Then
                    ' The S71 table matches the S72 table except for the SQL1 maximum (350 against
                    ' 370) and CSOPP, where forceCH61 raises the window to 350..600.
                    min = 200
                    max = 350
                    txtREs = txtAdjSql1

                ElseIf mode = "SQL9" Then
                    min = 80
                    max = 300
                    txtREs = txtAdjSql9

                ElseIf mode = "SMT1" Then
                    min = 300
                    max = 480
                    txtREs = txtAdjSmt1

                ElseIf mode = "SMT3" Then
                    min = 400
                    max = 620
                    txtREs = txtAdjSmt3

                ElseIf mode = "SMT21" Then
                    min = 200
                    max = 420
                    txtREs = txtAdjSmt21

                ElseIf mode = "SMT212" Then
                    min = 400
                    max = 620
                    txtREs = txtAdjSmt212

                ElseIf mode = "CS" Then
                    min = 350
                    max = 600
                    txtREs = txtAdjCS

                ElseIf mode = "CSOPP" Then
                    If forceCH61 = True Then
                        min = 350
                        max = 600
                    Else
                        min = 100
                        max = 350
                    End If
                    txtREs = txtAdjCSopp

                ElseIf mode = "AGCSTART" Then
                    min = 470
                    max = 700
                    txtREs = txtAdjAGCstart

                ElseIf mode = "AGCSTOP" Then
                    min = 100
                    max = 290
                    txtREs = txtAdjAGCstop

                End If

            ElseIf isDPS OrElse rdoModelS72.Checked Then
                ' MainCore&RX用(S72)
                If mode = "SQL1" Then
                    ' This table is reached for any isDPS model or with S72 checked. Unlike the
                    ' S70 and S71 groups, CSOPP here ignores forceCH61.
                    min = 200
                    max = 370
                    txtREs = txtAdjSql1

                ElseIf mode = "SQL9" Then
                    min = 80
                    max = 300
                    txtREs = txtAdjSql9

                ElseIf mode = "SMT1" Then
                    min = 300
                    max = 480
                    txtREs = txtAdjSmt1

                ElseIf mode = "SMT3" Then
                    min = 400
                    max = 620
                    txtREs = txtAdjSmt3

                ElseIf mode = "SMT21" Then
                    min = 200
                    max = 420
                    txtREs = txtAdjSmt21

                ElseIf mode = "SMT212" Then
                    min = 400
                    max = 620
                    txtREs = txtAdjSmt212

                ElseIf mode = "CS" Then
                    min = 350
                    max = 600
                    txtREs = txtAdjCS

                ElseIf mode = "CSOPP" Then
                    min = 100
                    max = 350
                    txtREs = txtAdjCSopp

                ElseIf mode = "AGCSTART" Then
                    min = 470
                    max = 700
                    txtREs = txtAdjAGCstart

                ElseIf mode = "AGCSTOP" Then
                    min = 100
                    max = 290
                    txtREs = txtAdjAGCstop

                End If

            Else

                ' DPU用
                If rdoModelBU70D.Checked Then

                    ' This path is reached only when the model is not isDPS and none of the S70,
                    ' DPX, STJR, GSCR, S71 or S72 buttons is checked. BU70D is tested first, then
                    ' M80, and the DC46 table takes every remaining case.
                    If mode = "SQL1" Then
                        min = 230
                        max = 350
                        txtREs = txtAdjSql1

                    ElseIf mode = "SQL9" Then
                        min = 60
                        max = 200
                        txtREs = txtAdjSql9

                    ElseIf mode = "SMT1" Then
                        min = 310
                        max = 400
                        txtREs = txtAdjSmt1

                    ElseIf mode = "SMT3" Then
                        min = 450
                        max = 550
                        txtREs = txtAdjSmt3

                    ElseIf mode = "SMT21" Then
                        min = 230
                        max = 310
                        txtREs = txtAdjSmt21

                    ElseIf mode = "SMT212" Then
                        min = 450
                        max = 600
                        txtREs = txtAdjSmt212

                    ElseIf mode = "CS" Then
                        min = 350
                        max = 450
                        ' BU70D is the only table that sets the second-value bounds: 30..80 for CS
                        ' here and 50..160 for CSOPP below.
                        minSmt21 = 30
                        maxSmt21 = 80
                        txtREs = txtAdjCS

                    ElseIf mode = "CSOPP" Then
                        min = 320
                        max = 400
                        minSmt21 = 50
                        maxSmt21 = 160
                        txtREs = txtAdjCSopp

                    ElseIf mode = "AGCSTART" Then
                        min = 500
                        max = 700
                        txtREs = txtAdjAGCstart

                    ElseIf mode = "AGCSTOP" Then
                        min = 140
                        max = 260
                        txtREs = txtAdjAGCstop

                    End If

                ElseIf rdoModelM80.Checked Then

                    If mode = "SQL1" Then
                        min = 200
                        max = 500
                        txtREs = txtAdjSql1

                    ElseIf mode = "SQL9" Then
                        min = 40
                        max = 240
                        txtREs = txtAdjSql9

                    ElseIf mode = "SMT1" Then
                        min = 100
                        max = 350
                        txtREs = txtAdjSmt1

                    ElseIf mode = "SMT3" Then
                        min = 200
                        max = 500
                        txtREs = txtAdjSmt3

                    ElseIf mode = "SMT21" Then
                        min = 10
                        max = 300
                        txtREs = txtAdjSmt21

                    ElseIf mode = "SMT212" Then
                        min = 250
                        max = 550
                        txtREs = txtAdjSmt212

                    ElseIf mode = "CS" Then
                        min = 150
                        max = 400
                        txtREs = txtAdjCS

                    ElseIf mode = "CSOPP" Then
                        min = 100
                        max = 300
                        txtREs = txtAdjCSopp

                    ElseIf mode = "AGCSTART" Then
                        min = 500
                        max = 700
                        txtREs = txtAdjAGCstart

                    ElseIf mode = "AGCSTOP" Then
                        min = 100
                        max = 250
                        txtREs = txtAdjAGCstop

                    End If

                Else

                    ' DC46用
                    If mode = "SQL1" Then
                        ' Being the final fallback, these limits also apply to any model button
                        ' that no earlier test matched.
                        min = 100
                        max = 400
                        txtREs = txtAdjSql1

                    ElseIf mode = "SQL9" Then
                        min = 10
                        max = 200
                        txtREs = txtAdjSql9

                    ElseIf mode = "SMT1" Then
                        min = 300
                        max = 550
                        txtREs = txtAdjSmt1

                    ElseIf mode = "SMT3" Then
                        min = 450
                        max = 700
                        txtREs = txtAdjSmt3

                    ElseIf mode = "SMT21" Then
                        min = 200
                        max = 500
                        txtREs = txtAdjSmt21

                    ElseIf mode = "SMT212" Then
                        min = 450
                        max = 700
                        txtREs = txtAdjSmt212

                    ElseIf mode = "CS" Then
                        min = 350
                        max = 600
                        txtREs = txtAdjCS

                    ElseIf mode = "CSOPP" Then
                        min = 100
                        max = 300
                        txtREs = txtAdjCSopp

                    ElseIf mode = "AGCSTART" Then
                        min = 500
                        max = 700
                        txtREs = txtAdjAGCstart

                    ElseIf mode = "AGCSTOP" Then
                        min = 100
                        max = 250
                        txtREs = txtAdjAGCstop

                    End If

                End If

            End If

        End If


        '------------------------------------------------------------------------------
        ' 調整
        WriteText(txtREs, 3, "Adjusting", "調整中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData("AL~ADJ" & mode, 1000) <> "OK" Then
            ' The command is "AL~ADJ" plus mode, for example "AL~ADJSQL9". A reply other than "OK"
            ' within 1000 ms ends here with code 1, before RF014 has been touched.
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If

        ' forceCH61 replaces dblFreqAdjRx with a fixed frequency value when the signal starts. The
        ' later Off call passes dblFreqAdjRx in both cases.
        If forceCH61 Then
            ' RF014切替
            If RF014SetRfCombo(SG_Lv, 351575000.0, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> 0 Then
                WriteText(txtREs, 2, "RF014 Error", "RF014 Error")
                Return 3
            End If
        Else
            ' RF014切替
            If RF014SetRfCombo(SG_Lv, dblFreqAdjRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> 0 Then
                WriteText(txtREs, 2, "RF014 Error", "RF014 Error")
                Return 3
            End If
        End If

        ' The signal stays applied for one second before the reading is requested.
        Wait(1000)

        ' SIO受信(データ数値取得)
        strVal = sio.SioSendData("AL~ADJGET", 1000)

        ' Only a four-character reply (one value) or a nine-character reply (two values) is
        ' accepted. Any other length returns 4 after putting RF014 back into TxTest mode.
        If Len(strVal) <> 4 AndAlso Len(strVal) <> 9 Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            RF014SetMode(RF014Mode.TxTest)
            Return 4
        End If

        If Len(strVal) = 4 Then
            ' 1つの数値
            dblValue = Val("&H" & (strVal))
            dblValue2nd = 0
            ' For a single value, strLog is just the decimal text, for example "0190" gives "400".
            strLog = CStr(Val("&H" & (strVal)))
        Else
            ' 2ペアの数値
            dblValue = Val("&H" & Mid(strVal, 1, 4))
            ' Characters 1–4 and 6–9 are decoded, and the fifth is skipped as a separator. For
            ' example, "0190 0032" gives 400 and 50, logged as "400/50"; with BU70D CS limits both
            ' values pass.
            dblValue2nd = Val("&H" & Mid(strVal, 6, 4))
            strLog = CStr(Val("&H" & Mid(strVal, 1, 4))) & "/" & CStr(Val("&H" & Mid(strVal, 6, 4)))
        End If

        '------------------------------------------------------------------------------
        ' RF014 OFF
        If RF014SetRfCombo(SG_Lv, dblFreqAdjRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) <> 0 Then
            ' The output is switched off and the generator returned to TxTest before judging. Code
            ' 5 still attempts the TxTest switch, and code 6 means that mode switch itself failed.
            WriteText(txtREs, 2, "RF014 Error", "RF014 Error")
            RF014SetMode(RF014Mode.TxTest)
            Return 5
        End If

        ' RF014設定
        If RF014SetMode(RF014Mode.TxTest) <> 0 Then
            WriteText(txtREs, 2, "RF014 Error", "RF014 Error")
            Return 6
        End If

        '------------------------------------------------------------------------------
        ' 判定
        If dblValue < min OrElse max < dblValue Then
            ' Both bounds are inclusive: with min 100 and max 400, readings of 100 and 400 pass
            ' and 401 fails with code 7.
            WriteText(txtREs, 2, strLog, strLog)
            Return 7
        End If

        ' A second value of 0 is treated as absent, so it is not range-checked even when minSmt21
        ' is above 0.
        If dblValue2nd <> 0 Then
            If dblValue2nd < minSmt21 OrElse maxSmt21 < dblValue2nd Then
                WriteText(txtREs, 2, strLog, strLog)
                Return 7
            End If
        End If

        ' Status 1 marks a pass. Every routine here uses status 3 while running, 2 on failure and
        ' 1 on pass.
        WriteText(txtREs, 1, strLog, strLog)
        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		BATT調整処理
    '	[引数]		intType				：		1 	BATT Lv1調整処理を行う
    '										：		2 	BATT Lv0調整処理を行う
    '	[戻値]		 0						：	正常終了
    '				 1						： 電源設定エラー
    '				 2						： SIO送信エラー
    '				 4						：	SIO受信タイムアウト
    '				 7						：	調整値NG
    '				 8						：	調整値NG
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function AdjBattProc(intType As Integer) As Integer

        Dim txtREs As TextBox
        Dim cmd As String
        Dim strVal As String
        Dim errCode As Integer

        '------------------------------------------------------------------------------
        ' ジャッジレベル
        If intType = 1 Then
            txtREs = txtAdjBatt1
            cmd = "AL~ADJBATT1"
            ' Lv1 stops if the supply fails to reach 8.0 V. Unlike the 5.0 V path, it also runs
            ' with the supply left out by chkTexio (code 3), the radio then being on its own 8.0 V.
            errCode = SetPowerSupply(8.0, 1000)
            If errCode <> 0 AndAlso errCode <> 3 Then
                WriteText(txtREs, 2, "Power Supply Err : " & CStr(errCode), "")
                Return 1
            End If

        Else
            ' Any intType other than 1 takes this Lv0 path, with its 5.0 V supply, the AL~ADJBATT2
            ' command and txtAdjBatt2.
            txtREs = txtAdjBatt2
            cmd = "AL~ADJBATT2"

            ' 電源設定
            errCode = SetPowerSupply(5.0, 1000)
            If errCode <> 0 Then
                WriteText(txtREs, 2, "Power Supply Err : " & CStr(errCode), "")
                Return 1
            End If
        End If

        '------------------------------------------------------------------------------
        ' 調整
        WriteText(txtREs, 3, "Adjusting", "調整中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData(cmd, 1000) <> "OK" Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 2
        End If

        ' SIO受信(データ数値取得)
        strVal = sio.SioSendData("AL~ADJGET", 1000)
        ' The reading is requested right after the adjust command, with no pause as in the VOX
        ' routines. A reply that is not exactly four characters returns 4.
        If Len(strVal) <> 4 Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' strVal is reused to hold the decoded decimal text, for example "0384" becomes "900", and
        ' the comparisons below work on that number.
        strVal = Val("&H" & (strVal))

        '------------------------------------------------------------------------------
        ' 判定
        If intType = 1 Then
            ' Lv1 passes for 800..950 inclusive, so the 900 above passes; failure returns 7.
            If strVal < 800 OrElse 950 < strVal Then
                WriteText(txtREs, 2, strVal, strVal)
                Return 7
            End If
        Else
            ' Lv0 passes from 500 up to but not including 600, a half-open range unlike the
            ' others. Failure returns 8, which tells it apart from Lv1's code 7.
            If strVal < 500 OrElse 600 <= strVal Then
                WriteText(txtREs, 2, strVal, strVal)
                Return 8
            End If
        End If

        WriteText(txtREs, 1, strVal, strVal)
        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		VOX調整処理
    '	[引数]		なし
    '	[戻値]		 0						：	正常終了
    '				 1						： SIO送信エラー
    '				 4						：	SIO受信タイムアウト
    '				 7						：	調整値NG
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function AdjVoxProc() As Integer

        Dim strVal As String
        Dim txtREs As TextBox

        '------------------------------------------------------------------------------
        ' ジャッジレベル
        txtREs = txtAdjVox


        '------------------------------------------------------------------------------
        ' 調整
        WriteText(txtREs, 3, "Adjusting", "調整中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData("AL~ADJVOX", 1000) <> "OK" Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        ' A one-second pause separates the adjust command from the read-back.
        Wait(1000)

        ' SIO受信(データ数値取得)
        strVal = sio.SioSendData("AL~ADJGET", 1000)
        If Len(strVal) <> 4 Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' For example, "01E0" decodes to 480, inside the inclusive 450..510 window checked next.
        strVal = Val("&H" & (strVal))

        '------------------------------------------------------------------------------
        ' 判定
        If strVal < 450 OrElse 510 < strVal Then
            WriteText(txtREs, 2, strVal, strVal)
            Return 7
        End If

        WriteText(txtREs, 1, strVal, strVal)
        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		BtwVOX調整処理
    '	[引数]		なし
    '	[戻値]		 0						：	正常終了
    '				 1						： SIO送信エラー
    '				 4						：	SIO受信タイムアウト
    '				 7						：	調整値NG
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function AdjBtwVoxProc() As Integer

        Dim strVal As String
        Dim txtREs As TextBox

        '------------------------------------------------------------------------------
        ' ジャッジレベル
        txtREs = txtAdjBtwVox

        '------------------------------------------------------------------------------
        ' 調整
        WriteText(txtREs, 3, "Adjusting", "調整中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData("AL~ADJBTWVOX", 1000) <> "OK" Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        ' The sequence is the same as in AdjVoxProc, with its own command, box and limits.
        Wait(1000)

        ' SIO受信(データ数値取得)
        strVal = sio.SioSendData("AL~ADJGET", 1000)
        If Len(strVal) <> 4 Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 4
        End If
        ' For example, "07D0" decodes to 2000, within the inclusive 1500..2500 window; code 7
        ' marks a reading outside it.
        strVal = Val("&H" & (strVal))

        '------------------------------------------------------------------------------
        ' 判定
        If strVal < 1500 OrElse 2500 < strVal Then
            WriteText(txtREs, 2, strVal, strVal)
            Return 7
        End If

        WriteText(txtREs, 1, strVal, strVal)
        Return 0


    End Function

    '------------------------------------------------------------------------------
    '	[機能]		受信感度調整処理
    '	[引数]		SG_Lv		    ： SG送信レベル
    '				txtbox			： teBOX
    '	[戻値]		 0					：	正常終了
    '				 1					： SIOタイムアウト(transceiver)
    '				 3					：	RF014切替え失敗
    '				 4					：	SIO受信タイムアウト
    '				 5					：	RF014切替え失敗
    '				 6					：	デバイス異常
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function AdjSensProc(SG_Lv As Double, txtBox As TextBox) As Integer


        '------------------------------------------------------------------------------
        ' 調整開始

        WriteText(txtBox, 3, "Adjusting", "調整中")
        ' The command is chosen by comparing the passed box's Name with known boxes. txtAdjSens
        ' gets AL~ADJSENS, the three txtAdj26Sense1 boxes get AL~ADJSENS1 and the three Sense2
        ' boxes get AL~ADJSENS2. A box matching none sends no command and goes straight to the
        ' RF014 step.
        If txtBox.Name = txtAdjSens.Name Then

            ' SG Data送信(コマンド送信)
            If sio.SioSendData("AL~ADJSENS", 1000) <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If

        ElseIf txtBox.Name = txtAdj26Sense1_255.Name OrElse
                txtBox.Name = txtAdj26Sense1_265.Name OrElse
                txtBox.Name = txtAdj26Sense1_275.Name Then

            ' SG Data送信(コマンド送信)
            If sio.SioSendData("AL~ADJSENS1", 1000) <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If

        ElseIf txtBox.Name = txtAdj26Sense2_255.Name OrElse
                txtBox.Name = txtAdj26Sense2_265.Name OrElse
                txtBox.Name = txtAdj26Sense2_275.Name Then

            ' SG Data送信(コマンド送信)
            If sio.SioSendData("AL~ADJSENS2", 1000) <> "OK" Then
                WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
                Return 1
            End If
        End If
        ' RF014切替
        If RF014SetRfCombo(SG_Lv, dblFreqAdjRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Cw) <> 0 Then
            WriteText(txtBox, 2, "RF014 Error", "RF014 Error")
            Return 3
        End If
        Wait(1000)

        ' After a one-second pause with the signal on, AL~ADJSENSRUN both runs the adjustment and
        ' returns its result, so its timeout is long: 20 s for DC46, BU60D and BU61D, and 90 s for
        ' every other model.
        If rdoModelDC46.Checked = True _
        OrElse rdoModelBU60D.Checked = True _
        OrElse rdoModelBU61D.Checked = True Then
            ' SIO受信(データ数値取得)
            strRx = sio.SioSendData("AL~ADJSENSRUN", 20000)
        Else
            ' SIO受信(データ数値取得)
            strRx = sio.SioSendData("AL~ADJSENSRUN", 90000)
        End If

        ' strRx is the shared form field, not a local. The reply must be exactly four hex
        ' characters and is replaced by its decimal text, for example "0064" becomes "100". No
        ' limit check follows, so a reading that gets through the RF014 shutdown is shown with
        ' pass status.
        If Len(strRx) <> 4 Then
            WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
            ' RF014設定
            RF014SetMode(RF014Mode.TxTest)
            Return 4
        Else
            strRx = Val("&H" & (strRx))
        End If

        '------------------------------------------------------------------------------
        ' RF014 OFF
        If RF014SetRfCombo(SG_Lv, dblFreqAdjRx, RF014BbType.T98Fsk4ContPn9, RF014RfOutMode.Off) <> 0 Then
            ' As in AdjSQLSMTproc, the output is switched off and then TxTest is set. A failure at
            ' either step returns 5 or 6, and the reading is not written.
            WriteText(txtBox, 2, "RF014 Error", "RF014 Error")
            RF014SetMode(RF014Mode.TxTest)
            Return 5
        Else
            ' RF014設定
            If RF014SetMode(RF014Mode.TxTest) <> 0 Then
                WriteText(txtBox, 2, "RF014 Error", "RF014 Error")
                Return 6
            End If
        End If

        WriteText(txtBox, 1, strRx, strRx)
        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		TX
    '	[引数]		count	    ： 送信回数
    '	[戻値]		 0		    ： 正常終了
    '				 1		    ： SIO送信エラー
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function TXandWait(count As Integer) As Integer

        ' Sends AL~TX20 count times and waits one second after each send; a count of 0 returns 0
        ' at once without sending. The loop ends only when count reaches exactly zero, so count
        ' must be zero or positive. Any reply other than "OK" within 500 ms returns 1 and skips
        ' the remaining sends.
        While count <> 0
            If sio.SioSendData("AL~TX20", 500) <> "OK" Then
                Return 1
            End If
            Wait(1000)
            count -= 1
        End While

        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		温度検査処理
    '	[引数]		txtBox		：	textBox1 or Textbox2
    '	[戻値]		 0					： 正常終了
    '				 1					： SIO送信タイムアウト
    '				 6					：	基準値不足異常
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function TestTempProc(txtBox As TextBox) As Integer

        '------------------------------------------------------------------------------
        ' 検査開始

        WriteText(txtBox, 3, "Testing", "検査中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData("AL~TESTTEMP", 1000) <> "OK" Then
            WriteText(txtBox, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If
        ' A half-second pause comes before the temperature query.
        Wait(500)

        '------------------------------------------------------------------------------
        ' SIO受信(データ数値取得)
        strRx = sio.SioSendData("AL~TEMP", 1000)

        ' The reply is read as decimal here, not hex. Val takes the leading number, so "25" gives
        ' 25 and passes. Val yields 0 for a non-numeric reply, which then fails the inclusive
        ' 10..40 check with code 6.
        Dim temp = Val(strRx)
        If temp < 10 OrElse 40 < temp Then
            WriteText(txtBox, 2, strRx, strRx)
            Return 6
        End If

        WriteText(txtBox, 1, strRx, strRx)
        Return 0

    End Function

    '------------------------------------------------------------------------------
    '	[機能]		BATT検査処理
    '	[引数]		なし
    '	[戻値]		 0	            ：	正常終了
    '				 1	            ： SIO送信タイムアウト
    '				 2				： 電源設定エラー
    '				 6				： BATTレベル判定NG
    '	[備考]
    '------------------------------------------------------------------------------
    Private Function TestBattProc() As Integer

        ' The routine enters battery-test mode first, then steps the supply down through three
        ' voltages and expects a fixed level string after each: "03" at 7.2 V, "00" at 6.3 V and
        ' "<0" at 4.8 V.
        Dim txtREs = txtTestBatt
        WriteText(txtREs, 3, "Testing", "検査中")

        ' SIO送信(コマンド送信)
        If sio.SioSendData("AL~TESTBATT", 1000) <> "OK" Then
            WriteText(txtREs, 2, "Transceiver Error", "Transceiver Error")
            Return 1
        End If

        '------------------------------------------------------------------------------
        ' 電源設定
        Dim errCode = SetPowerSupply(7.2, 2000)
        ' A SetPowerSupply failure at 7.2 V returns 2 before any level is read.
        If errCode <> 0 Then
            WriteText(txtREs, 2, "Power Supply Err : " & CStr(errCode), "")
            Return 2
        End If
        ' Only this first step has a separate one-second Wait after setting the supply.
        Wait(1000)

        ' SIO受信
        strRx = sio.SioSendData("AL~BATT", 1000)
        ' Each comparison is an exact string match on the reply. Each failure returns 6 with a
        ' message naming the voltage and the expected level, and leaves the supply at the level
        ' last set.
        If strRx <> "03" Then
            WriteText(txtREs, 2, "7.2V Lv.3 Err", "")
            Return 6
        End If

        '------------------------------------------------------------------------------
        ' 電源設定
        SetPowerSupply(6.3, 5000)
        ' SIO受信
        strRx = sio.SioSendData("AL~BATT", 1000)
        If strRx <> "00" Then
            WriteText(txtREs, 2, "6.3V Lv.0 Err", "")
            Return 6
        End If

        ' 電源設定
        SetPowerSupply(4.8, 1000)
        ' SIO受信
        strRx = sio.SioSendData("AL~BATT", 1000)
        If strRx <> "<0" Then
            WriteText(txtREs, 2, "4.8V Sleep Err", "")
            Return 6
        End If

        ' A pass shows "OK" rather than a measured value, and the second text stays empty as in
        ' the other messages of this routine.
        WriteText(txtREs, 1, "OK", "")
        Return 0

    End Function


End Class
