''' <summary>
''' The Adj &amp; Test tab: the RF014 tester, adjustments, tests, single tests, saving the
''' results and the power supply, against the radio, RF014 and power-supply stand-ins.
''' </summary>
Public Class AdjTestTests

    ''' <summary>A key of the bench file as the stand-ins left it.</summary>
    Private Shared Function Bench(key As String) As String
        ' Each call rereads the file named by BENCH and takes the last line that starts with the
        ' key followed directly by "=", so a key written more than once reads as its latest value,
        ' and a longer key that merely begins with this one is not matched.
        Dim line = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("BENCH")).LastOrDefault(Function(l) l.StartsWith(key & "="))
        ' A key with no line gives "", so an absent key and an empty value look the same to the
        ' asserts; otherwise the key and its "=" are cut off.
        Return If(line Is Nothing, "", line.Substring(key.Length + 1))
    End Function

    ''' <summary>S70 on channel 1 of both lists, every adjust and test item clear.</summary>
    Private Shared Sub Prepare()
        ' All tests share one form, so each starts here and most call this again at the end,
        ' leaving the model, the channel lists and every tick as the next test expects them.
        Form.rdoModelS70.Checked = True
        Form.chkTexio.Checked = True
        Form.chkAllCh.Checked = False
        Form.chkAdjAndTest.Checked = False
        Form.cmbCHadj.SelectedIndex = 0
        Form.cmbCHtest.SelectedIndex = 0
        ' All walks every level under the tab, so boxes inside group boxes and panels are cleared
        ' too; chkAdjAndTest shares the "chkAdj" prefix but is left alone here because it is set
        ' just above.
        For Each c In All(Form.TabPageAdjTest).OfType(Of CheckBox)().Where(Function(x) x.Name.StartsWith("chkAdj") OrElse x.Name.StartsWith("chkTest"))
            If c IsNot Form.chkAdjAndTest Then c.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Depth-first and pre-order: each child comes before its own descendants, and a control
    ''' without children yields nothing, which ends the recursion.
    ''' </summary>
    Private Shared Function All(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ''' <summary>
    ''' A passing item's box is painted blue; the NG cases compare against Red directly.
    ''' </summary>
    Private Shared Function IsOk(box As TextBox) As Boolean
        Return box.BackColor = Drawing.Color.Blue
    End Function

    <Fact>
    Public Sub ConnectsTheTesterShowingItsSerialAndStandard_AndSaysWhenNoneIsThere()
        ' Nothing is connected when the window opens: connect on, disconnect off.
        Start()
        ' Both states are compared as text, taken from when the window opened, before any click.
        Assert.Equal({"True", "False"}, {AtStart("btnCon"), AtStart("btnDis")})
        Run(Sub()
                Click(Form.btnCon)
                Assert.Equal("RF014-0001", Form.txtRF014ser.Text)
                Assert.Equal("98", Form.txtRF014arib.Text)
                Click(Form.btnDis)
                Assert.Equal("", Form.txtRF014ser.Text)
                Assert.True(Form.btnCon.Enabled)

                ' An empty serials key makes the connect find no unit; it is set back afterwards
                ' so later connects find RF014-0001 again.
                SetBench("serials", "")
                Click(Form.btnCon)
                Assert.Equal("No RF014 available.", LastMessage())
                Assert.True(Form.btnCon.Enabled)
                Assert.False(Form.btnDis.Enabled)
                SetBench("serials", "RF014-0001")
            End Sub)
    End Sub

    <Fact>
    Public Sub AdjustsFrequencyPowerAndDeviationBySteppingTheRadiosRegisters()
        Run(Sub()
                Prepare()
                Form.chkAdjFreq.Checked = True
                Form.chkAdjPowH.Checked = True
                Form.chkAdjDev.Checked = True
                Click(Form.btnAdj)
                Assert.Equal("Success adjusting", Form.txtProgress.Text)
                ' -150 Hz at 40 Hz a step: four steps up; 29.6 + 7.5 dBm against 37.08: none or
                ' one; 1195 Hz at 6 Hz a step against 1203: one step up.
                Assert.Equal("4", Bench("radio.freq"))
                Assert.Equal("351.200010MHz", Form.txtAdjFreq.Text)
                Assert.True(IsOk(Form.txtAdjPowH))
                Assert.Equal("1", Bench("radio.dev"))
                Assert.Equal("1201Hz", Form.txtAdjDev.Text)
                ' Once adjusting ends, the bench file shows the radio's transmit key as 0.
                Assert.Equal("0", Bench("radio.tx"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeviationOutOfRegisterRangeAndLevelsOutOfWindowEndNG()
        Run(Sub()
                Prepare()
                SetBench("deviation_pp_hz", "1300")
                SetBench("radio.adjget", "250")
                Form.chkAdjDev.Checked = True
                Form.chkAdjSql1.Checked = True
                Form.chkAdjCS.Checked = True
                Click(Form.btnAdj)
                ' These are restored straight after the click and before any assert, so a failing
                ' assert cannot leave the raised deviation or A/D value behind for later tests.
                SetBench("deviation_pp_hz", "1195")
                SetBench("radio.adjget", "200")
                ' The S70 register may not step down from 80h: Range over at once.
                Assert.Equal("Range over(L)", Form.txtAdjDev.Text)
                ' The same reading of 250 passes for SQL1 but is red for CS, so each item is
                ' judged against its own window.
                Assert.Equal("250", Form.txtAdjSql1.Text)
                Assert.True(IsOk(Form.txtAdjSql1))
                Assert.Equal("250", Form.txtAdjCS.Text)
                Assert.Equal(Drawing.Color.Red, Form.txtAdjCS.BackColor)
                ' A single NG item is enough to turn the overall progress text into the NG form.
                Assert.Equal("Finish adjusting(include NG)", Form.txtProgress.Text)

                Form.chkAdjDev.Checked = False
                Form.chkAdjSql1.Checked = False
                Form.chkAdjCS.Checked = False
                Click(Form.btnAdj)
                ' With no adjust item ticked the run stops at once and asks for a selection.
                Assert.Equal("Select Adjust Item(s)", Form.txtProgress.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BatteryAndBtVoxReadTheSupplyAndTheRadio()
        Run(Sub()
                Prepare()
                SetBench("radio.adjget", "2000")
                Form.chkAdjBatt1.Checked = True
                Form.chkAdjBatt2.Checked = True
                Form.chkAdjBtwVox.Checked = True
                Click(Form.btnAdj)
                ' The radio's A/D reads the supply: 8.0 V and 5.0 V at 110 a volt.
                Assert.Equal("880", Form.txtAdjBatt1.Text)
                Assert.Equal("550", Form.txtAdjBatt2.Text)
                Assert.Equal("2000", Form.txtAdjBtwVox.Text)
                Assert.Equal("Success adjusting", Form.txtProgress.Text)
                ' The battery items leave the supply at 8 V, the higher of the two voltages read.
                Assert.Equal("8", Bench("psu_voltage_v"))

                ' The model is switched before the single BT/VOX read so the read is judged under
                ' the S72; Prepare below restores the S70 and the A/D value goes back to 200.
                Form.rdoModelS72.Checked = True
                SetBench("radio.adjget", "1400")
                Click(Form.btnBTvoxADget)
                Assert.Equal("1400", Form.txtAdjBtwVox.Text)
                Assert.Equal(Drawing.Color.Red, Form.txtAdjBtwVox.BackColor)
                SetBench("radio.adjget", "200")
                Prepare()
            End Sub)
    End Sub

    <Fact>
    Public Sub AdjustsAndTestsAllChannelsIntoTheCsv()
        ' The file is removed first so the row counts below can only see what this run writes.
        Dim csv = IO.Path.Combine(Dir, "allch.csv")
        IO.File.Delete(csv)
        Run(Sub()
                Prepare()
                ' Without the supply (no waits for it) the radio runs on its battery: A/D 900.
                Form.chkTexio.Checked = False
                SetBench("psu_voltage_v", "0")
                SetBench("radio.adjget", "900")
                Form.chkAllCh.Checked = True
                Form.chkAdjAndTest.Checked = True
                Form.chkAdjBatt1.Checked = True
                Form.chkTestTemp.Checked = True
                ' The queued path answers the save dialog; with nothing queued the dialog counts
                ' as cancelled, as the second save in the saving test shows.
                Files.Enqueue(csv)
                Click(Form.btnAdj)
                SetBench("radio.adjget", "200")
                ' The result box holds 82 non-empty lines split on CR, matching the 82 data rows
                ' under the CSV header below.
                Assert.Equal(82, Form.txtRes.Text.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries).Length)
                Assert.Equal("900", Form.txtAdjBatt1.Text)
                Prepare()
            End Sub)
        Dim rows = IO.File.ReadAllLines(csv)
        Assert.Equal(83, rows.Length)
        Assert.StartsWith("TestTemp,TestFreq,", rows(0))
        ' The first column is TestTemp, so every data row, one per result line, begins with the 25
        ' read from the radio.
        Assert.All(rows.Skip(1), Sub(r) Assert.StartsWith("25,", r))
    End Sub

    <Fact>
    Public Sub TestsNormalAndExtendedItems_AndTicksTheNGItems()
        Run(Sub()
                Prepare()
                ' The select-normal button toggles: the first click ticks the normal items, the
                ' second clears them again.
                Click(Form.btnSelNmlTest)
                Assert.True(Form.chkTestTemp.Checked)
                Assert.False(Form.chkTestCS.Checked)       ' no CS test on the S70
                Click(Form.btnSelNmlTest)
                Assert.False(Form.chkTestTemp.Checked)

                For Each c In {Form.chkTestTemp, Form.chkTestPowH, Form.chkTestATT, Form.chkTestBatt, Form.chkTestCurrent,
                               Form.chkTestSql, Form.chkTestObw, Form.chkTestAcprH, Form.chkTestHarmH}
                    c.Checked = True
                Next
                Click(Form.btnTest)
                Assert.Equal("Finish testing(include NG)", Form.txtProgress.Text)
                Assert.Equal("25", Form.txtTestTemp.Text)
                Assert.True(IsOk(Form.txtTestPowH))
                Assert.Equal("Out of Sync OK", Form.txtTestATT.Text)
                Assert.Equal("OK", Form.txtTestBatt.Text)          ' 03, 00 and <0 at 7.2, 6.3, 4.8 V
                Assert.Equal("0.120A", Form.txtTestCurrent.Text)
                Assert.Equal("3600Hz", Form.txtTestObw.Text)
                Assert.True(IsOk(Form.txtTestAcprH))
                Assert.True(IsOk(Form.txtTestHarmH))
                ' The SQL item's command text is hidden in the code: the radio gets none.
                Assert.Equal("Transceiver Error", Form.txtTestSql.Text)

                ' Only items that ended NG are left ticked: SQL gave Transceiver Error and stays
                ' ticked, while the passing temperature and battery items are cleared.
                Click(Form.btnCheckTestNGitem)
                Assert.True(Form.chkTestSql.Checked)
                Assert.False(Form.chkTestTemp.Checked)
                Assert.False(Form.chkTestBatt.Checked)
                ' The extended-item button also clears OBW, which passed with 3600Hz.
                Click(Form.btnCheckExtTestNGitem)
                Assert.False(Form.chkTestObw.Checked)
                Prepare()
            End Sub)
    End Sub

    <Fact>
    Public Sub SingleTestsDriveTheRadioAndTheTester()
        Run(Sub()
                Prepare()
                ' Cleared so Assert.Empty below sees only message boxes raised by these single
                ' tests.
                Messages.Clear()
                Click(Form.btnTestHowling)
                Click(Form.btnTestCS)
                Click(Form.btnTestCSopp)
                Click(Form.btn014tx)
                Assert.Equal("RF014 stopped.", Form.txtProgress.Text)
                Click(Form.btnAllBlack)
                Click(Form.btnUserReset)
                Click(Form.btnCpuReset)
                Click(Form.btnExitFact)
                Assert.Empty(Messages)
                ' Whichever 1 kHz button is visible decides both the button clicked and the box
                ' read back.
                Click(If(Form.btn1kHzEMS97.Visible, Form.btn1kHzEMS97, Form.btn1kHzExtTerm))
                ' Its command text is hidden in the code: the radio answers nothing.
                Assert.Equal("Transceiver Error", If(Form.btn1kHzEMS97.Visible, Form.txt1kHzEMS97, Form.txt1kHzExtTerm).Text)
                Click(Form.btnROM)
                ' The ROM read fills 16 non-empty lines split on CR LF.
                Assert.Equal(16, Form.txtROM.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
                ' The tab is selected again so the clicks that follow act on the Adj & Test page.
                Form.TabControl1.SelectedTab = Form.TabPageAdjTest

                ' Disconnecting first and then emptying the serials key forces the howling test to
                ' reconnect, and that reconnect finds no unit.
                Click(Form.btnDis)
                SetBench("serials", "")
                Click(Form.btnTestHowling)
                SetBench("serials", "RF014-0001")
                Assert.Equal("Fail: connect to RF014", Form.txtProgress.Text)
                Assert.Equal("No RF014 available.", LastMessage())
            End Sub)
    End Sub

    <Fact>
    Public Sub SavesResultsFromTheRadioAndTheFormToCsvAndCheckedItemsToTheRadio()
        ' Both files are removed so each row check below sees only this run's output.
        Dim csv = IO.Path.Combine(Dir, "saved.csv")
        Dim csv2 = IO.Path.Combine(Dir, "saved2.csv")
        IO.File.Delete(csv)
        IO.File.Delete(csv2)
        Run(Sub()
                Prepare()
                Form.chkTestTemp.Checked = True
                Click(Form.btnTest)
                ' The ticked items are written to the radio, which is what the read-and-save below
                ' then fetches back.
                Click(Form.btnSaveCheckedItem)
                Assert.Equal("Saved successfully", Form.txtProgress.Text)
                Files.Enqueue(csv)
                ' This save takes the record kept in the radio rather than the form's boxes, yet
                ' both CSVs hold the same temperature row.
                Click(Form.btnReadSave)
                Files.Enqueue(csv2)
                Click(Form.btnSave)
                Assert.Equal("Saved successfully", Form.txtProgress.Text)
                Click(Form.btnSave)                                 ' the dialog cancelled
                Assert.Equal("Data save failed.", Form.txtProgress.Text)
                Prepare()
            End Sub)
        Dim rows = IO.File.ReadAllLines(csv)
        Assert.Equal(2, rows.Length)
        Assert.StartsWith("TestTemp,TestFreq,", rows(0))
        Assert.StartsWith("25,", rows(1))                        ' the record the radio kept
        rows = IO.File.ReadAllLines(csv2)
        Assert.Equal(2, rows.Length)
        Assert.StartsWith("25,", rows(1))                        ' the form's results
    End Sub

    <Fact>
    Public Sub OpensThePowerSupplyStepsItsVoltageAndClosesIt()
        Run(Sub()
                Prepare()
                ' Opening the supply sets it to 8.0 V at once, and closing it drops the bench
                ' voltage back to 0 and clears the box.
                Click(Form.btnOpenClosePWA)
                Assert.Equal("CLOSE", Form.btnOpenClosePWA.Text)
                Assert.Equal("8.0V", Form.txtTexioSettingVoltage.Text)
                Assert.Equal("8", Bench("psu_voltage_v"))
                Click(Form.btnOpenClosePWA)
                Assert.Equal("", Form.txtTexioSettingVoltage.Text)
                Assert.Equal("OPEN", Form.btnOpenClosePWA.Text)
                Assert.Equal("0", Bench("psu_voltage_v"))
            End Sub)
    End Sub

End Class
