' Stand-in for the two data radios of the TX/RX data test: the DUT on the DUT port (sio2 of the
' program) and the JIG on the JIG port (sio3), linked over the air: in data mode what one is sent
' arrives on the other. "++++" alone switches to command mode (answer @00) and back to data mode
' (@02). Commands (in command mode, or an AL~ line in data mode): AL~FORMAT0/1 (frame format),
' the modem-line commands of LineCommand (Program.vb), AL~TXDATA<text> (sends the text over the
' air, answers Next); any other answers NG. The DUT echoes what it is sent when DUT_ECHO=1, the JIG
' unless JIG_ECHO=0.
Imports System.IO.Ports
Imports System.Text.RegularExpressions

Public Class DataPort

    Public Peer As DataPort
    Private ReadOnly port As SerialPort
    Private ReadOnly echo As Boolean
    Private commandMode As Boolean
    Private format As Integer = 1
    Private ReadOnly writeLock As New Object

    Public Sub New(p As SerialPort, echoOn As Boolean)
        port = p
        echo = echoOn
    End Sub

    Public Sub Run()
        Do
            Dim chunk() As Byte = ReadChunk(port)
            If echo Then Send(chunk)
            Dim text As String = Latin1.GetString(chunk)
            If Regex.IsMatch(text, "^\+\+\+\+[\r\n]*$") Then
                commandMode = Not commandMode
                Reply(If(commandMode, "@00", "@02"))
            ElseIf commandMode OrElse Regex.IsMatch(text, "^AL~[\x20-\x7E]*[\r\n]*$") Then
                For Each line As String In Lines(chunk)
                    Reply(Answer(line))
                Next
            Else
                Peer.Air(chunk)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Data from the other radio: given out on the port while in data mode. While the program's
    ''' end is closed (its DTR, our DSR, is low) it is lost, as on a closed COM port.
    ''' </summary>
    Public Sub Air(data() As Byte)
        If Not commandMode AndAlso port.DsrHolding Then Send(data)
    End Sub

    Private Function Answer(cmd As String) As String
        If cmd = "AL~FORMAT0" OrElse cmd = "AL~FORMAT1" Then
            format = Val(Right(cmd, 1))
            Return "OK"
        End If
        Dim line As String = LineCommand(port, cmd, True)
        If line IsNot Nothing Then Return line
        If cmd.StartsWith("AL~TXDATA") Then
            Peer.Air(Latin1.GetBytes(cmd.Substring(9) & vbCr))
            Return "Next"
        End If
        Return "NG"
    End Function

    Private Sub Reply(text As String)
        Send(Latin1.GetBytes(text & vbCrLf))
    End Sub

    Private Sub Send(data() As Byte)
        SyncLock writeLock
            port.BaseStream.Write(data, 0, data.Length)
        End SyncLock
    End Sub

End Class
