Imports System.Reflection
Imports System.Threading

''' <summary>The Bluetooth tabs against the radio (sio) and the Bluetooth module (sio4).</summary>
Public Class BluetoothTests
    Implements IDisposable

    Private tab As TabPage

    Public Sub New()
        ' Run starts the program first if no earlier test has, so building this class is enough to
        ' bring the form up; the selected tab is read on the form's own thread.
        Run(Sub() tab = Form.TabControl1.SelectedTab)
    End Sub

    ''' <summary>Leaves the form on the tab it was on.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Click selects the tab of every button it presses, so without this the next test would
        ' begin on whatever tab the last click chose.
        Run(Sub() Form.TabControl1.SelectedTab = tab)
    End Sub

    ''' <summary>
    ''' The process id in the folder name keeps two runs at once from sharing files; being Shared,
    ''' every test in the class uses the same folder.
    ''' </summary>
    Private Shared ReadOnly Tmp As String = Path.Combine(Path.GetTempPath(), "bt-tests-" & Process.GetCurrentProcess().Id)

    Private Shared Function TmpFile(name As String, ParamArray lines As String()) As String
        Directory.CreateDirectory(Tmp)
        Dim f = Path.Combine(Tmp, name)
        ' With no lines the file is deleted instead, so a test can hand the program a path that
        ' does not yet exist and check what the program itself writes there.
        If lines.Length > 0 Then File.WriteAllLines(f, lines) Else File.Delete(f)
        Return f
    End Function

    ''' <summary>The Bluetooth module stand-in's PS key, as it keeps it in its state file.</summary>
    Private Shared Function ModuleKey(key As String) As String
        ' The module's state folder comes from TTYMODEM_DIR, else the fixed default.
        Dim dir = If(Environment.GetEnvironmentVariable("TTYMODEM_DIR"), "/tmp/ttymodem")
        ' Lines look like "PS2D=value"; every key passed here is two characters, so Substring(5)
        ' drops "PS", the key and "=": "PS00=12345678" gives "12345678". An absent key gives
        ' Nothing.
        Dim l = File.ReadAllLines(Path.Combine(dir, "bt.txt")).FirstOrDefault(Function(x) x.StartsWith("PS" & key & "="))
        Return If(l Is Nothing, Nothing, l.Substring(5))
    End Function

    Private Shared Sub DoubleClick(c As Control)
        ' OnDoubleClick is protected, so it is called by reflection; this raises the control's
        ' DoubleClick handlers with no mouse input.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Sends a typed command from the command tab's first box, leaving the box as it was.</summary>
    Private Shared Sub Typed(cmd As String)
        ' Typed uses the form directly, so it must be called inside Run; Click also switches to
        ' the command tab, which Dispose later undoes.
        Dim old = Form.txtCmd0.Text
        Form.txtCmd0.Text = cmd
        Click(Form.btnCmd0)
        Form.txtCmd0.Text = old
    End Sub

    <Fact>
    Public Sub SetsCbVoxThresholdChannelVoiceThenPairsAndPolls()
        ' The form hides the CB, threshold and port reset controls and nothing shows them; shown here
        ' for the test only.
        Dim hidden As Control() = {Form.btnBTcb, Form.btnWriteVoxThresh, Form.btnReadVoxThresh, Form.txtVoxThresh, Form.btnBTportReset}
        Run(Sub()
                For Each c In hidden
                    ' PerformClick does nothing for a button that is not visible, so these are
                    ' shown before any click.
                    c.Visible = True
                Next
                ' Each of these buttons toggles and shows its state in its text; two presses check
                ' both texts.
                Click(Form.btnBTcb)
                Assert.Equal("自己声音確認(CB)有効", Form.btnBTcb.Text)
                Click(Form.btnBTcb)
                Assert.Equal("自己声音確認(CB)無効", Form.btnBTcb.Text)
                Form.cmbBTvox.SelectedIndex = 0
                Click(Form.btnBTvox)
                Assert.Equal("声控(VOX)有効", Form.btnBTvox.Text)
                Click(Form.btnBTvox)
                Assert.Equal("声控(VOX)無効", Form.btnBTvox.Text)

                Form.txtVoxThresh.Text = ""
                Click(Form.btnWriteVoxThresh)
                ' An empty box must give the "ERR" message; nothing is written.
                Assert.Equal("ERR", LastMessage())      ' an empty box is no threshold
                Form.txtVoxThresh.Text = "7"
                Click(Form.btnWriteVoxThresh)
                ' The box is emptied before the read so that "7" can only come from the device.
                Form.txtVoxThresh.Text = ""
                Click(Form.btnReadVoxThresh)
                Assert.Equal("7", Form.txtVoxThresh.Text)

                Form.cmbBTchan.SelectedIndex = 11
                Click(Form.btnWriteChan)
                ' Same round trip for the channel: write index 11, reset the list to 0, and the
                ' read must select 11 again.
                Form.cmbBTchan.SelectedIndex = 0
                Click(Form.btnReadChan)
                Assert.Equal(11, Form.cmbBTchan.SelectedIndex)

                Click(Form.btnBTportReset)
                Assert.Equal("OK", LastMessage())

                ' The voice controls used next are hidden again below after this double-click; the
                ' double-click comes first in the test's sequence.
                DoubleClick(Form.txtComment)
                Form.txtBtVoiceNumber.Text = "5"
                ' The voice button sends the number and steps the box by one: 5 becomes 6, and
                ' empty becomes 1.
                Click(Form.btnBtVoice)
                Assert.Equal("6", Form.txtBtVoiceNumber.Text)
                Form.txtBtVoiceNumber.Text = ""
                Click(Form.btnBtVoice)
                Assert.Equal("1", Form.txtBtVoiceNumber.Text)      ' an empty box counts as 0
                ' Everything shown for this test is hidden again so later tests see the form as
                ' users do.
                Form.chkVoice.Visible = False
                Form.txtBtVoiceNumber.Visible = False
                Form.btnBtVoice.Visible = False
                For Each c In hidden
                    c.Visible = False
                Next

                ' while the pairing runs, the buttons of the other port sequences are off
                Dim during As New List(Of Boolean)
                ' This timer ticks on the form's thread, so it can only sample while the pairing
                ' handler lets messages run; it keeps the first sample only. If it never ticked,
                ' during stays empty and the check below fails.
                Dim look As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler look.Tick, Sub() If during.Count = 0 Then during.AddRange({Form.btnReadChan.Enabled, Form.btnHSbtClear.Enabled})
                look.Start()
                Click(Form.btnBTpairing)
                ' Disposing stops the sampling once the pairing click has returned.
                look.Dispose()
                Assert.Equal({False, False}, during)
                Assert.Equal("配対(ペアリング)成功", Form.btnBTpairing.Text)
                ' Pairing leaves Timer2 running; its polls are checked after the pause.
                Assert.True(Form.Timer2.Enabled)
            End Sub)
        ' The sleep is outside Run, so the form's thread is free and Timer2's ticks can fill the
        ' reply box and battery label checked next.
        Thread.Sleep(800)
        Run(Sub()
                Assert.Equal("000107", Form.txtBTreply.Text)
                Assert.Equal("電池余量3", Form.lblBTbatt.Text)
                Click(Form.btnBTpairing)
                ' a poll under way when the press came may show the pairing again; a second press ends it
                If Form.btnBTpairing.Text <> "配対(ペアリング)" Then Click(Form.btnBTpairing)
                Assert.False(Form.Timer2.Enabled)
                Assert.Equal("配対(ペアリング)", Form.btnBTpairing.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub HeadsetNameCommentRestartCvcRescueAndClear()
        Run(Sub()
                ' Write, empty the box, then read: the read must bring back the written name.
                Form.txtHFname.Text = "AL-EME80WMA-M012345"
                Click(Form.btnWriteHFname)
                Form.txtHFname.Text = ""
                Click(Form.btnReadHFname)
                Assert.Equal("AL-EME80WMA-M012345", Form.txtHFname.Text)
                ' in code page 932 a Japanese character's code lies outside 32..126: nothing is written
                Form.txtHFname.Text = "名前テスト"
                ' Messages is cleared so an older "ERR" cannot satisfy the check below.
                Messages.Clear()
                Click(Form.btnWriteHFname)
                Assert.Equal("ERR", LastMessage())
                ' After the refused write the read still gives the earlier name, so nothing was
                ' written.
                Click(Form.btnReadHFname)
                Assert.Equal("AL-EME80WMA-M012345", Form.txtHFname.Text)

                Click(Form.btn0822cvc)
                Assert.Equal("CVC書込完了", LastMessage())

                ' DSP48: read name and key 62, then write them back with the name's M0 serial.
                Click(Form.btnReadHFnameDSP48)
                Assert.Equal("読出成功", LastMessage())
                Assert.Equal("CB9AA971BC11ECCA01FF", Form.txtDSP48.Text)
                ' With both rewrite options off, the write takes neither the 83 nor the 87wnc
                ' path.
                Form.rdoRewrite83.Checked = False
                Form.rdoRewrite87wnc.Checked = False
                Click(Form.btnWriteHFnameDSP48)
                Assert.Equal("書込成功", LastMessage())
                ' After the write the read button is enabled again.
                Assert.True(Form.btnReadHFnameDSP48.Enabled)

                ' M62S72W: the radio's own module on the main port.
                Form.txtHFnameM62S72W.Text = "AL-DRDPM62W-7"
                Click(Form.btnWriteHFnameM62S72W)
                Assert.Equal("OK", LastMessage())
                ' The read after this clear still returns the written name, so the clear leaves
                ' the module's name in place.
                Click(Form.btnClearHFnameM62S72W)
                Click(Form.btnReadHFnameM62S72W)
                Assert.Equal("AL-DRDPM62W-7", Form.txtHFnameM62S72W.Text)

                ' The ROM write puts 41 42 43 in place; the comment read shows them as "ABC",
                ' their ASCII characters.
                Typed("AL~ROMDFFD0W41424300")
                Click(Form.btnComment)
                Assert.Equal("ABC", Form.txtComment.Text)
                Click(Form.btnClearComment)

                Click(Form.btnRestart)
                Assert.Equal("再起動成功", LastMessage())
                Click(Form.btnRescueEME80)
                Assert.Equal("成功", LastMessage())
                Click(Form.btnHSbtClear)
                Assert.Equal("清除成功", LastMessage())
            End Sub)
    End Sub

    <Fact>
    Public Sub DSP48WriteRefusesANameWithoutItsSerial()
        Run(Sub()
                ' The name has no "-M0" serial part, which the DSP48 write needs.
                Form.txtHFname.Text = "AL-EME80WMA"
                DoubleClick(Form.lblDSP48)
                Click(Form.btnWriteHFnameDSP48)
                Assert.Equal("名前のフォーマットが違う(1)", LastMessage())
                ' The reset brings the DSP48 controls back for later tests.
                Click(Form.btnResetHFnameDSP48)
            End Sub)
    End Sub

    <Fact>
    Public Sub SerialSaveLogsTheHeadsetOnceAndRefusesDuplicates()
        ' The log starts absent; after one save it must hold two lines, a first line and the new
        ' row.
        Dim log = TmpFile("serial.txt")
        Run(Sub()
                Form.txtHFname.Text = "AL-EMS87W"
                Click(Form.btnWriteHFname)
                ' The queued path answers the next file dialog the program opens.
                Files.Enqueue(log)
                Click(Form.btnBTserialSaveFile)
                Assert.Equal(log, Form.txtBTserialSaveFile.Text)

                Form.txtBTserial.Text = "12345"
                Click(Form.btnBTserialSave)
                Assert.StartsWith("保存成功", LastMessage())
                Dim lines = File.ReadAllLines(log)
                Assert.Equal(2, lines.Length)
                ' The row holds name-serial, one more field, the serial, the headset's address and
                ' the date as yyyy/MM/dd.
                Assert.Matches("^AL-EMS87W-12345,[^,]*,12345,2442BC000001,\d{4}/\d\d/\d\d$", lines(1))

                ' the same headset again: its address is in the log already
                Form.txtBTserial.Text = "12346"
                Click(Form.btnBTserialSave)
                Assert.Equal("保存失敗(住所重複)2行目", LastMessage())
                Form.txtBTserial.Text = "12345"
                Click(Form.btnBTserialSave)
                Assert.Equal("保存失敗(住所 & 序列号 重複)2行目", LastMessage())
                Assert.Equal(2, File.ReadAllLines(log).Length)

                ' no serial typed
                Click(Form.btnBTserialSave)
                Assert.Equal("失敗(保存)", LastMessage())
            End Sub)
    End Sub

    <Fact>
    Public Sub SerialSaveTakesDraralinNamesInTheHeadsetAndInTheLog()
        ' Names may start "DRARALIN-" as well as "AL-", both on the headset and in earlier rows.
        Dim log = TmpFile("serial2.txt")
        Run(Sub()
                Files.Enqueue(log)
                Click(Form.btnBTserialSaveFile)
                Form.txtHFname.Text = "DRARALIN-X1-777"
                Click(Form.btnWriteHFname)
                ' The check box is turned off for these saves and set back at the end to what it
                ' was.
                Dim check = Form.chkModelNameAndSerialNumber.Checked
                Form.chkModelNameAndSerialNumber.Checked = False
                Form.txtBTserial.Text = "777"
                Click(Form.btnBTserialSave)
                Assert.StartsWith("保存成功", LastMessage())
                Dim lines = File.ReadAllLines(log).ToList()
                ' The first row gets another address and serial so the second save on the same
                ' headset is not a duplicate; the row still begins "DRARALIN-", so reading earlier
                ' rows must accept that prefix.
                lines(1) = lines(1).Replace("2442BC000001", "2442BC0000FF").Replace(",777,", ",776,")
                File.WriteAllLines(log, lines)
                Form.txtBTserial.Text = "778"
                Click(Form.btnBTserialSave)
                Assert.StartsWith("保存成功", LastMessage())
                ' First line plus two rows.
                Assert.Equal(3, File.ReadAllLines(log).Length)
                Form.chkModelNameAndSerialNumber.Checked = check
            End Sub)
    End Sub

    <Fact>
    Public Sub PsKeyNewCommandsAgreeWithTheOldOnes()
        Run(Sub()
                For k = 0 To 99
                    ' Keys 00 to 63 hex get k*257, which repeats the byte: k=10 gives
                    ' "AL~PSW0A,0A0A".
                    Typed("AL~PSW" & k.ToString("X2") & "," & (k * 257).ToString("X4"))
                Next
                ' The test button reads the keys with the new and old commands and reports "ALL
                ' OK" when they agree.
                Click(Form.btnPsKeyNewCmdTest)
                Assert.Equal("ALL OK", LastMessage())
            End Sub)
    End Sub

    <Fact>
    Public Sub EveryModelButtonWritesItsKeysAndRestarts()
        ' Only control references are read here; every click happens inside Run.
        Dim buttons = {Form.btnEME80, Form.btnEME80BS, Form.btnEME80W, Form.btnEME80WS, Form.btnEMS87W, Form.btnEMS87WNC,
                       Form.btnEMS938W, Form.btnEMS87B, Form.btnEME83W, Form.btnDRDPM62W, Form.btnDJDPS72W, Form.btnEME90WNC}
        Run(Sub()
                Dim names As New HashSet(Of String)
                For Each b In buttons
                    Click(b)
                    ' After each model button only some buttons stay on; the first and last are
                    ' never both enabled, and the enable button turns them all back on so the next
                    ' one can be pressed.
                    Assert.Equal("成功", LastMessage())
                    Assert.True(b.Enabled)
                    Assert.False(Form.btnEME90WNC.Enabled AndAlso Form.btnEME80.Enabled)
                    Click(Form.btnEnableEMxButton)
                    Assert.True(Form.btnEME80.Enabled AndAlso Form.btnEME90WNC.Enabled AndAlso Form.btnEMS87B.Enabled)
                    ' Key 2D is read from the module's state file after each model; twelve
                    ' distinct values show each model writes its own.
                    names.Add(ModuleKey("2D"))
                Next
                Assert.Equal(buttons.Length, names.Count)
                ' Left unchecked after the loop so later tests do not run with it on.
                Form.chkNoAG.Checked = False
            End Sub)
    End Sub

    <Fact>
    Public Sub PsrFileOpensWritesAndVerifies()
        ' A comment line and four keys; the module keeps values with spaces removed and in upper
        ' case: "1234 5678" becomes 12345678, "abcd" becomes ABCD.
        Dim psr = TmpFile("keys.psr", "// keys", "&028A = 1234 5678", "&02B8 = 2019 0401", "&2259 = abcd", "&0300 = 0000")
        ' One digit differs from the first file, so verifying against the module must fail.
        Dim other = TmpFile("other.psr", "&028A = 1234 5679")
        Run(Sub()
                Files.Enqueue(psr)
                Click(Form.btnOpenPsrFile0)
                Assert.Equal(psr, Form.txtPsrFile0.Text)
                Click(Form.btnWritePsrFile0)
                Assert.Equal("OK", Form.txtRes2.Text)
                Assert.Equal("12345678", ModuleKey("00"))
                Assert.Equal("ABCD", ModuleKey("33"))
                Click(Form.btnVerifyPsrFile0)
                Assert.Equal("OK", Form.txtRes2.Text)

                Files.Enqueue(other)
                Click(Form.btnOpenPsrFile1)
                Click(Form.btnVerifyPsrFile1)
                Assert.Equal("失敗", LastMessage())
                Assert.Equal("NG", Form.txtRes2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PairingListReadConnectDeleteClear()
        Run(Sub()
                ' Pairing mode is set before the list is read.
                Click(Form.btnDPX2pairingMode)
                Click(Form.btReadPairing)
                Assert.Equal({"2442BC0000A0"}, Form.listPairing.Items.Cast(Of String)().ToArray())
                Form.listPairing.SelectedIndex = 0
                Click(Form.btConnectPairing)
                ' Connect sends the selected address, and the sent command is shown in the debug
                ' box.
                Assert.Equal("AL~BTSID2442BC0000A0", Form.txtDebug.Text)
                Click(Form.btDeletePairing)
                Assert.Equal("ペアリング情報を解除しました", LastMessage())
                ' The first delete succeeds; a second delete of the same entry fails, and the list
                ' then reads as empty.
                Click(Form.btDeletePairing)
                Assert.Equal("ペアリング情報を解除できませんでした", LastMessage())
                Click(Form.btReadPairing)
                Assert.Equal("ペアリングされた機器はありません", LastMessage())
                ' An item is added only so the clear has something to empty.
                Form.listPairing.Items.Add("x")
                Click(Form.btnListClear)
                Assert.Equal(0, Form.listPairing.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub TiTxtExportsWithAHeadingLineLoadAllTheirValues()
        ' A TI register export starts with a heading line before the R lines.
        Dim r = Function(n As Integer) {"Register values"}.Concat(Enumerable.Range(0, n).Select(Function(i) "R" & (n - 1 - i) & vbTab & "0x" & (i * 65536 + 1).ToString("X6"))).ToArray()
        Dim txt = TmpFile("lmx.txt", r(44))
        Dim txt2485 = TmpFile("lmx2485.txt", r(8))
        Run(Sub()
                Files.Enqueue(txt)
                Click(Form.btnLoadWrite2571)
                Assert.Equal("書き込み成功", LastMessage())
                ' The box shows the last command sent, for R0: i=43 gives 0x2B0001. For the 8-line
                ' file below, R0 gives 0x070001.
                Assert.Equal("AL~2571H2B0001", Form.txt2571.Text)

                Files.Enqueue(txt2485)
                Click(Form.btnLoadWrite2485)
                Assert.Equal("書き込み成功", LastMessage())
                Assert.Equal("AL~2485070001", Form.txt2571.Text)

                Files.Enqueue(txt)
                ' The conversion can change All write's state, so it is put back to what it was.
                Dim allWrite = Form.btnAllWrite.Enabled
                Click(Form.btn2571txt2mac)
                Form.btnAllWrite.Enabled = allWrite
                Assert.Equal("変換成功", LastMessage())
                ' The .mac file is written next to the .txt; VALUE00 is the first R line's value,
                ' 0x000001, in decimal. It is deleted so a later conversion there is again the
                ' only match.
                Dim mac = Directory.GetFiles(Tmp, "lmx_*.mac").Single()
                Assert.Contains("VALUE00=1" & vbCrLf, File.ReadAllText(mac))
                File.Delete(mac)
            End Sub)
    End Sub

End Class
