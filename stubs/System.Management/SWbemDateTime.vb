' Stand-in for the COM class WbemScripting.SWbemDateTime, which converts WMI date strings; found by
' CreateObject through its ProgId.
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace WbemScripting

    <ProgId("WbemScripting.SWbemDateTime")>
    Public Class SWbemDateTime

        ''' <summary>A WMI date: yyyymmddHHMMSS.mmmmmm and the offset from UTC in minutes.</summary>
        Public Property Value As String

        ''' <summary>The date in this machine's local time.</summary>
        Public Function GetVarDate() As Date
            Dim time As DateTime = DateTime.ParseExact(Value.Substring(0, 21), "yyyyMMddHHmmss.ffffff", CultureInfo.InvariantCulture)
            Dim offset As New DateTimeOffset(time, TimeSpan.FromMinutes(Integer.Parse(Value.Substring(21), CultureInfo.InvariantCulture)))
            Return offset.LocalDateTime
        End Function

    End Class

End Namespace
