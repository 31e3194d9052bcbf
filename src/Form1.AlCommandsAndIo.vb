' Handlers for a WinForms tool that sends "AL~" text commands to a device over a serial link and
' checks each reply, usually for the exact string "OK". Most handlers send through sio, judge the
' reply and then call sio.SioClose. The recovery handler instead closes sio, uses sio4 at 38400
' baud and pauses Timer2 while it runs. Register tables are parsed from text or .mac files into
' the shared buffers str2571 and str2485, then sent one command per register, rewritten as a .mac
' file, or emitted as C arrays appended to a header. The 40 chkIO check boxes mirror a
' 40-character bit string read from or written to the device, and some controls are enabled or
' hidden by Ctrl+Shift double-clicks.
Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions
Imports RX113_Flash_win7.serial_io
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.IO
Imports System.Text
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form全般"

    ''' <summary>
    ''' Shared buffer of six-digit hex register strings. btnLoadWrite2571, btn2571txt2mac and
    ''' btn2571txt2c each refill it from index 0 and require exactly 44 entries. It is not allocated
    ''' here, so it must be sized before use; an index past its bounds throws inside those handlers'
    ''' Try blocks and is shown as an error.
    ''' </summary>
    Private str2571() As String
    ''' <summary>
    ''' Same role for the 8-entry table handled by btnLoadWrite2485.
    ''' </summary>
    Private str2485() As String

    ''' <summary>
    ''' Forty check boxes indexed 0 to 39. ExpandIOstr and MakeIOstr both walk from 39 down to 0, so
    ''' the first character of an IO string belongs to chkIO(39). The array is filled elsewhere and
    ''' must be filled before the IO buttons are used.
    ''' </summary>
    Private chkIO() As CheckBox

#End Region 'Form全般


