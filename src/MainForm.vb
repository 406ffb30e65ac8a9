' Holds the state of a Windows Forms window that the form designer generates. It declares control
' references, registry and service handles, the selected process and module, memory and CPU
' figures, a WMI object and a performance counter. No methods are declared, so the fields keep
' their default values (Nothing, 0, False) until code in the class's other Partial declarations
' assigns them.
Imports Microsoft.Win32
Imports System.ServiceProcess
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer, so any component container can be stored here; it starts as Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field, and assigning a new object to the field
    ''' moves those handlers to that object.
    ''' </summary>
    Friend WithEvents TimerUpdate As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionsInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCPU_LoadingStatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LizenzvertragToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbPerformanceCounters As System.Windows.Forms.TabPage
    Friend WithEvents txtBuiltInOrCustom As System.Windows.Forms.TextBox
    Friend WithEvents lblBuiltInOrCustom As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCounterHelp As System.Windows.Forms.TextBox
    Friend WithEvents lblCounterType As System.Windows.Forms.Label
    Friend WithEvents txtCounterType As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCounterValue As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectTimer As System.Windows.Forms.Label
    Friend WithEvents cboCounters As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshCategories As System.Windows.Forms.Button
    Friend WithEvents tmrUpdateUI As System.Windows.Forms.Timer
    Friend WithEvents txtFileInfo As System.Windows.Forms.TextBox
    Friend WithEvents FunktionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripRegister As System.Windows.Forms.ToolStripMenuItem

#Region "Declarations"

#Region "Main Form"
#End Region

    ''' <summary>
    ''' Startup List of local machine
    ''' </summary>
    ''' <remarks></remarks>
    Dim regShell As RegistryKey
    ''' <summary>
    ''' Both names share one Dim, so both are Strings. Dim at class level makes them Private fields.
    ''' </summary>
    Dim RLM, RCU As String


    ''' <summary>
    ''' Starts False until some code sets it.
    ''' </summary>
    Dim fUpdatingUI As Boolean
    ''' <summary>
    ''' Stays Nothing until a ServiceController is assigned, so any use before then raises
    ''' NullReferenceException.
    ''' </summary>
    Private msvc As System.ServiceProcess.ServiceController
    Private LVIText As String
    Dim selservice As String
#End Region

#Region "Performance Counters"

#End Region

#Region "Boot Optimization"
#End Region

    ''' <summary>
    ''' Written with the root key name first, which is the full-path form that Registry.GetValue and
    ''' SetValue accept.
    ''' </summary>
    Private Const REG_PRODUCT_KEY As String = "HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion"

#Region "Current Running Programs"

    ''' <summary>
    ''' Holds 0 until assigned, and 0 is also a valid process id, so a default value cannot be told
    ''' apart from a real selection.
    ''' </summary>
    Dim P2Kill As Integer
    Dim P2KillName As String
    Dim P2KillDisplayName As String

    Dim selProc As Process
    Dim selMod As ProcessModule

#End Region

#Region "CPU"

    ''' <summary>
    ''' ULong cannot hold a negative value, so with VB's default overflow checking, a subtraction
    ''' below zero throws OverflowException instead of wrapping.
    ''' </summary>
    Private _AvailablePageFileSize As ULong
    Private _AvailablePhysicalMemory As ULong
    Private _UsedRAM As ULong
    Private _PercentFreePhysicalMemory As Integer
    Private _PercentPhysicalMemoryUsed As Integer
    Private _PercentUsedPage As Integer
    Private _TotalPageFileSize As ULong
    ''' <summary>
    ''' Signed Int64, unlike the ULong sizes around it; VB widens Long mixed with ULong to Decimal
    ''' in arithmetic.
    ''' </summary>
    Private _TotalPageFile As Int64
    Private _TotalPhysicalMemory As ULong
    Private _UsedRAMPhysicalNiceSize As String

    Private _CPUAddressWidth As String
    Private _CPUDescription As String
    Private _CPUFSBSpeed As String
    Private _CPUL2CacheSize As String
    Private _CPUL2CacheSpeed As String
    ''' <summary>
    ''' Load fields exist for two CPUs only, indexes 0 and 1, while _CPUNumberOfCPUs may hold a
    ''' larger count.
    ''' </summary>
    Private _CPU0LoadPercentage As Integer
    Private _CPU1LoadPercentage As Integer
    Private _CPUManufacturer As String
    Private _CPUName As String
    Private _CPUNumberOfCPUs As Integer
    Private _CPUSocket As String
    Private _CPUSpeed As String
    ''' <summary>
    ''' System.Management WMI object; it is Nothing until a query result is stored here.
    ''' </summary>
    Private _MainCPUInfo As ManagementObject

    Private _Initialized As Boolean
    Private _LastPcent As Integer
    Private _MousePosition As Point
    ''' <summary>
    ''' Single holds a fractional version, though float rounding may make exact comparisons
    ''' unreliable.
    ''' </summary>
    Private _OperatingSystemMajorVersion As Single
    Private _UsedPageFileNiceSize As String
    Private _UsedPageFileSize As ULong
    Private _TotalPageFileNiceSize As String

#End Region

#Region "Performance Counters"

    ''' <summary>
    ''' PerformanceCounter implements IDisposable, so replacing this field without calling Dispose
    ''' leaves the old instance to the finalizer.
    ''' </summary>
    Dim counter As System.Diagnostics.PerformanceCounter

#End Region

#Region "Objects"

#End Region

End Class
