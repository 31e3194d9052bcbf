''' <summary>
''' The X82 tab (RF007 tester, 260 sweep over the RF014) and the ALT26 tab against the radio, RF007
''' and RF014 stand-ins.
''' </summary>
Public Class X82Alt26Tests

    ''' <summary>
    ''' Yields each child followed by all of its descendants, depth first, so boxes inside nested
    ''' panels are found. The starting control itself is not in the result.
    ''' </summary>
    Private Shared Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    Private Shared Function IsOk(box As TextBox) As Boolean
        ' A pass is marked by a blue back color; the comparison is against Color.Blue exactly.
        Return box.BackColor = Drawing.Color.Blue
    End Function

    ''' <summary>X82 on the bench, every X82 item clear.</summary>
    Private Shared Sub PrepareX82()
        SetBench("radio.model", "DJ-X82")
        ' Sets the model to X82 and clears every chk82 box on the X82 tab except chk82finishSound,
        ' which keeps its state.
        For Each c In All(Form.TabPageX82).OfType(Of CheckBox)().Where(Function(x) x.Name.StartsWith("chk82") AndAlso x IsNot Form.chk82finishSound)
            c.Checked = False
        Next
    End Sub

    <Fact>
    Public Sub ConnectsTheRf007_AdjustsAndTestsTheX82_ResultsToRadioAndCsv_SenseNgAndWrongModel()
        ' The folder name carries a new GUID, so the single X82_*.csv read at the end can only
        ' come from this test.
        Dim folder = Path.Combine(Path.GetTempPath(), "x82-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Run(Sub()
                PrepareX82()
                SetBench("rf007_serials", "")
                ' With an empty serial list the connect fails with a message and leaves the serial
                ' box empty; with one serial, that serial is shown.
                Click(Form.cmdRfConnect)
                Assert.Equal("No RF007 available.", LastMessage())
                Assert.Equal("", Form.txtRF007serial.Text)
                SetBench("rf007_serials", "RF007-0001")
                Click(Form.cmdRfConnect)
                Assert.Equal("RF007-0001", Form.txtRF007serial.Text)

                ' The radio then reports 300 for the adjust's read, and the value appears in the
                ' squelch box. It is set back to 200 after.
                SetBench("radio.adjget", "300")
                Form.chk82adjSql3L.Checked = True
                Form.chk82adjSmtAmH.Checked = True
                Click(Form.btn82adjust)
                Assert.Equal("Success adjusting", Form.txtProgress82.Text)
                Assert.Equal("300", Form.txt82adjSqlFm1.Text)
                Assert.True(IsOk(Form.txt82adjSmtAmH))
                SetBench("radio.adjget", "200")

                ' Three items are tested with auto save into folder. After the clear, the read
                ' back from the radio must return bp2 and bp1.
                Form.chk82bp2.Checked = True
                Form.chk82bp1.Checked = True
                Form.chk82att.Checked = True
                Form.chkAutoSave82.Checked = True
                Form.txtSaveFolderName82.Text = folder
                Click(Form.btn82test)
                Assert.Equal("Success testing", Form.txtProgress82.Text)
                Assert.Equal("-121.0", Form.txt82bp2.Text)
                Assert.Equal("-110.0", Form.txt82bp1.Text)
                Assert.True(IsOk(Form.txt82att))

                Click(Form.btnClear82test)
                Click(Form.btnFrom82toMe)
                Assert.Equal("-121.0", Form.txt82bp2.Text)
                Assert.Equal("-110.0", Form.txt82bp1.Text)
                Form.chkAutoSave82.Checked = False
                Form.txtSaveFolderName82.Text = ""
                Form.chk82bp2.Checked = False
                Form.chk82bp1.Checked = False
                Form.chk82att.Checked = False

                ' The RF007 is now open (nothing closes it), so its faults come here.
                SetBench("rf007_sensitivity_dbm", "-100")
                Form.chk82bp3.Checked = True
                Click(Form.btn82test)
                Assert.Equal("[NG]-100.0", Form.txt82bp3.Text)
                Assert.Equal("Finish testing(include NG)", Form.txtProgress82.Text)
                SetBench("rf007_sensitivity_dbm", "-121")

                ' TR2280 (the RF007's training signal), COMMIF (USB and ERW-7) and SHIPPING; then a
                ' radio too deaf for the signal, a dead ERW-7 jack and another shipping memory.
                Dim items = {Form.txt82tr2280, Form.txt82commIF, Form.txt82shippingResult}
                Form.chk82tr2280.Checked = True
                Form.chk82commIF.Checked = True
                Form.chk82shipping.Checked = True
                Click(Form.btn82test)
                Assert.Equal({"OK", "OK", "OK 0xE79AD314"}, items.Select(Function(b) b.Text))
                Assert.Equal("Success testing", Form.txtProgress82.Text)
                ' These three settings make each item fail in turn. They are reset right after,
                ' before the ticks are cleared.
                SetBench("rf007_sensitivity_dbm", "-100")
                SetBench("radio.commif", "USB")
                SetBench("radio.shipping", "E79AD315")
                Click(Form.btn82test)
                Assert.Equal({"[NG] Train can't find", "[NG] USB only OK", "[NG] 0xE79AD315"}, items.Select(Function(b) b.Text))
                SetBench("rf007_sensitivity_dbm", "-121")
                SetBench("radio.commif", "USB,ERW-7")
                SetBench("radio.shipping", "E79AD314")
                Form.chk82tr2280.Checked = False
                Form.chk82commIF.Checked = False
                Form.chk82shipping.Checked = False

                ' With the wrong model, both test and adjust stop with Model NG. The adjust leaves
                ' the emptied AM squelch box untouched.
                SetBench("radio.model", "DJ-DPS70")
                Click(Form.btn82test)
                Assert.Equal("Model NG", Form.txtProgress82.Text)
                Form.chk82adjSqlAL.Checked = True
                Form.txt82adjSqlAm1.Text = ""
                Click(Form.btn82adjust)
                Assert.Equal("Model NG", Form.txtProgress82.Text)
                Assert.Equal("", Form.txt82adjSqlAm1.Text)
                ' PrepareX82 clears the ticks but sets the model to X82, so the default model is
                ' set again after it.
                PrepareX82()
                SetBench("radio.model", "DJ-DPS70")
            End Sub)
        ' Single throws unless exactly one file matches, so the runs with auto save off must have
        ' written no CSV.
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetFiles(folder, "X82_*.csv").Single())
        Assert.Equal(2, lines.Length)
        ' The header order is bp2, bp3, bp4, bp1, so bp2 is field 0 and bp1 is field 3.
        Assert.StartsWith("bp2,bp3,bp4,bp1,", lines(0))
        ' bp2 and bp1 are this run's; the other fields hold what the radio's record had before.
        Dim fields = lines(1).Split(","c)
        Assert.Equal({"-121.0", "-110.0"}, {fields(0), fields(3)})
    End Sub

    <Fact>
    Public Sub Sweeps260OverTheRf014IntoItsFile_AndAsksForAFileFirst()
        ' A new file name for each run, so the two lines read below can only come from this sweep.
        Dim file = Path.Combine(Path.GetTempPath(), "sweep260-" & Guid.NewGuid().ToString("N") & ".txt")
        Run(Sub()
                ' With the file box empty, the start is refused before any sweep.
                Form.txt260file.Text = ""
                Click(Form.btn260tkStart)
                Assert.Equal("保存ファイルを指定しといて", LastMessage())

                ' The path is queued before the file button is clicked, and the box must then show
                ' it.
                Files.Enqueue(file)
                Click(Form.btn260file)
                Assert.Equal(file, Form.txt260file.Text)
                ' From 255 to 255.00625 MHz in 6.25 kHz steps gives two points, 255000000 and
                ' 255006250. A third point would lie past the end frequency.
                Form.txt260startFreq.Text = "255"
                Form.txt260endFreq.Text = "255.00625"
                Form.txt260step.Text = "6.25"
                Click(Form.btn260tkStart)
                Assert.Equal("感度測定終了", LastMessage())
            End Sub)
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding("shift_jis"))
        Assert.Equal(2, lines.Length)
        Assert.Contains(",255000000,", lines(0))
        Assert.Contains(",255006250,", lines(1))
        ' Each line ends with the 19.2MHz field.
        Assert.EndsWith(",19.2MHz", lines(1))
    End Sub

    ''' <summary>ALT26 on the bench, only the temperature test checked, no auto save.</summary>
    Private Shared Sub PrepareAlt26()
        ' Sets model XEALT26 and clears all chkTest26 and chkAdj26 boxes. Only the temperature
        ' test stays ticked, and auto save is off, so saves happen only through the buttons.
        SetBench("radio.model", "XEALT26")
        For Each c In All(Form.TabPageALT26).OfType(Of CheckBox)().Where(Function(x) x.Name.StartsWith("chkTest26") OrElse x.Name.StartsWith("chkAdj26"))
            c.Checked = False
        Next
        Form.chkTest26Temp.Checked = True
        Form.chkAutoSave26.Checked = False
    End Sub

    ''' <summary>The names of the ticked items of an ALT26 item table of the form.</summary>
    Private Shared Function Ticked(table As String) As IEnumerable(Of String)
        ' table names a private Control(,) field. Column 0 of each row must be a CheckBox or CType
        ' throws. Names come back in row order, evaluated when enumerated.
        Dim t = CType(GetType(Form1).GetField(table, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Form), Control(,))
        Return Enumerable.Range(0, t.GetLength(0)).Select(Function(i) CType(t(i, 0), CheckBox)).Where(Function(c) c.Checked).Select(Function(c) c.Name)
    End Function

    <Fact>
    Public Sub TestsTheAlt26_WritesCheckedItemsToTheRadio_ReadsThemBack_SavesAllToCsv()
        Dim file = Path.Combine(Path.GetTempPath(), "alt26-" & Guid.NewGuid().ToString("N") & ".csv")
        Run(Sub()
                PrepareAlt26()
                ' The bench temperature 25 must appear in the temperature box, and the RS-232C
                ' test must report Success.
                SetBench("radio.temp", "25")
                Form.chkTest26rs232c.Checked = True
                Click(Form.btnTest26)
                Assert.Equal("Success testing", Form.txtProgress.Text)
                Assert.Equal("25", Form.txtTest26Temp.Text)
                Assert.Equal("Success", Form.txtTest26rs232c.Text)

                ' The ticked items are saved to the radio, cleared, then read back, so 25 returns
                ' with a blue box.
                Click(Form.btnSaveCheckedItem26)
                Assert.Equal("Saved successfully", Form.txtProgress.Text)
                Click(Form.btnClear26text)
                Assert.Equal("", Form.txtTest26Temp.Text)
                Click(Form.btnFrom26toMe)
                Assert.Equal("25", Form.txtTest26Temp.Text)
                Assert.True(IsOk(Form.txtTest26Temp))

                ' The path is queued before the CSV button is clicked.
                Files.Enqueue(file)
                Click(Form.btnSaveCSV26)
                Assert.Equal("Saved successfully", Form.txtProgress.Text)

                ' Ticking FskError192 ticks its +3 and -3 items of 192 but none of 260, and
                ' unticking clears the 192 items again. The 260 box works the same way for its own
                ' group.
                Form.chkTest26FskError192.Checked = True
                Assert.True(Form.chkTest26Plus3_192.Checked AndAlso Form.chkTest26Minus3_192.Checked)
                Assert.False(Form.chkTest26Plus3_260.Checked)
                Form.chkTest26FskError192.Checked = False
                Assert.False(Form.chkTest26Plus1_192.Checked)
                Form.chkTest26FskError260.Checked = True
                Assert.True(Form.chkTest26Minus1_260.Checked)
                Form.chkTest26FskError260.Checked = False

                ' A broken RTS wire in the RS-232C cable; NG chk then ticks that item alone, and
                ' the one of the extended items that is red (the read back above left others red).
                Click(Form.btnClear26text)
                ' The RTS wire is broken for this one test run and restored right after the click,
                ' before the assertions.
                SetBench("bt.rts_wire", "0")
                Click(Form.btnTest26)
                SetBench("bt.rts_wire", "1")
                Assert.Equal("Check RTS line", Form.txtTest26rs232c.Text)
                Assert.Equal("Finish testing(include NG)", Form.txtProgress.Text)
                ' Button4 keeps only the NG items of the basic table ticked, here RS-232C alone.
                Click(Form.Button4)
                Assert.Equal({"chkTest26rs232c"}, Ticked("ar26testControl"))
                ' HarmM is made red and obw ticked. Button3 must leave ticked only the red HarmM
                ' and untick obw.
                Form.txtTest26HarmM.BackColor = Drawing.Color.Red
                Form.chkTest26obw.Checked = True
                Click(Form.Button3)
                Assert.Equal({"chkTest26HarmM"}, Ticked("ar26exTestControl"))
                Form.chkTest26rs232c.Checked = False
                Form.chkTest26HarmM.Checked = False
                Click(Form.btnClear26text)
                ' Auto save back on and the default model back, as the other tests find them.
                Form.chkAutoSave26.Checked = True
                SetBench("radio.model", "DJ-DPS70")
            End Sub)
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding("shift_jis"))
        ' A header line and one line of values, the first of which is the temperature 25.
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("Test26Temp,Test26Freq260,", lines(0))
        Assert.StartsWith("25,", lines(1))
    End Sub

    <Fact>
    Public Sub AnNgReadBackFromTheRadioStaysRed_WrongModelStopsTheAdjustment()
        Run(Sub()
                PrepareAlt26()
                ' [NG]55 is saved, cleared and read back: the text comes back unchanged and the
                ' box stays red instead of turning blue.
                Form.txtTest26Temp.Text = "[NG]55"
                Click(Form.btnSaveCheckedItem26)
                Click(Form.btnClear26text)
                Click(Form.btnFrom26toMe)
                Assert.Equal("[NG]55", Form.txtTest26Temp.Text)
                Assert.Equal(Drawing.Color.Red, Form.txtTest26Temp.BackColor)

                ' With the wrong model, the adjustment stops with Model NG.
                SetBench("radio.model", "DJ-DPS70")
                Form.chkAdj26Freq260.Checked = True
                Click(Form.btnAdj26)
                Assert.Equal("Model NG", Form.txtProgress.Text)
                Form.chkAdj26Freq260.Checked = False
                Form.chkAutoSave26.Checked = True
            End Sub)
    End Sub

End Class
