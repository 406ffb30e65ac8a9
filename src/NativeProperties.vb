Imports System.Runtime.InteropServices

''' <summary>
''' Wraps kernel32 GlobalMemoryStatusEx: a caller sets memoryInfo.dwLength to the structure's size,
''' passes memoryInfo by reference, and reads the filled byte counts and load percentage after a
''' True result.
''' </summary>
Public Class NativeProperties

    ''' <summary>
    ''' kernel32's MEMORYSTATUSEX: dwLength must hold the structure's size before the call.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure MEMORYSTATUSEX
        Public dwLength As UInteger
        Public dwMemoryLoad As UInteger
        Public ullTotalPhys As ULong
        Public ullAvailPhys As ULong
        Public ullTotalPageFile As ULong
        Public ullAvailPageFile As ULong
        Public ullTotalVirtual As ULong
        Public ullAvailVirtual As ULong
        Public ullAvailExtendedVirtual As ULong
    End Structure

    Public memoryInfo As MEMORYSTATUSEX

    ''' <summary>
    ''' SetLastError keeps the Win32 error of a False result for Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)> _
    Public Shared Function GlobalMemoryStatusEx(ByRef lpBuffer As MEMORYSTATUSEX) As <MarshalAs(UnmanagedType.Bool)> Boolean
    End Function

End Class
