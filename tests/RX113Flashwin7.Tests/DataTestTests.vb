Imports System.Drawing
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Model selection; TX / RX / TX-RX data tests between the DUT and JIG stand-ins; the
''' RTS/CTS line test.
''' </summary>
Public Class DataTestTests

    ''' <summary>
    ''' Collects the radio buttons that sit directly in grpModel. Restoring uses this array to
    ''' snapshot and reset the chosen model, and the DC46 test uses it to clear the choice.
    ''' </summary>
    Private Shared Function Models() As RadioButton()
        Return Form.grpModel.Controls.OfType(Of RadioButton)().ToArray()
    End Function

    ''' <summary>Polls the form until cond holds (the program's timers run meanwhile).</summary>
    Private Shared Function WaitUntil(cond As Func(Of Boolean), seconds As Integer) As Boolean
        ' The deadline is fixed once, and the condition is checked before it is compared. A
        ' condition that already holds therefore returns True even with zero seconds. Callers that
        ' ignore the result rely on the assertion that follows to report a timeout.
        Dim limit = Date.Now.AddSeconds(seconds)
        Do
            Dim ok As Boolean
            ' The condition is evaluated inside Run, and its result is carried out through the
            ' captured local ok.
            Run(Sub() ok = cond())
            If ok Then Return True
            If Date.Now > limit Then Return False
            ' Polls every 200 ms, so a 30-second limit allows about 150 checks.
            Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>Runs a step with the form's model, baud, tab and data-test boxes put back afterwards.</summary>
    Private Shared Sub Restoring(body As Action)
        ' The snapshot is taken before body runs. If no model was checked, model stays Nothing,
        ' and the Finally block then unchecks every model, because r Is Nothing is false for each
        ' one.
        Dim model As RadioButton = Nothing, baud As Object = Nothing, tab As TabPage = Nothing
        Run(Sub()
                model = Models().FirstOrDefault(Function(r) r.Checked)
                baud = Form.cmbBaud.SelectedItem
                tab = Form.TabControl1.SelectedTab
            End Sub)
        ' The Finally block runs even when an assertion inside body throws. A failing test
        ' therefore does not leave a test running or its settings changed for the next test.
        Try
            body()
        Finally
            Run(Sub()
                    ' A data test still running, shown by an enabled Stop button, is stopped
                    ' before any setting is touched.
                    If Form.btnStopTest.Enabled Then Click(Form.btnStopTest)
                    For Each r In Models()
                        r.Checked = (r Is model)
                    Next
                    Form.cmbBaud.SelectedItem = baud
                    ' These are fixed defaults rather than snapshot values. They undo the pass
                    ' border, the non-stop, 1100-byte and ISRI boxes, and the cleared JIG port
                    ' that the tests below change.
                    Form.txtPassBorder.Text = "100"
                    Form.chkNonStop.Checked = False
                    Form.chk1100byte.Checked = False
                    Form.chkISRI.Checked = False
                    Form.cmbCom3.SelectedItem = Ports(3)
                    Form.TabControl1.SelectedTab = tab
                End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' RadioButton.PerformClick does nothing for a control that cannot be selected. Each enclosing
    ''' TabPage, however deeply nested, is therefore made the selected tab of its TabControl first.
    ''' </summary>
    Private Shared Sub ClickModel(r As RadioButton)
        Dim c As Control = r
        Do Until c Is Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        r.PerformClick()
    End Sub

    ''' <summary>Passed or failed, and stopped (StopDataTest has ended).</summary>
    Private Shared Function Ended() As Boolean
        ' A status colour other than black marks a verdict. Also requiring Stop to be disabled
        ' means a non-stop run that has passed but is still counting does not count as ended.
        Return Form.txtTestStatus.ForeColor <> Color.Black AndAlso Not Form.btnStopTest.Enabled
    End Function

    Private Shared Function CustomBaseband() As Boolean
        ' Reads the private field useCustomeBaseband, spelled as it stands, from the form
        ' instance. If the field is missing, GetField returns Nothing and the call throws.
        Return GetType(Form1).GetField("useCustomeBaseband", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    <Fact>
    Public Sub ModelButtonsSwitchBaudChannelListLayoutAndBaseband()
        Restoring(Sub()
                      Run(Sub()
                              ' The channel strings at indices 30 and 60 pin the lists loaded for
                              ' M60. Selecting STJR then swaps which adjustment box is visible and
                              ' turns the custom baseband on.
                              ClickModel(Form.rdoModelM60)
                              Assert.Equal("115200", CStr(Form.cmbBaud.SelectedItem))
                              Assert.Equal("351.38750", Form.cmbCHadj.Items(30))
                              Assert.Equal("351.57500", Form.cmbCHtest.Items(60))
                              Assert.True(Form.chkAdjSens.Visible)
                              Assert.False(Form.chkAdjVox.Visible)
                              Assert.False(CustomBaseband())

                              ClickModel(Form.rdoModelSTJR)
                              Assert.Equal("38400", CStr(Form.cmbBaud.SelectedItem))
                              Assert.False(Form.chkAdjSens.Visible)
                              Assert.True(Form.chkAdjVox.Visible)
                              Assert.True(CustomBaseband())
                          End Sub)
                  End Sub)
    End Sub

    ' The program starts with no model chosen; DC46 (a licensed-band model) as the first choice.
    <Fact>
    Public Sub Dc46ChosenFirstSwitchesToTheLicensedChannels()
        Restoring(Sub()
                      Run(Sub()
                              ' Clearing every model reproduces startup, so DC46 is the first
                              ' model chosen.
                              For Each r In Models()
                                  r.Checked = False
                              Next
                              ClickModel(Form.rdoModelDC46)
                              Assert.Equal("467.00000", Form.cmbCHadj.Items(0))
                              Assert.True(Form.chkAdjSens.Visible)
                          End Sub)
                  End Sub)
    End Sub

    ' the send half (DUT to JIG), then the receive half (JIG to DUT).
    <Fact>
    Public Sub TxRxDataTestPassesBothWays()
        Restoring(Sub()
                      Run(Sub()
                              ' A pass border of 3 keeps the run short.
                              Form.txtPassBorder.Text = "3"
                              Click(Form.btnTxRxTest)
                          End Sub)
                      ' The wait also excludes the status shown after the send half, so it lasts
                      ' until the receive half has reported. The result is not checked; the
                      ' assertions below report a timeout.
                      WaitUntil(Function() Ended() AndAlso Form.txtTestStatus.Text <> "送受信の送信ＯＫ", 30)
                      Run(Sub()
                              Assert.Equal("送受信ＯＫ", Form.txtTestStatus.Text)
                              Assert.Equal(Color.Blue, Form.txtTestStatus.ForeColor)
                          End Sub)
                  End Sub)
    End Sub

    ' a non-stop RX test keeps counting after it passes until Stop.
    <Fact>
    Public Sub NonStopRxTestRunsUntilStopped()
        Restoring(Sub()
                      Run(Sub()
                              Form.txtPassBorder.Text = "2"
                              ' With a pass border of 2 and non-stop set, the counter reaching "4
                              ' / 4" proves that counting went on two frames past the pass.
                              Form.chkNonStop.Checked = True
                              Click(Form.btnRxTest)
                          End Sub)
                      Assert.True(WaitUntil(Function() Form.txtTestStatus.Text = "受信ＯＫ", 20), "no pass")
                      Assert.True(WaitUntil(Function() Form.txtTestCounter.Text = "4 / 4", 20), Form.txtTestStatus.Text & Form.txtTestCounter.Text)
                      Run(Sub()
                              Click(Form.btnStopTest)
                              Assert.True(Form.btnRxTest.Enabled)
                              ' Stop must close both serial ports, sio2 and sio3.
                              Assert.False(Form.sio2.port.IsOpen)
                              Assert.False(Form.sio3.port.IsOpen)
                          End Sub)
                  End Sub)
    End Sub

    ' 1100-byte frames are received with the length they are sent with.
    <Fact>
    Public Sub TxTestWith1100ByteFramesPasses()
        Restoring(Sub()
                      Run(Sub()
                              Form.txtPassBorder.Text = "3"
                              Form.chk1100byte.Checked = True
                              Click(Form.btnTxTest)
                          End Sub)
                      WaitUntil(AddressOf Ended, 20)
                      Run(Sub() Assert.Equal("送信ＯＫ", Form.txtTestStatus.Text))
                  End Sub)
    End Sub

    ' no JIG port chosen: the test does not start.
    <Fact>
    Public Sub DataTestWithoutJigPortShowsErr()
        Restoring(Sub()
                      Run(Sub()
                              ' An index of -1 leaves no JIG port chosen. Messages is cleared so
                              ' that LastMessage comes from this click. Timer4 staying off shows
                              ' the test never started.
                              Form.cmbCom3.SelectedIndex = -1
                              Messages.Clear()
                              Click(Form.btnTxTest)
                              Assert.Equal("ERR", LastMessage())
                              Assert.False(Form.Timer4.Enabled)
                          End Sub)
                  End Sub)
    End Sub

    ' the DUT and the JIG drive the program's CTS and read its RTS.
    <Fact>
    Public Sub RtsCtsTestSucceedsOnDutAndJig()
        Restoring(Sub()
                      Run(Sub()
                              Click(Form.btnTestCTSRTS)
                              Assert.Equal("Success", Form.txtCTSRTS.Text)
                              Click(Form.btnTestCTSRTS2)
                              Assert.Equal(Color.Blue, Form.txtCTSRTS2.BackColor)
                          End Sub)
                  End Sub)
    End Sub

    ' ISRI ticked for a radio that takes AL~ commands: the radio does not answer.
    <Fact>
    Public Sub RtsCtsTestWithIsriTickedCannotTalkToTheRadio()
        Restoring(Sub()
                      Run(Sub()
                              ' With ISRI ticked, the failure shows as a red background, with the
                              ' message in either language.
                              Form.chkISRI.Checked = True
                              Click(Form.btnTestCTSRTS)
                              Assert.Equal(Color.Red, Form.txtCTSRTS.BackColor)
                              Assert.Contains(Form.txtCTSRTS.Text, {"Can't communicate with transceiver", "無線機と通信できません"})
                          End Sub)
                  End Sub)
    End Sub

End Class
