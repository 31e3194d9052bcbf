Imports System.Text
Imports System.Runtime.InteropServices

''' <summary>
''' Holds only shared entry points into rf007sdk.dll and is never instantiated. The RF007_ functions
''' drive the FM side and the RF007AM_ functions the AM side of the same device handle. Every
''' function reports failure through its RF007Status (or RF007AMStatus) return value.
''' </summary>
Public NotInheritable Class RF007Sdk
    <DllImport("rf007sdk.dll", EntryPoint:="RF007_GetDeviceCount")> Public Shared Function GetDeviceCount(ByRef count As Integer) As RF007Status
    End Function

    ''' <summary>
    ''' The serials come back comma-separated in a buffer sized by the StringBuilder's capacity.
    ''' </summary>
    <DllImport("rf007sdk.dll", EntryPoint:="RF007_GetSerialNumbers", CharSet:=CharSet.Ansi)> Public Shared Function GetSerialNumbers(ByVal buffer As StringBuilder, ByVal count As Integer, ByRef actual As Integer) As RF007Status
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007_Open", CharSet:=CharSet.Ansi)> Public Shared Function Open(<[In]> ByVal serialNumber As String, ByRef handle As IntPtr) As RF007Status
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007_Close")> Public Shared Function Close(ByVal handle As IntPtr) As RF007Status
    End Function

    ''' <summary>
    ''' settings.Size must hold the structure size before the call.
    ''' </summary>
    <DllImport("rf007sdk.dll", EntryPoint:="RF007_GetSettingsEx")> Public Shared Function GetSettingsEx(ByVal handle As IntPtr, ByRef settings As RF007SettingsEx) As RF007Status
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007_SetSettingsEx")> Public Shared Function SetSettingsEx(ByVal handle As IntPtr, <[In]> ByRef settings As RF007SettingsEx) As RF007Status
    End Function

    ''' <summary>
    ''' Lowers the RF output until the radio's audio reaches target (SINAD, dB) and writes that
    ''' output level (dBm) to result.
    ''' </summary>
    <DllImport("rf007sdk.dll", EntryPoint:="RF007_ExecuteRxSensitivity")> Public Shared Function ExecuteRxSensitivity(ByVal handle As IntPtr, ByVal target As Double, ByRef result As Double, ByVal callback As RF007ProgressCallback) As RF007Status
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007AM_GetSettingsEx")> Public Shared Function AMGetSettingsEx(ByVal handle As IntPtr, ByRef settings As RF007AMSettingsEx) As RF007AMStatus
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007AM_SetSettingsEx")> Public Shared Function AMSetSettingsEx(ByVal handle As IntPtr, <[In]> ByRef settings As RF007AMSettingsEx) As RF007AMStatus
    End Function

    <DllImport("rf007sdk.dll", EntryPoint:="RF007AM_ExecuteRxSensitivity")> Public Shared Function AMExecuteRxSensitivity(ByVal handle As IntPtr, ByVal target As Double, ByRef result As Double, ByVal callback As RF007AMProgressCallback) As RF007AMStatus
    End Function

    ''' <summary>The length of the serial buffer.</summary>
    Public Shared ReadOnly SerialBufferLength As Integer = 16

    ''' <summary>Private constructor (not available, object cannot be instantiated).</summary>
    Private Sub New()

    End Sub
End Class
