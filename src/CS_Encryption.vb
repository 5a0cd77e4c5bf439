''' <summary>
''' Encrypts strings with AES into Base64 text and decrypts that text back. Both methods derive the
''' same key and IV with PBKDF2 (Rfc2898DeriveBytes) from the same passphrase and salt, so CSDecrypt
''' reverses CSEncrypt. Text crosses the byte boundary as UTF-16 (Encoding.Unicode) in both
''' directions.
''' </summary>
Public Class CS_Encryption

    Public Function CSEncrypt(clearText As String) As String
        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim clearBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(clearText)
        Using encryptor As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()

            Dim pdb As New System.Security.Cryptography.Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0,
         &H0, &H0, &H0,
         &H0, &H0, &H0,
         &H0, &H0,
         &H0})

            ' The key takes the first 32 derived bytes and the IV the next 16, so this order must
            ' match CSDecrypt.
            encryptor.Key = pdb.GetBytes(32)

            encryptor.IV = pdb.GetBytes(16)

            Using ms As New System.IO.MemoryStream()
                Using cs As New System.Security.Cryptography.CryptoStream(ms, encryptor.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)

                    cs.Write(clearBytes, 0, clearBytes.Length)

                    ' Closing flushes the final padded block into ms; ToArray before this would
                    ' return truncated ciphertext.
                    cs.Close()

                End Using

                clearText = Convert.ToBase64String(ms.ToArray())

            End Using

        End Using

        Return clearText

    End Function

    Public Function CSDecrypt(cipherText As String) As String
        Try


            Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"

            ' Input that is not valid Base64 throws a FormatException here.
            Dim cipherBytes As Byte() = Convert.FromBase64String(cipherText)

            Using encryptor As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()

                Dim pdb As New System.Security.Cryptography.Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0,
         &H0, &H0, &H0,
         &H0, &H0, &H0,
         &H0, &H0,
         &H0})

                ' This must keep CSEncrypt's order: first 32 bytes for the key, then 16 for the
                ' IV.
                encryptor.Key = pdb.GetBytes(32)

                encryptor.IV = pdb.GetBytes(16)

                Using ms As New System.IO.MemoryStream()
                    Using cs As New System.Security.Cryptography.CryptoStream(ms, encryptor.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)

                        cs.Write(cipherBytes, 0, cipherBytes.Length)

                        ' Padding is checked and removed here, so corrupted input or another key
                        ' usually throws a CryptographicException at this point.
                        cs.Close()

                    End Using

                    cipherText = System.Text.Encoding.Unicode.GetString(ms.ToArray())

                End Using

            End Using
        Catch ex As Exception
            ' A bare Throw rethrows the exception and keeps its original stack trace for the
            ' caller.
            Throw
        End Try

        Return cipherText

    End Function

End Class
