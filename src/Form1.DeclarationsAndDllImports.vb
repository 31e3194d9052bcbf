Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-----------------------------------
    ' コントロール配列 (the form's start-up fills them)
    '-----------------------------------
    Private txtCommand() As TextBox                 ' txtCmd0..
    Private btnCommand() As Button                  ' btnCmd0..
    Private rdoCmdBank() As RadioButton             ' rdoCmdBank0..31
    Private chkBlock() As CheckBox                  ' chk0..chk9
    Private txtVariables() As TextBox               ' txtVariable0..19
    Private chkTestPow() As CheckBox                ' 0=L, 1=M, 2=H
    Private txtTestPow() As TextBox
    Private chkTestHarm() As CheckBox
    Private chkTestAcpr() As CheckBox
    Private chkAdjPow() As CheckBox
    Private txtAdjPow() As TextBox
    Private txtSenseMeasureStart(,) As TextBox      ' (block, row)
    Private txtSenseMeasureStop(,) As TextBox
    Private txtSenseMeasureStep(,) As TextBox
    Private chkSenseMeasure(,) As CheckBox          ' (block, mode)
    Private chkAdjX100sql(,,) As CheckBox
    Private chkAdjX100smt(,,) As CheckBox
    Private chkAdjX100new(,) As CheckBox
    Private txtX100test() As TextBox                ' index = resultOrderX100
    Private chkX100test() As CheckBox
    Private txt82test() As TextBox                  ' index order of strFactTestSaveItemHeading82
    Private chk82test() As CheckBox
    Private chk26test() As CheckBox
    ' Beken registers 0 to 126; PutControls creates the controls.
    Private txtBeken1(126) As TextBox
    Private lblBeken1(126) As Label
    Private txtBeken2(126) As TextBox
    Private lblBeken2(126) As Label
    Private chkBeken2(126) As CheckBox

    '-----------------------------------
    ' 検査項目
    '-----------------------------------
    ' X100 results: one field per resultOrderX100 slot, named after it.
    Private X100testItems() As String = [Enum].GetNames(GetType(resultOrderX100))
    Private intX100testItemNumber As Integer = [Enum].GetValues(GetType(resultOrderX100)).Length
    Private strFactTestSaveItemHeadingX100 As String = String.Join(",", [Enum].GetNames(GetType(resultOrderX100)))
    ' X82 results: the 17 items in the order btnCheck82test / btnClear82test list them.
    Private strFactTestSaveItemHeading82 As String = "bp2,bp3,bp4,bp1,distN,distA,snN,afN,sqlN,sqlA,smtN,smtA,att,tr2280,commIF,shipping,chip"
    Private int82testItemNumber As Integer = 17

    '-----------------------------------
    ' SG出力レベル (dBuV EMF; RF014 gets SG - 113 dBm)
    '-----------------------------------
    Private Const SG_TEST_SQL5_BASE As Double = 3               ' -110dBm
    Private Const SG_TEST_SMT_ON_BASE_S70 As Double = -7        ' -120dBm
    Private Const SG_TEST_SMT_ON_BASE_M60 As Double = -7        ' -120dBm
    Private Const SG_TEST_SMT_OFF_BASE As Double = -8           ' -121dBm
    Private Const SG_TEST_SMT2_ON_BASE_S70 As Double = -7       ' -120dBm
    Private Const SG_TEST_SMT2_ON_BASE_M60 As Double = -7       ' -120dBm
    Private Const SG_TEST_SMT2_OFF_BASE As Double = -8          ' -121dBm
    Private Const SG_TEST_CS_BASE As Double = 53                ' -60dBm
    Private Const SG_TEST_CS_BASE_DPX1 As Double = 53           ' -60dBm
    Private Const SG_TEST_AGC_WEAK_BASE As Double = 33          ' -80dBm
    Private Const SG_TEST_AGC_STRONG_BASE As Double = 67        ' -46dBm (the test caps the level at 50)
    ' BER: a little under the sensitivity limits TestBERproc judges (0dB; -3dB for the M46 group)
    Private Const SG_TEST_BER_BASE_STJR As Double = -5          ' -118dBm
    Private Const SG_TEST_BER_BASE_GSCR As Double = -5          ' -118dBm
    Private Const SG_TEST_BER_BASE_S70 As Double = -5           ' -118dBm
    Private Const SG_TEST_BER_BASE_M60 As Double = -5           ' -118dBm
    Private Const SG_TEST_BER_BASE_M46 As Double = -8           ' -121dBm
    ' BASE + txtLossTest
    Private SG_TEST_SQL5 As Double
    Private SG_TEST_SMT_ON As Double
    Private SG_TEST_SMT_OFF As Double
    Private SG_TEST_SMT2_ON As Double
    Private SG_TEST_SMT2_OFF As Double
    Private SG_TEST_CS As Double
    Private SG_TEST_AGC_WEAK As Double
    Private SG_TEST_AGC_STRONG As Double
    Private SG_TEST_BER As Double

    Private forceCH31 As Boolean
    Private forceCH61 As Boolean
    Private strLastValidBerString As String
    Private useCustomeBaseband As Boolean

    '-----------------------------------
    ' チャンネル (index + 1 = CH, text in MHz)
    '-----------------------------------
    ' 351.2MHz + (CH - 1) x 6.25kHz, CH1 to CH82 (CH31 = 351.38750, CH61 = 351.57500)
    Private arFreqRegistered() As String = Enumerable.Range(0, 82).Select(Function(n) ((351200000 + n * 6250) / 1000000).ToString("0.00000", Globalization.CultureInfo.InvariantCulture)).ToArray()
    ' 467MHz + (CH - 1) x 6.25kHz, CH1 to CH82 (receive = transmit)
    Private arFreqLicensed() As String = Enumerable.Range(0, 82).Select(Function(n) ((467000000 + n * 6250) / 1000000).ToString("0.00000", Globalization.CultureInfo.InvariantCulture)).ToArray()
    ' 154MHz + (CH - 1) x 6.25kHz, CH1 to CH82
    Private arFreq154M() As String = Enumerable.Range(0, 82).Select(Function(n) ((154000000 + n * 6250) / 1000000).ToString("0.00000", Globalization.CultureInfo.InvariantCulture)).ToArray()

    ' ボーレート (cmbBaud, cmbBaudFlash, cmbBaud2, cmbBaud3)
    Private arBaud() As String = {"9600", "19200", "38400", "57600", "76800", "115200"}

    '-----------------------------------
    ' CPU / DSP
    '-----------------------------------
    ' S-record lines of the OS area (FF0000-FFFFFF) that MOTfixAreaCompare checks against; none are
    ' held, so the base is the blank (FF) area.
    Private arMOT24base() As String = {}
    Private mot2 As RX113_CPU
    Private mot24base As RX113_CPU
    Private binDSP() As Byte
    ' DSP boot image sent by SendBootImage (Resources\bootImage.bin beside the program)
    Private bootImage() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(Application.StartupPath, "Resources", "bootImage.bin"))
    Private strEmbeddedDSP As String
    Private StartTime As Date
    Private CpuAndDspStartTime As Date
    Public intDoEchoCheck As Integer
    Private intDisableCmdBankChange As Integer

    '-----------------------------------
    ' Sense
    '-----------------------------------
    Private measurementProcBusy As Integer
    Private progressReport As Action(Of String) = Sub(s) txtSensePosition.Text = s
    Private senseFreqReport As Action(Of String) = Sub(s) txtSenseNowFreq.Text = s

    '-----------------------------------
    ' RF014 custom baseband
    '-----------------------------------
    Private isBusy As Boolean
    ' パターンファイル (実行ファイルと同じフォルダ)
    Private strPatternFile As String = IO.Path.Combine(Application.StartupPath, "CustomBaseband.dat")

    '-----------------------------------
    ' Bluetooth
    '-----------------------------------
    Private strPSW() As String
    ' name, version, serial, address, date
    Private strBTfileHeading As String = "Name,Version,Serial,Address,Date"
    Private strHSmodel As String
    ' Command boxes of this colour go to the headset UART.
    Private HScolor As Color = Color.LightSkyBlue
    ' PS-key writes "AL~PSWss,<hex words>": ss is USRn = n, DSPn = 50 + n in hex. The key data
    ' words are not known here; each key gets one zero word.
    Private strEMS87PSkeyCharge As String = "AL~PSW0A,0000"             ' USR10
    Private strEMS87PSkeyGain As String = "AL~PSW5E,0000"               ' DSP44
    Private strEMS87W_PSkeyDSP44 As String = "AL~PSW5E,0000"
    Private strEMS87W_PSkeyDSP45 As String = "AL~PSW5F,0000"
    Private strEMS87WNC_PSkeyDSP44 As String = "AL~PSW5E,0000"
    Private strEMS87WNC_PSkeyDSP45 As String = "AL~PSW5F,0000"
    Private strEMS87WNC9dB_PSkeyDSP44 As String = "AL~PSW5E,0000"
    Private strEMS87WNC9dB_PSkeyDSP45 As String = "AL~PSW5F,0000"
    Private strEME83W_PSkeyDSP44 As String = "AL~PSW5E,0000"
    Private strEME83W_PSkeyDSP45 As String = "AL~PSW5F,0000"
    Private strEME83W9dB_PSkeyDSP44 As String = "AL~PSW5E,0000"
    Private strEME83W9dB_PSkeyDSP45 As String = "AL~PSW5F,0000"
    Private strEMS83PSkeyDSP11 As String = "AL~PSW3D,0000"
    Private strEMS83PSkeyDSP12 As String = "AL~PSW3E,0000"

    '-----------------------------------
    ' Sound
    '-----------------------------------
    Private SoundSetModel As String
    Private OutBuff0() As Byte
    Private OutBuff1() As Byte
    Private OutBuff2() As Byte

    '-----------------------------------
    ' TEXIO PW-A (TMI.dll)
    '-----------------------------------
    Private PcAddr As Integer
    Private SYSAddr As String

    <DllImport("TMI.dll", EntryPoint:="TMI_HandleOpen", CharSet:=CharSet.Ansi)> Private Shared Function TMI_HandleOpen(ByVal model As String, ByVal address As String) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_HandleClose")> Private Shared Function TMI_HandleClose(ByVal id As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_MainOutput")> Private Shared Function TMI_MainOutput(ByVal id As Integer, ByVal onOff As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_OutputSel")> Private Shared Function TMI_OutputSel(ByVal id As Integer, ByVal unit As Integer, ByVal ch As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_Display")> Private Shared Function TMI_Display(ByVal id As Integer, ByVal mode As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_Preset")> Private Shared Function TMI_Preset(ByVal id As Integer, ByVal preset As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_Current")> Private Shared Function TMI_Current(ByVal id As Integer, ByVal unit As Integer, ByVal ch As Integer, ByVal current As Double) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_Voltage")> Private Shared Function TMI_Voltage(ByVal id As Integer, ByVal unit As Integer, ByVal ch As Integer, ByVal voltage As Double) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_RemoteLocal")> Private Shared Function TMI_RemoteLocal(ByVal id As Integer) As Integer
    End Function

    <DllImport("TMI.dll", EntryPoint:="TMI_MoniDataQ")> Private Shared Function TMI_MoniDataQ(ByVal id As Integer, ByVal ch As Integer, ByRef voltage As Double, ByRef current As Double, ByRef cvcc As Byte) As Integer
    End Function

    '-----------------------------------
    ' シャットダウン (Win32)
    '-----------------------------------
    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Private Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"

    <DllImport("advapi32.dll", EntryPoint:="OpenProcessToken")> Private Shared Function OpenProcessToken(ByVal processHandle As IntPtr, ByVal desiredAccess As Integer, ByRef tokenHandle As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetCurrentProcess")> Private Shared Function GetCurrentProcess() As IntPtr
    End Function

    <DllImport("advapi32.dll", EntryPoint:="LookupPrivilegeValueW", CharSet:=CharSet.Unicode)> Private Shared Function LookupPrivilegeValue(ByVal systemName As String, ByVal name As String, ByRef luid As Long) As Boolean
    End Function

    <DllImport("advapi32.dll", EntryPoint:="AdjustTokenPrivileges")> Private Shared Function AdjustTokenPrivileges(ByVal tokenHandle As IntPtr, ByVal disableAllPrivileges As Boolean, ByRef newState As TOKEN_PRIVILEGES, ByVal bufferLength As Integer, ByVal previousState As IntPtr, ByVal returnLength As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="CloseHandle")> Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="ExitWindowsEx")> Private Shared Function ExitWindowsEx(ByVal flags As ExitWindows, ByVal reason As Integer) As Boolean
    End Function

End Class
