' Turns hex font tables and BMP images into new text or C header files, sends a 240 × 320 BMP to
' the board through sio, and keeps the DSP, map and RX113 program combo boxes as most-recent-first
' history lists. Both BMP routines read the whole file, check the BM signature and the stored file
' size, then take bit depth, width, height and pixel offset from little-endian header fields. They
' return True when they stop on a rejected file and False once they reach the end. Each list
' routine holds its ...Updating field at 1 while its combo box is cleared, refilled and
' reselected.
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regex pattern tested against Environment.MachineName in Open113sub; a match skips the prompt
    ''' to drop a file that failed to open from the history.
    ''' </summary>
    Public MY_PC As String
    ''' <summary>
    ''' A value of 1 has the same effect in Open113sub as a MY_PC match.
    ''' </summary>
    Public intAsIf_MY_PC As Integer

    ''' <summary>
    ''' RX113_CPU that Open113 passes to Open113sub.
    ''' </summary>
    Private cpu As RX113_CPU
    ''' <summary>
    ''' Each of these three fields is 1 only while its combo box is being cleared, refilled and
    ''' given SelectedIndex 0 by the matching routine below, and 0 otherwise.
    ''' </summary>
    Private cmbMOT113listUpdating As Integer
    Private cmbDSPlistUpdating As Integer
    Private cmbMapFileListUpdating As Integer

    ''' <summary>
    ''' Bytes in the state record of one sound.
    ''' </summary>
    Private Const SOUND_STATE_BIT As Integer = 24

    ''' <summary>
    ''' Reads a Shift-JIS font table in which each line holds 16 hex bytes and every two lines form
    ''' one 16 × 16 glyph. It rotates each glyph and writes it as 32 bytes per line to a file whose
    ''' name has _new.txt in place of .txt. Any exception is swallowed, leaving what was already
    ''' written, and the result is always 0.
    ''' </summary>
    Private Function FontConvertProc(ByVal strFileName As String) As Integer
        Dim i As Integer
        Dim j As Integer
        Dim ar As Integer
        Dim sjis As Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        Dim strNewFileName As String = Regex.Replace(strFileName, "\.txt", "_new.txt")

        ' The output is created empty first so that the loop below can append one line per glyph;
        ' an existing file of that name is overwritten.
        File.WriteAllText(strNewFileName, "", sjis)
        Try
            Dim strBuff As String
            Dim strBuff2 As String
            Dim lngBuff As Long
            Dim OrigChar() As String
            OrigChar = File.ReadAllLines(strFileName, sjis)
            Dim lcd_si(0 To OrigChar.Length - 1) As String
            'マスク
            'bit探査順8行×16列、文字の順8列×16行
            For i = 0 To OrigChar.Length - 1
                '見栄えのためこねこねしたのを消す
                OrigChar(i) = Regex.Replace(OrigChar(i), "0x", "")
                OrigChar(i) = Regex.Replace(OrigChar(i), ",", "")
                strBuff = ""
                ' Takes the two-digit hex pairs at 1-based positions 1, 3, ..., 31 and expands
                ' each to 8 binary digits, so a line becomes a 128-character bit string; for
                ' example, the pair 12 becomes 00010010.
                For j = 1 To 31 Step 2
                    lngBuff = Val("&H" & Mid(OrigChar(i), j, 2))
                    strBuff2 = Convert.ToString(lngBuff, 2)
                    strBuff2 = strBuff2.PadLeft(8, "0"c)
                    strBuff = strBuff & strBuff2
                Next j
                OrigChar(i) = strBuff
            Next i

            'ビットパターンにするだけ
            '回転 1文字16bit*2で16行×16列 8bit×32 シフト順に数値化
            For i = 0 To OrigChar.Length / 2 - 1
                ' Two consecutive 128-bit lines join into 256 bits, read as 16 rows of 16 bits.
                strBuff2 = OrigChar(i * 2) & OrigChar(i * 2 + 1)
                lcd_si(i) = ""
                ' Reads the glyph column by column, from the rightmost column (j = 15) to the
                ' leftmost, taking rows top to bottom at position j + ar + 1. Each output byte
                ' therefore holds 8 vertically stacked pixels of one column, and each column
                ' yields 2 bytes.
                For j = 15 To 0 Step -1
                    For ar = 0 To 240 Step 16
                        lcd_si(i) = lcd_si(i) & Mid(strBuff2, j + ar + 1, 1)
                    Next ar
                Next j
                strBuff = ""
                ' Packs the 256 rotated bits into 32 bytes written as 0xNN in lowercase hex padded
                ' to two digits; the finished line is appended with CRLF.
                For j = 1 To 256 Step 8
                    lngBuff = Convert.ToInt16(Mid(lcd_si(i), j, 8), 2)
                    strBuff2 = Convert.ToString(lngBuff, 16)
                    strBuff2 = strBuff2.PadLeft(2, "0"c)
                    strBuff = strBuff & "0x" & strBuff2 & ","
                Next j
                lcd_si(i) = strBuff
                File.AppendAllText(strNewFileName, lcd_si(i) & vbCrLf, sjis)
            Next i


        Catch
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Accepts only a 240-wide by 320-high BMP with 8 or 24 bits per pixel. It reorders the rows
    ''' top-down into a padded buffer, sends that buffer to the board through sio, and writes it as
    ''' a C header beside the input. Returns True for a rejected file and False otherwise, including
    ''' when the board does not answer OK or the header write fails.
    ''' </summary>
    Private Function OpenLCDbmpConvert(ByVal strFileName As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim x As Integer
        Dim strBuff As String
        Dim strBuff2 As String
        Dim sjis As Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        'ビットマップデータの先頭部分、ビットマップデータのサイズ、色数指定、テストできず
        Dim lngOffsetBin As Integer
        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngBuff As Integer
        Dim bmp_h As String
        Dim bmpFileName As String

        ' The whole file goes into re in chunks of at most 1024 bytes; nStart advances by what
        ' each Read actually returned.
        Dim fs As FileStream = New FileStream(strFileName, FileMode.Open, FileAccess.Read)

        Dim intSize As Integer = fs.Length
        Dim re(intSize - 1) As Byte

        'バイト数を記録
        Dim readSize As Integer
        Dim nLen = intSize
        Dim nStart = 0

        'ファイルサイズ分と残り容量を逐次計算する
        Do While nLen > 0
            '1回の読み込みサイズを1024バイトにする
            readSize = fs.Read(re, nStart, Math.Min(1024, nLen))
            nStart += readSize
            nLen -= readSize
        Loop
        fs.Close()

        'ファイルヘッダー
        If Not re(0) = &H42 OrElse Not re(1) = &H4D Then
            MsgBox("Bitmap fileじゃない")
            Return True
        End If
        'データサイズ
        lngBuff = 0
        ' Little-endian 32-bit file-size field at bytes 2 to 5. For
        ' example, 36 84 03 00 gives &H38436 = 230454, the size of a 240 × 320 24-bit file.
        lngBuff = re(5)
        lngBuff = lngBuff * 256 + re(4)
        lngBuff = lngBuff * 256 + re(3)
        lngBuff = lngBuff * 256 + re(2)
        If Not intSize = lngBuff Then
            MsgBox("ファイルサイズの情報がおかしい")
            Return True
        End If
        Dim intBitCount As Integer
        ' Bits per pixel is the little-endian 16-bit field at bytes 28 and 29; only 8 and 24 get
        ' past this check.
        If re(28) = 1 And re(29) = 0 Then
            MsgBox("256色(8bit)じゃなくてモノクロだ")
            Return True
        ElseIf re(28) = 4 And re(29) = 0 Then
            MsgBox("256色(8bit)じゃなくて16色(4bit)だ")
            Return True
        ElseIf re(28) = 24 And re(29) = 0 Then
            intBitCount = 24
        ElseIf re(28) = 8 And re(29) = 0 Then
            intBitCount = 8
        Else
            MsgBox("256色(8bit)じゃない")
            Return True
        End If
        '色ビットマップデータのヘッダー始まりと横縦大きさ
        lngHeight = re(25)
        lngHeight = lngHeight * 256 + re(24)
        lngHeight = lngHeight * 256 + re(23)
        lngHeight = lngHeight * 256 + re(22)
        ' Width is built from little-endian bytes 18 to 21, in the same way as height from bytes
        ' 22 to 25 just above. A positive height means the file stores rows bottom-up, which the
        ' copy loops below reverse.
        lngWidth = re(21)
        lngWidth = lngWidth * 256 + re(20)
        lngWidth = lngWidth * 256 + re(19)
        lngWidth = lngWidth * 256 + re(18)
        ' lngOffsetBin is the row length of the output buffer: the row's bytes rounded up to a
        ' multiple of 64, with 24-bit pixels widened to 4 bytes. For width 240, the 8-bit case
        ' gives 303, floored /64 to 4, times 64 = 256; the 24-bit case gives 1023 → 15 → 960.
        If intBitCount = 8 Then
            lngOffsetBin = lngWidth + 63
            lngOffsetBin = Math.Floor(lngOffsetBin / 64)
            lngOffsetBin = lngOffsetBin * 64
        Else
            lngOffsetBin = lngWidth * 4 + 63
            lngOffsetBin = Math.Floor(lngOffsetBin / 64)
            lngOffsetBin = lngOffsetBin * 64
        End If

        ' Dimensions are shown before the 320 × 240 check, so a rejected file still reports its
        ' size.
        txtLCDbmpConvert.Text = "縦 " & lngHeight & "、横 " & lngWidth & " (" & lngOffsetBin & ")"
        If Not lngHeight = 320 Or Not lngWidth = 240 Then
            MsgBox("320*240じゃない")
            Return True
        End If
        Dim lcdimage(0 To lngHeight - 1, 0 To lngOffsetBin - 1) As Byte
        Dim LCDDATA(0 To lngHeight * lngOffsetBin - 1) As Byte
        Dim BC_DATA(0 To 1023) As Byte
        'ルックアップテーブル
        Dim offset As Integer = re(13)
        ' Together with the line above, builds the pixel-data offset from little-endian bytes 10
        ' to 13; for 8-bit files the palette lies between the 54 header bytes and this offset.
        offset = offset * 256 + re(12)
        offset = offset * 256 + re(11)
        offset = offset * 256 + re(10)

        ' For 8-bit images the palette is written as arTestLUT, with a space after every 4 bytes
        ' (one entry) and a line break after every 32 bytes. It is also copied into BC_DATA, which
        ' holds 1024 bytes, that is, 256 four-byte entries.
        If intBitCount = 8 Then
            bmp_h = "const unsigned char arTestLUT[] = {" & vbCrLf
            For j = 54 To offset - 1
                If re(j) < &H10 Then
                    bmp_h = bmp_h & "0x0" & Hex(re(j)) & ","
                Else
                    bmp_h = bmp_h & "0x" & Hex(re(j)) & ","
                End If
                BC_DATA(j - 54) = re(j)
                If (j - 54) Mod 32 = 31 Then
                    bmp_h = bmp_h & vbCrLf
                ElseIf (j - 54) Mod 4 = 3 Then
                    bmp_h = bmp_h & " "
                End If
            Next j
            ' After the loop, j equals offset, so j - 54 is the palette length; a full 1024-byte
            ' palette adds no extra line break here.
            If (j - 54) Mod 16 <> 0 Then
                bmp_h = bmp_h & vbCrLf
            End If
            bmp_h = bmp_h & "};" & vbCrLf & vbCrLf
        Else
            bmp_h = ""
        End If
        If intBitCount = 8 Then
            ' Rows are taken from the file last to first, so the bottom-up BMP order becomes
            ' top-down in lcdimage and LCDDATA. No row padding is skipped, which holds here
            ' because rows of 240 and 720 bytes are both multiples of 4.
            For i = lngHeight - 1 To 0 Step -1
                For j = 0 To lngWidth - 1
                    lcdimage(i, j) = re(offset)
                    ' For a 240-wide image lngOffsetBin is 256, so i * 256 matches
                    ' lcdimage's row length. The 24-bit path uses 960 for the same reason.
                    LCDDATA(i * 256 + j) = re(offset)
                    offset = offset + 1
                Next j
                For j = lngWidth To lngOffsetBin - 1
                    lcdimage(i, j) = 0
                    LCDDATA(i * 256 + j) = 0
                Next j
            Next i
        Else
            ' Each 24-bit pixel's three file bytes, in BMP blue, green, red order, go into a
            ' 4-byte slot whose last byte is 0. With 240 pixels the slots fill all 960 bytes, so
            ' the zero-fill loop copies nothing.
            For i = lngHeight - 1 To 0 Step -1
                For j = 0 To lngWidth - 1
                    lcdimage(i, j * 4 + 0) = re(offset)
                    LCDDATA((i * 960) + j * 4 + 0) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 1) = re(offset)
                    LCDDATA((i * 960) + j * 4 + 1) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 2) = re(offset)
                    LCDDATA((i * 960) + j * 4 + 2) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 3) = 0
                    LCDDATA((i * 960) + j * 4 + 3) = 0
                Next j
                For j = lngWidth * 4 To lngOffsetBin - 1
                    lcdimage(i, j) = 0
                    LCDDATA((i * 960) + j) = 0
                Next j
            Next i
        End If
        If lngHeight = 320 And lngWidth = 240 Then
            If intBitCount = 8 Then
                ' The board must answer the text command with OK before any binary goes out. The
                ' data is then cut into 32-byte blocks in TxBuff, and each block is sent once its
                ' last byte (i Mod 32 = 31) is filled. The 1024-byte palette goes as 32 blocks,
                ' then 320 × 256 = 81920 pixel bytes as 2560 blocks.
                If sio.SioSendData("AL~LCDIMAGE8", 100) = "OK" Then
                    sio.SioClose()
                    For i = 0 To 1023 Step 1
                        TxBuff(i Mod 32) = BC_DATA(i)
                        If i Mod 32 = 31 Then
                            sio.SioSendBinData(TxBuff, RxBuff, 32, 0, 1000)
                        End If
                    Next i
                    For i = 0 To 320 * 256 - 1 Step 1
                        TxBuff(i Mod 32) = LCDDATA(i)
                        If i Mod 32 = 31 Then
                            sio.SioSendBinData(TxBuff, RxBuff, 32, 0, 1000)
                        End If
                    Next i
                    sio.SioClose()
                End If
            Else
                ' The 24-bit image is 960 × 320 = 307200 bytes, sent as 9600 blocks; both totals
                ' are multiples of 32, so no partial block is left over.
                If sio.SioSendData("AL~LCDIMAGE24", 100) = "OK" Then
                    sio.SioClose()
                    For i = 0 To 960 * 320 - 1 Step 1
                        TxBuff(i Mod 32) = LCDDATA(i)
                        If i Mod 32 = 31 Then
                            sio.SioSendBinData(TxBuff, RxBuff, 32, 0, 1000)
                        End If
                    Next i
                    sio.SioClose()
                End If
            End If
        End If
        Try
            ' The header takes the input name with a trailing .bmp replaced by .h, and is emptied
            ' before anything is appended.
            bmpFileName = Regex.Replace(strFileName, "\.bmp$", ".h")

            File.WriteAllText(bmpFileName, "", sjis)
            If intBitCount = 8 Then

                File.AppendAllText(bmpFileName, bmp_h, sjis)
            End If
            ' The pixel array goes into section CpicFrame. Every byte of each padded row, padding
            ' included, is written on its own line as uppercase 0xNN, with a leading 0 below &H10.
            strBuff = "#pragma" & vbTab & "SECTION" & vbTab & "C CpicFrame" & vbCrLf & "const unsigned char arTestPicture2[] = {" & vbCrLf
            File.AppendAllText(bmpFileName, strBuff, sjis)

            i = 0
            For x = 0 To lngHeight - 1
                strBuff = ""
                strBuff2 = ""
                For j = 0 To lngOffsetBin - 1
                    If lcdimage(x, j) < &H10 Then
                        strBuff = strBuff & "0x0" & Hex(lcdimage(x, j)) & "," & vbCrLf
                    Else
                        strBuff = strBuff & "0x" & Hex(lcdimage(x, j)) & "," & vbCrLf
                    End If
                Next j
                File.AppendAllText(bmpFileName, strBuff, sjis)
            Next x

            strBuff = "};" & vbCrLf & "#pragma" & vbTab & "SECTION" & vbCrLf & vbCrLf
            File.AppendAllText(bmpFileName, strBuff, sjis)
        Catch
            MsgBox(Err.Description)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads an 8- or 24-bit BMP of any size into a top-down padded buffer. It then writes, to a
    ''' file named like the input with .h for .bmp, one text line per image row, in which each byte
    ''' becomes 1 for 255, 0 for 0 and 2 for any other value. Returns True for a rejected file and
    ''' False otherwise.
    ''' </summary>
    Private Function ConvertBMPtoBin(ByVal strFileName As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim x As Integer
        Dim strBuff As String
        Dim sjis As Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        'ビットマップデータの先頭部分、ビットマップデータのサイズ、色数指定、テストできず
        Dim lngOffsetBin As Integer
        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngBuff As Integer
        Dim bmpFileName As String

        Dim fs As FileStream = New FileStream(strFileName, FileMode.Open, FileAccess.Read)

        Dim intSize As Integer = fs.Length
        Dim re(intSize - 1) As Byte

        'バイト数を記録
        Dim readSize As Integer
        Dim nLen = intSize
        Dim nStart = 0

        'ファイルサイズ分と残り容量を逐次計算する
        Do While nLen > 0
            '1回の読み込みサイズを1024バイトにする
            readSize = fs.Read(re, nStart, Math.Min(1024, nLen))
            nStart += readSize
            nLen -= readSize
        Loop
        fs.Close()

        'ファイルヘッダー
        If Not re(0) = &H42 OrElse Not re(1) = &H4D Then
            MsgBox("Bitmap fileじゃない")
            Return True
        End If
        'データサイズ
        lngBuff = 0
        lngBuff = re(5)
        lngBuff = lngBuff * 256 + re(4)
        lngBuff = lngBuff * 256 + re(3)
        lngBuff = lngBuff * 256 + re(2)
        If Not intSize = lngBuff Then
            MsgBox("ファイルサイズの情報がおかしい")
            Return True
        End If
        Dim intBitCount As Integer
        ' Depths 1 and 4 are assigned here but still reach the Else of the next If, so only 8 and
        ' 24 get past this block.
        If re(28) = 1 And re(29) = 0 Then
            intBitCount = 1
        End If
        If re(28) = 4 And re(29) = 0 Then
            intBitCount = 4
        End If
        If re(28) = 24 And re(29) = 0 Then
            intBitCount = 24
        ElseIf re(28) = 8 And re(29) = 0 Then
            intBitCount = 8
        Else
            MsgBox("1,4,8,24以外の色ビット数")
            Return True
        End If
        '色ビットマップデータのヘッダー始まりと横縦大きさ
        lngHeight = re(25)
        lngHeight = lngHeight * 256 + re(24)
        lngHeight = lngHeight * 256 + re(23)
        lngHeight = lngHeight * 256 + re(22)
        lngWidth = re(21)
        lngWidth = lngWidth * 256 + re(20)
        lngWidth = lngWidth * 256 + re(19)
        lngWidth = lngWidth * 256 + re(18)
        ' Same row-length rule as in OpenLCDbmpConvert; for width 100 the 8-bit stride is 163 → 2
        ' → 128, and the 24-bit stride is 463 → 7 → 448.
        If intBitCount = 8 Then
            lngOffsetBin = lngWidth + 63
            lngOffsetBin = Math.Floor(lngOffsetBin / 64)
            lngOffsetBin = lngOffsetBin * 64
        Else
            lngOffsetBin = lngWidth * 4 + 63
            lngOffsetBin = Math.Floor(lngOffsetBin / 64)
            lngOffsetBin = lngOffsetBin * 64
        End If

        txtLCDbmpConvert.Text = "縦 " & lngHeight & "、横 " & lngWidth & " (" & lngOffsetBin & ")"
        ' There is no size limit here, so the buffers are sized from the header: height rows of
        ' lngOffsetBin bytes each.
        Dim lcdimage(0 To lngHeight - 1, 0 To lngOffsetBin - 1) As Byte
        Dim LCDDATA(0 To lngHeight * lngOffsetBin - 1) As Byte
        Dim BC_DATA(0 To 1023) As Byte
        'ルックアップテーブル
        Dim offset As Integer = re(13)
        offset = offset * 256 + re(12)
        offset = offset * 256 + re(11)
        offset = offset * 256 + re(10)

        If intBitCount = 8 Then
            Dim offset_tmp As Integer = offset
            For i = lngHeight - 1 To 0 Step -1
                For j = 0 To lngWidth - 1
                    lcdimage(i, j) = re(offset)
                    offset = offset + 1
                Next j
                ' BMP rows are padded to 4 bytes, and counting from the start of the pixel data
                ' this skips each row's pad. For a 10-pixel 8-bit row, 10 bytes are read and 2
                ' skipped, landing on 12.
                While (offset - offset_tmp) Mod 4 <> 0
                    offset = offset + 1
                End While
                For j = lngWidth To lngOffsetBin - 1
                    lcdimage(i, j) = 0
                Next j
            Next i
        Else
            Dim offset_tmp As Integer = offset
            For i = lngHeight - 1 To 0 Step -1
                For j = 0 To lngWidth - 1
                    lcdimage(i, j * 4 + 0) = re(offset)
                    LCDDATA((i * lngOffsetBin) + j * 4 + 0) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 1) = re(offset)
                    LCDDATA((i * lngOffsetBin) + j * 4 + 1) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 2) = re(offset)
                    LCDDATA((i * lngOffsetBin) + j * 4 + 2) = re(offset)
                    offset = offset + 1
                    lcdimage(i, j * 4 + 3) = 0
                    LCDDATA((i * lngOffsetBin) + j * 4 + 3) = 0
                Next j
                ' Same skip for 24-bit rows: 10 pixels use 30 bytes, and 2 pad bytes bring the
                ' position to 32.
                While (offset - offset_tmp) Mod 4 <> 0
                    offset = offset + 1
                End While
                For j = lngWidth * 4 To lngOffsetBin - 1
                    lcdimage(i, j) = 0
                    LCDDATA((i * lngOffsetBin) + j) = 0
                Next j
            Next i
        End If

        Try
            bmpFileName = Regex.Replace(strFileName, "\.bmp$", ".h")
            Dim bmpdata As String
            Dim temp_s As String
            File.WriteAllText(bmpFileName, "", sjis)
            i = 0
            ' Rows are written top-down, testing only the first lngWidth bytes of each lcdimage
            ' row. For 8-bit input these are palette indexes, so index 255 gives 1. For 24-bit
            ' input they are the 4-byte pixel slots, so a line covers lngWidth / 4 pixels.
            For x = 0 To lngHeight - 1 Step 1
                temp_s = ""
                bmpdata = ""
                For j = 0 To lngWidth - 1
                    If lcdimage(x, j) = 255 Then
                        temp_s = temp_s & "1"
                    ElseIf lcdimage(x, j) = 0 Then
                        temp_s = temp_s & "0"
                    Else
                        temp_s = temp_s & "2"
                    End If
                Next j
                File.AppendAllText(bmpFileName, temp_s & vbCrLf, sjis)
            Next x
        Catch
            MsgBox(Err.Description)
        End Try
        Return False
    End Function

    '<ComboDSP>更新用
    Private Function UpdateDSPlist(ByVal strFile As String) As Boolean
        ' Moves strFile to the top of cmbDSP, keeping up to 65 earlier entries in order, without
        ' blanks or a second copy of strFile, and selects it. It then loads the file's bytes into
        ' binDSP and its name without extension into strEmbeddedDSP. For example, entries A, B, C
        ' with strFile B become B, A, C.
        Dim item(0 To 64) As String
        Dim i As Integer
        Dim j As Integer

        ' Set before Items.Clear and reset only after SelectedIndex is set, so it covers every
        ' change this routine makes to the list.
        cmbDSPlistUpdating = 1

        If cmbDSP.Items.Count <> 0 Then
            For i = 0 To Math.Min(cmbDSP.Items.Count, item.Length) - 1
                item(i) = CStr(cmbDSP.Items(i))
            Next i
        End If
        ' After the For loop, i equals the number of entries copied, or stays 0 for an empty
        ' list. The loop below therefore reads item(0) to item(j - 1).
        j = i
        cmbDSP.Items.Clear()

        cmbDSP.Items.Add(strFile)
        For i = 0 To j - 1
            If Not item(i) = "" Then
                If Not item(i) = strFile Then
                    cmbDSP.Items.Add(item(i))
                End If
            End If
        Next i
        cmbDSP.SelectedIndex = 0
        ' The chosen file is the DSP image that btnDSPwrite sends; its name is the version checked.
        binDSP = File.ReadAllBytes(strFile)
        strEmbeddedDSP = Path.GetFileNameWithoutExtension(strFile)

        cmbDSPlistUpdating = 0

        Return True
    End Function

    ''' <summary>
    ''' Same recent-first rebuild for cmbMapFile, guarded by cmbMapFileListUpdating; no file is read
    ''' afterwards.
    ''' </summary>
    Private Function UpdateMapFileList(ByVal strFile As String) As Boolean
        Dim item(0 To 64) As String
        Dim i As Integer
        Dim j As Integer

        cmbMapFileListUpdating = 1

        If cmbMapFile.Items.Count <> 0 Then
            For i = 0 To Math.Min(cmbMapFile.Items.Count, item.Length) - 1
                item(i) = CStr(cmbMapFile.Items(i))
            Next i
        End If
        j = i
        cmbMapFile.Items.Clear()

        cmbMapFile.Items.Add(strFile)
        For i = 0 To j - 1
            If Not item(i) = "" Then
                If Not item(i) = strFile Then
                    cmbMapFile.Items.Add(item(i))
                End If
            End If
        Next i
        cmbMapFile.SelectedIndex = 0

        cmbMapFileListUpdating = 0

        Return True
    End Function

    ''' <summary>
    ''' Opens strFile into the form's own cpu.
    ''' </summary>
    Private Function Open113(ByVal strFile As String) As Boolean

        Return Open113sub(strFile, cpu)
    End Function

    ''' <summary>
    ''' Loads strFile through targetCPU.OpenBinFile. On success it enables btnFlash, shows the path,
    ''' moves the path to the top of cmbMOT113 (keeping up to 257 earlier entries) and lets
    ''' ExpandMotInformation fill the MOT details from targetCPU. On failure it clears those
    ''' controls, disables btnFlash and returns False.
    ''' </summary>
    Private Function Open113sub(ByVal strFile As String, ByVal targetCPU As RX113_CPU) As Boolean
        Dim item(0 To 256) As String
        Dim i As Integer
        Dim j As Integer

        If targetCPU.OpenBinFile(strFile) = True Then
            btnFlash.Enabled = True
            txtMOT113.Text = strFile
            cmbMOT113listUpdating = 1

            If cmbMOT113.Items.Count <> 0 Then
                For i = 0 To Math.Min(cmbMOT113.Items.Count, item.Length) - 1
                    item(i) = CStr(cmbMOT113.Items(i))
                Next i
            End If
            j = i
            cmbMOT113.Items.Clear()

            cmbMOT113.Items.Add(strFile)
            For i = 0 To j - 1
                If Not item(i) = "" Then
                    If Not item(i) = strFile Then
                        cmbMOT113.Items.Add(item(i))
                    End If
                End If
            Next i
            cmbMOT113.SelectedIndex = 0
            cmbMOT113listUpdating = 0

            ExpandMotInformation(targetCPU)

            Return True
        Else
            ' On a machine whose name matches the MY_PC pattern, or with intAsIf_MY_PC at 1, the
            ' failed file stays in the history without asking; elsewhere the user is asked, with
            ' No as the default button.
            If Regex.IsMatch(Environment.MachineName, MY_PC) OrElse intAsIf_MY_PC = 1 Then

            Else
                Dim msg As DialogResult

                msg = MessageBox.Show("履歴から消去しとく？", Me.Text,
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2)
                If msg = DialogResult.Yes Then
                    cmbMOT113.Items.Remove(strFile)
                End If
            End If
            ' Whichever branch ran, a file that failed to open leaves no selection, path or MOT
            ' details behind.
            btnFlash.Enabled = False
            txtMOT113.Text = ""
            cmbMOT113.SelectedIndex = -1
            txtMOTmodel.Text = ""
            txtMOTver.Text = ""
            txtMOTcomment.Text = ""

            Return False
        End If
    End Function

End Class
