' Buttons drive a transceiver over the serial wrapper sio: one reads stored test results into an
' array of text boxes, one sends a fixed write command and asks for a power cycle, and three run
' 1kHz sound tests for different connection setups. Each 1kHz handler connects through
' RF014Connect and runs Test1kHzProc on its own text box. EMS97 always tries to save the result
' with ~TESTSAVE, and 4pole does so only on the Adj & Test tab. Every handler closes the serial
' port on each exit path. WriteText is called with level 2 for failures, 1 for successes and 0
' otherwise.
Imports System
Imports System.IO.Ports
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Data and Function definitions related to Log/Failure Analysis for TX KEY LOW test item"

#End Region

    ''' <summary>
    ''' Count of result fields to display; txt26test is indexed from 0 to this value minus one, so
    ''' it must hold at least that many boxes.
    ''' </summary>
    Private int26testItemNumber As Integer
    Private txt26test() As TextBox

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "i. Tx Test 24 auto tuning related definitions"
    Private Sub btnFrom26toMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrom26toMe.Click
        Dim txtc As Integer

        WriteText(txtProgress82, 0, "", "")

        Dim dataIn() As String
        ' The reply is a comma-separated list of results, and an empty string is treated as no
        ' reply.
        strRx = sio.SioSendData("AL" & "~TESTREAD", 1000)
        If strRx = "" Then
            WriteText(txtProgress, 2, "Can't read from transceiver", "データを無線機から読み出せませんでした")
            sio.SioClose()
            Exit Sub
        End If

        ' A "no data" reply becomes a lone comma, so every field splits out empty and is shown at
        ' level 0.
        If (strRx = "<< No data >>") Then

            strRx = ","
        End If
        dataIn = Split(strRx, ",")

        ' Pads with commas until there are more fields than items, so missing trailing results
        ' read as empty. For example, with 3 items and reply "a,b": "a,b," gives 3 fields, still
        ' too few, then "a,b,," gives 4.
        While (dataIn.Length <= int26testItemNumber)
            strRx = strRx & ","
            dataIn = Split(strRx, ",")
        End While

        For txtc = 0 To int26testItemNumber - 1
            ' Fields containing [NG] are marked as failures, empty fields as neutral, and all
            ' others as passes.
            If Regex.IsMatch(dataIn(txtc), "\[NG\]") Then
                WriteText(txt26test(txtc), 2, dataIn(txtc), "")
            ElseIf dataIn(txtc) = "" Then
                WriteText(txt26test(txtc), 0, dataIn(txtc), "")
            Else
                WriteText(txt26test(txtc), 1, dataIn(txtc), "")
            End If
        Next

        WriteText(txtProgress, 1, "Read successfully", "読み出しました")

        sio.SioClose()

    End Sub

#End Region

    Private Sub btnPsLink0Clear_Click(sender As Object, e As EventArgs) Handles btnPsLink0Clear.Click
        ' Uses a short 100 ms timeout, and only checks that some reply arrived.
        strRx = sio.SioSendData("AL" & "~DJ-X82  ", 100)
        If strRx = "" Then
            MsgBox("ERR")
            sio.SioClose()
            Exit Sub
        End If
        ' Only an exact "OK" reply counts as success. The unit must then be power-cycled by the
        ' operator.
        If sio.SioSendData("AL~F00280W0000000000000000", 1000) = "OK" Then
            MsgBox("Power OFF -> ON, DJ-X82 unit")
        Else
            MsgBox("ERR")
        End If
        sio.SioClose()
    End Sub

#Region "iii. TX 1kHz Test (EMS97) related definitions"
    Private Sub btn1kHzEMS97_Click(sender As Object, e As EventArgs) Handles btn1kHzEMS97.Click
        Dim rc As Integer
        WriteText(txtProgress, 0, "Start 1kHz sound test", "1kHz(EMS97)検査開始")
        ' RF014Connect returns 0 on success, which swaps the enabled state of the connect and
        ' disconnect buttons.
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            GoTo NextStep
        End If
        rc = Test1kHzProc(txt1kHzEMS97)
        strRx = sio.SioSendData("AL" & "~TESTVER", 1000)
        ' UpdateResultStringDCR(2) builds the save payload. An empty payload is reported as a save
        ' failure, the same as a reply other than "OK".
        strRx = UpdateResultStringDCR(2)
        If strRx <> "" Then
            If (sio.SioSendData("AL" & "~TESTSAVE" & strRx, 2000) <> "OK") Then     ' Save result for DJ-X82

                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                GoTo NextStep
            End If
        Else
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            GoTo NextStep
        End If
        strRx = sio.SioSendData("AL" & "~TESTVER", 1000)
        WriteText(txtProgress, 0, "Start 1kHz sound test", "1kHz(EMS97)検査終了")
' Every failure jumps here so the serial port is still closed.
NextStep:
        sio.SioClose()

    End Sub

#End Region

#Region "iv. TX 1kHz Test (4pole) related definitions"
    Private Sub btn1kHz4pole_Click(sender As Object, e As EventArgs) Handles btn1kHz4pole.Click
        Dim rc As Integer
        WriteText(txtProgress, 0, "Start 1kHz sound (4pole) test", "1kHz(4pole)検査開始")
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            GoTo NextStep
        End If
        rc = Test1kHzProc(txt1kHz4pole)
        ' Results are saved only when the selected tab's ToString text matches exactly. On any
        ' other tab, the test runs and ~TESTVER is sent without a save.
        If TabControl1.SelectedTab.ToString() = "TabPage: {Adj & Test}" Then
            strRx = UpdateResultStringDCR(4)
            If strRx <> "" Then
                If (sio.SioSendData("AL" & "~TESTSAVE" & strRx, 2000) <> "OK") Then     ' Save result for DJ-X82

                    WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                    GoTo NextStep
                End If
            Else
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                GoTo NextStep
            End If
        End If
        strRx = sio.SioSendData("AL" & "~TESTVER", 1000)
        WriteText(txtProgress, 0, "Start 1kHz sound (4pole) test", "1kHz(4pole)検査終了")
NextStep:
        sio.SioClose()
    End Sub

#End Region

#Region "v. TX 1kHz Test (Ext Term) related definitions"
    ''' <summary>
    ''' Unlike the other two 1kHz tests, this one only runs the test and sends nothing further to
    ''' the unit.
    ''' </summary>
    Private Sub btn1kHzExtTerm_Click(sender As Object, e As EventArgs) Handles btn1kHzExtTerm.Click
        Dim rc As Integer
        WriteText(txtProgress, 0, "Start 1kHz (Ext Term) sound test", "1kHz(Ext Term)検査開始")
        If RF014Connect() = 0 Then
            btnCon.Enabled = False
            btnDis.Enabled = True
        Else
            WriteText(txtProgress, 2, "Fail: connect to RF014", "RF014との接続に失敗しました")
            GoTo NextStep
        End If
        rc = Test1kHzProc(txt1kHzExtTerm)
        WriteText(txtProgress, 0, "Start 1kHz sound (Ext Term) test", "1kHz(Ext Term)検査終了")

NextStep:
        sio.SioClose()

    End Sub

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
