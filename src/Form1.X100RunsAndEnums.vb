' Runs the factory adjust and test sequence for a DJ-X100 receiver by sending "AL~" commands over
' the serial helper `sio.SioSendData` (command, timeout in ms) and reading the replies. Both
' buttons check the four band frequency boxes, confirm the model name, read and apply OTP settings
' through getOTP/setOTP, and check a minimum firmware number. The adjust button then either sends
' AL~ADJFIN or hands over to RunX100testProc. RunX100testProc runs Find035 and X100TestProcMain on
' a worker task, bracketed by monitor-on and monitor-off commands. The outcome is judged from the
' text left in txtProgress and a REP code; StartTime holds the start time, and SetX100factButton
' disables the controls for the whole run.
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Enum TxRxTest As Integer
        Non = 0
        Tx = 1
        Rx = 2
        TR_Tx = 3
        TR_Rx = 4
        TxOnly = 11
        RxOnly = 12
    End Enum

    'TOKEN_PRIVILEGES 構造体
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    '指定したタイミングでの再起動を実現するための定数定義
    Public Enum ExitWindows As Integer    '指定したタイミングでの再起動を実現するための定数定義
        EWX_LOGOFF = &H0
        EWX_SHUTDOWN = &H1
        EWX_REBOOT = &H2
        EWX_POWEROFF = &H8
        EWX_RESTARTAPPS = &H40
        EWX_FORCE = &H4
        EWX_FORCEIFHUNG = &H10
    End Enum

    ''' <summary>
    ''' Result codes returned as Integer by RunX100testProc and X100TestProcMain; START is only the
    ''' starting value of BpProg before any step has run.
    ''' </summary>
    Public Enum REP As Integer ' test report
        OK = 0
        NON_035 = 1
        X100_NG = 2
        NG = 3
        ABORT = 4
        START = 5
        DATA_SAVE_NG = 6
    End Enum

    Public Enum SAVE_CSV As Integer ' Save result
        FROM_RIG = 0
        FROM_ME_ONLY_CHECKED = 1
        FROM_ME_ALL = 2
    End Enum


    Private Async Sub btnAdjustX100_Click(sender As Object, e As EventArgs) Handles btnAdjustX100.Click
        Dim strCmd As String
        Dim strRx As String
        Dim strVer As String
        Dim intVer As Integer
        Dim intRx As Integer

        ' The empty Then branch means the check passes only when all four boxes are non-empty; any
        ' gap shows the message and stops before anything is sent to the radio.
        If txtAdjFreqBand1.Text <> "" AndAlso txtAdjFreqBand2.Text <> "" AndAlso txtAdjFreqBand3.Text <> "" AndAlso txtAdjFreqBand4.Text <> "" Then
        Else
            MsgBox("周波数の欄が変")
            Exit Sub
        End If

        ' Val reads only the leading number, so "145abc" passes as 145; the 30–470 range is in
        ' MHz, because X100TestProcMain multiplies these values by 1,000,000.
        If Val(txtAdjFreqBand1.Text) >= 30 AndAlso Val(txtAdjFreqBand1.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Exit Sub
        End If

        If Val(txtAdjFreqBand2.Text) >= 30 AndAlso Val(txtAdjFreqBand2.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Exit Sub
        End If

        If Val(txtAdjFreqBand3.Text) >= 30 AndAlso Val(txtAdjFreqBand3.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Exit Sub
        End If

        If Val(txtAdjFreqBand4.Text) >= 30 AndAlso Val(txtAdjFreqBand4.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Exit Sub
        End If

        ' Controls stay disabled from here on, and every exit path below re-enables them before
        ' leaving.
        SetX100factButton(False)

        lblTestElapsedTime.Text = ""
        StartTime = Date.Now()  ' テスト開始時間
        '-----------------------------------
        '通信チェック
        strRx = sio.SioSendData("AL~WHO", 200)
        ' Only the first seven characters of the reply are compared, so any suffix after "DJ-X100"
        ' is accepted; an empty or short reply fails.
        If Mid(strRx, 1, 7) <> "DJ-X100" Then
            MsgBox("X100と通信できひん")
            SetX100factButton(True)
            Exit Sub
        End If

        'モデル名OKなん
        If sio.SioSendData("AL~DJ-X100", 200) <> "OK" Then
            If sio.SioSendData("AL~DJ-X100T", 200) <> "OK" Then
                If sio.SioSendData("AL~DJ-X100E", 200) <> "OK" Then
                    MsgBox("X100と通信できひん")
                    SetX100factButton(True)
                    Exit Sub
                End If
            End If
        End If

        'OTP書き込み済の項目のチェックを外す
        chkOTP2v2.Checked = False
        chkOTP2v3.Checked = False

        '末尾からOTP2をV3→V2の順番に読んでゆく
        getOTP()

        'チェックのついてるOTP2に合わせて
        '5MHZ[ALL ch],145MHz[ALL ch], 435MHz[ALL ch]の周波数順位ダイアルを設定
        '5MHZ[ALL ch],145MHz[ALL ch], 435MHz[ALL ch]のデフォルト送信モードを設定
        setOTP()

        strVer = sio.SioSendData("AL~VER", 200)
        ' Every non-digit is stripped and the remaining digits are joined; for example "0.00-173"
        ' becomes "000173", which gives 173.
        intVer = CInt(Val(Regex.Replace(strVer, "[^0-9]", "")))
        ' The adjust path needs 173 or higher, while the test path below accepts 168 or higher.
        If intVer >= 173 Then    'ver173でAL~ADJ FINに対応した
        Else
            MessageBox.Show("ver 0.00-173以上にして", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            SetX100factButton(True)
            Exit Sub
        End If


        txtRF035mode.Text = ""

        '-----------------------------------
        ' X100検査モードに移行

        If chkX100adjAndTest.Checked = True Then

            WriteText(txtProgress, 3, "検査モードに移行", "")

            ' Runs the full test right after adjusting; the returned REP code is not used here.
            intRx = Await RunX100testProc()
            SetX100factButton(True)

        Else

            ' The reply to AL~ADJFIN is not checked; elapsed seconds are rounded to whole numbers
            ' by "f0".
            strCmd = "AL~ADJFIN"
            strRx = sio.SioSendData(strCmd, 200)
            lblTestElapsedTime.Text = (Date.Now - StartTime).TotalSeconds.ToString("f0") & "秒"
            WriteText(txtProgress, 0, "調整終了", "")
            MessageBox.Show("調整終了",
            Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            SetX100factButton(True)
        End If

    End Sub

    Private Async Sub btnTestX100_Click(sender As Object, e As EventArgs) Handles btnTestX100.Click
        Dim intRx As Integer

        lblTestElapsedTime.Text = ""
        StartTime = Date.Now()  ' テスト開始時間

        SetX100factButton(False)    'クリック要素をを無効にする

        ' RunX100testProc does its own validation and returns without touching the buttons on most
        ' failures, so re-enabling them is left to this handler.
        intRx = Await RunX100testProc()     ' 検査処理

        SetX100factButton(True)     'クリック要素を有効にする

    End Sub

    Private Async Function RunX100testProc() As Task(Of Integer)

        Dim BpProg As Integer = REP.START
        Dim strVer As String
        Dim intRx As Integer
        Dim strCmd As String

        ' Same frequency checks as the adjust button, but failures return REP.NG instead of just
        ' exiting, so the caller can restore the buttons.
        If txtAdjFreqBand1.Text <> "" AndAlso txtAdjFreqBand2.Text <> "" AndAlso txtAdjFreqBand3.Text <> "" AndAlso txtAdjFreqBand4.Text <> "" Then
        Else
            MsgBox("周波数の欄が変")
            Return REP.NG
        End If

        If Val(txtAdjFreqBand1.Text) >= 30 AndAlso Val(txtAdjFreqBand1.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Return REP.NG
        End If

        If Val(txtAdjFreqBand2.Text) >= 30 AndAlso Val(txtAdjFreqBand2.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Return REP.NG
        End If

        If Val(txtAdjFreqBand3.Text) >= 30 AndAlso Val(txtAdjFreqBand3.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Return REP.NG
        End If

        If Val(txtAdjFreqBand4.Text) >= 30 AndAlso Val(txtAdjFreqBand4.Text) <= 470 Then
        Else
            MsgBox("周波数の欄が変")
            Return REP.NG
        End If

        '-----------------------------------
        '通信チェック
        strRx = sio.SioSendData("AL~WHO", 200)
        If Mid(strRx, 1, 7) <> "DJ-X100" Then
            MsgBox("X100と通信できひん")
            Return REP.X100_NG
        End If

        'モデル名OKなん
        If sio.SioSendData("AL~DJ-X100", 200) <> "OK" Then
            If sio.SioSendData("AL~DJ-X100T", 200) <> "OK" Then
                If sio.SioSendData("AL~DJ-X100E", 200) <> "OK" Then
                    MsgBox("X100と通信できひん")
                    SetX100factButton(True)
                    Return REP.X100_NG
                End If
            End If
        End If

        'OTP書き込み済の項目のチェックを外す
        chkOTP2v2.Checked = False
        chkOTP2v3.Checked = False

        '末尾からOTP2をV3→V2の順番に読んでゆく
        getOTP()

        'チェックのついてるOTP2に合わせて
        '5MHZ[ALL ch],145MHz[ALL ch], 435MHz[ALL ch]の周波数順位ダイアルを設定
        '5MHZ[ALL ch],145MHz[ALL ch], 435MHz[ALL ch]のデフォルト送信モードを設定
        setOTP()

        'AL~VERでスケッチバージョンを調べる
        'ver 0.00-168以上だったら正常
        '0700-075-168/RF035-L VER0.01
        strVer = sio.SioSendData("AL~VER", 200)
        intRx = CInt(Val(Regex.Replace(strVer, "[^0-9]", "")))
        ' Lower firmware floor (168) than the adjust path's 173.
        If intRx >= 168 Then
        Else
            MessageBox.Show("ver 0.00-168以上にして", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return REP.X100_NG
        End If

        ' Find035 and the test items run on the thread pool so the form stays responsive; the test
        ' and the AL~MONION/AL~MONIOF pair run only when Find035 returns REP.OK, otherwise BpProg
        ' keeps Find035's code.
        Await Task.Run(Async Function()
                           BpProg = Find035()
                           If BpProg = REP.OK Then
                               sio.SioSendData("AL~MONION", 200)
                               BpProg = Await X100TestProcMain()
                               sio.SioSendData("AL~MONIOF", 200)
                           End If
                       End Function)

        txtRF035mode.Text = ""

        '-----------------------------------
        '検査終了処理
        '-----------------------------------

        If txtProgress.Text <> "検査終了" Then
            WriteText(txtProgress, 2, "検査中断", "")
            MessageBox.Show("中断した", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If BpProg = REP.ABORT Then  ' OKボタンで検査終了となった場合
                MessageBox.Show("中断した", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf BpProg = REP.NON_035 Then
                WriteText(txtProgress, 2, "RF035が見つからん", "")
                MessageBox.Show("RF035が見つからん", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' With auto-save on, the result string is appended to AL~TESTSAVE with a 2000 ms
                ' timeout; an empty string or any reply other than "OK" returns DATA_SAVE_NG at
                ' once, which skips the elapsed time, the NG scan and AL~BEEPSTOP.
                If chkAutoSaveX100.Checked = True Then
                    strRx = UpdateResultStringX100()
                    If strRx <> "" Then
                        strCmd = "AL~TESTSAVE" & strRx
                        If sio.SioSendData(strCmd, 2000) <> "OK" Then
                            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                            Return REP.DATA_SAVE_NG
                        End If
                    Else
                        WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                        Return REP.DATA_SAVE_NG
                    End If
                End If

                lblTestElapsedTime.Text = (Date.Now - StartTime).TotalSeconds.ToString("f0") & "秒"

                WriteText(txtProgress, 1, "検査終了", "")

                ' 0= 検査項目番号
                ' start from 4

                For i As Integer = 4 To intX100testItemNumber - 1
                    If Regex.IsMatch(txtX100test(i).Text, "\[NG\]") Then
                        If chkX100test(i).Checked = True Then
                            WriteText(txtProgress, 2, "検査終了(NGあり)", "")
                            Exit For
                        End If
                    End If
                Next

                If chkAlertBeepAfterFactTest.Checked = True Then
                    sio.SioSendData("AL~BEEPBELLINF", 200)
                End If


                MessageBox.Show("検査終了",
                Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Sent on every path that reaches here, including the interrupted and not-found cases.
        sio.SioSendData("AL~BEEPSTOP", 200)

        Return BpProg

    End Function

    '---------------------------------------------
    ' X100の検査をする
    '
    Private Async Function X100TestProcMain() As Task(Of Integer)
        ' Converts the four MHz entries to Hz by index 0–3; for example "145.5" becomes 145500000.
        Dim band() As Long = {CLng(Val(txtAdjFreqBand1.Text) * 1000000.0), CLng(Val(txtAdjFreqBand2.Text) * 1000000.0), CLng(Val(txtAdjFreqBand3.Text) * 1000000.0), CLng(Val(txtAdjFreqBand4.Text) * 1000000.0)}
        Dim m As Match

        ' Runs the checked items whose radio mode the code names (FM/NFM/AM sense, T98/QPSK BER at
        ' the four band frequencies); abort is checked after each item.
        For i As Integer = 0 To intX100testItemNumber - 1
            If chkX100test(i).Checked Then
                WriteText(txtProgress, 3, X100testItems(i), "")
                ' For "nfmBand2Sense", group 1 is "nfm" and group 2 is "2", which selects band(1);
                ' for "berQPSKband4", group 3 is "QPSK" and group 4 is "4", which selects band(3).
                ' A name matching neither pattern leaves the groups empty, so no branch runs.
                m = Regex.Match(X100testItems(i), "^(fm|nfm|am)Band(\d)Sense$|^ber(T98|QPSK)band(\d)$")
                If m.Groups(1).Value = "fm" Then
                    ' FM and NFM differ only in the numeric argument (3500 against 1500) and the
                    ' mode command; every mode except QPSK takes its level from txtSGlvFSK.
                    X100SenseFMproc(txtX100test(i), band(CInt(m.Groups(2).Value) - 1), Val(txtSGlvFSK.Text), 3500, "AL~RXMODEFM")
                ElseIf m.Groups(1).Value = "nfm" Then
                    X100SenseFMproc(txtX100test(i), band(CInt(m.Groups(2).Value) - 1), Val(txtSGlvFSK.Text), 1500, "AL~RXMODENFM")
                ElseIf m.Groups(1).Value = "am" Then
                    SenseAMproc(band(CInt(m.Groups(2).Value) - 1), Val(txtSGlvFSK.Text), txtX100test(i), "AL~RXMODEAM", 1)
                ElseIf m.Groups(3).Value = "T98" Then
                    X100testBERproc(txtX100test(i), band(CInt(m.Groups(4).Value) - 1), Val(txtSGlvFSK.Text), 98, "AL~RXMODET98")
                ElseIf m.Groups(3).Value = "QPSK" Then
                    X100testBERproc(txtX100test(i), band(CInt(m.Groups(4).Value) - 1), Val(txtSGlvQPSK.Text), 61, "AL~RXMODET614")
                End If
                ' An abort is seen only through btnX100factAbort being disabled, and only after
                ' the current item finishes.
                If Not btnX100factAbort.Enabled Then Return REP.ABORT
            End If
        Next

        ' RunX100testProc looks for this exact text to decide that the run completed.
        WriteText(txtProgress, 1, "検査終了", "")
        Return REP.OK
    End Function

    Private Async Sub btnDebugX100_Click(sender As Object, e As EventArgs) Handles btnDebugX100.Click

    End Sub

End Class
