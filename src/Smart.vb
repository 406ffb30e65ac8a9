Imports System.Management

''' <summary>
''' Reads the physical drives and their S.M.A.R.T. attribute tables through WMI: the drives from
''' Win32_DiskDrive, the attributes from MSStorageDriver_FailurePredictData in root\WMI.
''' </summary>
Public Class Smart

    Public Enum ReadSmart_Results
        RS_OK
        RS_NotCapable
        RS_AccessDenied
        RS_NoStatusGiven
    End Enum

    ''' <summary>
    ''' One attribute of the table: its id, normalized value, worst value and raw value.
    ''' </summary>
    Public Structure SmartAttribute
        Dim ID As Byte
        Dim Value As Byte
        Dim Worst As Byte
        Dim Raw As ULong
    End Structure

    ' DeviceID, Model and PNPDeviceID of each drive, in the order GetPhysicalDrives found them.
    Public Drives As New List(Of String)
    Public Names As New List(Of String)
    Private PnpIDs As New List(Of String)
    ' The attribute table that ReadSmart read last for each drive.
    Private Attributes As New Dictionary(Of String, List(Of SmartAttribute))

    Public Function GetPhysicalDrives() As Integer
        Drives.Clear()
        Names.Clear()
        PnpIDs.Clear()
        Dim searcher As New ManagementObjectSearcher(New ObjectQuery("SELECT * FROM Win32_DiskDrive"))
        For Each drive As ManagementObject In searcher.Get()
            Drives.Add(CStr(drive("DeviceID")))
            Names.Add(CStr(drive("Model")))
            PnpIDs.Add(CStr(drive("PNPDeviceID")))
        Next
        searcher.Dispose()
        Return Drives.Count
    End Function

    Public Function ReadSmart(ByVal drive As String) As ReadSmart_Results
        Dim pnp As String = PnpIDs(Drives.IndexOf(drive)).ToUpper
        Try
            Dim searcher As New ManagementObjectSearcher(New ManagementScope("\\.\root\WMI"), New ObjectQuery("SELECT * FROM MSStorageDriver_FailurePredictData"))
            For Each data As ManagementObject In searcher.Get()
                ' The instance name is the drive's PNPDeviceID with an instance suffix such as "_0".
                If CStr(data("InstanceName")).ToUpper.StartsWith(pnp) Then
                    Attributes(drive) = ParseAttributes(CType(data("VendorSpecific"), Byte()))
                    searcher.Dispose()
                    Return ReadSmart_Results.RS_OK
                End If
            Next
            searcher.Dispose()
            Return ReadSmart_Results.RS_NotCapable
        Catch ex As ManagementException When ex.ErrorCode = ManagementStatus.AccessDenied
            Return ReadSmart_Results.RS_AccessDenied
        Catch ex As UnauthorizedAccessException
            Return ReadSmart_Results.RS_AccessDenied
        Catch ex As Exception
            Return ReadSmart_Results.RS_NoStatusGiven
        End Try
    End Function

    ''' <summary>
    ''' The vendor data holds a two-byte version, then 30 entries of 12 bytes: id, two flag
    ''' bytes, value, worst, six raw bytes (low byte first) and a reserved byte. Id 0 is unused.
    ''' </summary>
    Private Shared Function ParseAttributes(ByVal data() As Byte) As List(Of SmartAttribute)
        Dim list As New List(Of SmartAttribute)
        For offset As Integer = 2 To Math.Min(data.Length, 362) - 12 Step 12
            If data(offset) <> 0 Then
                Dim a As New SmartAttribute
                a.ID = data(offset)
                a.Value = data(offset + 3)
                a.Worst = data(offset + 4)
                For b As Integer = 5 To 0 Step -1
                    a.Raw = (a.Raw << 8) Or data(offset + 5 + b)
                Next
                list.Add(a)
            End If
        Next
        Return list
    End Function

    ''' <summary>
    ''' Adds a row per attribute of drive index (name, value, worst, raw) in group "LW" and index.
    ''' </summary>
    Public Sub AddSmartToListView(ByVal list As ListView, ByVal index As Integer)
        For Each a As SmartAttribute In Attributes(Drives(index))
            Dim li As New ListViewItem(AttributeName(a.ID))
            li.SubItems.Add(a.Value.ToString)
            li.SubItems.Add(a.Worst.ToString)
            li.SubItems.Add(a.Raw.ToString)
            li.Group = list.Groups("LW" & index)
            list.Items.Add(li)
        Next
    End Sub

    Private Shared Function AttributeName(ByVal id As Byte) As String
        Select Case id
            Case 1 : Return "Raw Read Error Rate"
            Case 2 : Return "Throughput Performance"
            Case 3 : Return "Spin-Up Time"
            Case 4 : Return "Start/Stop Count"
            Case 5 : Return "Reallocated Sectors Count"
            Case 7 : Return "Seek Error Rate"
            Case 8 : Return "Seek Time Performance"
            Case 9 : Return "Power-On Hours"
            Case 10 : Return "Spin Retry Count"
            Case 11 : Return "Calibration Retry Count"
            Case 12 : Return "Power Cycle Count"
            Case 184 : Return "End-to-End Error"
            Case 187 : Return "Reported Uncorrectable Errors"
            Case 188 : Return "Command Timeout"
            Case 190 : Return "Airflow Temperature"
            Case 191 : Return "G-Sense Error Rate"
            Case 192 : Return "Power-off Retract Count"
            Case 193 : Return "Load/Unload Cycle Count"
            Case 194 : Return "Temperature"
            Case 196 : Return "Reallocation Event Count"
            Case 197 : Return "Current Pending Sector Count"
            Case 198 : Return "Uncorrectable Sector Count"
            Case 199 : Return "UltraDMA CRC Error Count"
            Case 200 : Return "Write Error Rate"
            Case Else : Return "Attribute " & id
        End Select
    End Function

End Class
