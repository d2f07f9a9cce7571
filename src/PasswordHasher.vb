' Hash derives a PBKDF2 key from the password with a new random 16-byte salt and stores the
' iteration count, salt and key as one dot-separated string. Check splits that string and derives
' the key again from the given password with the stored salt and count, then compares it to the
' stored key.
Imports System.Security.Cryptography

Public NotInheritable Class PasswordHasher
    Private Const Iterations As Integer = 10000
    Private Const SaltSize As Integer = 16
    Private Const KeySize As Integer = 32

    Function Hash(ByVal password As String) As String
        Using algorithm As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(password, SaltSize, Iterations)
            Dim key As String = Convert.ToBase64String(algorithm.GetBytes(KeySize))
            Dim salt As String = Convert.ToBase64String(algorithm.Salt)
            ' Gives text such as "10000.<salt>.<key>"; Base64 never contains a dot, so the three
            ' fields split apart cleanly.
            Return String.Format("{0}.{1}.{2}", Iterations, salt, key)
        End Using
    End Function

    Function Check(ByVal hash As String, ByVal password As String) As Boolean
        ' With a limit of 3, input with fewer dots yields fewer parts and is rejected below.
        Dim parts As String() = Split(hash, ".", 3)
        If parts.Length <> 3 Then
            Return False
        Else
            ' The stored count is used rather than the constant, so hashes made with another count
            ' still verify.
            Dim iterationCount As Integer = Convert.ToInt32(parts(0))
            Dim salt As Byte() = Convert.FromBase64String(parts(1))
            Dim key As Byte() = Convert.FromBase64String(parts(2))

            Using algorithm As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(password, salt, iterationCount)
                Dim keyToCheck As Byte() = algorithm.GetBytes(KeySize)
                ' True only when both arrays have the same length and bytes.
                Dim verified As Boolean = keyToCheck.SequenceEqual(key)
                Return verified
            End Using
        End If
    End Function
End Class