#Region "Send AL~Command"


    ''' <summary>
    ''' Sends two fixed parameter blocks and then a restart over sio4, each with up to three tries.
    ''' An empty or non-OK reply waits and retries.
    ''' </summary>
    Private Sub btnRescueEME80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRescueEME80.Click

        Dim i As Integer
        Dim Timer2EnabledBackup As Boolean

        EnableOrDisableButton(False)

        ' Timer2 is stopped for the duration and restored from this copy at the end, so a timer
        ' that was off stays off. The Wait runs only when the timer was actually running.
        Timer2EnabledBackup = Timer2.Enabled
        If Timer2.Enabled = True Then
            Timer2.Enabled = False
            Wait(150)
        End If

        ' sio is closed before sio4 is used, and sio gets its baud rate back from cmbBaud at the
        ' end.
        sio.SioClose()
        sio4.BAUD_RATE = 38400

        ' When Exit For fires, i keeps the index of the successful try (0 to 2). Only when all
        ' three tries fail does the loop leave i at 3, which the check below treats as failure.
        For i = 0 To 2
            strRx = sio4.SioSendData("AL~PSW3D,2263000000C1E000007EEF06B8517E00B85109FF003C10028AC3863CEA798AC3398745641A56306076FAEDF4302476FAC1FB80005D0019ECC300000000010001002D00023381000000000100720014810000000000000000000080000100C852", 200)
            ' An empty reply and any other non-OK reply take the same path: both fall through to
            ' the Wait and the next try.
            If String.IsNullOrEmpty(strRx) Then
            ElseIf strRx = "OK" Then
                Exit For
            End If
            Wait(500)
        Next i


        If i = 3 Then
            GoTo ERR
        End If


        For i = 0 To 2
            strRx = sio4.SioSendData("AL~PSW3D,2263000001C1C0007E7EB851B85113FF003C10028AC3863CEA798AC3398745641A56306076FAEDF4302476FAC1FB5D0019EC000100000001800000000001000000000000000000602C00CCCC00020000810002010000C85210815A029DF600000100C852", 200)

            If String.IsNullOrEmpty(strRx) Then
            ElseIf strRx = "OK" Then
                Exit For
            End If
            Wait(500)
        Next i

        If i = 3 Then
            GoTo ERR
        End If

        ' A restart that never answers OK still ends at SUC, after a message saying the write
        ' itself succeeded, because both blocks were already accepted.
        For i = 0 To 2
            strRx = sio4.SioSendData("AL~RESTART", 200)
            If strRx = "OK" Then
                MessageBox.Show("成功", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

                GoTo SUC
            End If
            Wait(500)
        Next i


        MessageBox.Show("再起動失敗(書込成功)", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo SUC

' Either block failing three times lands here; both paths then fall into SUC for the shared
' cleanup.
ERR:
        MessageBox.Show("失敗", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
SUC:
        sio4.SioClose()

        ' SelectedItem is converted late-bound under Option Strict Off.
        sio.BAUD_RATE = cmbBaud.SelectedItem
        Timer2.Enabled = Timer2EnabledBackup
        EnableOrDisableButton(True)

    End Sub

    ''' <summary>
    ''' Clears three memory areas by filling them with F and reading them back, then resets the
    ''' device. Any step without the expected reply skips the rest and shows ERR.
    ''' </summary>
    Private Sub btnClear3items_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear3items.Click

        SetControl(False)

        'send AL~XEGSCR
        strRx = sio.SioSendData("AL~XESTJR  ", 200)
        ' Three alternative commands are tried in order, with their trailing spaces as written.
        ' The first OK lets the sequence continue; only three refusals abort.
        If strRx <> "OK" Then
            strRx = sio.SioSendData("AL~XEGSCR  ", 200)
            If strRx <> "OK" Then
                strRx = sio.SioSendData("AL~XESTJR2 ", 200)
                If strRx <> "OK" Then
                    GoTo FAIL
                End If
            End If
        End If


        strRx = sio.SioSendData("AL~FEX", 200)
        If strRx <> "OK" Then GoTo FAIL

        ' Each write sends 20 or 34 F characters. The matching read below compares exactly that
        ' many leading characters of the reply, so extra trailing text in a reply is ignored.
        strRx = sio.SioSendData("AL~F0FE0WFFFFFFFFFFFFFFFFFFFF", 200)
        If strRx <> "OK" Then GoTo FAIL
        strRx = sio.SioSendData("AL~F0FF0WFFFFFFFFFFFFFFFFFFFF", 200)
        If strRx <> "OK" Then GoTo FAIL
        strRx = sio.SioSendData("AL~F0FA0WFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF", 200)
        If strRx <> "OK" Then GoTo FAIL

        strRx = sio.SioSendData("AL~F0FE0R", 200)
        If Mid(strRx, 1, 20) <> "FFFFFFFFFFFFFFFFFFFF" Then GoTo FAIL
        strRx = sio.SioSendData("AL~F0FF0R", 200)
        If Mid(strRx, 1, 20) <> "FFFFFFFFFFFFFFFFFFFF" Then GoTo FAIL
        strRx = sio.SioSendData("AL~F0FA0R", 200)
        If Mid(strRx, 1, 34) <> "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF" Then GoTo FAIL

        ' Reset is sent only after all three areas have verified.
        strRx = sio.SioSendData("AL~RESET", 200)
        If strRx <> "OK" Then GoTo FAIL

        MessageBox.Show("OK", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        GoTo SUCCESS

FAIL:
        MessageBox.Show("ERR", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
SUCCESS:
        ' Success and failure both close the port and re-enable the controls.
        sio.SioClose()

        SetControl(True)

    End Sub

    ''' <summary>
    ''' Any non-empty reply counts as success here, not only OK. A Nothing reply compares equal to
    ''' "" in VB and so reports ERR.
    ''' </summary>
    Private Sub btnGotoAging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoAging.Click

        ' エージングモードへ分岐
        strRx = sio.SioSendData("AL~TESTAGING", 1000)
        If strRx <> "" Then GoTo SUCCESS
        MsgBox("ERR")
SUCCESS:
        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Tries the combined command first. If it is not answered OK, the two-step fallback is sent,
    ''' and only the last reply decides success, again as any non-empty text.
    ''' </summary>
    Private Sub btnGotoAndStartAging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoAndStartAging.Click

        strRx = sio.SioSendData("AL~TESTAGINGRUN", 1000)

        If strRx <> "OK" Then
            strRx = sio.SioSendData("AL~TESTAGING", 1000)
            strRx = sio.SioSendData("AL~ROM001BW1B", 1000)
        End If

        If strRx <> "" Then GoTo SUCCESS
        MsgBox("ERR")
SUCCESS:
        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Ctrl+Shift must be held with no other modifier. Each such double-click flips the Enabled
    ''' state of chkDisableMacAddressCheck.
    ''' </summary>
    Private Sub lblMacAddress_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMacAddress.DoubleClick
        If (Control.ModifierKeys = (Keys.Shift Or Keys.Control)) Then
            If chkDisableMacAddressCheck.Enabled = True Then
                chkDisableMacAddressCheck.Enabled = False
            Else
                chkDisableMacAddressCheck.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, this handles DoubleClick. With Ctrl+Shift held it hides the whole group
    ''' box, and nothing here shows it again.
    ''' </summary>
    Private Sub grpModel_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpModel.DoubleClick
        If (Control.ModifierKeys = (Keys.Shift Or Keys.Control)) Then
            grpModel.Visible = False
        End If
    End Sub

    Private Sub btnGetCharInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCharInfo.Click
        ' Asc takes only the first character, using the current ANSI code page, and Hex prints it
        ' without padding; for example, "A" gives 41.
        If txtCharacter.Text <> "" Then txtCharCode.Text = Hex(Asc(txtCharacter.Text))
    End Sub

    Private Sub chkNoAG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoAG.CheckedChanged
        If chkNoAG.Checked = True Then
            chkEMS87.Visible = False
        Else
            chkEMS87.Visible = True
        End If
    End Sub

#End Region 'Send AL~Command

#Region "Local functions"

    ''' <summary>
    ''' Loads a 44-register table and writes it to the device one register per command. The format
    ''' is chosen only by a lowercase "txt" ending, so any other name, including ".TXT", is parsed
    ''' as the .mac format.
    ''' </summary>
    Private Sub btnLoadWrite2571_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadWrite2571.Click
        Dim Filename, tmpstr As String
        Dim i As Integer
        ' Files are read as Shift-JIS, the same encoding btn2571txt2mac writes with.
        Dim objEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        Filename = SelectOpenFile("TI Files(*.txt;*.mac)|*.txt;*.mac|All files (*.*)|*.*")
        If String.IsNullOrEmpty(Filename) = True Then
            Exit Sub
        End If

        tmpstr = Filename

        Try
            Dim _stArry As String()
            _stArry = IO.File.ReadAllLines(tmpstr, objEnc)

            Dim lines As Integer
            lines = 0
            If Microsoft.VisualBasic.Right(Filename, 3) = "txt" Then
                For i = 0 To _stArry.Length - 1
                    ' Only lines like "R12<tab>0x01A2B3", with exactly six uppercase hex digits,
                    ' qualify. The prefix through "0x" is stripped, leaving the six digits
                    ' unchanged.
                    If Regex.IsMatch(_stArry(i), "^R\d*\t0x[0-9A-F]{6}$") Then
                        str2571(lines) = Regex.Replace(_stArry(i), "^R\d*\t0x", "")
                        lines = lines + 1
                    Else
                        'do nothing
                    End If
                Next
            Else
                For i = 0 To _stArry.Length - 1
                    ' The greedy .* strips everything up to the last "=", and Val reads the rest
                    ' as decimal. For example, "VALUE05=4096" gives 4096 and then "001000". Val
                    ' stops at the first non-numeric character and gives 0 when there is no
                    ' number.
                    If Regex.IsMatch(_stArry(i), "^VALUE.*=") Then
                        str2571(lines) = Regex.Replace(_stArry(i), "^VALUE.*=", "")

                        Dim bforDec As Integer = Val(str2571(lines))
                        str2571(lines) = bforDec.ToString("X6")

                        lines = lines + 1
                    Else
                        'do nothing
                    End If
                Next
            End If


            ' Exactly 44 parsed entries are required. Any other count shows the read-failure
            ' message and nothing is sent.
            If lines = 44 Then

                tmpstr = ""
                For i = 0 To 43
                    tmpstr = tmpstr & str2571(i) & vbCrLf
                Next
                txtRes.Text = tmpstr

                ' Each register goes out as "AL~2571H" plus its six hex digits, and txt2571 shows
                ' the command in progress. The first non-OK reply stops the loop, and registers
                ' sent before it stay written.
                For i = 0 To 43
                    tmpstr = "AL~2571H" & str2571(i)
                    txt2571.Text = tmpstr
                    strRx = sio.SioSendData(tmpstr, 1500)
                    If strRx <> "OK" Then
                        MessageBox.Show("書込み失敗(" + tmpstr + ")" + strRx, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo Exit_top
                    End If
                Next

                MessageBox.Show("書き込み成功", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("読出失敗", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch
            MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

' Reached on success, on a write failure through GoTo, and after the Catch, so the port is closed
' in every case except a cancelled file dialog.
Exit_top:
        sio.SioClose()

    End Sub
    ''' <summary>
    ''' Same flow as btnLoadWrite2571 for an 8-entry table, using the prefix "AL~2485" with no H.
    ''' btnAllWrite is disabled before the file is chosen.
    ''' </summary>
    Private Sub btnLoadWrite2485_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadWrite2485.Click
        Dim Filename, tmpstr As String
        Dim i As Integer
        Dim objEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        btnAllWrite.Enabled = False
        Filename = SelectOpenFile("TI Files(*.txt;*.mac)|*.txt;*.mac|All files (*.*)|*.*")
        If String.IsNullOrEmpty(Filename) = True Then
            Exit Sub
        End If

        tmpstr = Filename

        Try
            Dim _stArry As String()
            _stArry = IO.File.ReadAllLines(tmpstr, objEnc)

            Dim lines As Integer
            lines = 0
            If Microsoft.VisualBasic.Right(Filename, 3) = "txt" Then
                For i = 0 To _stArry.Length - 1
                    If Regex.IsMatch(_stArry(i), "^R\d*\t0x[0-9A-F]{6}$") Then
                        str2485(lines) = Regex.Replace(_stArry(i), "^R\d*\t0x", "")
                        lines = lines + 1
                    Else
                        'do nothing
                    End If
                Next
            Else
                For i = 0 To _stArry.Length - 1
                    If Regex.IsMatch(_stArry(i), "^VALUE.*=") Then
                        str2485(lines) = Regex.Replace(_stArry(i), "^VALUE.*=", "")

                        Dim bforDec As Integer = Val(str2485(lines))
                        str2485(lines) = bforDec.ToString("X6")

                        lines = lines + 1
                    Else
                        'do nothing
                    End If
                Next
            End If

            ' Exactly 8 entries are required here.
            If lines = 8 Then

                tmpstr = ""
                For i = 0 To 7
                    tmpstr = tmpstr & str2485(i) & vbCrLf
                Next
                txtRes.Text = tmpstr

                For i = 0 To 7
                    tmpstr = "AL~2485" & str2485(i)
                    txt2571.Text = tmpstr
                    strRx = sio.SioSendData(tmpstr, 1500)
                    If strRx <> "OK" Then
                        MessageBox.Show("書込み失敗(" + tmpstr + ")" + strRx, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo Exit_top
                    End If
                Next

                MessageBox.Show("書き込み成功", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("読出失敗", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch
            MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

Exit_top:
        sio.SioClose()

    End Sub


    ''' <summary>
    ''' Any non-empty reply is accepted and mapped onto the check boxes.
    ''' </summary>
    Private Sub btnIO1read_Click(sender As Object, e As EventArgs) Handles btnIOread.Click

        txtIO.Text = ""
        strRx = sio.SioSendData("AL~IO", 200)

        If strRx <> "" Then
            Dim IOstr As String
            ' Reply characters 31 to 54 (24 characters) are placed before characters 6 to 21 (16
            ' characters). The first block then drives chkIO(39) down to chkIO(16), and the second
            ' drives chkIO(15) down to chkIO(0).
            IOstr = Mid(strRx, 31, 24) + Mid(strRx, 6, 16) '6~21でこのログを返すのは731のみ2561は何が入るのかわからない

            ' If the reply is too short, Mid returns fewer characters, and ExpandIOstr unchecks
            ' the boxes that get no character.
            ExpandIOstr(IOstr)
            txtIO.Text = "OK"

        Else
            MsgBox("ERR")
        End If
        sio.SioClose()

        SetControl(True)

    End Sub

    ''' <summary>
    ''' Builds the 40-character string from the check boxes and appends it directly to "AL~IO". Only
    ''' an exact OK counts as success.
    ''' </summary>
    Private Sub btnIOwrite_Click(sender As Object, e As EventArgs) Handles btnIOwrite.Click

        txtIO.Text = ""
        Dim IOstr As String
        ' The string is written in plain check-box order, 39 first, not in the two-block layout
        ' the read handler extracts from the reply.
        IOstr = MakeIOstr()
        strRx = sio.SioSendData("AL~IO" + IOstr, 200)

        If strRx = "OK" Then
            txtIO.Text = "OK"
        Else
            MsgBox("ERR")
        End If
        sio.SioClose()

        SetControl(True)

    End Sub

    ''' <summary>
    ''' Consumes the string one character per box, from chkIO(39) down to chkIO(0). Only "1" checks
    ''' a box, so any other character or an exhausted string unchecks it. For example, "110..."
    ''' checks 39 and 38 and clears 37.
    ''' </summary>
    Private Sub ExpandIOstr(strIO As String)
        Dim i As Integer

        For i = 39 To 0 Step -1
            If Mid(strIO, 1, 1) = "1" Then
                chkIO(i).Checked = True
            Else
                chkIO(i).Checked = False
            End If
            strIO = Mid(strIO, 2)
        Next

    End Sub

    ''' <summary>
    ''' Inverse of ExpandIOstr: returns exactly 40 characters of 1 or 0, with chkIO(39) first.
    ''' </summary>
    Private Function MakeIOstr() As String

        Dim i As Integer
        Dim IOstr As String = ""

        For i = 39 To 0 Step -1
            If chkIO(i).Checked = True Then
                IOstr = IOstr & "1"
            Else
                IOstr = IOstr & "0"
            End If
        Next
        Return IOstr
    End Function


#End Region 'Local functions

    ''' <summary>
    ''' Converts a .txt register dump into a .mac file beside it. Only the R-line format is parsed,
    ''' and exactly 44 entries are required. No serial port is used in this handler.
    ''' </summary>
    Private Sub btn2571txt2mac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2571txt2mac.Click
        Dim Filename, tmpstr As String
        Dim added As String
        Dim i As Integer
        Dim objEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim MacFilename As String


        btnAllWrite.Enabled = False
        Filename = SelectOpenFile("txt files(*.txt)|*.txt|All files(*.*)|*.*")
        If String.IsNullOrEmpty(Filename) = True Then
            Exit Sub
        End If

        tmpstr = Filename

        ' Dropping the last four characters assumes a four-character extension such as ".txt". The
        ' timestamp suffix, for example "set_<yyyyMMdd_HHmmss>.mac", keeps earlier conversions
        ' from being overwritten.
        MacFilename = Mid(tmpstr, 1, Len(tmpstr) - 4) + "_" + DateTime.Now.ToString("yyyyMMdd_HHmmss") + ".mac"

        Try
            Dim _stArry As String()
            _stArry = IO.File.ReadAllLines(tmpstr, objEnc)

            Dim lines As Integer
            lines = 0
            For i = 0 To _stArry.Length - 1
                If Regex.IsMatch(_stArry(i), "^R\d*\t0x[0-9A-F]{6}$") Then
                    str2571(lines) = Regex.Replace(_stArry(i), "^R\d*\t0x", "")
                    lines = lines + 1
                Else
                    'do nothing
                End If
            Next

            If lines = 44 Then

                ' Fixed header text written before the register pairs, used as it stands.
                tmpstr = "[SETUP]" & vbCrLf & "ADDRESS=888" & vbCrLf & "CLOCK=8" & vbCrLf & "DATA=4" & vbCrLf & "LE=2" & vbCrLf & "PART=LMX2571" & vbCrLf & "PINPOSITION00=10" & vbCrLf & "PINPOSITION01=1" & vbCrLf & "PINPOSITION02=7" & vbCrLf & "PINPOSITION03=3" & vbCrLf & "[MODES]" & vbCrLf

                For i = 0 To 43
                    ' NAMEnn uses the decimal value of the first two hex digits, and VALUEnn the
                    ' decimal value of all six. For "2B0000" this gives "R43" and "2818048". These
                    ' VALUE lines are what the .mac branch of the loaders and btn2571txt2c read
                    ' back.
                    tmpstr = tmpstr + "NAME" & Format(i, "00") + "=" + "R" & CLng("&H" & Mid(str2571(i), 1, 2)) & vbCrLf
                    tmpstr = tmpstr + "VALUE" & Format(i, "00") + "=" & CLng("&H" & str2571(i)) & vbCrLf
                Next i


                ' Fixed trailer appended after the 44 pairs.
                added = "OSCIN00=19.2" & vbCrLf & "EXTRA_PLL_N_DIV_1_00=1" & vbCrLf & "OSCIN01=20" & vbCrLf & "EXTRA_PLL_N_DIV_1_01=1" & vbCrLf

                added = added + "PINS=512" & vbCrLf & "[BURST]" & vbCrLf & "COUNT=0" & vbCrLf & "[FLEXHASH]" & vbCrLf & "HASHVALUE=0" & vbCrLf

                tmpstr = tmpstr + added

                txtRes.Text = tmpstr
                ' WriteAllText creates the target or overwrites it.
                IO.File.WriteAllText(MacFilename, tmpstr, objEnc)

                MessageBox.Show("変換成功", Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)


            Else
                MessageBox.Show("読出失敗", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch
            MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Scans a chosen folder tree for .mac files and turns each valid one into a C array of 44
    ''' values. All arrays, then a pointer list, are appended to a fixed header path.
    ''' </summary>
    Private Sub btn2571txt2c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2571txt2c.Click
        Dim StrtoAdd As String
        Dim i, j As Integer
        Dim regValue As Long
        Dim objEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim H_to_forAdd As String = "D:\al\2571preset.h"
        ' Room for 1000 file-derived names, indices 0 to 999.
        Dim StrsIN(999) As String
        Dim Strtmp As String = ""
        Dim strArryOfTxts() As String
        Dim lenOfTxts As Integer

        Dim filePath As String

        Dim BrowsT As New FolderBrowserDialog()
        BrowsT.Description = "2571の.macが置いてあるフォルダを選択"
        BrowsT.RootFolder = System.Environment.SpecialFolder.MyComputer
        BrowsT.SelectedPath = "L:\Dept\電子\電子共通\Common\デジタルハンディーレシーバー\soft\mot\2571\"

        If BrowsT.ShowDialog() = DialogResult.OK Then
            Strtmp = BrowsT.SelectedPath
        End If
        BrowsT.Dispose()

        ' Strtmp stays empty when the dialog is cancelled, which ends the handler.
        If Strtmp = "" Then
            Exit Sub
        End If

        strArryOfTxts = IO.Directory.GetFiles(Strtmp, "*.mac", IO.SearchOption.AllDirectories)
        lenOfTxts = strArryOfTxts.Length
        For i = 0 To lenOfTxts - 1
            filePath = strArryOfTxts(i)
            StrsIN(i) = System.IO.Path.GetFileName(filePath)
            ' Turns the file name into an identifier. The greedy "^.*_" removes everything through
            ' the last underscore, then the .mac extension is removed in any letter case, then
            ' remaining dots become underscores; for example, "x_19.2M.mac" gives "19_2M".
            StrsIN(i) = Regex.Replace(StrsIN(i), "^.*_", "")
            StrsIN(i) = Regex.Replace(StrsIN(i), "\.[Mm][Aa][Cc]", "")
            StrsIN(i) = Regex.Replace(StrsIN(i), "\.", "_")

            Try
                Dim _stArry As String()
                _stArry = IO.File.ReadAllLines(filePath, objEnc)

                Dim lines As Integer
                lines = 0
                For j = 0 To _stArry.Length - 1
                    ' Exactly two characters must sit between VALUE and "=", which matches the
                    ' "VALUEnn=" lines btn2571txt2mac writes.
                    If Regex.IsMatch(_stArry(j), "^VALUE..=") Then
                        str2571(lines) = Regex.Replace(_stArry(j), "^VALUE..=", "")
                        lines = lines + 1
                    Else
                        'do nothing
                    End If
                Next

                If lines = 44 Then

                    StrtoAdd = "const unsigned long ar2571preset_" + StrsIN(i) & "[] = {" & vbCrLf & vbTab
                    For j = 0 To 43
                        ' The stored decimal text becomes a number and is written as lowercase hex
                        ' padded to six digits; for example, 2818048 becomes "0x2b0000". The break
                        ' after index 21 splits the 44 values into two rows of 22.
                        regValue = Int(str2571(j))
                        str2571(j) = "0x" & Convert.ToString(regValue, 16).PadLeft(6, "0"c)
                        StrtoAdd = StrtoAdd + str2571(j) & ", "
                        If j = 21 Then
                            StrtoAdd = StrtoAdd & vbCrLf & vbTab
                        End If
                    Next j

                    StrtoAdd = StrtoAdd + vbCrLf + "};" + vbCrLf
                    txtRes.Text = StrtoAdd
                    ' Each array is shown, copied to the clipboard (replacing the previous one)
                    ' and appended. The header is never truncated, so repeated runs keep adding to
                    ' it.
                    Clipboard.SetText(StrtoAdd)
                    System.IO.File.AppendAllText(H_to_forAdd, StrtoAdd, objEnc)

                Else
                    ' A file without exactly 44 VALUE lines only shows its path here.
                    MessageBox.Show(filePath, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Catch
                MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        Next i


        'forループが終わったら変換を書き込み
        StrtoAdd = "const unsigned long * const ar2571presetList[] = {" & vbCrLf & vbTab
        ' After all arrays, a pointer list is appended, with one entry for every .mac file found.
        System.IO.File.AppendAllText(H_to_forAdd, StrtoAdd, objEnc)

        For i = 0 To lenOfTxts - 1
            StrtoAdd = "ar2571preset_" + StrsIN(i) & ", "

            ' Names go ten per line. After entries 9, 19 and so on, a line break is added unless
            ' it is the last entry, and entries 10, 20 and so on start with a tab. With 12 files,
            ' entries 0 to 9 fill the first line and 10 to 11 the second.
            If i <> lenOfTxts - 1 Then
                If i Mod 10 = 9 Then
                    StrtoAdd = StrtoAdd & vbCrLf
                End If
            End If

            If i <> 0 Then
                If i Mod 10 = 0 Then
                    StrtoAdd = vbTab & StrtoAdd
                End If
            End If
            System.IO.File.AppendAllText(H_to_forAdd, StrtoAdd, objEnc)
        Next i

        StrtoAdd = vbCrLf + "};" + vbCrLf
        System.IO.File.AppendAllText(H_to_forAdd, StrtoAdd, objEnc)

        MessageBox.Show("変換終了", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' With Ctrl+Shift held this only enables chkAutoSave, and nothing here disables it again. The
    ''' two handlers below do the same for their own check boxes.
    ''' </summary>
    Private Sub Label44_Click(sender As Object, e As EventArgs) Handles lblAutoSave.DoubleClick
        If (Control.ModifierKeys = (Keys.Shift Or Keys.Control)) Then
            chkAutoSave.Enabled = True
        End If
    End Sub

    Private Sub lblAutoSave26_Click(sender As Object, e As EventArgs) Handles lblAutoSave26.DoubleClick
        If (Control.ModifierKeys = (Keys.Shift Or Keys.Control)) Then
            chkAutoSave26.Enabled = True
        End If
    End Sub

    Private Sub lblAutoSaveX100_Click(sender As Object, e As EventArgs) Handles lblAutoSaveX100.DoubleClick
        If (Control.ModifierKeys = (Keys.Shift Or Keys.Control)) Then
            chkAutoSaveX100.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the string built by UpdateResultStringDCR(7) in txtFC. An empty result and a non-OK
    ''' reply to "AL" both log the same failure text. The port is not closed here.
    ''' </summary>
    Private Sub btnDebugAutoSave_Click(sender As Object, e As EventArgs) Handles btnDebugAutoSave.Click

        strRx = UpdateResultStringDCR(7)
        txtFC.Text = strRx

        If strRx <> "" Then

            If sio.SioSendData("AL", 2000) <> "OK" Then
                WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
            End If
        Else
            WriteText(txtProgress, 2, "Data save failed.", "データの保存に失敗しました")
        End If


    End Sub

    ''' <summary>
    ''' Shared by 22 key buttons. Each button's Text is appended to the command, read late-bound
    ''' from sender under Option Strict Off.
    ''' </summary>
    Private Sub btnKey_Click(sender As Object, e As EventArgs) Handles btnKeyReL.Click, btnKeyReR.Click,
        btnKeySet.Click, btnKeyVolL.Click, btnKeyVolR.Click, btnKeyVM.Click,
        btnKeyStep.Click, btnKeyScan.Click, btnKeyFunc.Click, btnKeyDot.Click, btnKeyMoni.Click, btnKeyMode.Click,
        btnKey9.Click, btnKey8.Click, btnKey7.Click, btnKey6.Click, btnKey5.Click, btnKey4.Click,
        btnKey3.Click, btnKey2.Click, btnKey1.Click, btnKey0.Click

        ' chkKeyLP is one-shot: when checked, it turns the next press into a KEYL command and is
        ' cleared at once.
        If chkKeyLP.Checked = True Then
            chkKeyLP.Checked = False
            strRx = sio.SioSendData("AL~KEYL" & sender.text, 200)
        Else
            strRx = sio.SioSendData("AL~KEYS" & sender.text, 200)
        End If
        ' The reply is not checked; the pause and close follow every key send.
        Wait(150)
        sio.SioClose()
    End Sub

    Private Sub txtKeyboardKey_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKeyboardKey.KeyDown

        ' Maps keyboard keys to the names the buttons send. Only numpad digits map, Backspace and
        ' Escape both give MONI, Right and Down give RER, and Left and Up give REL. Unmapped keys
        ' send nothing.
        Dim strCmd As String = ""
        If e.KeyCode = Keys.NumPad0 Then
            strCmd = "0"
        ElseIf e.KeyCode = Keys.NumPad1 Then
            strCmd = "1"
        ElseIf e.KeyCode = Keys.NumPad2 Then
            strCmd = "2"
        ElseIf e.KeyCode = Keys.NumPad3 Then
            strCmd = "3"
        ElseIf e.KeyCode = Keys.NumPad4 Then
            strCmd = "4"
        ElseIf e.KeyCode = Keys.NumPad5 Then
            strCmd = "5"
        ElseIf e.KeyCode = Keys.NumPad6 Then
            strCmd = "6"
        ElseIf e.KeyCode = Keys.NumPad7 Then
            strCmd = "7"
        ElseIf e.KeyCode = Keys.NumPad8 Then
            strCmd = "8"
        ElseIf e.KeyCode = Keys.NumPad9 Then
            strCmd = "9"
        ElseIf e.KeyCode = Keys.Back Then
            strCmd = "MONI"
        ElseIf e.KeyCode = Keys.Escape Then
            strCmd = "MONI"
        ElseIf e.KeyCode = Keys.Enter Then
            strCmd = "SET"
        ElseIf e.KeyCode = Keys.Decimal Then
            strCmd = "."
        ElseIf e.KeyCode = Keys.Right Then
            strCmd = "RER"
        ElseIf e.KeyCode = Keys.Down Then
            strCmd = "RER"
        ElseIf e.KeyCode = Keys.Left Then
            strCmd = "REL"
        ElseIf e.KeyCode = Keys.Up Then
            strCmd = "REL"
        ElseIf e.KeyCode = Keys.F Then
            strCmd = "FUNC"
        ElseIf e.KeyCode = Keys.M Then
            strCmd = "MODE"
        ElseIf e.KeyCode = Keys.S Then
            strCmd = "STEP"
        ElseIf e.KeyCode = Keys.C Then
            strCmd = "SCAN"
        ElseIf e.KeyCode = Keys.V Then
            strCmd = "V/M"
        End If

        If strCmd <> "" Then
            ' Shift alone selects the KEYL form. Letter keys are matched by KeyCode, so Shift+F
            ' still sends FUNC, as a KEYL command.
            If (Control.ModifierKeys = Keys.Shift) Then
                strRx = sio.SioSendData("AL~KEYL" & strCmd, 200)
            Else
                strRx = sio.SioSendData("AL~KEYS" & strCmd, 200)
            End If
            Wait(150)
            sio.SioClose()
        End If
    End Sub

    Private Sub btnX100MOTcompare_Click(sender As Object, e As EventArgs) Handles btnX100MOTcompare.Click
        MOTfixAreaCompare(1)
    End Sub
End Class
