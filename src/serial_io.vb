Imports System.IO.Ports

Public Class serial_io
    Public port As New SerialPort
    Public Property COMM As String = "COM1"
    Public Property BAUD_RATE As Long = 115200
    Public Property ECHO As Boolean = True
    Public Property CRLF As Boolean = True
    Public Property NO_CR As Boolean = True
    Public Property TAIL_ONLY As Boolean = True
    ''' <summary>
    ''' The timer only sets a time limit: its Tick stops it, and the receive loops watch
    ''' tm.Enabled to know when to give up.
    ''' </summary>
    Private WithEvents tm As New Timer
    Private Event Tick As EventHandler

    '=======================================================
    '       SIO CLASS CONSTRUCTOR
    '=======================================================
    Public Sub New()
        '   CLOSE PORT
        SioClose()
    End Sub

    ''' <summary>
    ''' Stopping here is what ends the wait loops; Tick runs on the UI thread, so it can only
    ''' fire while those loops keep calling DoEvents.
    ''' </summary>
    Private Sub tm_Tick(sender As Object, e As EventArgs) Handles tm.Tick
        tm.Stop()
    End Sub

    '=======================================================
    '       SIO OPEN
    '=======================================================
    Public Function SioOpen() As Boolean
        Try
            '   ALREADY OPEN?
            If port.IsOpen Then
                '   ALREADY OPENED?
                If port.BaudRate = BAUD_RATE And port.PortName = COMM Then
                    '   DO NOTHING
                    Return True
                End If

                '   CLOSE FOR REOPEN
                port.Close()
            End If

            '   OPEN PORT
            port.BaudRate = BAUD_RATE
            port.PortName = COMM
            ' DTR and RTS are raised on every open; SioClose drops DTR but leaves RTS high.
            port.DtrEnable = True
            port.RtsEnable = True
            port.Open()

            '   SUCCEED OPEN PORT
            Return True

        Catch ex As Exception
            '   CAN NOT OPEN
            Return False

        End Try
    End Function
    '
    '=======================================================
    '       SIO CLOSE
    '=======================================================
    Public Sub SioClose()
        Try
            If port.IsOpen Then
                port.DtrEnable = False
                port.RtsEnable = True
                port.Close()
            End If
        Catch
            ' A close failure is shown to the user and not rethrown, so callers carry on as if
            ' the port were closed.
            MessageBox.Show(Err.Description, "ERROR")
        End Try
    End Sub
    '
    '=======================================================
    '       SIO SEND STRING DATA COMMAND
    '           strTx : DATA TITLE
    '           intTimeOut : RX TIME OUT
    '   RETURN
    '       RECEIVED DATA STRING
    '       IF TIMEOUT, STRING IS ""
    '       IF ERROR, STRING IS ""
    '=======================================================
    Public Function SioSendData(strTx As String, Optional intTimeOut As Integer = 200) As String
        Dim strRx As String
        Dim StrLen As Integer
        Dim blOpen As Boolean
        Dim blEcho As Boolean
        blEcho = False
        '   open com_port
        Try
            blOpen = SioOpen()
            If Not blOpen Then Return ""
            '
            '   send command
            If strTx <> "" Then
                '   setup crlf
                If NO_CR Then
                ElseIf CRLF Then
                    strTx = strTx & vbCrLf
                Else
                    strTx = strTx & vbCr
                End If
                '   get echo command length
                StrLen = Len(strTx)
                '   data clear
                strRx = port.ReadExisting
                '   send command
                port.Write(strTx)
            End If
            '   start timer
            tm.Interval = intTimeOut
            ' intTimeOut is an upper bound in milliseconds; the loop ends earlier once a
            ' complete reply has arrived.
            tm.Start()
            '   wait ,for end timer or rx data
            strRx = ""
            While tm.Enabled
                '   for other window process
                Application.DoEvents()
                '   adding
                strRx = strRx + port.ReadExisting
                '   disregard echo back
                If strTx <> "" Then
                    ' An echoed command is stripped once its full length has arrived, line
                    ' ending included, and blEcho records that an echo was seen.
                    If Len(strRx) >= StrLen Then
                        If Left(strRx, StrLen) = strTx Then
                            strRx = Mid(strRx, StrLen + 1)
                            blEcho = True
                            Continue While
                        End If
                    End If
                End If
                '   psr unique
                If Text.RegularExpressions.Regex.IsMatch(strTx, "^AL~PSR") Then
                    ' A PSR reply is complete when it ends in CRLF OK CRLF, or when it starts
                    ' with CRLF OK CRLF and is followed by one more CRLF-terminated line. The
                    ' OK framing is removed in both cases.
                    If Text.RegularExpressions.Regex.IsMatch(strRx, "\x0d\x0aOK\x0d\x0a$") Then
                        strRx = Text.RegularExpressions.Regex.Replace(strRx, "\x0d\x0aOK\x0d\x0a", "")
                        tm.Enabled = False
                    ElseIf Text.RegularExpressions.Regex.IsMatch(strRx, "^\x0d\x0aOK\x0d\x0a\x0d\x0a.*\x0d\x0a$") Then
                        strRx = Text.RegularExpressions.Regex.Replace(strRx, "\x0d\x0aOK\x0d\x0a", "")
                        tm.Enabled = False
                    End If
                    ' PSR replies skip the generic end test below, which could stop the wait
                    ' before the OK arrives.
                    Continue While
                End If
                ' For other commands, a lone leading CRLF does not end the wait; some other
                ' character must come before a CRLF.
                If Text.RegularExpressions.Regex.IsMatch(strRx, "[^\x0d].*\x0d\x0a") Then tm.Enabled = False
            End While
            ' Only a real send updates the form's echo box; a pure receive with an empty strTx
            ' leaves it as it is.
            If strTx <> "" Then Form1.chkEcho.Checked = blEcho
            '   for clear some spam
            If strRx = "" Then Return ""
            ' Every CRLF pair is removed, so a multi-line reply comes back as one string; for
            ' example, CRLF OK CRLF becomes OK.
            strRx = Text.RegularExpressions.Regex.Replace(strRx, "\x0d\x0a", "")
            Return strRx

        Catch ex As Exception
            ' An I/O error looks the same to the caller as a timeout: an empty string.
            Return ""

        End Try
    End Function
    '
    '=======================================================
    '       SIO SEND BINARY DATA WITH WAIT
    '=======================================================
    Public Function SioSendBinData(ByVal TxBuff() As Byte, ByRef RxBuff() As Byte, ByVal intTxCount As Integer, ByVal intRxCont As Integer, ByVal intTimeOut As Integer) As Boolean
        ' Returns False only when the port cannot be opened. On a timeout it still returns
        ' True, and RxBuff then holds zeros copied from the unfilled RxBin, which the callers'
        ' reply checks reject. RxBuff must hold at least intRxCont bytes.
        Dim blOpen As Boolean
        Dim intRxOutCount As Integer
        Dim intCount As Integer
        Dim i As Integer
        Dim TxCount As Integer
        Dim TxOfs As Integer
        Dim RxBin() As Byte

        '   rx buff clear
        For i = 0 To intRxCont - 1
            RxBuff(i) = 254
        Next i

        '   open com_port
        blOpen = SioOpen()
        If Not blOpen Then
            Return False
        End If

        '   echoback check
        If Form1.intDoEchoCheck <> 0 AndAlso intTxCount <> 0 Then
            Dim pd As Integer
            '   send first 1byte
            port.Write(TxBuff, 0, 1)
            '   setup receive line
            ECHO = False
            '   start timer
            tm.Interval = 20
            tm.Start()
            '   wait ,for end timer or rx data
            While tm.Enabled
                '   for other window process
                Application.DoEvents()
                '   check response
                pd = port.BytesToRead()
                If pd Then
                    ECHO = True
                    tm.Enabled = False
                End If
            End While
            Form1.chkEcho.Checked = ECHO
            Form1.intDoEchoCheck = 0
            ' The probe byte has already gone out, so the bulk send starts at offset 1.
            TxCount = intTxCount - 1
            TxOfs = 1
        Else
            TxCount = intTxCount
            TxOfs = 0
        End If

        '   echo? or not
        If ECHO Then
            ' With echo on, the device's copy of every sent byte comes first; for example, a
            ' 1032-byte command with a 4-byte reply waits for 1036 bytes.
            intRxOutCount = intTxCount + intRxCont
        Else
            intRxOutCount = intRxCont
        End If

        ' send continue.. 400byte division ..
        Do While TxCount <> 0
            ' The send is split into writes of at most 400 bytes; for example, 1031 bytes go
            ' out as 400, 400 and 231.
            If TxCount > 400 Then
                port.Write(TxBuff, TxOfs, 400)
                TxCount = TxCount - 400
                TxOfs = TxOfs + 400
            Else
                port.Write(TxBuff, TxOfs, TxCount)
                TxCount = 0
            End If
        Loop
        '   send end
        If intRxOutCount = 0 Then
            Return True
        End If
        '   get binary data
        ReDim RxBin(intRxOutCount - 1)
        tm.Interval = intTimeOut
        tm.Start()
        '   wait ,for end timer or rx data
        While tm.Enabled
            '   for other window process
            Application.DoEvents()
            '   check response
            intCount = port.BytesToRead()
            ' Nothing is read until the whole expected count is buffered; a partial reply at
            ' timeout is discarded from the port once the wait ends.
            If intCount >= intRxOutCount Then
                intCount = port.Read(RxBin, 0, intRxOutCount)
                tm.Enabled = False
            End If
        End While
        If intCount < intRxOutCount Then port.DiscardInBuffer()
        '   disregard echo back
        If ECHO Then
            For i = 0 To intRxCont - 1
                ' The echoed command bytes are skipped, so the reply starts at offset
                ' intTxCount.
                RxBuff(i) = RxBin(intTxCount + i)
            Next i
        Else
            For i = 0 To intRxCont - 1
                RxBuff(i) = RxBin(i)
            Next i
        End If
        Return True
    End Function
End Class
