Imports System.Reflection
Imports System.Threading
Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("RX113Flashwin7.Tests.ByName", "RX113Flashwin7.Tests")>

''' <summary>
''' The test classes share one program and its stand-ins, so they run in one fixed order, by name,
''' whatever folder the run is in (xunit's own order depends on it).
''' </summary>
Public Class ByName
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class

''' <summary>
''' Starts the program as its users start it (its entry point, so the default instance Form1 is the
''' main form) on a UI thread of its own, runs test steps on that thread, and stands in for the user
''' at message boxes and file dialogs: it notes each message and answers from the queues below.
''' </summary>
Friend Module App
    Friend Form As Form1
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; OK/Yes when empty.</summary>
    Friend ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Paths typed into the next file dialogs; Cancel when empty.</summary>
    Friend ReadOnly Files As New Queue(Of String)
    Friend ReadOnly Dir As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Private watcher As Windows.Forms.Timer
    ''' <summary>What some boxes showed when the window had opened, before any test step ran.</summary>
    Friend ReadOnly AtStart As New Dictionary(Of String, String)

    ''' <summary>The stand-ins' ports (stubs/devices.sh): radio, BT module, DUT, JIG.</summary>
    Friend ReadOnly Ports As String() = ("/dev/" & If(Environment.GetEnvironmentVariable("DEVICE_PORTS"),
                                         "ttyUSB0 ttyUSB1 ttyUSB2 ttyUSB3").Replace(" ", " /dev/")).Split(" "c)
    ''' <summary>The settings file the program reads at its start, written before it starts.</summary>
    Friend ReadOnly IniLines As String() = {"cmd3:AL~WHO", "txtVariables02:12345", "baud:38400", "echo:False", "passBorder:77",
                                            "comm:" & Ports(0), "commBT:" & Ports(1), "comm2:" & Ports(2), "comm3:" & Ports(3)}

    ''' <summary>Sets a key of the stand-ins' bench file ($BENCH), as a person at the bench would.</summary>
    Friend Sub SetBench(key As String, value As String)
        Dim file = Environment.GetEnvironmentVariable("BENCH")
        Dim lines = IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith(key & "=")).ToList()
        lines.Add(key & "=" & value)
        IO.File.WriteAllLines(file, lines)
    End Sub

    Friend Sub Start()
        SyncLock Messages
            If Form IsNot Nothing Then Return
            Environment.CurrentDirectory = Dir
            File.WriteAllLines(Path.Combine(Dir, "dj-x_updater.ini"), IniLines, Text.Encoding.GetEncoding("shift_jis"))
            Dim startError As Exception = Nothing
            Dim t As New Thread(Sub()
                                    Try
                                        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                                    Catch ex As Exception
                                        startError = ex
                                    End Try
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            Dim limit = Date.Now.AddSeconds(60)
            Dim shown = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)
            Do Until Form IsNot Nothing AndAlso CBool(shown.GetValue(Form))
                If startError IsNot Nothing Then Throw New InvalidOperationException("the program did not start", startError)
                If Date.Now > limit Then Throw New TimeoutException("the main window did not open")
                Form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                Thread.Sleep(100)
            Loop
            Form.Invoke(Sub()
                            watcher = New Windows.Forms.Timer With {.Interval = 200}
                            AddHandler watcher.Tick, AddressOf AnswerDialogs
                            watcher.Start()
                            For Each name In {"txtCmd3", "txtPassBorder", "txtVariable2", "chkEcho", "btnCon", "btnDis"}
                                Dim c = Form.Controls.Find(name, True)(0)
                                AtStart(name) = If(TypeOf c Is CheckBox, CStr(CType(c, CheckBox).Checked), If(TypeOf c Is Button, CStr(c.Enabled), c.Text))
                            Next
                        End Sub)
        End SyncLock
    End Sub

    ''' <summary>Runs a step on the UI thread, as a user's click would, and waits for it.</summary>
    Friend Sub Run(action As Action)
        Start()
        Form.Invoke(action)
    End Sub

    ''' <summary>Clicks a button as a user does: its tab first, since a hidden button ignores clicks.</summary>
    Friend Sub Click(button As ButtonBase)
        Dim c As Control = button
        Do Until c Is Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        CType(button, IButtonControl).PerformClick()
    End Sub

    Friend Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        Const flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' The newest dialog is answered first (a file dialog's overwrite question before the file
        ' dialog), one a tick; a button is clicked after the tick, so a question it opens is seen.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If f Is Form OrElse Not f.Visible Then Continue For
            Dim owner = f.GetType().GetField("owner", flags)
            If owner IsNot Nothing AndAlso TypeOf owner.GetValue(f) Is FileDialog Then
                Dim fd = owner.GetValue(f)
                Dim button = "cancelButton"
                If Files.Count > 0 Then
                    CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(fd), ComboBox).Text = Files.Dequeue()
                    button = "openSaveButton"
                End If
                Form.BeginInvoke(New Action(AddressOf CType(GetType(FileDialog).GetField(button, flags).GetValue(fd), Button).PerformClick))
            Else
                Dim text = f.GetType().GetField("msgbox_text", flags)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", flags)?.GetValue(f), MessageBoxButtons?)
                Dim answer = If(Answers.Count > 0, Answers.Dequeue(),
                                If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
                f.DialogResult = answer
            End If
            Exit For
        Next
    End Sub
End Module
