Imports System.IO.Ports

Partial Public Class Form1

    ''' <summary>
    ''' The flag set here stays 1 through the designer setup and is cleared only in Form1_Load,
    ''' after LoadSettingsFromIni has run, so bank-change handling is off from construction until
    ''' the settings are loaded.
    ''' </summary>
    Public Sub New()
        ' Model handlers that fire inside InitializeComponent must not touch the baud combo yet.
        intDisableCmdBankChange = 1

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Load allocates the shared buffers and builds the control arrays by looking up designer
    ''' controls by name. It then fills the combo boxes, loads the settings file and pushes the
    ''' chosen port settings into the serial objects. Controls.Find(...)(0) searches child
    ''' containers and takes the first match. A name that does not exist gives an empty array, so
    ''' indexing it throws, which means every name built below must exist on the form.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim str As String

        ' The handler is registered first, so any assembly load that fails during the rest of
        ' Load, or later, is routed to ResolveEmbeddedDll.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveEmbeddedDll

        ' The four serial objects are paired with combos at the end of Load: sio with
        ' cmbComm1/cmbBaud, sio2 with cmbCom2/cmbBaud2, sio3 with cmbCom3/cmbBaud3, and sio4 with
        ' cmbCommBT.
        sio = New serial_io
        sio2 = New serial_io
        sio3 = New serial_io
        sio4 = New serial_io
        cpu = New RX113_CPU
        mot2 = New RX113_CPU
        mot24base = New RX113_CPU
        r8c = New R8C_CPU

        ' バッファ
        ReDim TxBuff(1150 - 1)
        ' ReDim takes an upper bound, so "n - 1" gives exactly n elements (RxBuff holds 4096).
        ' Bare bounds such as strEEPROM(1023) or strPSW(100) give 1024 and 101 elements.
        ReDim RxBuff(4096 - 1)
        ReDim strEEPROM(1023)
        ' The index is a nibble value and the entry is its 4-bit binary text; for example,
        ' arBinString(10) is "1010".
        arBinString = New String() {"0000", "0001", "0010", "0011", "0100", "0101", "0110", "0111",
                                    "1000", "1001", "1010", "1011", "1100", "1101", "1110", "1111"}
        ' 送受信検査のパターン: 65本 x 512byte (16進文字列)
        arGPS = Array.CreateInstance(GetType(String), 65)
        ' Pattern i is 512 bytes written as 1024 hex characters, where byte j is (i + j) Mod 256.
        ' Pattern 0 starts "000102", pattern 1 starts "010203", and byte 255 of pattern 1 wraps to
        ' "00".
        For i = 0 To arGPS.Length - 1
            str = ""
            For j = 0 To 512 - 1
                ' Hex returns uppercase text without leading zeros, so PadLeft keeps every byte
                ' two characters wide; for example, 10 becomes "A" and then "0A".
                str = str & Hex((i + j) Mod 256).PadLeft(2, "0"c)
            Next
            arGPS(i) = str
        Next
        ReDim SoundWriteData(SOUND_MAX_SIZE - 1)
        ReDim SoundReadData(SOUND_MAX_SIZE - 1)
        ReDim SoundReadState(SOUND_STATE_BIT - 1)
        ReDim SoundFileState(SOUND_MAX_NUMBER - 1, SOUND_STATE_BIT - 1)
        ReDim SoundUnitState(SOUND_MAX_NUMBER - 1, SOUND_STATE_BIT - 1)
        ReDim OutBuff0(28 - 1)
        ReDim OutBuff1(268 - 1)
        ReDim OutBuff2(40 - 1)
        ReDim strPSW(100)
        ReDim str2571(99)
        ReDim str2485(99)

        ' コントロール配列
        ReDim txtCommand(31)
        ReDim btnCommand(31)
        ReDim rdoCmdBank(31)
        ' All 32 rows share three handlers, so each handler must tell its row apart through
        ' sender. Row i binds txtCmd{i}, btnCmd{i} and rdoCmdBank{i}.
        For i = 0 To 31
            txtCommand(i) = Controls.Find("txtCmd" & i, True)(0)
            btnCommand(i) = Controls.Find("btnCmd" & i, True)(0)
            rdoCmdBank(i) = Controls.Find("rdoCmdBank" & i, True)(0)
            AddHandler btnCommand(i).Click, AddressOf btnCommand_click
            AddHandler txtCommand(i).KeyDown, AddressOf txtCommand_KeyDown
            AddHandler rdoCmdBank(i).CheckedChanged, AddressOf rdoCmdBank_CheckedChanged
        Next
        ReDim chkBlock(9)
        For i = 0 To 9
            chkBlock(i) = Controls.Find("chk" & i, True)(0)
        Next
        ReDim txtVariables(19)
        For i = 0 To 19
            txtVariables(i) = Controls.Find("txtVariable" & i, True)(0)
        Next
        ' 音声番号 1～200 は画面の欄、それ以外は表示しない欄
        ReDim txtSound(SOUND_MAX_NUMBER)
        ' txtSound has SOUND_MAX_NUMBER + 1 slots. Only 1..200 are bound to on-screen boxes named
        ' txtSound001..txtSound200 through Format "000". Slot 0 and slots above 200 get unparented
        ' TextBoxes, so any sound number in range indexes a real object and never Nothing.
        For i = 0 To SOUND_MAX_NUMBER
            If i >= 1 AndAlso i <= 200 Then
                txtSound(i) = Controls.Find("txtSound" & Format(i, "000"), True)(0)
                AddHandler txtSound(i).KeyDown, AddressOf txtSound_KeyDown
                AddHandler txtSound(i).DoubleClick, AddressOf txtSound_DoubleClick
            Else
                txtSound(i) = New TextBox
            End If
        Next
        ReDim chkIO(39)
        For i = 0 To 39
            ' i \ 8 picks the group prefix and i Mod 8 the position within it. For example, i = 19
            ' gives group 2 ("10") and position 3, so the lookup is "chkIO103".
            chkIO(i) = Controls.Find("chkIO" & {"00", "01", "10", "11", "12"}(i \ 8) & (i Mod 8), True)(0)
        Next

        ' 0=L, 1=M, 2=H
        chkAdjPow = {chkAdjPowL, chkAdjPowM, chkAdjPowH}
        txtAdjPow = {txtAdjPowL, txtAdjPowM, txtAdjPowH}
        chkTestPow = {chkTestPowL, chkTestPowM, chkTestPowH}
        txtTestPow = {txtTestPowL, txtTestPowM, txtTestPowH}
        chkTestAcpr = {chkTestAcprL, chkTestAcprM, chkTestAcprH}
        txtTestAcpr = {txtTestAcprL, txtTestAcprM, txtTestAcprH}
        chkTestHarm = {chkTestHarmL, chkTestHarmM, chkTestHarmH}
        txtTestHarm = {txtTestHarmL, txtTestHarmM, txtTestHarmH}
        txtTest26Acpr = {txtTest26AcprL, txtTest26AcprM, txtTest26AcprH}
        txtTest26Harm = {txtTest26HarmL, txtTest26HarmM, txtTest26HarmH}
        ' These strings line up with the L/M/H arrays above by index, so index 0 reads "1W" and
        ' index 2 reads "10W".
        arIndex2Watt = New String() {"1W", "5W", "10W"}

        ' Sense: block 0..2 は txtStart{b}{r}、block 3 は txtStartW{r}
        ReDim txtSenseMeasureStart(3, 7)
        ReDim txtSenseMeasureStop(3, 7)
        ReDim txtSenseMeasureStep(3, 7)
        For i = 0 To 3
            ' Blocks 0..2 have rows 0..7, while block 3 has only rows 0..3, so entries (3, 4..7)
            ' stay Nothing. IIf returns Object and the & turns it into text: i = 1, j = 5 gives
            ' "txtStart15", and i = 3, j = 2 gives "txtStartW2".
            For j = 0 To IIf(i < 3, 7, 3)
                str = IIf(i < 3, i, "W") & j
                txtSenseMeasureStart(i, j) = Controls.Find("txtStart" & str, True)(0)
                txtSenseMeasureStop(i, j) = Controls.Find("txtStop" & str, True)(0)
                txtSenseMeasureStep(i, j) = Controls.Find("txtStep" & str, True)(0)
            Next
        Next
        ReDim chkSenseMeasure(2, 11)
        For i = 0 To 2
            For j = 0 To 11
                ' The name is mode + block; for example, (2, 9) looks up "chkSenseT98W2".
                str = {"FM", "NFM", "AM", "NAM", "FMW", "NFMW", "AMW", "NAMW", "T98", "T98W", "T61", "T61W"}(j)
                chkSenseMeasure(i, j) = Controls.Find("chkSense" & str & i, True)(0)
            Next
        Next

        ' X100 adjust: (FM/AM, band 1..4, 01/32 or 01/14) and (mode 0..9, band 1..4)
        ReDim chkAdjX100sql(1, 3, 1)
        ReDim chkAdjX100smt(1, 3, 1)
        ReDim chkAdjX100new(9, 3)
        For i = 0 To 1
            For j = 0 To 3
                str = {"FM", "AM"}(i) & (j + 1)
                ' The third index picks the suffix. For sql it is "01" or "32", so (1, 2, 1) is
                ' "chkAdjX100sqlAM332". For smt it is "01" or "14", so (0, 0, 1) is
                ' "chkAdjX100smtFM114".
                chkAdjX100sql(i, j, 0) = Controls.Find("chkAdjX100sql" & str & "01", True)(0)
                chkAdjX100sql(i, j, 1) = Controls.Find("chkAdjX100sql" & str & "32", True)(0)
                chkAdjX100smt(i, j, 0) = Controls.Find("chkAdjX100smt" & str & "01", True)(0)
                chkAdjX100smt(i, j, 1) = Controls.Find("chkAdjX100smt" & str & "14", True)(0)
            Next
        Next
        For i = 0 To 9
            For j = 0 To 3
                ' The band comes first in the name and the mode second, while the array is indexed
                ' (mode, band); for example, (7, 0) looks up "chkAdjB1M7".
                chkAdjX100new(i, j) = Controls.Find("chkAdjB" & (j + 1) & "M" & i, True)(0)
            Next
        Next

        ' X100 検査: index = resultOrderX100、欄は項目名で探す (fmBand1Sense は txtX100fmSenseBand1)。
        ' 画面に欄の無い項目 (モード・バンド別の SQL/SMT) は表示しない欄
        ReDim txtX100test(intX100testItemNumber - 1)
        ReDim chkX100test(intX100testItemNumber - 1)
        For i = 0 To intX100testItemNumber - 1
            str = System.Text.RegularExpressions.Regex.Replace(X100testItems(i), "(Band\d)Sense", "Sense$1")
            ' Item names without a Band<digit>Sense pattern pass through the Replace unchanged.
            ' When a text box is found, the matching chkX100 box is indexed without a check, so
            ' every visible result box needs a check box with the same suffix. The unparented
            ' fallbacks let callers index any item by its result order.
            If Controls.Find("txtX100" & str, True).Length > 0 Then
                txtX100test(i) = Controls.Find("txtX100" & str, True)(0)
                chkX100test(i) = Controls.Find("chkX100" & str, True)(0)
            Else
                txtX100test(i) = New TextBox
                chkX100test(i) = New CheckBox
            End If
        Next

        ' X82 検査: strFactTestSaveItemHeading82 の順
        txt82test = {txt82bp2, txt82bp3, txt82bp4, txt82bp1, txt82distN, txt82distA, txt82snN, txt82afN, txt82sqlN,
                     txt82sqlA, txt82smtN, txt82smtA, txt82att, txt82tr2280, txt82commIF, txt82shippingResult, txt82chip}
        ' Both arrays have 17 entries and must stay parallel: entry k of the check array belongs
        ' to entry k of the result array.
        chk82test = {chk82bp2, chk82bp3, chk82bp4, chk82bp1, chk82distN, chk82distA, chk82snN, chk82afN, chk82sqlN,
                     chk82sqlA, chk82smtN, chk82smtA, chk82att, chk82tr2280, chk82commIF, chk82shipping, chk82chip}

        ' ALT26 調整: チャンネル 0..2 = 25.5/26.5/27.5M、電力 0=L 1=M 2=H (arIndex2Watt)、感度 0=Sense1 1=Sense2
        txtAdj26freq = {txtAdj26Freq255, txtAdj26Freq265, txtAdj26Freq275}
        ' This is indexed (channel, power); for example, (2, 2) is chkAdj26Hpow275, the H-power
        ' box at 27.5M.
        chkAdj26Pow = {{chkAdj26Lpow255, chkAdj26Mpow255, chkAdj26Hpow255},
                       {chkAdj26Lpow265, chkAdj26Mpow265, chkAdj26Hpow265},
                       {chkAdj26Lpow275, chkAdj26Mpow275, chkAdj26Hpow275}}
        txtAdj26Pow = {{txtAdj26Lpow255, txtAdj26Mpow255, txtAdj26Hpow255},
                       {txtAdj26Lpow265, txtAdj26Mpow265, txtAdj26Hpow265},
                       {txtAdj26Lpow275, txtAdj26Mpow275, txtAdj26Hpow275}}
        chkAdj26Sense = {{chkAdj26Sense1_255, chkAdj26Sense2_255}, {chkAdj26Sense1_265, chkAdj26Sense2_265}, {chkAdj26Sense1_275, chkAdj26Sense2_275}}
        txtAdj26Sense = {{txtAdj26Sense1_255, txtAdj26Sense2_255}, {txtAdj26Sense1_265, txtAdj26Sense2_265}, {txtAdj26Sense1_275, txtAdj26Sense2_275}}

        ' ALT26 の項目表 (0=チェック, 1=結果): 画面の並び (左の列から、上から順)
        ar26adjustControl = New Control(,) {
            {chkAdj26Freq260, txtAdj26Freq260}, {chkAdj26Freq192, txtAdj26Freq192},
            {chkAdj26Hpow255, txtAdj26Hpow255}, {chkAdj26Mpow255, txtAdj26Mpow255}, {chkAdj26Lpow255, txtAdj26Lpow255},
            {chkAdj26Hpow265, txtAdj26Hpow265}, {chkAdj26Mpow265, txtAdj26Mpow265}, {chkAdj26Lpow265, txtAdj26Lpow265},
            {chkAdj26Hpow275, txtAdj26Hpow275}, {chkAdj26Mpow275, txtAdj26Mpow275}, {chkAdj26Lpow275, txtAdj26Lpow275},
            {chkAdj26Dev260, txtAdj26Dev260}, {chkAdj26Dev192, txtAdj26Dev192},
            {chkAdj26Sense1_255, txtAdj26Sense1_255}, {chkAdj26Sense2_255, txtAdj26Sense2_255},
            {chkAdj26Sense1_265, txtAdj26Sense1_265}, {chkAdj26Sense2_265, txtAdj26Sense2_265},
            {chkAdj26Sense1_275, txtAdj26Sense1_275}, {chkAdj26Sense2_275, txtAdj26Sense2_275},
            {chkAdj26Sql1, txtAdj26Sql1}, {chkAdj26Sql9, txtAdj26Sql9}, {chkAdj26CS, txtAdj26CS},
            {chkAdj26Smt1, txtAdj26Smt1}, {chkAdj26Smt3, txtAdj26Smt3}, {chkAdj26Smt21, txtAdj26Smt21}, {chkAdj26Smt212, txtAdj26Smt212}}
        ' This table has 33 rows; its row order becomes the record index used for
        ' TESTREAD/TESTSAVE, together with the extension table below.
        ar26testControl = New Control(,) {
            {chkTest26Temp, txtTest26Temp}, {chkTest26Freq260, txtTest26Freq260}, {chkTest26Freq192, txtTest26Freq192},
            {chkTest26Hpow255, txtTest26Hpow255}, {chkTest26Mpow255, txtTest26Mpow255}, {chkTest26Lpow255, txtTest26Lpow255},
            {chkTest26Hpow265, txtTest26Hpow265}, {chkTest26Mpow265, txtTest26Mpow265}, {chkTest26Lpow265, txtTest26Lpow265},
            {chkTest26Hpow275, txtTest26Hpow275}, {chkTest26Mpow275, txtTest26Mpow275}, {chkTest26Lpow275, txtTest26Lpow275},
            {chkTest26BER255, txtTest26BER255}, {chkTest26BER265, txtTest26BER265}, {chkTest26BER275, txtTest26BER275},
            {chkTest26dev260, txtTest26dev260}, {chkTest26dev192, txtTest26dev192}, {chkTest26rs232c, txtTest26rs232c},
            {chkTest26sql, txtTest26sql}, {chkTest26smt, txtTest26smt}, {chkTest26smt2, txtTest26smt2},
            {chkTest26CS, txtTest26CS}, {chkTest26_1KHz, txtTest26_1KHz},
            {chkTest26FskError260, txtTest26FskError260}, {chkTest26Plus3_260, txtTest26Plus3_260}, {chkTest26Plus1_260, txtTest26Plus1_260},
            {chkTest26Minus1_260, txtTest26Minus1_260}, {chkTest26Minus3_260, txtTest26Minus3_260},
            {chkTest26FskError192, txtTest26FskError192}, {chkTest26Plus3_192, txtTest26Plus3_192}, {chkTest26Plus1_192, txtTest26Plus1_192},
            {chkTest26Minus1_192, txtTest26Minus1_192}, {chkTest26Minus3_192, txtTest26Minus3_192}}
        ar26exTestControl = New Control(,) {
            {chkTest26obw, txtTest26Obw},
            {chkTest26AcprH, txtTest26AcprH}, {chkTest26AcprM, txtTest26AcprM}, {chkTest26AcprL, txtTest26AcprL},
            {chkTest26HarmH, txtTest26HarmH}, {chkTest26HarmM, txtTest26HarmM}, {chkTest26HarmL, txtTest26HarmL}}

        ' ALT26 検査の記録 (TESTREAD/TESTSAVE): 検査項目表、拡張項目表の順
        int26testItemNumber = ar26testControl.GetLength(0) + ar26exTestControl.GetLength(0)
        ReDim txt26test(int26testItemNumber - 1)
        ReDim chk26test(int26testItemNumber - 1)
        For i = 0 To int26testItemNumber - 1
            If i < ar26testControl.GetLength(0) Then
                chk26test(i) = ar26testControl(i, 0)
                txt26test(i) = ar26testControl(i, 1)
            Else
                chk26test(i) = ar26exTestControl(i - ar26testControl.GetLength(0), 0)
                txt26test(i) = ar26exTestControl(i - ar26testControl.GetLength(0), 1)
            End If
        Next

        ' BK-tab
        ReDim txtBeken1(126)
        ' The BK arrays get 127 slots each (0..126) and are allocated before PutControls runs on
        ' the next line.
        ReDim txtBeken2(126)
        ReDim lblBeken1(126)
        ReDim lblBeken2(126)
        ReDim chkBeken2(126)
        PutControls()

        ' ポート
        For Each str In SerialPort.GetPortNames()
            cmbComm1.Items.Add(str)
            cmbCom2.Items.Add(str)
            cmbCom3.Items.Add(str)
            cmbCommBT.Items.Add(str)
        Next

        ' ボーレート
        For Each str In arBaud
            cmbBaud.Items.Add(str)
            cmbBaudFlash.Items.Add(str)
            cmbBaud2.Items.Add(str)
            cmbBaud3.Items.Add(str)
        Next
        cmbBaud.SelectedItem = "115200"
        cmbBaudFlash.SelectedItem = "115200"
        cmbBaud2.SelectedItem = "115200"
        cmbBaud3.SelectedItem = "115200"

        ' BT
        For i = 1 To 9
            ' Vox items are the Integers 1..9. Channel items are strings padded to two digits
            ' ("01".."39").
            cmbBTvox.Items.Add(i)
        Next
        For i = 1 To 39
            cmbBTchan.Items.Add(Format(i, "00"))
        Next

        ' LMX2485: 項目番号 = レジスタ値
        For i = 0 To 15
            ' Index 0 holds value 0, so SelectedIndex equals the register value. cp, mux and
            ' fastCp take 0..15, deltaSigma takes 0..7, and dith and slip take 0..3.
            cmb2485cp.Items.Add(i)
            cmb2485mux.Items.Add(i)
            cmb2485fastCp.Items.Add(i)
            If i < 8 Then cmb2485deltaSigma.Items.Add(i)
            If i < 4 Then cmb2485dith.Items.Add(i)
            If i < 4 Then cmb2485slip.Items.Add(i)
        Next

        ' 開発PCの名前 (工場のPCには一致しない)
        MY_PC = "(?!)"

        ' 設定ファイル (読込中はバンク変更処理をしない)
        intDisableCmdBankChange = 1
        ' The constructor already set the flag to 1; clearing it afterwards turns bank-change
        ' handling back on only after all settings are applied.
        LoadSettingsFromIni()
        intDisableCmdBankChange = 0

        ' CheckedChanged は変化した時だけ発生するので、ここで合わせる
        sio.COMM = cmbComm1.SelectedItem
        sio2.COMM = cmbCom2.SelectedItem
        sio3.COMM = cmbCom3.SelectedItem
        sio4.COMM = cmbCommBT.SelectedItem
        ' SelectedItem is Object and is converted on assignment. sio4 receives a port but no baud
        ' rate here, and cmbBaudFlash is not pushed to any serial object in this method.
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio2.BAUD_RATE = cmbBaud2.SelectedItem
        sio3.BAUD_RATE = cmbBaud3.SelectedItem
        ' The echo and line-ending options are applied to sio only.
        sio.ECHO = chkEcho.Checked
        sio.TAIL_ONLY = chkTailOnly.Checked
        sio.CRLF = chkCrLf.Checked
        sio.NO_CR = chkNoCr.Checked

    End Sub

    ''' <summary>
    ''' Closing releases all four serial objects first, then the RF014 link, then the power supply.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        sio.SioClose()
        sio2.SioClose()
        sio3.SioClose()
        sio4.SioClose()
        ' The RF014 link is closed only when a serial number was entered in txtRF014ser.
        If txtRF014ser.Text <> "" Then RF014Close()
        ReleasePowerSupply()
    End Sub

End Class
