Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls SetControl(False) switched off, so SetControl(True) gives back only those and
    ''' leaves every other Enabled state as it was.
    ''' </summary>
    Private arLockedControl As New List(Of Control)
    ''' <summary>
    ''' The frequency last set on the RF007 by SetRfUnitFreq, without its offset.
    ''' </summary>
    Private dblRf007Freq As Double
    ''' <summary>
    ''' Filled by RF007Sdk.Open in RF007Connect and passed to every later SDK call and to
    ''' RF007Sdk.Close. It is never reset here. RF007Connect decides whether the device is open from
    ''' txtRF007serial, not from this handle, so the two must change together.
    ''' </summary>
    Private rf007Handle As IntPtr

    ''' <summary>
    ''' Blocks a second job from starting while a serial sequence pumps messages. Buttons, check
    ''' boxes, radio buttons, combos, lists and the command and sound boxes are switched off; text,
    ''' labels and progress bars stay as they are, and so do the stop buttons whose Enabled state
    ''' is the abort flag of a running job.
    ''' </summary>
    Private Sub SetControl(enable As Boolean)
        ' Re-enables only the controls listed in arLockedControl, then empties the list so the
        ' next lock starts fresh. A second SetControl(False) without a True in between finds the
        ' first batch already disabled, so it does not list them twice.
        If enable Then
            ' Controls that were already disabled before the lock were never listed, so they stay
            ' disabled here.
            For Each c As Control In arLockedControl
                c.Enabled = True
            Next
            ' After the list is cleared, a second SetControl(True) does nothing until the controls
            ' are locked again.
            arLockedControl.Clear()
        Else
            ' Starts at the form's top-level collection. LockControls goes down through the
            ' containers it recognises.
            LockControls(Controls)
        End If
    End Sub

    ''' <summary>
    ''' Goes down recursively through TabControl, GroupBox and Panel. TabPage, FlowLayoutPanel and
    ''' TableLayoutPanel derive from Panel, so they are walked as well. Other containers, such as a
    ''' SplitContainer or a UserControl, are not entered, and nothing inside them is locked.
    ''' </summary>
    Private Sub LockControls(ctrls As Control.ControlCollection)
        For Each c As Control In ctrls
            ' The container itself is never disabled, only its children. Disabling a container
            ' would also grey out text and labels that must stay readable.
            If TypeOf c Is TabControl OrElse TypeOf c Is GroupBox OrElse TypeOf c Is Panel Then
                ' The stop-button branch is empty on purpose. Those five buttons are neither
                ' disabled nor listed, so the operator can still abort a running job.
                LockControls(c.Controls)
            ElseIf c Is btnStop OrElse c Is btnStopTest OrElse c Is btnSenseAbort OrElse c Is btnX100factAbort OrElse c Is btnBattTestStop Then
            ElseIf TypeOf c Is ButtonBase OrElse TypeOf c Is ComboBox OrElse TypeOf c Is ListBox OrElse
                    Array.IndexOf(txtCommand, c) >= 0 OrElse Array.IndexOf(txtSound, c) >= 0 Then
                ' Control.Enabled also reads False when a parent is disabled. Such children are
                ' skipped and not listed, so SetControl(True) leaves them to their parent.
                If c.Enabled Then
                    ' Only controls that were enabled at lock time get added. This keeps the
                    ' unlock exact: nothing that was off before comes back on.
                    c.Enabled = False
                    arLockedControl.Add(c)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns "" when the dialog is cancelled.
    ''' </summary>
    Private Function SelectOpenFile(filter As String) As String
        ' The dialog is used once per call, and only its FileName is read afterwards.
        Dim ofd As New OpenFileDialog()
        Dim result As String = ""

        ' A null or empty filter leaves the dialog's default filter in place.
        If Not String.IsNullOrEmpty(filter) Then
            ofd.Filter = filter
        End If
        ofd.FilterIndex = 0
        ofd.RestoreDirectory = True
        ' With both checks on, the dialog only returns a path to an existing file, so callers can
        ' read it without testing for existence first.
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True

        ' Only OK gives a path. Cancel or closing the dialog returns the empty result set above.
        If (ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            result = ofd.FileName
        End If
        Return result
    End Function

    ''' <summary>
    ''' Writes the command boxes as cmd00:text ... lines to cmd_bank_N.ini, Shift_JIS, the form
    ''' LoadIniFile reads back.
    ''' </summary>
    Private Sub SaveCmdFile(ByVal bank As Integer)
        ' The same Shift_JIS encoding as the CSV export, so Japanese command text survives the
        ' round trip.
        Dim enc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim strBuf As String = ""

        ' One line per txtCommand box, in array order. The index becomes the two-digit key: box 0
        ' gives "cmd00:", box 7 gives "cmd07:", and box 100 or more would give three digits.
        For i = 0 To txtCommand.Length - 1
            ' The text is written as it stands. A line break typed inside a box would carry on
            ' into the next line of the file.
            strBuf &= "cmd" & Format(i, "00") & ":" & txtCommand(i).Text & vbCrLf
        Next
        ' A relative path, so the file lands in the process's current directory. WriteAllText
        ' replaces any earlier content; bank 2 gives cmd_bank_2.ini.
        File.WriteAllText("cmd_bank_" & bank & ".ini", strBuf, enc)
    End Sub

    ''' <summary>
    ''' Returns the hex address a linker map file gives for symbol (also found with the C prefix
    ''' "_"), taken from the symbol's line or the line after it; "" when it is not found or the
    ''' file cannot be read.
    ''' </summary>
    Private Function ReadVariable(ByVal mapFile As String, ByVal symbol As String) As String
        ' lines holds the whole map file; words holds the tokens of the line being looked at.
        Dim lines() As String
        Dim words() As String

        Try
            ' Any read failure, such as a missing file or a locked one, is swallowed and turned
            ' into "".
            lines = File.ReadAllLines(mapFile)
        Catch
            Return ""
        End Try

        ' A linear scan that stops at the first line whose first token names the symbol. A later
        ' duplicate is never seen.
        For i = 0 To lines.Length - 1
            ' Runs of spaces and tabs count as one separator, so column alignment in the map does
            ' not matter.
            words = lines(i).Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            ' The match is exact and case-sensitive. For symbol "main", the first token must be
            ' "main" or "_main".
            If words.Length > 0 AndAlso (words(0) = symbol OrElse words(0) = "_" & symbol) Then
                ' The address on the same line is preferred: "_main 0000A400 ..." returns
                ' "0000A400". The test only checks hex digits, so any token made of 0-9 and A-F is
                ' accepted.
                If words.Length > 1 AndAlso Regex.IsMatch(words(1), "^[0-9A-Fa-f]+$") Then Return words(1)
                ' Covers maps that put a long symbol name alone on its line and the address at the
                ' start of the next line. On the last line there is no next line to read.
                If i + 1 < lines.Length Then
                    words = lines(i + 1).Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                    ' If neither line gives a hex token, the scan goes on with the following
                    ' lines, because a later line might name the symbol again.
                    If words.Length > 0 AndAlso Regex.IsMatch(words(0), "^[0-9A-Fa-f]+$") Then Return words(0)
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Handheld family: battery adjust and VOX take the rows that sensitivity and DEV 21.25 use on
    ''' the mobile family; the battery term adjust and the battery and current tests need the Texio
    ''' supply. No 26 V BER.
    ''' </summary>
    Private Sub PutControlS70()
        ' Visibility is what takes an item in or out of a run. Every adjust and test step checks
        ' Visible as well as Checked.
        chkAdjSens.Visible = False
        txtAdjSens.Visible = False
        chkAdjBatt1.Visible = True
        txtAdjBatt1.Visible = True
        ' Battery 2 follows chkTexio as it is when this runs. Changing chkTexio later does not
        ' change these items until this method runs again.
        chkAdjBatt2.Visible = chkTexio.Checked
        txtAdjBatt2.Visible = chkTexio.Checked
        chkAdjVox.Visible = True
        txtAdjVox.Visible = True
        chkAdjDev2.Visible = False
        txtAdjDev2.Visible = False

        ' The battery and current tests also depend on chkTexio being checked.
        chkTestBatt.Visible = chkTexio.Checked
        txtTestBatt.Visible = chkTexio.Checked
        chkTestCurrent.Visible = chkTexio.Checked
        txtTestCurrent.Visible = chkTexio.Checked
        ' Hidden here, so a 26 V BER tick left over from the mobile layout is ignored by the test
        ' run.
        chkTestBER26V.Visible = False
        txtTestBER26V.Visible = False
        chkTestDev2.Visible = False
        txtTestDev2.Visible = False
    End Sub

    ''' <summary>
    ''' Mobile family: sensitivity, DEV 21.25 and the 26 V BER; no battery or VOX items.
    ''' </summary>
    Private Sub PutControlM60()
        ' The exact mirror of PutControlS70. Every control either method touches gets an explicit
        ' value, so switching between families leaves no stale visibility.
        chkAdjSens.Visible = True
        txtAdjSens.Visible = True
        chkAdjBatt1.Visible = False
        txtAdjBatt1.Visible = False
        chkAdjBatt2.Visible = False
        txtAdjBatt2.Visible = False
        chkAdjVox.Visible = False
        txtAdjVox.Visible = False
        chkAdjDev2.Visible = True
        txtAdjDev2.Visible = True

        ' These are hidden even when chkTexio is checked. The mobile family never runs battery or
        ' current tests.
        chkTestBatt.Visible = False
        txtTestBatt.Visible = False
        chkTestCurrent.Visible = False
        txtTestCurrent.Visible = False
        chkTestBER26V.Visible = True
        txtTestBER26V.Visible = True
        chkTestDev2.Visible = True
        txtTestDev2.Visible = True
    End Sub

    ''' <summary>
    ''' Runs every selected and visible adjustment item on the channel of cmbCHadj, after the same
    ''' model check as the test run, then sends AL~ADJFIN.
    ''' </summary>
    Private Sub btnAdj_Click_sub(sender As System.Object, e As System.EventArgs)
        ' i holds each step's result (0 is success), j counts the closing retries, k indexes the
        ' power steps, and fail becomes 1 on the first NG.
        Dim i, j, k, fail, adj_type As Integer
        Dim buf As String
        Dim dblPowerTarget(2) As Double

        ' Reset at the start because it is only set back to False after the channel-61 step
        ' returns normally. A run that ended inside that step would otherwise leave it True.
        forceCH61 = False
        WriteText(txtProgress, 0, "", "")

        ' Bit 1 marks items that need the RF014; bit 2 the ones that do not.
        adj_type = 0
        ' Only items that are both visible and checked count. A ticked item hidden by the model
        ' layout sets no bit and does not run.
        If chkAdjFreq.Visible = True AndAlso chkAdjFreq.Checked = True Then adj_type = adj_type Or 1
        If chkAdjFreq2.Visible = True AndAlso chkAdjFreq2.Checked = True Then adj_type = adj_type Or 1
        For k = 0 To 2
            If chkAdjPow(k).Visible = True AndAlso chkAdjPow(k).Checked = True Then adj_type = adj_type Or 1
        Next
        If chkAdjDev.Visible = True AndAlso chkAdjDev.Checked = True Then adj_type = adj_type Or 1
        If chkAdjDev2.Visible = True AndAlso chkAdjDev2.Checked = True Then adj_type = adj_type Or 1
        If chkAdjDevBT.Visible = True AndAlso chkAdjDevBT.Checked = True Then adj_type = adj_type Or 1
        If chkAdjAGCstart.Visible = True AndAlso chkAdjAGCstart.Checked = True Then adj_type = adj_type Or 1
        If chkAdjAGCstop.Visible = True AndAlso chkAdjAGCstop.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSql1.Visible = True AndAlso chkAdjSql1.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSql9.Visible = True AndAlso chkAdjSql9.Checked = True Then adj_type = adj_type Or 1
        If chkAdjCS.Visible = True AndAlso chkAdjCS.Checked = True Then adj_type = adj_type Or 1
        If chkAdjCSopp.Visible = True AndAlso chkAdjCSopp.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSmt1.Visible = True AndAlso chkAdjSmt1.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSmt3.Visible = True AndAlso chkAdjSmt3.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSmt21.Visible = True AndAlso chkAdjSmt21.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSmt212.Visible = True AndAlso chkAdjSmt212.Checked = True Then adj_type = adj_type Or 1
        If chkAdjSens.Visible = True AndAlso chkAdjSens.Checked = True Then adj_type = adj_type Or 1
        If chkAdjBER.Visible = True AndAlso chkAdjBER.Checked = True Then adj_type = adj_type Or 1
        If chkAdjBERbt.Visible = True AndAlso chkAdjBERbt.Checked = True Then adj_type = adj_type Or 1
        ' Battery and VOX items set only bit 2. A run made only of these skips the RF014
        ' connection and the receive-mode check.
        If chkAdjBatt1.Visible = True AndAlso chkAdjBatt1.Checked = True Then adj_type = adj_type Or 2
        If chkAdjBatt2.Visible = True AndAlso chkAdjBatt2.Checked = True Then adj_type = adj_type Or 2
        If chkAdjVox.Visible = True AndAlso chkAdjVox.Checked = True Then adj_type = adj_type Or 2
        If chkAdjBtwVox.Visible = True AndAlso chkAdjBtwVox.Checked = True Then adj_type = adj_type Or 2

        ' Stops before any power or serial traffic, so an empty selection touches no equipment.
        If adj_type = 0 Then
            WriteText(txtProgress, 2, "Select Adjust Item(s)", "調整する項目が選択されていません")
            Exit Sub
        End If

        ' Every Exit Sub from here on passes through Finally, which clears the abort flag and
        ' releases the supply. The earlier empty-selection exit does neither, because nothing was
        ' started.
        Try
        ' CDbl raises an exception on text that is not a number. Finally still releases the supply
        ' before the exception leaves the method.
        SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
        ' From here on, the Enabled state of btnStop is the run's abort flag.
        btnStop.Enabled = True

        strModel = sio.SioSendData("AL~WHO", 200)
        ' The same reply and model button pairs as the test run.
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
            (Regex.IsMatch(strModel, "^XEGSCRT[ E]$") AndAlso rdoModelGSCRT.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?DPM60E?$") AndAlso rdoModelM60.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?DPM61E?$") AndAlso rdoModelM61.Checked) OrElse _
            (strModel = "DRDPM62W" AndAlso rdoModelM62.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?DPM8[01]E?$") AndAlso rdoModelM80.Checked) OrElse _
            (strModel = "DRDPM82W" AndAlso rdoModelM80.Checked) OrElse _
            (Mid(strModel, 1, 6) = "XEDC15" AndAlso rdoModelDC15.Checked) OrElse _
            (Mid(strModel, 1, 6) = "XEDC46" AndAlso rdoModelDC46.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?BU60DE?$") AndAlso rdoModelBU60D.Checked) OrElse _
            (Regex.IsMatch(strModel, "^DR-?BU61DE?$") AndAlso rdoModelBU61D.Checked) Then
        Else
            ' With rdoModelGen checked, any reply passes. Otherwise the reply must fit the pattern
            ' paired with the checked button. "DJ-DPS70E" passes only with rdoModelS70, "XEGSCRE "
            ' needs its trailing space, and DC15 and DC46 compare only the first six characters,
            ' so any ending passes.
            WriteText(txtProgress, 2, "Model NG", "無線機が不一致か判別できません")
            Exit Sub
        End If

        ' Targets in dBm from mW: 1 W, 2 W and the 5 W value, which the operator's 5W adj. box
        ' replaces when it is enabled and holds a value strictly between 4500 and 6000.
        dblPowerTarget(0) = 10 * Math.Log10(1000)
        ' 2000 mW gives about 33.01 dBm; 1000 mW above gives exactly 30.
        dblPowerTarget(1) = 10 * Math.Log10(2000)
        ' 5100 mW gives about 37.08 dBm. This is the default whenever the 5W adj. box is disabled
        ' or out of range.
        dblPowerTarget(2) = 10 * Math.Log10(5100)
        If txt5Wadj.Enabled = True Then
            ' Both ends are excluded: 4500 or 6000 keep the default, while 5000 gives about 36.99
            ' dBm.
            If Val(txt5Wadj.Text) > 4500 AndAlso Val(txt5Wadj.Text) < 6000 Then
                dblPowerTarget(2) = 10 * Math.Log10(Val(txt5Wadj.Text))
            End If
        End If

        ' The box text is added as typed, before Val rewrites it on the next line. The late-bound
        ' + turns the text into a number, so "2" gives -5 + 2 = -3. Text that is not a number
        ' raises an exception, and Finally still releases the supply.
        SG_ADJ_BER = SG_ADJ_BER_BASE_S70 + txtLossAdj.Text
        ' Val strips the box down to its leading number, so "3dB" becomes 3. Every sum after this
        ' adds a clean numeric string.
        txtLossAdj.Text = Val(txtLossAdj.Text)
        ' With loss 0 the sum is 67, which the cap below brings to 50. Only a loss of -17 or less
        ' leaves the sum at or under the cap, for example -20 gives 47.
        SG_ADJ_AGC_START = SG_ADJ_AGC_START_BASE + txtLossAdj.Text
        If SG_ADJ_AGC_START > 50 Then SG_ADJ_AGC_START = 50
        SG_ADJ_AGC_STOP = SG_ADJ_AGC_STOP_BASE + txtLossAdj.Text
        SG_ADJ_SQL1 = SG_ADJ_SQL1_BASE + txtLossAdj.Text
        SG_ADJ_SQL9 = SG_ADJ_SQL9_BASE_OTHER + txtLossAdj.Text
        SG_ADJ_CS = SG_ADJ_CS_BASE_OTHER + txtLossAdj.Text
        SG_ADJ_SMT1 = SG_ADJ_SMT1_BASE + txtLossAdj.Text
        SG_ADJ_SMT3 = SG_ADJ_SMT3_BASE + txtLossAdj.Text
        SG_ADJ_SMT2_1 = SG_ADJ_SMT2_1_BASE + txtLossAdj.Text
        SG_ADJ_SMT2_12 = SG_ADJ_SMT2_12_BASE + txtLossAdj.Text

        ' Item results only set fail. They never end the run; only aborts, setup failures and the
        ' closing step do that.
        fail = 0
        WriteText(txtProgress, 0, "Start Adjusting", "調整開始")

        ' The instrument connection is skipped when only bit-2 items are selected.
        If (adj_type And 1) Then
            If RF014Connect() = 0 Then
                btnCon.Enabled = False
                btnDis.Enabled = True
            Else
                WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
                Exit Sub
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The reply to AL~ADJALLDISP is not checked.
        sio.SioSendData("AL~ADJALLDISP", 200)
        ' The AL~EX? answer picks the channel command form. With cmbCHadj at index 4 the command
        ' is "AL~CHE05" or "AL~CH05". With no selection, index -1, both forms end in "00".
        If sio.SioSendData("AL~EX?", 200) = "OK" Then
            buf = "AL~CHE" + Format(cmbCHadj.SelectedIndex + 1, "00")
        Else
            buf = "AL~CH" + Format(cmbCHadj.SelectedIndex + 1, "00")
        End If
        ' A channel that is not confirmed ends the run, because every item after this depends on
        ' it.
        If sio.SioSendData(buf, 200) <> "OK" Then
            WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
            Exit Sub
        End If

        ' The second frequency item runs before the main one. DC15 radios use the FREQ2125 key,
        ' and all others use FREQR.
        If chkAdjFreq2.Visible = True AndAlso chkAdjFreq2.Checked = True Then
            If rdoModelDC15.Checked = True Then
                WriteText(txtProgress, 0, "Start sub freq. adjusting", "周波数2調整開始")
                i = AdjFreqProc("FREQ2125", 2)
            Else
                WriteText(txtProgress, 0, "Start RX freq. adjusting", "受信用周波数調整開始")
                i = AdjFreqProc("FREQR", 2)
            End If
            ' AL~RXW is sent with its reply ignored, and the run goes on to the next selected
            ' item.
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjFreq.Visible = True AndAlso chkAdjFreq.Checked = True Then
            WriteText(txtProgress, 0, "Start freq. adjusting", "周波数調整開始")
            i = AdjFreqProc("FREQ", 2)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The trim of each power step is searched over the whole byte, 00 to FF.
        For k = 2 To 0 Step -1
            ' Power steps run from index 2 down to 0. arIndex2Watt(k) only supplies the label text
            ' for the progress box.
            If chkAdjPow(k).Visible = True AndAlso chkAdjPow(k).Checked = True Then
                WriteText(txtProgress, 0, "Start TX power " & arIndex2Watt(k) & " adjusting", "パワー調整 " & arIndex2Watt(k) & " 開始")
                ' The two bounds 0 and 255 are passed where the ALT26 run passes its per-level
                ' values from intSMSP and intG3E.
                i = AdjPowProc(k, dblPowerTarget(k), 0, 255, txtAdjPow(k))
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

        ' No abort check follows this step. A stop pressed during DEV2125 is only seen after the
        ' DEV step has also run.
        If chkAdjDev2.Visible = True AndAlso chkAdjDev2.Checked = True Then
            WriteText(txtProgress, 0, "Start DEV(for 21.25) adjusting", "DEV(21.25MHz)調整開始")
            i = AdjDevProc("DEV2125")
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If

        ' The main DEV step always runs after DEV2125 when both are selected.
        If chkAdjDev.Visible = True AndAlso chkAdjDev.Checked = True Then
            WriteText(txtProgress, 0, "Start DEV adjusting", "DEV調整開始")
            i = AdjDevProc("DEV")
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' STJRT radios use the DEVCSR key, and all other models use DEVBT.
        If chkAdjDevBT.Visible = True AndAlso chkAdjDevBT.Checked = True Then
            If rdoModelSTJRT.Checked = True Then
                WriteText(txtProgress, 0, "Start DEV(for CSR) adjusting", "DEV(CSR)調整開始")
                i = AdjDevProc("DEVCSR")
            Else
                WriteText(txtProgress, 0, "Start DEV BT adjusting", "DEV BT調整開始")
                i = AdjDevProc("DEVBT")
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

        ' The receive items need the radio back in receive.
        If (adj_type And 1) Then
            ' A nonzero result ends the whole run, because every item after this one needs the
            ' radio receiving.
            If CheckRigPower(dblFreqAdjTx) <> 0 Then
                WriteText(txtProgress, 4, "Transceiver can't change RX mode", "無線機が受信に戻れないため中断しました")
                Exit Sub
            End If
        End If

        ' Uses the capped AGC start level, so it never goes above 50.
        If chkAdjAGCstart.Visible = True AndAlso chkAdjAGCstart.Checked = True Then
            WriteText(txtProgress, 0, "Start getting AGC on Lv.", "AGC on取込開始")
            i = AdjSQLSMTproc("AGCSTART", SG_ADJ_AGC_START)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The AGC stop level has no cap, so it follows the loss offset all the way.
        If chkAdjAGCstop.Visible = True AndAlso chkAdjAGCstop.Checked = True Then
            WriteText(txtProgress, 0, "Start getting AGC off Lv.", "AGC off取込開始")
            i = AdjSQLSMTproc("AGCSTOP", SG_ADJ_AGC_STOP)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSql1.Visible = True AndAlso chkAdjSql1.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SQL1 Lv.", "SQL1取込開始")
            i = AdjSQLSMTproc("SQL1", SG_ADJ_SQL1)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSql9.Visible = True AndAlso chkAdjSql9.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SQL9 Lv.", "SQL9取込開始")
            i = AdjSQLSMTproc("SQL9", SG_ADJ_SQL9)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjCS.Visible = True AndAlso chkAdjCS.Checked = True Then
            WriteText(txtProgress, 0, "Start getting CS Lv.", "CS取込開始")
            i = AdjSQLSMTproc("CS", SG_ADJ_CS)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' CS opp uses the same SG level as the CS item.
        If chkAdjCSopp.Visible = True AndAlso chkAdjCSopp.Checked = True Then
            WriteText(txtProgress, 0, "Start getting CS opp. Lv.", "CS opp取込開始")
            i = AdjSQLSMTproc("CSOPP", SG_ADJ_CS)
            If i <> 0 Then fail = 1

            ' S70 and S71 radios that answer OK to AL~EX? take CS opp again on channel 61, with
            ' forceCH61 held True only for that step; the operator's channel is then restored.
            If (rdoModelS70.Checked = True OrElse rdoModelS71.Checked = True) AndAlso sio.SioSendData("AL~EX?", 200) = "OK" Then
                ' Channel 61 is always set with the AL~CHE form, which this branch can use because
                ' AL~EX? has just answered OK.
                If sio.SioSendData("AL~CHE61", 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
                    Exit Sub
                End If

                ' forceCH61 is a shared field set only around this one call, so other CSOPP calls
                ' run with it False.
                forceCH61 = True
                WriteText(txtProgress, 0, "Start getting CS opp. Lv. (61ch)", "CS opp(61ch)取込開始")
                i = AdjSQLSMTproc("CSOPP", SG_ADJ_CS)
                If i <> 0 Then fail = 1
                forceCH61 = False

                ' The AL~CHE form here matches how the channel was first set, since this branch
                ' only runs when AL~EX? answered OK.
                buf = "AL~CHE" + Format(cmbCHadj.SelectedIndex + 1, "00")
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

        If chkAdjSmt1.Visible = True AndAlso chkAdjSmt1.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SMT1 Lv.", "SMT1取込開始")
            i = AdjSQLSMTproc("SMT1", SG_ADJ_SMT1)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSmt3.Visible = True AndAlso chkAdjSmt3.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SMT3 Lv.", "SMT3取込開始")
            i = AdjSQLSMTproc("SMT3", SG_ADJ_SMT3)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSmt21.Visible = True AndAlso chkAdjSmt21.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SMT2-1 Lv.", "SMT2-1取込開始")
            i = AdjSQLSMTproc("SMT21", SG_ADJ_SMT2_1)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSmt212.Visible = True AndAlso chkAdjSmt212.Checked = True Then
            WriteText(txtProgress, 0, "Start getting SMT2-12 Lv.", "SMT2-12取込開始")
            i = AdjSQLSMTproc("SMT212", SG_ADJ_SMT2_12)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjSens.Visible = True AndAlso chkAdjSens.Checked = True Then
            WriteText(txtProgress, 0, "Start RX sense adjusting", "受信感度調整開始")
            ' Passes -5, the same first argument the ALT26 sensitivity steps use.
            i = AdjSensProc(-5, txtAdjSens)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjBER.Visible = True AndAlso chkAdjBER.Checked = True Then
            WriteText(txtProgress, 0, "Start BER", "BER測定開始")
            ' Both BER items use SG_ADJ_BER, the sum made from the raw box text before Val.
            i = TestBERproc(SG_ADJ_BER, txtAdjBER, dblFreqAdjRx)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjBERbt.Visible = True AndAlso chkAdjBERbt.Checked = True Then
            WriteText(txtProgress, 0, "Start BER(BT ON)", "BER(BT ON)測定開始")
            ' Differs from the plain BER item only in the result box it writes.
            i = TestBERproc(SG_ADJ_BER, txtAdjBERbt, dblFreqAdjRx)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The battery steps change the supply voltage; it goes back to txtTexioInit afterwards.
        If chkAdjBatt1.Visible = True AndAlso chkAdjBatt1.Checked = True Then
            WriteText(txtProgress, 0, "Start Battery Lv1 adjusting", "電池Lv1調整開始")
            ' Battery step 1 is labelled Lv1 and step 2 is labelled Lv0 in the progress text.
            i = AdjBattProc(1)
            If i <> 0 Then fail = 1
            ' The supply is reset even when the step fails, so the steps after it run at the
            ' normal voltage.
            SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjBatt2.Visible = True AndAlso chkAdjBatt2.Checked = True Then
            WriteText(txtProgress, 0, "Start Battery Lv0 adjusting", "電池Lv0調整開始")
            i = AdjBattProc(2)
            If i <> 0 Then fail = 1
            ' The same reset as after the Lv1 step.
            SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjVox.Visible = True AndAlso chkAdjVox.Checked = True Then
            WriteText(txtProgress, 0, "Start VOX adjusting", "VOX調整開始")
            ' VOX steps run last, after all RF work.
            i = AdjVoxProc()
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkAdjBtwVox.Visible = True AndAlso chkAdjBtwVox.Checked = True Then
            WriteText(txtProgress, 0, "Start BTW VOX adjusting", "BTW VOX調整開始")
            i = AdjBtwVoxProc()
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        'クロージング
        j = 3
        ' Up to three tries. j counts down only after a miss, so leaving on OK keeps j at 3, 2 or
        ' 1. A total failure costs three reply waits and three 1000 ms pauses, about 6 s.
        While j <> 0
            strRx = sio.SioSendData("AL~ADJFIN", 1000)
            If strRx = "OK" Then Exit While
            WriteText(txtProgress, 3, "Closing process : " + CStr(j), "終了処理中" + CStr(j))
            Wait(1000)
            j -= 1
        End While
        ' j reaches 0 only when all three tries missed. The NG verdict then replaces the item
        ' verdict below.
        If j = 0 Then
            WriteText(txtProgress, 2, "Closing process NG", "終了処理NG")
            Exit Sub
        End If

        ' btnAdj_Click reads these two texts to decide on the test that may follow.
        If fail = 0 Then
            WriteText(txtProgress, 1, "Success adjusting", "調整が終了しました")
        Else
            WriteText(txtProgress, 2, "Finish adjusting(include NG)", "調整が終了しました(NG項目あり)")
        End If
        Finally
            ' Runs on every exit after the Try, including aborts and exceptions. The stop button
            ' is disabled again and the supply is released.
            btnStop.Enabled = False
            ReleasePowerSupply()
        End Try
    End Sub

    ''' <summary>
    ''' The ALT26 test run: every selected and visible item of the 26 test group, on the ordinary
    ''' frequency or on the 25.5/26.5/27.5 channels for the power and BER items.
    ''' </summary>
    Private Sub btnTest26_Click_sub(sender As System.Object, e As System.EventArgs)
        ' ch indexes the three channels, k the power level, i holds each step's result and fail
        ' records any NG.
        Dim i, j, k, ch, fail, test_type As Integer
        Dim buf As String
        Dim dblPowerLo(2), dblPowerHi(2) As Double
        ' Row ch pairs with txtFreq(ch) and chkBer(ch). Column k pairs with dblPowerLo(k),
        ' dblPowerHi(k) and arIndex2Watt(k).
        Dim chkPow(,) As CheckBox = {{chkTest26Lpow255, chkTest26Mpow255, chkTest26Hpow255},
                                     {chkTest26Lpow265, chkTest26Mpow265, chkTest26Hpow265},
                                     {chkTest26Lpow275, chkTest26Mpow275, chkTest26Hpow275}}
        Dim txtPow(,) As TextBox = {{txtTest26Lpow255, txtTest26Mpow255, txtTest26Hpow255},
                                    {txtTest26Lpow265, txtTest26Mpow265, txtTest26Hpow265},
                                    {txtTest26Lpow275, txtTest26Mpow275, txtTest26Hpow275}}
        Dim chkBer() As CheckBox = {chkTest26BER255, chkTest26BER265, chkTest26BER275}
        Dim txtBer() As TextBox = {txtTest26BER255, txtTest26BER265, txtTest26BER275}
        Dim txtFreq() As TextBox = {txtTest26Freq255, txtTest26Freq265, txtTest26Freq275}
        ' ACPR and harmonics boxes are indexed by power level in their own loops. The selection
        ' scan below reaches them through ch, which sets the same bit because both indexes run 0
        ' to 2.
        Dim chkAcpr() As CheckBox = {chkTest26AcprL, chkTest26AcprM, chkTest26AcprH}
        Dim chkHarm() As CheckBox = {chkTest26HarmL, chkTest26HarmM, chkTest26HarmH}

        WriteText(txtProgress, 0, "", "")

        ' Bit 1 marks items that need the RF014, bit 2 the others.
        test_type = 0
        ' Temperature and RS232C set only bit 2. A run made only of these skips the RF014
        ' connection and the receive-mode check.
        If chkTest26Temp.Visible = True AndAlso chkTest26Temp.Checked = True Then test_type = test_type Or 2
        If chkTest26rs232c.Visible = True AndAlso chkTest26rs232c.Checked = True Then test_type = test_type Or 2
        If chkTest26Freq260.Visible = True AndAlso chkTest26Freq260.Checked = True Then test_type = test_type Or 1
        If chkTest26Freq192.Visible = True AndAlso chkTest26Freq192.Checked = True Then test_type = test_type Or 1
        If chkTest26dev260.Visible = True AndAlso chkTest26dev260.Checked = True Then test_type = test_type Or 1
        If chkTest26dev192.Visible = True AndAlso chkTest26dev192.Checked = True Then test_type = test_type Or 1
        If chkTest26FskError260.Visible = True AndAlso chkTest26FskError260.Checked = True Then test_type = test_type Or 1
        If chkTest26FskError192.Visible = True AndAlso chkTest26FskError192.Checked = True Then test_type = test_type Or 1
        If chkTest26sql.Visible = True AndAlso chkTest26sql.Checked = True Then test_type = test_type Or 1
        If chkTest26smt.Visible = True AndAlso chkTest26smt.Checked = True Then test_type = test_type Or 1
        If chkTest26smt2.Visible = True AndAlso chkTest26smt2.Checked = True Then test_type = test_type Or 1
        If chkTest26CS.Visible = True AndAlso chkTest26CS.Checked = True Then test_type = test_type Or 1
        If chkTest26_1KHz.Visible = True AndAlso chkTest26_1KHz.Checked = True Then test_type = test_type Or 1
        If chkTest26obw.Visible = True AndAlso chkTest26obw.Checked = True Then test_type = test_type Or 1
        For ch = 0 To 2
            If chkBer(ch).Visible = True AndAlso chkBer(ch).Checked = True Then test_type = test_type Or 1
            For k = 0 To 2
                If chkPow(ch, k).Visible = True AndAlso chkPow(ch, k).Checked = True Then test_type = test_type Or 1
            Next
            If chkAcpr(ch).Visible = True AndAlso chkAcpr(ch).Checked = True Then test_type = test_type Or 1
            If chkHarm(ch).Visible = True AndAlso chkHarm(ch).Checked = True Then test_type = test_type Or 1
        Next

        ' Returns before power is applied, so an empty selection touches no equipment.
        If test_type = 0 Then
            WriteText(txtProgress, 2, "Select Test Item(s)", "テストする項目が選択されていません")
            Exit Sub
        End If

        Try
        ' CDbl raises an exception on text that is not a number, and Finally still releases the
        ' supply.
        SetPowerSupply(CDbl(txtTexioInit.Text), 1000)
        btnStop.Enabled = True

        strModel = sio.SioSendData("AL~WHO", 200)
        ' The same model check as the ALT26 adjust run: "XEALT26", optionally followed by one
        ' space.
        If Regex.IsMatch(strModel, "^XEALT26 ?$") = False Then
            WriteText(txtProgress, 2, "Model NG", "無線機が不一致か判別できません")
            Exit Sub
        End If

        ' Power windows around 1 W, 5 W and 10 W (index as arIndex2Watt), -10 % to +10 %.
        dblPowerLo(0) = 10 * Math.Log10(900)
        ' Window for index 0: 900 to 1100 mW, about 29.54 to 30.41 dBm.
        dblPowerHi(0) = 10 * Math.Log10(1100)
        dblPowerLo(1) = 10 * Math.Log10(4500)
        ' Window for index 1: 4500 to 5500 mW, about 36.53 to 37.40 dBm.
        dblPowerHi(1) = 10 * Math.Log10(5500)
        dblPowerLo(2) = 10 * Math.Log10(9000)
        ' Window for index 2: 9000 to 11000 mW, about 39.54 to 40.41 dBm.
        dblPowerHi(2) = 10 * Math.Log10(11000)

        ' These four sums use the raw box text, before Val rewrites the box below. The late-bound
        ' + turns the text into a number, and text that is not a number raises an exception.
        SG_TEST_BER = SG_TEST_BER_BASE_S70 + txtLossTest.Text
        SG_TEST_SMT_ON = SG_TEST_SMT_ON_BASE_S70 + txtLossTest.Text
        SG_TEST_SMT2_ON = SG_TEST_SMT2_ON_BASE_S70 + txtLossTest.Text
        SG_TEST_CS = SG_TEST_CS_BASE + txtLossTest.Text
        txtLossTest.Text = Val(txtLossTest.Text)
        ' These three sums come after Val, so "3dB" in the box counts as 3 here.
        SG_TEST_SQL5 = SG_TEST_SQL5_BASE + txtLossTest.Text
        SG_TEST_SMT_OFF = SG_TEST_SMT_OFF_BASE + txtLossTest.Text
        SG_TEST_SMT2_OFF = SG_TEST_SMT2_OFF_BASE + txtLossTest.Text

        fail = 0
        WriteText(txtProgress, 0, "Start Testing", "検査開始")

        ' Only connects when some selected item needs the RF014.
        If (test_type And 1) Then
            If RF014Connect() = 0 Then
                btnCon.Enabled = False
                btnDis.Enabled = True
            Else
                WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
                Exit Sub
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' The ordinary frequency, in MHz in the box and Hz on the radio.
        dblFreqTestRx = Val(txtTest26FreqOrdinary.Text) * 1000000
        ' Receive and transmit use the same frequency on this radio; AL~FREQ takes only one value.
        dblFreqTestTx = dblFreqTestRx
        If sio.SioSendData("AL~FREQ" & dblFreqTestRx, 200) <> "OK" Then
            WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
            Exit Sub
        End If

        If chkTest26Temp.Visible = True AndAlso chkTest26Temp.Checked = True Then
            WriteText(txtProgress, 0, "Start Temp. test", "温度センサ検査開始")
            ' The temperature test runs first, on the ordinary frequency, and writes its own
            ' result box.
            i = TestTempProc(txtTest26Temp)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26Freq260.Visible = True AndAlso chkTest26Freq260.Checked = True Then
            WriteText(txtProgress, 0, "Start freq. test", "周波数26.0M検査開始")
            ' Both frequency items pass 2 as the second argument, like the adjust run.
            i = TestFreqProc("FREQ260", 2)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26Freq192.Visible = True AndAlso chkTest26Freq192.Checked = True Then
            WriteText(txtProgress, 0, "Start sub freq. test", "周波数19.2M検査開始")
            i = TestFreqProc("FREQ192", 2)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' Power on each channel, from index 2 down to 0.
        For ch = 0 To 2
            ' "25.5" in the box becomes 25500000, sent as "AL~FREQ25500000". Val reads only the
            ' leading number in the text.
            dblFreqTestRx = Val(txtFreq(ch).Text) * 1000000
            dblFreqTestTx = dblFreqTestRx
            ' A channel that cannot be set ends the run, even if earlier channels already passed.
            If sio.SioSendData("AL~FREQ" & dblFreqTestTx, 200) <> "OK" Then
                WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
                Exit Sub
            End If
            For k = 2 To 0 Step -1
                If chkPow(ch, k).Visible = True AndAlso chkPow(ch, k).Checked = True Then
                    WriteText(txtProgress, 0, "Start TX power " & arIndex2Watt(k) & " test", "パワー検査 " & arIndex2Watt(k) & " 開始")
                    ' The same window is passed twice, for both limit pairs TestPowProc takes.
                    i = TestPowProc(k, dblPowerLo(k), dblPowerHi(k), dblPowerLo(k), dblPowerHi(k), txtPow(ch, k))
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
        Next

        ' Back to the ordinary frequency, because the power loop left the radio on txtFreq(2).
        dblFreqTestRx = Val(txtTest26FreqOrdinary.Text) * 1000000
        dblFreqTestTx = dblFreqTestRx
        If sio.SioSendData("AL~FREQ" & dblFreqTestRx, 200) <> "OK" Then
            WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
            Exit Sub
        End If

        If chkTest26dev260.Visible = True AndAlso chkTest26dev260.Checked = True Then
            WriteText(txtProgress, 0, "Start DEV(26M) test", "DEV(26.0M)検査開始")
            ' The window is 1203 ± 24.06, which is ±2 %. Both DEV items use the same limits.
            i = TestDevProc("DEV260", 1178.94, 1227.06)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26dev192.Visible = True AndAlso chkTest26dev192.Checked = True Then
            WriteText(txtProgress, 0, "Start DEV(19.2M) test", "DEV(19.2M)検査開始")
            i = TestDevProc("DEV192", 1178.94, 1227.06)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26FskError260.Visible = True AndAlso chkTest26FskError260.Checked = True Then
            WriteText(txtProgress, 0, "Start FSK error(26M) test", "FSKエラー(26.0M)検査開始")
            ' Checking chkTest26FskError260 also ticks its four symbol boxes through the
            ' CheckedChanged handler.
            i = TestFskErrorProc("260")
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26FskError192.Visible = True AndAlso chkTest26FskError192.Checked = True Then
            WriteText(txtProgress, 0, "Start FSK error(19.2M) test", "FSKエラー(19.2M)検査開始")
            i = TestFskErrorProc("192")
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26obw.Visible = True AndAlso chkTest26obw.Checked = True Then
            WriteText(txtProgress, 0, "Start OBW test", "OBW検査開始")
            ' OBW is run on the ordinary frequency, with 5800 as its limit argument.
            i = TestObw(5800)
            If i <> 0 Then
                fail = 1
                sio.SioSendData("AL~RXW", 200)
            End If
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        For k = 2 To 0 Step -1
            If chkAcpr(k).Visible = True AndAlso chkAcpr(k).Checked = True Then
                WriteText(txtProgress, 0, "Start ACPR " & arIndex2Watt(k) & " test", "ACPR " & arIndex2Watt(k) & " 検査開始")
                ' All three levels use the same -45 limit.
                i = TestAcpr(k, -45)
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

        For k = 2 To 0 Step -1
            If chkHarm(k).Visible = True AndAlso chkHarm(k).Checked = True Then
                WriteText(txtProgress, 0, "Start HARMONICS " & arIndex2Watt(k) & " test", "HARMONICS " & arIndex2Watt(k) & " 検査開始")
                ' Index 0 gets -58 and indexes 1 and 2 get -61. IIf evaluates both values and
                ' returns Object, which is converted when passed.
                i = TestHarmonics(k, IIf(k = 0, -58, -61))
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

        ' The receive items need the radio back in receive.
        If (test_type And 1) Then
            ' By now dblFreqTestTx holds the ordinary frequency again.
            If CheckRigPower(dblFreqTestTx) <> 0 Then
                WriteText(txtProgress, 4, "Transceiver can't change RX mode", "無線機が受信に戻れないため中断しました")
                Exit Sub
            End If
        End If

        If chkTest26sql.Visible = True AndAlso chkTest26sql.Checked = True Then
            WriteText(txtProgress, 0, "Start SQL test", "SQL検査開始")
            i = TestSQLproc(SG_TEST_SQL5)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26smt.Visible = True AndAlso chkTest26smt.Checked = True Then
            WriteText(txtProgress, 0, "Start SMT test", "SMT検査開始")
            ' SMT passes 2 and SMT2 passes 12 as the middle argument, between the on and off
            ' levels.
            i = TestSMTproc(SG_TEST_SMT_ON, 2, SG_TEST_SMT_OFF)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26smt2.Visible = True AndAlso chkTest26smt2.Checked = True Then
            WriteText(txtProgress, 0, "Start SMT2 test", "SMT2検査開始")
            i = TestSMT2proc(SG_TEST_SMT2_ON, 12, SG_TEST_SMT2_OFF)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26CS.Visible = True AndAlso chkTest26CS.Checked = True Then
            WriteText(txtProgress, 0, "Start CS test", "CS検査開始")
            ' The CS test passes False as its second argument.
            i = TestCSproc(SG_TEST_CS, False)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        If chkTest26_1KHz.Visible = True AndAlso chkTest26_1KHz.Checked = True Then
            WriteText(txtProgress, 0, "Start 1kHz sound test", "1kHz検査開始")
            i = Test1kHzProc(txtTest26_1KHz)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        ' BER on each channel; the radio is left on the last channel it was set to.
        For ch = 0 To 2
            ' The frequency changes only for checked channels. An unchecked channel leaves the
            ' radio where it was.
            If chkBer(ch).Visible = True AndAlso chkBer(ch).Checked = True Then
                dblFreqTestRx = Val(txtFreq(ch).Text) * 1000000
                dblFreqTestTx = dblFreqTestRx
                If sio.SioSendData("AL~FREQ" & dblFreqTestRx, 200) <> "OK" Then
                    WriteText(txtProgress, 2, "CH set failed.", "無線機の周波数設定に失敗しました")
                    Exit Sub
                End If
                WriteText(txtProgress, 0, "Start BER test", "BER測定開始")
                ' The frequency in Hz also goes to TestBERproc.
                i = TestBERproc(SG_TEST_BER, txtBer(ch), dblFreqTestRx)
                If i <> 0 Then fail = 1
            End If
            If btnStop.Enabled = False Then
                WriteText(txtProgress, 4, "Aborted", "中断しました")
                Exit Sub
            End If
        Next

        If chkTest26rs232c.Visible = True AndAlso chkTest26rs232c.Checked = True Then
            WriteText(txtProgress, 0, "Start RS232C test", "RS232C検査開始")
            ' RS232C runs last among the items and needs no RF instrument.
            i = TestRTS_CTS(txtTest26rs232c)
            If i <> 0 Then fail = 1
        End If
        If btnStop.Enabled = False Then
            WriteText(txtProgress, 4, "Aborted", "中断しました")
            Exit Sub
        End If

        'クロージング
        j = 3
        ' The same three-try closing as the adjust run, with AL~TESTFIN. j is 0 only when all
        ' three tries missed.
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

        ' When the send fails, the run exits before the final verdict. When the result string is
        ' empty, the failure is shown and the run still goes on to the verdict.
        If chkAutoSave26.Checked = True Then
            strRx = UpdateResultString26()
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

        If fail = 0 Then
            WriteText(txtProgress, 1, "Success testing", "検査が終了しました")
        Else
            WriteText(txtProgress, 2, "Finish testing(include NG)", "検査が終了しました(NG項目あり)")
        End If
        Finally
            ' The serial link stays open here. btnTest26_Click closes it after this method
            ' returns.
            btnStop.Enabled = False
            ReleasePowerSupply()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the single connected RF007. Returns 0 if it is opened or already open, 1 or 4 for
    ''' SDK failures, 2 when none is found, 3 for more than one, 6 when it cannot be opened and 99
    ''' when the SDK DLL cannot be loaded. txtRF007serial holds the serial while it is open.
    ''' </summary>
    Private Function RF007Connect() As Integer
        ' deviceCount and serialCount are filled through the SDK calls; st007 holds each call's
        ' status.
        Dim deviceCount, serialCount As Integer
        Dim st007 As RF007Status
        Dim sbSerial As StringBuilder

        ' A non-empty txtRF007serial is the only sign of an open device. Every caller that reaches
        ' here with it set gets 0 at once, with no SDK call.
        If txtRF007serial.Text <> "" Then
            Return 0
        End If
        ' Lets pending UI messages run before the SDK calls, which may block.
        Application.DoEvents()
        Try
            ' DllNotFoundException is only caught around this first SDK call. Once it succeeds,
            ' the DLL is loaded for the later calls.
            st007 = RF007Sdk.GetDeviceCount(deviceCount)
            If st007 <> 0 Then
                Dim msgJ As String = String.Format("デバイス個数の取得に失敗しました。({0})", st007)
                Dim msgE As String = String.Format("Fail to get device amount({0})", st007)
                DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return 1
            End If
        Catch ex As DllNotFoundException
            Dim msgJ As String = "実行ファイルと同じフォルダ内に rf007sdk.dll を置いてください"
            Dim msgE As String = "Place file(rf007sdk.dll) in the same folder of .exe file."
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 99
        End Try
        ' Exactly one device is required, so the serial buffer below always holds a single entry.
        If deviceCount = 0 Then
            DualMessageBox("No RF007 available.", "使用できるRF007がありません。", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 2
        ElseIf deviceCount > 1 Then
            DualMessageBox("Several RF007 available. Choose one.", "使用できるRF007が複数あります。1台だけ接続してください。", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 3
        End If

        ' Room for deviceCount serials of the SDK's fixed length.
        sbSerial = New StringBuilder(deviceCount * RF007Sdk.SerialBufferLength)
        st007 = RF007Sdk.GetSerialNumbers(sbSerial, deviceCount, serialCount)
        If st007 <> 0 OrElse serialCount = 0 Then
            Dim msgJ As String = String.Format("シリアル番号の取得に失敗しました。({0})", st007)
            Dim msgE As String = String.Format("Fail to get serial number({0})", st007)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 4
        End If
        ' The SDK returns serials separated by commas, and the first one is used.
        Dim serialNo As String = sbSerial.ToString().Split(New Char() {","c})(0)
        ' On success Open fills rf007Handle, which all later calls use.
        st007 = RF007Sdk.Open(serialNo, rf007Handle)
        If st007 <> 0 Then
            Dim msgJ As String = String.Format("デバイスのオープンに失敗しました。({0})", st007)
            Dim msgE As String = String.Format("Fail to activate the device({0})", st007)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 6
        End If
        ' Storing the serial marks the device as open for later calls. The mode box starts at
        ' "FM".
        txtRF007serial.Text = serialNo
        txtRF007mode.Text = "FM"
        Return 0
    End Function

    Private Function RF007Close() As Integer
        Dim st007 As RF007Status

        Application.DoEvents()
        ' Closes whatever handle RF007Connect last opened.
        st007 = RF007Sdk.Close(rf007Handle)
        If st007 <> 0 Then
            Dim msgJ As String = String.Format("デバイスのクローズに失敗しました。({0})", st007)
            Dim msgE As String = String.Format("Fail to close the device({0})", st007)
            DualMessageBox(msgE, msgJ, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            ' On failure the serial box stays filled, so RF007Connect still treats the device as
            ' open.
            Return 1
        End If
        ' Clearing the box makes the next RF007Connect open the device again.
        txtRF007serial.Text = ""
        txtRF007mode.Text = ""
        Return 0
    End Function

    Private Sub cmdRfConnect_Click(sender As Object, e As EventArgs) Handles cmdRfConnect.Click
        ' The result is ignored here; RF007Connect shows its own message boxes on failure.
        RF007Connect()
    End Sub

    ''' <summary>
    ''' Sends alcmd, which puts the radio into a factory test and answers its receive frequency in
    ''' Hz, and sets the RF007 there. Returns 0, 1 for a reply that is no number, 2 when the RF007
    ''' cannot be set.
    ''' </summary>
    Private Function SetFactTestModeAndRf007freq(ByVal alcmd As String, ByVal strMod As String) As Integer
        ' Waits up to 1000 ms for the reply. strRx is a shared field, so the reply stays readable
        ' after the return.
        strRx = sio.SioSendData(alcmd, 1000)
        ' A reply such as "OK" or an error text is not a frequency, so the RF007 is left
        ' untouched.
        If Not IsNumeric(strRx) Then
            Return 1
        End If
        ' Offset 0 puts the RF007 exactly on the radio's frequency. A reply of "25500000" sets it
        ' to 25.5 MHz.
        If SetRfUnitFreq(Val(strRx), strMod, 0) <> 0 Then
            Return 2
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Sets the RF007 signal for "FM" or "AM": level (dBm), RF output mode (RF007RfOutMode), AF
    ''' generator mode (RF007AfGenMode) and, for FM, the tone generator state (RF007State).
    ''' Returns 0, or 1 when the tester fails.
    ''' </summary>
    Private Function SetRfTesterMode(ByVal strMod As String, ByVal level As Double, ByVal rfOutMode As Integer, ByVal afGenMode As Integer, ByVal toneState As Integer) As Integer
        ' Connects on demand, so callers need no separate RF007Connect.
        If RF007Connect() <> 0 Then Return 1
        Application.DoEvents()
        If strMod = "AM" Then
            Dim amSet As New RF007AMSettingsEx
            ' Size is set before reading because the SDK takes the structure size from it. The
            ' read-modify-write keeps every setting not named here.
            amSet.Size = Runtime.InteropServices.Marshal.SizeOf(amSet)
            If RF007Sdk.AMGetSettingsEx(rf007Handle, amSet) <> 0 Then Return 1
            amSet.RxRfOutLevel = level
            amSet.RxRfOutMode = rfOutMode
            amSet.RxAfGenMode = afGenMode
            If RF007Sdk.AMSetSettingsEx(rf007Handle, amSet) <> 0 Then Return 1
        Else
            Dim fmSet As New RF007SettingsEx
            fmSet.Size = Runtime.InteropServices.Marshal.SizeOf(fmSet)
            If RF007Sdk.GetSettingsEx(rf007Handle, fmSet) <> 0 Then Return 1
            ' Only the FM path forces RxTest mode and sets the tone generator. The AM path changes
            ' level and modes only.
            fmSet.Mode = RF007Mode.RxTest
            fmSet.RxRfOutLevel = level
            fmSet.RxRfOutMode = rfOutMode
            fmSet.RxAfGenMode = afGenMode
            fmSet.RxToneGenState = toneState
            If RF007Sdk.SetSettingsEx(rf007Handle, fmSet) <> 0 Then Return 1
        End If
        ' The mode box tracks the last modulation successfully set.
        txtRF007mode.Text = strMod
        Return 0
    End Function

    ''' <summary>
    ''' Sets the RF007 output for "FM" or "AM" to freq (Hz) plus offsetKHz kHz, and keeps freq for
    ''' the image pass of GetRfRxSens. Returns 0, or 1 when the tester fails.
    ''' </summary>
    Private Function SetRfUnitFreq(ByVal freq As Double, ByVal strMod As String, ByVal offsetKHz As Double) As Integer
        ' Connects on demand, like SetRfTesterMode.
        If RF007Connect() <> 0 Then Return 1
        Application.DoEvents()
        ' Stored before the SDK calls and without the offset. GetRfRxSens uses it to restore the
        ' plain frequency after an offset pass, even if a call below fails.
        dblRf007Freq = freq
        If strMod = "AM" Then
            Dim amSet As New RF007AMSettingsEx
            amSet.Size = Runtime.InteropServices.Marshal.SizeOf(amSet)
            If RF007Sdk.AMGetSettingsEx(rf007Handle, amSet) <> 0 Then Return 1
            ' freq 25500000 with offsetKHz 12.5 gives 25512500 Hz.
            amSet.RxRfOutFrequency = freq + offsetKHz * 1000
            If RF007Sdk.AMSetSettingsEx(rf007Handle, amSet) <> 0 Then Return 1
        Else
            Dim fmSet As New RF007SettingsEx
            fmSet.Size = Runtime.InteropServices.Marshal.SizeOf(fmSet)
            If RF007Sdk.GetSettingsEx(rf007Handle, fmSet) <> 0 Then Return 1
            fmSet.Mode = RF007Mode.RxTest
            ' Also forces RxTest mode, as SetRfTesterMode does for FM.
            fmSet.RxRfOutFrequency = freq + offsetKHz * 1000
            If RF007Sdk.SetSettingsEx(rf007Handle, fmSet) <> 0 Then Return 1
        End If
        txtRF007mode.Text = strMod
        Return 0
    End Function

    ''' <summary>
    ''' Radio frequency in Hz through AL~FREQ. Returns 1 when the radio answers OK, else 0.
    ''' </summary>
    Private Function Set82freq(ByVal freq As Double) As Long
        ' The return sense is reversed from the other helpers: 1 means the radio confirmed, 0
        ' means failure. Waits up to 500 ms.
        If sio.SioSendData("AL~FREQ" & freq, 500) = "OK" Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Measures the 12 dB SINAD sensitivity in dBm at the RF007 frequency (image 0) or at that
    ''' frequency plus the txt82FreqOffset kHz (image 1), and writes it to box, prefixed "[NG]"
    ''' when it is above passLevel. passLevel is in dBu EMF, which is dBm + 113. Returns 0 for a
    ''' pass, 1 for NG and 2 when the tester fails.
    ''' </summary>
    Private Function GetRfRxSens(ByVal strMod As String, ByVal passLevel As Double, ByVal box As TextBox, ByVal image As Integer) As Integer
        Dim result As Double
        Dim ret As Integer

        ' Shows "Testing" in the box before the measurement, which can take a while.
        WriteText(box, 3, "Testing", "検査中")
        ' Image 1 retunes to the stored frequency plus the txt82FreqOffset kHz. Any other value of
        ' image measures at whatever frequency was last set.
        If image = 1 Then
            If SetRfUnitFreq(dblRf007Freq, strMod, Val(txt82FreqOffset.Text)) <> 0 Then
                WriteText(box, 2, "[NG]RF007 Error", "")
                Return 2
            End If
        ElseIf RF007Connect() <> 0 Then
            WriteText(box, 2, "[NG]RF007 Error", "")
            Return 2
        End If
        Application.DoEvents()
        If strMod = "AM" Then
            ' 12 is the SINAD target in dB. CallbackFunction is handed to the SDK for the
            ' measurement.
            ret = RF007Sdk.AMExecuteRxSensitivity(rf007Handle, 12, result, AddressOf CallbackFunction)
        Else
            ret = RF007Sdk.ExecuteRxSensitivity(rf007Handle, 12, result, AddressOf CallbackFunction)
        End If
        ' The plain frequency is restored before the measurement result is checked, so the RF007
        ' leaves offset even on failure. The restore's own result is ignored.
        If image = 1 Then SetRfUnitFreq(dblRf007Freq, strMod, 0)
        If ret <> 0 Then
            WriteText(box, 2, "[NG]RF007 Error(" & ret & ")", "")
            Return 2
        End If
        ' A lower dBm value means better sensitivity. A result of -118.0 dBm gives -5 dBu EMF,
        ' which passes against a passLevel of -3. A result of -108.0 gives 5 and shows
        ' "[NG]-108.0".
        If result + 113 > passLevel Then
            WriteText(box, 2, "[NG]" & result.ToString("0.0"), "")
            Return 1
        End If
        ' Pass values are written with one decimal and no prefix.
        WriteText(box, 1, result.ToString("0.0"), "")
        Return 0
    End Function

End Class
