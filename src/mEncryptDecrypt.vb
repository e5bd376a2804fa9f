''' <summary>
''' Converts byte arrays to and from Base64 and applies a reversible, password-keyed character shift
''' over a 63-character alphabet. Decrypting with the same password undoes encrypting, because each
''' character is shifted by the same password character in the opposite direction.
''' </summary>
Module mEncryptDecrypt

    Public Function BytesToBase64(ByVal varBytes() As Byte) As String
        Return Convert.ToBase64String(varBytes)
    End Function

    Public Function Base64toBytes(ByVal varStr As String) As Byte()
        Return Convert.FromBase64String(varStr)
    End Function

    Public Function CleanEncryptSTR(ByVal MyString As String, ByVal MyPassword As String, ByVal Encrypt As Boolean) As String
        Dim PwdPtr As Integer
        Dim Asc1 As Integer
        Dim SearchPtr As Integer
        Dim ResultPtr As Integer
        Dim Current As String
        Dim MyReturn As String
        Dim Alphabet As String
        MyReturn = ""
        Alphabet = "&0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"

        If Len(MyPassword) > 0 Then
            For SearchPtr = 1 To Len(MyString)
                Current = Mid(MyString, SearchPtr, 1)
                ' The search is case-sensitive. Characters outside the alphabet give 0 and are
                ' copied through unchanged.
                Asc1 = InStr(Alphabet, Current, CompareMethod.Binary)
                If Asc1 > 0 Then
                    ' The password is cycled starting at its second character: SearchPtr Mod Len +
                    ' 1 gives 2 for the first input character when the password is longer than one
                    ' character.
                    PwdPtr = Asc(Mid(MyPassword, SearchPtr Mod Len(MyPassword) + 1, 1))
                    If (Encrypt) Then
                        ResultPtr = Asc1 + PwdPtr
                    Else
                        ResultPtr = Asc1 - PwdPtr
                    End If
                    ' VB Mod keeps the sign, so the next line lifts zero or negative results into
                    ' 1..63. Example: encrypting 'A' (12) with 'a' (97) gives 109 Mod 63 = 46,
                    ' 'i'. Decrypting gives 46 - 97 = -51, then -51 + 63 = 12, 'A'.
                    ResultPtr = ResultPtr Mod Len(Alphabet)
                    If ResultPtr <= 0 Then ResultPtr = ResultPtr + Len(Alphabet)
                    MyReturn = MyReturn + Mid(Alphabet, ResultPtr, 1)
                Else
                    MyReturn = MyReturn + Current
                End If
            Next
        Else
            MyReturn = MyString
        End If

        Return MyReturn
    End Function

End Module
