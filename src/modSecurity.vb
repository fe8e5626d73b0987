Option Strict On
Option Explicit On 

Imports System.Security.Cryptography
Imports System.Text


Module modSecurity

    Private ReadOnly m_Rng As New RNGCryptoServiceProvider

    'Returns a cryptographically strong random number in the range [0, 1).
    Private Function SecureRnd() As Single
        Dim bytes(3) As Byte
        m_Rng.GetBytes(bytes)
        Return CSng((BitConverter.ToUInt32(bytes, 0) >> 8) / 16777216.0)
    End Function

    Public Function GeneratePassword(ByVal bnCanContainCharacters As Boolean, ByVal bnLowerCase As Boolean, _
                                     ByVal bnUpperCase As Boolean, ByVal bnContainDigits As Boolean, _
                                     ByVal bnContainSymbols As Boolean, ByVal bnContainSpaces As Boolean, _
                                     ByVal bnMustStartWithCharacter As Boolean, _
                                     ByVal iLength As Integer) As String
        Dim bnLastWasCharacter As Boolean
        bnLastWasCharacter = False
        Dim fRandom As Single

        Dim sAvailableCharacters As String
        Dim sAvailableConsonants As String
        Dim sAvailableVowels As String

        If bnCanContainCharacters Then
            If bnLowerCase Then
                sAvailableConsonants &= "bdfglmnpst"
                sAvailableCharacters &= "bcdfghjklmnpqrstvwxyz"
                sAvailableVowels &= "aeiou"
            End If
            If bnUpperCase Then
                sAvailableConsonants &= "BDFGLMNPST"
                sAvailableCharacters &= "BCDFGHJKLMNPQRSTVWXYZ"
                sAvailableVowels &= "AEIOU"
            End If
        End If

        If bnContainDigits Then
            sAvailableCharacters &= "0123456789"
            sAvailableVowels &= "10"
        End If
        If bnContainSymbols Then
            sAvailableCharacters &= "`~#$%^&*()-_=+{]};:',<.>/?\"
            sAvailableVowels &= "@![|"
        End If
        If bnContainSpaces Then
            sAvailableCharacters &= " "
        End If


        ' Starting with a letter is impossible without letters, and nothing can be picked when no
        ' characters are allowed, so the password is then empty.
        If Not (bnCanContainCharacters And (bnLowerCase Or bnUpperCase)) Then bnMustStartWithCharacter = False
        If Len(sAvailableCharacters) = 0 Then Return ""

        Debug.Print("pass=" & vbCrLf & "sAvailableConsonants=" & sAvailableConsonants & _
                        vbCrLf & "sAvailableVowels=" & sAvailableVowels & _
                        vbCrLf & "sAvailableCharacters=" & sAvailableCharacters)

        Dim sPass As String = ""        'our generated password
        Dim sSelect As String
        Do Until sPass.Length >= iLength
            fRandom = SecureRnd()
            If Not sPass = "" And Not bnLastWasCharacter And fRandom < 0.15 Then
                sSelect = Mid$(sAvailableConsonants, CInt(Int(Len(sAvailableConsonants) * SecureRnd())) + 1, 1)   ' pick 1 letter from this section
                sSelect &= sSelect
                bnLastWasCharacter = True
            ElseIf Not bnLastWasCharacter And fRandom < 0.95 Then
                sSelect = Mid$(sAvailableCharacters, CInt(Int(Len(sAvailableCharacters) * SecureRnd())) + 1, 1)  ' pick 1 letter from this section
                bnLastWasCharacter = True
            Else
                sSelect = Mid$(sAvailableVowels, CInt(Int(Len(sAvailableVowels) * SecureRnd())) + 1, 1)  ' pick 1 letter from this section
                bnLastWasCharacter = False
            End If
            If sPass.Length = 0 Then
                If bnMustStartWithCharacter Then
                    If "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ".IndexOf(sSelect) = -1 Then
                        sSelect = ""
                    End If
                End If
            End If
            sPass &= sSelect

        Loop
        If Len(sPass) > iLength Then
            sPass = sPass.Substring(0, iLength)
        End If

        Return sPass

    End Function

    Public Function ValidateSerialNumber(ByVal sName As String, ByVal sSerialNumber As String) As Boolean
        Dim sDecryptedName As String

        If sName.Length > 8 Then
            sName = sName.Substring(0, 8)
        ElseIf sName.Length < 8 Then
            Dim iCount As Integer = 8 - sName.Length
            Dim iFor As Integer
            For iFor = 1 To iCount
                sName = sName & CStr(iFor)
            Next
        End If

        sSerialNumber = Replace(sSerialNumber, "-", "")
        sDecryptedName = Decrypt(sSerialNumber, sName)

        Return sDecryptedName.Equals(sName)

    End Function


    Public Function Decrypt(ByVal s As String, ByVal PublicKey As String) As String
        Dim EncryptKey As String = "74A7730A"
        Dim key As [Byte]()
        Dim encryptedData As Byte()
        Dim plainByte As Byte()

        Try
            If PublicKey.Length > 8 Then
                PublicKey = PublicKey.Substring(0, 8)
            ElseIf PublicKey.Length < 8 Then
                Dim iCount As Integer = 8 - PublicKey.Length
                Dim iFor As Integer
                For iFor = 1 To iCount
                    PublicKey = PublicKey & CStr(iFor)
                Next
            End If

            'Translate the passwords into byte arrays since that is the format Rijndael deals with best.
            key = New UnicodeEncoding().GetBytes(PublicKey)
            encryptedData = New UnicodeEncoding().GetBytes(EncryptKey)

            'Create a new instance of the Rijndael class.
            Dim myRijndael As New RijndaelManaged

            myRijndael.Key = key
            myRijndael.IV = encryptedData

            Dim decryptor As ICryptoTransform = myRijndael.CreateDecryptor
            'Translate the encrypted string to a byte array
            Dim cipherText As Byte() = System.Convert.FromBase64String(s)
            'Decrypt the string into a byte array
            plainByte = decryptor.TransformFinalBlock(cipherText, 0, cipherText.Length)

            'Translate the decrypted byte array back to a string.
            Return Encoding.UTF8.GetString(plainByte)

        Catch
            Return ("")
        End Try
    End Function

    '-----------------------------------------------
    ' A setting that holds a password is kept protected for this user (DPAPI), as Base64 text.
    Public Function ProtectString(ByVal sText As String) As String
        Return Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(sText), Nothing, DataProtectionScope.CurrentUser))
    End Function

    Public Function UnprotectString(ByVal sText As String) As String
        Return Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(sText), Nothing, DataProtectionScope.CurrentUser))
    End Function

    '-----------------------------------------------
    ' The workspace file's cipher. The key is derived from the whole password with a random salt;
    ' the salt and a random IV stand in front of the encrypted text.
    Public Function EncryptString(ByVal sText As String, ByVal sPassword As String) As String
        Dim salt(15) As Byte
        m_Rng.GetBytes(salt)
        Dim aRijndael As New RijndaelManaged
        aRijndael.Key = New Rfc2898DeriveBytes(sPassword, salt, 10000).GetBytes(32)
        aRijndael.GenerateIV()

        Dim plainByte As Byte() = Encoding.UTF8.GetBytes(sText)
        Dim cipherText As Byte() = aRijndael.CreateEncryptor.TransformFinalBlock(plainByte, 0, plainByte.Length)
        Dim result(32 + cipherText.Length - 1) As Byte
        salt.CopyTo(result, 0)
        aRijndael.IV.CopyTo(result, 16)
        cipherText.CopyTo(result, 32)
        Return Convert.ToBase64String(result)
    End Function

    ' Throws where the text is not of EncryptString, and mostly where the password is wrong.
    Public Function DecryptString(ByVal sText As String, ByVal sPassword As String) As String
        Dim data As Byte() = Convert.FromBase64String(sText)
        Dim salt(15) As Byte
        Dim iv(15) As Byte
        Array.Copy(data, 0, salt, 0, 16)
        Array.Copy(data, 16, iv, 0, 16)
        Dim aRijndael As New RijndaelManaged
        aRijndael.Key = New Rfc2898DeriveBytes(sPassword, salt, 10000).GetBytes(32)
        aRijndael.IV = iv

        Dim plainByte As Byte() = aRijndael.CreateDecryptor.TransformFinalBlock(data, 32, data.Length - 32)
        Return Encoding.UTF8.GetString(plainByte)
    End Function

End Module
