Imports System.Reflection

''' <summary>The Firmware tab against the radio stand-in, with .mot images made here.</summary>
Public Class FirmwareTests

    ''' <summary>
    ''' Created once when the class is first used. CreateDirectory does nothing if the folder
    ''' exists, and each test overwrites its own files in it.
    ''' </summary>
    Private Shared ReadOnly Tmp As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "fwtests")).FullName

    ''' <summary>An S-record file (S2 for 24-bit, S1 for 16-bit addresses) holding the given pieces.</summary>
    Private Shared Function Mot(name As String, s1 As Boolean, ParamArray pieces() As Object) As String
        Dim lines As New List(Of String)
        For p As Integer = 0 To pieces.Length - 1 Step 2
            Dim a As Integer = CInt(pieces(p))
            Dim d() As Byte = If(TypeOf pieces(p + 1) Is String, Text.Encoding.ASCII.GetBytes(CStr(pieces(p + 1)) & vbNullChar), CType(pieces(p + 1), Byte()))
            For o As Integer = 0 To d.Length - 1 Step 16
                Dim n As Integer = Math.Min(16, d.Length - o)
                ' The count covers the address bytes and the checksum: 3 address bytes + 1 for S2
                ' (hence +4), and 2 + 1 for S1 (hence +3).
                Dim rec As New List(Of Byte) From {CByte(n + If(s1, 3, 4))}
                ' Only S2 records carry the top address byte. Each record's address advances by
                ' its offset o, in steps of 16.
                If Not s1 Then rec.Add(CByte(((a + o) >> 16) And &HFF))
                rec.Add(CByte(((a + o) >> 8) And &HFF))
                rec.Add(CByte((a + o) And &HFF))
                rec.AddRange(d.Skip(o).Take(n))
                ' One's complement of the low byte of the sum of count, address and data. For
                ' example, a sum of 0x1F4 gives 0x0B.
                rec.Add(CByte(Not rec.Sum(Function(b) CInt(b)) And &HFF))
                lines.Add(If(s1, "S1", "S2") & String.Concat(rec.Select(Function(b) b.ToString("X2"))))
            Next
        Next
        ' Termination records: S8 for S2 files, S9 for S1 files. Their checksums follow the same
        ' rule, for example 4 gives FB.
        lines.Add(If(s1, "S9030000FC", "S804000000FB"))
        Dim file = Path.Combine(Tmp, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    Private Shared Function Radio(cmd As String) As String
        Return Form.sio.SioSendData(cmd, 500)
    End Function

    Private Shared Sub Drop(target As Control, file As String)
        ' OnDragDrop is protected, so it is invoked by reflection on Control. This raises the
        ' target's DragDrop event with a FileDrop holding one path, as a real drop would.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Model text sits at FF0000 and FFFF00, version at FDC000, comment at FDC010, four data bytes
    ''' at FE0000 and two bytes at F80000. The flash test checks each of these areas.
    ''' </summary>
    Private Shared Function ImageA() As String
        Return Mot("a.mot", False, &HFF0000, "DJ-DPS70", &HFFFF00, "DJ-DPS70", &HFDC000, "ver 3_00_000", &HFDC010, "first",
                   &HFE0000, New Byte() {1, 2, 3, 4}, &HF80000, New Byte() {&H55, &HAA})
    End Function

    <Fact>
    Public Sub LoadsAnImageByDialogDropAndHistory()
        Dim a = ImageA()
        Dim b = Mot("b.mot", False, &HFF0000, "DJ-DPS71", &HFDC000, "ver 4_00_000", &HFDC010, "second")
        Dim bad = Path.Combine(Tmp, "bad.mot")
        IO.File.WriteAllText(bad, "not an S-record" & vbCrLf)
        Run(Sub()
                Files.Enqueue(a)
                Click(Form.btnOpenMOT)
                Assert.Equal("DJ-DPS70", Form.txtMOTmodel.Text)
                Assert.Equal("ver 3_00_000", Form.txtMOTver.Text)
                Assert.Equal("first", Form.txtMOTcomment.Text)

                Drop(Form.txtMOT113, b)
                Assert.Equal("DJ-DPS71", Form.txtMOTmodel.Text)
                ' The history lists the newest file first: b, then a.
                Assert.Equal({b, a}, Form.cmbMOT113.Items.Cast(Of String)().Take(2).ToArray())

                ' Choosing a from the history reloads it and moves it back to the top.
                Form.cmbMOT113.SelectedIndex = 1
                Assert.Equal("ver 3_00_000", Form.txtMOTver.Text)
                Assert.Equal(a, CStr(Form.cmbMOT113.Items(0)))

                ' Not an image: the program asks to drop it from the history.
                Files.Enqueue(bad)
                Click(Form.btnOpenMOT)
                Assert.Equal("履歴から消去しとく？", LastMessage())
                ' The unreadable file leaves Flash disabled. A valid image is then opened again so
                ' the form is not left without one.
                Assert.False(Form.btnFlash.Enabled)
                Open(a)
            End Sub)
    End Sub

    Private Shared Sub Open(file As String)
        Files.Enqueue(file)
        Click(Form.btnOpenMOT)
    End Sub

    Private Shared Function Rom(adr As String, n As Integer) As String
        ' Keeps the first n*2 characters of the reply, two hex digits per byte. For example,
        ' Rom("FE0000", 4) compares 8 characters.
        Return Radio("AL~ROMFF" & adr & "R").Substring(0, n * 2)
    End Function

    <Fact>
    Public Sub FlashesTheImageInManualAndAutoModesWithSkipFontAndOS()
        Run(Sub()
                Open(ImageA())
                ' Manual, 256 KB preset: blocks 1-5 only, the font block F80000 stays blank.
                Form.rdoManual.Checked = True
                Click(Form.btn256)
                Click(Form.btnFlash)
                Assert.Equal("Disconnect", Form.txtFlash.Text)
                Assert.Equal("01020304", Rom("FE0000", 4))
                Assert.Equal(Hex2("ver 3_00_000"), Rom("FDC000", 12))
                Assert.Equal("FFFF", Rom("F80000", 2))
                Assert.Equal("FFFF", Rom("FFFF00", 2))

                ' Auto with the OS and without skipping the font: every block of the image.
                Form.rdoAuto.Checked = True
                Form.chkSkipFont.Checked = False
                Form.chkOS.Checked = True
                Click(Form.btnFlash)
                ' The options are reset before the assertions, so a failing assertion cannot leave
                ' the OS box ticked.
                Form.chkOS.Checked = False
                Form.chkSkipFont.Checked = True
                Assert.Equal("55AA", Rom("F80000", 2))
                Assert.Equal(Hex2("DJ-DPS70"), Rom("FFFF00", 8))

                ' Same version in the radio: nothing to write.
                SetBench("radio.version", "ver 3_00_000")
                Click(Form.btnFlash)
                Assert.Equal("同一バージョンのため書換不要", LastMessage())
                ' Puts back the version the other tests expect from the radio.
                SetBench("radio.version", "ver 1_01_001")

                ' Another model answers WHO.
                SetBench("radio.model", "DJ-DPS99")
                Click(Form.btnFlash)
                SetBench("radio.model", "DJ-DPS70")
                Assert.Equal("MODEL NG", LastMessage())
                Form.rdoManual.Checked = True
            End Sub)
    End Sub

    Private Shared Function Hex2(s As String) As String
        ' Turns ASCII text into upper-case hex pairs, for example "DJ" becomes "444A", matching
        ' what Rom returns.
        Return String.Concat(Text.Encoding.ASCII.GetBytes(s).Select(Function(b) b.ToString("X2")))
    End Function

    <Fact>
    Public Sub ChecksumOfTheImageAndVersionOfTheRadio()
        Run(Sub()
                Open(ImageA())
                Form.txtCS0.Text = "FE0000"
                Form.txtCS1.Text = "FE0005"
                Click(Form.btnCS)
                ' The range FE0000–FE0005 is inclusive, 6 bytes: 1+2+3+4 written, plus FE0004 and
                ' FE0005 unwritten and counted as FF. That gives 10 + 510 = 520, shown as "208".
                Assert.Equal(Hex(1 + 2 + 3 + 4 + 2 * 255), Form.txtCS2.Text)
                SetBench("radio.version", "ver 5_06_007")
                Click(Form.btnVer)
                SetBench("radio.version", "ver 1_01_001")
                Assert.Equal("ver 5_06_007", Form.txtVer.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub R8CImageOpensChecksumsAndFlashesFromItsThreeButtons()
        Dim x1 = Mot("x1.mot", True, &H4000, New Byte() {9, 8, 7}, &HDEE0, "x1 ver 2", &HFFC0, "DJ-DPS70", &HFF80, "DJ-DPS70")
        Run(Sub()
                Files.Enqueue(x1)
                Click(Form.btnOpenMOTX1)
                Assert.Equal("DJ-DPS70", Form.txtMOTx1model.Text)
                Assert.Equal("x1 ver 2", Form.txtMOTx1ver.Text)
                Form.txtCS0x1.Text = "4000"
                Form.txtCS1x1.Text = "4003"
                Click(Form.btnCSx1)
                ' 4000–4003 inclusive: 9+8+7 plus one unwritten FF byte gives 279, shown as "117".
                Assert.Equal(Hex(9 + 8 + 7 + 255), Form.txtCS2x1.Text)

                For Each b In {Form.btnFlashX1, Form.btnFlashX1_2, Form.btnFlashX1_3}
                    ' Overwrites 4000 before each button, so the readback of 090807 proves that
                    ' this button did the write.
                    Radio("AL~ROM4000W000000")
                    Click(b)
                    Assert.Equal("Disconnect", Form.txtFlashX1.Text)
                    Assert.Equal("090807", Radio("AL~ROM4000R").Substring(0, 6))
                Next

                SetBench("radio.model", "XX-OTHER")
                Click(Form.btnFlashX1)
                SetBench("radio.model", "DJ-DPS70")
                Assert.Equal("MODEL NG", LastMessage())
                Form.TabControl1.SelectedTab = Form.TabPageFirmware
            End Sub)
    End Sub

    <Fact>
    Public Sub ComparesConvertsAndArrangesImages()
        Dim a = ImageA()
        Dim c = Mot("c.mot", False, &HFE0000, New Byte() {1, 2, 9})
        Dim x100 = Mot("x100.mot", False, &HFF0000, "DJ-X100", &HF80000, "ver 1.00", &HF80010, "dsp", &HF80020, "note")
        Run(Sub()
                ' The designer hides these developer tools and no code shows them: shown here as on a developer's form.
                Dim hidden As Control() = {Form.btnMOTcompare, Form.txtMOTforCompare, Form.btnMotArrange, Form.btnMOTtoBin}
                For Each h In hidden
                    h.Visible = True
                Next
                Open(a)
                Form.txtMOTforCompare.Text = a
                Form.txtMOTcompTop.Text = "FE0000"
                Form.txtMOTcompEnd.Text = "FE0003"
                Click(Form.btnMOTcompare)
                Assert.Equal("一致", LastMessage())
                Form.txtMOTforCompare.Text = c
                Click(Form.btnMOTcompare)
                ' c differs from a first at FE0002 (9 against 3), and that is the address
                ' reported.
                Assert.Equal("不一致(0xFE0002)", LastMessage())
                ' Not an image to compare with: the box is cleared.
                IO.File.WriteAllText(Path.Combine(Tmp, "bad2.mot"), "no records" & vbCrLf)
                Form.txtMOTforCompare.Text = Path.Combine(Tmp, "bad2.mot")
                Click(Form.btnMOTcompare)
                Assert.Equal("", Form.txtMOTforCompare.Text)

                Click(Form.btnMotArrange)
                ' Arrange writes a.mot.txt, in which each record appears quoted with a trailing
                ' comma.
                Assert.Equal("""" & IO.File.ReadAllLines(a)(0) & """,", IO.File.ReadAllLines(a & ".txt")(0))

                Open(x100)
                Click(Form.btnX100MOTcompare)
                ' The reported address FF0000 is where x100's model text lies, which differs from
                ' the image loaded for comparison.
                Assert.Equal("OSにちゃう部分あり(0xFF0000)", LastMessage())

                ' The program's fixed output folder, made as the bench would have it.
                Dim bin = "D:\al\DJ-X100_ver 1.00(note).bin"
                Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(bin)))
                Click(Form.btnMOTtoBin)
                Dim data = IO.File.ReadAllBytes(Path.GetFullPath(bin))
                IO.File.Delete(Path.GetFullPath(bin))
                ' 0x210000 bytes span DF0000 to FFFFFF, so file offset 0x200000 holds address
                ' FF0000, the "D" of "DJ-X100".
                Assert.Equal(&H210000, data.Length)
                Assert.Equal(CByte(Asc("D")), data(&HFF0000 - &HDF0000))
                For Each h In hidden
                    h.Visible = False
                Next
            End Sub)
    End Sub

    Private Shared Function DspFile(name As String) As String
        Dim f = Path.Combine(Tmp, name)
        ' 700 bytes of (i*7) and FF. Both DSP files get the same content, so only their names
        ' differ.
        IO.File.WriteAllBytes(f, Enumerable.Range(0, 700).Select(Function(i) CByte((i * 7) And &HFF)).ToArray())
        Return f
    End Function

    <Fact>
    Public Sub WritesTheDspImageAndTheRadiosChecksumMatches()
        Run(Sub()
                ' The radio already holds this version.
                Drop(Form.cmbDSP, DspFile("DSP00100.bin"))
                ' The contents are identical, so whether a write happens depends only on the name:
                ' DSP00100 is skipped, DSP00101 is written.
                Click(Form.btnALTHRU0)
                Assert.Equal("同一バージョンのため書換不要", LastMessage())

                Drop(Form.cmbDSP, DspFile("DSP00101.bin"))
                Messages.Clear()
                Click(Form.btnALTHRU0)
                Assert.Equal("DSP書込完了", Form.txtDSP.Text)
                ' A successful DSP write raises no message box.
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdatesCpuAndDspInOneGo()
        Dim x100 = Mot("x100u.mot", False, &HFF0000, "DJ-X100", &HFFFF00, "DJ-X100", &HF80000, "ver 2.00", &HF80020, "upd",
                       &HFE0000, New Byte() {&H11, &H22})
        Run(Sub()
                Open(x100)
                Drop(Form.cmbDSP, DspFile("DSP00102.bin"))
                ' Another radio on the line.
                Click(Form.btnCPUandDSPupdate)
                ' With the radio still answering as DJ-DPS70, the combined update stops at a
                ' prompt to connect the model named in the image.
                Assert.Equal("DJ-X100を接続してください", LastMessage())
            End Sub)
        SetBench("radio.model", "DJ-X100")
        Try
            Run(Sub()
                    Form.rdoAuto.Checked = True
                    Click(Form.btnCPUandDSPupdate)
                    ' Manual mode is restored before the assertions, and the model goes back to
                    ' DJ-DPS70 in the Finally block, whatever the outcome.
                    Form.rdoManual.Checked = True
                    Assert.Equal("CPUを書き換えました" & vbCrLf & vbCrLf & "DSPも書き換えました", LastMessage())
                    Assert.Equal("1122", Rom("FE0000", 2))
                    Assert.Equal("DSP書込完了", Form.txtDSP.Text)
                End Sub)
        Finally
            SetBench("radio.model", "DJ-DPS70")
        End Try
    End Sub

End Class
