' Stand-in for the devices cabled to the program's serial ports: the radio under test (main port,
' sio), the Bluetooth module (BT port, sio4) and the DUT and JIG data radios (sio2, sio3).
' Each device runs on its own thread on the device-side end of a socat pty pair; the program opens
' the other end. Arguments: the device-side ends of radio, BT, DUT and JIG, in that order (default
' $TTYMODEM_DIR/ttyUSB0..3). Run with the ttymodem LD_PRELOAD library so that the modem lines work.
Imports System.IO.Ports
Imports System.Threading

Module Program

    ''' <summary>Bytes as characters one to one, for the text commands.</summary>
    Public ReadOnly Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)

    Function Main(args() As String) As Integer
        Dim dir As String = Environment.GetEnvironmentVariable("TTYMODEM_DIR")
        If String.IsNullOrEmpty(dir) Then dir = "/tmp/ttymodem"
        Dim paths(3) As String
        For i As Integer = 0 To 3
            paths(i) = If(i < args.Length, args(i), dir & "/ttyUSB" & i)
        Next

        Dim threads As New List(Of Thread)
        Dim radioPort As SerialPort = OpenPort(paths(0))
        If radioPort IsNot Nothing Then threads.Add(Start("radio", Sub() Call New Radio().Run(radioPort.BaseStream)))
        Dim btPort As SerialPort = OpenPort(paths(1))
        If btPort IsNot Nothing Then
            Dim bt As New BtModule(btPort)
            threads.Add(Start("bt", AddressOf bt.Run))
        End If
        Dim dutPort As SerialPort = OpenPort(paths(2))
        Dim jigPort As SerialPort = OpenPort(paths(3))
        If dutPort IsNot Nothing AndAlso jigPort IsNot Nothing Then
            Dim dut As New DataPort(dutPort, Environment.GetEnvironmentVariable("DUT_ECHO") = "1")
            Dim jig As New DataPort(jigPort, Environment.GetEnvironmentVariable("JIG_ECHO") <> "0")
            dut.Peer = jig
            jig.Peer = dut
            threads.Add(Start("dut", AddressOf dut.Run))
            threads.Add(Start("jig", AddressOf jig.Run))
        End If
        If threads.Count = 0 Then Return 1
        Console.WriteLine("devices ready")
        For Each t As Thread In threads
            t.Join()
        Next
        Return 0
    End Function

    Private Function Start(name As String, body As ThreadStart) As Thread
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    Console.Error.WriteLine(name & ": " & ex.ToString())
                                End Try
                            End Sub)
        t.Name = name
        t.IsBackground = False
        t.Start()
        Return t
    End Function

    ''' <summary>Opens a device-side pty end with DTR and RTS raised, as a powered device holds them.</summary>
    Private Function OpenPort(path As String) As SerialPort
        If Not System.IO.File.Exists(path) Then
            Console.Error.WriteLine("no port " & path)
            Return Nothing
        End If
        Dim p As New SerialPort(path, 115200)
        p.DtrEnable = True
        p.RtsEnable = True
        p.Open()
        Return p
    End Function

    ''' <summary>
    ''' Waits for the next bytes and returns all that arrive until the line is quiet for 20 ms:
    ''' one command (with or without CR/LF) or one burst of data.
    ''' </summary>
    Public Function ReadChunk(port As SerialPort) As Byte()
        Dim buf(4095) As Byte
        Dim data As New List(Of Byte)
        port.ReadTimeout = SerialPort.InfiniteTimeout
        Do
            Dim n As Integer
            Try
                n = port.BaseStream.Read(buf, 0, buf.Length)
            Catch ex As TimeoutException
                Exit Do
            End Try
            For i As Integer = 0 To n - 1
                data.Add(buf(i))
            Next
            port.ReadTimeout = 20
        Loop
        Return data.ToArray()
    End Function

    ''' <summary>
    ''' The modem-line commands of a radio's RS-232C port: AL~RTSL / AL~RTSH (drive its RTS, the
    ''' program's CTS, low = asserted / high), AL~RTS0 (RTS back to its own control, asserted), AL~CTS
    ''' (its CTS, the program's RTS: LO asserted / HI). Nothing for any other command. With rtsWire
    ''' False the cable's RTS wire is broken: the program's CTS stays low whatever the radio drives.
    ''' </summary>
    Public Function LineCommand(port As SerialPort, cmd As String, rtsWire As Boolean) As String
        Select Case cmd
            Case "AL~RTSL", "AL~RTS0", "AL~RTSH"
                port.RtsEnable = rtsWire AndAlso cmd <> "AL~RTSH"
                Return "OK"
            Case "AL~CTS"
                Return If(port.CtsHolding, "LO", "HI")
        End Select
        Return Nothing
    End Function

    ''' <summary>The lines of a chunk of text, without CR/LF; a chunk with no CR/LF is one line.</summary>
    Public Function Lines(chunk() As Byte) As String()
        Return Latin1.GetString(chunk).Split({ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
    End Function

End Module
