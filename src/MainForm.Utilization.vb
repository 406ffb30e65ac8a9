' Gathers CPU details through WMI, memory and page-file figures through GlobalMemoryStatusEx, and
' live CPU load through performance counters, then shows them on the form. Loading_RAM_and_CPU
' reads memory, then CPU data, displays the CPU data, and starts two timers. TimerUpdate refreshes
' the memory labels and bars, and TimerCpuLoad refreshes the load meters. The collectors write to
' shared form fields and the display code reads those fields, so a collector must run before the
' code that shows its values. Memory and CPU readings run only when the UI culture starts with
' "de-". A separate counter browser polls whichever performance counter is selected in a combo
' box.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports System.Management
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.ServiceProcess
Imports SMGRpro.GUILanguages
Imports SMGRpro.Processes
Imports SMGRpro.Classes
Imports SMGRpro.GuiFiles
Imports spstph
Imports spstph.Classes
Imports spstph.Properties

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Walks every Win32_Processor instance and writes each property into its own field. Each later
    ''' instance overwrites the earlier one, so the fields end up describing the last processor WMI
    ''' returns. Each property has its own Try, so a missing or null value sets only that field to
    ''' "n.a." and the others still fill in.
    ''' </summary>
    Private Sub GetCPUInfo()

        Dim mgtEnumCPU As Management.ManagementObjectCollection.ManagementObjectEnumerator
        Dim mgtSearcherCPU As ManagementObjectSearcher
        Dim mgtQueryCPU As SelectQuery
        Dim mgtInstCPU As ManagementObject
        Dim strTemp As String = ""

        mgtQueryCPU = New SelectQuery("Win32_Processor")
        mgtSearcherCPU = New ManagementObjectSearcher(mgtQueryCPU)

        Try
            mgtEnumCPU = mgtSearcherCPU.Get().GetEnumerator
            While mgtEnumCPU.MoveNext
                mgtInstCPU = CType(mgtEnumCPU.Current, ManagementObject)
                ' Pumps the message loop between instances so the window stays responsive while
                ' WMI answers.
                System.Windows.Forms.Application.DoEvents()

                Try
                    _CPUAddressWidth = mgtInstCPU.Properties("AddressWidth").Value.ToString.Trim & " bit"
                Catch exCommon As Exception
                    _CPUAddressWidth = "n.a."
                End Try

                Try
                    _CPUDescription = mgtInstCPU.Properties("Description").Value.ToString.Trim
                Catch exCommon As Exception
                    _CPUDescription = "n.a."
                End Try

                Try
                    _CPUFSBSpeed = mgtInstCPU.Properties("ExtClock").Value.ToString & " MHz"
                Catch exCommon As Exception
                    _CPUFSBSpeed = "n.a."
                End Try

                Try
                    ' WMI reports L2CacheSize in KB, so it is multiplied by 1024 to get bytes. For
                    ' example, 512 becomes 524288 bytes before FormatBytes.
                    _CPUL2CacheSize = FormatBytes(CULng(CType(mgtInstCPU.Properties("L2CacheSize").Value, Double) * 1024.0R))
                Catch exCommon As Exception
                    _CPUL2CacheSize = "n.a."
                End Try


                Try
                    ' L2CacheSpeed comes in MHz. Multiplying by 1,000,000 gives hertz for
                    ' FormatHertz.
                    _CPUL2CacheSpeed = FormatHertz(CType(mgtInstCPU.Properties("L2CacheSpeed").Value, Double) * 1000000.0R)
                Catch exCommon As Exception
                    _CPUL2CacheSpeed = "n.a."
                End Try

                Try
                    _CPUManufacturer = mgtInstCPU.Properties("Manufacturer").Value.ToString.Trim
                Catch exCommon As Exception
                    _CPUManufacturer = "n.a."
                End Try

                Try
                    _CPUName = mgtInstCPU.Properties("Name").Value.ToString.Trim
                Catch exCommon As Exception
                    _CPUName = "n.a."
                End Try

                Try
                    _CPUSocket = mgtInstCPU.Properties("SocketDesignation").Value.ToString.Trim
                Catch exCommon As Exception
                    _CPUSocket = "n.a."
                End Try

                Try
                    ' CurrentClockSpeed is in MHz. For example, 2400 becomes 2.4e9 Hz.
                    _CPUSpeed = FormatHertz(CType(mgtInstCPU.Properties("CurrentClockSpeed").Value, Double) * 1000000.0R)
                Catch exCommon As Exception
                    _CPUSpeed = "n.a."
                End Try

                Try
                    _CPUNumberOfCPUs = GetPhysicalCPUs()
                Catch exCommon As Exception
                    _CPUNumberOfCPUs = "n.a."
                End Try
            End While

        Finally
            ' The enumerator is Nothing if Get() threw before it was assigned, so it is disposed
            ' only when present.
            If (Not (mgtEnumCPU Is Nothing)) Then
                mgtEnumCPU.Dispose()
            End If
        End Try
        mgtSearcherCPU.Dispose()

    End Sub

    ''' <summary>
    ''' Maps core indexes 0 to 3 to four fixed counters. Any other index matches no Case and ends
    ''' without a Return, so VB yields the default 0. A counter error also gives 0.
    ''' </summary>
    Private Function GetCPULoadPercentage(ByVal cpu As Integer) As Integer
        Try
            Select Case cpu
                Case 0
                    Return CInt(PerformanceCounterCpu0.NextValue())
                Case 1
                    Return CInt(PerformanceCounterCpu1.NextValue())
                Case 2
                    Return CInt(PerformanceCounterCPU2.NextValue())
                Case 3
                    Return CInt(PerformanceCounterCPU3.NextValue())
            End Select
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads the total-CPU counter and returns 0 if the read fails.
    ''' </summary>
    Private Function GetCPULoadPercentage() As Integer
        Try
            Return CInt(PerformanceCounterCPUTotal.NextValue())
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the logical processor count, which callers use to decide how many per-core meters to
    ''' update.
    ''' </summary>
    Private Shared Function GetCPUNumberOfCPUs() As Integer
        Try
            Return Environment.ProcessorCount
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 when clsCPUCount fails, so callers never see an exception from this method.
    ''' </summary>
    Private Shared Function GetPhysicalCPUs() As Integer
        Try
            Dim Counter As New clsCPUCount
            Return Counter.AnzahlPhysikalischeProzessoren
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies the fields filled by GetCPUInfo into labels, so GetCPUInfo must run first. Nothing
    ''' here sets _ReceivedCPUName, so the guard depends on code outside this method.
    ''' </summary>
    Private Sub DisplayCPUInfo()

        If Not _ReceivedCPUName Then
            Try
                ' Cores come from the logical processor count, while CPUs come from the physical
                ' count stored by GetCPUInfo.
                LabelNumCpu.Text = "Number of Cores: " & GetCPUNumberOfCPUs()
                LabelCPUCount.Text = "Number of CPUs: " & _CPUNumberOfCPUs
                LabelManufacturer.Text = "Manufacturer: " & _CPUManufacturer
                LabelDescription.Text = _CPUDescription
                LabelName.Text = _CPUName
                LabelCpuSpeed.Text = "Speed: " & _CPUSpeed
                LabelFsbSpeed.Text = "FSB: " & _CPUFSBSpeed

                'Handling for cache
                If Val(_CPUL2CacheSize) > 0 Then
                    LabelL2CacheSize.Text = "L2 Cache: " & _CPUL2CacheSize
                Else
                    LabelL2CacheSize.Text = "L2 Cache: Not Present or Unknown"
                End If

                ' Val reads only a leading number, so the "n.a." fallback yields 0 and the
                ' "Unknown" text is used. The same holds for the cache size check above.
                If Val(_CPUL2CacheSpeed) > 0 Then
                    LabelL2CacheSpeed.Text = "L2 Cache Speed: " & _CPUL2CacheSpeed
                Else
                    LabelL2CacheSpeed.Text = "L2 Cache Speed: Unknown"
                End If

                LabelSocket.Text = _CPUSocket

            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Leaves at once unless the UI culture starts with "de-". That leaves every memory field and
    ''' bar as it was.
    ''' </summary>
    Private Sub GetMemoryInfo()
        Try
            Dim currentUiLanguage As String = Thread.CurrentThread.CurrentUICulture.ToString()
            If Not currentUiLanguage.ToLower.StartsWith("de-") Then
                Return
            End If
        Catch ex As Exception

        End Try

        Try
            ' GlobalMemoryStatusEx requires dwLength to hold the structure's size before the call,
            ' so this must come first.
            _Native.memoryInfo.dwLength = Marshal.SizeOf(_Native.memoryInfo)
        Catch ex As Exception
        End Try

        Try
            NativeProperties.GlobalMemoryStatusEx(_Native.memoryInfo)
        Catch ex As Exception
        End Try

        Try
            ' These two lines follow GlobalMemoryStatusEx, so they show the figures just read. The
            ' bar counts KB, as the page file bar does, so that it fits in an Integer.
            pbUsedRAM.Maximum = CInt(_Native.memoryInfo.ullTotalPhys / 1024)
        Catch ex As Exception

        End Try

        Try
            ' Shows total physical memory in bytes formatted by MakeNiceSize.
            lbTotalPhysRAM.Text = MakeNiceSize(CLng(_Native.memoryInfo.ullTotalPhys))
        Catch ex As Exception

        End Try

        'Physical Memory
        Try
            _TotalPhysicalMemory = _Native.memoryInfo.ullTotalPhys
        Catch ex As Exception
        End Try

        Try
            _AvailablePhysicalMemory = _Native.memoryInfo.ullAvailPhys
        Catch ex As Exception
        End Try
        'End Physical Memory

        'Start Page File
        Try
            _TotalPageFileSize = _Native.memoryInfo.ullTotalPageFile
        Catch ex As Exception
        End Try

        Try
            _AvailablePageFileSize = _Native.memoryInfo.ullAvailPageFile
        Catch ex As Exception
        End Try

        Try
            ' Gives the free share of RAM. For example, 4 GB available of 16 GB gives 25. If the
            ' total is 0, the Double division gives a non-finite value, CInt throws, and the
            ' previous percentage remains.
            _PercentFreePhysicalMemory = CInt(Math.Round(_AvailablePhysicalMemory / _TotalPhysicalMemory * 100))

        Catch ex As Exception
        End Try

        Try
            ' Gives the used share of the page file. For example, 20 GB total and 12 GB available
            ' gives 40.
            _PercentUsedPage = CInt(Math.Round((_TotalPageFileSize - _AvailablePageFileSize) / _TotalPageFileSize * 100))
        Catch ex As Exception
        End Try

        Try
            ' Depends on the free percentage computed above. With 25 free, this gives 75.
            _PercentPhysicalMemoryUsed = 100 - _PercentFreePhysicalMemory
        Catch ex As Exception
        End Try

        Try
            _LastPcent = _PercentFreePhysicalMemory
        Catch ex As Exception
        End Try

        'The Try Catch blocks guard against an overflow of numbers due to limited storage

        Try
            ' Stores the used page file in KB so the page-file bar matches _TotalPageFile, which
            ' is also in KB. For example, 8 GB used gives 8388608.
            _UsedPageFileSize = CType((_TotalPageFileSize - _AvailablePageFileSize) / 1024, UInt64)
        Catch ex As Exception
        End Try
        Try
            _UsedPageFileNiceSize = MakeNiceSize(CLng(_TotalPageFileSize - _AvailablePageFileSize))
        Catch ex As Exception
        End Try
        Try
            _UsedRAMPhysicalNiceSize = MakeNiceSize(CLng(_TotalPhysicalMemory - _AvailablePhysicalMemory))
        Catch ex As Exception
        End Try

        Try
            ' Stored in bytes. TimerUpdate_Tick divides it by 1024 to match pbUsedRAM's KB scale.
            _UsedRAM = _TotalPhysicalMemory - _AvailablePhysicalMemory
        Catch ex As Exception
        End Try

        Try
            _TotalPageFileSize = _Native.memoryInfo.ullTotalPageFile
        Catch ex As Exception
        End Try

        Try
            _TotalPageFileNiceSize = MakeNiceSize(CLng(_Native.memoryInfo.ullTotalPageFile))
        Catch ex As Exception
        End Try

        Try
            ' Stores the total page file in KB, which becomes pbUsedPagefile.Maximum on the next
            ' tick.
            _TotalPageFile = CLng(_Native.memoryInfo.ullTotalPageFile / 1024)
        Catch ex As Exception
        End Try

        Try
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs the startup sequence: OS version check, culture check, first memory and CPU read, CPU
    ''' display, then the timers. Both early returns leave the timers stopped.
    ''' </summary>
    Private Sub Loading_RAM_and_CPU()

        'Start getting the operating system version
        _OperatingSystemMajorVersion = System.Environment.OSVersion.Version.Major
        'End getting the operating system version

        'Operating system cannot be any older than Windows 2000 / Windows XP (version 5)
        If _OperatingSystemMajorVersion < 5.0F Then
            ' Shown when the major version is below 5. The method then returns without reading
            ' anything.
            MessageBox.Show("This application is designed to work only on Windows XP, Windows Server 2003, Windows Vista, Windows Server 2008 or above." & vbCrLf & My.Application.Info.Title & " is shutting down now.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Try
            Dim currentUiLanguage As String = Thread.CurrentThread.CurrentUICulture.ToString()
            If Not currentUiLanguage.ToLower.StartsWith("de-") Then
                ' The German notice appears when the culture is not German, and nothing is read or
                ' started.
                llRAMStatus.Text =
                    "Die Berechnung und die Aktualisierung von verfügbarem Speicher, Auslagerungsdatei und CPU Info wird nur bei deutschen Betriebssystemen untertstützt!"

                Return
            End If
        Catch ex As Exception

        End Try

        System.Windows.Forms.Application.DoEvents()   'Is still needed for a very quickly update of the informations 

        ' Memory is read first, then CPU data. DisplayCPUInfo must follow GetCPUInfo because it
        ' only shows the fields GetCPUInfo sets.
        GetMemoryInfo()
        GetCPUInfo()
        DisplayCPUInfo()

        'Start the timers
        TimerUpdate.Start()
        ' Both timers start only after the first reading, so their first ticks see filled fields.
        TimerCpuLoad.Start()

        'Pause until the program is initially visible so that the Taskmanager cannot cause a crash upon the initial loading
        Dim t As DateTime = DateTime.Now

        ' Spins for about two seconds while pumping messages, so the window can paint before the
        ' caller continues.
        While DateTime.Now <= t.AddSeconds(2)
            System.Windows.Forms.Application.DoEvents()
        End While
        Me.Refresh() 'Refresh the window to be certain that all information is current and the formatting is correct
    End Sub

    ''' <summary>
    ''' Halts both timers so no further memory or load updates reach the controls.
    ''' </summary>
    Private Sub EndRAM_Monitoring()
        TimerUpdate.Stop()
        TimerCpuLoad.Stop()
        TimerUpdate.Enabled = False
        TimerCpuLoad.Enabled = False
    End Sub

    ''' <summary>
    ''' On each tick, refreshes the memory fields through GetMemoryInfo and pushes them to labels
    ''' and bars. Each step has its own Try, so one failing control or analysis does not block the
    ''' rest. For a non-German culture, it shows the notice and returns before touching any control.
    ''' </summary>
    Private Sub TimerUpdate_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerUpdate.Tick

        Try
            Dim currentUiLanguage As String = Thread.CurrentThread.CurrentUICulture.ToString()
            If currentUiLanguage.ToLower().StartsWith("de-") Then
                GetMemoryInfo()
            Else
                llRAMStatus.Text =
                    "Die Berechnung und die Aktualisierung von verfügbarem Speicher und Auslagerungsdatei wird nur bei deutschen Betriebssystemen untertstützt!"

                Return
            End If
        Catch ex As Exception

        End Try

        Try
            System.Windows.Forms.Application.DoEvents()   'Is still needed for a very quickly update of the informations
        Catch ex As Exception
        End Try

        Try
            lbUsedPhysRAM.Text = _UsedRAMPhysicalNiceSize
        Catch ex As Exception
        End Try
        Try
            lbPercentageUsedRam.Text = " " & _PercentPhysicalMemoryUsed & "%"
        Catch ex As Exception
        End Try

        Try
            ' In KB, as in GetMemoryInfo: bytes would overflow CInt above about 2 GB.
            pbUsedRAM.Maximum = CInt(_TotalPhysicalMemory / 1024)
        Catch ex As Exception
        End Try
        Try
            ' Uses KB to match the Maximum set just above. For example, 12 GB used gives 12582912
            ' against a Maximum of 16777216 for 16 GB.
            pbUsedRAM.Value = CInt(_UsedRAM / 1024)
        Catch ex As Exception
        End Try
        Try
            ' Maximum and Value are both in KB, since GetMemoryInfo divides both page-file figures
            ' by 1024.
            pbUsedPagefile.Maximum = CInt(_TotalPageFile)
        Catch ex As Exception
        End Try
        Try

            pbUsedPagefile.Value = CInt(_UsedPageFileSize)
        Catch ex As Exception
        End Try
        Try
            lbUsedPagefileRAM.Text = _UsedPageFileNiceSize
        Catch ex As Exception
        End Try
        Try
            lbPercentagePagefileRam.Text = " " & _PercentUsedPage & "%"
        Catch ex As Exception
        End Try
        Try
            lbTotalPageFileRAM.Text = _TotalPageFileNiceSize
        Catch ex As Exception
        End Try

        'We noticed a bug in the display when the window is minimized.
        Try
            'Analyze physical memory first for glass to appear
            AnalyzePhysicalMemory()
        Catch ex As Exception

        End Try

        Try
            ' The analysis calls run in a fixed order after the labels are set, each isolated so
            ' an exception skips only that call.
            AnalyzePageFileStatus()
        Catch ex As Exception

        End Try

        Try
            AnalyzePhysicalMemoryStatus()
        Catch ex As Exception
        End Try

        Try
            AnalyzeUsedPhysicalMemory()
        Catch ex As Exception
        End Try

        Try
            AnalyzePageFileSize()
        Catch ex As Exception

        End Try

        Try
            System.Windows.Forms.Application.DoEvents()   'Is still needed for a very quickly update of the informations
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Updates the total-load label and meter, then one meter for each of up to four logical
    ''' processors.
    ''' </summary>
    Private Sub TimerCpuLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCpuLoad.Tick
        Dim load As Integer

        Try
            load = GetCPULoadPercentage()
        Catch ex As Exception
        End Try

        Try
            LabelCpuTotalLoad.Text = " " & load & "%"
        Catch ex As Exception
        End Try

        Try
            ' The meter panel's height is the unloaded share of 185. For example, a load of 30
            ' gives 70/100*185 = 129.5, which CInt rounds to 130, and a load of 100 gives 0.
            PanelMeterCpuTotalLoad.Height = CInt((100 - load) / 100 * 185)
        Catch ex As Exception
        End Try

        'Get the processors and the number of processors per PC
        Try
            ' Each per-core block runs only if the machine has at least that many logical
            ' processors. Cores beyond the fourth get no meter.
            If GetCPUNumberOfCPUs() >= 1 Then
                'Cpu 0
                load = GetCPULoadPercentage(0)
                LabelCpu0Load.Text = " " & load & "%"
                PanelMeterCpu0Load.Height = CInt((100 - load) / 100 * 185)
            End If
        Catch ex As Exception
        End Try

        Try
            If GetCPUNumberOfCPUs() >= 2 Then
                'Cpu 1
                load = GetCPULoadPercentage(1)
                LabelCpu1Load.Text = " " & load & "%"
                PanelMeterCpu1Load.Height = CInt((100 - load) / 100 * 185)
            End If
        Catch ex As Exception
        End Try

        Try
            If GetCPUNumberOfCPUs() >= 3 Then
                'Cpu 2
                load = GetCPULoadPercentage(2)
                LabelCpu2Load.Text = " " & load & "%"
                PanelMeterCpu2Load.Height = CInt((100 - load) / 100 * 185)
            End If
        Catch ex As Exception
        End Try

        Try
            If GetCPUNumberOfCPUs() >= 4 Then
                'Cpu 3
                load = GetCPULoadPercentage(3)
                LabelCpu3Load.Text = " " & load & "%"
                PanelMeterCpu3Load.Height = CInt((100 - load) / 100 * 185)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Polls the counter chosen in cboCounters. It shows nothing new while counter is Nothing and
    ''' clears the box if a read throws.
    ''' </summary>
    Private Sub tmrUpdateUI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateUI.Tick

        Try
            If Not counter Is Nothing Then txtCounterValue.Text = counter.NextValue.ToString()
        Catch ex As Exception
            txtCounterValue.Text = ""
        End Try


    End Sub

    ''' <summary>
    ''' Stores the selected item's counter in the shared field that tmrUpdateUI_Tick reads, and
    ''' shows its type, help text and origin. On any failure, the field is set to Nothing.
    ''' </summary>
    Private Sub cboCounters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCounters.SelectedIndexChanged
        Try
            Dim selectedItem As CounterDisplayItem = CType(cboCounters.SelectedItem, CounterDisplayItem)
            counter = selectedItem.Counter
            txtCounterType.Text = counter.CounterType.ToString
            txtCounterHelp.Text = counter.CounterHelp
            ToolStripStatusLabel1.Text = ""
            If (selectedItem.IsCustom) Then
                txtBuiltInOrCustom.Text = "Custom"
            Else
                txtBuiltInOrCustom.Text = "Built-In"
            End If
        Catch ex As Exception
            counter = Nothing 'This will stop the update rate
        End Try
    End Sub

    ''' <summary>
    ''' Clears both lists, the counter and all detail boxes, then reruns MainForm_Load to repopulate
    ''' them. Clearing counter first stops tmrUpdateUI_Tick from reading a stale counter in the
    ''' meantime.
    ''' </summary>
    Private Sub btnRefreshCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCategories.Click
        cboCategories.Items.Clear()
        cboCounters.Items.Clear()
        counter = Nothing
        txtBuiltInOrCustom.Text = ""
        txtCounterHelp.Text = ""
        txtCounterType.Text = ""
        txtCounterValue.Text = ""
        cboCategories.Text = ""
        cboCounters.Text = ""
        MainForm_Load(Me, New EventArgs)

    End Sub

End Class
