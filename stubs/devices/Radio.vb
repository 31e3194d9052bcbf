' Stand-in for the radio under test on the program's main serial port (sio, and MSComm1 of the sound
' writer on the same port). It answers the AL~ text commands (ended by CR; a following LF is
' skipped) with the reply and CR LF, and "NG" for commands it does not know; the binary frames of
' the flash writer (FF FE BE/PG/ED, 1032 bytes with a checksum byte), of the sound writer (SDW/SDE,
' 264 bytes) and, after AL~THRU0, the DSP boot image and the DSP's fe/fw/sc/gp commands. It echoes
' every byte it receives, as the half-duplex cable does (bench key radio.echo=0 turns that off).
' Its model and version are the bench keys radio.model and radio.version, read at each question;
' EEPROM, flash image, sound area, DSP flash, registers, test record and the other settings live in
' memory for the run. When an adjustment register moves or its item is adjusted or tested, the
' bench key radio.freq, radio.pow or radio.dev is set to the steps it moved from its start; radio.tx (1 while transmitting) and
' radio.level (power level 0..2 of the last power command) too, so that the tester follows them.
' It writes radio.key (the last key press); radio.regall3=0 makes it a firmware without AL~REGALL3.
Imports System.Collections.Concurrent
Imports System.Text.RegularExpressions

Public Class Radio

    Private Shared ReadOnly latin As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
    Private Const ADJ_START As Integer = &H80
    ''' <summary>R8C flash blocks: last byte -> first byte.</summary>
    Private Shared ReadOnly R8C_BLOCKS As New Dictionary(Of Integer, Integer) From {
        {&HFFFF, &HE000}, {&HDFFF, &HC000}, {&HBFFF, &H4000}, {&H11FFF, &H10000}, {&H13FFF, &H12000},
        {&H1BFFF, &H14000}, {&H23FFF, &H1C000}, {&HEFFF, &HE000}}

    Private port As System.IO.Stream
    Private ReadOnly inbox As New BlockingCollection(Of Byte())
    Private pending As Byte() = New Byte() {}
    Private pendingAt As Integer
    Private closed As Boolean
    Private echoOn As Boolean = True
    Private ReadOnly outbox As New BlockingCollection(Of Byte())

    Private flashMode As Boolean
    Private dspMode As Integer                          ' 0 off, 1 boot image, 2 DSP commands
    Private bootBytes As Integer
    Private lcd() As Byte = New Byte() {}
    Private lcdLeft As Integer
    Private ReadOnly eeprom(&HFFFFF) As Byte
    Private ReadOnly rom As New Dictionary(Of Integer, Byte)
    ' Sound flash: laid out as the all-type voice file lays it out (section 2200006421F600) until
    ' AL~SDADD sets another section.
    Private sound() As Byte = New Byte(&HFFFFFF) {}
    Private soundFlashSize As Integer = &H21F600
    Private soundNumber As Integer = &H64
    Private soundCode As String = "00000000"
    Private ReadOnly dspFlash(&H3FFFF) As Byte
    Private ReadOnly adj As New Dictionary(Of String, Integer)
    Private adjMode As String = ""
    Private ReadOnly regs(127) As Integer
    Private ReadOnly values As New Dictionary(Of String, String)
    Private ReadOnly pairing As New List(Of String)
    Private attOn As Boolean

    Public Sub New()
        For i As Integer = 0 To eeprom.Length - 1
            eeprom(i) = &HFF
        Next
        For i As Integer = 0 To dspFlash.Length - 1
            dspFlash(i) = &HFF
        Next
    End Sub

    Public Sub Run(port As System.IO.Stream)
        Me.port = port
        echoOn = Bench("radio.echo", "1") <> "0"
        Dim reader As New System.Threading.Thread(AddressOf ReadLoop)
        reader.IsBackground = True
        reader.Start()
        Dim writer As New System.Threading.Thread(AddressOf WriteLoop)
        writer.IsBackground = True
        writer.Start()
        Dim line As New System.Text.StringBuilder
        Do
            Dim b As Integer = NextByte(If(dspMode = 1, 300, -1))
            If b = -2 Then Exit Do
            If dspMode = 1 Then
                ' The boot image has no framing: it ends when the line goes quiet after it began.
                If b >= 0 Then
                    bootBytes += 1
                ElseIf bootBytes > 0 Then
                    dspMode = 2
                    bootBytes = 0
                    Send("srFlsUrtok" & vbLf)
                End If
                Continue Do
            End If
            If lcdLeft > 0 Then
                ' LCD image bytes after AL~LCDIMAGE8 / AL~LCDIMAGE24 (palette and pixels).
                lcd(lcd.Length - lcdLeft) = CByte(b)
                lcdLeft -= 1
            ElseIf line.Length = 0 AndAlso b = &HFF Then
                FlashFrame()
            ElseIf line.Length = 2 AndAlso line.ToString() = "SD" AndAlso (b = &H57 OrElse b = &H45) Then
                SoundFrame(b)
                line.Clear()
            ElseIf line.Length = 0 AndAlso dspMode = 2 AndAlso b = &H66 AndAlso PeekByte(500) = &H77 Then
                DspFrame()
            ElseIf b = 13 OrElse (b = 10 AndAlso line.Length > 0) Then
                Dim cmd As String = line.ToString()
                line.Clear()
                echoOn = Bench("radio.echo", "1") <> "0"
                If dspMode = 2 Then DspCommand(cmd) Else Send(Answer(cmd))
            ElseIf b <> 10 Then
                line.Append(ChrW(b))
            End If
        Loop
        outbox.CompleteAdding()
    End Sub

    '=======================================================
    '       TEXT COMMANDS
    '=======================================================
    Private Function Answer(cmd As String) As String
        Dim m As Match
        ' What the tester sees follows the radio: transmitting or not, and the power level (0 L,
        ' 1 M, 2 H) of the last power command.
        If Regex.IsMatch(cmd, "^AL~TX(10|20|25|DATA)?$") Then SetBench("radio.tx", "1")
        If cmd = "AL~RXW" OrElse cmd = "AL~RESET" OrElse cmd = "AL~RESTART" Then SetBench("radio.tx", "0")
        m = Regex.Match(cmd, "^AL~(ADJPOW|TESTPOW|TESTHARM|TESTACPR)([0-2])$")
        If m.Success Then SetBench("radio.level", m.Groups(2).Value)
        ' Each item has its own register: the tester sees the one of the item now adjusted or
        ' tested (AL~TESTPOWn, HARMn and ACPRn transmit at power n).
        If m.Success Then Follow("POW" & m.Groups(2).Value)
        m = Regex.Match(cmd, "^AL~(?:ADJ|TEST)((?:FREQ|DEV)[A-Z0-9]*)$")
        If m.Success Then Follow(m.Groups(1).Value)
        If cmd.StartsWith("AL~TEST") Then attOn = (cmd = "AL~TESTATT")
        Select Case cmd
            Case "AL", "AL~RUN?", "AL~LCDX", "AL~FEX", "AL~EX?", "AL~TEST", "AL~TESTFIN", "AL~ADJ",
                 "AL~ADJALLDISP", "AL~ADJOFF", "AL~ADJFIN", "AL~USERRESET", "AL~BTDEBUGOFF", "AL~BTON",
                 "AL~BTPORTRESET", "AL~BTHFUART0", "AL~BTHFUART1", "AL~MONION", "AL~MONIOF", "AL~BEEPSTOP",
                 "AL~BEEPBELLINF", "AL~LCDSYNC", "AL~LCDB1WEE", "AL~BTCLR",
                 "AL~FRONT", "AL~TESTAGINGRUN"
                Return Ok()
            Case "AL~COMMIF"
                ' This port is the radio's USB: it answers when the bench key radio.commif lists it.
                Return If(Bench("radio.commif", "USB,ERW-7").Split(","c).Contains("USB"), Reply("USB"), "")
            Case "AL~TRAINFOUND"
                ' The RF007's training signal (its tone on the modulated carrier, bench keys rf007.*
                ' written by native/rf007sdk.c) is found at or above the radio's sensitivity.
                Dim found As Boolean = Bench("rf007.training", "0") = "1" AndAlso Val(Bench("rf007.level_dbm", "0")) >= Val(Bench("rf007_sensitivity_dbm", "-121"))
                Return Reply(If(found, "1", "0"))
            Case "AL~CHECK_SHIPPING_MEMORY_EEPROM"
                ' SAME when the EEPROM matches the shipping memory, else that memory's 8-hex-digit
                ' value: the bench key radio.shipping.
                Return Reply(Bench("radio.shipping", "E79AD314"))
            Case "AL~VER"
                Return Reply(Bench("radio.version", "ver 1_01_001"))
            Case "AL~WHO"
                Return Reply(Bench("radio.model", "DJ-DPS70"))
            Case "AL~LCD"
                ' The LCD text in Shift_JIS, two hex characters a byte.
                Dim sj() As Byte = System.Text.Encoding.GetEncoding("shift_jis").GetBytes(Bench("radio.lcd", "DJ-DPS70"))
                Return Reply(HexOf(sj, 0, sj.Length))
            Case "AL~FRONTVER"
                Return Reply(Bench("radio.frontver", "ver 1_00_000"))
            Case "AL~FLASH"
                flashMode = True
                Return Reply("CT")
            Case "AL~LCDIMAGE8", "AL~LCDIMAGE24"
                lcd = New Byte(If(cmd = "AL~LCDIMAGE8", 1024 + 320 * 256, 960 * 320) - 1) {}
                lcdLeft = lcd.Length
                Return Ok()
            Case "AL~THRU0"
                dspMode = 1
                Return Ok()
            Case "AL~RESET", "AL~RESTART"
                adjMode = ""
                flashMode = False
                Return Ok()
            Case "AL~CSM"
                ' The CSM lives in EEPROM at 0FF0 as the ASCII codes of its nine digits and 00.
                Dim s As String = HexOf(eeprom, &HFF0, 10)
                If Not Regex.IsMatch(s, "^(3\d){9}00") Then Return Ng()
                Return Reply(Regex.Replace(s.Substring(0, 18), "3(\d)", "$1"))
            Case "AL~SER", "AL~CERT", "AL~CB", "AL~VOX", "AL~DSPVOX", "AL~BTHSMODEL"
                If Not values.ContainsKey(cmd) Then Return Reply(If(cmd = "AL~CB" OrElse cmd = "AL~VOX", "00", "NG"))
                Return Reply(values(cmd))
            Case "AL~TESTREAD"
                Return Reply(If(values.ContainsKey("TESTSAVE"), values("TESTSAVE"), "<< No data >>"))
            Case "AL~CH", "AL~ch"
                Dim ch As Integer = CInt(Val(If(values.ContainsKey("CH"), values("CH"), "1")))
                Return Reply(If(cmd = "AL~ch", CStr(ch), ch.ToString("X2")))
            Case "AL~ADJVALUP", "AL~ADJVALDN"
                If adjMode = "" Then Return Ng()
                adj(adjMode) = adj(adjMode) + If(cmd = "AL~ADJVALUP", 1, -1)
                Follow(adjMode)
                Return Ok()
            Case "AL~ADJVALREAD"
                If adjMode = "" Then Return Ng()
                Return Reply((adj(adjMode) And &HFFFF).ToString("X4"))
            Case "AL~ADJGET"
                ' The battery items read the supply voltage (psu_voltage_v, written by the supply).
                If adjMode.StartsWith("BATT") AndAlso SupplyVolts() > 0 Then Return Reply(CInt(SupplyVolts() * Val(Bench("radio.batt_ad_per_v", "110"))).ToString("X4"))
                Return Reply(CInt(Val(Bench("radio.adjget", "200"))).ToString("X4"))
            Case "AL~ADJSENSRUN"
                Return Reply(CInt(Val(Bench("radio.sens", "300"))).ToString("X4"))
            Case "AL~BER"
                ' The attenuator test (AL~TESTATT) leaves the receiver out of sync.
                Return Reply(If(attOn, "OOS", Bench("radio.ber", "0.00")))
            Case "AL~TEMP"
                Return Reply(Bench("radio.temp", "25"))
            Case "AL~BATT"
                ' Level from the supply voltage while the supply is on: 7.0 V and over 03, 6.7 02,
                ' 6.4 01, 5.5 00, lower "<0" (sleep); without the supply the bench key radio.batt.
                Dim v As Double = SupplyVolts()
                If v <= 0 Then Return Reply(Bench("radio.batt", "03"))
                Return Reply(If(v >= 7.0, "03", If(v >= 6.7, "02", If(v >= 6.4, "01", If(v >= 5.5, "00", "<0")))))
            Case "AL~BTWSTATE"
                Return Reply("02")
            Case "AL~ADDR", "AL~BTADDR"
                Return Reply(Bench("radio.btaddr", "2442BC000001"))
            Case "AL~UNIQUEIDREAD"
                Return Reply(HexOf(eeprom, &HFFFE0, 32))
            Case "AL~BTPR"
                values("BTPAIRED") = "1"
                If pairing.Count = 0 Then pairing.Add("2442BC0000A0")
                Return Ok()
            Case "AL~NOBT"
                pairing.Clear()
                values.Remove("BTPAIRED")
                Return Ok()
            Case "AL~BTSTT"
                Return Reply(If(values.ContainsKey("BTPAIRED"), "0107", "0100"))
            Case "AL~BTHS"
                Return Reply(If(values.ContainsKey("BTPAIRED"), "000107", "NO AUDIO STATE"))
            Case "AL~BTPI?"
                Return Reply(CStr(pairing.Count))
            Case "AL~IO"
                Dim io As String = If(values.ContainsKey("IO"), values("IO"), New String("0"c, 40))
                Return Reply("IO   " & io.Substring(24, 16) & "         " & io.Substring(0, 24))
            Case "AL~REGALL3"
                If Bench("radio.regall3", "1") = "0" Then Return Ng()
                Dim s As New System.Text.StringBuilder
                For i As Integer = 0 To 127
                    s.Append(regs(i).ToString("X4"))
                Next
                Return Reply(s.ToString())
            Case "AL~DSPTHRUvr"
                Return Reply("vr" & Bench("radio.dspver", "DSP00100"))
            Case "AL~DSPTHRUvl"
                Dim on1 As Boolean = values.ContainsKey("AL~VOX") AndAlso values("AL~VOX") <> "00" AndAlso Val(If(values.ContainsKey("VOXLV"), values("VOXLV"), "0")) = 1
                Return Reply("vl0000" & If(on1, "1", "0"))
            Case "AL~SDWRITE", "AL~SDERASE", "AL~SDSTERASE", "AL~SDSUM"
                If sound Is Nothing Then Return Ng()
                If cmd = "AL~SDERASE" Then Array.Clear(sound, 0, sound.Length)
                If cmd = "AL~SDSTERASE" Then Array.Clear(sound, soundFlashSize, sound.Length - soundFlashSize)
                If cmd = "AL~SDSUM" AndAlso Not SoundSumOk(1, soundNumber) Then Return Ng()
                Return Ok()
            Case "AL~SDCONNECT"
                Return Reply(If(sound Is Nothing, "NG", "CT"))
            Case "AL~SDRSUM"
                If sound Is Nothing Then Return Ng()
                Dim sum As Long = 0
                For n As Integer = 1 To soundNumber
                    Dim r As Integer = soundFlashSize + (n - 1) * 24
                    If sound(r) <> 0 Then sum += CLng(sound(r + 17)) << 24 Or CLng(sound(r + 18)) << 16 Or CLng(sound(r + 19)) << 8 Or sound(r + 20)
                Next
                Return vbCrLf & Reply((sum And &HFFFFFFFFL).ToString("X8"))
            Case "AL~SDCDR"
                Return vbCrLf & Reply(soundCode)
        End Select

        ' EEPROM: AL~F<address><R 64 bytes | M 256 bytes | L 1024 bytes | W hex data>
        m = Regex.Match(cmd, "^AL~F([0-9A-F]{4,5})([RML])$")
        If m.Success Then
            Dim n As Integer = If(m.Groups(2).Value = "R", 64, If(m.Groups(2).Value = "M", 256, 1024))
            Dim a As Integer = Convert.ToInt32(m.Groups(1).Value, 16)
            If a + n > eeprom.Length Then Return Ng()
            Return Reply(HexOf(eeprom, a, n))
        End If
        m = Regex.Match(cmd, "^AL~F([0-9A-F]{4,5})W((?:[0-9A-Fa-f]{2})+)$")
        If m.Success Then
            Dim a As Integer = Convert.ToInt32(m.Groups(1).Value, 16)
            Dim d As String = m.Groups(2).Value
            If a + d.Length \ 2 > eeprom.Length Then Return Ng()
            For i As Integer = 0 To d.Length \ 2 - 1
                eeprom(a + i) = Convert.ToByte(d.Substring(i * 2, 2), 16)
            Next
            Return Ok()
        End If
        ' CPU flash: AL~ROM<address>R reads 64 bytes, AL~ROM<address>W<hex> writes.
        m = Regex.Match(cmd, "^AL~ROM([0-9A-F]{1,8})R$")
        If m.Success Then
            Dim a As Integer = CInt(Convert.ToInt64(m.Groups(1).Value, 16) And &HFFFFFF)
            Dim s As New System.Text.StringBuilder
            For i As Integer = 0 To 63
                s.Append(RomAt(a + i).ToString("X2"))
            Next
            Return Reply(s.ToString())
        End If
        m = Regex.Match(cmd, "^AL~ROM([0-9A-F]{1,8})W((?:[0-9A-Fa-f]{2})+)$")
        If m.Success Then
            Dim a As Integer = CInt(Convert.ToInt64(m.Groups(1).Value, 16) And &HFFFFFF)
            For i As Integer = 0 To m.Groups(2).Value.Length \ 2 - 1
                rom(a + i) = Convert.ToByte(m.Groups(2).Value.Substring(i * 2, 2), 16)
            Next
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~REG(\d+)([RW])([0-9A-Fa-f]{0,4})$")
        If m.Success AndAlso CInt(m.Groups(1).Value) <= 127 Then
            Dim i As Integer = CInt(m.Groups(1).Value)
            If m.Groups(2).Value = "R" AndAlso m.Groups(3).Value = "" Then Return Reply(regs(i).ToString("X4"))
            If m.Groups(2).Value = "W" AndAlso m.Groups(3).Value <> "" Then
                regs(i) = Convert.ToInt32(m.Groups(3).Value, 16)
                Return Ok()
            End If
            Return Ng()
        End If
        m = Regex.Match(cmd, "^AL~CSM(\d{9})$")
        If m.Success Then
            For i As Integer = 0 To 8
                eeprom(&HFF0 + i) = CByte(&H30 + Val(m.Groups(1).Value.Substring(i, 1)))
            Next
            eeprom(&HFF9) = 0
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~(SER|CERT|TESTSAVE|CB|VOXLV|VOX|DSPVOX|CHE|CH|IO|SDCDW)(.+)$")
        If m.Success Then
            Select Case m.Groups(1).Value
                Case "TESTSAVE"
                    values("TESTSAVE") = m.Groups(2).Value
                Case "CH", "CHE"
                    If Not Regex.IsMatch(m.Groups(2).Value, "^\d{2}$") Then Return Ng()
                    values("CH") = m.Groups(2).Value
                Case "IO"
                    If Not Regex.IsMatch(m.Groups(2).Value, "^[01]{40}$") Then Return Ng()
                    values("IO") = m.Groups(2).Value
                Case "VOXLV"
                    values("VOXLV") = m.Groups(2).Value
                Case "SDCDW"
                    soundCode = m.Groups(2).Value
                    Return vbCrLf & Ok()
                Case "CB", "VOX"
                    values("AL~" & m.Groups(1).Value) = m.Groups(2).Value.PadLeft(2, "0"c)
                Case Else
                    values("AL~" & m.Groups(1).Value) = m.Groups(2).Value
            End Select
            Return Ok()
        End If
        ' Adjustment: AL~ADJ<item> selects the register that ADJVALUP/DN/READ work on.
        m = Regex.Match(cmd, "^AL~ADJ([A-Z0-9]+)$")
        If m.Success Then
            adjMode = m.Groups(1).Value
            If Not adj.ContainsKey(adjMode) Then adj(adjMode) = ADJ_START
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~SDADD([0-9A-F]{6})([0-9A-F]{2})$")
        If m.Success Then
            soundFlashSize = Convert.ToInt32(m.Groups(1).Value, 16)
            soundNumber = Convert.ToInt32(m.Groups(2).Value, 16)
            If sound Is Nothing Then sound = New Byte(&HFFFFFF) {}
            Return vbCrLf & Ok()
        End If
        m = Regex.Match(cmd, "^AL~SDASUM([0-9A-F]{2})([0-9A-F]{2})$")
        If m.Success Then
            If sound Is Nothing OrElse Not SoundSumOk(1, Convert.ToInt32(m.Groups(2).Value, 16)) Then Return Ng()
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~SDSTREAD([0-9A-F]{2})$")
        If m.Success Then
            Dim r(25) As Byte
            Dim n As Integer = Convert.ToInt32(m.Groups(1).Value, 16)
            If sound IsNot Nothing AndAlso n >= 1 Then Array.Copy(sound, soundFlashSize + (n - 1) * 24, r, 0, 24)
            r(24) = 13
            r(25) = 10
            Return latin.GetString(r)
        End If
        ' A voice plays when its record is on the sound flash.
        m = Regex.Match(cmd, "^AL~VOICE(\d+)$")
        If m.Success Then
            Dim n As Integer = CInt(m.Groups(1).Value)
            If n < 1 OrElse n > soundNumber OrElse sound(soundFlashSize + (n - 1) * 24) = 0 Then Return Ng()
            Return Ok()
        End If
        ' Key presses (S short, L long): the last one is the bench key radio.key.
        m = Regex.Match(cmd, "^AL~KEY([SL])(.+)$")
        If m.Success Then
            SetBench("radio.key", m.Groups(1).Value & m.Groups(2).Value)
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~BTPI(\d+)$")
        If m.Success Then
            If CInt(m.Groups(1).Value) >= pairing.Count Then Return Ng()
            Return Reply(pairing(CInt(m.Groups(1).Value)))
        End If
        ' PS keys of the radio's own Bluetooth module: AL~PSWk,<hex bytes> stores key k (whole
        ' words: a last odd byte is padded with 00), AL~PSRk reads it (data, CRLF, OK, CRLF),
        ' AL~PSARaaaa reads it by its store address (&H28A + k for keys 0 to 49, &H2258 + k - 50
        ' for keys 50 to 99). A key never written answers NG.
        m = Regex.Match(cmd, "^AL~PSW([0-9A-Fa-f]{1,2}),((?:[0-9A-Fa-f]{2})+)$")
        If m.Success Then
            values("PS" & Convert.ToInt32(m.Groups(1).Value, 16).ToString("X2")) = m.Groups(2).Value.ToUpper() & If(m.Groups(2).Value.Length Mod 4 = 2, "00", "")
            Return Ok()
        End If
        m = Regex.Match(cmd, "^AL~PS(R|AR)([0-9A-Fa-f]{1,4})$")
        If m.Success Then
            Dim k As Integer = Convert.ToInt32(m.Groups(2).Value, 16)
            If m.Groups(1).Value = "AR" Then
                If k >= &H28A AndAlso k <= &H2BB Then
                    k -= &H28A
                ElseIf k >= &H2258 AndAlso k <= &H2289 Then
                    k = k - &H2258 + 50
                Else
                    Return Ng()
                End If
            End If
            If Not values.ContainsKey("PS" & k.ToString("X2")) Then Return Ng()
            Return Reply(values("PS" & k.ToString("X2"))) & Ok()
        End If
        m = Regex.Match(cmd, "^AL~BTPC([0-9A-Fa-f]{12})$")
        If m.Success Then
            If Not pairing.Remove(m.Groups(1).Value) Then Return Ng()
            Return Ok()
        End If
        ' The X82's receive tests (sense of a band, ATT, TR2280) answer the receive frequency in Hz.
        If Norm(Bench("radio.model", "DJ-DPS70")) = Norm("DJ-X82") AndAlso Regex.IsMatch(cmd, "^AL~TEST(BP\d|ATT|TR2280)$") Then Return Reply(Bench("radio.rx_hz", "145000000"))
        ' LCD timing: eight numbers, each followed by a comma.
        If Regex.IsMatch(cmd, "^AL~LCDSYNC(\d+,){8}$") Then Return Ok()
        ' Settings and test items that the radio only takes: mode, frequency, keys, LCD, ...
        If Regex.IsMatch(cmd, "^AL~(TEST[A-Z0-9_]+|TX(10|20|25|DATA)?|RXW|RXMODE\w+|BASICMODE\d+|FREQ\d+|VOL\d*|RADIOVOL\d*|KEY\w+|LCD\w*|FORMAT[01]|BTCR2[0-9A-F]+|BTSID[0-9A-Fa-f]{12}|2485\w+|2571H\w+|MODU\w*)$") Then
            Return Ok()
        End If
        ' AL~<model name> opens the factory commands of that model only.
        If cmd.StartsWith("AL~") AndAlso Norm(cmd.Substring(3)) = Norm(Bench("radio.model", "DJ-DPS70")) Then Return Ok()
        Return Ng()
    End Function

    ''' <summary>Sets radio.freq, radio.pow or radio.dev to the steps the item's register has moved.</summary>
    Private Sub Follow(item As String)
        Dim key As String = If(item.StartsWith("FREQ"), "radio.freq", If(item.StartsWith("POW"), "radio.pow", If(item.StartsWith("DEV"), "radio.dev", "")))
        If key <> "" Then SetBench(key, CStr(If(adj.ContainsKey(item), adj(item), ADJ_START) - ADJ_START))
    End Sub

    ''' <summary>The supply's output voltage (bench key psu_voltage_v, written by native/TMI.c), 0 when off.</summary>
    Private Shared Function SupplyVolts() As Double
        Return Val(Bench("psu_voltage_v", "0"))
    End Function

    Private Function SoundSumOk(first As Integer, last As Integer) As Boolean
        For n As Integer = first To last
            Dim r As Integer = soundFlashSize + (n - 1) * 24
            If sound(r) = 0 Then Continue For
            Dim start As Integer = CInt(sound(r + 1)) << 16 Or CInt(sound(r + 2)) << 8 Or sound(r + 3)
            Dim size As Integer = CInt(sound(r + 4)) << 16 Or CInt(sound(r + 5)) << 8 Or sound(r + 6)
            Dim sum As Long = 0
            For i As Integer = start To start + size - 1
                sum += sound(i)
            Next
            If (sum And &HFFFFFFFFL) <> (CLng(sound(r + 17)) << 24 Or CLng(sound(r + 18)) << 16 Or CLng(sound(r + 19)) << 8 Or sound(r + 20)) Then Return False
        Next
        Return True
    End Function

    '=======================================================
    '       BINARY FRAMES
    '=======================================================
    ''' <summary>FF FE, code, payload, checksum (low byte of the sum of bytes 2 to 1030).</summary>
    Private Sub FlashFrame()
        Dim f(1031) As Byte
        f(0) = &HFF
        If Not ReadInto(f, 1, 1031) Then Return
        Dim sum As Integer = 0
        For i As Integer = 2 To 1030
            sum += f(i)
        Next
        Dim code As String = latin.GetString(f, 2, 2)
        If f(1) <> &HFE OrElse (sum And &HFF) <> f(1031) OrElse Not flashMode Then
            Send(Ng())
            Return
        End If
        Select Case code
            Case "BE"
                ' Each 3-byte address names the last byte of a block (bit 0 cleared). The R8C
                ' blocks are known; any other block runs down to the end of the next lower block
                ' named, or to the start of its 64 KB segment.
                Dim ends As New List(Of Integer)
                For i As Integer = 4 To 1028 Step 3
                    If f(i) = &HFF AndAlso f(i + 1) = &HFF AndAlso f(i + 2) = &HFF Then Exit For
                    ends.Add((CInt(f(i)) << 16 Or CInt(f(i + 1)) << 8 Or f(i + 2)) Or 1)
                Next
                For Each e As Integer In ends
                    Dim low As Integer = e And &HFF0000
                    For Each o As Integer In ends
                        If o < e AndAlso o + 1 > low Then low = o + 1
                    Next
                    If R8C_BLOCKS.ContainsKey(e) Then low = R8C_BLOCKS(e)
                    For Each a As Integer In New List(Of Integer)(rom.Keys)
                        If a >= low AndAlso a <= e Then rom.Remove(a)
                    Next
                Next
                Send("BE" & vbCrLf)
            Case "PG"
                Dim a As Integer = CInt(f(4)) << 16 Or CInt(f(5)) << 8 Or f(6)
                For i As Integer = 0 To 1023
                    rom(a + i) = f(7 + i)
                Next
                Send("PG" & vbCrLf)
            Case "ED"
                flashMode = False
                Send("ED" & vbCrLf)
            Case Else
                Send(Ng())
        End Select
    End Sub

    ''' <summary>SDW/SDE, 3 address bytes, length - 1, 256 data bytes, checksum of bytes 0 to 262.</summary>
    Private Sub SoundFrame(third As Integer)
        Dim f(263) As Byte
        f(0) = &H53
        f(1) = &H44
        f(2) = CByte(third)
        If Not ReadInto(f, 3, 261) Then Return
        Dim sum As Integer = 0
        For i As Integer = 0 To 262
            sum += f(i)
        Next
        If (sum And &HFF) <> f(263) OrElse sound Is Nothing Then
            Send(Ng())
        ElseIf third = &H45 Then
            Send(Ok())
        Else
            Dim a As Integer = CInt(f(3)) << 16 Or CInt(f(4)) << 8 Or f(5)
            Array.Copy(f, 7, sound, a, Math.Min(f(6) + 1, sound.Length - a))
            Send("PG" & vbCrLf)
        End If
    End Sub

    ''' <summary>"fw", 6 hex address characters, 256 data bytes, CR LF.</summary>
    Private Sub DspFrame()
        Dim f(265) As Byte
        f(0) = &H66
        If Not ReadInto(f, 1, 265) Then Return
        Dim a As Integer = Convert.ToInt32(latin.GetString(f, 2, 6), 16)
        If a + 256 > dspFlash.Length Then
            Send("fb" & vbCrLf)
            Return
        End If
        Array.Copy(f, 8, dspFlash, a, 256)
        Send("fc" & vbCrLf)
    End Sub

    Private Sub DspCommand(cmd As String)
        Select Case cmd
            Case "vr"
                Send("vr" & Bench("radio.dspver", "DSP00100") & vbCrLf)
            Case "fi"
                Send("ok" & vbCrLf)
            Case "fe1"
                For i As Integer = 0 To dspFlash.Length - 1
                    dspFlash(i) = &HFF
                Next
                Send("ok" & vbCrLf)
                System.Threading.Thread.Sleep(300)
                Send("fc" & vbCrLf)
            Case "sc"
                Dim sum As Integer = 0
                For Each b As Byte In dspFlash
                    sum += b
                Next
                Send("ok" & vbCrLf)
                System.Threading.Thread.Sleep(300)
                Send("sc" & (sum And &HFFFF) & vbCrLf)
            Case "gp"
                dspMode = 0
                Send("ok" & vbCrLf)
            Case Else
                Send("fb" & vbCrLf)
        End Select
    End Sub

    '=======================================================
    '       STATE HELPERS
    '=======================================================
    Private Function RomAt(a As Integer) As Byte
        If rom.ContainsKey(a) Then Return rom(a)
        Return &HFF
    End Function

    Private Shared Function HexOf(mem() As Byte, a As Integer, n As Integer) As String
        Dim s As New System.Text.StringBuilder
        For i As Integer = a To a + n - 1
            s.Append(mem(i).ToString("X2"))
        Next
        Return s.ToString()
    End Function

    Private Shared Function Norm(s As String) As String
        Return s.Trim().Replace("-", "")
    End Function

    Private Shared Function Reply(s As String) As String
        Return s & vbCrLf
    End Function

    Private Shared Function Ok() As String
        Return "OK" & vbCrLf
    End Function

    Private Shared Function Ng() As String
        Return "NG" & vbCrLf
    End Function

    '=======================================================
    '       BENCH FILE (key=value lines, # comments)
    '=======================================================
    Private Shared Function BenchPath() As String
        Dim p As String = Environment.GetEnvironmentVariable("BENCH")
        Return If(String.IsNullOrEmpty(p), "stubs/bench.txt", p)
    End Function

    Friend Shared Function Bench(key As String, dflt As String) As String
        If Not System.IO.File.Exists(BenchPath()) Then Return dflt
        For Each l As String In System.IO.File.ReadAllLines(BenchPath())
            If l.StartsWith("#") OrElse Not l.Contains("=") Then Continue For
            If l.Substring(0, l.IndexOf("=")).Trim() = key Then Return l.Substring(l.IndexOf("=") + 1)
        Next
        Return dflt
    End Function

    Private Shared Sub SetBench(key As String, value As String)
        Dim lines As New List(Of String)
        If System.IO.File.Exists(BenchPath()) Then lines.AddRange(System.IO.File.ReadAllLines(BenchPath()))
        Dim found As Boolean = False
        For i As Integer = 0 To lines.Count - 1
            If Not lines(i).StartsWith("#") AndAlso lines(i).Contains("=") AndAlso lines(i).Substring(0, lines(i).IndexOf("=")).Trim() = key Then
                lines(i) = key & "=" & value
                found = True
            End If
        Next
        If Not found Then lines.Add(key & "=" & value)
        System.IO.File.WriteAllLines(BenchPath(), lines)
    End Sub

    '=======================================================
    '       LINE
    '=======================================================
    ''' <summary>Reads the stream on its own thread, echoing each chunk as it arrives.</summary>
    Private Sub ReadLoop()
        Dim buf(4095) As Byte
        Try
            Do
                Dim n As Integer = port.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                Dim chunk(n - 1) As Byte
                Array.Copy(buf, chunk, n)
                If echoOn Then outbox.Add(chunk)
                inbox.Add(chunk)
            Loop
        Catch ex As Exception
        End Try
        inbox.CompleteAdding()
    End Sub

    ''' <summary>The next byte; -1 when none comes within timeout ms (-1 waits), -2 when the line is closed.</summary>
    Private Function NextByte(timeout As Integer) As Integer
        Dim p As Integer = PeekByte(timeout)
        If p < 0 Then Return p
        pendingAt += 1
        Return pending(pendingAt - 1)
    End Function

    Private Function PeekByte(timeout As Integer) As Integer
        Do While pendingAt >= pending.Length
            If closed Then Return -2
            Dim chunk() As Byte = Nothing
            If Not inbox.TryTake(chunk, timeout) Then
                If Not inbox.IsCompleted Then Return -1
                closed = True
                Return -2
            End If
            pending = chunk
            pendingAt = 0
        Loop
        Return pending(pendingAt)
    End Function

    ''' <summary>Fills buf(from .. from + count - 1); False if the line goes quiet for 2 s or closes.</summary>
    Private Function ReadInto(buf() As Byte, from As Integer, count As Integer) As Boolean
        For i As Integer = from To from + count - 1
            Dim b As Integer = NextByte(2000)
            If b < 0 Then Return False
            buf(i) = CByte(b)
        Next
        Return True
    End Function

    Private Sub Send(s As String)
        outbox.Add(latin.GetBytes(s))
    End Sub

    ''' <summary>Writes echo and replies in order on its own thread, so that reading never waits.</summary>
    Private Sub WriteLoop()
        Try
            For Each b() As Byte In outbox.GetConsumingEnumerable()
                port.Write(b, 0, b.Length)
                port.Flush()
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
