' Stand-in for the RF035 (signal generator with audio analyser) reached through its SDK, namespace
' Riken.ZED.RDS.SDK, which cannot be had. Only what the program calls: open the unit, set the
' generator (frequency, level in dBu, modulation and FM deviation in Hz / AM depth in %), switch the
' RF off, and measure the radio's audio: SINAD for FM, S/N for AM, in dB. What it measures comes from
' the bench file ($BENCH, key=value, K.follows / K.per_step as in stubs/bench.txt):
'   rf035_serials         connected units (comma-separated; empty = none), default RF035-0001
'   rf035_sens_dbu        level giving 12 dB SINAD (FM), default -10
'   rf035_am_sens_dbu     level giving 10 dB S/N (AM), default -4
'   rf035_max_db          ceiling of the reading (the radio's own noise), default 40
' The reading rises 1 dB per dB of level above those, and is 0 with the RF off.
Namespace Riken.ZED.RDS.SDK

    Public Class RF035
        Private levelDbu As Double
        Private modulation As String = ""
        Private rfOn As Boolean
        Private measured As Double

        Public ReadOnly Property SerialNumber As String

        Private Sub New(serial As String)
            SerialNumber = serial
        End Sub

        ''' <summary>Opens the first connected unit; Nothing when none is connected.</summary>
        Public Shared Function Open() As RF035
            Dim s As String = BenchText("rf035_serials", "RF035-0001").Split(","c)(0).Trim()
            If s = "" Then Return Nothing
            Return New RF035(s)
        End Function

        Public Sub SetGenerator(freqHz As Long, level As Double, modulationName As String, deviation As Double)
            levelDbu = level
            modulation = modulationName
            rfOn = True
        End Sub

        Public Sub RfOff()
            rfOn = False
        End Sub

        ''' <summary>Starts a SINAD (FM) or S/N (AM) reading; done is called on another thread when
        ''' Result holds it.</summary>
        Public Sub StartMeasurement(done As Action)
            Dim t As New System.Threading.Thread(
                Sub()
                    System.Threading.Thread.Sleep(50)
                    If Not rfOn Then
                        measured = 0
                    ElseIf modulation = "AM" Then
                        measured = Reading(10 + levelDbu - Bench("rf035_am_sens_dbu", -4))
                    Else
                        measured = Reading(12 + levelDbu - Bench("rf035_sens_dbu", -10))
                    End If
                    done()
                End Sub)
            t.IsBackground = True
            t.Start()
        End Sub

        Public ReadOnly Property Result As Double
            Get
                Return measured
            End Get
        End Property

        Public Sub Close()
            rfOn = False
        End Sub

        Private Shared Function Reading(db As Double) As Double
            Return Math.Round(Math.Max(0, Math.Min(Bench("rf035_max_db", 40), db)), 1)
        End Function

        Private Shared Function Lines() As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            Dim f As String = Environment.GetEnvironmentVariable("BENCH")
            If String.IsNullOrEmpty(f) OrElse Not System.IO.File.Exists(f) Then Return d
            For Each l As String In System.IO.File.ReadAllLines(f)
                Dim i As Integer = l.IndexOf("="c)
                If l.TrimStart().StartsWith("#") OrElse i < 1 Then Continue For
                d(l.Substring(0, i).Trim()) = l.Substring(i + 1).Trim()
            Next
            Return d
        End Function

        Private Shared Function BenchText(key As String, dflt As String) As String
            Dim d As Dictionary(Of String, String) = Lines()
            Return If(d.ContainsKey(key), d(key), dflt)
        End Function

        ''' <summary>Value of key (dflt when absent) plus per_step times each key it follows.</summary>
        Private Shared Function Bench(key As String, dflt As Double) As Double
            Dim d As Dictionary(Of String, String) = Lines()
            Dim v As Double = If(d.ContainsKey(key), Val(d(key)), dflt)
            If d.ContainsKey(key & ".follows") AndAlso d.ContainsKey(key & ".per_step") Then
                Dim f() As String = d(key & ".follows").Split(","c)
                Dim s() As String = d(key & ".per_step").Split(","c)
                For i As Integer = 0 To Math.Min(f.Length, s.Length) - 1
                    v += Val(s(i)) * If(d.ContainsKey(f(i).Trim()), Val(d(f(i).Trim())), 0)
                Next
            End If
            Return v
        End Function
    End Class

End Namespace
