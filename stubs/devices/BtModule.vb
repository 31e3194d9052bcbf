' Stand-in for the Bluetooth module of the headset on the BT port (sio4 of the program): the AL~
' commands the BT tabs send to it. PS keys (AL~PSWkk,<hex bytes> stores, AL~PSRkk reads back;
' key 2D is the HF name), AL~ADDR (its Bluetooth address), AL~RST (clears its pairing list and
' waits for pairing), AL~RESTART. The radio's own ports cabled here answer too: the modem-line
' commands of its RS-232C port (LineCommand; bench key bt.rts_wire=0 breaks the cable's RTS wire)
' and AL~COMMIF of its ERW-7 jack. It echoes what it receives (BT_ECHO=0 turns that off); a read
' answers the data, CRLF, OK, CRLF; a key never written and any other command answer NG.
' Its keys, address and pairing list are kept in the file $BT_STATE (default
' $TTYMODEM_DIR/bt.txt), lines "ADDR=...", "PSkk=...", "PAIR=...", which a run may prepare.
Imports System.IO.Ports
Imports System.Text.RegularExpressions

Public Class BtModule

    Private ReadOnly port As SerialPort
    Private ReadOnly echo As Boolean
    Private ReadOnly stateFile As String
    Private addr As String = "2442BC000001"
    Private ReadOnly keys As New Dictionary(Of String, String)
    Private ReadOnly pairing As New List(Of String)

    Public Sub New(p As SerialPort)
        port = p
        echo = Environment.GetEnvironmentVariable("BT_ECHO") <> "0"
        stateFile = Environment.GetEnvironmentVariable("BT_STATE")
        If String.IsNullOrEmpty(stateFile) Then
            Dim dir As String = Environment.GetEnvironmentVariable("TTYMODEM_DIR")
            stateFile = If(String.IsNullOrEmpty(dir), "/tmp/ttymodem", dir) & "/bt.txt"
        End If
        If System.IO.File.Exists(stateFile) Then
            For Each l As String In System.IO.File.ReadAllLines(stateFile)
                Dim kv() As String = l.Split({"="c}, 2)
                If kv.Length < 2 Then Continue For
                If kv(0) = "ADDR" Then
                    addr = kv(1)
                ElseIf kv(0) = "PAIR" Then
                    pairing.Add(kv(1))
                ElseIf kv(0).StartsWith("PS") Then
                    keys(kv(0).Substring(2).ToUpper()) = kv(1)
                End If
            Next
        End If
    End Sub

    Public Sub Run()
        Do
            Dim chunk() As Byte = ReadChunk(port)
            If echo Then port.BaseStream.Write(chunk, 0, chunk.Length)
            For Each line As String In Lines(chunk)
                Dim reply As String = Answer(line)
                port.BaseStream.Write(Latin1.GetBytes(reply), 0, reply.Length)
            Next
        Loop
    End Sub

    Private Function Answer(cmd As String) As String
        Dim m As Match = Regex.Match(cmd, "^AL~PSW([0-9A-Fa-f]{2}),((?:[0-9A-Fa-f]{2})+)$")
        If m.Success Then
            ' Keys hold 16-bit words; a last odd byte is padded with 00.
            keys(m.Groups(1).Value.ToUpper()) = m.Groups(2).Value.ToUpper() & If(m.Groups(2).Value.Length Mod 4 = 2, "00", "")
            Save()
            Return "OK" & vbCrLf
        End If
        m = Regex.Match(cmd, "^AL~PSR([0-9A-Fa-f]{2})$")
        If m.Success AndAlso keys.ContainsKey(m.Groups(1).Value.ToUpper()) Then
            Return keys(m.Groups(1).Value.ToUpper()) & vbCrLf & "OK" & vbCrLf
        End If
        Dim line As String = LineCommand(port, cmd, Radio.Bench("bt.rts_wire", "1") <> "0")
        If line IsNot Nothing Then Return line & vbCrLf
        Select Case cmd
            Case "AL~COMMIF"
                ' The radio's ERW-7 jack is cabled here: it answers when radio.commif lists it.
                Return If(Radio.Bench("radio.commif", "USB,ERW-7").Split(","c).Contains("ERW-7"), "ERW-7" & vbCrLf, "")
            Case "AL~ADDR"
                Return addr & vbCrLf
            Case "AL~RST"
                pairing.Clear()
                Save()
                Return "OK" & vbCrLf
            Case "AL~RESTART"
                Return "OK" & vbCrLf
        End Select
        Return "NG" & vbCrLf
    End Function

    Private Sub Save()
        Dim l As New List(Of String) From {"ADDR=" & addr}
        For Each k As String In keys.Keys
            l.Add("PS" & k & "=" & keys(k))
        Next
        For Each a As String In pairing
            l.Add("PAIR=" & a)
        Next
        System.IO.File.WriteAllLines(stateFile, l)
    End Sub

End Class
