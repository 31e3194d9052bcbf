Imports System.IO.Ports

Partial Public Class Form1

    Public Sub New()
        ' Model handlers that fire inside InitializeComponent must not touch the baud combo yet.
        intDisableCmdBankChange = 1

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim str As String

        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveEmbeddedDll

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
        ReDim RxBuff(4096 - 1)
        ReDim strEEPROM(1023)
        arBinString = New String() {"0000", "0001", "0010", "0011", "0100", "0101", "0110", "0111",
                                    "1000", "1001", "1010", "1011", "1100", "1101", "1110", "1111"}
        ' 送受信検査のパターン: 65本 x 512byte (16進文字列)
        arGPS = Array.CreateInstance(GetType(String), 65)
        For i = 0 To arGPS.Length - 1
            str = ""
            For j = 0 To 512 - 1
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
        arIndex2Watt = New String() {"1W", "5W", "10W"}

        ' Sense: block 0..2 は txtStart{b}{r}、block 3 は txtStartW{r}
        ReDim txtSenseMeasureStart(3, 7)
        ReDim txtSenseMeasureStop(3, 7)
        ReDim txtSenseMeasureStep(3, 7)
        For i = 0 To 3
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
                chkAdjX100sql(i, j, 0) = Controls.Find("chkAdjX100sql" & str & "01", True)(0)
                chkAdjX100sql(i, j, 1) = Controls.Find("chkAdjX100sql" & str & "32", True)(0)
                chkAdjX100smt(i, j, 0) = Controls.Find("chkAdjX100smt" & str & "01", True)(0)
                chkAdjX100smt(i, j, 1) = Controls.Find("chkAdjX100smt" & str & "14", True)(0)
            Next
        Next
        For i = 0 To 9
            For j = 0 To 3
                chkAdjX100new(i, j) = Controls.Find("chkAdjB" & (j + 1) & "M" & i, True)(0)
            Next
        Next

        ' BK-tab
        ReDim txtBeken1(126)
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
            cmbBTvox.Items.Add(i)
        Next
        For i = 1 To 39
            cmbBTchan.Items.Add(Format(i, "00"))
        Next

        ' LMX2485: 項目番号 = レジスタ値
        For i = 0 To 15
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
        LoadSettingsFromIni()
        intDisableCmdBankChange = 0

        ' CheckedChanged は変化した時だけ発生するので、ここで合わせる
        sio.COMM = cmbComm1.SelectedItem
        sio2.COMM = cmbCom2.SelectedItem
        sio3.COMM = cmbCom3.SelectedItem
        sio4.COMM = cmbCommBT.SelectedItem
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio2.BAUD_RATE = cmbBaud2.SelectedItem
        sio3.BAUD_RATE = cmbBaud3.SelectedItem
        sio.ECHO = chkEcho.Checked
        sio.TAIL_ONLY = chkTailOnly.Checked
        sio.CRLF = chkCrLf.Checked
        sio.NO_CR = chkNoCr.Checked

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        sio.SioClose()
        sio2.SioClose()
        sio3.SioClose()
        sio4.SioClose()
        If txtRF014ser.Text <> "" Then RF014Close()
        ReleasePowerSupply()
    End Sub

End Class
