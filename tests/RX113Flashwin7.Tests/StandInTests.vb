''' <summary>The program, started with the stand-ins, reaches the radio and the RF014 tester.</summary>
Public Class StandInTests

    <Fact>
    Public Sub ReadsTheRadiosVersionAndConnectsTheTester()
        SetBench("radio.version", "ver 2_03_004")
        Run(Sub()
                Click(Form.btnVer)
                Assert.Equal("ver 2_03_004", Form.txtVer.Text)

                Click(Form.btnCon)
                Assert.False(Form.btnCon.Enabled)
                Assert.True(Form.btnDis.Enabled)
                Click(Form.btnDis)
                Assert.True(Form.btnCon.Enabled)
            End Sub)
    End Sub

End Class
