' Reversibly scrambles strings with a one-byte key, one character at a time. EncryptPassword
' shifts each character up or down by the key and then applies an XOR, and DecryptPassword undoes
' those steps in reverse order.
Option Explicit On


Namespace Common
Module basEnigma

    Public Function EncryptPassword(ByRef abytNumber As Byte, ByRef astrDecryptedPassword As String) As String
        Dim strEncryptedPassword As String
        Dim intIndex As Byte
        Dim intAsc As Short

        strEncryptedPassword = String.Empty
        For intIndex = 1 To Len(astrDecryptedPassword)
            intAsc = Asc(Mid(astrDecryptedPassword, intIndex, 1))
            If intIndex Mod 2 = 0 Then
                intAsc = intAsc - abytNumber
            Else
                intAsc = intAsc + abytNumber
            End If
            ' With key 3 the XOR mask is 7. 'A' (65) at position 1 becomes 65+3=68, then 68 Xor 7
            ' = 67, giving 'C'.
            intAsc = intAsc Xor (10 - abytNumber)
            strEncryptedPassword = strEncryptedPassword & Chr(intAsc)
        Next intIndex

        EncryptPassword = strEncryptedPassword
    End Function

    Public Function DecryptPassword(ByRef abytNumber As Byte, ByRef astrEncryptedPassword As String) As String
        Dim strDecryptedPassword As String
        Dim intIndex As Byte
        Dim intAsc As Short

        strDecryptedPassword = String.Empty
        For intIndex = 1 To Len(astrEncryptedPassword)
            ' The XOR is undone first because EncryptPassword applied it last: 67 Xor 7 = 68, then
            ' 68−3 = 65 restores 'A'.
            intAsc = Asc(Mid(astrEncryptedPassword, intIndex, 1)) Xor (10 - abytNumber)
            If intIndex Mod 2 = 0 Then
                intAsc = intAsc + abytNumber
            Else
                intAsc = intAsc - abytNumber
            End If
            strDecryptedPassword = strDecryptedPassword & Chr(intAsc)
        Next intIndex

        DecryptPassword = strDecryptedPassword
    End Function

End Module
End Namespace
