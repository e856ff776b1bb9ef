''' <summary>Verschlüsselt Texte mit AES; der Schlüssel wird aus dem Kennwort (SHA-256) gebildet.</summary>
Public Module Crypto

    ''' <summary>Gibt Base64 aus IV und Chiffretext zurück.</summary>
    Public Function EncryptText(text As String, kennwort As Object) As String
        Using aes As Aes = Aes.Create()
            Using sha As SHA256 = SHA256.Create()
                aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(CStr(kennwort)))
            End Using
            aes.GenerateIV()
            Dim daten As Byte() = Encoding.UTF8.GetBytes(text)
            Using enc As ICryptoTransform = aes.CreateEncryptor()
                Dim chiffre As Byte() = enc.TransformFinalBlock(daten, 0, daten.Length)
                Return Convert.ToBase64String(aes.IV.Concat(chiffre).ToArray())
            End Using
        End Using
    End Function

End Module
