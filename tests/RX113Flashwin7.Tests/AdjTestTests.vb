''' <summary>J30-J35: the RF014 tester, adjustments, tests, single tests, saving and the power supply.</summary>
Public Class AdjTestTests

    Private Shared Sub Log(s As String)
        IO.File.AppendAllText("/tmp/hJ3/probe.txt", s & vbLf)
    End Sub

    Private Shared Sub Dump(prefix As String)
        For Each c In Form.Controls.Find("TabPageAdjTest", True)(0).Controls.OfType(Of TextBox)().Where(Function(t) t.Visible AndAlso t.Name.StartsWith("txt") AndAlso t.Text <> "").OrderBy(Function(t) t.Name)
            Log(prefix & " " & c.Name & "=" & c.Text & " [" & c.BackColor.Name & "]")
        Next
    End Sub

    <Fact>
    Public Sub Probe()
        Run(Sub()
                Form.rdoModelS70.Checked = True
                Form.cmbCHadj.SelectedIndex = 0
                Form.cmbCHtest.SelectedIndex = 0
                Click(Form.btnSelAdj)
                For Each c In Form.Controls.Find("TabPageAdjTest", True)(0).Controls.OfType(Of CheckBox)().Where(Function(x) x.Visible AndAlso x.Checked)
                    Log("adjchk " & c.Name)
                Next
                Dim t = Date.Now
                Click(Form.btnAdj)
                Log("adj progress " & Form.txtProgress.Text & " " & (Date.Now - t).TotalSeconds)
                Dump("A")
                Log("msgs " & String.Join("|", Messages))
                Click(Form.btnSelAdj)
                Click(Form.btnSelNmlTest)
                Click(Form.btnSelExtTest)
                For Each c In Form.Controls.Find("TabPageAdjTest", True)(0).Controls.OfType(Of CheckBox)().Where(Function(x) x.Visible AndAlso x.Checked)
                    Log("testchk " & c.Name)
                Next
                t = Date.Now
                Click(Form.btnTest)
                Log("test progress " & Form.txtProgress.Text & " " & (Date.Now - t).TotalSeconds)
                Dump("T")
                Log("msgs " & String.Join("|", Messages))
            End Sub)
    End Sub

End Class
