''' <summary>
''' Holds a target ROM image of nine 0x4000-byte units, addressed directly from 0 to 0x23FFF, and
''' programs it into the target's flash over the serial link. OpenBinFile clears the image to 0xFF,
''' loads S1/S2/S3 record lines into it, and recomputes a blank flag per block. FlashMacro runs
''' connect, erase, program and disconnect in that order and stops at the first failed stage. The
''' binary stages share one fixed frame of 1032 bytes: an FF FE marker, two command bytes, a payload
''' through byte 1030, and a one-byte checksum at 1031. TARGET_BLOCK flags choose which block ranges
''' are erased and whether block 0 is programmed; the model text on Form1 chooses which address
''' tables and ranges apply.
''' </summary>
Public Class R8C_CPU
    ''' <summary>
    ''' The image holds nine such units, 0x24000 bytes, so the highest index is 0x23FFF and a record
    ''' address is used as the index as it stands.
    ''' </summary>
    Const ADR_TOP As Long = &H4000
    ''' <summary>
    ''' Becomes True only after every line of a file has parsed; InitROM clears it again.
    ''' </summary>
    Public Property MOT_LOADED As Boolean = False
    Dim strTargetBlock As String
    ''' <summary>
    ''' InitROM fills only from ADR_TOP upward, so bytes below 0x4000 start at zero and are not
    ''' reset when another file is loaded.
    ''' </summary>
    Dim intRom(ADR_TOP * 9 - 1) As Byte
    Dim blBlankBlock(8) As Boolean
    Dim blTargetBlock(8) As Boolean
    Dim blIncludeOS As Boolean
    ''' <summary>
    ''' Parallel tables indexed by block number: entry i of the top table pairs with entry i of the
    ''' bottom table, and an empty entry gives that index no range.
    ''' </summary>
    Dim arTopAdr As Array = New String() {"E000", "", "C000", "4000", "", "10000", "12000", "14000", "1C000"}
    Dim arBtmAdr As Array = New String() {"FFFF", "", "DFFF", "BFFF", "", "11FFF", "13FFF", "1BFFF", "23FFF"}
    ''' <summary>
    ''' With the EMS89 model only indices 0 to 3 have ranges, running downward from F000-FFFF to
    ''' A000-BFFF.
    ''' </summary>
    Dim arTopAdrEMS89 As Array = New String() {"F000", "E000", "C000", "A000", "", "", "", "", ""}
    Dim arBtmAdrEMS89 As Array = New String() {"FFFF", "EFFF", "DFFF", "BFFF", "", "", "", "", ""}
    '=======================================================
    '                CLASS METHOD 
    '=======================================================
    Public Sub New()
        ' Gives a new instance an erased image (0xFF from ADR_TOP upward) with every block marked
        ' blank.
        InitROM()
    End Sub
    '
    Default Public Property ROM(ByVal ix As Long) As Byte
        Get
            ' There is no range check beyond the array's own, so an index above 0x23FFF raises
            ' IndexOutOfRangeException.
            Return intRom(ix)
        End Get
        Set(ByVal Value As Byte)
            intRom(ix) = Value
        End Set
    End Property
    '
    Public Property INCLUDE_OS() As Boolean
        Get
            Return blIncludeOS
        End Get
        Set(ByVal value As Boolean)
            blIncludeOS = value
        End Set
    End Property
    '
    Public Property TARGET_BLOCK(ix As Integer) As Boolean
        Get
            ' Indices 0 to 8 match the address tables. Block 0 also decides how far FlashProgram
            ' writes.
            Return blTargetBlock(ix)
        End Get
        Set(ByVal Value As Boolean)
            blTargetBlock(ix) = Value
        End Set
    End Property
    '
    Private Property BLANK_BLOCK(ix As Integer) As Boolean
        Get
            Return blBlankBlock(ix)
        End Get
        Set(ByVal Value As Boolean)
            blBlankBlock(ix) = Value
        End Set
    End Property
    '
    '_______________________________________________________
    '                  INIT_ROM
    '_______________________________________________________
    Private Sub InitROM()

        Dim lp As Long
        ' 0xFF matches erased flash, which is why CheckBlank, GetWriteCount and
        ' SetFlashWriteCommand all treat 0xFF as nothing to program.
        For lp = ADR_TOP To (ADR_TOP * 9 - 1)
            intRom(lp) = &HFF
        Next
        '   BLANK_FLAG INIT
        For lp = 0 To 8
            blBlankBlock(lp) = True
        Next lp
        MOT_LOADED = False
    End Sub
    '
    '_______________________________________________________
    '                  CHECK BLANK
    '_______________________________________________________
    Private Sub CheckBlank(block As Integer)
        Dim ix As Long
        Dim adrStart, adrEnd As Long

        ' The model text must match exactly, trailing spaces included; any other text selects the
        ' default tables.
        If Form1.txtMOTx1model.Text = "EMS89   " Then
            ' The trailing & asks Val for a Long hex value, so a range such as FFFF keeps its
            ' unsigned value.
            adrStart = Val("&H" & arTopAdrEMS89(block) & "&")
            adrEnd = Val("&H" & arBtmAdrEMS89(block) & "&")
        Else
            adrStart = Val("&H" & arTopAdr(block) & "&")
            adrEnd = Val("&H" & arBtmAdr(block) & "&")
        End If
        ' The flag starts True and drops on the first non-0xFF byte. For example, block 2 with the
        ' default tables scans 0xC000 to 0xDFFF.
        blBlankBlock(block) = True
        For ix = adrStart To adrEnd
            If intRom(ix) <> &HFF Then
                blBlankBlock(block) = False
                Exit For
            End If
        Next ix
    End Sub
    '
    '_______________________________________________________
    '                  GET SUMCHECK START TO END
    '_______________________________________________________
    Function GetCS(ByVal adrStart As Long, ByVal adrEnd As Long) As Long
        Dim lngStart As Long
        ' Plain sum of the bytes with no masking. For example, bytes 01, 02 and FF give 0x102.
        GetCS = 0
        For lngStart = adrStart To adrEnd
            GetCS = GetCS + intRom(lngStart)
        Next
    End Function
    '
    '_______________________________________________________
    '                  GET WRITE_DATA COUNT ADR_START TO END
    '_______________________________________________________
    Private Function GetWriteCount(ByVal adrStart As Long, ByVal adrEnd As Long) As Long
        Dim lngStart As Long
        Dim i As Integer
        GetWriteCount = 0
        ' Counts the 1024-byte chunks that hold at least one non-0xFF byte, which are the chunks
        ' FlashProgramSub actually sends. For example, 0x4000 to 0xDFFF examines 40 chunks.
        For lngStart = adrStart To adrEnd Step 1024
            For i = 0 To 1023
                If intRom(lngStart + i) <> &HFF Then
                    GetWriteCount = GetWriteCount + 1
                    Exit For
                End If
            Next i
        Next
    End Function
    '
    '=======================================================
    '       FLASH MACRO METHOD
    '=======================================================
    Public Function FlashMacro(ByVal blAuto As Boolean, txt As TextBox, pbar As ProgressBar) As Boolean

        ' The status box is updated before each stage, and FlashProgramSub overwrites it with the
        ' current address.
        txt.Text = "Connect"

        ' FlashConnect runs only when the text probe is answered OK. Its Boolean result is not
        ' examined, so the erase reply decides whether the session goes on.
        If Form1.sio.SioSendData("AL", 100) = "OK" Then
            '   CONNECT TARGET
            FlashConnect()
        End If

        '   ERASE FLASH
        txt.Text = "Erase"
        ' Each stage returns False at once, and the later stages do not run.
        If Not FlashErase() Then Return False

        '   PROGRAM FLASH
        pbar.Value = 0
        pbar.Visible = True
        If Not FlashProgram(txt, pbar) Then Return False

        '   DISCONNECT TARGET
        txt.Text = "Disconnect"
        If Not FlashDisconnect() Then Return False

        '   SUCCEED
        Return True

    End Function
    '
    '=======================================================
    '       CONNECT FLASH MODE
    '=======================================================
    Private Function FlashConnect() As Boolean
        Dim strRx As String
        FlashConnect = False
        ' SioSendData strips CR/LF from the reply, so a bare CT is compared. The port is closed
        ' whatever the reply, and each later binary command reopens it.
        strRx = Form1.sio.SioSendData("AL~FLASH", 500)

        If strRx = "CT" Then
            FlashConnect = True
        End If
        Form1.sio.SioClose()
    End Function
    '
    '=======================================================
    '       FLASH ERASE
    '=======================================================
    Private Function FlashErase() As Boolean
        ' Frame layout is shared by all three binary commands: bytes 0-1 are the marker, 2-3 the
        ' command, 4-1030 the payload padded with 0xFF, and 1031 the checksum.
        Dim buff(1031) As Byte
        Dim buffRx(3) As Byte
        Dim blResult As Boolean
        blResult = False
        '   MAKE ERASE COMMAND
        SetFlashModeEraseCommand(buff)

        '   SEND ERASE COMMAND
        If Form1.sio.SioSendBinData(buff, buffRx, 1032, 4, 3000) Then
            '   RESULT CHECK
            If buffRx(0) = &H42 And buffRx(1) = &H45 And buffRx(2) = &HD And buffRx(3) = &HA Then
                ' Success requires all four reply bytes to match. A failed send or any other reply
                ' leaves the result False, but the port is still closed.
                blResult = True
            End If
        End If
        '   PORT CLOSE
        Form1.sio.SioClose()
        Return blResult
    End Function
    '
    '=======================================================
    '       PROGRAM FLASH
    '=======================================================
    Private Function FlashProgram(ByVal txt As TextBox, ByVal pbar As ProgressBar) As Boolean
        Dim bl As Boolean = True

        '   send os
        pbar.Value = 0
        ' The maximum becomes the number of non-blank chunks to send plus one.
        pbar.Maximum = 0

        ' For EMS89, targeting block 0 writes 0xA000 to 0xFFFF in 24 chunks. Otherwise writing
        ' stops at 0xEFFF, leaving F000-FFFF, the model's block 0 range, unwritten.
        If Form1.txtMOTx1model.Text = "EMS89   " Then
            If blTargetBlock(0) Then
                pbar.Maximum = pbar.Maximum + GetWriteCount(&HA000, &HFFFF)
                '   end command add
                pbar.Maximum = pbar.Maximum + 1
                bl = FlashProgramSub(&HA000, &HFFFF, txt, pbar)
            Else
                pbar.Maximum = pbar.Maximum + GetWriteCount(&HA000, &HEFFF)
                '   end command add
                pbar.Maximum = pbar.Maximum + 1
                bl = FlashProgramSub(&HA000, &HEFFF, txt, pbar)
            End If
        Else
            ' For the default model, targeting block 0 writes 0x4000 to 0x23FFF in one pass.
            ' Otherwise 0xE000 to 0xFFFF, block 0's range, is skipped by splitting the run in two.
            If blTargetBlock(0) Then
                pbar.Maximum = pbar.Maximum + GetWriteCount(&H4000, &H23FFF)
                '   end command add
                pbar.Maximum = pbar.Maximum + 1
                bl = FlashProgramSub(&H4000, &H23FFF, txt, pbar)
            Else
                pbar.Maximum = pbar.Maximum + GetWriteCount(&H4000, &HDFFF)
                pbar.Maximum = pbar.Maximum + GetWriteCount(&H10000, &H23FFF)
                '   end command add
                pbar.Maximum = pbar.Maximum + 1
                ' The upper range is sent only after the lower one succeeds.
                bl = FlashProgramSub(&H4000, &HDFFF, txt, pbar)
                If bl Then
                    bl = FlashProgramSub(&H10000, &H23FFF, txt, pbar)
                End If
            End If
        End If
        If Not bl Then Return False
        If pbar.Maximum > 1 Then
            pbar.Maximum = pbar.Maximum - 2
        End If
        Return bl
    End Function
    '
    '=======================================================
    '       PROGRAM FLASH SUB
    '=======================================================
    Private Function FlashProgramSub(ByVal lngStartAdr As Long, ByVal lngEndAdr As Long, txt As TextBox, ByVal pbar As ProgressBar) As Boolean
        ' The same buffer is reused for every chunk, and SetFlashWriteCommand rewrites bytes 0 to
        ' 1030 each time.
        Dim buff(1031) As Byte
        Dim buffRx(3) As Byte
        Dim adr As Long
        Dim reTry As Integer
        Dim blresult As Boolean


        blresult = True

        ' Each step matches the 1024-byte payload at bytes 7 to 1030. For example, 0x4000 is
        ' followed by 0x4400.
        For adr = lngStartAdr To lngEndAdr Step 1024
            '   flash write (PG) command make
            reTry = 0
            ' All-0xFF chunks are skipped without sending, so erased flash is left alone and the
            ' progress bar does not move for them.
            If SetFlashWriteCommand(buff, adr) Then
                txt.Text = Hex(adr)
                '   command send to flash macro
                While True
                    If Form1.sio.SioSendBinData(buff, buffRx, 1032, 4, 1000) Then
                        ' result check
                        If buffRx(0) = &H50 And buffRx(1) = &H47 And buffRx(2) = &HD And buffRx(3) = &HA Then
                            Exit While
                        End If
                        '   RETRY
                        reTry = reTry + 1
                        ' reTry is reset for each chunk, so this test is met on the first
                        ' mismatched reply and the run ends as a failure.
                        If reTry > 0 Then
                            blresult = False
                            Exit For
                        End If
                    Else
                        ' Reached only when the port cannot be opened; the run stops and
                        ' reports failure.
                        blresult = False
                        Exit For
                    End If
                End While
                '   write 1block
                pbar.Value += 2
                pbar.Value -= 1
                System.Threading.Thread.Sleep(20)
            End If
        Next adr
        ' Reached after the last chunk and after either Exit For, so the port is closed on success
        ' and on failure alike.
        Form1.sio.SioClose()
        Return blresult
    End Function
    '
    '=======================================================
    '       FLASH DISCONNECT
    '=======================================================
    Private Function FlashDisconnect() As Boolean
        Dim buff(1031) As Byte
        Dim buffRx(3) As Byte
        Dim blResult As Boolean
        blResult = False
        '   MAKE END COMMAND
        SetFlashModeEndCommand(buff)

        '   SEND END COMMAND
        If Form1.sio.SioSendBinData(buff, buffRx, 1032, 4, 1000) Then
            '   RESULT CHECK
            If buffRx(0) = &H45 And buffRx(1) = &H44 And buffRx(2) = &HD And buffRx(3) = &HA Then
                blResult = True
            End If
        End If
        '   PORT CLOSE
        Form1.sio.SioClose()
        Return blResult
    End Function

    '
    '_______________________________________________________
    '_______________________________________________________
    Private Sub SetFlashModeEraseCommand(ByRef buff As Byte())
        Dim ix, ab As Long
        Dim chksum As Integer
        Dim i, intBtmAdr As Integer
        Dim ret As String

        ' All frames begin FF FE, and the checksum leaves these two bytes out.
        buff(0) = &HFF
        buff(1) = &HFE
        buff(2) = &H42
        buff(3) = &H45
        ix = 4
        ' Each targeted block that has a bottom address adds three big-endian bytes with the
        ' lowest bit cleared, in block-index order. For example, DFFF becomes 00 DF FE. Nine
        ' blocks would use 27 bytes.
        For i = 0 To 8
            If blTargetBlock(i) Then
                If Form1.txtMOTx1model.Text = "EMS89   " Then
                    ret = arBtmAdrEMS89(i)
                Else
                    ret = arBtmAdr(i)
                End If
                If ret <> "" Then
                    intBtmAdr = Val("&H" + ret + "&")
                    buff(ix) = (intBtmAdr >> 16) And &HFF
                    buff(ix + 1) = (intBtmAdr >> 8) And &HFF
                    buff(ix + 2) = intBtmAdr And &HFE
                    ix = ix + 3
                End If
            End If
        Next i
        ' Padding starts where the last address ended, so unused payload bytes are 0xFF.
        For ix = ix To 1030
            buff(ix) = &HFF
        Next ix
        chksum = 0
        ' Sums bytes 2 to 1030 and keeps only the low byte.
        For ix = 2 To 1030
            chksum = chksum + buff(ix)
        Next
        buff(1031) = chksum And &HFF
    End Sub
    '
    '=======================================================
    '       SET FLASH WRITE (PG) COMMAND 
    '           buff : SERIAL TX DATA (1032byte : FIXED)
    '           adr : WRITE START ADDRESS
    '           RETURN : TRUE = WRITE DATA, FALSE = NOT NEED WRITE IT IS "FFFFFFF....."
    '=======================================================
    Private Function SetFlashWriteCommand(ByRef buff As Byte(), ByVal adr As Long) As Boolean
        Dim ix As Integer
        Dim ab As Integer
        Dim chksum As Integer
        Dim strAdr As String

        buff(0) = &HFF
        buff(1) = &HFE
        buff(2) = &H50
        buff(3) = &H47
        ix = 4
        ' The address is padded to six hex digits and split into three big-endian bytes. For
        ' example, 0x10400 becomes 01 04 00.
        strAdr = Hex(adr)
        Do While Len(strAdr) < 6
            strAdr = "0" & strAdr
        Loop
        buff(4) = Val("&H" & Mid(strAdr, 1, 2) & "&")
        buff(5) = Val("&H" & Mid(strAdr, 3, 2) & "&")
        buff(6) = Val("&H" & Mid(strAdr, 5, 2) & "&")
        SetFlashWriteCommand = False

        ' Copies 1024 image bytes from adr onward, and the result turns True on any non-0xFF byte.
        ' adr is ByVal, so the caller's loop variable is unaffected.
        For ix = 7 To 1030
            buff(ix) = intRom(adr)
            If &HFF <> buff(ix) Then
                SetFlashWriteCommand = True
            End If
            adr = adr + 1
        Next ix
        ' When the chunk is blank, the checksum byte keeps its previous value, but the frame is
        ' not sent.
        If SetFlashWriteCommand Then
            '   SUM CHECK
            chksum = 0
            For ix = 2 To 1030
                chksum = chksum + buff(ix)
            Next
            buff(1031) = chksum And &HFF
        End If
    End Function
    '
    '_______________________________________________________
    '_______________________________________________________
    Private Sub SetFlashModeEndCommand(ByRef buff As Byte())
        Dim ix, sumCheck As Integer
        sumCheck = 0
        buff(0) = &HFF
        buff(1) = &HFE
        buff(2) = &H45
        buff(3) = &H44
        For ix = 4 To 1030
            buff(ix) = &HFF
        Next ix
        ' Worked value: 0x45 + 0x44 + 1027 × 0xFF = 262022, whose low byte 0x86 is always this
        ' frame's checksum.
        For ix = 2 To 1030
            sumCheck = sumCheck + buff(ix)
        Next
        buff(1031) = sumCheck And &HFF
    End Sub
    '
    '=======================================================
    '       OPEN BIN ROM FILE
    '           strFile : FILE NAME 
    '           RETURN : FALSE = FAIL, TRUE = OK
    '=======================================================
    Public Function OpenBinFile(ByVal strFile As String) As Boolean
        Dim lineno, ret As Long
        Dim i As Integer
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim strBuf() As String

        ' Clears the image and blank flags first, so a failed load never leaves MOT_LOADED True.
        InitROM()
        Try
            ' Lines are decoded as Shift-JIS. Read errors, and any exception from SetMotData such
            ' as an out-of-range address, end in a message box and False.
            strBuf = System.IO.File.ReadAllLines(strFile, sjisEnc)

            For lineno = 0 To strBuf.Length - 1
                ret = SetMotData(strBuf(lineno))
                ' Only a line not starting with S aborts the load. Other record types such as S0
                ' or S9 return 3 and are skipped.
                If ret = 1 Then
                    Return False
                End If
            Next lineno
        Catch
            MessageBox.Show(Err.Description, "ERROR")
            Return False
        End Try
        ' Set before the blank check, which then recomputes all nine flags from the loaded image.
        MOT_LOADED = True
        '
        '   BLOCK CHECK
        For i = 0 To 8
            CheckBlank(i)
        Next i
        Return True
    End Function

    ''' <summary>
    ''' Writes one S1, S2 or S3 record's data bytes into the image. It returns 1 when the line lacks
    ''' a leading S, 3 for record types it does not load, and 0 otherwise.
    ''' </summary>
    Private Function SetMotData(ByVal strLine As String) As Integer
        Dim strClm, strmot As String
        Dim linelen, ixStart, ixEnd, ix, adr As Long
        Dim numRead As Integer
        Dim strBuf As String

        Select Case Mid(strLine, 1, 1)
            Case "S"
            Case Else
                Return 1
        End Select
        Select Case Val(Mid(strLine, 2, 1))
            Case 1, 2, 3
            Case Else
                Return 3
        End Select
        strBuf = Mid(strLine, 3, 2)
        ' The count byte covers the address, the data and the trailing checksum byte, which is not
        ' verified.
        linelen = Val("&H" & strBuf)
        Select Case Val(Mid(strLine, 2, 1))
            Case 1
                ixStart = 9
                ' For S1 there are count minus 3 data bytes. For example, count 0x13 gives 16
                ' bytes at characters 9 to 39, and ixEnd is 40.
                ixEnd = (linelen - 3) * 2 + 9 - 1
                strmot = Mid(strLine, 5, 4)
            Case 2
                ixStart = 11
                ixEnd = (linelen - 4) * 2 + 11 - 1
                strmot = Mid(strLine, 5, 6)
            Case 3
                ixStart = 13
                ixEnd = (linelen - 5) * 2 + 13 - 1
                strmot = Mid(strLine, 5, 8)
                ' Drops the first three of the eight address digits. For example, 00012000 becomes
                ' 12000.
                strmot = Mid(strmot, 4)
        End Select
        adr = Val("&H" & strmot & "&")
        For ix = ixStart To ixEnd Step 2
            strClm = Mid(strLine, ix, 2)
            numRead = Val("&H" & strClm)
            ' Two hex digits always give 0 to 255, so the value fits a Byte.
            intRom(adr) = numRead
            adr = adr + 1
        Next
        SetMotData = 0
    End Function
End Class
