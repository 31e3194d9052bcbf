' Drives a serial-port download of sound data to a connected device, along with the buttons around
' it (erase, write, add, checksum matching, code read) and some unrelated tool buttons and
' drag-and-drop handlers. Click handlers disable TabControl1, call the sound routines, show an OK
' or NG message and reset the write progress bar. SoundWrite opens MSComm1 at the baud chosen in
' cmbBaud. It sends ASCII commands through SendAscData and 264-byte binary frames through
' SendBinData, then decodes each reply with OKorNG; SetRfUnitCmd does the same for ASCII commands
' and decodes them with RfOKorNG. These routines share InBuff, OutBuff1, OutBuffStr and Timer1, so
' only one exchange can run at a time, and each sio call here is followed by SioClose.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Threading

Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 only after the section command, every data frame and the final verify have all
    ''' succeeded. It returns 1 when a reply is NG, too short or retried out, and 8 when an
    ''' exception reaches the handler. StartAddress is where the main write begins; FractionSize,
    ''' when nonzero, sets the length of the first frame only.
    ''' </summary>
    Private Function SoundWrite(ByVal StartAddress As Integer, ByVal FractionSize As Integer) As Short
        Dim StartAdd As Integer
        Dim EndAdd As Integer
        Dim Suffix As Short
        Dim TopSuffix As Short
        Dim RetryCount As Short
        Dim ReadValue As Integer
        Dim TmpVal0 As Integer
        Dim TmpVal1 As Integer
        Dim TmpVal2 As Integer
        Dim CRCval As Integer
        Dim LoopMax As Integer
        Dim Loopi As Short
        Dim FrctFlg As Short
        Dim Baud As Integer
        Dim i As Short
        ' The baud chosen in cmbBaud is applied before the port is opened, because SetBaudRat also
        ' fixes the 8N1 framing that the port uses for this exchange.
        With cmbBaud
            Baud = CInt(.SelectedItem)
            SetBaudRat(Baud)
            .SelectedItem = CStr(Baud)
        End With
        OutBuffStr = ""
        ' From here on, any runtime error, including a failed port open, jumps to ErrorHandler and
        ' returns 8; the baud setup above sits outside this handler.
        On Error GoTo ErrorHandler

        Call OpenPort()

        ' Without SoundSectionFlg nothing is sent and the result is 1. The 11-byte command (10
        ' characters plus CR) comes back as an echo at 0..10 followed by a 4-byte status at
        ' 11..14, which is why the offset is 11 and at least 15 bytes are required; any status
        ' other than OK fails.
        If SoundSectionFlg = True Then
            '=== DT SECTION CHANGE ===
            TopSuffix = 11
            Suffix = 15
            OutBuffStr = "AL~SDWRITE" & vbCr

            ReadValue = SendAscData(TopSuffix, Suffix, 1)
            If (ReadValue >= Suffix) Then
                i = OKorNG(TopSuffix)
                If (i <> 0) Then GoTo NG_Sound
            Else
                GoTo NG_Sound
            End If
        Else
            GoTo NG_Sound
        End If

        ' With chkOnlyINFO ticked, the main data region is skipped and only the region from
        ' SoundFlashSize to SoundAllSize is written before the verify.
        If chkOnlyINFO.Checked = True Then GoTo AddData

        'DT FLASH MEMORY WRITE
        TopSuffix = 264
        ' A binary reply is 268 bytes: the 264-byte frame echoed back, then the 4-byte status
        ' starting at offset 264.
        Suffix = 268
        StartAdd = StartAddress
        EndAdd = SoundSetSize
        LoopMax = EndAdd - StartAdd

        'DW last=0 or 1
        If FractionSize <> 0 Then
            FrctFlg = 1
        Else
            FrctFlg = 0
        End If

        ' Every frame length is capped at the bytes remaining, so StartAdd never passes EndAdd and
        ' the progress bar value stays within its maximum.
        Call ProgWriteBarState(StartAdd, EndAdd)
        ' Each outer pass sends one frame until the device accepts it. StartAdd advances only
        ' after acceptance, so a retried frame is rebuilt for the same address.
        Do While (StartAdd < EndAdd)
            RetryCount = 0
            ' OutBuff1 layout: bytes 0..2 hold the command letters, 3..5 the 24-bit start address
            ' with the high byte first, 6 the data length minus one, 7..262 the data, and 263 the
            ' checksum.
            Do
                OutBuff1(0) = &H53S '"S"
                OutBuff1(1) = &H44S '"D"
                OutBuff1(2) = &H57S '"W"

                '====================
                ' DIVISION WRITE
                If (FrctFlg = 1) Then
                    TmpVal0 = Math.Min(FractionSize, EndAdd - StartAdd)
                Else
                    If ((EndAdd - StartAdd) < SOUND_NUMBER) Then
                        TmpVal0 = EndAdd - StartAdd
                    Else
                        TmpVal0 = SOUND_NUMBER
                    End If
                End If
                '====================

                OutBuff1(3) = CByte(StartAdd >> &H10S And &HFFS)
                OutBuff1(4) = CByte(StartAdd >> &H8S And &HFFS)
                OutBuff1(5) = CByte(StartAdd And &HFFS)
                ' Example: StartAdd &H012345 in a 256-byte frame gives bytes 3..5 = &H01, &H23,
                ' &H45 and byte 6 = &HFF; a 1-byte frame gives byte 6 = 0.
                OutBuff1(6) = CByte(TmpVal0 - 1 And &HFFS)

                'Setting Data
                For i = 0 To (TmpVal0 - 1)
                    ' Data comes from SoundWriteData at the same absolute address that is written
                    ' into the header.
                    OutBuff1(7 + i) = SoundWriteData(StartAdd + i)
                Next i
                ' The checksum is the low byte of the sum of bytes 0..262, whatever length byte 6
                ' declares; a sum of &H1A3F stores &H3F. CRCval is an Integer, so the sum of 263
                ' byte values cannot overflow it.
                CRCval = 0
                For i = 0 To 262
                    CRCval = CRCval + OutBuff1(i)
                Next i
                OutBuff1(263) = CByte(CRCval And &HFFS)

                ' FlashType 1 sends OutBuff1 bytes 0..263 and waits up to 2 seconds for 268 reply
                ' bytes. A negative count, meaning more than InBuff's 300 bytes arrived, aborts at
                ' once; a short reply or a status other than PG counts as one retry.
                ReadValue = SendBinData(1, 2)
                If (ReadValue < 0) Then
                    SoundWrite = 1
                    GoTo ExitSub
                ElseIf (ReadValue < Suffix) Then
                    RetryCount = RetryCount + 1S
                ElseIf (ReadValue >= Suffix) Then
                    TopSuffix = 264
                    Loopi = OKorNG(TopSuffix)
                    ' Status 5 is the PG reply, which is what a frame write must return; OK (0) is
                    ' accepted only by the section command and by the verify below.
                    If (Loopi = 5) Then
                        Exit Do
                    Else
                        RetryCount = RetryCount + 1S
                    End If
                End If

                ' Ten failed attempts at the same frame end the whole write with 1; the counter
                ' restarts at 0 for each new frame.
                If (RetryCount >= 10) Then
                    SoundWrite = 1
                    GoTo ExitSub
                End If
            Loop

            FrctFlg = 0
            StartAdd = StartAdd + TmpVal0
            Call ProgWriteBarState(StartAdd, EndAdd)
        Loop

        'Data Add ********************************************************
