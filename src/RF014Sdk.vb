' Declares the native entry points of rf014sdk_130.dll as shared P/Invoke methods with empty
' bodies; the runtime binds each one by its EntryPoint name and every call returns an RF014Status
' for the caller to check. Open or GetHandle writes the IntPtr handle that nearly all later calls
' take as their first argument, and Close takes that same handle back. Results come back through
' ByRef parameters, caller-allocated buffers or objects passed in, and long operations report
' through delegates that the marshaler turns into native function pointers. The class only groups
' these declarations and a serial buffer size, and no instance of it can be made.
Imports System.Text
Imports System.Runtime.InteropServices

Public NotInheritable Class RF014Sdk
    ''' <summary>
    ''' Reports only major and minor; the Ex variant below adds a patch number through a third ByRef
    ''' byte.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetLibraryVersion")> Public Shared Function GetLibraryVersion(ByRef major As Byte, ByRef minor As Byte) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetLibraryVersionEx")> Public Shared Function GetLibraryVersionEx(ByRef major As Byte, ByRef minor As Byte, ByRef patch As Byte) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetDeviceCount")> Public Shared Function GetDeviceCount(ByVal system As RF014System, ByRef count As Integer) As RF014Status
    End Function

    ''' <summary>
    ''' The native side writes into the StringBuilder, so its capacity must be set before the call;
    ''' count is passed in, and actual is written back by the library for the caller to read.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetSerialNumbers", CharSet:=CharSet.Ansi)> Public Shared Function GetSerialNumbers(ByVal system As RF014System, ByVal buffer As StringBuilder, ByVal count As Integer, ByRef actual As Integer) As RF014Status
    End Function

    ''' <summary>
    ''' The serial number is marshaled as an ANSI string and only in, and the handle written on
    ''' success is the value passed to every handle-taking method here.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_Open", CharSet:=CharSet.Ansi)> Public Shared Function Open(ByVal system As RF014System, <[In]> ByVal serialNumber As String, ByRef handle As IntPtr) As RF014Status
    End Function

    ''' <summary>
    ''' Unlike Open, this takes no RF014System argument and looks the handle up by serial number
    ''' alone.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetHandle", CharSet:=CharSet.Ansi)> Public Shared Function GetHandle(<[In]> ByVal serialNumber As String, ByRef handle As IntPtr) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_Close")> Public Shared Function Close(ByVal handle As IntPtr) As RF014Status
    End Function

    ''' <summary>
    ''' There is no length parameter, so the StringBuilder must already hold enough capacity for the
    ''' serial; SerialBufferLength, declared at the end of the class, is the one buffer size defined
    ''' here.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetSerialNumber", CharSet:=CharSet.Ansi)> Public Shared Function GetSerialNumber(ByVal handle As IntPtr, ByVal buffer As StringBuilder) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetFirmwareVersion")> Public Shared Function GetFirmwareVersion(ByVal handle As IntPtr, ByRef major As Byte, ByRef minor As Byte) As RF014Status
    End Function

    ''' <summary>
    ''' Same as GetFirmwareVersion with an added patch byte, matching the pair of library version
    ''' calls above.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetFirmwareVersionEx")> Public Shared Function GetFirmwareVersionEx(ByVal handle As IntPtr, ByRef major As Byte, ByRef minor As Byte, ByRef patch As Byte) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetMode")> Public Shared Function SetMode(ByVal handle As IntPtr, ByVal mode As RF014Mode) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetTxRfFrequency")> Public Shared Function SetTxRfFrequency(ByVal handle As IntPtr, ByVal frequency As Double) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetTxBurstState")> Public Shared Function SetTxBurstState(ByVal handle As IntPtr, ByVal state As RF014State) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetRxRfOutMode")> Public Shared Function SetRxRfOutMode(ByVal handle As IntPtr, ByVal mode As RF014RfOutMode) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetRxRfOutFrequency")> Public Shared Function SetRxRfOutFrequency(ByVal handle As IntPtr, ByVal frequency As Double) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetRxRfOutLevel")> Public Shared Function SetRxRfOutLevel(ByVal handle As IntPtr, ByVal level As Double) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetPttState")> Public Shared Function SetPttState(ByVal handle As IntPtr, ByVal state As RF014State) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetRxBasebandDataType")> Public Shared Function SetRxBasebandDataType(ByVal handle As IntPtr, ByVal type As RF014BbType) As RF014Status
    End Function

    ''' <summary>
    ''' The three callbacks become native function pointers that stay valid only while the delegates
    ''' are reachable, so the caller must hold references to them at least until this call returns
    ''' or the garbage collector may free them mid-write.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_WriteCustomBasebandData", CharSet:=CharSet.Ansi)> Public Shared Function WriteCustomBasebandData(ByVal handle As IntPtr, <[In]> ByVal path As String, ByVal eraseCallback As RF014BasebandCallback, ByVal writeCallback As RF014BasebandCallback, ByVal verifyCallback As RF014BasebandCallback) As RF014Status
    End Function

    ''' <summary>
    ''' The settings structure is passed by reference but marked In, so any change the native side
    ''' makes is not copied back; dataSize is passed separately and is not checked against the array
    ''' length here.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetBerSettings")> Public Shared Function SetBerSettings(ByVal handle As IntPtr, <[In]> ByRef settings As RF014BerSettings, <[In]> ByVal data As Byte(), ByVal dataSize As Integer) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetLimits")> Public Shared Function GetLimits(ByVal handle As IntPtr, ByRef limits As RF014Limits) As RF014Status
    End Function

    ''' <summary>
    ''' Unlike GetLimits and GetSettings, the argument goes ByVal with In and Out, so results reach
    ''' the caller only through the instance it passes in, not through a new value.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetSupports")> Public Shared Function GetSupports(ByVal handle As IntPtr, <[In], Out> ByVal supports As RF014Supports) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetSettings")> Public Shared Function GetSettings(ByVal handle As IntPtr, ByRef settings As RF014Settings) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_CheckCustomBasebandData", CharSet:=CharSet.Ansi)> Public Shared Function CheckCustomBasebandData(ByVal handle As IntPtr, <[In]> ByVal path As String, ByRef state As RF014BbState) As RF014Status
    End Function

    ''' <summary>
    ''' The caller allocates the data array; it is marked Out so only its contents are copied back,
    ''' and dataSize travels both ways through ByRef.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetBerSettings")> Public Shared Function GetBerSettings(ByVal handle As IntPtr, ByRef settings As RF014BerSettings, <[Out]> ByVal data As Byte(), ByRef dataSize As Integer) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetTxMonitor")> Public Shared Function GetTxMonitor(ByVal handle As IntPtr, ByRef monitor As RF014TxMonitor) As RF014Status
    End Function

    ''' <summary>
    ''' Passed ByVal without ByRef, unlike GetTxMonitor just above, so any result comes back only
    ''' through the instance the caller supplies.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetTxMonitorEx")> Public Shared Function GetTxMonitorEx(ByVal handle As IntPtr, ByVal monitor As RF014TxMonitorEx) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetRxMonitor")> Public Shared Function GetRxMonitor(ByVal handle As IntPtr, ByRef monitor As RF014RxMonitor) As RF014Status
    End Function

    ''' <summary>
    ''' Searches between the two frequencies and writes its outcome to result; the callback delegate
    ''' needs the same lifetime care as the baseband callbacks.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteAutoTune")> Public Shared Function ExecuteAutoTune(ByVal handle As IntPtr, ByVal startFrequency As Double, ByVal stopFrequency As Double, ByRef result As Double, ByVal callback As RF014AutoTuneCallback) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteAdjustRange")> Public Shared Function ExecuteAdjustRange(ByVal handle As IntPtr) As RF014Status
    End Function

    ''' <summary>
    ''' Start, Stop and Clear take only the handle, so any BER parameters must be applied earlier
    ''' through SetBerSettings.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_StartBerMeasurement")> Public Shared Function StartBerMeasurement(ByVal handle As IntPtr) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_StopBerMeasurement")> Public Shared Function StopBerMeasurement(ByVal handle As IntPtr) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ClearBerMeasurement")> Public Shared Function ClearBerMeasurement(ByVal handle As IntPtr) As RF014Status
    End Function

    ''' <summary>
    ''' Fills the same RF014TxMonitor structure that GetTxMonitor returns, while reporting progress
    ''' through the callback during the call.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteTxAnalysis")> Public Shared Function ExecuteTxAnalysis(ByVal handle As IntPtr, ByRef result As RF014TxMonitor, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function


    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteTxDeviation")> Public Shared Function ExecuteTxDeviation(ByVal handle As IntPtr, ByRef result As RF014TxDeviation, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function


    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteTxAdjacentChannel")> Public Shared Function ExecuteTxAdjacentChannel(ByVal handle As IntPtr, ByRef result As RF014TxAdjacentChannel, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function


    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteTxHarmonics")> Public Shared Function ExecuteTxHarmonics(ByVal handle As IntPtr, ByRef result As RF014TxHarmonics, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteRxAfLevel")> Public Shared Function ExecuteRxAfLevel(ByVal handle As IntPtr, ByRef result As Double, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function

    ''' <summary>
    ''' Takes target as input and writes two outputs, result and afLevel, both passed ByRef.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteRxAfLevelSensitivity")> Public Shared Function ExecuteRxAfLevelSensitivity(ByVal handle As IntPtr, ByVal target As Double, ByRef result As Double, ByRef afLevel As Double, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteRxBer")> Public Shared Function ExecuteRxBer(ByVal handle As IntPtr, ByRef result As RF014BerResult, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function

    ''' <summary>
    ''' Like the AF level sensitivity call but writes a full RF014BerResult alongside the Double
    ''' result.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_ExecuteRxBerSensitivity")> Public Shared Function ExecuteRxBerSensitivity(ByVal handle As IntPtr, ByVal target As Double, ByRef result As Double, ByRef berResult As RF014BerResult, ByVal callback As RF014ProgressCallback) As RF014Status
    End Function

    ''' <summary>
    ''' The support query, setter and getter for this option form a trio; checking support first
    ''' lets a caller skip the setter when RF014Support says it is unavailable.
    ''' </summary>
    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetTxT98Fsk4BypassInverseSincSupported")> Public Shared Function GetTxT98Fsk4BypassInverseSincSupported(ByVal handle As IntPtr, ByRef support As RF014Support) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_SetTxT98Fsk4BypassInverseSinc")> Public Shared Function SetTxT98Fsk4BypassInverseSinc(ByVal handle As IntPtr, ByVal state As RF014State) As RF014Status
    End Function

    <DllImport("rf014sdk_130.dll", EntryPoint:="RF014_GetTxT98Fsk4BypassInverseSinc")> Public Shared Function GetTxT98Fsk4BypassInverseSinc(ByVal handle As IntPtr, ByRef state As RF014State) As RF014Status
    End Function

    ''' <summary>The length of the serial buffer.</summary>
    Public Shared ReadOnly SerialBufferLength As Integer = 16

    ''' <summary>Private constructor (not available, object cannot be instantiated).</summary>
    Private Sub New()

    End Sub
End Class
