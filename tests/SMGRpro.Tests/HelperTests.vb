Imports System.IO

''' <summary>
''' Checks SaltHash, the three object-file classes, the OS name and MainForm's size, frequency and
''' page-file routines. The constructor runs Init before each test. Several tests pass private
''' member names as strings to GetPrivate, SetPrivate and CallPrivate, so renaming such a member
''' fails only when the tests run.
''' </summary>
Public Class HelperTests

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub SaltHashAcceptsOnlyTheSavedPassword()
        Dim hash As New SaltHash
        hash.newPassword("geheim")
        Assert.True(hash.checkPassword("geheim"))
        Assert.False(hash.checkPassword("Geheim"))
        ' An empty password is saved and then accepted like any other.
        hash.newPassword("")
        Assert.True(hash.checkPassword(""))

        ' Each save draws a salt of its own, so the same password is stored differently.
        Dim saved As String = CStr(GetPrivate(hash, "mySaltHashFile"))
        ' Both saves below go to the file named by that private field, so its bytes can be
        ' compared directly.
        hash.newPassword("geheim")
        Dim first() As Byte = File.ReadAllBytes(saved)
        hash.newPassword("geheim")
        ' xUnit compares the two arrays element by element, so this fails only if both saves wrote
        ' identical bytes.
        Assert.NotEqual(first, File.ReadAllBytes(saved))
        Assert.True(hash.checkPassword("geheim"))
        ' A hash saved alone, made with the fixed all-zero salt, is still read.
        Using out As New FileStream(saved, FileMode.Create)
            Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' Overwrites the salted file with nothing but a serialized 32-byte key, derived from
            ' "alt" with 13 zero bytes as salt and 2000 iterations.
            formatter.Serialize(out, New Security.Cryptography.Rfc2898DeriveBytes("alt", New Byte(12) {}, 2000).GetBytes(32))
        End Using
        Assert.True(hash.checkPassword("alt"))
        ' The earlier save of geheim is gone, so only alt matches now.
        Assert.False(hash.checkPassword("geheim"))
    End Sub

    <Fact>
    Public Sub TheThreeFileClassesSaveAndReadAnObject()
        Dim file As String = Path.Combine(Root, "object.bin")
        Dim data As New Hashtable From {{"csv", "C:\export.csv"}, {"count", 3}}
        Dim put As New clsPutAndGetFiles
        ' Each class overwrites the same file in turn, so every read sees only what that class
        ' just wrote.
        put.PutObjectAsFile(data, file)
        Assert.Equal(data, put.GetFileAsObject(file))
        Dim save As New clsSaveAndReadFromHDD
        save.PutObjectAsFile(data, file)
        Assert.Equal(data, save.GetFileAsObject(file))
        Dim write As New clsWriteReadFromHDD
        write.PutObjectAsFile(data, file)
        Assert.Equal(data, write.GetFileAsObject(file))

        ' Only clsPutAndGetFiles goes on after an error, returning Nothing.
        Dim missing As String = Path.Combine(Root, "missing.bin")
        Assert.Null(put.GetFileAsObject(missing))
        Assert.Throws(Of FileNotFoundException)(Function() save.GetFileAsObject(missing))
        Assert.Throws(Of FileNotFoundException)(Function() write.GetFileAsObject(missing))
    End Sub

    <Fact>
    Public Sub OSMainInformationNamesWindowsVersionsOnly()
        Dim name As String = New clsOperatingSystemInfo().OSMainInformation()
        ' Off Windows the name comes back empty rather than failing.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Assert.NotEqual("", name)
        Else
            Assert.Equal("", name)
        End If
    End Sub

    <Fact>
    Public Sub SizesAndFrequenciesAreFormattedByRange()
        ' Runs under en-US so the group separator is a comma and the decimal point a dot.
        InCulture("en-US", Sub()
            Dim bytes = Function(b As ULong) CallPrivate(GetType(MainForm), "FormatBytes", b)
            Assert.Equal("1.50 GB", bytes(1610612736UL))
            ' One byte under 1 GiB stays in MB: 1073741823 / 1048576 is 1023.999..., rounded to no
            ' decimals as 1,024.
            Assert.Equal("1,024 MB", bytes(1073741823UL))
            Assert.Equal("5 MB", bytes(5242880UL))
            Assert.Equal("2 KB", bytes(2048UL))
            Assert.Equal("1,023 bytes", bytes(1023UL))

            Dim hertz = Function(h As Double) CallPrivate(GetType(MainForm), "FormatHertz", h)
            Assert.Equal("3.40 GHz", hertz(3400000000.0))
            Assert.Equal("2.00 MHz", hertz(2000000.0))
            ' Hertz steps by 1000, not 1024: 2048 / 1000 = 2.048, shown as 2.05 KHz.
            Assert.Equal("2.05 KHz", hertz(2048.0))
            Assert.Equal("800 Hz", hertz(800.0))
            Assert.Equal("", hertz(-1.0))

            Using f As New MainForm
                Assert.Equal("1.50 KB", f.MakeNiceSize(1536))
                Assert.Equal("1023.00 B", f.MakeNiceSize(1023))
                ' Long.MaxValue / 1024^6 is just under 8, shown with two decimals as 8.00 EB.
                Assert.Equal("8.00 EB", f.MakeNiceSize(Long.MaxValue))
                Assert.Equal("-5.00 B", f.MakeNiceSize(-5))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub PageFileStatusComparesThePageFileWithPhysicalMemory()
        Using f As New MainForm
            Dim status = Function(pageFile As ULong, ram As ULong) As Color
                             SetPrivate(f, "_TotalPageFileSize", pageFile)
                             SetPrivate(f, "_TotalPhysicalMemory", ram)
                             CallPrivate(f, "AnalyzePageFileSize")
                             Return f.llRAMStatus.ForeColor
                         End Function
            Assert.Equal(Color.Red, status(4UL, 8UL))
            Assert.NotNull(f.PictureBoxPageFileStatus.Image)
            ' Equal sizes give Salmon, not Red, so Red is kept for a page file below physical
            ' memory.
            Assert.Equal(Color.Salmon, status(8UL, 8UL))
            Assert.Equal(Color.Green, status(12UL, 8UL))
            Assert.EndsWith("Page File has recommend Size", f.llRAMStatus.Text)
            ' Above physical memory but below 1.5 times it, the page file is still too small.
            Assert.Equal(Color.Salmon, status(10UL, 8UL))
        End Using
    End Sub

End Class
