' Generates random digit codes and random upper-case alphanumeric strings. Every character comes
' from SecureNext, which draws from one shared cryptographic generator.
Imports System.Security.Cryptography

Namespace MyToken
    Public Class GenerazioneToken
        Private Shared rng As RandomNumberGenerator = RandomNumberGenerator.Create()
        ''' <summary>
        ''' Reads four random bytes as an unsigned 32-bit value and reduces it modulo maxValue,
        ''' giving 0 to maxValue-1. A maxValue of zero or less returns 0.
        ''' </summary>
        Private Shared Function SecureNext(ByVal maxValue As Integer) As Integer
            If maxValue <= 0 Then Return 0
            Dim buffer(3) As Byte
            rng.GetBytes(buffer)
            Return CInt(BitConverter.ToUInt32(buffer, 0) Mod CUInt(maxValue))
        End Function
        Public Shared Function RandomCode(ByVal lunghezza As Integer) As String
            Dim pin As String = ""
            ' Appends one digit per pass, so a length of zero or less returns an empty string.
            While pin.Length < lunghezza
                Dim k = SecureNext(10)
                If ("0123456789").Contains(k) Then
                    pin &= k
                End If
            End While
            Return pin
        End Function
        Public Shared Function RandomString(ByVal length As Integer) As String
            Dim chars = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
            ' Repeats the 36-symbol alphabet length times and picks one random symbol from each
            ' copy. A negative length makes Enumerable.Repeat throw.
            Dim stringChars = Enumerable.Repeat(chars, length).[Select](Function(s) s(SecureNext(s.Length))).ToArray()
            Dim password = New [String](stringChars)
            Return password
        End Function
    End Class
End Namespace
