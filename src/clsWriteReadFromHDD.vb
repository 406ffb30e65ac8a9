Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.IO

Public Class clsWriteReadFromHDD

    ''' <summary>
    ''' Reads back one object graph written by a BinaryFormatter, such as PutObjectAsFile output;
    ''' the result is typed Object and must be cast to its stored type.
    ''' </summary>
    Public Function GetFileAsObject(ByVal FileName As String) As Object

        Dim fmtr As IFormatter = New BinaryFormatter
        Using O As Stream = New FileStream(FileName, FileMode.Open, _
                    FileAccess.Read, FileShare.Read)
            GetFileAsObject = fmtr.Deserialize(O)
        End Using
    End Function

    Public Sub PutObjectAsFile(ByVal obj As Object, ByVal FileName As String)
        Dim fmtr As IFormatter = New BinaryFormatter
        ' FileShare.None blocks other opens until the Using block disposes the stream, which also
        ' happens when serialization throws.
        Using O As Stream = New FileStream(FileName, FileMode.Create, _
                    FileAccess.Write, FileShare.None)
            fmtr.Serialize(O, obj)
        End Using
    End Sub

End Class
