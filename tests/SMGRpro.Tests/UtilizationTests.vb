Imports System.IO

Public Class UtilizationTests

    Public Sub New()
        ' xUnit builds a new instance for each test, so Init runs before every test in the class.
        Init()
    End Sub

    Private Shared Function Meminfo(ByVal name As String) As Long
        ' Turns a meminfo line such as "MemTotal:   2048 kB" into bytes. The last space-split
        ' piece is the unit, so the piece before it is the KB count, and 2048 × 1024 gives
        ' 2097152. The trailing colon keeps one key from matching a longer key that starts with
        ' it.
        Return CLng(File.ReadAllLines("/proc/meminfo").First(Function(l) l.StartsWith(name & ":")).Split(" "c).Reverse.Skip(1).First) * 1024
    End Function

    <Fact>
    Public Sub UnderAGermanCultureShowsCpuDataRamAndPageFile()
        InCulture("de-DE", Sub()
            Using f As MainForm = ShowMainForm()
                ShowTab(f, f.tbUtilization)
                Dim cpuinfo As String() = File.ReadAllLines("/proc/cpuinfo")
                Assert.Equal(cpuinfo.First(Function(l) l.StartsWith("model name")).Split(":"c)(1).Trim, f.LabelName.Text)
                ' Sockets are counted as the distinct physical id lines; when none are listed, the
                ' count is still 1.
                Dim sockets As Integer = Math.Max(1, cpuinfo.Where(Function(l) l.StartsWith("physical id")).Distinct.Count)
                Assert.Equal("Number of CPUs: " & sockets, f.LabelCPUCount.Text)
                Assert.Equal("Number of Cores: " & Environment.ProcessorCount, f.LabelNumCpu.Text)
                Assert.StartsWith("Speed: ", f.LabelCpuSpeed.Text)
                Assert.EndsWith("Hz", f.LabelCpuSpeed.Text)

                Assert.Equal(f.MakeNiceSize(Meminfo("MemTotal")), f.lbTotalPhysRAM.Text)
                ' The RAM bar counts KB, which fits in its Integer range where bytes do not.
                Assert.Equal(CInt(Meminfo("MemTotal") / 1024), f.pbUsedRAM.Maximum)
                ' The used-RAM bar must be above zero and no higher than total RAM in KB.
                Assert.InRange(f.pbUsedRAM.Value, 1, f.pbUsedRAM.Maximum)
                ' The page file total is physical RAM plus swap, both read in bytes before
                ' formatting.
                Assert.Equal(f.MakeNiceSize(Meminfo("MemTotal") + Meminfo("SwapTotal")), f.lbTotalPageFileRAM.Text)
                Assert.EndsWith("%", f.lbPercentageUsedRam.Text)
                Assert.StartsWith("Page File Status", f.llRAMStatus.Text)
                Assert.NotNull(f.PictureBoxPageFileStatus.Image)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub UnderAnotherCultureSaysItNeedsAGermanSystem()
        InCulture("en-US", Sub()
            Using f As MainForm = ShowMainForm()
                ShowTab(f, f.tbUtilization)
                Assert.Contains("nur bei deutschen Betriebssystemen", f.llRAMStatus.Text)
                Assert.Equal("---", f.lbTotalPhysRAM.Text)
            End Using
        End Sub)
    End Sub

End Class
