Imports System
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Public Class clsSaveAndReadFromHDD

    Public Function GetFileAsObject(ByVal FileName As String) _
                As Object
        Dim fmtr As IFormatter = New BinaryFormatter
        ' The Using block closes the file even when Deserialize throws, and errors such as a
        ' missing file reach the caller.
        Using O As Stream = New FileStream(FileName, FileMode.Open, _
                    FileAccess.Read, FileShare.Read)
            GetFileAsObject = fmtr.Deserialize(O)
        End Using
    End Function
    Public Sub PutObjectAsFile(ByVal obj As Object, _
            ByVal FileName As String)
        Dim fmtr As IFormatter = New BinaryFormatter
        ' An existing file is overwritten, and obj's type must be serializable for the
        ' BinaryFormatter, or Serialize throws to the caller.
        Using O As Stream = New FileStream(FileName, FileMode.Create, _
                    FileAccess.Write, FileShare.None)
            fmtr.Serialize(O, obj)
        End Using
    End Sub

End Class