AddData:
        TopSuffix = 264
        Suffix = 268
        ' The second region, from SoundFlashSize up to SoundAllSize, uses the same frame format
        ' and retry rule but has no fractional first frame and no progress bar updates. If
        ' SoundAllSize is not above SoundFlashSize, this loop sends nothing.
        StartAdd = SoundFlashSize
        EndAdd = SoundAllSize

        Do While (StartAdd < EndAdd)
            RetryCount = 0
            Do
                OutBuff1(0) = &H53S 'S
                OutBuff1(1) = &H44S 'D
                OutBuff1(2) = &H57S 'W

                If ((EndAdd - StartAdd) < SOUND_NUMBER) Then
                    TmpVal0 = EndAdd - StartAdd
                Else
                    TmpVal0 = SOUND_NUMBER
                End If

                OutBuff1(3) = CByte(StartAdd >> &H10S And &HFFS)
                OutBuff1(4) = CByte(StartAdd >> &H8S And &HFFS)
                OutBuff1(5) = CByte(StartAdd And &HFFS)
                OutBuff1(6) = CByte(TmpVal0 - 1 And &HFFS)

                'Setting Data
                For i = 0 To (TmpVal0 - 1)
                    OutBuff1(7 + i) = SoundWriteData(StartAdd + i)
                Next i
                CRCval = 0
                For i = 0 To 262
                    CRCval = CRCval + OutBuff1(i)
                Next i
                OutBuff1(263) = CByte(CRCval And &HFFS)

                ReadValue = SendBinData(1, 2)
                If (ReadValue < 0) Then
                    SoundWrite = 1
                    GoTo ExitSub
                ElseIf (ReadValue < Suffix) Then
                    RetryCount = RetryCount + 1S
                ElseIf (ReadValue >= Suffix) Then
                    TopSuffix = 264
                    Loopi = OKorNG(TopSuffix)
                    If (Loopi = 5) Then
                        Exit Do
                    Else
                        RetryCount = RetryCount + 1S
                    End If
                End If
                If (RetryCount >= 10) Then
                    SoundWrite = 1
                    GoTo ExitSub
                End If
            Loop
            StartAdd = StartAdd + TmpVal0
        Loop
        '********************************************************************

        'Verify ************************************************************
        TopSuffix = 264
        Suffix = 268
        RetryCount = 0

        ' The verify frame carries the letters S, D, E and a checksum over bytes 0..262 as they
        ' currently stand in OutBuff1. Here success is the OK status (0) rather than PG, with the
        ' same ten-attempt limit.
        Do
            OutBuff1(0) = &H53S '"S"
            OutBuff1(1) = &H44S '"D"
            OutBuff1(2) = &H45S '"E"
            CRCval = 0
            For Loopi = 0 To 262
                CRCval = CRCval + OutBuff1(Loopi)
            Next Loopi
            OutBuff1(263) = CByte(CRCval And &HFFS)

            ReadValue = SendBinData(1, 2)
            If (ReadValue < 0) Then
                SoundWrite = 1
                GoTo ExitSub
            ElseIf (ReadValue < Suffix) Then
                RetryCount = RetryCount + 1S
            ElseIf (ReadValue >= Suffix) Then
                i = OKorNG(TopSuffix)
                If (i = 0) Then
                    Exit Do
                Else
                    RetryCount = RetryCount + 1S
                End If
            End If

            If RetryCount >= 10 Then
                SoundWrite = 1
                GoTo ExitSub
            End If
        Loop
        '********************************************************************

        SoundWrite = 0
        GoTo ExitSub

