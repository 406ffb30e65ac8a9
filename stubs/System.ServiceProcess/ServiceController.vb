' Stand-in for the Windows Service Control Manager: System.ServiceProcess.ServiceController with
' the members SMGRpro calls, backed by a small store of services in the text file services.txt
' beside the program (one service a line, tab-separated: name, display name, type, status, start
' mode as WMI names it, and the controls it accepts: Stop, PauseContinue). The WMI stand-in reads
' and changes the start modes in the same store.
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
        Paused = 7
    End Enum

    <Flags>
    Public Enum ServiceType
        Win32OwnProcess = 16
        Win32ShareProcess = 32
    End Enum

    ''' <summary>The store: services.txt beside the program, read and written whole.</summary>
    Friend Module ServiceStore

        Friend ReadOnly Property FileName As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "services.txt")
            End Get
        End Property

        Friend Function Read() As List(Of String())
            Return File.ReadAllLines(FileName).Where(Function(l) l.Trim <> "").Select(Function(l) l.Split(ControlChars.Tab)).ToList
        End Function

        ''' <summary>Sets field of the service named name and writes the store.</summary>
        Friend Sub Change(ByVal name As String, ByVal field As Integer, ByVal value As String)
            Dim services As List(Of String()) = Read()
            Find(services, name)(field) = value
            File.WriteAllLines(FileName, services.Select(Function(s) String.Join(ControlChars.Tab, s)))
        End Sub

        Friend Function Find(ByVal services As List(Of String()), ByVal name As String) As String()
            Dim service As String() = services.FirstOrDefault(Function(s) String.Equals(s(0), name, StringComparison.OrdinalIgnoreCase))
            If service Is Nothing Then Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
            Return service
        End Function

    End Module

    Public Class ServiceController

        Private ReadOnly name As String
        Private fields As String()

        Private Sub New(ByVal fields As String())
            name = fields(0)
            Me.fields = fields
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Return ServiceStore.Read().Select(Function(f) New ServiceController(f)).ToArray
        End Function

        Public ReadOnly Property ServiceName As String
            Get
                Return name
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return fields(1)
            End Get
        End Property

        Public ReadOnly Property ServiceType As ServiceType
            Get
                Return CType([Enum].Parse(GetType(ServiceType), fields(2)), ServiceType)
            End Get
        End Property

        ''' <summary>The status when last read: Refresh reads it again, as on Windows.</summary>
        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                Return CType([Enum].Parse(GetType(ServiceControllerStatus), fields(3)), ServiceControllerStatus)
            End Get
        End Property

        Public ReadOnly Property CanStop As Boolean
            Get
                Return Status <> ServiceControllerStatus.Stopped AndAlso Accepts("Stop")
            End Get
        End Property

        Public ReadOnly Property CanPauseAndContinue As Boolean
            Get
                Return Status <> ServiceControllerStatus.Stopped AndAlso Accepts("PauseContinue")
            End Get
        End Property

        Public ReadOnly Property DependentServices As ServiceController()
            Get
                Return New ServiceController() {}
            End Get
        End Property

        Private Function Accepts(ByVal control As String) As Boolean
            Return fields(5).Split(","c).Contains(control)
        End Function

        Public Sub Refresh()
            fields = ServiceStore.Find(ServiceStore.Read(), name)
        End Sub

        ' Each control reads the service's present state from the store, checks that it accepts the
        ' control there and writes the new status. The cached Status stays until Refresh.
        Private Sub Control(ByVal action As String, ByVal from As ServiceControllerStatus(), ByVal accepted As String, ByVal result As ServiceControllerStatus)
            Dim present As New ServiceController(ServiceStore.Find(ServiceStore.Read(), name))
            ' Start needs no accepted control, but a disabled service does not start.
            Dim allowed As Boolean = If(accepted = "", present.fields(4) <> "Disabled", present.Accepts(accepted))
            If Not from.Contains(present.Status) OrElse Not allowed Then
                Throw New InvalidOperationException("Cannot " & action & " " & name & " service on computer '.'.")
            End If
            ServiceStore.Change(name, 3, result.ToString)
        End Sub

        Public Sub Start()
            Control("start", {ServiceControllerStatus.Stopped}, "", ServiceControllerStatus.Running)
        End Sub

        Public Sub [Stop]()
            Control("stop", {ServiceControllerStatus.Running, ServiceControllerStatus.Paused}, "Stop", ServiceControllerStatus.Stopped)
        End Sub

        Public Sub Pause()
            Control("pause", {ServiceControllerStatus.Running}, "PauseContinue", ServiceControllerStatus.Paused)
        End Sub

        Public Sub [Continue]()
            Control("continue", {ServiceControllerStatus.Paused}, "PauseContinue", ServiceControllerStatus.Running)
        End Sub

    End Class

End Namespace
