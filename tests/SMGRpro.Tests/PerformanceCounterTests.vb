Imports Microsoft.Win32

Public Class PerformanceCounterTests

    ''' <summary>
    ''' Init runs its setup only on the first call in a run, so every test class can call it from
    ''' its constructor.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' The category is set first, and the counter is then looked up among cboCounters' items by its
    ''' displayed text; First throws if no CounterDisplayItem shows that text.
    ''' </summary>
    Private Shared Sub SelectCounter(ByVal f As MainForm, ByVal category As String, ByVal counter As String)
        f.cboCategories.SelectedItem = category
        f.cboCounters.SelectedItem = f.cboCounters.Items.Cast(Of CounterDisplayItem).First(Function(i) i.ToString = counter)
    End Sub

    <Fact>
    Public Sub CategoriesCountersTypeOriginValueAndRefresh()
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.tbPerformanceCounters)
            Dim categories As List(Of String) = f.cboCategories.Items.Cast(Of String).ToList
            Assert.Contains("Processor", categories)
            ' The categories must already be in ordinal order, so an upper-case name sorts before
            ' a lower-case one.
            Assert.Equal(categories.OrderBy(Function(c) c, StringComparer.Ordinal), categories)

            SelectCounter(f, "Processor", "% Processor Time (_Total)")
            Assert.Equal("Timer100NsInverse", f.txtCounterType.Text)
            Assert.Equal("Built-In", f.txtBuiltInOrCustom.Text)
            ' Calling the timer handler directly fills the value box without waiting for a tick,
            ' and the box must then hold text that parses as a Single.
            CallPrivate(f, "tmrUpdateUI_Tick", f.tmrUpdateUI, EventArgs.Empty)
            Dim value As Single
            Assert.True(Single.TryParse(f.txtCounterValue.Text, value), f.txtCounterValue.Text)

            ' After the refresh, the counter list and the type box are expected to be empty, and
            ' the same category names come back in the same order.
            f.btnRefreshCategories.PerformClick()
            Assert.Empty(f.cboCounters.Items)
            Assert.Equal("", f.txtCounterType.Text)
            Assert.Equal(categories, f.cboCategories.Items.Cast(Of String).ToList)
        End Using
    End Sub

    <Fact>
    Public Sub ACategoryRegisteredWithTheFrameworksLibraryIsCustom()
        ' A Library value under the service key of "Mono Memory" registers that category with the
        ' framework's performance library, and the Finally removes the whole service key so later
        ' tests see the seeded registry.
        Dim perf As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\Mono Memory\Performance")
        perf.SetValue("Library", "C:\Windows\Microsoft.NET\Framework\v4.0.30319\netfxperf.dll")
        Try
            Using f As MainForm = ShowMainForm()
                ShowTab(f, f.tbPerformanceCounters)
                f.cboCategories.SelectedItem = "Mono Memory"
                f.cboCounters.SelectedIndex = 0
                Assert.Equal("Custom", f.txtBuiltInOrCustom.Text)
            End Using
        Finally
            Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Services\Mono Memory")
        End Try
    End Sub

End Class
