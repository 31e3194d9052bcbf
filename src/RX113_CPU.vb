''' <summary>
''' Holds the RX113 firmware image in memory over 24-bit addresses, tracks blank and selected
''' flash blocks, and sends the erase, page-program and end commands through Form1.sio.
''' </summary>
Public Class RX113_CPU
    ''' <summary>
    ''' The buffer covers every 24-bit address and is indexed directly by target address; the
    ''' images use &amp;HDF0000 to &amp;HFFFFFF, and a byte never loaded reads &amp;HFF.
    ''' </summary>
    Dim intRom(&HFFFFFF) As Byte
    Dim blBlankBlock(9) As Boolean
    Dim blTargetBlock(9) As Boolean
    ''' <summary>
    ''' Ten block slots, index-aligned. Block 0 is the OS area; the manual presets pick 1 to 5
    ''' (256 KB ROM), 1 to 7 (384 KB) or 1 to 9 (512 KB), always leaving block 0 out.
    ''' </summary>
    Dim arTopAdr() As Long = {&HFF0000, &HFE0000, &HFD8000, &HFD0000, &HFC8000, &HFC0000, &HFB0000, &HFA0000, &HF90000, &HF80000}
    Dim arBtmAdr() As Long = {&HFFFFFF, &HFEFFFF, &HFDFFFF, &HFD7FFF, &HFCFFFF, &HFC7FFF, &HFBFFFF, &HFAFFFF, &HF9FFFF, &HF8FFFF}
    ''' <summary>
    ''' Auto mode only: the top ROM_SIZE KB is the program area, the blocks below it are the font
    ''' area (left out with SKIP_FONT), and block 0 is written only with INCLUDE_OS.
    ''' </summary>
    Public Property ROM_SIZE As Integer = 384
    Public Property SKIP_FONT As Boolean = False
    Public Property INCLUDE_OS As Boolean = False
    '=======================================================
    '                CLASS METHOD 
    '=======================================================
    Public Sub New()
        InitROM()
    End Sub
    '
    Default Public ReadOnly Property ROM(ByVal ix As Long) As Byte
        Get
            Return intRom(ix)
        End Get
    End Property
    '
    Public Property TARGET_BLOCK(ix As Integer) As Boolean
        Get
            Return blTargetBlock(ix)
        End Get
        Set(ByVal Value As Boolean)
            blTargetBlock(ix) = Value
        End Set
    End Property
    '
    '_______________________________________________________
    '                  INIT_ROM
    '_______________________________________________________
    Private Sub InitROM()
        Dim lp As Long
        For lp = 0 To &HFFFFFF
            intRom(lp) = &HFF
        Next
        '   BLANK_FLAG INIT
        For lp = 0 To 9
            blBlankBlock(lp) = True
        Next lp
    End Sub
    '
    '_______________________________________________________
    '                  CHECK BLANK
    '_______________________________________________________
    Private Sub CheckBlank(block As Integer)
        Dim ix As Long
        blBlankBlock(block) = True
        For ix = arTopAdr(block) To arBtmAdr(block)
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
        ' Plain byte sum over the inclusive range with no truncation.
        Dim lngStart As Long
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
        ' Counts the 1 KB pages holding any byte other than &HFF, the pages that will be sent.
        Dim lngStart As Long
        Dim i As Integer
        GetWriteCount = 0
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
        Dim i As Integer

        txt.Text = "Connect"

        ' As for the R8C, erase runs whatever FlashConnect returns.
        If Form1.sio.SioSendData("AL", 100) = "OK" Then
            '   CONNECT TARGET
            FlashConnect()
        End If

        '   AUTO: THE NON-BLANK BLOCKS
        If blAuto Then
            For i = 0 To 9
                blTargetBlock(i) = Not blBlankBlock(i) AndAlso (i <> 0 OrElse INCLUDE_OS)
                If SKIP_FONT AndAlso arTopAdr(i) < &H1000000 - ROM_SIZE * 1024 Then blTargetBlock(i) = False
            Next i
        End If

        '   ERASE FLASH
        txt.Text = "Erase"
        If Not Form1.chkSkipErase.Checked Then
            If Not FlashErase() Then Return False
        End If

        '   PROGRAM FLASH
        pbar.Value = 0
        pbar.Visible = True
        If Not Form1.chkSkipPrg.Checked Then
            If Not FlashProgram(txt, pbar) Then Return False
        End If

        '   DISCONNECT TARGET
        txt.Text = "Disconnect"
        If Not Form1.chkSkipDiscon.Checked Then
            If Not FlashDisconnect() Then Return False
        End If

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
        ' The device confirms flash mode with CT; the binary commands reopen the port.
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
        ' Every binary command is a fixed 1032-byte frame: FF FE, a two-letter code, a payload
        ' padded with FF, and a checksum byte.
        Dim buff(1031) As Byte
        Dim buffRx(3) As Byte
        Dim blResult As Boolean
        ' Erase succeeds only on the reply "BE" CR LF within 3000 ms.
        blResult = False
        '   MAKE ERASE COMMAND
        SetFlashModeEraseCommand(buff)

        '   SEND ERASE COMMAND
        If Form1.sio.SioSendBinData(buff, buffRx, 1032, 4, 3000) Then
            '   RESULT CHECK
            If buffRx(0) = &H42 And buffRx(1) = &H45 And buffRx(2) = &HD And buffRx(3) = &HA Then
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
        ' The progress maximum is the number of non-blank pages of the target blocks plus one
        ' for the end command.
        Dim i As Integer

        pbar.Value = 0
        pbar.Maximum = 0
        For i = 0 To 9
            If blTargetBlock(i) Then pbar.Maximum = pbar.Maximum + GetWriteCount(arTopAdr(i), arBtmAdr(i))
        Next i
        '   end command add
        pbar.Maximum = pbar.Maximum + 1

        ' From the lowest block up, so the OS block goes last.
        For i = 9 To 0 Step -1
            If blTargetBlock(i) Then
                If Not FlashProgramSub(arTopAdr(i), arBtmAdr(i), txt, pbar) Then Return False
            End If
        Next i
        If pbar.Maximum > 1 Then
            pbar.Maximum = pbar.Maximum - 2
        End If
        Return True
    End Function
    '
    '=======================================================
    '       PROGRAM FLASH SUB
    '=======================================================
    Private Function FlashProgramSub(ByVal lngStartAdr As Long, ByVal lngEndAdr As Long, txt As TextBox, ByVal pbar As ProgressBar) As Boolean
        Dim buff(1031) As Byte
        Dim buffRx(3) As Byte
        Dim adr As Long
        Dim blresult As Boolean

        blresult = True

        ' Works in 1 KB steps; all-&HFF pages are not sent and do not move the progress bar.
        For adr = lngStartAdr To lngEndAdr Step 1024
            '   flash write (PG) command make
            If SetFlashWriteCommand(buff, adr) Then
                txt.Text = Hex(adr)
                ' Each page waits up to 1000 ms for "PG" CR LF.
                If Not Form1.sio.SioSendBinData(buff, buffRx, 1032, 4, 1000) OrElse
                    Not (buffRx(0) = &H50 And buffRx(1) = &H47 And buffRx(2) = &HD And buffRx(3) = &HA) Then
                    blresult = False
                    Exit For
                End If
                '   write 1block
                pbar.Value += 2
                pbar.Value -= 1
                System.Threading.Thread.Sleep(20)
            End If
        Next adr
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
        Dim ix As Long
        Dim chksum As Integer
        Dim i As Integer

        buff(0) = &HFF
        buff(1) = &HFE
        buff(2) = &H42
        buff(3) = &H45
        ix = 4
        ' Each selected block adds its bottom address as 3 bytes, high byte first, with bit 0
        ' cleared; for example, &HFEFFFF becomes FE FF FE.
        For i = 0 To 9
            If blTargetBlock(i) Then
                buff(ix) = (arBtmAdr(i) >> 16) And &HFF
                buff(ix + 1) = (arBtmAdr(i) >> 8) And &HFF
                buff(ix + 2) = arBtmAdr(i) And &HFE
                ix = ix + 3
            End If
        Next i
        For ix = ix To 1030
            buff(ix) = &HFF
        Next ix
        ' The checksum is the low byte of the sum of bytes 2 to 1030.
        chksum = 0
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
        Dim chksum As Integer

        buff(0) = &HFF
        buff(1) = &HFE
        buff(2) = &H50
        buff(3) = &H47
        ' The address goes out as 3 bytes, high byte first.
        buff(4) = (adr >> 16) And &HFF
        buff(5) = (adr >> 8) And &HFF
        buff(6) = adr And &HFF
        SetFlashWriteCommand = False

        ' Bytes 7 to 1030 carry 1024 image bytes starting at adr.
        For ix = 7 To 1030
            buff(ix) = intRom(adr)
            If &HFF <> buff(ix) Then
                SetFlashWriteCommand = True
            End If
            adr = adr + 1
        Next ix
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

        InitROM()
        Try
            strBuf = System.IO.File.ReadAllLines(strFile, sjisEnc)

            For lineno = 0 To strBuf.Length - 1
                ret = SetMotData(strBuf(lineno))
                ' Only a line not starting with S (return 1) aborts the load.
                If ret = 1 Then
                    Return False
                End If
            Next lineno
        Catch
            MessageBox.Show(Err.Description, "ERROR")
            Return False
        End Try
        '
        '   BLOCK CHECK
        For i = 0 To 9
            CheckBlank(i)
        Next i
        Return True
    End Function

    Public Function SetMotData(ByVal strLine As String) As Integer
        Dim strClm, strmot As String
        Dim linelen, ixStart, ixEnd, ix, adr As Long
        Dim numRead As Integer
        Dim strBuf As String

        Select Case Mid(strLine, 1, 1)
            Case "S"
            Case Else
                Return 1
        End Select
        ' Only S1, S2 and S3 data records are stored; other records return 3.
        Select Case Val(Mid(strLine, 2, 1))
            Case 1, 2, 3
            Case Else
                Return 3
        End Select
        strBuf = Mid(strLine, 3, 2)
        linelen = Val("&H" & strBuf)
        Select Case Val(Mid(strLine, 2, 1))
            Case 1
                ixStart = 9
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
                ' Only the last six hex digits of an S3 address are kept; for example,
                ' FFF80000 gives &HF80000.
                strmot = Mid(strmot, 3)
        End Select
        adr = Val("&H" & strmot & "&")
        For ix = ixStart To ixEnd Step 2
            strClm = Mid(strLine, ix, 2)
            numRead = Val("&H" & strClm)
            intRom(adr) = numRead
            adr = adr + 1
        Next
        SetMotData = 0
    End Function
    '
    '=======================================================
    '       PROCESS BIN FILE
    '           strFile : S-RECORD FILE NAME
    '           Writes strFile & ".txt" with every line as "line", (a string list for the code)
    '=======================================================
    Public Sub ProcessBinFile(ByVal strFile As String)
        Dim lineno As Long
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim strBuf() As String

        Try
            strBuf = System.IO.File.ReadAllLines(strFile, sjisEnc)
            For lineno = 0 To strBuf.Length - 1
                strBuf(lineno) = """" & strBuf(lineno) & ""","
            Next lineno
            System.IO.File.WriteAllLines(strFile & ".txt", strBuf, sjisEnc)
        Catch
            MessageBox.Show(Err.Description, "ERROR")
        End Try
    End Sub
End Class
