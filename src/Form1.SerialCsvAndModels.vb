' Implements the form's device-side buttons. Each one sends "AL~" commands through the shared
' `sio` link, keeps the reply in the shared `strRx` field, and closes the link when it finishes.
' Three read/write pairs handle three stored identifiers: an empty text box reads the value from
' the device, and a filled box writes it only while Shift+Ctrl are held. A pair of converters
' turns text to and from fixed 128-digit hex strings. The CSV savers append test results to a
' Shift-JIS file. The model-selection handler rebuilds baud, channel lists and visible controls
' whenever any model option or related check box changes.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Media
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class Form1
#Disable Warning IDE1006 ' 命名スタイル
    Inherits System.Windows.Forms.Form
#Enable Warning IDE1006 ' 命名スタイル


    ''' <summary>
    ''' The button both reads and writes, and the box contents choose which. An empty box reads.
    ''' Exactly nine digits plus exactly Shift+Ctrl (no other modifier) writes. Anything else is
    ''' refused. `SetControl(False)` locks the UI until the `fin` label re-enables it on every path.
    ''' </summary>
    Private Sub btnCSM_Click(sender As Object, e As EventArgs) Handles btnCSM.Click
        SetControl(False)

        If txtCSM.Text = "" Then
            strRx = sio.SioSendData("AL~CSM", 200)

            If strRx = "" Then
                GoTo err_handle
            End If

            ' An "NG" reply to the plain query makes the code try a fallback read path before
            ' giving up.
            If strRx = "NG" Then
                ' These are tried in order until one replies "OK". The result of the last attempt
                ' is not checked, so the fallback read below always runs after them.
                If sio.SioSendData("AL~DJ-DPS70", 200) <> "OK" Then
                    If sio.SioSendData("AL~DJ-DPS71", 200) <> "OK" Then
                        If sio.SioSendData("AL~DJDPS70E", 200) <> "OK" Then
                            sio.SioSendData("AL~DJDPS71E", 200)
                        End If
                    End If
                End If

                strRx = sio.SioSendData("AL~F0FF0R", 200)

                ' The expected reply is nine pairs of '3' plus a digit, followed by "00". The odd
                ' positions after the first pick out the digits, e.g. "31323334353637383900"
                ' becomes "123456789". Any other reply leaves the box empty.
                If System.Text.RegularExpressions.Regex.IsMatch(strRx, "^(3\d){9}00") Then
                    txtCSM.Text = Mid(strRx, 2, 1) & Mid(strRx, 4, 1) & Mid(strRx, 6, 1) & _
                                  Mid(strRx, 8, 1) & Mid(strRx, 10, 1) & Mid(strRx, 12, 1) & _
                                  Mid(strRx, 14, 1) & Mid(strRx, 16, 1) & Mid(strRx, 18, 1)
                Else
                    txtCSM.Text = ""
                End If
            Else
                ' Any reply other than "" or "NG" is taken as the stored value as-is.
                txtCSM.Text = strRx
            End If
            GoTo fin
        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) AndAlso
            System.Text.RegularExpressions.Regex.IsMatch(txtCSM.Text, "^\d{9}$") Then
            ' Write branch. The current value is read first, so the user can be asked before an
            ' existing value is replaced.
            strRx = sio.SioSendData("AL~CSM", 200)
            If strRx = "NG" Then
                If sio.SioSendData("AL~DJ-DPS70", 200) <> "OK" Then
                    If sio.SioSendData("AL~DJ-DPS71", 200) <> "OK" Then
                        If sio.SioSendData("AL~DJDPS70E", 200) <> "OK" Then
                            sio.SioSendData("AL~DJDPS71E", 200)
                        End If
                    End If
                End If
                strRx = sio.SioSendData("AL~F0FF0R", 200)
                If System.Text.RegularExpressions.Regex.IsMatch(strRx, "^(3\d){9}00") Then
                    ' The fallback value is decoded the same way as in the read branch, so it can
                    ' be compared with the box text below.
                    strRx = Mid(strRx, 2, 1) & Mid(strRx, 4, 1) & Mid(strRx, 6, 1) & _
                        Mid(strRx, 8, 1) & Mid(strRx, 10, 1) & Mid(strRx, 12, 1) & _
                        Mid(strRx, 14, 1) & Mid(strRx, 16, 1) & Mid(strRx, 18, 1)
                Else
                    ' When the fallback read returns nothing recognizable, the value is treated as
                    ' absent and written without asking.
                    GoTo write_csm
                End If
            End If
            ' Writing the value already stored is skipped entirely, with no dialog.
            If strRx = txtCSM.Text Then
                GoTo fin
            End If

            ' "No" is the default button, so pressing Enter declines the overwrite.
            Dim ret As DialogResult = MessageBox.Show("[" & strRx & "] has already written. Overwrite?",
                                Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If ret <> DialogResult.Yes Then
                If ret = DialogResult.No Then
                    MessageBox.Show("NOT write")
                End If
                GoTo fin
            End If
write_csm:
            ' The direct write gets a longer 1000 ms timeout. The fallback sequence below runs
            ' only when the reply is not "OK".
            Dim writeData As String = "AL~CSM" & txtCSM.Text
            strRx = sio.SioSendData(writeData, 1000)

            If strRx <> "OK" Then
                ' Fallback write: send "AL~FEX" first, then write the digits in the same pair
                ' format the fallback read expects.
                writeData = "AL~FEX"
                sio.SioSendData(writeData, 200)

                writeData = "AL~F0FF0W"
                ' Each digit becomes "3" plus that digit, then "00" is appended. For example,
                ' "123456789" gives "AL~F0FF0W31323334353637383900".
                For idx = 1 To 9
                    writeData = writeData & "3" & Mid(txtCSM.Text, idx, 1)
                Next idx
                writeData = writeData & "00"

                strRx = sio.SioSendData(writeData, 200)

                If strRx = "OK" Then
                    ' A reset is sent only after the fallback write reports "OK". Any other reply
                    ' is reported as an error.
                    sio.SioSendData("AL~RESET", 200)
                Else
                    GoTo err_handle
                End If
            End If
        Else
            ' Reached when the box is filled but the modifier keys or the nine-digit format do not
            ' match.
            MessageBox.Show("can't write", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        GoTo fin

err_handle:
        ' Reached on an empty first reply or a failed fallback write. Execution falls through into
        ' `fin`, so cleanup still runs.
        MsgBox("ERR")

fin:
        ' Every exit path ends here, so the serial link is closed and the controls re-enabled
        ' exactly once per click.
        sio.SioClose()
        SetControl(True)
    End Sub

    ''' <summary>
    ''' Same read/write rules as the CSM button, but with a single command and no fallback path. The
    ''' value written is whatever the box holds, with no format check.
    ''' </summary>
    Private Sub btnSer_Click(sender As Object, e As EventArgs) Handles btnSer.Click
        SetControl(False)

        If txtSer.Text = "" Then
            strRx = sio.SioSendData("AL~SER", 200)

            If strRx = "" Then
                GoTo err_handle
            End If

            If strRx = "NG" Then
                txtSer.Text = ""
            Else
                txtSer.Text = strRx
            End If
        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            strRx = sio.SioSendData("AL~SER", 200)

            ' An "NG" reply is treated as nothing stored, so the box text is written without
            ' confirmation.
            If strRx = "NG" Then
                strRx = sio.SioSendData("AL~SER" & txtSer.Text, 1000)
                If strRx <> "OK" Then
                    GoTo err_handle
                End If
            ElseIf strRx <> txtSer.Text Then
                ' A confirmation is asked for only when the stored value differs from the box.
                ' Matching values fall through with nothing sent.
                Dim ret As DialogResult = MessageBox.Show("[" & strRx & "] has already written. Overwrite?",
                                Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ret = DialogResult.Yes Then
                    strRx = sio.SioSendData("AL~SER" & txtSer.Text, 1000)
                    If strRx <> "OK" Then
                        GoTo err_handle
                    End If
                ElseIf ret = DialogResult.No Then
                    MessageBox.Show("NOT write")
                End If
            End If
        Else
            ' Refused because the box is filled but Shift+Ctrl is not held exactly.
            MessageBox.Show("can't write", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        GoTo fin

err_handle:
        MsgBox("ERR")

fin:
        sio.SioClose()
        SetControl(True)
    End Sub

    ''' <summary>
    ''' Works like the serial button, using the "AL~CERT" query and "AL~CERT"+text write. An empty
    ''' read reply jumps to the error message.
    ''' </summary>
    Private Sub btnCert_Click(sender As Object, e As EventArgs) Handles btnCert.Click
        Dim writeData As String = "AL~CERT" & txtCert.Text
        SetControl(False)

        'interlock
        If txtCert.Text = "" Then
            strRx = sio.SioSendData("AL~CERT", 200)
            If strRx = "" Then
                GoTo err_handle
            End If
            If strRx = "NG" Then
                txtCert.Text = ""
            Else
                txtCert.Text = strRx
            End If
        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            ' The write path reads the stored value first, so "NG" (nothing stored) writes
            ' directly and a different value asks for confirmation.
            strRx = sio.SioSendData("AL~CERT", 200)

            If strRx = "NG" Then
                strRx = sio.SioSendData("AL~CERT" & txtCert.Text, 1000)
                If strRx <> "OK" Then
                    GoTo err_handle
                End If
            ElseIf strRx <> txtCert.Text Then
                Dim ret As DialogResult = MessageBox.Show("[" & strRx & "] has already written. Overwrite?",
                                Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ret = DialogResult.Yes Then
                    strRx = sio.SioSendData("AL~CERT" & txtCert.Text, 1000)
                    If strRx <> "OK" Then
                        GoTo err_handle
                    End If
                ElseIf ret = DialogResult.No Then
                    MessageBox.Show("NOT write")
                End If
            End If
        Else
            MessageBox.Show("can't write", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        GoTo fin

err_handle:
        MsgBox("ERR")

fin:
        sio.SioClose()
        SetControl(True)
    End Sub

    ''' <summary>
    ''' Emptying a box turns its read/write button back into a read, because an empty box is what
    ''' selects the read branch.
    ''' </summary>
    Private Sub btnSerClr_Click(sender As Object, e As EventArgs) Handles btnSerClr.Click
        txtSer.Text = ""
    End Sub

    Private Sub btnCSMclr_Click(sender As Object, e As EventArgs) Handles btnCSMclr.Click
        txtCSM.Text = ""
    End Sub

    Private Sub btnCertClr_Click(sender As Object, e As EventArgs) Handles btnCertClr.Click
        txtCert.Text = ""
    End Sub

    Private Sub btnVerClr_Click(sender As Object, e As EventArgs) Handles btnVerClr.Click
        txtVer.Text = ""
    End Sub


    ''' <summary>
    ''' Turns each character's `Asc` code into four hex digits. For example, "AB" becomes
    ''' "00410042", padded with "0" to 128 digits. Anything past 32 characters is cut off by the
    ''' final truncation.
    ''' </summary>
    Private Sub btnMakeSMS_Click(sender As Object, e As EventArgs) Handles btnMakeSMS.Click
        Dim tmp As String
        Dim sms As String
        Dim strRest As String
        Dim charCode As Integer

        tmp = ""
        strRest = txtSMS.Text

        While Len(strRest) > 0
            sms = Mid(strRest, 1, 1)
            charCode = Asc(sms)
            sms = Hex(charCode)

            ' `Hex` gives no leading zeros, so short codes are left-padded. When `Hex` returns
            ' more than four digits, as it does for negative codes, the `Mid` below keeps only the
            ' last four.
            While Len(sms) < 4
                sms = "0" & sms
            End While

            tmp = tmp & Mid(sms, Len(sms) - 4 + 1, 4)
            strRest = Mid(strRest, 2)
        End While

        While Len(tmp) < 128
            tmp = tmp & "0"
        End While

        tmp = Mid(tmp, 1, 128)
        txtFC.Text = tmp
    End Sub

    ''' <summary>
    ''' Reverses the converter by reading 32 groups of four hex digits from the first 128
    ''' characters. For example, "0041" is parsed as &amp;H0041 = 65 and becomes "A". Padding groups
    ''' of "0000" become `Chr(0)`.
    ''' </summary>
    Private Sub btnExpandSMS_Click(sender As Object, e As EventArgs) Handles btnExpandSMS.Click
        Dim hex As String
        Dim tmp As String
        Dim ret As String
        Dim asc As Integer
        Dim idx As Integer

        hex = Mid(txtSMS.Text, 1, 128)

        ret = ""
        For idx = 1 To 32
            tmp = "&H" & Mid(hex, 1, 2) & Mid(hex, 3, 2)
            ' `Val` on an empty group (text shorter than 128 digits) gives 0, so missing groups
            ' also become `Chr(0)`.
            asc = Val(tmp)
            ret = ret & Chr(asc)
            hex = Mid(hex, 5)
        Next idx
        txtFC.Text = ret
    End Sub

    Private Sub btnReadSave_Click(sender As Object, e As EventArgs) Handles btnReadSave.Click
        ' Mode 0 saves the raw record read from the device rather than the on-screen results.
        saveCSVdcr(0)
    End Sub

    Private Sub btnReadSaveX100_Click(sender As Object, e As EventArgs) Handles btnReadSaveX100.Click
        saveCSVx100(0)
    End Sub

    ''' <summary>
    ''' Appends one CSV row to a user-chosen file. Mode 0 uses the device's "AL~TESTREAD" reply,
    ''' mode 1 uses `UpdateResultStringDCR(7)`, and any other mode uses
    ''' `GetAllTestResultStringDCR()`.
    ''' </summary>
    Private Sub saveCSVdcr(mode As Integer)
        Dim savehereEncoding As Encoding = Encoding.GetEncoding("shift_jis")
        Dim saveHere As String
        Dim ret As String

        ' Clears the progress box before starting. In this file, 2 is passed with failure messages
        ' and 1 with success messages.
        WriteText(txtProgress, 0, "", "")

        If mode = 0 Then
            ' Only mode 0 talks to the device. An empty reply skips the file dialog and goes
            ' straight to cleanup.
            strRx = sio.SioSendData("AL~TESTREAD", 1000)
            If strRx = "" Then
                WriteText(txtProgress, 2, "Can't read from transceiver", "データを無線機から読み出せませんでした")
                GoTo fin
            End If
        End If

        Try
            Dim theFileName As String = SelectSaveFile("csv files(*.csv)|*.csv|All files(*.*)|*.*")
            ' A cancelled or empty file choice is reported as a failed save, and nothing is
            ' written.
            If String.IsNullOrEmpty(theFileName) Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                Exit Try
            End If
            saveHere = theFileName

            ' The heading line is written only when the file is new, so repeated saves to the same
            ' file add rows under one header.
            If File.Exists(saveHere) = False Then
                File.AppendAllText(saveHere, strFactTestSaveItemHeadingDCR & vbCrLf, savehereEncoding)
            End If
            If mode = 0 Then
                File.AppendAllText(saveHere, strRx, savehereEncoding)
            ElseIf mode = 1 Then
                ret = UpdateResultStringDCR(7)
                File.AppendAllText(saveHere, ret, savehereEncoding)
            Else
                ret = GetAllTestResultStringDCR()
                File.AppendAllText(saveHere, ret, savehereEncoding)
            End If
            ' Each saved record ends with CRLF, so the next append starts a new row.
            File.AppendAllText(saveHere, vbCrLf, savehereEncoding)

            WriteText(txtProgress, 1, "Saved successfully", "保存しました")
        Catch
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            Exit Try
        End Try

