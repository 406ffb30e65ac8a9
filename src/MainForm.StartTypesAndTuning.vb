' Handles the form's service start-type links and its system-tuning tab. Selecting a row in
' ListViewStarttype stores the service name in selservice. Each start-type link then searches the
' WMI services for that name and calls ChangeStartMode on it. The tuning helpers come in
' read/write pairs over HKLM registry values. Each one returns the value read, or String.Empty
' after a write, and returns "Error" when any exception occurs. GetVersion turns
' Environment.OSVersion into a name that writePrefetchTrue branches on, and ListFiles and
' DeleteFiles work on the files of a given folder.
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports SPSTPH

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Start Type"
    ''' <summary>
    ''' Sets the selected service to manual start. All Win32_Service objects are enumerated and
    ''' compared by Name with selservice. When selservice is Nothing, VB compares it as an empty
    ''' string, so no service matches and nothing happens.
    ''' </summary>
    Private Sub llManual_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llManual.LinkClicked
        Dim wmiService As New System.Management.ObjectQuery("select * from Win32_Service") 'Service als string wird abgefragt
        Dim searchWMI As New System.Management.ManagementObjectSearcher(wmiService)
        For Each ManageModify As System.Management.ManagementObject In searchWMI.Get
            If ManageModify("Name").ToString() = selservice Then
                Dim argStart As String() = New String() {"Manual"}
                Dim result As Object
                ' InvokeMethod with an argument array returns the WMI method's return value, where
                ' 0 means success and any other code means failure. The check below compares its
                ' string form with "0".
                result = ManageModify.InvokeMethod("ChangeStartMode", argStart)
                If result.ToString = "0" Then
                    MessageBox.Show("Starttype wurde auf MANUELL geändert", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Starttype konnte nicht geändert werden", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Stops at the first matching service, so ChangeStartMode is called at most once
                ' per click.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same search and check as llManual_LinkClicked, passing "Automatic" as the start mode.
    ''' </summary>
    Private Sub llAuto_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAuto.LinkClicked
        Dim wmiService As New System.Management.ObjectQuery("select * from Win32_Service") ' Service als string wird abgefragt
        Dim searchWMI As New System.Management.ManagementObjectSearcher(wmiService)
        For Each ManageModify As System.Management.ManagementObject In searchWMI.Get
            If ManageModify("Name").ToString() = selservice Then
                Dim argStart As String() = New String() {"Automatic"}
                Dim result As Object
                result = ManageModify.InvokeMethod("ChangeStartMode", argStart)
                If result.ToString = "0" Then
                    MessageBox.Show("Starttype wurde auf AUTOMATISCH geändert", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Starttype konnte nicht geändert werden", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same search and check as llManual_LinkClicked, passing "Disabled" as the start mode.
    ''' </summary>
    Private Sub llDisabled_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llDisabled.LinkClicked
        Dim wmiService As New System.Management.ObjectQuery("select * from Win32_Service") ' Service als string wird abgefragt
        Dim searchWMI As New System.Management.ManagementObjectSearcher(wmiService)
        For Each ManageModify As System.Management.ManagementObject In searchWMI.Get
            If ManageModify("Name").ToString() = selservice Then
                Dim argStart As String() = New String() {"Disabled"}
                Dim result As Object
                result = ManageModify.InvokeMethod("ChangeStartMode", argStart)
                If result.ToString = "0" Then
                    MessageBox.Show("Der Dienst wurde deaktiviert", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Der Dienst konnte nicht deaktiviert werden", "Änderung des Startverhaltens", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub ListViewStarttype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewStarttype.SelectedIndexChanged

        Try
            ' SelectedIndexChanged also fires when the selection is cleared. SelectedItems(0) then
            ' throws, and the Catch clears selservice so that no start type is changed.
            selservice = ListViewStarttype.SelectedItems(0).Text
            ' The second column holds the text shown in lbServiceName. A row with fewer than two
            ' subitems throws here, and the Catch then clears selservice even though the line
            ' above had set it.
            lbServiceName.Text = ListViewStarttype.SelectedItems(0).SubItems(1).Text
        Catch ex As Exception
            selservice = Nothing
        End Try
    End Sub
#End Region

#Region "Prefetch"
    ''' <summary>
    ''' Opens the bundled prefetcher help page in Internet Explorer, using a path built from the
    ''' application's install directory.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim startp As New Process()
            startp.StartInfo.FileName = "iexplore.exe"
            ' A launch failure, such as a missing browser, is shown.
            startp.StartInfo.Arguments = My.Application.Info.DirectoryPath & "\Helpfiles\prefetcher.mht"
            startp.Start()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Bootoptimized Funktionen
    Function readBootOptimizeFunctions()
        ' Reads Enable under the boot-optimize key. A missing key makes OpenSubKey return Nothing,
        ' so reg.GetValue throws and "Error" is returned. The key is opened writable, so a process
        ' without write access to it also gets "Error" for this read. Declared without a return
        ' type, it returns Object.
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Dfrg\BootOptimizeFunction", True)
            ' A missing value gives Nothing, so the function returns Nothing rather than "Error".
            outvalue = reg.GetValue("Enable")
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Same as readBootOptimizeFunctions but reads OptimizeComplete, with the same "Error" and
    ''' Nothing cases.
    ''' </summary>
    Function readBootOptimizeComplete()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Dfrg\BootOptimizeFunction", True)
            outvalue = reg.GetValue("OptimizeComplete")
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Stores "N" in Enable. A string passed to SetValue is stored as a string value. It returns
    ''' String.Empty on success, so callers can tell success from "Error".
    ''' </summary>
    Function writeBootOptimizeFunctionsFalse()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As String = "N"
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Dfrg\BootOptimizeFunction", True)
            reg.SetValue("Enable", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of writeBootOptimizeFunctionsFalse that stores "Y" in Enable.
    ''' </summary>
    Function writeBootOptimizeFunctionsTrue()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As String = "Y"
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Dfrg\BootOptimizeFunction", True)
            reg.SetValue("Enable", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    'System-Cache
    Function readSystemCache()
        ' Reads LargeSystemCache and returns it converted to a string, for example a DWORD 1
        ' becomes "1". A missing key gives "Error".
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Session Manager\Memory Management", True)
            outvalue = reg.GetValue("LargeSystemCache")
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Function writelargeSystemCacheFalse()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            ' An Integer passed to SetValue is stored as a DWORD, so readSystemCache reads back
            ' "0".
            Dim value As Integer = 0
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Session Manager\Memory Management", True)
            reg.SetValue("LargeSystemCache", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of writelargeSystemCacheFalse that stores the DWORD 1.
    ''' </summary>
    Function writeLargeSystemCacheTrue()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As Integer = 1
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Session Manager\Memory Management", True)

            reg.SetValue("LargeSystemCache", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    'Prefetch 
    Public Function IsOSWinVista() As Boolean
        ' True for major version 6 or higher. For example, 6.1 gives True and 5.1 gives False.
        Return Environment.OSVersion.Version.Major >= 6
    End Function


    Function readPrefetch()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            ' The two branches treat a missing value differently. On major 6 and above,
            ' My.Computer.Registry.GetValue returns the default "" when the value is missing,
            ' while the older path returns Nothing. On the older path a missing key gives "Error".
            If IsOSWinVista() Then
                outvalue = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", "")
                Return outvalue
            Else
                reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
                outvalue = reg.GetValue("EnablePrefetcher")
                reg.Close()
                Return outvalue
            End If

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Function readSuperfetch()
        Try
            Dim outvalue As String = String.Empty
            ' The default "" covers a missing value. A missing key makes GetValue return Nothing,
            ' and outv.ToString then throws, so "Error" is returned.
            Dim outv As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", "")
            outvalue = outv.ToString()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function


    ''' <summary>
    ''' Stores the DWORD 0 in EnablePrefetcher. A missing key gives "Error".
    ''' </summary>
    Function writePrefetchFalse()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As Integer = 0
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
            reg.SetValue("EnablePrefetcher", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Function writeSuperfetchFalse()
        Try
            Dim outvalue As String = String.Empty
            Dim value As Integer
            value = 0

            ' Writes through the full key path, so no key is opened or closed here.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", value)
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function


    Function writePrefetchTrue()
        Try
            Dim outvalue As String = String.Empty
            Dim osVersion As String = GetVersion()
            Dim value As Integer
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", True)
            ' The value depends on GetVersion's name. For example, "Windows XP" lowercases to
            ' "windows xp", which doesn't match, so 3 is stored. GetVersion also returns "Windows
            ' Server 2003" for major-6 product names containing "server", so those systems get 2
            ' as well.
            If osVersion.ToLower = "windows server 2003" Then
                value = 2
                reg.SetValue("EnablePrefetcher", value)
            Else
                value = 3
                reg.SetValue("EnablePrefetcher", value)
            End If
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of writeSuperfetchFalse that stores the DWORD 3 in EnableSuperfetch.
    ''' </summary>
    Function writeSuperfetchTrue()
        Try
            Dim outvalue As String = String.Empty
            Dim value As Integer
            value = 3

            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnableSuperfetch", value)
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    'Kernel
    Function readKernel()
        ' Reads DisablePagingExecutive as a string, with the same "Error" and Nothing cases as
        ' readSystemCache.
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Session Manager\Memory Management", True)
            outvalue = reg.GetValue("DisablePagingExecutive")
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function


    ''' <summary>
    ''' The mapping is inverted: writeKernelFalse stores 1 in DisablePagingExecutive, and
    ''' writeKernelTrue stores 0.
    ''' </summary>
    Function writeKernelFalse()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As Integer = 1
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True)
            reg.SetValue("DisablePagingExecutive", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Function writeKernelTrue()
        Try
            Dim outvalue As String = String.Empty
            Dim reg As Microsoft.Win32.RegistryKey
            Dim value As Integer = 0
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True)
            reg.SetValue("DisablePagingExecutive", value)
            reg.Close()
            Return outvalue

        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Private Sub AlignColumns()
        'diese methode sorgt dafür, dass die spaltenköpfe immer an die Fenstergöße angepaßt werden
        Dim columnHeader As ColumnHeader
        For Each columnHeader In lvPrefetch.Columns
            ' A width of -2 makes the ListView size each column to fit both its header and its
            ' contents.
            columnHeader.Width = -2
        Next
    End Sub

    ''' <summary>
    ''' Returns String.Empty for a path that doesn't exist.
    ''' </summary>
    Function GetFileVersion(ByVal file As String) As String
        'prüfen ob Datei existiert
        Dim result As String = String.Empty
        If System.IO.File.Exists(file) Then
            'Dateiversion auslesen
            Dim vi As FileVersionInfo
            vi = FileVersionInfo.GetVersionInfo(file)
            ' A Nothing FileVersion also equals "" in VB. In that case the string is built from
            ' the numeric file parts, so major 10, minor 0 and build 19041 give "10.0.19041".
            If vi.FileVersion <> "" Then
                'gültie dateiversion gefunden und anzeigen.
                result = vi.FileVersion
            Else
                'keine Dateiversion, dann Produktversion anzeigen
                result = vi.FileMajorPart & "." & vi.FileMinorPart & "." & vi.FileBuildPart
            End If
        End If
        Return result
    End Function

#Region " Get Version "

    ''' <summary>
    ''' Returns a display name for the running OS, "Error" when an exception occurs, and "OK" when
    ''' no inner case matches.
    ''' </summary>
    Function GetVersion() As String

        Try

            Dim vOS As OperatingSystem
            vOS = Environment.OSVersion

            ' Win32Windows is the 9x line. Every platform other than it and Win32NT returns
            ' "Unknown".
            Select Case vOS.Platform

                Case PlatformID.Win32Windows
                    ' Win9x
                    Select Case Environment.OSVersion.Version.Minor
                        Case Is = 0
                            'Windows 95
                            Return "Windows 95"

                        Case Is = 10
                            'Windows 98
                            If Environment.OSVersion.Version.Build = 2222 Then
                                Return "Windows 98 Second Edition"
                            Else
                                Return "Windows 98"
                            End If

                        Case Is = 90
                            'Windows Me
                            Return "Windows Me"
                    End Select

                Case PlatformID.Win32NT
                    Select Case Environment.OSVersion.Version.Major
                        Case Is = 3
                            'NT35
                            Return "Windows NT 3.51"
                        Case Is = 4
                            'NT4
                            Return "Windows NT 4.0"
                        Case Is = 5
                            'Win2k XP 2003

                            Select Case Environment.OSVersion.Version.Minor
                                Case Is = 0
                                    'Windows 2000
                                    Return "Windows 2000"

                                Case Is = 1
                                    'Windows XP
                                    Return "Windows XP"

                                Case Is = 2
                                    'Windows Server 2003
                                    Return "Windows Server 2003"
                            End Select

                        Case Is = 6
                            ' Reads ProductName from the key named by REG_PRODUCT_KEY, with "" as
                            ' the default for a missing value. A missing key returns Nothing, so
                            ' out.ToLower throws and the Catch returns "Error".
                            Dim out As String = My.Computer.Registry.GetValue(REG_PRODUCT_KEY, "ProductName", "")

                            ' "vista" is checked before "server", so a name containing both gives
                            ' the Vista string. A name containing neither is returned unchanged.
                            If (out.ToLower.Contains("vista")) Then
                                Return "Windows Vista™"
                            ElseIf (out.ToLower.Contains("server")) Then
                                Return "Windows Server 2003"
                            Else
                                Return out
                            End If
                        ' Any NT major version other than 3, 4, 5 or 6 ends here, for example 10
                        ' gives "Unknown Win32 NT6 OS".
                        Case Else
                            Return "Unknown Win32 NT6 OS"
                    End Select

                Case Else
                    Return "Unknown"
            End Select

        Catch ex As Exception
            Return "Error"
        End Try

        ' This is reached only when an inner Select has no matching case, such as a Win9x minor
        ' version other than 0, 10 or 90.
        Return "OK"
    End Function


#End Region
    ''' <summary>
    ''' Rows are appended to whatever lvPrefetch already holds. A failure on one file is caught per
    ''' file and the loop goes on. A failure on the folder itself, such as a missing directory, is
    ''' swallowed silently, and AlignColumns is then skipped.
    ''' </summary>
    Private Sub ListFiles(ByVal Folder As String)
        'diese methode nimmt ein verzeichnis und listet alle dateien in dieses verzeichnis auf.

        Try

            Dim strFilename As String
            Dim FI As FileInfo
            Dim decFileSize As Decimal
            ' Only files directly in Folder are listed, not those in subfolders.
            For Each strFilename In Directory.GetFiles(Folder)
                FI = New FileInfo(strFilename)
                ' Rechecks the file because it may have been removed between listing and this
                ' point.
                If FI.Exists = True Then
                    Try
                        Cursor = System.Windows.Forms.Cursors.AppStarting

                        Dim LI As ListViewItem = New ListViewItem(FI.Name)

                        ' For example, 2560 bytes gives 2.5, which the format shows as "2.50 KB".
                        ' 1,536,000 bytes gives "1,500.00 KB".
                        decFileSize = FI.Length / 1024
                        LI.SubItems.Add(Format$(decFileSize, "#,##0.#0") & " KB")
                        LI.SubItems.Add(FI.LastWriteTime.ToString)
                        LI.SubItems.Add(FI.CreationTime.ToString)
                        LI.SubItems.Add(FI.Attributes.ToString)

                        ' A row with empty text isn't added, though its image index is still set
                        ' below.
                        If LI.Text <> "" Then

                            lvPrefetch.Items.Add(LI)

                        End If

                        ' The extensions don't overlap, so at most one of these checks sets
                        ' ImageIndex. Other files keep the list's default image.
                        If LI.Text.ToLower.EndsWith(".pf") Then
                            LI.ImageIndex = 2
                        End If

                        If LI.Text.ToLower.EndsWith(".log") Then
                            LI.ImageIndex = 1
                        End If

                        If LI.Text.ToLower.EndsWith(".ini") Then
                            LI.ImageIndex = 3
                        End If

                        If LI.Text.ToLower.EndsWith(".lo_") Then
                            LI.ImageIndex = 4
                        End If
                        ' The cursor is reset on both the normal and the exception path, so one
                        ' failing file doesn't leave the busy cursor showing.
                        Cursor = System.Windows.Forms.Cursors.Default
                    Catch ex As Exception
                        Cursor = System.Windows.Forms.Cursors.Default
                    End Try
                End If
            Next

            ' Columns are resized only once every row is present, so the widths fit the final
            ' contents.
            AlignColumns()


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only after the user answers Yes, which is also the default button. Each file's
    ''' deletion failure, for example a file in use, is caught on its own so the remaining files are
    ''' still tried.
    ''' </summary>
    Private Sub DeleteFiles(ByVal Folder As String)
        'diese methode löscht alle dateien im ordner
        If (MessageBox.Show("All prefetched files will be deleted", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes) Then

            Try
                Dim strFilename As String
                Dim FI As FileInfo
                ' Only files directly in Folder are deleted, and subfolders are left alone.
                For Each strFilename In Directory.GetFiles(Folder)
                    FI = New FileInfo(strFilename)
                    If FI.Exists = True Then
                        Try

                            File.Delete(FI.FullName)
                            Cursor = System.Windows.Forms.Cursors.Default
                        Catch ex As Exception
                            Cursor = System.Windows.Forms.Cursors.Default
                        End Try
                    End If
                Next
            Catch ex As Exception

            End Try

        End If
    End Sub

#End Region

End Class
