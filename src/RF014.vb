' Declares the data shapes for a second RF test device: system and baseband-type enums, Tx and Rx
' settings, Tx measurement groups, BER settings and results, limits, status codes and callback
' signatures. Structures use sequential layout with 4-byte packing, so fields lie in declared
' order without padding before a Double. The two Ex types are classes whose Size field fills
' itself from Marshal.SizeOf on construction. None of the other structures here has a Size field.
Imports System.Runtime.InteropServices

''' <summary>
''' Nxdn2k4sps and Fsk4_1_2k4sps share the value 3, so they compare equal and a Select Case cannot
''' tell which name was assigned. Enum.ToString on 3 yields only one of the two names.
''' </summary>
Public Enum RF014System
    AribStdT79 = 0
    AribStdT98Fsk4 = 1
    AribStdT61 = 2
    Nxdn2k4sps = 3
    ' For Future Use
    Fsk4_1_2k4sps = 3
    AribStdT85 = 4
End Enum

Public Enum RF014Mode
    TxTest = 0
    RxTest = 1
End Enum

Public Enum RF014BerMeasMode
    [Single] = 0
    Repeat = 1
End Enum

Public Enum RF014RfOutMode
    Off = 0
    Cw = 1
    [Mod] = 2
End Enum

''' <summary>
''' Values 5 and 6 each carry two names, with the same effect as the shared value in RF014System.
''' </summary>
Public Enum RF014BbType
    Custom = 0
    T79ContPn9 = 1
    T98Fsk4ContPn9 = 2
    T98Fsk4TestTone = 3
    T61ContPn9 = 4
    Nxdn2k4ContPn9 = 5
    Fsk4_1_2k4_ContPn9 = 5
    Nxdn2k4TestTone = 6
    Fsk4_1_2k4_TestTone = 6
    B54TestTone = 7
    T102Part2TestTone = 8
    T85ContPn9 = 9
End Enum

''' <summary>
''' None is 2 here, whereas RF014BerEnPol puts None at 0, so the two polarity enums cannot be
''' converted into each other by value.
''' </summary>
Public Enum RF014BerClkPol
    Rising = 0
    Falling = 1
    None = 2
End Enum

Public Enum RF014BerDataPol
    Positive = 0
    Negative = 1
End Enum

Public Enum RF014BerEnPol
    None = 0
    Positive = 1
    Negative = 2
End Enum

Public Enum RF014Reference
    Internal = 0
    External = 1
End Enum

Public Enum RF014State
    Disable = 0
    Enable = 1
End Enum

Public Enum RF014BbState
    NotExist = 0
    Exist = 1
End Enum

Public Enum RF014Alarm
    None = 0
    [Set] = 1
End Enum

Public Enum RF014Support
    NotSupported = 0
    Supported = 1
End Enum

''' <summary>
''' System and Mode put TxRfFrequency at offset 8. Three Doubles and six enums make 48 bytes.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014Settings
    Public System As RF014System
    Public Mode As RF014Mode
    Public TxRfFrequency As Double                      ' Hz
    Public TxBurstState As RF014State
    Public RxRfOutMode As RF014RfOutMode
    Public RxRfOutFrequency As Double                   ' Hz
    Public RxRfOutLevel As Double                       ' dBm
    Public RxBasebandDataType As RF014BbType
    Public PttState As RF014State
End Structure

''' <summary>
''' PlusPeak, MinusPeak and PeakToPeak take 24 bytes, and the same three quantities also appear as
''' the Deviation fields inside RF014TxMonitor.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014TxDeviation
    Public PlusPeak As Double                           ' Hz
    Public MinusPeak As Double                          ' Hz
    Public PeakToPeak As Double                         ' Hz
End Structure

<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014TxAdjacentChannel
    Public UpperAcpr As Double                              ' dBc
    Public LowerAcpr As Double                              ' dBc
    Public UpperAclp As Double                              ' dBc
    Public LowerAclp As Double                              ' dBc
End Structure

<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014TxHarmonics
    Public SecondRatio As Double                        ' %
    Public ThirdRatio As Double                         ' %
    Public SecondPower As Double                        ' dBm
    Public ThirdPower As Double                         ' dBm
End Structure