fin:
        sio.SioClose()
        SetControl(True)
    End Sub

    ''' <summary>
    ''' Same flow as `saveCSVdcr`, but with the X100 heading and
    ''' `UpdateResultStringX100()`/`GetAllTestResultStringX100()` as row sources.
    ''' </summary>
    Private Sub saveCSVx100(mode As Integer)
        Dim savehereEncoding As Encoding = Encoding.GetEncoding("shift_jis")
        Dim saveHere As String
        Dim ret As String

        WriteText(txtProgress, 0, "", "")

        If mode = 0 Then
            strRx = sio.SioSendData("AL~TESTREAD", 1000)
            If strRx = "" Then
                WriteText(txtProgress, 2, "Can't read from transceiver", "データを無線機から読み出せませんでした")
                GoTo fin
            End If
        End If

        Try
            Dim theFileName As String = SelectSaveFile("csv files(*.csv)|*.csv|All files(*.*)|*.*")
            If String.IsNullOrEmpty(theFileName) Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
                Exit Try
            End If
            saveHere = theFileName

            If File.Exists(saveHere) = False Then
                File.AppendAllText(saveHere, strFactTestSaveItemHeadingX100 & vbCrLf, savehereEncoding)
            End If
            If mode = 0 Then
                File.AppendAllText(saveHere, strRx, savehereEncoding)
            ElseIf mode = 1 Then
                ret = UpdateResultStringX100()
                File.AppendAllText(saveHere, ret, savehereEncoding)
            Else
                ret = GetAllTestResultStringX100()
                File.AppendAllText(saveHere, ret, savehereEncoding)
            End If
            File.AppendAllText(saveHere, vbCrLf, savehereEncoding)

            WriteText(txtProgress, 1, "Saved successfully", "保存しました")
        Catch
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            Exit Try
        End Try

