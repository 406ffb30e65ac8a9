' Stand-in for WMI: the classes of System.Management that SMGRpro calls, answering its WQL
' queries ("SELECT * FROM Class" with an optional "WHERE Property = 'value'") from this machine
' (see Providers.vb).
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Enum ManagementStatus
        Failed = &H80041001
        AccessDenied = &H80041003
        InvalidNamespace = &H8004100E
        InvalidClass = &H80041010
        InvalidMethod = &H80041055
    End Enum

    Public Class ManagementException
        Inherits Exception

        Public ReadOnly Property ErrorCode As ManagementStatus

        Public Sub New(ByVal code As ManagementStatus)
            MyBase.New(code.ToString)
            ErrorCode = code
        End Sub
    End Class

    Public Class ConnectionOptions
    End Class

    Public Class ManagementOperationObserver
    End Class

    Public Class ManagementScope

        ''' <summary>The namespace, such as root\cimv2, without the \\host\ in front.</summary>
        Friend ReadOnly NamespacePath As String

        Public Sub New(ByVal path As String)
            NamespacePath = Regex.Replace(path, "^\\\\[^\\]+\\", "").ToLowerInvariant
        End Sub

        Public Sub Connect()
            If Not Providers.Namespaces.Contains(NamespacePath) Then Throw New ManagementException(ManagementStatus.InvalidNamespace)
        End Sub
    End Class

    Public Class ObjectQuery

        Friend ReadOnly QueryString As String

        Public Sub New(ByVal query As String)
            QueryString = query
        End Sub
    End Class

    Public Class SelectQuery
        Inherits ObjectQuery

        Public Sub New(ByVal className As String)
            MyBase.New("SELECT * FROM " & className)
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        ''' <summary>
        ''' Only "SELECT * FROM Class" with at most one Property = 'value' test is accepted. Any
        ''' other query, such as one naming properties or using AND, makes Get throw
        ''' ManagementStatus.Failed in this stub, while real WMI runs it.
        ''' </summary>
        Private Shared ReadOnly Wql As New Regex("^\s*select\s+\*\s+from\s+(\w+)(?:\s+where\s+(\w+)\s*=\s*'((?:[^'\\]|\\.)*)')?\s*$", RegexOptions.IgnoreCase)
        Private ReadOnly scope As ManagementScope
        Private ReadOnly query As ObjectQuery

        Public Sub New(ByVal query As ObjectQuery)
            Me.New(New ManagementScope("root\cimv2"), query)
        End Sub

        Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
            Me.scope = scope
            Me.query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            scope.Connect()
            Dim m As Match = Wql.Match(query.QueryString)
            If Not m.Success Then Throw New ManagementException(ManagementStatus.Failed)
            Dim objects As IEnumerable(Of ManagementObject) = Providers.Instances(scope.NamespacePath, m.Groups(1).Value)
            If m.Groups(2).Success Then
                ' A WQL string takes \\ for a backslash and \' for a quote; the comparison ignores case.
                Dim value As String = Regex.Replace(m.Groups(3).Value, "\\(.)", "$1")
                objects = objects.Where(Function(o) String.Equals(CStr(o(m.Groups(2).Value)), value, StringComparison.OrdinalIgnoreCase))
            End If
            Return New ManagementObjectCollection(objects.ToList)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(items)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Class ManagementObjectEnumerator
            Implements IEnumerator, IDisposable

            Private ReadOnly items As List(Of ManagementObject)
            Private index As Integer = -1

            Friend Sub New(ByVal items As List(Of ManagementObject))
                Me.items = items
            End Sub

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                index += 1
                Return index < items.Count
            End Function

            Public ReadOnly Property Current As ManagementObject
                Get
                    Return items(index)
                End Get
            End Property

            Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Sub Reset() Implements IEnumerator.Reset
                index = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

    Public Class PropertyData

        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class PropertyDataCollection

        Private ReadOnly owner As ManagementObject

        Friend Sub New(ByVal owner As ManagementObject)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As PropertyData
            Get
                Return New PropertyData(owner(name))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One instance: its properties (a property this machine cannot tell is Nothing), and what
    ''' Delete and InvokeMethod do with it.
    ''' </summary>
    Public Class ManagementObject

        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend DeleteAction As Action
        Friend Methods As New Dictionary(Of String, Func(Of Object(), Object))(StringComparer.OrdinalIgnoreCase)

        Friend Sub Add(ByVal name As String, ByVal value As Object)
            If value IsNot Nothing Then values(name) = value
        End Sub

        ''' <summary>
        ''' A name the instance lacks gives Nothing here. System.Management instead throws a
        ''' ManagementException for a property that the class does not define.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(name, value)
                Return value
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(Me)
            End Get
        End Property

        Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
            If Not Methods.ContainsKey(methodName) Then Throw New ManagementException(ManagementStatus.InvalidMethod)
            Return Methods(methodName)(args)
        End Function

        Public Sub Delete()
            If DeleteAction Is Nothing Then Throw New ManagementException(ManagementStatus.InvalidMethod)
            DeleteAction()
        End Sub
    End Class

End Namespace