ErrorHandler:
        SoundWrite = 8

        GoTo ExitSub
NG_Sound:
        SoundWrite = 1

' Every exit path, success or failure, passes through here, so MSComm1 is always closed on return.
ExitSub:
        Call ClosePort()
    End Function

    ''' <summary>
    ''' Sends the section command through SetRfUnitCmd, which opens and closes the port itself; only
    ''' an OK reply yields 0, and anything else yields 1.
    ''' </summary>
    Private Function SoundSectionWrite() As Short
        Dim strCmd As String
        strCmd = "AL~SDADD"

        ' Each Hex call converts one nibble, so leading zeros are kept. Integer division binds
        ' tighter than Mod, so each term is (value \ place) Mod 16. Example: SoundFlashSize
        ' &H3F0000 and SoundNumber 40 (&H28) give AL~SDADD3F000028. Only the low 24 bits of
        ' SoundFlashSize and the low 8 bits of SoundNumber are sent.
        strCmd = strCmd & Hex(SoundFlashSize \ &H100000 Mod &H10S)
        strCmd = strCmd & Hex(SoundFlashSize \ &H10000 Mod &H10S)
        strCmd = strCmd & Hex(SoundFlashSize \ &H1000 Mod &H10S)
        strCmd = strCmd & Hex(SoundFlashSize \ &H100 Mod &H10S)
        strCmd = strCmd & Hex(SoundFlashSize \ &H10 Mod &H10S)
        strCmd = strCmd & Hex(SoundFlashSize \ &H1 Mod &H10S)
        strCmd = strCmd & Hex(SoundNumber \ &H10 Mod &H10S)
        strCmd = strCmd & Hex(SoundNumber \ &H1 Mod &H10S)

        ' RF unit
        Select Case SetRfUnitCmd(strCmd, True)
            Case 0S
                SoundSectionWrite = 0S
            Case Else
                SoundSectionWrite = 1S
        End Select
    End Function

    ''' <summary>
    ''' Returns 1 unless SoundSetSize lies in 1..SoundFlashSize and SoundSetNumber in
    ''' 1..SoundNumber; a size of 0, or a set number above SoundNumber, both fail.
    ''' </summary>
    Private Function SoundSizeCheck() As Short
        If ((SoundSetSize < 1) Or _
            (SoundSetSize > SoundFlashSize) Or _
            (SoundSetNumber < 1) Or _
            (SoundSetNumber > SoundNumber)) Then
NG_Sound:
            SoundSizeCheck = 1
            Exit Function
        End If
        SoundSizeCheck = 0

    End Function

    ''' <summary>
    ''' Asks the device for its model through PrmModel and compares it with SoundModel. A result of
    ''' 3 means the device reported the jig model, which makes cmdWriteSound send the section
    ''' command first; 0 accepts and 1 rejects. On 0 or 3 the device's reply is stored in
    ''' SoundSetModel, which cmdWriteSound later uses to choose its matching step.
    ''' </summary>
    Private Function SoundModelCheck() As Short
        Dim SndModel As String

        SndModel = PrmModel()
        If (SndModel = "MN_SND-JIG") Then
            SoundSetModel = SndModel
            SoundModelCheck = 3
            Exit Function
        End If

        ' When SoundModel holds the all-type value, any reply is accepted, even PrmStrError,
        ' because this test runs before the error check.
        If (SoundModel = "MN_ALLTYPE") Then
            SoundSetModel = SndModel
            SoundModelCheck = 0
            Exit Function
        End If

        If (SndModel = PrmStrError) Then
            GoTo NG_Sound
        End If

        ' A different model is still accepted when the device reports either of these two names.
        ' The trailing space is part of the compared text, so the same name without it is
        ' rejected.
        If (SoundModel <> SndModel) Then
            If (SndModel <> "DJ-DPX1 ") Then
                If (SndModel <> "DJ-DPX2 ") Then
