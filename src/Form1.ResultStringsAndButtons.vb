' Builds comma-separated test result records from the form's text boxes, and hosts button handlers
' that drive the radio over sio and the RF014 instrument for manual tests. Each Update function
' reads the radio's stored record with AL~TESTREAD and pads it to the item count. It then
' overwrites the fields whose tick boxes are set with the values on screen, and joins the fields
' again. The DCR variant keeps only values whose box is blue, white or the window colour, while
' the X100, 82 and 26 variants take the text as shown. The test-mode handlers follow one order:
' connect RF014, open the alignment display, pick the channel command form from the AL~EX? reply,
' set the channel, enter the test mode, then configure RF014. The file also holds a noise and
' sensitivity calculation built on a series inverse error function, and 256-value hex dumps of cpu
' or r8c.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Reads 40 text boxes in a fixed field order and puts a comma after each, so the result always
    ''' ends with a comma. A box's place in this list is its column and matches the arData indexes 0
    ''' to 39 that UpdateResultStringDCR writes, so reordering one list without the other shifts
    ''' every later column; index 40 has no counterpart here.
    ''' </summary>
    Private Function GetAllTestResultStringDCR() As String
        Dim s As String = ""
        s += txtTestTemp.Text + ","
        s += txtTestFreq.Text + ","
        s += txtTestPowH.Text + ","
        s += txtTestPowM.Text + ","
        s += txtTestPowL.Text + ","
        s += txtTestDev.Text + ","
        s += txtTestSql.Text + ","
        s += txtTestSmt.Text + ","
        s += txtTestSmt2.Text + ","
        s += txtTestCS.Text + ","
        s += txtTestBER.Text + ","
        s += txtTestAgc.Text + ","
        s += txtTest1KHZ.Text + ","
        s += txtTestObw.Text + ","
        s += txtTestAcprH.Text + ","
        s += txtTestAcprM.Text + ","
        s += txtTestAcprL.Text + ","
        s += txtTestHarmH.Text + ","
        s += txtTestHarmM.Text + ","
        s += txtTestHarmL.Text + ","
        s += txtTestFskError.Text + ","
        s += txtPlus3.Text + ","
        s += txtPlus1.Text + ","
        s += txtMinus1.Text + ","
        s += txtMinus3.Text + ","
        s += txtTestFreq2.Text + ","
        s += txtTestBER26V.Text + ","
        s += txtTestDev2.Text + ","
        s += txtTestBERbt.Text + ","
        s += txtTestBatt.Text + ","
        s += txtTestCurrent.Text + ","
        s += txtTestDevBT.Text + ","
        s += txtTestFskErrorBT.Text + ","
        s += txtPlus3BT.Text + ","
        s += txtPlus1BT.Text + ","
        s += txtMinus1BT.Text + ","
        s += txtMinus3BT.Text + ","
        s += txtTestATT.Text + ","
        s += txt1kHzEMS97.Text + ","
        s += txt1kHz4pole.Text + ","
        Return s
    End Function

    ''' <summary>
    ''' Writes one field per X100 item text box, from index 0 to intX100testItemNumber - 1, each
    ''' followed by a comma; with a count of 0 the result is an empty string.
    ''' </summary>
    Private Function GetAllTestResultStringX100() As String
        Dim s As String = ""
        For i = 0 To intX100testItemNumber - 1
            s += txtX100test(i).Text + ","
        Next
        Return s
    End Function

    ''' <summary>
    ''' Returns the box text only when its BackColor equals Blue, White or SystemColors.Window; any
    ''' other colour gives "", which the DCR merge writes over the radio's stored field, so a ticked
    ''' item whose box shows another colour ends up blank in the record.
    ''' </summary>
    Private Function GetSingleTestResultStringOnlyPassed(txtbox As TextBox) As String
        If (txtbox.BackColor = Color.Blue) OrElse (txtbox.BackColor = Color.White) OrElse (txtbox.BackColor = SystemColors.Window) Then
            Return txtbox.Text
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns the text whatever the box colour; the X100, 82 and 26 merges use this, so their
    ''' records keep NG values too.
    ''' </summary>
    Private Function GetSingleTestResultStringIncludeNG(txtbox As TextBox) As String
        Return txtbox.Text
    End Function

    ''' <summary>
    ''' Starts from the record stored in the radio and replaces only the fields selected by
    ''' saveTarget and the tick boxes, so unticked items keep the radio's earlier values. An empty
    ''' reply, treated as a communication failure, skips all of this and returns "".
    ''' </summary>
    Private Function UpdateResultStringDCR(saveTarget As Integer) As String
        Dim s As String = ""
        ' The reply is kept in the shared strRx field, which the padding loop below also rewrites.
        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            '通信失敗

        Else
            ' The no-data reply becomes an empty record, which the padding loop turns into
            ' all-empty fields.
            If strRx = "<< No data >>" Then
                '無線機のデータなし
                strRx = ""
            End If

            Dim arData = Split(strRx, ",")
            ' Appends one comma at a time until the split has more elements than resultOrder has
            ' values. For example, with a count of 4 and the reply "a,b", the split grows from 2
            ' to 3, 4 and then 5 elements, ending as "a,b,,,". A reply that is already long enough
            ' is left as it is.
            Do Until arData.Length > [Enum].GetValues(GetType(resultOrder)).Length
                strRx = strRx & ","
                arData = Split(strRx, ",")
            Loop

            ' saveTarget is a bit mask: bit 1 covers the ticked normal items, bit 2 covers field
            ' 38 and bit 4 covers field 39. For example, saveTarget = 6 writes only fields 38 and
            ' 39. The And gives a nonzero Integer, which If treats as True.
            If saveTarget And 1 Then
                If chkTestTemp.Checked Then
                    arData(0) = GetSingleTestResultStringOnlyPassed(txtTestTemp)
                End If
                If chkTestFreq.Checked Then
                    arData(1) = GetSingleTestResultStringOnlyPassed(txtTestFreq)
                End If
                ' The chkTestPow indexes run in the opposite order to the fields, so element 2
                ' fills the H field at 2 and element 0 fills the L field at 4; chkTestAcpr and
                ' chkTestHarm below use the same reversed mapping.
                If chkTestPow(2).Checked Then
                    arData(2) = GetSingleTestResultStringOnlyPassed(txtTestPowH)
                End If
                If chkTestPow(1).Checked Then
                    arData(3) = GetSingleTestResultStringOnlyPassed(txtTestPowM)
                End If
                If chkTestPow(0).Checked Then
                    arData(4) = GetSingleTestResultStringOnlyPassed(txtTestPowL)
                End If
                If chkTestDev.Checked Then
                    arData(5) = GetSingleTestResultStringOnlyPassed(txtTestDev)
                End If
                If chkTestSql.Checked Then
                    arData(6) = GetSingleTestResultStringOnlyPassed(txtTestSql)
                End If
                If chkTestSmt.Checked Then
                    arData(7) = GetSingleTestResultStringOnlyPassed(txtTestSmt)
                End If
                If chkTestSmt2.Checked Then
                    arData(8) = GetSingleTestResultStringOnlyPassed(txtTestSmt2)
                End If
                If chkTestCS.Checked Then
                    arData(9) = GetSingleTestResultStringOnlyPassed(txtTestCS)
                End If
                If chkTestBER.Checked Then
                    arData(10) = GetSingleTestResultStringOnlyPassed(txtTestBER)
                End If
                If chkTestAgc.Checked Then
                    arData(11) = GetSingleTestResultStringOnlyPassed(txtTestAgc)
                End If
                If chkTest1KHZ.Checked Then
                    arData(12) = GetSingleTestResultStringOnlyPassed(txtTest1KHZ)
                End If
                If chkTestObw.Checked Then
                    arData(13) = GetSingleTestResultStringOnlyPassed(txtTestObw)
                End If
                If chkTestAcpr(2).Checked Then
                    arData(14) = GetSingleTestResultStringOnlyPassed(txtTestAcprH)
                End If
                If chkTestAcpr(1).Checked Then
                    arData(15) = GetSingleTestResultStringOnlyPassed(txtTestAcprM)
                End If
                If chkTestAcpr(0).Checked Then
                    arData(16) = GetSingleTestResultStringOnlyPassed(txtTestAcprL)
                End If

                If chkTestHarm(2).Checked Then
                    arData(17) = GetSingleTestResultStringOnlyPassed(txtTestHarmH)
                End If
                If chkTestHarm(1).Checked Then
                    arData(18) = GetSingleTestResultStringOnlyPassed(txtTestHarmM)
                End If
                If chkTestHarm(0).Checked Then
                    arData(19) = GetSingleTestResultStringOnlyPassed(txtTestHarmL)
                End If

                ' One tick writes five fields, 20 to 24: the FSK error box and its Plus3, Plus1,
                ' Minus1 and Minus3 boxes.
                If chkTestFskError.Checked Then
                    arData(20) = GetSingleTestResultStringOnlyPassed(txtTestFskError)
                    arData(21) = GetSingleTestResultStringOnlyPassed(txtPlus3)
                    arData(22) = GetSingleTestResultStringOnlyPassed(txtPlus1)
                    arData(23) = GetSingleTestResultStringOnlyPassed(txtMinus1)
                    arData(24) = GetSingleTestResultStringOnlyPassed(txtMinus3)
                End If

                If chkTestFreq2.Checked Then
                    arData(25) = GetSingleTestResultStringOnlyPassed(txtTestFreq2)
                End If
                If chkTestBER26V.Checked Then
                    arData(26) = GetSingleTestResultStringOnlyPassed(txtTestBER26V)
                End If
                If chkTestDev2.Checked Then
                    arData(27) = GetSingleTestResultStringOnlyPassed(txtTestDev2)
                End If
                If chkTestBERbt.Checked Then
                    arData(28) = GetSingleTestResultStringOnlyPassed(txtTestBERbt)
                End If
                If chkTestBatt.Checked Then
                    arData(29) = GetSingleTestResultStringOnlyPassed(txtTestBatt)
                End If
                If chkTestCurrent.Checked Then
                    arData(30) = GetSingleTestResultStringOnlyPassed(txtTestCurrent)
                End If
                If chkTestDevBT.Checked Then
                    arData(31) = GetSingleTestResultStringOnlyPassed(txtTestDevBT)
                End If
                ' The same five-field group for the BT boxes, fields 32 to 36.
                If chkTestFskErrorBT.Checked Then
                    arData(32) = GetSingleTestResultStringOnlyPassed(txtTestFskErrorBT)
                    arData(33) = GetSingleTestResultStringOnlyPassed(txtPlus3BT)
                    arData(34) = GetSingleTestResultStringOnlyPassed(txtPlus1BT)
                    arData(35) = GetSingleTestResultStringOnlyPassed(txtMinus1BT)
                    arData(36) = GetSingleTestResultStringOnlyPassed(txtMinus3BT)
                End If

                If chkTestATT.Checked Then
                    arData(37) = GetSingleTestResultStringOnlyPassed(txtTestATT)
                End If
                ' Field 40 comes from txtTest26rs232c, which GetAllTestResultStringDCR does not
                ' include.
                If chkTest26rs232c.Checked Then
                    arData(40) = GetSingleTestResultStringOnlyPassed(txtTest26rs232c)
                End If
            End If

            ' Bits 2 and 4 ignore the tick boxes, so the field is written whenever its bit is set.
            If saveTarget And 2 Then
                arData(38) = GetSingleTestResultStringOnlyPassed(txt1kHzEMS97)
            End If
            If saveTarget And 4 Then
                arData(39) = GetSingleTestResultStringOnlyPassed(txt1kHz4pole)
            End If

            ' Joins exactly as many fields as resultOrder has values, each followed by a comma;
            ' any extra fields from the reply are dropped.
            For i = 0 To [Enum].GetValues(GetType(resultOrder)).Length - 1
                s += arData(i) + ","
            Next
        End If
        Return s
    End Function

    ''' <summary>
    ''' Uses the same read, pad, merge and join steps as the DCR version, but with per-item arrays,
    ''' intX100testItemNumber as the field count, and NG values kept.
    ''' </summary>
    Private Function UpdateResultStringX100() As String
        Dim s As String = ""
        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            '通信失敗

        Else
            ' Here the no-data reply becomes "", i.e. two empty fields before padding; after
            ' padding this gives the same all-empty record.
            If strRx = "<< No data >>" Then
                '無線機のデータなし
                strRx = ","
            End If

            Dim arData = Split(strRx, ",")
            ' Pads to more than intX100testItemNumber fields so the loops below index only
            ' existing elements.
            Do Until arData.Length > intX100testItemNumber
                strRx = strRx & ","
                arData = Split(strRx, ",")
            Loop

            ' Only ticked items overwrite the radio's field, so index i of chkX100test,
            ' txtX100test and the record must all refer to the same item.
            For i = 0 To intX100testItemNumber - 1
                If chkX100test(i).Checked Then
                    arData(i) = GetSingleTestResultStringIncludeNG(txtX100test(i))
                End If
            Next

            For i = 0 To intX100testItemNumber - 1
                s += arData(i) + ","
            Next
        End If
        Return s
    End Function

    ''' <summary>
    ''' Uses the same read, pad, merge and join steps for the 82 item arrays and
    ''' int82testItemNumber.
    ''' </summary>
    Private Function UpdateResultString82() As String
        Dim s As String = ""
        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            '通信失敗

        Else
            If strRx = "<< No data >>" Then
                '無線機のデータなし
                strRx = ","
            End If

            Dim arData = Split(strRx, ",")
            Do Until arData.Length > int82testItemNumber
                strRx = strRx & ","
                arData = Split(strRx, ",")
            Loop

            For i = 0 To int82testItemNumber - 1
                If chk82test(i).Checked Then
                    arData(i) = GetSingleTestResultStringIncludeNG(txt82test(i))
                End If
            Next

            For i = 0 To int82testItemNumber - 1
                s += arData(i) + ","
            Next
        End If
        Return s
    End Function

    ''' <summary>
    ''' Uses the same read, pad, merge and join steps for the 26 item arrays and
    ''' int26testItemNumber.
    ''' </summary>
    Private Function UpdateResultString26() As String
        Dim s As String = ""
        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            '通信失敗

        Else
            If strRx = "<< No data >>" Then
                '無線機のデータなし
                strRx = ","
            End If

            Dim arData = Split(strRx, ",")
            Do Until arData.Length > int26testItemNumber
                strRx = strRx & ","
                arData = Split(strRx, ",")
            Loop

            For i = 0 To int26testItemNumber - 1
                If chk26test(i).Checked Then
                    arData(i) = GetSingleTestResultStringIncludeNG(txt26test(i))
                End If
            Next

            For i = 0 To int26testItemNumber - 1
                s += arData(i) + ","
            Next
        End If
        Return s
    End Function

    ''' <summary>
    ''' Returns the chosen path, or "" when the dialog is cancelled, so an empty result means no
    ''' file was chosen. An empty or Nothing filter leaves the dialog's default filter in place.
    ''' </summary>
    Private Function SelectSaveFile(filter As String) As String
        Dim sfd As New SaveFileDialog()
        Dim result As String = ""

        If Not String.IsNullOrEmpty(filter) Then
            sfd.Filter = filter
        End If
        sfd.FilterIndex = 0
        ' RestoreDirectory puts the process current directory back after the dialog closes;
        ' CheckFileExists False lets the user type a new file name, while CheckPathExists still
        ' requires the folder to exist.
        sfd.RestoreDirectory = True
        sfd.CheckFileExists = False
        sfd.CheckPathExists = True

        If (sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            result = sfd.FileName
        End If
        Return result
    End Function

    ''' <summary>
    ''' Clears txtFC first so each click shows only this run. It then appends one File_Check result
    ''' per line for the listed C sources and headers, all with mode 2, in a fixed order.
    ''' </summary>
    Private Sub btnFC2_Click(sender As Object, e As EventArgs) Handles btnFC2.Click
        txtFC.Text = ""
        txtFC.Text = txtFC.Text & File_Check("ad.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("beep.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("bk4811.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("bk4819.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("bt.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("btw.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("dbsct.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("dsp.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("eep2w.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("fl.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("func.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("general.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("init.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("intprg.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("lcd.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("lcd_gen.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("mode.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("pll.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("save.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("scan.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("setmode.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("state.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("timer.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("uart.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("uart2.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("ud.c", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("beep.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("bt.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("def.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("dsp.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("font.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("func.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("init.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("lcd_tbl.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("proto.h", 2) & vbCrLf
        txtFC.Text = txtFC.Text & File_Check("var.h", 2) & vbCrLf

    End Sub

    ''' <summary>
    ''' The handler only disables the button; it sends nothing to the radio or RF014.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        btnStop.Enabled = False
    End Sub

    ''' <summary>
    ''' Converts a loss in dB and a probability p, given as a fraction, into a level in dB: N =
    ''' 10^((loss-113)/10), S = N/(2·invertf(1-2p)²), and the result is 10·log10(S). For a loss of
    ''' 113, N is 1. At p = 0.5, invertf(0) is 0, so S and the result become positive infinity
    ''' rather than raising an error.
    ''' </summary>
    Public Function noise(arg1 As Double, arg2 As Double) As Double
        Dim loss As Double = arg1
        Dim p As Double = arg2
        Dim N As Double
        Dim S As Double
        Dim tempd As Double
        Dim temp As Double

        N = 10 ^ ((loss - 113) * 0.1)
        tempd = 1 - 2 * p
        temp = invertf(tempd)
        S = N / (2 * (temp ^ 2))
        Return 10 * Math.Log(S) / Math.Log(10)
    End Function

    ''' <summary>
    ''' Takes the rate as a percentage, divided by 100 here unlike in noise, and rescales the level
    ''' to the fixed rate B = 0.01. Because N2 = N1·(invertf(1-2B)/invertf(1-2p))², the result works
    ''' out to loss plus 20·log10 of that ratio, rounded to two decimals. With arg2 = 1, p equals B,
    ''' the factors cancel, and the result is about loss itself, e.g. 100.123 gives 100.12.
    ''' </summary>
    Public Function calc_sens(arg1 As Double, arg2 As Double) As Double
        Dim Y As Double
        Dim loss As Double = arg1
        Dim p As Double = arg2 / 100
        Dim B As Double = 0.01
        Dim N1 As Double
        Dim N2 As Double
        Dim S1 As Double
        Dim sub2 As Double
        Dim tempd As Double
        Dim temp As Double
        Dim tempd2 As Double
        Dim temp2 As Double

        N1 = 10 ^ ((loss - 113) * 0.1)
        tempd = 1 - 2 * p
        temp = invertf(tempd)
        S1 = N1 / (2 * (temp ^ 2))
        tempd2 = 1 - 2 * B
        temp2 = invertf(tempd2)
        N2 = 2 * S1 * (temp2 ^ 2)
        sub2 = 10 * Math.Log(N2) / Math.Log(10) + 113
        ' AwayFromZero rounds a midpoint such as 100.125 to 100.13 rather than to the even 100.12.
        Y = Math.Round(sub2, 2, MidpointRounding.AwayFromZero)
        Return Y
    End Function

    ''' <summary>
    ''' Sums the first 2942 terms (a(0)..a(2941)) of the Maclaurin series of the inverse error
    ''' function, with pi taken as Math.PI. The coefficient table is rebuilt on every call, which takes
    ''' about 4.3 million inner-loop steps. Inputs near -1 or 1 converge slowly, and invertf(0)
    ''' returns 0.
    ''' </summary>
    Public Function invertf(z As Double) As Double
        Dim pi As Double
        Dim k As Long
        Dim i As Long
        ' The array is fixed at indexes 0 to 2941, and both loop limits below use 2941, so they
        ' must change together with this bound.
        Dim a(2941) As Double
        Dim sum As Double

        pi = Math.PI
        ' a(0) = 1 seeds the recurrence a(k) = Σ a(i)·a(k-1-i)/((i+1)(2i+1)) for i = 0..k-1. For
        ' example, a(1) = 1 and a(2) = 1 + 1/6 = 7/6.
        a(0) = 1
        k = 1
        Do
            a(k) = 0
            For i = 0 To k - 1
                a(k) = a(k) + a(i) * a(k - 1 - i) / ((i + 1) * (2 * i + 1))
            Next i
            k = k + 1
        Loop Until k > 2941
        sum = 0
        k = 0
        Do
            ' Every term uses an odd power of (√π/2)·z, so invertf(-z) = -invertf(z); the k = 0
            ' term alone is about 0.886·z and dominates for small z.
            sum = sum + a(k) / (2 * k + 1) * (Math.Pow(pi, 0.5) * 0.5 * z) ^ (2 * k + 1)
            k = k + 1
        Loop Until k > 2941
        ' Assigning to the function name sets the return value.
        invertf = sum

    End Function

    ''' <summary>
    ''' Sends AL~RESET with a 200 wait; an empty reply shows ERR, and the port is closed whether or
    ''' not the reset was answered.
    ''' </summary>
    Private Sub btnCpuReset_Click(sender As Object, e As EventArgs) Handles btnCpuReset.Click
        'CPUへリセットコマンドを送信
        strRx = sio.SioSendData("AL~RESET", 200)

        If strRx = "" Then
            '通信失敗
            MsgBox("ERR")

        End If

        '通信を閉じます．
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' chkAdjFreq serves as the toggle state: unticked means tick every alignment item, and ticked
    ''' means clear them all.
    ''' </summary>
    Private Sub btnSelAdj_Click(sender As Object, e As EventArgs) Handles btnSelAdj.Click
        If Not chkAdjFreq.Checked Then
            ' アライメント項目を全てチェック
            CheckAllAdjItem(True)

            ' After a select-all, these models have both BER alignment items turned back off.
            If rdoModelS70.Checked OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse rdoModelBU70D.Checked OrElse rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse rdoModelSTJR.Checked OrElse rdoModelSTJRT.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelGSCRT.Checked Then
                chkAdjBER.Checked = False
                chkAdjBERbt.Checked = False
            End If
        Else
            ' アライメント項目を全てチェックオフ
            CheckAllAdjItem(False)
        End If
    End Sub

    ''' <summary>
    ''' The state of chkTestTemp decides the direction: unticked passes 1 to CheckNormalTestItem and
    ''' ticked passes 0; the NG buttons below use 2.
    ''' </summary>
    Private Sub btnSelNmlTest_Click(sender As Object, e As EventArgs) Handles btnSelNmlTest.Click
        If rdoModelS70.Checked OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse rdoModelBU70D.Checked OrElse rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse rdoModelGSCRT.Checked Then
            ' 標準検査項目を全てチェック
            If Not chkTestTemp.Checked Then
                CheckNormalTestItem(1)
            Else
                CheckNormalTestItem(0)
            End If

            ' After the selection, S71 and S72 drop both CS and BER, while the models in the next
            ' check drop CS only.
            If rdoModelS71.Checked OrElse rdoModelS72.Checked Then
                chkTestCS.Checked = False
                chkTestBER.Checked = False
            End If

            If rdoModelS70.Checked OrElse rdoModelBU70D.Checked OrElse rdoModelSTJRT.Checked OrElse rdoModelGSCRT.Checked Then
                chkTestCS.Checked = False
            End If

        ElseIf rdoModelM80.Checked Then
            ' For M80, selecting also ticks BER26V.
            If Not chkTestTemp.Checked Then
                CheckNormalTestItem(1)
                chkTestBER26V.Checked = True
            Else
                CheckNormalTestItem(0)
                ' Setting True and then False leaves BER26V unticked whatever its previous state.
                chkTestBER26V.Checked = True
                chkTestBER26V.Checked = False
            End If

        Else
            ' For other models, successive clicks cycle through three states. With temperature and
            ' BER26V both unticked, the normal items are selected. With temperature unticked but
            ' BER26V ticked, only BER26V is cleared. With temperature ticked, 0 is passed and
            ' BER26V is ticked.
            If Not chkTestTemp.Checked Then
                If Not chkTestBER26V.Checked Then
                    CheckNormalTestItem(1)
                Else
                    chkTestBER26V.Checked = False
                End If
            Else
                CheckNormalTestItem(0)
                chkTestBER26V.Checked = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' chkTestObw serves as the toggle state for the extended items, the same way chkAdjFreq does
    ''' for alignment.
    ''' </summary>
    Private Sub btnSelExtTest_Click(sender As Object, e As EventArgs) Handles btnSelExtTest.Click
        If Not chkTestObw.Checked Then
            ' 拡張検査項目を全てチェック
            CheckExtTestItem(1)
        Else
            ' 拡張検査項目を全てチェックオフ
            CheckExtTestItem(0)
        End If
    End Sub

    ''' <summary>
    ''' Passes 2, the value used only by these two NG buttons.
    ''' </summary>
    Private Sub btnCheckTestNGitem_Click(sender As Object, e As EventArgs) Handles btnCheckTestNGitem.Click
        CheckNormalTestItem(2)
    End Sub

    Private Sub btnCheckExtTestNGitem_Click(sender As Object, e As EventArgs) Handles btnCheckExtTestNGitem.Click
        CheckExtTestItem(2)
    End Sub

    ''' <summary>
    ''' The serial port is closed after AdjBtwVoxProc returns.
    ''' </summary>
    Private Sub btnBTvoxADget_Click(sender As Object, e As EventArgs) Handles btnBTvoxADget.Click
        AdjBtwVoxProc()
        sio.SioClose()
    End Sub

    Private Sub btnTestHowling_Click(sender As Object, e As EventArgs) Handles btnTestHowling.Click
        'Howlingをテストモードにするコマンドを送信
        Dim StrCh As String
        ' Every exit from this handler closes the serial port; failures after the channel step
        ' show ERR instead of a progress message.
        WriteText(txtProgress, 3, "Start Howling test", "")

        ' RF014と接続
        If RF014Connect() = 0 Then
            ' RF014Connect returns 0 on success, and the Con and Dis buttons are then switched to
            ' match a connected state.
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            sio.SioClose()
            Exit Sub
        End If

        'アライメント画面を開く
        sio.SioSendData("AL~ADJALLDISP", 200)

        'チャンネル変更コマンドを送信
        If sio.SioSendData("AL~EX?", 200) = "OK" Then
            ' An OK reply to AL~EX? selects the AL~CHE form. The channel is the combo index plus
            ' one in two digits, so index 4 sends AL~CHE05 or AL~CH05.
            StrCh = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
        Else
            StrCh = "AL~CH" + Format(cmbCHtest.SelectedIndex + 1, "00")
        End If

        ' Any reply other than OK, including an empty one, stops the handler here with a progress
        ' message.
        If sio.SioSendData(StrCh, 200) <> "OK" Then
            WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
            sio.SioClose()
            Exit Sub
        End If


        '無線機をHowling testモードにする
        If sio.SioSendData("AL~TESTHOWLING", 1000) = "OK" Then
        Else
            '無線機へのコマンド送信失敗
            GoTo err
        End If

        ' Sets RF014 to dblFreqTestRx with modulated output and 50 as the first argument; any
        ' nonzero return counts as failure.
        If RF014SetRfCombo(50, dblFreqTestRx, RF014BbType.T98Fsk4TestTone, RF014RfOutMode.Mod) = 0 Then
        Else
            GoTo err
        End If

        sio.SioClose()
        Exit Sub

' This is the shared failure exit for the test-mode command and the RF014 setting.
err:
        MsgBox("ERR")

        sio.SioClose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the same sequence as the howling handler, but with AL~TESTCS2 and RF014 set to CW
    ''' output with 15 as the first argument.
    ''' </summary>
    Private Sub btnTestCS_Click(sender As Object, e As EventArgs) Handles btnTestCS.Click
        'TXSQテストコマンドを送信
        Dim StrCh As String
        WriteText(txtProgress, 3, "Start CS test", "")

        ' RF014と接続
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            sio.SioClose()
            Exit Sub
        End If

        'アライメント画面を開く
        sio.SioSendData("AL~ADJALLDISP", 200)
        'チャンネル変更コマンドを送信
        If sio.SioSendData("AL~EX?", 200) = "OK" Then
            StrCh = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
        Else
            StrCh = "AL~CH" + Format(cmbCHtest.SelectedIndex + 1, "00")
        End If

        If sio.SioSendData(StrCh, 200) <> "OK" Then
            Call WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
            sio.SioClose()
            Exit Sub
        End If


        '無線機をTX SQ testモードにする
        If sio.SioSendData("AL~TESTCS2", 1000) = "OK" Then
        Else
            '無線機へのコマンド送信失敗
            GoTo err
        End If

        'RF014をCW発信モードにする
        If RF014SetRfCombo(15, dblFreqTestRx, RF014BbType.T98Fsk4TestTone, RF014RfOutMode.Cw) = 0 Then
        Else
            GoTo err
        End If

        sio.SioClose()
        Exit Sub

err:
        MsgBox("ERR")

        sio.SioClose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' This variant of the CS test may use channel 61; flagS70mode records that choice so that
    ''' RF014 is tuned to the fixed value 351575000.0 instead of dblFreqTestRx.
    ''' </summary>
    Private Sub btnTestCSopp_Click(sender As Object, e As EventArgs) Handles btnTestCSopp.Click
        'TXSQ_oppテストコマンドを送信
        Dim StrCh As String
        Dim flagS70mode As Boolean = False
        WriteText(txtProgress, 3, "Start CS opp test", "")

        ' RF014と接続
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            sio.SioClose()
            Exit Sub
        End If

        'アライメント画面を開く
        sio.SioSendData("AL~ADJALLDISP", 200)
        'チャンネル変更コマンドを送信
        If sio.SioSendData("AL~EX?", 200) = "OK" Then
            ' With the extended form, S70, S71 and DPX2 selections force channel 61 and set the
            ' flag.
            If rdoModelS70.Checked OrElse rdoModelS71.Checked OrElse rdoModelDPX2.Checked Then
                StrCh = "AL~CHE61"      '特定のChを使用する場合
                flagS70mode = True
            Else
                StrCh = "AL~CHE" + Format(cmbCHtest.SelectedIndex + 1, "00")
            End If
        Else
            ' Without the extended form, the AL~WHO reply is compared to one model string to
            ' choose channel 61. This path leaves flagS70mode False, so RF014 still uses
            ' dblFreqTestRx.
            If sio.SioSendData("AL~WHO", 200) = "DJ-DPX2E" Then
                StrCh = "AL~CH61"      '特定のChを使用する場合
            Else
                StrCh = "AL~CH" + Format(cmbCHtest.SelectedIndex + 1, "00")
            End If
        End If


        If sio.SioSendData(StrCh, 200) <> "OK" Then
            Call WriteText(txtProgress, 2, "CH set failed.", "無線機のチャンネル設定に失敗しました")
            sio.SioClose()
            Exit Sub
        End If


        '無線機をTX SQ oppテストモードにする
        If sio.SioSendData("AL~TESTCS2OPP", 1000) = "OK" Then
        Else
            '無線機へのコマンド送信失敗
            GoTo err
        End If

        'RF014をCW発信モードにする
        If flagS70mode Then
            If RF014SetRfCombo(15, 351575000.0, RF014BbType.T98Fsk4TestTone, RF014RfOutMode.Cw) = 0 Then
            Else
                GoTo err
            End If
        Else
            If RF014SetRfCombo(15, dblFreqTestRx, RF014BbType.T98Fsk4TestTone, RF014RfOutMode.Cw) = 0 Then
            Else
                GoTo err
            End If
        End If
        sio.SioClose()
        Exit Sub

err:
        MsgBox("ERR")

        sio.SioClose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Connects RF014, sets it up with output mode Off, then switches it to TxTest mode; a failure
    ''' in either RF014 call shows ERR. The connect-failure path exits without calling SioClose.
    ''' </summary>
    Private Sub btn014tx_Click(sender As Object, e As EventArgs) Handles btn014tx.Click

        ' RF014と接続
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            Exit Sub
        End If

        If RF014SetRfCombo(15, dblFreqTestRx, RF014BbType.T98Fsk4TestTone, RF014RfOutMode.Off) = 0 Then
        Else
            GoTo err
        End If

        ' RF014から出力
        If RF014SetMode(RF014Mode.TxTest) = 0 Then
            ' A 0 return from RF014SetMode counts as success and ends the handler; any other value
            ' falls through into err.
            WriteText(txtProgress, 1, "RF014 stopped.", "")

            Exit Sub
        Else
        End If

err:
        MsgBox("ERR")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds a 256-value hex dump starting at the address typed in txtCS0 as hex, with 16 values
    ''' per line. Each line starts with its address in brackets, e.g. 1F00 gives [1F00] and then
    ''' [1F10] on the next line.
    ''' </summary>
    Private Sub btnROM_Click(sender As Object, e As EventArgs) Handles btnROM.Click
        Dim astr As String
        Dim i As Long
        Dim addr As Long

        astr = ""
        For i = 0 To 255
            If i Mod 16 = 0 Then
                ' CDbl reads the "&h"-prefixed text as a hex literal; text that is not valid hex
                ' raises an InvalidCastException.
                addr = CDbl("&h" & txtCS0.Text) + i
                astr = astr + "[" + Hex(addr) + "]"
            End If

            ' Values below 16 get a leading 0 so each shows two hex digits, e.g. 10 becomes 0x0A;
            ' larger values take Hex's own width.
            If cpu(CDbl("&H" & txtCS0.Text) + i) < 16 Then
                astr = astr + "0x0" + Hex(cpu(CDbl("&H" & txtCS0.Text) + i)) + ","
            Else
                astr = astr + "0x" + Hex(cpu(CDbl("&H" & txtCS0.Text) + i)) + ","
            End If
            ' A line break follows every 16th value, including the last, so the dump ends with
            ' vbCrLf.
            If i Mod 16 = 15 Then
                astr = astr + vbCrLf
            End If
        Next

        txtROM.Text = astr
    End Sub

    ''' <summary>
    ''' Builds the same dump from r8c at the hex address in txtCS0x1 and writes it to the same
    ''' txtROM box, replacing any cpu dump shown there.
    ''' </summary>
    Private Sub btnROMx1_Click(sender As Object, e As EventArgs) Handles btnROMx1.Click
        Dim astr As String
        Dim i As Long
        Dim addr As Long

        astr = ""
        For i = 0 To 255
            If i Mod 16 = 0 Then
                addr = CDbl("&h" & txtCS0x1.Text) + i
                astr = astr + "[" + Hex(addr) + "]"
            End If

            If r8c(CDbl("&H" & txtCS0x1.Text) + i) < 16 Then
                astr = astr + "0x0" + Hex(r8c(CDbl("&H" & txtCS0x1.Text) + i)) + ","
            Else
                astr = astr + "0x" + Hex(r8c(CDbl("&H" & txtCS0x1.Text) + i)) + ","
            End If
            If i Mod 16 = 15 Then
                astr = astr + vbCrLf
            End If
        Next

        txtROM.Text = astr
    End Sub

End Class