fin:
        sio.SioClose()
        SetControl(True)

    End Sub

    Private Sub btnSaveCheckedItem_Click(sender As Object, e As EventArgs) Handles btnSaveCheckedItem.Click
        Dim retS As String

        WriteText(txtProgress, 0, "", "")
        ' Builds the result string from the on-screen checked items. An empty string is reported
        ' as a failure without contacting the device.
        strRx = UpdateResultStringDCR(1)
        If strRx <> "" Then
            retS = "AL~TESTSAVE" & strRx
            ' The results are sent back to the device with a 2000 ms timeout. Only an exact "OK"
            ' reply counts as saved.
            If sio.SioSendData(retS, 2000) <> "OK" Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            Else
                WriteText(txtProgress, 1, "Saved successfully", "保存しました")
            End If
        Else
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
        End If
    End Sub

    Private Sub btnSaveCheckedItemX100_Click(sender As Object, e As EventArgs) Handles btnSaveCheckedItemX100.Click
        Dim retS As String

        WriteText(txtProgress, 0, "", "")
        ' The X100 variant builds its string without the argument the DCR builder takes, but
        ' otherwise follows the same rules.
        strRx = UpdateResultStringX100()
        If strRx <> "" Then
            retS = "AL~TESTSAVE" & strRx
            If sio.SioSendData(retS, 2000) <> "OK" Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            Else
                WriteText(txtProgress, 1, "Saved successfully", "保存しました")
            End If
        Else
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Mode 2 selects the all-results string instead of a device read.
        saveCSVdcr(2)
    End Sub
    Private Sub btnSaveX100_Click(sender As Object, e As EventArgs) Handles btnSaveX100.Click
        saveCSVx100(2)
    End Sub

    ''' <summary>
    ''' Loads the device's stored test record into the `txtX100test` boxes, one comma-separated
    ''' field per box.
    ''' </summary>
    Private Sub ReadFromX100AndPutOnMe()
        Dim retBuf() As String
        WriteText(txtProgress, 0, "", "")

        strRx = sio.SioSendData("AL~TESTREAD", 1000)
        If strRx = "" Then
            WriteText(txtProgress, 2, "Can't read from transceiver", "データを無線機から読み出せませんでした")
            Exit Sub
        ElseIf strRx = "<< No data >>" Then
            ' A lone comma stands in for "no data", so every box ends up cleared instead of
            ' showing the message.
            strRx = ","
        End If

        retBuf = Split(strRx, ",")
        ' Commas are appended until there are more fields than test items, so every index below
        ' exists. For example, with 6 items and the reply "a,b", padding yields 7 fields, the last
        ' five empty.
        While retBuf.Length <= intX100testItemNumber
            strRx = strRx & ","
            retBuf = Split(strRx, ",")
        End While

        ' The first four fields are shown without pass/fail colouring.
        For idx = 0 To 3
            WriteText(txtX100test(idx), 0, retBuf(idx), "")
        Next idx

        For idx = 4 To (intX100testItemNumber - 1)
            ' A field containing "[NG]" is shown at the failure level, an empty field at the
            ' neutral level, and anything else at the success level.
            If System.Text.RegularExpressions.Regex.IsMatch(retBuf(idx), "\[NG\]") Then
                WriteText(txtX100test(idx), 2, retBuf(idx), "")
            Else
                If retBuf(idx) = "" Then
                    WriteText(txtX100test(idx), 0, retBuf(idx), "")
                Else
                    WriteText(txtX100test(idx), 1, retBuf(idx), "")
                End If
            End If
        Next idx

        WriteText(txtProgress, 1, "Read successfully", "読み出しました")

    End Sub