NG_Sound:
                    SoundModelCheck = 1
                    Exit Function
                End If
            End If
        End If

        SoundSetModel = SndModel
        SoundModelCheck = 0

    End Function

    ''' <summary>
    ''' TabControl1 stays disabled while the operation runs, because the serial waits call DoEvents
    ''' and the form keeps handling clicks meanwhile. The progress bar is reset whatever the result.
    ''' </summary>
    Private Sub cmdEraseSound_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEraseSound.Click
        Dim i As Short

        TabControl1.Enabled = False

        i = SoundErase()

        If (i <> 0) Then
            MessageBox.Show("Erase NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MessageBox.Show("Erase OK", "OK", MessageBoxButtons.OK)
        End If

        Call ProgWriteBarState(0, 0)

        TabControl1.Enabled = True

    End Sub

    Private Sub cmdCheckSound_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckSound.Click
        Dim i As Short

        TabControl1.Enabled = False

        i = SoundCheckSum()

        If (i <> 0) Then
            MessageBox.Show("Matching NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MessageBox.Show("Matching OK", "OK", MessageBoxButtons.OK)
        End If
        Call ProgWriteBarState(0, 0)
        TabControl1.Enabled = True

    End Sub

    Private Sub cmdAddSound_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddSound.Click
        Dim i As Short
        Dim Counter As Integer

        TabControl1.Enabled = False

        ' Unless chkShuttle is ticked, the device's LCD output must be stopped first: AL~LCDX is
        ' sent up to five times, with Wait(100) between attempts, until OK comes back. Counter
        ' reaches 0 only when all five attempts fail, and in that case the add is not attempted.
        If chkShuttle.Checked = False Then
            Counter = 5
            While (Counter <> 0)
                If sio.SioSendData("AL~LCDX", 50) = "OK" Then
                    Exit While
                End If
                Counter = Counter - 1
                Wait(100)
            End While
            sio.SioClose()
            If (Counter = 0) Then
                MessageBox.Show("LCD output can't be stopped.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo NG_SoundWrite
            End If
        End If
        ' SoundAddWrite's codes 10, 9 and 11 each get their own message; any other nonzero value
        ' shows a plain Add NG.
        i = SoundAddWrite()

        If (i = 10) Then
            MessageBox.Show("Add NG. Need to write again.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf (i = 9) Then
            MessageBox.Show("Can't add sound", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf (i = 11) Then
            MessageBox.Show("Already wrtten", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf (i <> 0) Then
            MessageBox.Show("Add NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MessageBox.Show("Add OK", "OK", MessageBoxButtons.OK)
        End If
NG_SoundWrite:

        Call ProgWriteBarState(0, 0)

        TabControl1.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows the code read from the device in green when it equals txtSoundCode's text, and in pink
    ''' when it differs or the read returned PrmStrError. The early exit re-enables TabControl1
    ''' itself because it skips the end of the sub.
    ''' </summary>
    Private Sub cmdSoundCodeRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSoundCodeRead.Click
        Dim msg As String

        TabControl1.Enabled = False
        txtSoundCodeRead.Text = ""
        txtSoundCodeRead.BackColor = Color.White

        msg = SoundReadCode()

        If (msg = PrmStrError) Then
            txtSoundCodeRead.Text = PrmStrError
            txtSoundCodeRead.BackColor = Color.LightPink
            MessageBox.Show("Sound Code Read NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TabControl1.Enabled = True
            Exit Sub
        End If

        txtSoundCodeRead.Text = msg

        ' txtSoundCode holds Hex(SoundSetCode) in upper case, padded to the device's 8 digits, so
        ' the read code must match that exact text.
        If (txtSoundCodeRead.Text = txtSoundCode.Text) Then
            txtSoundCodeRead.BackColor = Color.LightGreen
        Else
            txtSoundCodeRead.BackColor = Color.LightPink
        End If

        TabControl1.Enabled = True

    End Sub

    ''' <summary>
    ''' The full write runs in this order: stop LCD output, check the sizes, check the model, erase
    ''' unless chkOnlyINFO is ticked, write from address 0 with no fractional first frame, then
    ''' match. Every failure shows its message and jumps to NG_SoundWrite, which the success path
    ''' also reaches after Write OK.
    ''' </summary>
    Private Sub cmdWriteSound_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWriteSound.Click
        Dim i As Short
        Dim Counter As Integer

        TabControl1.Enabled = False

        If chkShuttle.Checked = False Then
            Counter = 5
            While (Counter <> 0)
                If sio.SioSendData("AL~LCDX", 50) = "OK" Then
                    Exit While
                End If
                Counter = Counter - 1
                Wait(100)
            End While
            sio.SioClose()

            If (Counter = 0) Then
                MessageBox.Show("LCD output can't be stopped.", "NG", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo NG_SoundWrite
            End If
        End If

        i = SoundSizeCheck()
        If (i <> 0) Then
            MessageBox.Show("Size NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo NG_SoundWrite
        End If

        i = SoundModelCheck()
        ' A result of 3 is not an error: the section command is sent and the write continues.
        If (i = 3) Then
            i = SoundSectionWrite()
            If (i <> 0) Then
                MessageBox.Show("Add NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo NG_SoundWrite
            End If
        ElseIf (i <> 0) Then
            MessageBox.Show("Model NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo NG_SoundWrite
        End If

        If chkOnlyINFO.Checked = True Then GoTo Add_Write

        i = SoundErase()
        If (i <> 0) Then
            MessageBox.Show("Erase NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo NG_SoundWrite
        End If

Add_Write:
        i = SoundWrite(0, &H0)
        If (i <> 0) Then
            MessageBox.Show("Write NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo NG_SoundWrite
        End If

        ' A jig device is matched with SoundReadSum and then given its code with SoundWriteCode.
        ' Other models use SoundCheckSum, which only-INFO mode skips, just as it skips the erase
        ' and the main data write.
        If (SoundSetModel = "MN_SND-JIG") Then
            i = SoundReadSum()
            If (i <> 0) Then
                MessageBox.Show("Matching NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo NG_SoundWrite
            End If
            i = SoundWriteCode()
            If (i <> 0) Then
                MessageBox.Show("Matching NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo NG_SoundWrite
            End If
        Else
            If chkOnlyINFO.Checked = True Then GoTo MsgOut
            i = SoundCheckSum()
            If (i <> 0) Then
                MessageBox.Show("Matching NG", "NG", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo NG_SoundWrite
            End If
        End If

MsgOut:
        MessageBox.Show("Write OK", "OK", MessageBoxButtons.OK)

NG_SoundWrite:
        Call ProgWriteBarState(0, 0)

        TabControl1.Enabled = True

    End Sub

    Private Sub cmdResetSound_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResetSound.Click

        TabControl1.Enabled = False

        Call ResetSoundData()

        TabControl1.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows memory use against SoundFlashSize. Maximum is set before Value because a ProgressBar
    ''' throws when Value exceeds Maximum. The percentage is floored, so &amp;H80000 of &amp;H200000
    ''' shows 25.
    ''' </summary>
    Private Sub ProgMemoryBarState(ByVal NowValue As Integer)
        ProgMemoryBar.Maximum = SoundFlashSize
        ProgMemoryBar.Value = NowValue

        If (NowValue = 0) Then
            txtMemoryPer.Text = "0"
        Else
            txtMemoryPer.Text = Math.Floor(CDbl(NowValue) / CDbl(SoundFlashSize) * 100)
        End If
        txtMemoryNow.Text = Hex(NowValue)
        txtMemoryMax.Text = Hex(SoundFlashSize)
        txtSoundMax.Text = CStr(SoundNumber)
        ' Mid is 1-based, so this shows seven characters of SoundModel starting at the fourth. The
        ' code below is padded to eight hex digits, so &H1A2B shows as 00001A2B.
        txtSoundModel.Text = Mid(SoundModel, 4, 7)
        txtSoundCode.Text = Hex(SoundSetCode).PadLeft(8, "0"c)
    End Sub

    ''' <summary>
    ''' Called with (StartAdd, EndAdd) during a write and with (0, 0) to reset. Setting Maximum
    ''' first lets (0, 0) pass, and the zero test avoids dividing by a zero maximum. Example:
    ''' &amp;H3000 of &amp;HC000 shows 25, with 3000 and C000 in the hex fields.
    ''' </summary>
    Private Sub ProgWriteBarState(ByVal NowValue As Integer, ByVal MaxValue As Integer)
        ProgWriteBar.Maximum = MaxValue
        ProgWriteBar.Value = NowValue

        If NowValue = 0 Or MaxValue = 0 Then
            txtWritePer.Text = "0"
        Else
            txtWritePer.Text = Math.Floor(CDbl(NowValue) / CDbl(MaxValue) * 100)
        End If
        txtWriteNow.Text = Hex(NowValue)
        txtWriteMax.Text = Hex(MaxValue)
    End Sub

    ''' <summary>
    ''' Framing is fixed at 8 data bits, no parity, one stop bit and no flow control; only the baud
    ''' rate varies.
    ''' </summary>
    Private Sub SetBaudRat(ByVal Rate As Integer)
        MSComm1.BaudRate = Rate
        MSComm1.DataBits = 8
        MSComm1.StopBits = IO.Ports.StopBits.One
        MSComm1.Parity = IO.Ports.Parity.None
        MSComm1.Handshake = IO.Ports.Handshake.None
    End Sub

    ''' <summary>
    ''' An open port is closed first because SerialPort rejects a PortName change while open. Open
    ''' throws if the port chosen in cmbComm1 is missing or busy, and the callers' error handlers
    ''' turn that into a failure code.
    ''' </summary>
    Private Sub OpenPort()
        If (MSComm1.IsOpen) Then
            MSComm1.Close()
        End If
        MSComm1.PortName = CStr(cmbComm1.SelectedItem)

        MSComm1.Open()

    End Sub

    Private Sub ClosePort()
        If (MSComm1.IsOpen) = True Then
            MSComm1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the 4-byte status at intTopSuffix in InBuff. The ASCII pairs OK, NG, ED, CT, BE, PG,
    ''' RA and EE, each followed by CR LF, give 0 to 7; anything else gives 8. The offset must leave
    ''' four bytes inside the 300-byte InBuff. Bytes never received stay zero, so a short reply
    ''' gives 8.
    ''' </summary>
    Private Function OKorNG(ByRef intTopSuffix As Short) As Short

        If (InBuff(intTopSuffix) = &H4FS) And (InBuff(intTopSuffix + 1S) = &H4BS) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 0
        ElseIf (InBuff(intTopSuffix) = &H4ES) And (InBuff(intTopSuffix + 1S) = &H47S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 1
        ElseIf (InBuff(intTopSuffix) = &H45S) And (InBuff(intTopSuffix + 1S) = &H44S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 2
        ElseIf (InBuff(intTopSuffix) = &H43S) And (InBuff(intTopSuffix + 1S) = &H54S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 3
        ElseIf (InBuff(intTopSuffix) = &H42S) And (InBuff(intTopSuffix + 1S) = &H45S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 4
        ElseIf (InBuff(intTopSuffix) = &H50S) And (InBuff(intTopSuffix + 1S) = &H47S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 5
        ElseIf (InBuff(intTopSuffix) = &H52S) And (InBuff(intTopSuffix + 1S) = &H41S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 6
        ElseIf (InBuff(intTopSuffix) = &H45S) And (InBuff(intTopSuffix + 1S) = &H45S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            OKorNG = 7
        Else
            OKorNG = 8S
        End If

    End Function

    ''' <summary>
    ''' Sends AL~WHO through sio and returns the reply text unchanged, which may be PrmStrError; sio
    ''' is closed right after.
    ''' </summary>
    Private Function PrmModel() As String
        Dim strTmp As String

        strTmp = sio.SioSendData("AL~WHO", 200)
        sio.SioClose()

        PrmModel = strTmp

    End Function

    ''' <summary>
    ''' Sends OutBuffStr as text and returns the number of reply bytes copied into InBuff, or -1
    ''' when more than 300 arrived. InBuff is refilled with 300 zeros first so that bytes from an
    ''' earlier reply cannot pass a status check. Both port buffers are discarded so that only this
    ''' reply is counted. After a timeout the count can be below ReadSize, so callers compare it
    ''' themselves.
    ''' </summary>
    Private Function SendAscData(ByRef WriteSize As Short, ByRef ReadSize As Short, ByRef timeout As Short) As Short
        Dim ReadValue As Integer

        InBuff = Enumerable.Repeat(CByte(0), 300).ToArray()
        MSComm1.DiscardInBuffer()
        MSComm1.DiscardOutBuffer()
        MSComm1.Write(OutBuffStr)

        'Receive
        Timer1.Interval = timeout * 1000
        Timer1.Enabled = True

        While (Timer1.Enabled = True)
            System.Windows.Forms.Application.DoEvents()
            If (MSComm1.BytesToRead >= ReadSize) Then
                Timer1.Enabled = False
            End If
        End While

        ReadValue = MSComm1.BytesToRead
        If ReadValue > 300 Then
            Return -1
        End If

        MSComm1.Read(InBuff, 0, ReadValue)

        Return CShort(ReadValue)
    End Function

    ''' <summary>
    ''' FlashType picks the buffer and lengths: 0 sends 24 bytes of OutBuff0 and waits for 28, 1
    ''' sends 264 bytes of OutBuff1 and waits for 268, and 2 sends 14 bytes of OutBuff2 and waits
    ''' for 40. Any other value sends nothing, and with OutLength 0 the wait ends at once. The
    ''' return value and InBuff handling match SendAscData.
    ''' </summary>
    Private Function SendBinData(ByRef FlashType As Short, ByRef timeout As Short) As Short
        Dim OutLength As Short
        Dim OutTop As Integer
        Dim ReadValue As Integer

        OutTop = 0
        InBuff = Enumerable.Repeat(CByte(0), 300).ToArray()
        MSComm1.DiscardInBuffer()
        MSComm1.DiscardOutBuffer()

        'Send
        Select Case FlashType
            Case 0S
                OutLength = 28S
                OutTop = 4
                MSComm1.Write(OutBuff0, 0, OutLength - OutTop)
            Case 1S
                OutLength = 268S
                OutTop = 4
                MSComm1.Write(OutBuff1, 0, OutLength - OutTop)
            Case 2S
                OutLength = 40S
                OutTop = 26
                MSComm1.Write(OutBuff2, 0, OutLength - OutTop)
        End Select

        'Receive
        Timer1.Interval = timeout * 1000
        Timer1.Enabled = True

        While (Timer1.Enabled = True)
            While (Timer1.Enabled = True)
                System.Windows.Forms.Application.DoEvents()

                If (MSComm1.BytesToRead >= OutLength) Then
                    Timer1.Enabled = False
                End If
            End While
        End While

        ReadValue = MSComm1.BytesToRead
        If ReadValue > 300 Then
            Return -1
        End If
        MSComm1.Read(InBuff, 0, ReadValue)

        Return CShort(ReadValue)
    End Function

    ''' <summary>
    ''' Sends CmdVal plus CR and decodes the reply with RfOKorNG at offset CmdVal.Length + 3,
    ''' requiring at least Length + 7 bytes within 2 seconds. Example: a 16-character command has
    ''' its status at 19 and needs 23 bytes. OpePort False lets a caller that already holds the port
    ''' open skip the open and close. A short reply or an exception returns 1.
    ''' </summary>
    Private Function SetRfUnitCmd(ByVal CmdVal As String, ByVal OpePort As Boolean) As Short
        Dim i As Integer
        Dim j As Short
        Dim Baud As Integer
        Dim ReceiveLength As Short
        Dim SendCmdLength As Short

        With cmbBaud
            Baud = CInt(.SelectedItem)
            SetBaudRat(Baud)
            .SelectedItem = CStr(Baud)
        End With
        OutBuffStr = ""
        ReceiveLength = CmdVal.Length + 3S
        SendCmdLength = CmdVal.Length + 7S
        OutBuffStr = CmdVal & vbCr

        On Error GoTo ErrorHandler

        ' RF unit port open/close
        If OpePort = True Then
            Call OpenPort()
        End If

        i = SendAscData(ReceiveLength, SendCmdLength, 2)
        If (i >= SendCmdLength) Then
            j = RfOKorNG(ReceiveLength)
            SetRfUnitCmd = j
        Else
            SetRfUnitCmd = 1S
        End If

        GoTo ExitSetRfUnitCmd

ErrorHandler:
        SetRfUnitCmd = 1S

ExitSetRfUnitCmd:
        If OpePort = True Then
            Call ClosePort()
        End If
    End Function

    ''' <summary>
    ''' Works like OKorNG for these replies: OK gives 0, NG 1, TX 2, RX 3 and NO 4, each followed by
    ''' CR LF. Unknown text also gives 1, so callers cannot tell it apart from NG.
    ''' </summary>
    Private Function RfOKorNG(ByRef intTopSuffix As Short) As Short

        If (InBuff(intTopSuffix) = &H4FS) And (InBuff(intTopSuffix + 1S) = &H4BS) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            RfOKorNG = 0S
        ElseIf (InBuff(intTopSuffix) = &H4ES) And (InBuff(intTopSuffix + 1S) = &H47S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            RfOKorNG = 1S
        ElseIf (InBuff(intTopSuffix) = &H54S) And (InBuff(intTopSuffix + 1S) = &H58S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            RfOKorNG = 2S
        ElseIf (InBuff(intTopSuffix) = &H52S) And (InBuff(intTopSuffix + 1S) = &H58S) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            RfOKorNG = 3S
        ElseIf (InBuff(intTopSuffix) = &H4ES) And (InBuff(intTopSuffix + 1S) = &H4FS) And (InBuff(intTopSuffix + 2S) = &HDS) And (InBuff(intTopSuffix + 3S) = &HAS) Then
            RfOKorNG = 4S
        Else
            RfOKorNG = 1S
        End If

    End Function

    Private Sub btnSoundFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoundFile.Click

        ResetSoundData()

        SoundOpen()

    End Sub

    Private Sub btnDSPverClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSPverClr.Click
        txtDSPver.Text = ""
    End Sub

    Private Sub btnDSPver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSPver.Click
        ' version read

        SetControl(False)
        txtDSPver.Text = ""

        strRx = sio.SioSendData("AL~DSPTHRUvr", 200)

        If (strRx = "") Then
            MsgBox("ERR")
            GoTo ExitBtn
        End If
        ' A leading vr or two spaces is stripped, so vr1.02 shows as 1.02; any other reply is kept
        ' whole. Both the error path and the normal path close sio and re-enable the controls.
        If (Mid(strRx, 1, 2) = "vr") Then
            txtDSPver.Text = Mid(strRx, 3)
        ElseIf (Mid(strRx, 1, 2) = "  ") Then
            txtDSPver.Text = Mid(strRx, 3)
        Else
            txtDSPver.Text = Mid(strRx, 1)
        End If

ExitBtn:
        sio.SioClose()
        SetControl(True)

    End Sub

    Private Sub btnALLCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnALLCD.Click
        SendCommand("AL~LCD")
    End Sub

    Private Sub File_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _
                txtMOT113.DragEnter, _
                txtMOTx1.DragEnter, _
                txtMOTx1_2.DragEnter, _
                txtMOTx1_3.DragEnter, _
                txtManualCmd.DragEnter, _
                txtCQohm.DragEnter, _
                txtLCDbmpConvert.DragEnter, _
                txtFontConvert.DragEnter, _
                txtMOTforCompare.DragEnter, _
                cmbMOT113.DragEnter, _
                cmbDSP.DragEnter, _
                cmbMapFile.DragEnter

        ' Only file drops get the Copy effect. With None the control refuses the drop, so
        ' File_DragDrop is reached only with a file list.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub File_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _
                txtMOT113.DragDrop, _
                txtMOTx1.DragDrop, _
                txtMOTx1_2.DragDrop, _
                txtMOTx1_3.DragDrop, _
                txtManualCmd.DragDrop, _
                txtCQohm.DragDrop, _
                txtLCDbmpConvert.DragDrop, _
                txtFontConvert.DragDrop, _
                txtMOTforCompare.DragDrop, _
                cmbMOT113.DragDrop, _
                cmbDSP.DragDrop, _
                cmbMapFile.DragDrop

        Dim filename() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Dim addstring As String
        Dim cnt As Integer

        ' Only the first dropped file is used, and only if File.Exists finds it, which excludes
        ' folders. The sender decides the action; txtMOTx1 and its two copies fall through to the
        ' last branch and load the file with OpenR8C.
        If File.Exists(filename(0).ToString) Then
            If (sender Is txtMOT113) OrElse (sender Is cmbMOT113) Then
                'FL-7
                Open113(filename(0).ToString)
            ElseIf (sender Is txtMOTforCompare) Then
                If mot2.OpenBinFile(filename(0).ToString) Then
                    txtMOTforCompare.Text = filename(0).ToString
                End If
            ElseIf (sender Is txtManualCmd) Then
                txtManualCmd.Text = filename(0).ToString
                OpenCsvAndComm(txtManualCmd.Text)
            ElseIf (sender Is txtLCDbmpConvert) Then
                'LCD convert
                If chkBMPtoBINonly.Checked Then
                    Call ConvertBMPtoBin(filename(0).ToString)
                Else
                    Call OpenLCDbmpConvert(filename(0).ToString)
                End If
            ElseIf (sender Is txtFontConvert) Then
                FontConvertProc(filename(0).ToString)
            ElseIf (sender Is txtCQohm) Then
                addstring = ""
                ' This branch converts 18 fixed bitmaps rather than the dropped file. The
                ' two-digit number in each name counts down from 17 to 0 while the frame number
                ' counts up from 1 to 18, and the converted results are joined in that order.
                For cnt = 1 To 18
                    addstring = addstring & OpenBMPandConvertToG7("D:\2020G7G_03\g7ganime_00" & _
                                                                    Format((18 - cnt), "00") & _
                                                                    "_フレーム " & cnt & ".bmp")
                Next
                txtFC.Text = addstring
            ElseIf (sender Is cmbDSP) Then
                'update DSP
                UpdateDSPlist(filename(0).ToString)
            ElseIf (sender Is cmbMapFile) Then
                'map file
                Call UpdateMapFileList(filename(0).ToString)
            Else
                OpenR8C(filename(0).ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the file into r8c and, on success, enables the three flash buttons and shows the full
    ''' path and the bare file name. On failure the buttons are disabled and the fields are cleared,
    ''' except txtMOTx1model, which keeps its previous text.
    ''' </summary>
    Private Function OpenR8C(ByVal strFile As String) As Boolean
        Dim addstring As String
        Dim i As Integer

        If r8c.OpenBinFile(strFile) = True Then
            'R8C
            btnFlashX1.Enabled = True
            btnFlashX1_2.Enabled = True
            btnFlashX1_3.Enabled = True
            txtMOTx1.Text = strFile
            txtMOTx1_2.Text = System.IO.Path.GetFileName(strFile)
            txtMOTx1_3.Text = System.IO.Path.GetFileName(strFile)

            'model
            addstring = ""
            ' Model and version text come from fixed image addresses, &HFFC0-&HFFCF and
            ' &HDEE0-&HDEEF, reading at most 16 bytes each. Reading stops at a zero byte and skips
            ' bytes outside printable ASCII &H20-&H7E; for example, 41 42 0A 43 00 yields ABC.
            For i = &HFFC0 To &HFFCF
                If r8c(i) = 0S Then
                    Exit For
                ElseIf r8c(i) < &H20S Then
                ElseIf r8c(i) > &H7ES Then
                Else
                    addstring = addstring & Chr(r8c(i))
                End If
            Next
            txtMOTx1model.Text = addstring

            'version
            addstring = ""
            For i = &HDEE0 To &HDEEF
                If r8c(i) = 0S Then
                    Exit For
                ElseIf r8c(i) < &H20S Then
                ElseIf r8c(i) > &H7ES Then
                Else
                    addstring = addstring & Chr(r8c(i))
                End If
            Next
            txtMOTx1ver.Text = addstring

            Return True
        Else
            btnFlashX1.Enabled = False
            btnFlashX1_2.Enabled = False
            btnFlashX1_3.Enabled = False
            txtMOTx1.Text = ""
            txtMOTx1_2.Text = ""
            txtMOTx1_3.Text = ""
            txtMOTx1ver.Text = ""
            Return False
        End If
    End Function
End Class
