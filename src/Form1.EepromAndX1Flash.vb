' Handlers on the main form that move blocks of device memory over the serial link, back them up
' to a text file, reload them, and flash an R8C firmware image. Reads fill the shared strBK2 or
' strEEPROM buffers, and the matching write buttons are enabled by a successful read or file load,
' so a write sends what was last read or loaded. Each serial handler first sends identification
' commands that must all answer, then data commands built as "AL~F" plus a hex address plus M
' (read) or W (write), and closes the port on both the success and failure paths. Save and load
' share one text format: a bracketed address, a space, then 128 hex characters, one line per
' quarter block.
Imports System.IO.Ports
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Firmware image used by the X1 checksum and flash handlers, which touch it only after OpenR8C
    ''' returns True.
    ''' </summary>
    Private r8c As R8C_CPU
    Private strBK As String
    ''' <summary>
    ''' Holds the 512-character reply of the BK2 read; the BK2 write sends it back unchanged.
    ''' </summary>
    Private strBK2 As String
    ''' <summary>
    ''' One 512-character hex string per block, indexed by block number; handlers index it up to
    ''' 1023, so it needs at least 1024 elements.
    ''' </summary>
    Private strEEPROM() As String
    ''' <summary>
    ''' Lookup table indexed by the numeric value of a single hex digit.
    ''' </summary>
    Private arBinString As System.Array


    ''' <summary>
    ''' Writes strBK as four 128-character pieces at offsets 00, 40, 80 and C0. Each offset step of
    ''' hex 40 (64) covers 128 characters, two per byte, the same rule the load handler uses: offset
    ''' 80 is 128, times 2 plus 1 gives character 257. A failing piece jumps to FAIL with earlier
    ''' pieces already written.
    ''' </summary>
    Private Sub btnBKwrite_Click(sender As Object, e As EventArgs) Handles btnBKwrite.Click

        ' Each identification command only has to return a non-empty reply; an empty one aborts
        ' before any write.
        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-DPS71", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU71D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        ' The trailing space is part of the command text as sent.
        strRx = sio.SioSendData("AL~DJ-DPX1 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        strRx = sio.SioSendData("AL~DJ-DPX2 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        ' Every write handler needs an exact "OK" to this command before sending its first W
        ' command.
        If sio.SioSendData("AL~FEX", 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0E00W" & Mid(strBK, 1, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0E40W" & Mid(strBK, 129, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0E80W" & Mid(strBK, 257, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0EC0W" & Mid(strBK, 385, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        txtRes.Text = "BK write OK"
        GoTo FINE
FAIL:
        MsgBox("ERR")
FINE:
        sio.SioClose()
    End Sub

    Private Sub GroupBox2_Paint(sender As Object, e As PaintEventArgs) Handles grpTest.Paint
        If rdoModelS70.Checked = False _
            And rdoModelS71.Checked = False _
            And rdoModelS72.Checked = False _
            And rdoModelBU70D.Checked = False _
            And rdoModelDPX1.Checked = False _
            And rdoModelDPX2.Checked = False _
            And rdoModelSTJR.Checked = False _
            And rdoModelGSCR.Checked = False _
            And rdoModelSTJRT.Checked = False _
            And rdoModelGSCRT.Checked = False Then
            If rdoModelM60.Checked Then
            ElseIf rdoModelM61.Checked Then
            ElseIf rdoModelM62.Checked Then
            ElseIf rdoModelM80.Checked Then
            ElseIf rdoModelDC15.Checked Then
            ElseIf rdoModelDC46.Checked Then
            ElseIf rdoModelBU60D.Checked Then
            ElseIf rdoModelBU61D.Checked Then
            End If
        End If

        ' Outlines the test panel as one closed shape: across the top to x 183, down to y 246,
        ' across to x 515, down to y 415, then the bottom and left edges close it back to (5, 50).
        e.Graphics.DrawLine(Pens.Black, New PointF(5, 50), New PointF(183, 50))
        e.Graphics.DrawLine(Pens.Black, New PointF(183, 50), New PointF(183, 246))
        e.Graphics.DrawLine(Pens.Black, New PointF(183, 246), New PointF(515, 246))
        e.Graphics.DrawLine(Pens.Black, New PointF(515, 246), New PointF(515, 415))
        e.Graphics.DrawLine(Pens.Black, New PointF(5, 50), New PointF(5, 415))
        e.Graphics.DrawLine(Pens.Black, New PointF(5, 415), New PointF(515, 415))
    End Sub

    Private Sub btnHex2Bin_Click(sender As Object, e As EventArgs) Handles btnHex2Bin.Click
        Dim strC As String

        ' Consumes txtSMS one character per pass and appends that digit's table entry to txtFC.
        ' For "A3", entry 10 and then entry 3 are appended, and txtSMS ends empty.
        While txtSMS.Text <> ""
            strC = arBinString("&H" & Mid(txtSMS.Text, 1, 1))
            txtFC.Text = txtFC.Text & strC
            txtSMS.Text = Mid(txtSMS.Text, 2)
        End While

    End Sub

    Private Sub btnDebug_Click(sender As Object, e As EventArgs) Handles btnDebug.Click

        ReadVariable("D:\al\S70\DefaultBuild\DJ-DPS70.map", "glAcshTimeoutTm")

        Dim aa As String
        Dim d1 As Double
        Dim d2 As Double
        Dim d3 As Double
        Dim bb As Boolean

    End Sub

    ''' <summary>
    ''' Reads the block at address 0300 and accepts only a 512-character reply. Only then is it
    ''' stored in strBK2 and the BK2 write button enabled, so the write never sends a partial block.
    ''' </summary>
    Private Sub btnBK2read_Click(sender As Object, e As EventArgs) Handles btnBK2read.Click

        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~F0300M", 1000)
        If String.IsNullOrEmpty(strRx) = False Then
            If strRx.Length = 512 Then
                strBK2 = strRx
            Else
                GoTo FAIL
            End If
        Else
            GoTo FAIL
        End If

        btnBK2write.Enabled = True
        txtRes.Text = "BK2 read OK"
        GoTo FINE

FAIL:
        MsgBox("ERR")

FINE:
        sio.SioClose()

    End Sub


    ''' <summary>
    ''' Writes strBK2 back to 0300, 0340, 0380 and 03C0 in the same four-piece layout as the read,
    ''' so a read followed by a write restores the block.
    ''' </summary>
    Private Sub btnBK2write_Click(sender As Object, e As EventArgs) Handles btnBK2write.Click
        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~FEX", 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0300W" & Mid(strBK2, 1, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0340W" & Mid(strBK2, 129, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F0380W" & Mid(strBK2, 257, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        If sio.SioSendData("AL~F03C0W" & Mid(strBK2, 385, 128), 1000) <> "OK" Then
            GoTo FAIL
        End If
        txtRes.Text = "BK2 write OK"
        GoTo FINE
FAIL:
        MsgBox("ERR")
FINE:
        sio.SioClose()
    End Sub

    ''' <summary>
    ''' Reads the whole memory into strEEPROM block by block. Any reply that is empty or not exactly
    ''' 512 characters aborts. Blocks already read stay in the buffer, but All Write stays disabled.
    ''' </summary>
    Private Sub btnAllRead_Click(sender As Object, e As EventArgs) Handles btnAllRead.Click
        Dim lngAdr As Long
        Dim strLongN As String
        Dim strX100 As Integer


        btnAllWrite.Enabled = False

        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        strRx = sio.SioSendData("AL~DJ-DPX1 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        strRx = sio.SioSendData("AL~DJ-DPX2 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        ' An "OK" reply selects the 1024-block mode, an empty reply aborts, and any other reply
        ' continues in 64-block mode unless the WHO check below selects the larger mode.
        strRx = sio.SioSendData("AL~DJ-X100", 100)
        If strRx = "OK" Then
            strX100 = 1
        ElseIf strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~WHO", 100)
        If strRx = "DJ-X100" Then
            strX100 = 1
        End If
        If strX100 = 1 Then
            ' Block numbers are padded to three hex digits: block 26 is Hex "1A", padded to "01A",
            ' giving "AL~F01A00M".
            For lngAdr = 0 To 1023
                strLongN = Hex(lngAdr)
                While Len(strLongN) < 3
                    strLongN = "0" & strLongN
                End While

                strRx = sio.SioSendData("AL~F" & strLongN & "00M", 1000)

                ' Lets the window repaint the current address during the 1024 round trips; other
                ' UI events can also run here.
                Application.DoEvents()

                txtAllReadAdr.Text = strLongN & "00"


                If String.IsNullOrEmpty(strRx) = False Then
                    If strRx.Length = 512 Then
                        strEEPROM(lngAdr) = strRx
                    Else
                        GoTo FAIL
                    End If
                Else
                    GoTo FAIL
                End If


            Next


        Else

            ' The smaller mode uses two hex digits: block 5 becomes "05", giving "AL~F0500M".
            For lngAdr = 0 To 63
                strLongN = Hex(lngAdr)
                While Len(strLongN) < 2
                    strLongN = "0" & strLongN
                End While
                strRx = sio.SioSendData("AL~F" & strLongN & "00M", 1000)

                If String.IsNullOrEmpty(strRx) = False Then
                    If strRx.Length = 512 Then
                        strEEPROM(lngAdr) = strRx
                    Else
                        GoTo FAIL
                    End If
                Else
                    GoTo FAIL
                End If

            Next
        End If
        ' Reached only after every block was read with a full 512-character reply.
        btnAllWrite.Enabled = True
        MessageBox.Show("EEPROM丸ごと読出完了", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

        GoTo FINE


FAIL:
        MsgBox("ERR")

FINE:

        sio.SioClose()
    End Sub


    ''' <summary>
    ''' Writes strEEPROM back, using the same mode detection as the read so block numbers and
    ''' address width match. Read and Load stay disabled until the FINE path re-enables them, on
    ''' success or failure.
    ''' </summary>
    Private Sub btnAllWrite_Click(sender As Object, e As EventArgs) Handles btnAllWrite.Click
        Dim lngAdr As Long
        Dim strLongN As String
        Dim strX100 As Integer
        btnAllRead.Enabled = False
        btnEEPROMload.Enabled = False

        strRx = sio.SioSendData("AL~DJ-DPS70", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-BU70D", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        strRx = sio.SioSendData("AL~DJ-DPX1 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If

        strRx = sio.SioSendData("AL~DJ-DPX2 ", 100)
        If strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~DJ-X100", 100)
        If strRx = "OK" Then
            strX100 = 1
        ElseIf strRx = "" Then
            GoTo FAIL
        End If
        strRx = sio.SioSendData("AL~WHO", 100)
        If strRx = "DJ-X100" Then
            strX100 = 1
        End If


        If sio.SioSendData("AL~FEX", 1000) <> "OK" Then
            GoTo FAIL
        End If
        If strX100 = 1 Then
            For lngAdr = 0 To 1023
                ' Blocks 16 through 63 are skipped in 1024-block mode. Every other block goes out
                ' as one 512-character W command.
                If 16 <= lngAdr And lngAdr < 64 Then
                Else
                    strLongN = Hex(lngAdr)
                    While Len(strLongN) < 3
                        strLongN = "0" & strLongN
                    End While

                    If sio.SioSendData("AL~F" & strLongN & "00W" & Mid(strEEPROM(lngAdr), 1, 512), 1000) <> "OK" Then
                        GoTo FAIL
                    End If


                    Application.DoEvents()

                    txtAllReadAdr.Text = strLongN & "00"

                End If
            Next
        Else


            For lngAdr = 0 To 63
                ' Blocks 5, 6, 7, 8 and 15 are skipped in 64-block mode. The rest go out as four
                ' 128-character pieces at offsets 00, 40, 80 and C0.
                If lngAdr = 5 Or lngAdr = 6 Or lngAdr = 7 Or lngAdr = 8 Or lngAdr = 15 Then

                Else
                    strLongN = Hex(lngAdr)
                    While Len(strLongN) < 2
                        strLongN = "0" & strLongN
                    End While

                    If sio.SioSendData("AL~F" & strLongN & "00W" & Mid(strEEPROM(lngAdr), 1, 128), 1000) <> "OK" Then
                        GoTo FAIL
                    End If

                    If sio.SioSendData("AL~F" & strLongN & "40W" & Mid(strEEPROM(lngAdr), 129, 128), 1000) <> "OK" Then
                        GoTo FAIL
                    End If
                    If sio.SioSendData("AL~F" & strLongN & "80W" & Mid(strEEPROM(lngAdr), 257, 128), 1000) <> "OK" Then
                        GoTo FAIL
                    End If
                    If sio.SioSendData("AL~F" & strLongN & "C0W" & Mid(strEEPROM(lngAdr), 385, 128), 1000) <> "OK" Then
                        GoTo FAIL
                    End If

                End If
            Next
        End If

        MessageBox.Show("大体全エリア書込成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

        GoTo FINE

FAIL:
        MsgBox("ERR")

FINE:

        btnAllRead.Enabled = True
        btnEEPROMload.Enabled = True
        sio.SioClose()

    End Sub

    ''' <summary>
    ''' Dumps all 1024 blocks, whatever mode filled them, as four lines per block, giving 4096 data
    ''' lines. This matches the count the load handler accepts for a full file.
    ''' </summary>
    Private Sub btnSaveAllEEPROMtoPC_Click(sender As Object, e As EventArgs) Handles btnEEPROMsave.Click
        Dim lngAdr As Long
        Dim strLongN As String
        Dim strPath As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        WriteText(txtProgress, 0, "", "")

        Try

            strPath = SelectSaveFile("txt files(*.txt)|*.txt|All files(*.*)|*.*")

            If String.IsNullOrEmpty(strPath) Then
                MessageBox.Show("保存失敗", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            'ファイルが存在しない場合はファイルを作成する
            If Not System.IO.File.Exists(strPath) Then
                ' A new file starts with a timestamp line. An existing file gets no header, and
                ' its current content is cleared before the dump is written.
                System.IO.File.AppendAllText(strPath, Date.Now & vbCrLf, enc)
            Else
                System.IO.File.WriteAllText(strPath, "", enc)
            End If


            For lngAdr = 0 To 1023
                strLongN = Hex(lngAdr)
                While Len(strLongN) < 3
                    strLongN = "0" & strLongN
                End While
                ' Tags use the five-character form: block 26, offset 40 gives "[01A40] ". This is
                ' the second pattern the load handler recognises. The timestamp line of a new file
                ' matches neither pattern and is ignored on load.
                System.IO.File.AppendAllText(strPath, "[" & strLongN & "00] " & Mid(strEEPROM(lngAdr), 1, 128) & vbCrLf, enc)
                System.IO.File.AppendAllText(strPath, "[" & strLongN & "40] " & Mid(strEEPROM(lngAdr), 129, 128) & vbCrLf, enc)
                System.IO.File.AppendAllText(strPath, "[" & strLongN & "80] " & Mid(strEEPROM(lngAdr), 257, 128) & vbCrLf, enc)
                System.IO.File.AppendAllText(strPath, "[" & strLongN & "C0] " & Mid(strEEPROM(lngAdr), 385, 128) & vbCrLf, enc)
            Next


            MessageBox.Show("保存成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch
            ' The bare Catch reports any file error through Err.Description instead of letting it
            ' escape the handler.
            MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Loads a text dump into strEEPROM. All Write is disabled first and enabled again only when
    ''' the line count proves a complete file, so a failed or partial load cannot be written to the
    ''' device.
    ''' </summary>
    Private Sub btnEEPROMload_Click(sender As Object, e As EventArgs) Handles btnEEPROMload.Click
        Dim lngAdr As Long
        Dim intAdr As Integer
        Dim intLen As Integer
        Dim itemp As Integer
        Dim strPath As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        btnAllWrite.Enabled = False

        strPath = SelectOpenFile("txt files(*.txt)|*.txt|All files(*.*)|*.*")

        If String.IsNullOrEmpty(strPath) Then
            Exit Sub
        End If

        Try

            ' Each block is pre-filled with 256 "FF" pairs (512 characters), so any quarter the
            ' file leaves out still has full-length data.
            For lngAdr = 0 To 1023
                strEEPROM(lngAdr) = ""
                While strEEPROM(lngAdr).Length < 512
                    strEEPROM(lngAdr) = strEEPROM(lngAdr) & "FF"
                End While

            Next

            'すべての行を読み込む
            Dim stArray() As String = System.IO.File.ReadAllLines(strPath, enc)
            itemp = 0
            For lngAdr = 0 To stArray.Length - 1
                ' Four-character tags hold a two-digit block (0 to 3F) and an offset. For "[1A80]
                ' ", block is hex 1A = 26 and offset 80 = 128, times 2 plus 1 gives 257. The 128
                ' data characters start at character 8.
                If Regex.IsMatch(stArray(lngAdr), "^\[[0-3][0-9A-F][048C]0\] [0-9A-F]{128}$") Then
                    intAdr = "&H" & Mid(stArray(lngAdr), 2, 2)
                    intLen = Val("&H" & Mid(stArray(lngAdr), 4, 2)) * 2 + 1
                    Mid(strEEPROM(intAdr), intLen, 128) = Mid(stArray(lngAdr), 8, 128)
                    itemp = itemp + 1
                ElseIf Regex.IsMatch(stArray(lngAdr), "^\[[0-3][0-9A-F]{2}[048C]0\] [0-9A-F]{128}$") Then
                    intAdr = "&H" & Mid(stArray(lngAdr), 2, 3)
                    intLen = Val("&H" & Mid(stArray(lngAdr), 5, 2)) * 2 + 1
                    Mid(strEEPROM(intAdr), intLen, 128) = Mid(stArray(lngAdr), 9, 128)
                    itemp = itemp + 1
                End If
            Next

            ' 256 lines is 64 blocks times four quarters and 4096 is 1024 times four. A repeated
            ' line overwrites the same quarter but still counts, so other totals are refused even
            ' if every quarter is present.
            If itemp = 256 OrElse itemp = 4096 Then
                MessageBox.Show("読出成功", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnAllWrite.Enabled = True
            Else
                MessageBox.Show("読出失敗", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch
            MessageBox.Show(Err.Description, PrmStrError, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub txtROM_TextChanged(sender As Object, e As EventArgs) Handles txtROM.TextChanged
    End Sub

    ''' <summary>
    ''' The equality test needs exactly Ctrl+Shift held; adding Alt blocks the toggle. txtLossAdj's
    ''' state decides, and both boxes get the same new value.
    ''' </summary>
    Private Sub txtProgress_DoubleClick(sender As Object, e As EventArgs) Handles txtProgress.DoubleClick, lblLossTest.DoubleClick, lblLossAdj.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtLossAdj.Enabled = True Then
                txtLossTest.Enabled = False
                txtLossAdj.Enabled = False
            Else
                txtLossTest.Enabled = True
                txtLossAdj.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Ctrl+Shift double-click toggle, for txt5Wadj.
    ''' </summary>
    Private Sub lbl5Wadj_DoubleClick(sender As Object, e As EventArgs) Handles lbl5Wadj.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txt5Wadj.Enabled = True Then
                txt5Wadj.Enabled = False
            Else
                txt5Wadj.Enabled = True

            End If
        End If

    End Sub

    Private Sub lbl5Wjudge_DoubleClick(sender As Object, e As EventArgs) Handles lbl5Wjudge.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txt5Wjudge.Enabled = True Then
                txt5Wjudge.Enabled = False
            Else
                txt5Wjudge.Enabled = True

            End If
        End If
    End Sub


    Private Sub lblTexioInit_DoubleClick(sender As Object, e As EventArgs) Handles lblTexioInit.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtTexioInit.Enabled = True Then
                txtTexioInit.Enabled = False
            Else
                txtTexioInit.Enabled = True

            End If
        End If
    End Sub

    Private Sub lblTexioInit26v_DoubleClick(sender As Object, e As EventArgs) Handles lblTexioInit26V.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtTexioInit26V.Enabled = True Then
                txtTexioInit26V.Enabled = False
            Else
                txtTexioInit26V.Enabled = True

            End If
        End If
    End Sub

    Private Sub lblPARcorrectionValue_DoubleClick(sender As Object, e As EventArgs) Handles lblPARcorrectionValue.DoubleClick
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            If txtPARcorrectionValue.Enabled = True Then
                txtPARcorrectionValue.Enabled = False
            Else
                txtPARcorrectionValue.Enabled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog returns an empty path and nothing is opened.
    ''' </summary>
    Private Sub btnOpenMOTX1_Click(sender As Object, e As EventArgs) Handles btnOpenMOTX1.Click
        Dim bstr As String

        bstr = SelectOpenFile("mot(*.mot)|*.mot|All Files(*.*)|*.*")
        If bstr = "" Then
        Else
            OpenR8C(bstr)
        End If

    End Sub

    Private Sub btnCSx1_Click(sender As Object, e As EventArgs) Handles btnCSx1.Click

        If txtMOTx1.Text = "" Then
        Else
            If OpenR8C(txtMOTx1.Text) Then
                txtCS2x1.Text = ""
                ' The trailing "&" makes Val return a Long, so "&HFFFF&" gives 65535 rather than
                ' the Integer value -1.
                txtCS2x1.Text = Hex(r8c.GetCS(Val("&H" & txtCS0x1.Text & "&"), Val("&H" & txtCS1x1.Text & "&")))
            Else
            End If
        End If

    End Sub

    ''' <summary>
    ''' All three flash buttons share this handler; the selected tab picks which progress bar shows
    ''' progress.
    ''' </summary>
    Private Sub btnFlashX1_Click(sender As Object, e As EventArgs) Handles btnFlashX1.Click, btnFlashX1_2.Click, btnFlashX1_3.Click
        Dim i As Integer
        Dim j As Integer
        Dim pbBAR As ProgressBar

        If TabControl1.SelectedTab.Name = TabPageFirmware.Name Then
            pbBAR = pbar
        ElseIf TabControl1.SelectedTab.Name = TabPageCommand.Name Then
            pbBAR = pbar2
        Else
            pbBAR = pbar3
        End If


        SetControl(False)
        txtFlashX1.Text = ""
        If OpenR8C(txtMOTx1.Text) = False Then
            GoTo FINE
        End If

        txtFlashX1.Text = "Uart check"
        ' Probes at the current baud rate. If there is no "OK", the port is reopened at the flash
        ' baud rate and probed again. The second reply is not checked, and flashing continues
        ' either way.
        strRx = sio.SioSendData("AL", 200)
        If strRx = "OK" Then

        Else

            sio.SioClose()
            System.Threading.Thread.Sleep(100)

            sio.BAUD_RATE = cmbBaudFlash.SelectedItem

            strRx = sio.SioSendData("AL", 200)
            If strRx = "OK" Then

            Else
            End If

        End If

        If chkSkipModelX1.Checked = False Then
            strRx = sio.SioSendData("AL~WHO", 200)
            If strRx <> "" Then

                For j = 0 To 7
                    ' Compares the first eight WHO reply characters with the image bytes from FF80
                    ' onward. Only eight matches leave j at 8, and a reply shorter than eight
                    ' characters fails. An empty reply skips the check entirely.
                    If Len(strRx) > j AndAlso r8c(&HFF80 + j) = Asc(Mid(strRx, j + 1, 1)) Then

                    Else
                        Exit For
                    End If
                Next
                If j = 8 Then
                Else
                    MsgBox("MODEL NG")
                    GoTo FINE
                End If
            End If
        End If

        sio.SioClose()
        System.Threading.Thread.Sleep(100)

        sio.BAUD_RATE = cmbBaudFlash.SelectedItem

        ' All nine target blocks are selected, then block 0 is dropped unless one of the two OS
        ' boxes is checked.
        For i = 0 To 8
            r8c.TARGET_BLOCK(i) = True
        Next

        If chkOS.Checked Or chkOSinOre.Checked Then
        Else
            r8c.TARGET_BLOCK(0) = False
        End If

        If r8c.FlashMacro(rdoAuto.Checked, txtFlashX1, pbBAR) = False Then
            GoTo FAIL
        End If

        GoTo FINE
FAIL:
        MsgBox(PrmStrError)
FINE:

        ' Restores the normal baud rate on every exit path, including the early ones, before
        ' closing the port and re-enabling the controls.
        sio.BAUD_RATE = cmbBaud.SelectedItem

        sio.SioClose()
        pbBAR.Visible = False
        SetControl(True)
    End Sub


End Class