#Disable Warning IDE1006 ' 命名スタイル
#Enable Warning IDE1006 ' 命名スタイル

    Private Sub btnFront_Click(sender As Object, e As EventArgs) Handles btnFront.Click

        ' Only an empty reply counts as an error. Any other reply is accepted without inspection.
        strRx = sio.SioSendData("AL~FRONT", 200)
        If strRx = "" Then
            GoTo err_handle
        End If

        GoTo fin


err_handle:
        MsgBox("ERR")

fin:
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' One handler serves every model option and several related check boxes. It recomputes all
    ''' model-dependent settings from the current check states, so the result is the same whichever
    ''' control raised the event.
    ''' </summary>
    Private Sub rdoS70_CheckedChanged(sender As Object, e As EventArgs) Handles rdoModelM60.CheckedChanged, rdoModelS70.CheckedChanged, rdoModelBU70D.CheckedChanged, rdoModelDC15.CheckedChanged, rdoModelDPX1.CheckedChanged, rdoModelBU60D.CheckedChanged, rdoModelDPX2.CheckedChanged, chkTexio.CheckedChanged, rdoModelSTJR.CheckedChanged, rdoModelS71.CheckedChanged, chkDisableMacAddressCheck.CheckedChanged, rdoModelGSCR.CheckedChanged, rdoModelSTJRT.CheckedChanged, rdoModelGSCRT.CheckedChanged, rdoModelM61.CheckedChanged, rdoModelBU61D.CheckedChanged, rdoModelM62.CheckedChanged, rdoModelS72.CheckedChanged, rdoModelM80.CheckedChanged, rdoModelDC46.CheckedChanged, rdoModelGen.CheckedChanged

        Dim selectedIndexTmp As Integer
        Dim selectedIndexTestTmp As Integer
        Dim idx As Integer

        ' The groups are hidden while their contents are rebuilt and shown again near the end.
        txtNoSinc.Visible = False
        txtSinc.Visible = False
        grpAdj.Visible = False
        grpTest.Visible = False

        ' The baud rate is changed only when `intDisableCmdBankChange` is 0. The four STJR/GSCR
        ' variants use 38400 and every other model uses 115200.
        If intDisableCmdBankChange = 0 Then
            If (rdoModelSTJR.Checked = True) OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse
                rdoModelGSCRT.Checked Then
                ' If the wanted rate is not in `arBaud`, the current baud selection is left as it
                ' was.
                For idx = 0 To (arBaud.Length - 1) Step 1
                    If arBaud(idx) = "38400" Then
                        cmbBaud.SelectedIndex = idx
                        Exit For
                    End If
                Next
            Else
                For idx = 0 To (arBaud.Length - 1) Step 1
                    If arBaud(idx) = "115200" Then
                        cmbBaud.SelectedIndex = idx
                        Exit For
                    End If
                Next
            End If
        End If


        If (rdoModelS70.Checked = True) OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse
                rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse rdoModelBU70D.Checked OrElse
                rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse
                rdoModelGSCRT.Checked Then
            PutControlS70()

            chkTexio.Visible = True
            txtTexioInit.Visible = True
            lblTexioInit.Visible = True

            ' The default supply voltage is swapped only when the box holds the other model
            ' family's default, so a value the user typed is kept.
            If txtTexioInit.Text = "13.8" Then
                txtTexioInit.Text = "8.0"
            End If

            txtTexioInit26V.Visible = False
            lblTexioInit26V.Visible = False
        Else
            PutControlM60()

            chkTexio.Visible = True
            txtTexioInit.Visible = True
            lblTexioInit.Visible = True
            If txtTexioInit.Text = "8.0" Then
                txtTexioInit.Text = "13.8"
            End If

            txtTexioInit26V.Visible = True
            lblTexioInit26V.Visible = True

        End If

        ' The channel indexes are saved before the lists are cleared, so the same position can be
        ' reselected in the new list.
        selectedIndexTmp = cmbCHadj.SelectedIndex

        selectedIndexTestTmp = cmbCHtest.SelectedIndex


        If (rdoModelS70.Checked = True) OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse
                rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse
                rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse
                rdoModelGSCRT.Checked OrElse rdoModelM60.Checked OrElse rdoModelM61.Checked OrElse rdoModelM62.Checked OrElse
                rdoModelM80.Checked Then
            ' The channel source depends on the model family: registered, licensed or 154M
            ' frequencies. `rdoModelGen` matches none of these branches, so its lists keep their
            ' previous contents.
            cmbCHadj.Items.Clear()
            cmbCHtest.Items.Clear()

            For idx = 0 To (arFreqRegistered.Length - 1) Step 1
                cmbCHadj.Items.Add(arFreqRegistered(idx))
                cmbCHtest.Items.Add(arFreqRegistered(idx))
            Next
        ElseIf rdoModelBU70D.Checked OrElse rdoModelDC46.Checked OrElse rdoModelBU60D.Checked OrElse
            rdoModelBU61D.Checked Then

            cmbCHadj.Items.Clear()
            cmbCHtest.Items.Clear()

            For idx = 0 To (arFreqLicensed.Length - 1) Step 1
                cmbCHadj.Items.Add(arFreqLicensed(idx))
                cmbCHtest.Items.Add(arFreqLicensed(idx))
            Next
        ElseIf rdoModelDC15.Checked Then
            cmbCHadj.Items.Clear()
            cmbCHtest.Items.Clear()

            For idx = 0 To (arFreq154M.Length - 1) Step 1
                cmbCHadj.Items.Add(arFreq154M(idx))
                cmbCHtest.Items.Add(arFreq154M(idx))
            Next
        End If

        ' Covers every model that rebuilt its lists above. An index beyond the new list length
        ' falls back to 0, e.g. index 12 in a 10-item list becomes 0.
        If (rdoModelS70.Checked = True) OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse
            rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked OrElse rdoModelBU70D.Checked OrElse
            rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse
            rdoModelGSCRT.Checked OrElse rdoModelM60.Checked OrElse rdoModelM61.Checked OrElse
            rdoModelM62.Checked OrElse rdoModelM80.Checked OrElse rdoModelDC15.Checked _
            OrElse rdoModelDC46.Checked OrElse rdoModelBU60D.Checked OrElse rdoModelBU61D.Checked Then

            If selectedIndexTmp < cmbCHadj.Items.Count Then
                cmbCHadj.SelectedIndex = selectedIndexTmp
            Else
                cmbCHadj.SelectedIndex = 0
            End If

            If selectedIndexTestTmp < cmbCHtest.Items.Count Then
                cmbCHtest.SelectedIndex = selectedIndexTestTmp
            Else
                cmbCHtest.SelectedIndex = 0
            End If
            ' Called after both selections are set, so they see the restored or reset indexes.
            GetdblFreqAdj()
            GetdblFreqTest()
        End If
        If rdoModelDPX1.Checked OrElse rdoModelDPX2.Checked Then
            btnAllBlack.Text = "Adjust Mode"
            btnTestMode.Visible = True
        Else
            btnAllBlack.Text = "ALL Black"
            btnTestMode.Visible = False
        End If

        If rdoModelS70.Checked OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse
            rdoModelSTJRT.Checked OrElse rdoModelGSCRT.Checked Then
            btnGotoAging.Visible = True
            btnGotoAndStartAging.Visible = True
        ElseIf rdoModelM80.Checked Then
            btnGotoAging.Visible = True
            btnGotoAndStartAging.Visible = True
        Else
            btnGotoAging.Visible = False
            btnGotoAndStartAging.Visible = False
        End If

        If rdoModelDPX2.Checked OrElse rdoModelS71.Checked OrElse rdoModelS72.Checked OrElse
            rdoModelM61.Checked OrElse rdoModelM62.Checked OrElse rdoModelBU61D.Checked Then
            ' For these models the MAC address field is shown unless the disable-check box is
            ' ticked. All other models always hide it.
            If chkDisableMacAddressCheck.Checked = True Then
                lblMacAddress.Visible = False
                txtMacAddress.Visible = False
            Else
                lblMacAddress.Visible = True
                txtMacAddress.Visible = True
            End If
        Else
            lblMacAddress.Visible = False
            txtMacAddress.Visible = False
        End If

        btnAdj.Enabled = True
        btnTest.Enabled = True
        grpTest.Refresh()
        grpAdj.Visible = True
        grpTest.Visible = True

        ' Only the STJR/GSCR variants set `useCustomeBaseband`. Every other model clears it.
        If rdoModelSTJR.Checked OrElse rdoModelGSCR.Checked OrElse rdoModelSTJRT.Checked OrElse
                rdoModelGSCRT.Checked Then
            useCustomeBaseband = True
        Else
            useCustomeBaseband = False
        End If

        If rdoModelM62.Checked OrElse rdoModelS72.Checked Then
            btnBTvoxADget.Visible = True
        Else
            btnBTvoxADget.Visible = False
        End If

        If rdoModelS70.Checked OrElse rdoModelS71.Checked Then
            btnTestCSopp.Visible = True
        ElseIf rdoModelDPX2.Checked Then
            btnTestCSopp.Visible = False
        Else
            btnTestCSopp.Visible = False
        End If

    End Sub

    Private Sub btnBKread_Click(sender As Object, e As EventArgs) Handles btnBKread.Click
        ' Each of these commands must get a non-empty reply. The first empty reply aborts the
        ' whole read.
        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        strRx = sio.SioSendData("AL~DJ-DPS71", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        strRx = sio.SioSendData("AL~DJ-BU71D", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        strRx = sio.SioSendData("AL~DJ-DPX1 ", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        strRx = sio.SioSendData("AL~DJ-DPX2 ", 100)
        If strRx = "" Then
            GoTo err_handle
        End If

        ' The block read gets a longer 1000 ms timeout. The reply must be exactly 512 characters
        ' to be accepted.
        strRx = sio.SioSendData("AL~F0E00M", 1000)

        If String.IsNullOrEmpty(strRx) OrElse strRx.Length <> 512 Then
            GoTo err_handle
        End If

        ' A valid block is kept in `strBK` and unlocks the write button, so writing is only
        ' possible after a successful read.
        strBK = strRx
        btnBKwrite.Enabled = True
        txtRes.Text = "BK read OK" & vbCrLf & strBK

        GoTo fin

err_handle:
        MsgBox("ERR")

fin:
        sio.SioClose()
    End Sub

End Class
