Imports System.IO
Imports Microsoft.Win32

Public Class PrefetchTests

    ''' <summary>
    ''' The hive name is part of the key string because Registry.SetValue and GetValue take it
    ''' there.
    ''' </summary>
    Private Const MemoryKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management"

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub TuningValuesAndPrefetchAndSuperfetchSwitches()
        ' All values are set before the form opens so its first read shows them: LargeSystemCache
        ' 1, EnablePrefetcher 3 and OptimizeComplete "YES" give checked boxes, while
        ' EnableSuperfetch 0 and Enable "N" give cleared ones.
        Registry.SetValue(MemoryKey, "LargeSystemCache", 1)
        Registry.SetValue(MemoryKey, "DisablePagingExecutive", 0)
        Registry.SetValue(MemoryKey & "\PrefetchParameters", "EnablePrefetcher", 3)
        Registry.SetValue(MemoryKey & "\PrefetchParameters", "EnableSuperfetch", 0)
        Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Dfrg\BootOptimizeFunction", "Enable", "N")
        Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Dfrg\BootOptimizeFunction", "OptimizeComplete", "YES")
        Using f As MainForm = ShowMainForm()
            Assert.True(f.cbLargeSystemCache.Checked)
            Assert.False(f.cbBootOptimize.Checked)
            Assert.True(f.cbOptimizeComplete.Checked)
            Assert.True(f.cbPrefetch.Checked)
            Assert.False(f.cbSuperfetch.Checked)

            ' A reload sets the boxes from the registry and writes nothing back.
            Registry.SetValue(MemoryKey, "LargeSystemCache", 0)
            Registry.SetValue(MemoryKey, "DisablePagingExecutive", 1)
            ' ReadItStartUpManager is called directly to reload; DisablePagingExecutive 1 must now
            ' check its box and LargeSystemCache 0 must clear its box.
            f.ReadItStartUpManager()
            Assert.True(f.cbDisablePagingExecutive.Checked)
            Assert.False(f.cbLargeSystemCache.Checked)
            Assert.Equal(0, Registry.GetValue(MemoryKey, "LargeSystemCache", Nothing))

            ' Setting Checked in code raises no Click event, so each Click handler is invoked by
            ' reflection; the values written are expected to be 0 when cleared and 3 when set, for
            ' both the prefetcher and superfetch.
            f.cbPrefetch.Checked = False
            CallPrivate(f, "cbPrefetch_Click", f.cbPrefetch, EventArgs.Empty)
            Assert.Equal(0, Registry.GetValue(MemoryKey & "\PrefetchParameters", "EnablePrefetcher", Nothing))
            f.cbPrefetch.Checked = True
            CallPrivate(f, "cbPrefetch_Click", f.cbPrefetch, EventArgs.Empty)
            Assert.Equal(3, Registry.GetValue(MemoryKey & "\PrefetchParameters", "EnablePrefetcher", Nothing))

            f.cbSuperfetch.Checked = True
            CallPrivate(f, "cbSuperfetch_Click", f.cbSuperfetch, EventArgs.Empty)
            Assert.Equal(3, Registry.GetValue(MemoryKey & "\PrefetchParameters", "EnableSuperfetch", Nothing))
            f.cbSuperfetch.Checked = False
            CallPrivate(f, "cbSuperfetch_Click", f.cbSuperfetch, EventArgs.Empty)
            Assert.Equal(0, Registry.GetValue(MemoryKey & "\PrefetchParameters", "EnableSuperfetch", Nothing))

            ' The help link hands the help file to the browser.
            Dim browser As String = RecordingProgram("iexplore.exe")
            CallPrivate(f, "LinkLabel1_LinkClicked", f.LinkLabel1, Nothing)
            ' Mono splits the arguments as a shell does, so the backslashes do not arrive.
            Dim page As String = RecordedArguments(browser)
            ' Only the two ends of the recorded argument are checked: the application folder and
            ' the help file name.
            Assert.StartsWith(SMGRpro.My.Application.Info.DirectoryPath, page)
            Assert.EndsWith("prefetcher.mht", page)
        End Using
    End Sub

    <Fact>
    Public Sub PrefetchFilesAreListedAndClearedOnlyWhenConfirmed()
        ' The Prefetch folder is rebuilt from the seed on every run, so files deleted by an
        ' earlier run come back.
        Dim folder As String = Path.Combine(Root, "windows", "Prefetch")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Seed, "windows", "Prefetch"), folder)
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.tbPrefetch)
            ' Both sides are sorted by name, so the order in which the list shows the files does
            ' not matter.
            Assert.Equal(Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n), f.lvPrefetch.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
            Dim pf As ListViewItem = f.lvPrefetch.Items.Cast(Of ListViewItem).First(Function(i) i.Text.EndsWith(".pf"))
            ' A .pf file is expected to have image 2 and a size of "0.00 KB"; the .log file added
            ' later is expected to have image 1.
            Assert.Equal(2, pf.ImageIndex)
            Assert.Equal("0.00 KB", pf.SubItems(1).Text)

            ' Single also checks that exactly one box was shown, and answering No must leave all
            ' four seeded files listed.
            Dim text As String = AnswerMessageBoxes(DialogResult.No, Sub() CallPrivate(f, "llClearPrefetchedFiles_LinkClicked", f.llClearPrefetchedFiles, Nothing)).Single
            Assert.Equal("All prefetched files will be deleted", text)
            Assert.Equal(4, f.lvPrefetch.Items.Count)

            ' Yes must delete the files on disk as well as empty the list.
            AnswerMessageBoxes(DialogResult.Yes, Sub() CallPrivate(f, "llClearPrefetchedFiles_LinkClicked", f.llClearPrefetchedFiles, Nothing))
            Assert.Empty(Directory.GetFiles(folder))
            Assert.Empty(f.lvPrefetch.Items)

            ' After the clear, the empty file is the only item after the refresh, so Items(0) is
            ' that file.
            File.WriteAllText(Path.Combine(folder, "New.log"), "")
            CallPrivate(f, "llRefreshView_LinkClicked", f.llRefreshView, Nothing)
            Assert.Equal(1, f.lvPrefetch.Items(0).ImageIndex)
        End Using
    End Sub

End Class
