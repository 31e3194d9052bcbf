Imports System.Reflection

''' <summary>The Command tab, its one-shot buttons and the text tools against the radio stand-in.</summary>
Public Class CommandTests

    ''' <summary>
    ''' A fixed folder name, unlike the Bluetooth tests, so files from earlier runs can remain;
    ''' tests delete what they match on.
    ''' </summary>
    Private Shared ReadOnly Tmp As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "cmdtests")).FullName

    Private Shared Function Radio(cmd As String) As String
        ' This talks to the radio straight through the form's port and then closes it so the
        ' program's own buttons can open it; it is called only inside Run.
        Dim r = Form.sio.SioSendData(cmd, 500)
        Form.sio.SioClose()
        Return r
    End Function

    Private Shared Sub Key(box As Control, k As Keys)
        ' OnKeyDown is protected; calling it raises KeyDown as a key press in that box would.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(k)})
    End Sub

    Private Shared Sub Drop(target As Control, file As String)
        ' The drop carries one path in FileDrop format, which is what the program's DragDrop
        ' handlers read.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Holds Ctrl and Shift down (or lets them go) in Mono's X11 keyboard state, read by Control.ModifierKeys.</summary>
    Private Shared Sub HoldCtrlShift(down As Boolean)
        Dim kb = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim table = CType(kb.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(kb), Byte())
        ' 0x10 and 0x11 are the Shift and Control virtual-key codes; a set 0x80 bit marks a key as
        ' down.
        table(&H10) = If(down, CByte(&H80), CByte(0))
        table(&H11) = If(down, CByte(&H80), CByte(0))
    End Sub

    <Fact>
    Public Sub TypedCommandsGetTheirReplies()
        SetBench("radio.version", "ver 2_00_020")
        Run(Sub()
                Dim keep = {Form.txtCmd0.Text, Form.txtCmd1.Text, Form.txtCmd5.Text}
                ' With both comment options on, text before "AL~" and after "//" is dropped and
                ' spaces trimmed, so "read version AL~VER   // the version" sends "AL~VER".
                Form.chkCommentHead.Checked = True
                Form.chkCommentTail.Checked = True
                Form.txtCmd0.Text = "read version AL~VER   // the version"
                Click(Form.btnCmd0)
                Assert.Equal("AL~VER", Form.txtCmdConfirm.Text)
                Assert.Equal("ver 2_00_020", Form.txtRes.Text.Trim())

                ' F4 in any box sends the fourth box.
                Form.txtCmd3.Text = "AL~WHO"
                ' F4 is pressed in box 5, yet box 3, the fourth box, is sent.
                Key(Form.txtCmd5, Keys.F4)
                Assert.Equal("AL~WHO", Form.txtCmdConfirm.Text)
                Assert.Equal("DJ-DPS70", Form.txtRes.Text.Trim())

                ' An unknown command: the radio says NG.
                Form.txtCmd1.Text = "AL~NOSUCH"
                Key(Form.txtCmd1, Keys.Enter)
                Assert.Equal("NG", Form.txtRes.Text.Trim())

                ' A line with only a comment: nothing is sent.
                Form.txtCmd5.Text = "// only a note"
                ' Cleared first, so an empty result shows nothing was sent.
                Form.txtRes.Text = ""
                Click(Form.btnCmd5)
                Assert.Equal("", Form.txtCmdConfirm.Text)
                Assert.Equal("", Form.txtRes.Text)

                Form.chkCommentHead.Checked = False
                Form.chkCommentTail.Checked = False
                Form.txtCmd0.Text = keep(0)
                Form.txtCmd1.Text = keep(1)
                Form.txtCmd5.Text = keep(2)
            End Sub)
    End Sub

    <Fact>
    Public Sub HeadsetColouredBoxGoesToTheBtPort()
        ' Nothing in the program colours a box so; a box in that colour is sent to sio4.
        SetBench("radio.btaddr", "2442BC0000FF")
        ' HScolor is a private field, read by reflection.
        Dim hs = CType(GetType(Form1).GetField("HScolor", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), Drawing.Color)
        Run(Sub()
                Dim keep = Form.txtCmd2.Text
                Form.txtCmd2.Text = "AL~ ADDR"
                Form.txtCmd2.BackColor = hs
                Click(Form.btnCmd2)
                ' The space is removed from the box itself, and the reply is a 12-digit address
                ' that is not the radio's, so the box went to the other port.
                Assert.Equal("AL~ADDR", Form.txtCmd2.Text)
                Assert.Matches("^[0-9A-F]{12}", Form.txtRes.Text)
                Assert.DoesNotContain("2442BC0000FF", Form.txtRes.Text)
                Form.txtCmd2.BackColor = Drawing.SystemColors.Window
                Form.txtCmd2.Text = keep
            End Sub)
        ' The radio's address is set back for later tests.
        SetBench("radio.btaddr", "2442BC000001")
    End Sub

    <Fact>
    Public Sub BanksSaveTheLeftBankAndLoadTheChosenOne()
        ' Bank 7 has two lines in cmdNN:text form; bank 8 has no file.
        File.WriteAllLines(Path.Combine(Dir, "cmd_bank_7.ini"), {"cmd02:AL~VER", "cmd31:AL~WHO // last"})
        File.Delete(Path.Combine(Dir, "cmd_bank_8.ini"))
        Run(Sub()
                Dim banks = Enumerable.Range(0, 32).Select(Function(i) CType(Form.Controls.Find("rdoCmdBank" & i, True)(0), RadioButton)).ToArray()
                Dim was = banks.FirstOrDefault(Function(r) r.Checked)
                Dim texts = Enumerable.Range(0, 32).Select(Function(i) Form.Controls.Find("txtCmd" & i, True)(0).Text).ToArray()
                Form.TabControl1.SelectedTab = Form.TabPageCommand
                ' Leaving bank 6 writes the boxes to cmd_bank_6.ini with two-digit indexes, then
                ' bank 7's file is loaded.
                banks(6).Checked = True
                Form.txtCmd2.Text = "bank six"
                banks(7).Checked = True
                Assert.Contains("cmd02:bank six", File.ReadAllLines(Path.Combine(Dir, "cmd_bank_6.ini")))
                Assert.Equal("AL~VER", Form.txtCmd2.Text)
                Assert.Equal("AL~WHO // last", Form.txtCmd31.Text)

                ' A bank with no file yet comes up empty.
                banks(8).Checked = True
                Assert.Equal("", Form.txtCmd2.Text)
                banks(6).Checked = True
                Assert.Equal("bank six", Form.txtCmd2.Text)

                ' The previously checked bank is restored, or bank 6 unchecked if none was; then
                ' every box gets its old text back.
                If was IsNot Nothing Then was.Checked = True Else banks(6).Checked = False
                For i = 0 To 31
                    Form.Controls.Find("txtCmd" & i, True)(0).Text = texts(i)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub OneShotCommands()
        SetBench("radio.frontver", "ver 1_02_003")
        SetBench("radio.lcd", "CH 12 FM")
        Run(Sub()
                ' The count is kept so the clicks that follow are shown to open no message box.
                Dim before = Messages.Count
                Click(Form.btnWho)
                Assert.Equal("DJ-DPS70", Form.txtWho.Text)
                Click(Form.btnFrontVer)
                Assert.Equal("ver 1_02_003", Form.txtFrontVer.Text)
                Click(Form.btnALLCD)
                ' The LCD reply may carry trailing NUL characters.
                Assert.Equal("CH 12 FM", Form.txtRes.Text.TrimEnd(ChrW(0)))
                Click(Form.btnTestMode)
                Click(Form.btnEzRestart)
                Assert.Equal(before, Messages.Count)

                ' The area is filled with ones first so the clear is visible in the read below.
                Radio("AL~F00280W1111111111111111")
                Click(Form.btnPsLink0Clear)
                Assert.Equal("Power OFF -> ON, DJ-X82 unit", LastMessage())
                Assert.StartsWith("0000000000000000FF", Radio("AL~F00280R"))

                ' ++++ is for another module: the radio's answer is shown as it is.
                Click(Form.btnPlus4)
                Assert.Equal("NG", LastMessage())
                ' The button text stays "++++" whatever the reply.
                Assert.Equal("++++", Form.btnPlus4.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CsmSerialAndCertificationReadAndWrite()
        Run(Sub()
                Form.txtCSM.Text = ""
                Click(Form.btnCSM)
                ' Reading into an empty box leaves it empty.
                Assert.Equal("", Form.txtCSM.Text)

                ' A filled box without Ctrl+Shift is not written.
                Form.txtSer.Text = "SN0042"
                Click(Form.btnSer)
                Assert.Equal("can't write", LastMessage())

                HoldCtrlShift(True)
                ' The keys are released in Finally so a failing step cannot leave Ctrl+Shift held
                ' for later tests.
                Try
                    Form.txtCSM.Text = "123456789"
                    Click(Form.btnCSM)
                    Click(Form.btnSer)
                    Form.txtCert.Text = "CERT-7"
                    Click(Form.btnCert)
                Finally
                    HoldCtrlShift(False)
                End Try

                ' The boxes are cleared, then read back, so the values can only come from the
                ' radio.
                Click(Form.btnCSMclr)
                Click(Form.btnSerClr)
                Click(Form.btnCertClr)
                Click(Form.btnCSM)
                Click(Form.btnSer)
                Click(Form.btnCert)
                Assert.Equal("123456789", Form.txtCSM.Text)
                Assert.Equal("SN0042", Form.txtSer.Text)
                Assert.Equal("CERT-7", Form.txtCert.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EepromBlocksAllAreasAndPcFile()
        Dim dump = Path.Combine(Tmp, "eeprom.txt")
        File.Delete(dump)
        Dim bad = Path.Combine(Tmp, "noteeprom.txt")
        File.WriteAllText(bad, "[0000] 12" & vbCrLf)
        Run(Sub()
                ' 64 bytes 00 to 3F as 128 hex digits.
                Dim page = String.Concat(Enumerable.Range(0, 64).Select(Function(i) i.ToString("X2")))
                Radio("AL~F0E00W" & page)
                Radio("AL~F0300W" & page)
                ' Read both blocks into the program, zero them on the radio, write back from the
                ' program, and the radio must hold the page again.
                Click(Form.btnBKread)
                Click(Form.btnBK2read)
                Assert.Equal("BK2 read OK", Form.txtRes.Text)
                Radio("AL~F0E00W" & New String("0"c, 128))
                Radio("AL~F0300W" & New String("0"c, 128))
                Click(Form.btnBKwrite)
                Assert.Equal("BK write OK", Form.txtRes.Text)
                Click(Form.btnBK2write)
                Assert.Equal("BK2 write OK", Form.txtRes.Text)
                Assert.Equal(page, Radio("AL~F0E00R"))
                Assert.Equal(page, Radio("AL~F0300R"))

                ' All read, to the PC, changed on the radio, back from the PC, all write.
                Radio("AL~F2000W" & page)
                Click(Form.btnAllRead)
                Assert.Equal("EEPROM丸ごと読出完了", LastMessage())
                Files.Enqueue(dump)
                Click(Form.btnEEPROMsave)
                Assert.Equal("保存成功", LastMessage())
                ' Each dump line is an address in brackets followed by its data.
                Assert.Contains("[02000] " & page, File.ReadAllLines(dump))
                ' Saving onto the same file again replaces the dump.
                Files.Enqueue(dump)
                Click(Form.btnEEPROMsave)
                Radio("AL~F2000W" & New String("0"c, 128))
                Files.Enqueue(dump)
                ' The radio area was zeroed after the save, so the later read proves All write
                ' used the loaded file.
                Click(Form.btnEEPROMload)
                Assert.Equal("読出成功", LastMessage())
                Click(Form.btnAllWrite)
                Assert.Equal("大体全エリア書込成功", LastMessage())
                Assert.Equal(page, Radio("AL~F2000R"))

                ' One short line is not a dump; loading it fails and turns All write off.
                Files.Enqueue(bad)
                Click(Form.btnEEPROMload)
                Assert.Equal("読出失敗", LastMessage())
                Assert.False(Form.btnAllWrite.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TextTools()
        Run(Sub()
                ' These three buttons are hidden in the designer and nothing shows them.
                Dim hidden = {Form.btnMakeSMS, Form.btnExpandSMS, Form.btnHex2Bin}
                For Each b In hidden
                    b.Visible = True
                Next
                Form.txtSMS.Text = "AB"
                Click(Form.btnMakeSMS)
                ' Each character becomes four hex digits, 0041 and 0042, padded with zeros to 128
                ' digits: 8 + 120.
                Assert.Equal("00410042" & New String("0"c, 120), Form.txtFC.Text)
                Form.txtSMS.Text = Form.txtFC.Text
                Click(Form.btnExpandSMS)
                Assert.Equal("AB", Form.txtFC.Text.TrimEnd(ChrW(0)))

                Form.txtFC.Text = ""
                Form.txtSMS.Text = "A5"
                Click(Form.btnHex2Bin)
                ' A5 hex is 1010 0101.
                Assert.Equal("10100101", Form.txtFC.Text)

                Form.txtRegExPlain.Text = "name AL-EME80 end"
                Form.txtRegExPattern.Text = "AL-\w+"
                Form.txtRegExReplace.Text = "X"
                Click(Form.btnRegExJudgeAndExtract)
                Assert.Equal("AL-EME80", Form.txtRegExResult.Text)
                Click(Form.btnRegExJudgeAndRemove)
                Assert.Equal("name X end", Form.txtRegExResult.Text)
                Form.txtRegExPattern.Text = "^nothing$"
                Click(Form.btnRegExJudgeAndRemove)
                Assert.Equal("NG", LastMessage())
                ' The regex boxes are left with these fixed texts.
                Form.txtRegExPlain.Text = "Test"
                Form.txtRegExPattern.Text = "^Test$"
                Form.txtRegExReplace.Text = ""
                For Each b In hidden
                    b.Visible = False
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub CharacterCodeIsTheShiftJisCode()
        ' Asc works in code page 932, as on the Japanese PCs the program is made for.
        Run(Sub()
                Form.txtCharacter.Text = "A"
                Click(Form.btnGetCharInfo)
                Assert.Equal("41", Form.txtCharCode.Text)
                Form.txtCharacter.Text = "名"
                Click(Form.btnGetCharInfo)
                ' 名 has the two-byte code 96BC, so Asc returns a negative Integer, 0x96BC −
                ' 0x10000 = −26948, shown as FFFF96BC.
                Assert.Equal("FFFF96BC", Form.txtCharCode.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WhiteningCrc()
        ' CRC-16 (x^16+x^12+x^5+1, start 0) of "123456789" is 31C3.
        Run(Sub()
                ' The bytes are ASCII '1' to '9'; the length box shows 9 in hex and decimal.
                Form.txtSMS.Text = "31 32 33 34 35 36 37 38 39"
                Click(Form.btnWhitening)
                Assert.Equal("31C3", Form.txtCRC.Text)
                Assert.Equal("0x9(9)", Form.txtByte.Text)
                ' Data and CRC XORed with PN9 (FF E1 1D 9A ...).
                Assert.Equal("CED32EAED8B3041CD34B11", Form.txtFC.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileCompareAndManualScript()
        Dim s70 = Directory.CreateDirectory(Path.Combine(Tmp, "s70")).FullName
        Dim m60 = Directory.CreateDirectory(Path.Combine(Tmp, "m60")).FullName
        File.WriteAllLines(s70 & "\ad.c", {"a", "b", "c"})
        File.WriteAllLines(m60 & "\ad.c", {"a", "B", "c"})
        File.WriteAllLines(s70 & "\beep.c", {"x"})
        File.WriteAllLines(m60 & "\beep.c", {"x"})
        Dim script = Path.Combine(Tmp, "script.csv")
        ' Each row is command, optional reply pattern, optional wait; row 3's NG fails ^OK$, so
        ' the run stops and row 4 is never sent.
        File.WriteAllLines(script, {"AL~WHO,^DJ-DPS70$,500", "AL~VER", "AL~NOSUCH,^OK$", "AL~WHO"})
        Run(Sub()
                Dim keep = {Form.txtFile1.Text, Form.txtFile2.Text}
                Form.txtFile1.Text = s70
                Form.txtFile2.Text = m60
                Click(Form.btnFC3)
                Dim lines = Form.txtFC.Text.Split({vbCrLf}, StringSplitOptions.None)
                Assert.Equal("      [ad.c] S70<>M60@2", lines(0))
                Assert.Equal("    [beep.c] S70=M60", lines(1))
                Assert.Equal("      [bk.c] OK", lines(2))
                Form.txtFile1.Text = keep(0)
                Form.txtFile2.Text = keep(1)

                Form.txtManualRes.Text = ""
                Drop(Form.txtManualCmd, script)
                Assert.Equal("ERROR at line 3", LastMessage())
                ' Each result line is "n) command,reply"; the failing row adds [NG]; AL~VER's
                ' expected reply is asked of the radio again.
                Assert.Equal("1) AL~WHO,DJ-DPS70" & vbCrLf & "2) AL~VER," & Radio("AL~VER") & vbCrLf & "3) AL~NOSUCH,NG[NG]" & vbCrLf & vbCrLf, Form.txtManualRes.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BmpAndFontConverters()
        ' An 8-bit BMP 4 x 2: bottom row 0,255,0,255, top row 255,255,0,0.
        Dim bmp As New List(Of Byte)
        ' Size = 14 file header + 40 info header + 1024 palette (256 × 4) + 8 pixel bytes; 4-byte
        ' rows need no padding.
        Dim size = 14 + 40 + 1024 + 8
        bmp.AddRange({&H42, &H4D}) : bmp.AddRange(BitConverter.GetBytes(size)) : bmp.AddRange(New Byte(3) {}) : bmp.AddRange(BitConverter.GetBytes(14 + 40 + 1024))
        bmp.AddRange(BitConverter.GetBytes(40)) : bmp.AddRange(BitConverter.GetBytes(4)) : bmp.AddRange(BitConverter.GetBytes(2))
        bmp.AddRange({1, 0, 8, 0}) : bmp.AddRange(New Byte(23) {}) : bmp.AddRange(New Byte(1023) {})
        ' BMP rows are stored bottom row first.
        bmp.AddRange({0, 255, 0, 255, 255, 255, 0, 0})
        Dim file = Path.Combine(Tmp, "pic.bmp")
        IO.File.WriteAllBytes(file, bmp.ToArray())
        ' A 24-bit BMP 3 x 2, each row padded to 12 bytes: bottom row starts 255,0,255, top row 0,255,0.
        bmp.Clear()
        ' No palette here, so pixel data starts at 54.
        bmp.AddRange({&H42, &H4D}) : bmp.AddRange(BitConverter.GetBytes(14 + 40 + 24)) : bmp.AddRange(New Byte(3) {}) : bmp.AddRange(BitConverter.GetBytes(14 + 40))
        bmp.AddRange(BitConverter.GetBytes(40)) : bmp.AddRange(BitConverter.GetBytes(3)) : bmp.AddRange(BitConverter.GetBytes(2))
        bmp.AddRange({1, 0, 24, 0}) : bmp.AddRange(New Byte(23) {})
        ' Three pixels of three bytes are 9 bytes, padded to 12 per row.
        bmp.AddRange({255, 0, 255, 0, 0, 0, 0, 0, 0, 7, 7, 7, 0, 255, 0, 0, 0, 0, 0, 0, 0, 7, 7, 7})
        Dim file24 = Path.Combine(Tmp, "pic24.bmp")
        IO.File.WriteAllBytes(file24, bmp.ToArray())
        Dim font = Path.Combine(Tmp, "font.txt")
        IO.File.WriteAllLines(font, {"0x80,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00,0x00"})
        Run(Sub()
                ' The option is set only for the two drops and then cleared; each .h is written
                ' beside its .bmp.
                Form.chkBMPtoBINonly.Checked = True
                Drop(Form.txtLCDbmpConvert, file)
                Drop(Form.txtLCDbmpConvert, file24)
                Form.chkBMPtoBINonly.Checked = False
                ' 255 becomes 1 and 0 becomes 0, top row first: 255,255,0,0 gives 1100.
                Assert.Equal({"1100", "0101"}, IO.File.ReadAllLines(Path.Combine(Tmp, "pic.h")))
                ' The first three bytes of each row, the top row read past the bottom row's padding.
                Assert.Equal({"010", "101"}, IO.File.ReadAllLines(Path.Combine(Tmp, "pic24.h")))

                Drop(Form.txtFontConvert, font)
                ' The converted font is written beside the input as font_new.txt.
                Assert.True(IO.File.Exists(Path.Combine(Tmp, "font_new.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub LmxLoadersAndTxtToMac()
        Dim txt2571 = Path.Combine(Tmp, "r2571.txt")
        ' R43 down to R0 with value (43-i)*0x10000 + i: i=0 gives R43 0x2B0000, i=43 gives R0
        ' 0x00002B.
        IO.File.WriteAllLines(txt2571, Enumerable.Range(0, 44).Select(Function(i) "R" & (43 - i) & vbTab & "0x" & ((43 - i) * &H10000 + i).ToString("X6")))
        Dim mac2485 = Path.Combine(Tmp, "r2485.mac")
        IO.File.WriteAllLines(mac2485, Enumerable.Range(0, 8).Select(Function(i) "VALUE" & i.ToString("00") & "=" & (i * 16 + 1)))
        Dim short2485 = Path.Combine(Tmp, "short.txt")
        IO.File.WriteAllLines(short2485, {"R0" & vbTab & "0x000001"})
        ' The shared folder may hold .mac files from earlier runs; they are deleted so Single
        ' finds only this one.
        For Each f In Directory.GetFiles(Tmp, "r2571_*.mac")
            IO.File.Delete(f)
        Next
        Run(Sub()
                Files.Enqueue(txt2571)
                Click(Form.btnLoadWrite2571)
                Assert.Equal("書き込み成功", LastMessage())
                ' The box shows the last line sent, R0, with value 00002B.
                Assert.Equal("AL~2571H00002B", Form.txt2571.Text)

                Files.Enqueue(mac2485)
                Click(Form.btnLoadWrite2485)
                Assert.Equal("書き込み成功", LastMessage())
                ' VALUE07 = 7*16+1 = 113 = 0x71 is the last value sent.
                Assert.Equal("AL~2485000071", Form.txt2571.Text)
                Files.Enqueue(short2485)
                Click(Form.btnLoadWrite2485)
                ' A one-line file is refused as a failed read.
                Assert.Equal("読出失敗", LastMessage())

                Files.Enqueue(txt2571)
                Click(Form.btn2571txt2mac)
                Assert.Equal("変換成功", LastMessage())
                Dim mac = IO.File.ReadAllLines(Directory.GetFiles(Tmp, "r2571_*.mac").Single())
                Assert.Contains("NAME00=R43", mac)
                ' The first line, R43 with 0x2B0000, gives NAME00=R43 and VALUE00 = 43*65536 =
                ' 2818048.
                Assert.Contains("VALUE00=" & (43 * &H10000), mac)
            End Sub)
    End Sub

End Class