''' <summary>
''' Fifteen Doubles (120 bytes) come first, then NoBurst, Reference and nine more alarm flags (44
''' bytes), 164 bytes in total. NoBurst sits ahead of Reference, apart from the other alarms.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014TxMonitor
    Public BatteryVoltage As Double                     ' V
    Public Temperature As Double                        ' Cel
    Public TxRfPower As Double                          ' dBm
    Public TxRfFrequency As Double                      ' Hz
    Public TxDeltaFrequency As Double                   ' Hz
    Public OccupiedBandwidth As Double                  ' Hz
    Public ObwLowerBandwidth As Double                  ' Hz
    Public ObwUpperBandwidth As Double                  ' Hz
    Public Evm As Double                                ' %
    Public OriginOffset As Double                       ' %
    Public FskError As Double
    Public DeviationPlusPeak As Double                  ' Hz
    Public DeviationMinusPeak As Double                 ' Hz
    Public DeviationPeakToPeak As Double                ' Hz
    Public DeviationRatio As Double                     ' %
    Public NoBurst As RF014Alarm
    Public Reference As RF014Reference
    Public BatteryLow As RF014Alarm
    Public BatteryOver As RF014Alarm
    Public TemperatureOver As RF014Alarm
    Public PllUnlock As RF014Alarm
    Public QmodUnlock As RF014Alarm
    Public TxRfPowerOver As RF014Alarm
    Public TxRfFrequencyError As RF014Alarm
    Public TxRangeUnder As RF014Alarm
    Public TxRangeOver As RF014Alarm
End Structure

''' <summary>
''' A class (RF014Sdk passes it ByVal): Size, 8 Doubles, 7 4-byte alarms, 96 bytes with Pack 4.
''' Size is set to that length on New.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Class RF014TxMonitorEx
    ''' <summary>
    ''' Field initializers run in the constructor, so every new instance gets Size from
    ''' Marshal.SizeOf over the current field list. Adding or removing a field updates the value
    ''' with no further edit.
    ''' </summary>
    Public Size As Integer = Marshal.SizeOf(GetType(RF014TxMonitorEx))
    Public TxRfPower As Double                          ' dBm
    Public TxRfFrequency As Double                      ' Hz
    Public FskError As Double
    Public DeviationPeakToPeak As Double                ' Hz
    Public Plus3SymbolDeviation As Double               ' Hz
    Public Plus1SymbolDeviation As Double               ' Hz
    Public Minus1SymbolDeviation As Double              ' Hz
    Public Minus3SymbolDeviation As Double              ' Hz
    Public NoBurst As RF014Alarm
    Public BatteryLow As RF014Alarm
    Public BatteryOver As RF014Alarm
    Public TemperatureOver As RF014Alarm
    Public PllUnlock As RF014Alarm
    Public QmodUnlock As RF014Alarm
    Public TxRfPowerOver As RF014Alarm
End Class

''' <summary>
''' A class (RF014Sdk passes it ByVal) holding only its Size, 4 bytes, set on New.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Class RF014Supports
    Public Size As Integer = Marshal.SizeOf(GetType(RF014Supports))
End Class

''' <summary>
''' RF014BerState is declared further down, which VB accepts because type names resolve regardless
''' of order. The layout is three Doubles, BerState, five counters, BerClockError, Reference and six
''' alarms, 80 bytes in total. The two Previous counters have no counterpart in RF014BerResult.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014RxMonitor
    Public BatteryVoltage As Double                     ' V
    Public Temperature As Double                        ' Cel
    Public RxAfLevel As Double                          ' dBm
    Public BerState As RF014BerState
    Public BerMeasurementCount As Integer
    Public BerReceiveCount As Integer
    Public BerErrorCount As Integer
    Public BerPreviousReceiveCount As Integer
    Public BerPreviousErrorCount As Integer
    Public BerClockError As RF014Alarm
    Public Reference As RF014Reference
    Public BatteryLow As RF014Alarm
    Public BatteryOver As RF014Alarm
    Public TemperatureOver As RF014Alarm
    Public PllUnlock As RF014Alarm
    Public QmodUnlock As RF014Alarm
    Public TxRfPowerOver As RF014Alarm
End Structure

<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014Limits
    Public MaxRfFrequency As Double                     ' Hz
    Public MinRfFrequency As Double                     ' Hz
    Public RfFrequencyResolution As Double              ' Hz
    Public MaxRfLevel As Double                         ' dBm
    Public MinRfLevel As Double                         ' dBm
    Public RfLevelResolution As Double                  ' dBm
End Structure

''' <summary>
''' Has the same codes as RF007Status except NotSupported, so -106 cast to RF014Status has no name
''' and prints as the number.
''' </summary>
Public Enum RF014Status
    Success = &H0
    AlreadyOpened = -1
    DeviceNotFound = -2
    DeviceNotCalibrated = -3
    DeviceFailed = -4
    InvalidHandle = -100
    InvalidArgument = -101
    OutOfRange = -102
    Cancelled = -103
    InvalidOperation = -104
    Failed = -105
    DriverError = -1000
End Enum

''' <summary>
''' Seven 4-byte fields make 28 bytes.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014BerSettings
    Public DataLength As Integer
    Public SyncLength As Integer
    Public MeasurementLength As Integer
    Public ClockPolarity As RF014BerClkPol
    Public DataPolarity As RF014BerDataPol
    Public EnablePolarity As RF014BerEnPol
    Public MeasurementMode As RF014BerMeasMode
End Structure

''' <summary>
''' Five 4-byte fields make 20 bytes, matching the current BER fields of RF014RxMonitor in type and
''' order.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF014BerResult
    Public State As RF014BerState
    Public MeasurementCount As Integer
    Public ReceiveCount As Integer
    Public ErrorCount As Integer
    Public ClockError As RF014Alarm
End Structure

''' <summary>
''' The states are numbered 0 to 4 in declared order, and only that integer is stored in BerState
''' and State fields.
''' </summary>
Public Enum RF014BerState
    Idle = 0
    Wait = 1
    Sync = 2
    Meas = 3
    [Stop] = 4
End Enum

''' <summary>
''' Unlike RF007AutoTuneCallback, this one receives progress as well as frequency and returns an
''' Integer, while RF014BasebandCallback returns nothing. The same keep-alive rule applies whenever
''' one of these is passed to unmanaged code.
''' </summary>
Public Delegate Function RF014AutoTuneCallback(progress As Double, frequency As Double) As Integer
Public Delegate Function RF014ProgressCallback(progress As Double) As Integer
Public Delegate Sub RF014BasebandCallback(progress As Double)
