Imports System.Management

Public Class clsCPUCount

    ''' <summary>
    ''' The number of physical processors: WMI gives one Win32_Processor per processor socket.
    ''' </summary>
    Public ReadOnly Property AnzahlPhysikalischeProzessoren() As Integer
        Get
            Dim searcher As New ManagementObjectSearcher(New SelectQuery("Win32_Processor"))
            Try
                Return searcher.Get().Count
            Finally
                searcher.Dispose()
            End Try
        End Get
    End Property

End Class
