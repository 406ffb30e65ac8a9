Imports Microsoft.Win32

''' <summary>
''' One performance counter as the counters combo lists it: its name, with the instance in
''' brackets where the category has instances.
''' </summary>
Public Class CounterDisplayItem

    Public ReadOnly Counter As PerformanceCounter
    Public ReadOnly IsCustom As Boolean

    Public Sub New(ByVal counter As PerformanceCounter)
        Me.Counter = counter
        ' A category created with PerformanceCounterCategory.Create is registered as a service
        ' whose Performance key names the framework's netfxperf.dll as its library.
        Dim perf As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & counter.CategoryName & "\Performance")
        If perf IsNot Nothing Then
            IsCustom = CStr(perf.GetValue("Library", "")).ToLower.EndsWith("netfxperf.dll")
            perf.Close()
        End If
    End Sub

    Public Overrides Function ToString() As String
        If Counter.InstanceName = "" Then Return Counter.CounterName
        Return Counter.CounterName & " (" & Counter.InstanceName & ")"
    End Function

End Class
