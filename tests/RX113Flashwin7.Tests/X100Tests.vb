Imports System.Reflection

''' <summary>Sense tab with the RF035, X100 adjust, factory test and results.</summary>
Public Class X100Tests

    ''' <summary>
    ''' Reads a private field of the form by name. A misspelt name makes GetField return Nothing,
    ''' and T must be the field's exact type, such as CheckBox(,), or CType throws.
    ''' </summary>
    Private Shared Function Field(Of T)(name As String) As T
        Return CType(GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), T)
    End Function

    ''' <summary>Clicks a button whose handler runs on after its first Await, and waits until done() holds.</summary>
    Private Shared Sub ClickAndWait(button As ButtonBase, done As Func(Of Boolean))
        ' Run returns once the handler reaches its first Await. The loop then evaluates done on
        ' the UI thread through Form.Invoke every 100 ms; Invoke returns Object, hence CBool.
        ' After 60 seconds the assertion fails and names the button.
        Run(Sub() Click(button))
        Dim limit = Date.Now.AddSeconds(60)
        Do Until CBool(Form.Invoke(done))
            Assert.True(Date.Now < limit, "timeout after " & button.Name)
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Only the X100 items named are checked.</summary>
    Private Shared Sub CheckOnly(ParamArray items As String())
        ' chk and names are read as parallel arrays, with name i labelling box i, so names must be
        ' at least as long as chk. An item ticks its box only when it equals a name exactly, case
        ' included.
        Dim chk = Field(Of CheckBox())("chkX100test")
        Dim names = Field(Of String())("X100testItems")
        For i = 0 To chk.Length - 1
            chk(i).Checked = items.Contains(names(i))
        Next
    End Sub

    ''' <summary>
    ''' body runs with model DJ-X100. The Finally restores the model, RF035 serial, maximum dB and
    ''' BER, disconnects the RF035 and shows the first tab, even when body throws.
    ''' </summary>
    Private Shared Sub WithX100(body As Action)
        SetBench("radio.model", "DJ-X100")
        Try
            body()
        Finally
            SetBench("radio.model", "DJ-DPS70")
            SetBench("rf035_serials", "RF035-0001")
            SetBench("rf035_max_db", "40")
            SetBench("radio.ber", "0.00")
            Run(Sub()
                    Click(Form.btnDisconnectRF035)
                    Form.TabControl1.SelectedIndex = 0
                End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub SenseSweepWritesTheLevelsOfTheSinadAndSnWindowsToTheResultsFile()
        Dim file = Path.Combine(Path.GetTempPath(), "hJ7sense.txt")
        ' The file is deleted first so the two lines counted below come from this run alone.
        ' File.Delete does not throw when the file is missing.
        IO.File.Delete(file)
        WithX100(Sub()
                     Dim chk = Field(Of CheckBox(,))("chkSenseMeasure")
                     Dim start = Field(Of TextBox(,))("txtSenseMeasureStart")
                     Dim [stop] = Field(Of TextBox(,))("txtSenseMeasureStop")
                     Dim [step] = Field(Of TextBox(,))("txtSenseMeasureStep")
                     Run(Sub()
                             ' All sense rows and the five windows are unticked, and row 0's start
                             ' boxes 0 to 7 are emptied, so only the two rows ticked below run.
                             For Each c As CheckBox In chk
                                 c.Checked = False
                             Next
                             For Each c In {Form.chkSenseW0, Form.chkSenseW1, Form.chkSenseW2, Form.chkSenseW3, Form.chkSenseW4}
                                 c.Checked = False
                             Next
                             For r = 0 To 7
                                 start(0, r).Text = ""
                             Next
                             chk(0, 0).Checked = True        ' FM
                             chk(0, 2).Checked = True        ' AM
                             ' Start and stop both at 145 with step 1 give a single frequency,
                             ' written as 145000000 in the file.
                             start(0, 0).Text = "145" : [stop](0, 0).Text = "145" : [step](0, 0).Text = "1"
                             ' An empty file name with saving on is refused first; the name is set
                             ' only after that refusal.
                             Form.txtSaveFileName.Text = ""
                             Form.chkNoFileSave.Checked = False
                             Messages.Clear()
                             Click(Form.btnSenseStart)
                             Assert.Equal("保存ファイルを指定しといて", LastMessage())
                             Form.txtSaveFileName.Text = file
                         End Sub)
                     ' The start button is disabled while the sweep runs, so its being enabled
                     ' again marks the end.
                     ClickAndWait(Form.btnSenseStart, Function() Form.btnSenseStart.Enabled)
                     ' Half a second more before the last message is read, so a message shown
                     ' after the button comes back is included.
                     Threading.Thread.Sleep(500)
                     Assert.Equal("感度測定終了", LastMessage())
                     Dim lines = IO.File.ReadAllLines(file)
                     ' One line for each ticked mode, FM then AM.
                     Assert.Equal(2, lines.Length)
                     ' FM: -7 dBu gives 15 dB SINAD, one step to -10 dBu gives 12 (window 11..13).
                     Assert.Matches("^Block=1, Mode=FM\(WFM off\), Row=1, .*,145000000,-10\.0dBu,12\.0dB$", lines(0))
                     ' AM: -7 dBu gives 7 dB S/N, one step to -3.5 dBu gives 10.5 (window 9..12).
                     Assert.Matches("^Block=1, Mode=AM\(WFM off\), Row=1, .*,145000000,-3\.5dBu,10\.5dB$", lines(1))

                     ' No RF035 connected: the run ends with its own message.
                     SetBench("rf035_serials", "")
                     ' With an empty serial list the reconnect finds no RF035. The file still has
                     ' two lines, so the failed run appends nothing.
                     Run(Sub() Click(Form.btnDisconnectRF035))
                     ClickAndWait(Form.btnSenseStart, Function() Form.btnSenseStart.Enabled)
                     Threading.Thread.Sleep(500)
                     Assert.Equal("RF035が見つからん", LastMessage())
                     Assert.Equal(2, IO.File.ReadAllLines(file).Length)
                 End Sub)
    End Sub

    <Fact>
    Public Sub FactoryTestRunsTheCheckedItemsAndSavesThemToTheRadio()
        WithX100(Sub()
                     ' This BER is for the T98 item; WithX100 puts 0.00 back.
                     SetBench("radio.ber", "0.50")
                     Run(Sub()
                             CheckOnly("fmBand1Sense", "amBand2Sense", "berT98band1")
                             ' These boxes are blanked so the values asserted below can only come
                             ' from this run.
                             Form.txtX100fmSenseBand1.Text = ""
                             Form.txtX100amSenseBand2.Text = ""
                             Messages.Clear()
                         End Sub)
                     ClickAndWait(Form.btnTestX100, Function() Form.btnTestX100.Enabled)
                     Threading.Thread.Sleep(500)
                     Run(Sub()
                             Assert.Equal("検査終了", LastMessage())
                             Assert.Equal("検査終了", Form.txtProgress.Text)
                             Assert.Equal("-10.0dBu", Form.txtX100fmSenseBand1.Text)
                             Assert.Equal("-3.5dBu", Form.txtX100amSenseBand2.Text)
                             ' T98 BER from the RF014 (three AL~BER readings; a reply missed in its 200 ms counts 0).
                             Assert.Matches("^-?\d+(\.\d+)?dB$", Form.txtX100berT98band1.Text)
                             ' Auto save wrote them to the radio; clear and read back.
                             Click(Form.btnClearX100test)
                             Form.txtX100fmSenseBand1.Text = ""
                             Click(Form.btnFromRadioToMe)
                             Assert.Equal("-10.0dBu", Form.txtX100fmSenseBand1.Text)
                             Assert.Equal("-3.5dBu", Form.txtX100amSenseBand2.Text)
                         End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub FactoryTestMarksAnItemNgWhenTheSinadWindowIsNeverReachedAndCanBeAborted()
        WithX100(Sub()
                     ' With at most 8 dB the SINAD window is never reached, so fmBand3Sense ends
                     ' with [NG] and the progress box reports NG.
                     SetBench("rf035_max_db", "8")
                     Run(Sub()
                             CheckOnly("fmBand3Sense", "nfmBand1Sense")
                             Messages.Clear()
                         End Sub)
                     ClickAndWait(Form.btnTestX100, Function() Form.btnTestX100.Enabled)
                     Threading.Thread.Sleep(500)
                     Run(Sub()
                             Assert.Matches("\[NG\]$", Form.txtX100fmSenseBand3.Text)
                             Assert.Equal("検査終了(NGあり)", Form.txtProgress.Text)
                             ' NG check keeps only the NG items ticked.
                             Form.txtX100nfmSenseBand1.Text = "-10.0dBu"
                             Click(Form.btnCheckX100testNGitem)
                             Assert.True(Form.chkX100fmSenseBand3.Checked)
                             Assert.False(Form.chkX100nfmSenseBand1.Checked)
                         End Sub)

                     ' Abort right after the start: the first item ends the run.
                     Run(Sub()
                             ' Start and abort are clicked in one Run, so the abort arrives while
                             ' the first item is running. The loop below waits as ClickAndWait
                             ' does, but without a further click.
                             CheckOnly("fmBand1Sense", "fmBand2Sense", "fmBand3Sense", "fmBand4Sense")
                             Messages.Clear()
                             Click(Form.btnTestX100)
                             Click(Form.btnX100factAbort)
                         End Sub)
                     Dim limit = Date.Now.AddSeconds(60)
                     Do Until CBool(Form.Invoke(Function() Form.btnTestX100.Enabled))
                         Assert.True(Date.Now < limit)
                         Threading.Thread.Sleep(100)
                     Loop
                     Threading.Thread.Sleep(500)
                     Assert.Equal("中断した", LastMessage())
                     Run(Sub() Assert.Equal("検査中断", Form.txtProgress.Text))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AdjustEndsWithAdjFinAndRefusesAnotherModelOrAnOldVersion()
        Run(Sub()
                ' LCD timing: the radio takes the eight numbers; a box that is no number is refused.
                Messages.Clear()
                ' 40 is accepted with no message, while "4O" with the letter O is refused with
                ' ERR.
                Form.txtHPbackPorch.Text = "40"
                Click(Form.btnALLCDSYNC)
                Assert.Empty(Messages)
                Form.txtHPbackPorch.Text = "4O"
                Click(Form.btnALLCDSYNC)
                Assert.Equal("ERR", LastMessage())
                ' The box is set back to a number first. The bench model is DPS70, so the adjust
                ' refuses and its button stays enabled.
                Form.txtHPbackPorch.Text = "16"
                Click(Form.btnAdjustX100)
                Assert.Equal("X100と通信できひん", LastMessage())
                Assert.True(Form.btnAdjustX100.Enabled)
            End Sub)
        WithX100(Sub()
                     ' Version 170 is below the 173 the adjust asks for, so it is refused. 173
                     ' runs to the end, and then the bench version is set to ver 1_01_001.
                     SetBench("radio.version", "ver 0.00-170")
                     Run(Sub()
                             ' Unticked so only the adjustment runs, without the test after it.
                             Form.chkX100adjAndTest.Checked = False
                             Click(Form.btnAdjustX100)
                             Assert.Equal("ver 0.00-173以上にして", LastMessage())
                         End Sub)
                     SetBench("radio.version", "ver 0.00-173")
                     ClickAndWait(Form.btnAdjustX100, Function() Form.btnAdjustX100.Enabled)
                     Threading.Thread.Sleep(500)
                     Assert.Equal("調整終了", LastMessage())
                     SetBench("radio.version", "ver 1_01_001")
                 End Sub)
    End Sub

    <Fact>
    Public Sub BatteryTestSwitchesTheGeneratorUntilStopAndChecksItsTimes()
        Run(Sub()
                Messages.Clear()
                ' A zero on time is refused before anything starts.
                Form.txtBattTestSGonTime.Text = "0"
                Click(Form.btnBattTestFMstart)
                Assert.Equal("どっちか、あるいは両方の時間が0になってる", LastMessage())
                Form.txtBattTestSGonTime.Text = "1"
                Form.txtBattTestSGoffTime.Text = "1"
                Form.txtBattTestFreq.Text = "145"
            End Sub)
        ' BeginInvoke posts the click and returns at once, so this thread can go on checking while
        ' the handler keeps switching the generator until Stop.
        Form.BeginInvoke(Sub() Click(Form.btnBattTestFMstart))
        Threading.Thread.Sleep(500)
        Run(Sub()
                Assert.True(Form.lblBattTestSGon.Visible)
                ' While the generator is on, the RF035 box shows FM at -7.0 dBu.
                Assert.Equal("FM -7.0dBu", Form.txtRF035mode.Text)
                Click(Form.btnBattTestStop)
            End Sub)
        ' The 1.5 s wait is longer than the one-second on and off times, so the running loop has
        ' seen Stop before the checks.
        Threading.Thread.Sleep(1500)
        Run(Sub()
                Assert.False(Form.lblBattTestSGon.Visible)
                Assert.True(Form.btnBattTestFMstart.Enabled)
                ' Disconnecting empties the RF035 mode box and leaves the first tab selected for
                ' the next test.
                Click(Form.btnDisconnectRF035)
                Assert.Equal("", Form.txtRF035mode.Text)
                Form.TabControl1.SelectedIndex = 0
            End Sub)
    End Sub

End Class
