' Declares the data shapes for exchanging settings, limits, monitor readings and capability flags
' with an RF test device. The FM-style set carries deviation, tone and DCS fields, and the AM set
' carries modulation depth instead. Status codes and callback signatures are declared alongside.
' Every structure uses sequential layout with 4-byte packing, so fields sit in declared order and
' a Double directly follows a 4-byte enum or Integer with no padding. The Ex structures repeat
' their base fields behind a leading Size Integer and append newer fields at the end.
Imports System.Runtime.InteropServices

''' <summary>
''' Like every enum here, the underlying type is Integer, so each enum field takes 4 bytes in the
''' packed layouts, and the explicit values are the integers actually stored in a structure.
''' </summary>
Public Enum RF007Mode
    TxTest = 0
    RxTest = 1
End Enum

Public Enum RF007AfGenMode
    Off = 0
    Internal = 1
    External = 2
End Enum

''' <summary>
''' Values 0 to 6 match RF007AMAfFilter one for one; 7 has no AM counterpart, so a value cast from
''' this enum to RF007AMAfFilter keeps its name only for 0 to 6.
''' </summary>
Public Enum RF007AfFilter
    None = 0
    Lpf300Hz = 1
    Lpf3kHz = 2
    Hpf300Hz = 3
    Bpf300Hz3kHz = 4
    CMessage = 5
    CcittP53 = 6
    WirelessMic800MHzTone = 7
End Enum

Public Enum RF007RfOutMode
    Off = 0
    Cw = 1
    [Mod] = 2
End Enum

Public Enum RF007State
    Disable = 0
    Enable = 1
End Enum

Public Enum RF007Reference
    Internal = 0
    External = 1
End Enum

Public Enum RF007Alarm
    None = 0
    [Set] = 1
End Enum

''' <summary>
''' Sixteen Doubles (128 bytes) come first, followed by Reference and eight alarm flags (36 bytes),
''' 164 bytes in total. TxAfDistortion, RxAfLevel and RxAfDistortion carry no unit comment, unlike
''' their neighbours.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007Monitor
    Public BatteryVoltage As Double                             ' V
    Public Temperature As Double                                ' Cel
    Public TxRfPower As Double                                  ' dBm
    Public TxAfDeviationPlusPeak As Double                      ' Hz
    Public TxAfDeviationMinusPeak As Double                     ' Hz
    Public TxAfDeviationPeakToPeak As Double                    ' Hz
    Public TxAfLevel As Double                                  ' dBm
    Public TxAfDistortion As Double
    Public TxRfFrequency As Double                              ' Hz
    Public TxDeltaFrequency As Double                           ' Hz
    Public TxAfFrequency As Double                              ' Hz
    Public RxDeviationMonitorPlusPeak As Double                 ' Hz
    Public RxDeviationMonitorMinusPeak As Double                ' Hz
    Public RxDeviationMonitorPeakToPeak As Double               ' Hz
    Public RxAfLevel As Double
    Public RxAfDistortion As Double
    Public Reference As RF007Reference
    Public BatteryLow As RF007Alarm
    Public BatteryOver As RF007Alarm
    Public TemperatureOver As RF007Alarm
    Public PllUnlock As RF007Alarm
    Public QmodUnlock As RF007Alarm
    Public TxRfPowerOver As RF007Alarm
    Public TxRfFrequencyError As RF007Alarm
    Public RxSgUnleveled As RF007Alarm
End Structure

''' <summary>
''' Mode at offset 0 is followed by TxRfFrequency at offset 4, not 8, because Pack 4 caps Double
''' alignment at 4 bytes. Nine Doubles and nine enums give 108 bytes. Reordering fields or changing
''' a field's type shifts every later offset and changes the layout.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007Settings
    Public Mode As RF007Mode
    Public TxRfFrequency As Double                      ' Hz
    Public TxAfGenMode As RF007AfGenMode
    Public TxAfGenFrequency As Double                   ' Hz
    Public TxAfGenLevel As Double                       ' dBm
    Public TxAfFilter As RF007AfFilter
    Public RxRfOutMode As RF007RfOutMode
    Public RxRfOutFrequency As Double                   ' Hz
    Public RxRfOutLevel As Double                       ' dBm
    Public RxAfGenMode As RF007AfGenMode
    Public RxAfGenFrequency As Double                   ' Hz
    Public RxAfGenDeviation As Double                   ' Hz
    Public RxToneGenState As RF007State
    Public RxToneGenFrequency As Double                 ' Hz
    Public RxToneGenDeviation As Double                 ' Hz
    Public RxAfFilter As RF007AfFilter
    Public AfCounterLpfState As RF007State
    Public PttState As RF007State
