Imports System.Reflection

''' <summary>The Sound tab, the I/O tab and the Beken tables against the radio stand-in.</summary>
Public Class SoundIoTests

    ''' <summary>
    ''' Every file these tests write goes into one shared soundtests folder under the temp path.
    ''' CreateDirectory returns the existing folder when it is already there, so the field gets its
    ''' value on every run. Names such as two.txt are reused and overwritten rather than made
    ''' unique.
    ''' </summary>
    Private Shared ReadOnly Tmp As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "soundtests")).FullName

    ''' <summary>
    ''' A voice file: the section line when given, then each voice's header (AlOne_Voice_Data_ for
    ''' the first, ALNxt_Voice_Data_ for the others, title after it) and its bytes as "0xHH," 16 a line.
    ''' </summary>
    Private Shared Function VoiceFile(name As String, section As String, ParamArray voices() As Object) As String
        Dim lines As New List(Of String)
        If section IsNot Nothing Then lines.Add("Al_Voice_Section_" & section)
        ' voices holds a title and then its byte array, pair after pair, hence Step 2. A list with
        ' an odd count makes voices(v + 1) run past the end and throw.
        For v As Integer = 0 To voices.Length - 1 Step 2
            lines.Add(If(v = 0, "AlOne_Voice_Data_", "ALNxt_Voice_Data_") & CStr(voices(v)))
            Dim d = CType(voices(v + 1), Byte())
            ' Each line takes up to 16 bytes, so 300 bytes give 18 full lines and a last one of
            ' 12. Every byte, including the last on a line, is followed by a comma.
            For o As Integer = 0 To d.Length - 1 Step 16
                lines.Add(String.Concat(d.Skip(o).Take(16).Select(Function(b) "0x" & b.ToString("X2") & ",")))
            Next
        Next
        Dim file = Path.Combine(Tmp, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Byte i is (i * 7 + seed) Mod 256, so Data(3, 1) gives 1, 8, 15. The Mod keeps CByte in range
    ''' however large n grows, and different seeds keep one voice's bytes apart from another's.
    ''' </summary>
    Private Shared Function Data(n As Integer, seed As Integer) As Byte()
        Return Enumerable.Range(0, n).Select(Function(i) CByte((i * 7 + seed) Mod 256)).ToArray()
    End Function

    ''' <summary>Back to the tab the window opens on, as the tests found it.</summary>
    Private Shared Sub Back()
        Form.TabControl1.SelectedTab = Form.TabPageFirmware
    End Sub

    ''' <summary>
    ''' The path is put into Files before btnSoundFile is clicked. Queued after the click, it would
    ''' not be there while the click runs, so the order of these two lines matters.
    ''' </summary>
    Private Shared Sub Open(file As String)
        Files.Enqueue(file)
        Click(Form.btnSoundFile)
    End Sub

    ''' <summary>Raises a control's protected On... event method, as the user's key or mouse does.</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' GetMethod finds the protected method on Control itself, so the name must be one Control
        ' declares, such as OnDoubleClick or OnKeyDown. e must be the type that method takes, for
        ' example KeyEventArgs for OnKeyDown. A wrong name makes GetMethod return Nothing, and the
        ' call throws NullReferenceException.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>A control array of the form (declared Private there).</summary>
    Private Shared Function Arr(Of T)(name As String) As T()
        ' The field is read by name from the running form instance. A misspelt name makes GetField
        ' return Nothing, and CType throws unless T matches the array's element type.
        Return CType(GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), T())
    End Function

    Private Shared Function Bench(key As String) As String
        ' Reads the whole file named by the BENCH variable on every call and keeps the value of
        ' the last line starting with key and "=". A later line therefore overrides an earlier
        ' one, and with no such line the result is Nothing. For example, radio.key=LV/M followed
        ' by radio.key=S5 gives "S5".
        Return IO.File.ReadAllLines(Environment.GetEnvironmentVariable("BENCH")).Where(Function(l) l.StartsWith(key & "=")).Select(Function(l) l.Substring(key.Length + 1)).LastOrDefault()
    End Function

    <Fact>
    Public Sub OpensAVoiceFileWritesItPlaysAVoiceAndReadsTheDspVersion()
        ' bad.txt has none of the Al_/AlOne_/ALNxt_ header lines that VoiceFile writes, so opening
        ' it must end in the error message checked below.
        Dim bad = Path.Combine(Tmp, "bad.txt")
        IO.File.WriteAllText(bad, "Voice list" & vbCrLf & "0x01," & vbCrLf)
        ' No section line here. HELLO gets 300 bytes, which is 19 data lines, and WORLD gets 20
        ' bytes, which is 2 lines.
        Dim voices = VoiceFile("two.txt", Nothing, "HELLO", Data(300, 1), "WORLD", Data(20, 5))
        Run(Sub()
                Open(bad)
                Assert.Equal("File Open Error", LastMessage())

                Open(voices)
                ' Only two titles were given, so the third box stays empty and the last voice
                ' number is 2. With no section line, the model box shows ALLTYPE.
                Assert.Equal({"HELLO", "WORLD", ""}, {Form.txtSound001.Text, Form.txtSound002.Text, Form.txtSound003.Text})
                Assert.Equal("2", Form.txtLastVoiceNumber.Text)
                Assert.Equal("ALLTYPE", Form.txtSoundModel.Text)

                ' Erase, write, then the radio's sum check.
                Click(Form.cmdWriteSound)
                Assert.Equal("Write OK", LastMessage())

                ' The radio plays the voices it holds; voice 3 it has not.
                Raise(Form.txtSound002, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("OK", Form.txtRes.Text)
                Raise(Form.txtSound003, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal("NG", Form.txtRes.Text)

                Click(Form.btnDSPver)
                Assert.Equal("DSP00100", Form.txtDSPver.Text)

                ' The reset and Back() leave the Sound tab empty and the first tab selected, which
                ' is what the following tests expect to find.
                Click(Form.cmdResetSound)
                Assert.Equal("", Form.txtSound001.Text)
                Back()
            End Sub)
    End Sub

    ''' <summary>
    ''' The jig takes the section of a section file, then the code; an add write starting inside a
    ''' 256-byte block sends only what remains, and a second one finds every voice written.
    ''' </summary>
    <Fact>
    Public Sub SectionFileOnTheJigWritesTheCodeAndAddsAVoice()
        Dim v1 = Data(20, 3)
        ' Both jig files carry the same section line. two repeats ONE with the same bytes v1 and
        ' adds TWO, so the add write finds ONE already on the jig.
        Dim one = VoiceFile("jig1.txt", "0100001000F000_MN_SND-JIG", "ONE", v1)
        Dim two = VoiceFile("jig2.txt", "0100001000F000_MN_SND-JIG", "ONE", v1, "TWO", Data(10, 9))
        ' allType has a different section line; it is written at the end to put the jig back.
        Dim allType = VoiceFile("jig0.txt", "2200006421F600_MN_SND-JIG", "ONE", v1)
        ' The bench reports the jig model for the whole test. Finally sets DJ-DPS70 back even when
        ' an assertion inside Run fails.
        SetBench("radio.model", "MN_SND-JIG")
        Try
            Run(Sub()
                    Open(one)
                    Assert.Equal("SND-JIG", Form.txtSoundModel.Text)
                    Click(Form.cmdWriteSound)
                    Assert.Equal("Write OK", LastMessage())
                    Click(Form.cmdSoundCodeRead)
                    ' The code read back has eight characters and equals the code box. The box
                    ' turning LightGreen marks the match.
                    Assert.Equal(8, Form.txtSoundCode.Text.Length)
                    Assert.Equal(Form.txtSoundCode.Text, Form.txtSoundCodeRead.Text)
                    Assert.Equal(Drawing.Color.LightGreen, Form.txtSoundCodeRead.BackColor)

                    Open(two)
                    ' v1 is 20 bytes, so TWO starts inside the first 256-byte block. The add must
                    ' send only the rest, after which voice 2 plays OK.
                    Click(Form.cmdAddSound)
                    Assert.Equal("Add OK", LastMessage())
                    Raise(Form.txtSound002, "OnDoubleClick", EventArgs.Empty)
                    Assert.Equal("OK", Form.txtRes.Text)
                    ' After the first add every voice of two is on the jig, so a second add has
                    ' nothing left to send and ends with the message checked below.
                    Click(Form.cmdAddSound)
                    Assert.Equal("Already wrtten", LastMessage())

                    ' The jig back to the section of the all-type file, as the other tests find it.
                    Open(allType)
                    Click(Form.cmdWriteSound)
                    Assert.Equal("Write OK", LastMessage())
                    Click(Form.cmdResetSound)
                    Back()
                End Sub)
        Finally
            SetBench("radio.model", "DJ-DPS70")
        End Try
    End Sub

    Private Shared Function Mot(name As String, ParamArray pieces() As Object) As String
        Dim lines As New List(Of String)
        For p As Integer = 0 To pieces.Length - 1 Step 2
            Dim a = CInt(pieces(p))
            ' A NUL is appended to each piece's text. The count byte is that length plus 3: two
            ' address bytes and the checksum.
            Dim d = Text.Encoding.ASCII.GetBytes(CStr(pieces(p + 1)) & vbNullChar)
            ' The address is split high byte first, so &HDEE0 becomes DE then E0.
            Dim rec As New List(Of Byte) From {CByte(d.Length + 3), CByte(a >> 8), CByte(a And &HFF)}
            rec.AddRange(d)
            ' Not binds tighter than And, so the checksum is the ones' complement of the sum of
            ' the count, address and data bytes, keeping the low byte. For example, "voice fw"
            ' plus NUL is 9 bytes, giving a count of 0C and the address bytes 40 00.
            rec.Add(CByte(Not rec.Sum(Function(b) CInt(b)) And &HFF))
            lines.Add("S1" & String.Concat(rec.Select(Function(b) b.ToString("X2"))))
        Next
        ' This is the closing S9 record: count 03, address 0000, and checksum FC, which is the
        ' complement of 03.
        lines.Add("S9030000FC")
        Dim file = Path.Combine(Tmp, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    <Fact>
    Public Sub VoiceAndFirmwareInOneGo()
        ' Three S1 records at &H4000, &HDEE0 and &HFF80; the last carries the bench's default
        ' model text.
        Dim x1 = Mot("x1.mot", &H4000, "voice fw", &HDEE0, "x1 ver 5", &HFF80, "DJ-DPS70")
        Dim one = VoiceFile("fw1.txt", Nothing, "HELLO", Data(40, 2))
        Dim two = VoiceFile("fw2.txt", Nothing, "HELLO", Data(40, 2), "AGAIN", Data(30, 4))
        Run(Sub()
                ' After the reset no sound file is loaded, so the one-go button refuses with the
                ' message checked below.
                Click(Form.cmdResetSound)
                Click(Form.btnVoiceAndFirmware)
                Assert.Equal("Select correct sound file", LastMessage())

                Files.Enqueue(x1)
                Click(Form.btnOpenMOTX1)
                Open(one)
                Click(Form.cmdWriteSound)
                Open(two)
                ' The ROM command goes straight through the form's sio. The port is closed again
                ' before the one-go click.
                Form.sio.SioSendData("AL~ROM4000W000000", 500)
                Form.sio.SioClose()
                Click(Form.btnVoiceAndFirmware)
                Assert.StartsWith("Version number : ver ", LastMessage())
                ' Only the first six characters of the reply to the read of 4000 are compared.
                Assert.Equal("766F69", Form.sio.SioSendData("AL~ROM4000R", 500).Substring(0, 6))
                Form.sio.SioClose()
                ' Voice 2 (AGAIN) exists only in two, which was never written by cmdWriteSound.
                ' Its play giving OK shows the one-go button wrote the voices too.
                Raise(Form.txtSound002, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("OK", Form.txtRes.Text)
                Click(Form.cmdResetSound)
                Back()
            End Sub)
    End Sub

    <Fact>
    Public Sub WritesAndReadsTheIOAndPressesKeys()
        Run(Sub()
                ' All boxes are cleared first, so the write sends only 0 and 25. The assertion
                ' below treats indexes 0 to 39 as the boxes.
                Dim chkIO = Arr(Of CheckBox)("chkIO")
                For Each c In chkIO
                    c.Checked = False
                Next
                chkIO(0).Checked = True
                chkIO(25).Checked = True
                Click(Form.btnIOwrite)
                Assert.Equal("OK", Form.txtIO.Text)
                ' Box 0 is unticked and box 7 ticked after the write. The read must replace both
                ' from the radio, leaving exactly 0 and 25.
                chkIO(0).Checked = False
                chkIO(7).Checked = True
                Click(Form.btnIOread)
                Assert.Equal("OK", Form.txtIO.Text)
                Assert.Equal({0, 25}, Enumerable.Range(0, 40).Where(Function(i) chkIO(i).Checked).ToArray())

                ' With LP ticked, the V/M key goes out as LV/M, and the tick is cleared after the
                ' press.
                Form.chkKeyLP.Checked = True
                Click(Form.btnKeyVM)
                Assert.Equal("LV/M", Bench("radio.key"))
                Assert.False(Form.chkKeyLP.Checked)
                Click(Form.btnKeyDot)
                Assert.Equal("S.", Bench("radio.key"))
                ' NumPad5 sends S5. Q maps to no key, so the bench still holds S5 afterwards.
                Raise(Form.txtKeyboardKey, "OnKeyDown", New KeyEventArgs(Keys.NumPad5))
                Assert.Equal("S5", Bench("radio.key"))
                Raise(Form.txtKeyboardKey, "OnKeyDown", New KeyEventArgs(Keys.Q))
                Assert.Equal("S5", Bench("radio.key"))

                ' The BT module's port chosen for the radio: it does not know the IO command.
                Form.cmbComm1.SelectedItem = Ports(1)
                Click(Form.btnIOwrite)
                Form.cmbComm1.SelectedItem = Ports(0)
                Assert.Equal("ERR", LastMessage())
                Assert.Equal("", Form.txtIO.Text)
                For Each c In chkIO
                    c.Checked = False
                Next
                Back()
            End Sub)
    End Sub

    <Fact>
    Public Sub BekenTablesWriteReadCopyClearAndShowBinary()
        Run(Sub()
                Dim txtBeken1 = Arr(Of TextBox)("txtBeken1"), txtBeken2 = Arr(Of TextBox)("txtBeken2"), chkBeken2 = Arr(Of CheckBox)("chkBeken2")
                ' checkOff clears every tick, and only rows 3 and 4 are ticked again. FFFF in row
                ' 5 is therefore not written, and table 1 reads 0000 there.
                Click(Form.btnBK2checkOff)
                chkBeken2(3).Checked = True
                chkBeken2(4).Checked = True
                txtBeken2(3).Text = "1234"
                txtBeken2(4).Text = "00A5"
                txtBeken2(5).Text = "FFFF"
                Click(Form.btnBK2tabWrite)
                Click(Form.btnBK2checkOn)
                Assert.True(chkBeken2(5).Checked)

                Click(Form.btnBK1tabRead)
                Assert.Equal({"1234", "00A5", "0000"}, {txtBeken1(3).Text, txtBeken1(4).Text, txtBeken1(5).Text})
                ' Binary shows 16 digits, so 00A5 becomes 0000000010100101. Unticking turns the
                ' box back to hex.
                Form.chkBK1tabBinary.Checked = True
                Assert.Equal("0000000010100101", txtBeken1(4).Text)
                Form.chkBK1tabBinary.Checked = False
                Assert.Equal("00A5", txtBeken1(4).Text)
                Click(Form.btnBK1tabCopy)
                ' Each copied row reads two spaces, the row number, (REG_NN), a colon, the value
                ' and CRLF.
                Assert.Contains("  4(REG_04):00A5" & vbCrLf, Clipboard.GetText())
                Click(Form.btnBK1tabClear)
                Assert.True(txtBeken1.All(Function(t) t.Text = ""))

                ' A firmware without the bulk read: each register is read, here in binary.
                SetBench("radio.regall3", "0")
                Form.chkBK2tabBinary.Checked = True
                Click(Form.btnBK2tabRead)
                SetBench("radio.regall3", "1")
                Assert.Equal("0001001000110100", txtBeken2(3).Text)
                Form.chkBK2tabBinary.Checked = False
                Assert.Equal("1234", txtBeken2(3).Text)

                ' ZZZZ is not hex, so the write reports NG for REG_01.
                txtBeken2(1).Text = "ZZZZ"
                Click(Form.btnBK2tabWrite)
                Assert.Equal("REG_01 : NG", LastMessage())
                Click(Form.btnBK2tabClear)
                Assert.True(txtBeken2.All(Function(t) t.Text = ""))
                Back()
            End Sub)
    End Sub

End Class
