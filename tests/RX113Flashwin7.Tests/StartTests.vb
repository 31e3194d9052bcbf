''' <summary>J00: the program starts with its main window and reads the settings file.</summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithItsTabsAndLoadsTheIniFile()
        Run(Sub()
                Assert.True(Form.Visible)
                Assert.Equal(16, Form.TabControl1.TabPages.Count)
                Assert.Equal("AL~WHO", Form.txtCmd3.Text)
                Assert.Equal("77", Form.txtPassBorder.Text)
                Assert.False(Form.chkEcho.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub IniValueReachesItsControlArray()
        Run(Sub() Assert.Equal("12345", Form.txtVariable2.Text))
    End Sub

End Class