End Structure

''' <summary>
''' Holds seven Max/Min/Resolution triples of Doubles (RF frequency, RF level, AF frequency, AF
''' level, AF deviation, tone frequency, tone deviation), 168 bytes, with no enum fields.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007Limits
    Public MaxRfFrequency As Double                     ' Hz
    Public MinRfFrequency As Double                     ' Hz
    Public RfFrequencyResolution As Double              ' Hz
    Public MaxRfLevel As Double                         ' dBm
    Public MinRfLevel As Double                         ' dBm
    Public RfLevelResolution As Double                  ' dBm
    Public MaxAfFrequency As Double                     ' Hz
    Public MinAfFrequency As Double                     ' Hz
    Public AfFrequencyResolution As Double              ' Hz
    Public MaxAfLevel As Double                         ' dBm
    Public MinAfLevel As Double                         ' dBm
    Public AfLevelResolution As Double                  ' dBm
    Public MaxAfDeviation As Double                     ' Hz
    Public MinAfDeviation As Double                     ' Hz
    Public AfDeviationResolution As Double              ' Hz
    Public MaxToneFrequency As Double                   ' Hz
    Public MinToneFrequency As Double                   ' Hz
    Public ToneFrequencyResolution As Double            ' Hz
    Public MaxToneDeviation As Double                   ' Hz
    Public MinToneDeviation As Double                   ' Hz
    Public ToneDeviationResolution As Double            ' Hz
End Structure

''' <summary>
''' The RF007AM enums repeat the RF007 names and values but are distinct types, so under Option
''' Strict On assigning one to the other needs an explicit cast even though the integers match.
''' </summary>
Public Enum RF007AMMode
    TxTest = 0
    RxTest = 1
End Enum

Public Enum RF007AMAfGenMode
    Off = 0
    Internal = 1
    External = 2
End Enum

Public Enum RF007AMAfFilter
    None = 0
    Lpf300Hz = 1
    Lpf3kHz = 2
    Hpf300Hz = 3
    Bpf300Hz3kHz = 4
    CMessage = 5
    CcittP53 = 6
End Enum

Public Enum RF007AMRfOutMode
    Off = 0
    Cw = 1
    [Mod] = 2
End Enum

Public Enum RF007AMState
    Disable = 0
    Enable = 1
End Enum

Public Enum RF007AMReference
    Internal = 0
    External = 1
End Enum

Public Enum RF007AMAlarm
    None = 0
    [Set] = 1
End Enum

''' <summary>
''' Zero is Success and every failure is negative. Device-level codes run from -1 to -4, argument
''' and operation codes from -100 to -106, and DriverError is -1000.
''' </summary>
Public Enum RF007Status
    Success = 0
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
    NotSupported = -106
    DriverError = -1000
End Enum

''' <summary>
''' Has the same names and values as RF007Status, so a status can be carried between the two types
''' by casting its integer.
''' </summary>
Public Enum RF007AMStatus
    Success = 0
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
    NotSupported = -106
    DriverError = -1000
End Enum

''' <summary>
''' Holds the RF007Settings fields in the same order, shifted 4 bytes by the leading Size, with the
''' four DCS fields appended: 4 + 108 + 20 = 132 bytes. A VB Structure cannot initialize instance
''' fields, so a new instance has Size 0 until code assigns it, whereas RF014TxMonitorEx, a class,
''' sets its Size on New.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007SettingsEx
    Public Size As Integer
    Public Mode As RF007Mode
    Public TxRfFrequency As Double                      ' Hz
    Public TxAfGenMode As RF007AfGenMode
    Public TxAfGenFrequency As Double                   ' Hz
    Public TxAfGenLevel As Double                       ' dBm
    Public TxAfFilter As RF007AfFilter
    Public RxRfOutMode As RF007RfOutMode
    Public RxRfOutFrequency As Double                   ' Hz
    Public RxRfOutLevel As Double                       ' dBm
    Public RxAfGenMode As RF007AfGenMode
    Public RxAfGenFrequency As Double                   ' Hz
    Public RxAfGenDeviation As Double                   ' Hz
    Public RxToneGenState As RF007State
    Public RxToneGenFrequency As Double                 ' Hz
    Public RxToneGenDeviation As Double                 ' Hz
    Public RxAfFilter As RF007AfFilter
    Public AfCounterLpfState As RF007State
    Public PttState As RF007State
    Public RxDcsGenState As RF007State
    Public RxDcsGenCode As Integer
    Public RxDcsGenDeviation As Double                  ' Hz
    Public RxDcsGenInvert As RF007State
End Structure

''' <summary>
''' Size at offset 0 puts MaxRfFrequency at offset 4. The seven RF007Limits triples plus a DCS
''' deviation triple make 24 Doubles, so the total is 4 + 24 × 8 = 196 bytes.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007LimitsEx
    Public Size As Integer
    Public MaxRfFrequency As Double                     ' Hz
    Public MinRfFrequency As Double                     ' Hz
    Public RfFrequencyResolution As Double              ' Hz
    Public MaxRfLevel As Double                         ' dBm
    Public MinRfLevel As Double                         ' dBm
    Public RfLevelResolution As Double                  ' dBm
    Public MaxAfFrequency As Double                     ' Hz
    Public MinAfFrequency As Double                     ' Hz
    Public AfFrequencyResolution As Double              ' Hz
    Public MaxAfLevel As Double                         ' dBm
    Public MinAfLevel As Double                         ' dBm
    Public AfLevelResolution As Double                  ' dBm
    Public MaxAfDeviation As Double                     ' Hz
    Public MinAfDeviation As Double                     ' Hz
    Public AfDeviationResolution As Double              ' Hz
    Public MaxToneFrequency As Double                   ' Hz
    Public MinToneFrequency As Double                   ' Hz
    Public ToneFrequencyResolution As Double            ' Hz
    Public MaxToneDeviation As Double                   ' Hz
    Public MinToneDeviation As Double                   ' Hz
    Public ToneDeviationResolution As Double            ' Hz
    Public MaxDcsDeviation As Double                     ' Hz
    Public MinDcsDeviation As Double                     ' Hz
    Public DcsDeviationResolution As Double              ' Hz
End Structure

''' <summary>
''' RF007Monitor's 164 bytes follow Size, then two DCS code Integers, giving 176 bytes. As with the
''' other Ex structures, Size starts at 0 in a new instance.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007MonitorEx
    Public Size As Integer
    Public BatteryVoltage As Double                             ' V
    Public Temperature As Double                                ' Cel
    Public TxRfPower As Double                                  ' dBm
    Public TxAfDeviationPlusPeak As Double                      ' Hz
    Public TxAfDeviationMinusPeak As Double                     ' Hz
    Public TxAfDeviationPeakToPeak As Double                    ' Hz
    Public TxAfLevel As Double                                  ' dBm
    Public TxAfDistortion As Double
    Public TxRfFrequency As Double                              ' Hz
    Public TxDeltaFrequency As Double                           ' Hz
    Public TxAfFrequency As Double                              ' Hz
    Public RxDeviationMonitorPlusPeak As Double                 ' Hz
    Public RxDeviationMonitorMinusPeak As Double                ' Hz
    Public RxDeviationMonitorPeakToPeak As Double               ' Hz
    Public RxAfLevel As Double
    Public RxAfDistortion As Double
    Public Reference As RF007Reference
    Public BatteryLow As RF007Alarm
    Public BatteryOver As RF007Alarm
    Public TemperatureOver As RF007Alarm
    Public PllUnlock As RF007Alarm
    Public QmodUnlock As RF007Alarm
    Public TxRfPowerOver As RF007Alarm
    Public TxRfFrequencyError As RF007Alarm
    Public RxSgUnleveled As RF007Alarm
    Public TxDcsNormarizedCode As Integer
    Public TxDcsInvertedCode As Integer
End Structure

''' <summary>
''' Holds only signal-generator and receive-filter fields, with depth in place of deviation and no
''' Mode, tone or PTT fields. Four 4-byte fields and four Doubles make 48 bytes. RxAfGenDepth has no
''' unit comment, while RF007AMLimitsEx marks its depth limits in percent.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007AMSettingsEx
    Public Size As Integer
    Public RxRfOutMode As RF007AMRfOutMode
    Public RxRfOutFrequency As Double                   ' Hz
    Public RxRfOutLevel As Double                       ' dBm
    Public RxAfGenMode As RF007AMAfGenMode
    Public RxAfGenFrequency As Double                   ' Hz
    Public RxAfGenDepth As Double
    Public RxAfFilter As RF007AMAfFilter
End Structure

''' <summary>
''' Size plus four Max/Min/Resolution triples of Doubles gives 4 + 12 × 8 = 100 bytes.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007AMLimitsEx
    Public Size As Integer
    Public MaxRfFrequency As Double                     ' Hz
    Public MinRfFrequency As Double                     ' Hz
    Public RfFrequencyResolution As Double              ' Hz
    Public MaxRfLevel As Double                         ' dBm
    Public MinRfLevel As Double                         ' dBm
    Public RfLevelResolution As Double                  ' dBm
    Public MaxAfFrequency As Double                     ' Hz
    Public MinAfFrequency As Double                     ' Hz
    Public AfFrequencyResolution As Double              ' Hz
    Public MaxAfDepth As Double                         ' %
    Public MinAfDepth As Double                         ' %
    Public AfDepthResolution As Double                  ' %
End Structure

''' <summary>
''' Size, seven Doubles and seven 4-byte enums make 88 bytes. Unlike RF007MonitorEx, there are no Tx
''' measurements and no TxRfPowerOver or TxRfFrequencyError alarms.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007AMMonitorEx
    Public Size As Integer
    Public BatteryVoltage As Double                             ' V
    Public Temperature As Double                                ' Cel
    Public RxDepthMonitorPlusPeak As Double
    Public RxDepthMonitorMinusPeak As Double
    Public RxDepthMonitorPeakToPeak As Double
    Public RxAfLevel As Double                                  ' dBm
    Public RxAfDistortion As Double
    Public Reference As RF007AMReference
    Public BatteryLow As RF007AMAlarm
    Public BatteryOver As RF007AMAlarm
    Public TemperatureOver As RF007AMAlarm
    Public PllUnlock As RF007AMAlarm
    Public QmodUnlock As RF007AMAlarm
    Public RxSgUnleveled As RF007AMAlarm
End Structure

Public Enum RF007Support
    NotSupported = 0
    Supported = 1
End Enum

''' <summary>
''' Size plus three 4-byte flags gives 16 bytes, and each flag holds an RF007Support value of 0 or
''' 1.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=4)>
Public Structure RF007Supports
    Public Size As Integer
    Public RxDcsGen As RF007Support
    Public TxDcsDecode As RF007Support
    Public TxWirelessMic800MHzTone As RF007Support
End Structure


''' <summary>
''' If an instance of any of these delegates is handed to unmanaged code as a function pointer, it
''' must stay referenced from managed code for as long as that code may call it, or the garbage
''' collector can reclaim it. RF007AutoTuneCallback returns nothing, while both progress callbacks
''' return an Integer to their caller.
''' </summary>
Public Delegate Sub RF007AutoTuneCallback(frequency As Double)
Public Delegate Function RF007ProgressCallback(progress As Double) As Integer
Public Delegate Function RF007AMProgressCallback(progress As Double) As Integer
