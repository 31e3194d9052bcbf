' Runs a sensitivity measurement from a button click and holds several async test handlers. The
' start handler disables Start, enables Abort, awaits RunSenseProc, then restores both buttons.
' RunSenseProc checks the save file setting and queries the device over sio for its identity and
' version. It then runs Find035 and SenseProcMain on a worker thread, and the returned code picks
' the closing message.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkTest26FskError192 As CheckBox

    ''' <summary>
    ''' Returns only after Timer1.Enabled goes false; until then it pumps messages so the UI keeps
    ''' responding.
    ''' </summary>
    Public Async Function WaitSync(TimeVal As Short) As Task(Of Integer)
        Timer1.Interval = TimeVal
        Timer1.Enabled = True
        While Timer1.Enabled
            Application.DoEvents()
        End While
        Return 0
    End Function

    Private Async Sub btnSenseStart_Click(sender As Object, e As EventArgs) Handles btnSenseStart.Click
        btnSenseStart.Enabled = False
        btnSenseAbort.Enabled = True

        Dim wait1 As Integer = Await RunSenseProc()

        btnSenseStart.Enabled = True
        btnSenseAbort.Enabled = False
    End Sub

    Private Async Function RunSenseProc() As Task(Of Integer)

        ' The task below always overwrites this value, so the initial 5 never reaches the result
        ' checks.
        Dim abort_flg As Integer = 5 '0:正常、1:RF035見つからん、2：通信できず、3:保存ファイル空欄

        ' An empty name is accepted only when chkNoFileSave is checked; otherwise it returns 3
        ' before contacting the device.
        If Me.txtSaveFileName.Text = "" Then
            If chkNoFileSave.Checked Then

            Else
                MsgBox("保存ファイルを指定しといて")
                Return 3

            End If
        End If

        Dim temp As String = sio.SioSendData("AL~WHO", 200)
        If Mid(temp, 1, 7) = "DJ-X100" Then

        Else
            MsgBox("X100と通信できひん")
            Return 2
        End If

        temp = sio.SioSendData("AL~VER", 200)
        ' Strips every non-digit, so a reply of "0.00-170" becomes "000170", and Val gives 170,
        ' which passes the 168 check.
        Dim temp2 As String = Regex.Replace(temp, "[^0-9]", "")
        Dim ver As Integer = CInt(Val(temp2))

        If ver < 168 Then
            MessageBox.Show("ver 0.00-168以上にして", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 2
        End If
        ' SenseProcMain runs only if Find035 returns REP.OK; abort_flg is captured by the closure
        ' and read after the await.
        Await Task.Run(
                Sub()
                    abort_flg = Find035()
                    If abort_flg = REP.OK Then abort_flg = SenseProcMain()
                End Sub
            )

        Me.txtRF035mode.Text = ""

        If abort_flg = 4 Then
            MessageBox.Show("中断した", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Any code other than 4 or 1 counts as a finished run.
            If abort_flg = 1 Then
                MessageBox.Show("RF035が見つからん", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                If chkDisableFinishBeep.Checked Then

                Else
                    sio.SioSendData("AL~BEEPBELLINF", 200)
                End If
                MessageBox.Show("感度測定終了", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' Sent after the worker task on every path, stopping any beep started above.
        sio.SioSendData("AL~BEEPSTOP", 200)

        Return abort_flg

    End Function

    Private Async Sub txtFileNameTest_Click(sender As Object, e As EventArgs) Handles txtFileNameTest.Click

        Await DebugProc()

        txtSenseNowFreq.Text = "AAA"

    End Sub

    Private Async Function DebugProc2() As Task
        For i As Integer = 0 To 1000

        Next

    End Function

    Private Sub CallDebugProc2()
        DebugProc2()
    End Sub

    Private Async Function DebugProc() As Task
        Dim i As Long

        For i = 0 To 10000
            'インスタンスのSomethingメソッドが実行するメソッドをスレッドプールで同期実行する
            'メソッドの終了まで待つ
            Await Task.Run(AddressOf CallDebugProc2)
            txtSenseNowFreq.Text = i

        Next

        Await Task.Run(Sub() i.ToString())
        txtSenseNowFreq.Text = i

    End Function

    Async Function HeavyProc(naiyo As String) As Task(Of String)

        For i As Integer = 0 To 5

            ' Six one-second sleeps run on the thread pool, so the UI stays responsive and each
            ' counter update lands back on the UI thread.
            Await Task.Run(Sub() Thread.Sleep(1000))

            TextBox2.Text = i.ToString

        Next

        Return naiyo + "：完了"

    End Function

    Private Async Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        TextBox2.Text = Await HeavyProc("test")

    End Sub
End Class
