''' <summary>The program starts with its main window and reads the settings file.</summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithItsTabsAndLoadsTheIniFile()
        Run(Sub()
                Assert.True(Form.Visible)
                Assert.Equal(16, Form.TabControl1.TabPages.Count)
            End Sub)
        Assert.Equal("AL~WHO", AtStart("txtCmd3"))
        Assert.Equal("77", AtStart("txtPassBorder"))
        Assert.Equal("False", AtStart("chkEcho"))
    End Sub

    <Fact>
    Public Sub IniValueReachesItsControlArray()
        Start()
        Assert.Equal("12345", AtStart("txtVariable2"))
    End Sub

End Class
