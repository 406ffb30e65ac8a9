' Declares the form's shared state: mouse tracking, the current-user and local-machine registry
' roots, startup-program lists, a services collection, text fields and a cancel flag. It also
' declares the constructor, which builds the designer controls, and Dispose, which frees them.
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.ComponentModel.Design
Imports System.Collections.Generic
Imports System.ServiceProcess

Imports System.Management

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

       Private CurrentPosition As New System.Drawing.Point
       ''' <summary>
       ''' MouseButtons.None means no button is recorded yet.
       ''' </summary>
       Private MouseButton As MouseButtons = MouseButtons.None

       Private osinfo As New clsInformation

	Private regKeyCU As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser
	Private regKeyLM As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine
	Private StartUpPLM As New List(Of LMStartupPrograms)
	Private StartUpCU As New List(Of CUStartupPrograms)
	Private mcolSvcs As New Collection
       Private dpe As String = String.Empty
       Private lsc As String = String.Empty
       Private pref As String = String.Empty
	Private bof As String = String.Empty
       Private boc As String = String.Empty
       Private P2KillPath As String = String.Empty
       Private modlist As New ListView
    
       ''' <summary>
       ''' Starts False, so nothing is cancelled until code sets it.
       ''' </summary>
       Private cancelRun As Boolean = False

	Dim _ReceivedCPUName As Boolean = False
	Dim _Native As NativeProperties = New NativeProperties

	Private passwordHash As New SaltHash

	''' <summary>
	''' InitializeComponent must run first, or the form's controls do not exist yet.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' When disposing is False, managed designer components are left alone.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Inside Finally, the base Dispose still runs if components.Dispose throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
