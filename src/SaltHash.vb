Imports System
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Public Class SaltHash

    ''' <summary>
    ''' Both methods use this one file, so setting a new password replaces the previous record.
    ''' </summary>
    Private mySaltHashFile As String = Path.Combine(Application.CommonAppDataPath, "SSMP_SaltHash.dat")
    ''' <summary>
    ''' Its length sets the salt length for new passwords, and it is the salt used when a stored
    ''' record holds only the 32 hash bytes.
    ''' </summary>
    Private mySalt() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
    ''' <summary>
    ''' Both methods must use the same count, or saved hashes stop matching.
    ''' </summary>
    Private iterationCounts As Integer = 2000

    Friend Sub newPassword(ByVal pw As String)
        Dim keyDerivation As Security.Cryptography.Rfc2898DeriveBytes
        Dim ourHash() As Byte
        Try

            ' Each password gets a random salt of its own, saved in front of its hash.
            Dim salt(mySalt.Length - 1) As Byte
            RandomNumberGenerator.Create().GetBytes(salt)
            keyDerivation = New Security.Cryptography.Rfc2898DeriveBytes(pw, salt, iterationCounts)
            ' With a 13-byte salt, the stored record is 13 + 32 = 45 bytes.
            ourHash = salt.Concat(keyDerivation.GetBytes(32)).ToArray

            Using fout As New FileStream(mySaltHashFile, FileMode.Create)
                Dim f As New BinaryFormatter()
                f.Serialize(fout, ourHash)
            End Using

        Catch ae As ArgumentException
            MsgBox(ae.Message)
        End Try

    End Sub

    Friend Function checkPassword(ByVal pw As String) As Boolean
        Dim keyDerivation As Security.Cryptography.Rfc2898DeriveBytes
        Dim ourHash() As Byte
        Dim myHash() As Byte
        Dim result As Integer

        Try
            Using fin As New FileStream(mySaltHashFile, FileMode.Open)
                Dim f As New BinaryFormatter()
                ' The binder admits only a byte array, so any other stored type raises a
                ' SerializationException, which is not caught here.
                f.Binder = New ByteArrayBinder()
                myHash = f.Deserialize(fin)
            End Using

            ' The salt stands in front of the 32 hash bytes; a hash saved alone was made with mySalt.
            Dim salt() As Byte = myHash.Take(myHash.Length - 32).ToArray
            ' A 45-byte record yields its 13-byte salt, while a 32-byte record yields an empty
            ' salt, so mySalt is used and ourHash is the 32 hash bytes alone.
            keyDerivation = New Security.Cryptography.Rfc2898DeriveBytes(pw, If(salt.Length = 0, mySalt, salt), iterationCounts)
            ourHash = salt.Concat(keyDerivation.GetBytes(32)).ToArray

            ' The hex strings are equal exactly when the byte arrays are.
            result = String.Compare(ByteArrayToString(myHash), ByteArrayToString(ourHash))
            If result <> 0 Then
                Return False
            Else
                Return True
            End If

        Catch ae As ArgumentException
            ' The function then ends without a Return and yields False; other exceptions, such as
            ' a missing file, reach the caller.
            MessageBox.Show(ae.Message)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Each byte becomes two uppercase hex digits.
    ''' </summary>
    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    Private Class ByteArrayBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(Byte()).FullName Then Return GetType(Byte())
            Throw New SerializationException("Unexpected type: " & typeName)
        End Function
    End Class

End Class
