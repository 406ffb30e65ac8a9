''' <summary>
''' Maps the running Windows version to a display name by platform, then by major and minor version
''' number. On the NT platform, major 5 gives Windows 2000, XP or Server 2003 for minor 0, 1 or 2,
''' and major 6 gives Vista or 7 for minor 0 or 1. Other minors of those majors give an empty
''' string, and any other major gives a fixed fallback text. On the 9x platform only minor 90 is
''' named, as Windows ME. Win32S and any other platform leave the name empty.
''' </summary>
Public Class clsOperatingSystemInfo
    Function OSMainInformation() As String
        Dim intMajor As Integer = System.Environment.OSVersion.Version.Major
        Dim intMinor As Integer = System.Environment.OSVersion.Version.Minor
        Dim strOsName As String = String.Empty

        With System.Environment.OSVersion
            Select Case .Platform
                Case PlatformID.Win32S

                Case PlatformID.Win32Windows
                    Select Case intMinor

                        Case 90
                            strOsName = "Windows ME"
                        Case Else
                            strOsName = ""
                    End Select

                Case PlatformID.Win32NT
                    Select Case intMajor

                        Case 5
                            Select Case intMinor
                                Case 0
                                    strOsName = "Windows 2000"
                                Case 1
                                    strOsName = "Windows XP"
                                Case 2
                                    strOsName = "Windows Server 2003"
                                Case Else
                                    strOsName = ""
                            End Select

                        Case 6
                            Select Case intMinor
                                Case 0
                                    strOsName = "Windows Vista"
                                Case 1
                                    strOsName = "Windows 7"
                                Case Else
                                    strOsName = ""
                            End Select

                        Case Else
                            strOsName = "unkmnown"
                    End Select
            End Select
        End With

        Return strOsName
    End Function

End Class
